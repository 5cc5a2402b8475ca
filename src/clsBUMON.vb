Namespace clsBUMON
    ''' <summary>
    ''' 部門マスター (BUMON): the departments of a company, with their tax kinds and tax numbers.
    ''' </summary>
    Public Class mclsBUMON
        Public Structure Data
            Public mintKAISYA As Integer
            Public mintCD As Integer
            Public mstrNM As String
            Public mintURITAX As Integer
            Public mintSIRTAX As Integer
            Public mintTAXNO As Integer
            Public mintTAXNO_D As Integer

            ''' <summary>The tax number of sales prices; 1 where the department has none.</summary>
            Public ReadOnly Property EffectiveTaxNo As Integer
                Get
                    Return If(mintTAXNO = 0, 1, mintTAXNO)
                End Get
            End Property

            ''' <summary>The tax number of cost prices; 1 where the department has none.</summary>
            Public ReadOnly Property EffectiveTaxNoD As Integer
                Get
                    Return If(mintTAXNO_D = 0, 1, mintTAXNO_D)
                End Get
            End Property
        End Structure

        Public mcnnMate As NpgsqlConnection
        Public mudtBUMON(0) As Data
        Public mintKAISYA As Integer

        ''' <summary>Loads the row of mudtBUMON(0)'s KAISYA and CD into it. True when found.</summary>
        Public Function fnc部門_get() As Boolean
            Return fncSQL_Record(mudtBUMON(0), mcnnMate, "SELECT * FROM BUMON WHERE KAISYA = @p0 AND CD = @p1",
                                 mudtBUMON(0).mintKAISYA, mudtBUMON(0).mintCD)
        End Function

        ''' <summary>Fills dtb with CD and NM of the company's departments in code order.</summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Integer
            Return fncSQL_Fill(dtb, mcnnMate, "SELECT CD, NM FROM BUMON WHERE KAISYA = @p0 ORDER BY CD", mintKAISYA)
        End Function
    End Class
End Namespace
