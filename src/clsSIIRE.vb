Namespace clsSIIRE
    ''' <summary>
    ''' 仕入先マスター (SIIRE): the suppliers of a company.
    ''' </summary>
    Public Class mclsSIIRE
        Public Structure Data
            Public mintKAISYA As Integer
            Public mintCD As Integer
            Public mstrNM As String
            Public mintSOUGAKU As Integer
        End Structure

        Public mcnnMate As NpgsqlConnection
        Public mudtSIIRE(0) As Data
        Public mintKAISYA As Integer

        ''' <summary>Loads the row of mudtSIIRE(0)'s KAISYA and CD into it. True when found.</summary>
        Public Function fnc仕入先_get() As Boolean
            Return fncSQL_Record(mudtSIIRE(0), mcnnMate, "SELECT * FROM SIIRE WHERE KAISYA = @p0 AND CD = @p1",
                                 mudtSIIRE(0).mintKAISYA, mudtSIIRE(0).mintCD)
        End Function

        ''' <summary>Fills dtb with CD and NM of the company's suppliers in code order.</summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Integer
            Return fncSQL_Fill(dtb, mcnnMate, "SELECT CD, NM FROM SIIRE WHERE KAISYA = @p0 ORDER BY CD", mintKAISYA)
        End Function
    End Class
End Namespace
