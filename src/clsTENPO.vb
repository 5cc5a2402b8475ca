Namespace clsTENPO
    ''' <summary>
    ''' 店舗マスター (TENPO): the stores of a company.
    ''' </summary>
    Public Class mclsTENPO
        Public mcnnMate As NpgsqlConnection
        Public mintKAISYA As Integer

        ''' <summary>Fills dtb with CD and NM of the company's stores in code order.</summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Integer
            Return fncSQL_Fill(dtb, mcnnMate, "SELECT CD, NM FROM TENPO WHERE KAISYA = @p0 ORDER BY CD", mintKAISYA)
        End Function
    End Class
End Namespace
