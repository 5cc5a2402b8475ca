Namespace clsTAXMF
    ''' <summary>A tax rate: RITU in percent.</summary>
    Public Class TaxInfo
        Public RITU As Decimal
    End Class

    ''' <summary>
    ''' 税率マスター (TAXMF): each tax number's rates, each in force from its start date on.
    ''' </summary>
    Public Class mclsTAXMF
        Public mcnnMate As NpgsqlConnection

        ''' <summary>
        ''' The rate of intTaxNo in force on intYYYYMMDD: the one with the latest start date not
        ''' after it. Nothing when there is none.
        ''' </summary>
        Public Function GetTaxInfo(ByVal intTaxNo As Integer, ByVal intYYYYMMDD As Integer) As TaxInfo
            Dim dtb As New DataTable
            If fncSQL_Fill(dtb, mcnnMate, "SELECT RITU FROM TAXMF WHERE TAXNO = @p0 AND STDATE <= @p1 ORDER BY STDATE DESC LIMIT 1",
                           intTaxNo, intYYYYMMDD) = 0 Then Return Nothing
            Return New TaxInfo With {.RITU = CDec(dtb.Rows(0)("RITU"))}
        End Function
    End Class
End Namespace
