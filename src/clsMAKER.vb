Namespace clsMAKER
    ''' <summary>
    ''' メーカーマスター (MAKER): the makers of a company. OYACD is the parent maker; a maker with
    ''' no parent is its own.
    ''' </summary>
    Public Class mclsMAKER
        Public Structure Data
            Public mintKAISYA As Integer
            Public mintCD As Integer
            Public mintOYACD As Integer
            Public mstrNM As String
            Public mstrKANA As String
            Public mintTNMTNO As Integer
            Public mstrPGMID As String
        End Structure

        Public mcnnMate As NpgsqlConnection
        Public mudtMAKER(0) As Data
        Public mintKAISYA As Integer
        Public mintCD As Integer

        Public Sub subメーカ_Clear_All()
            ReDim mudtMAKER(0)
        End Sub

        ''' <summary>Loads the row of mudtMAKER(0)'s KAISYA and CD into it. True when found.</summary>
        Public Function fncメーカ_get() As Boolean
            Return fncSQL_Record(mudtMAKER(0), mcnnMate, "SELECT * FROM MAKER WHERE KAISYA = @p0 AND CD = @p1",
                                 mudtMAKER(0).mintKAISYA, mudtMAKER(0).mintCD)
        End Function

        ''' <summary>True when the maker mintKAISYA / mintCD is in the master.</summary>
        Public Function fncMaker_Check() As Boolean
            Dim dtb As New DataTable
            Return 0 < fncSQL_Fill(dtb, mcnnMate, "SELECT CD FROM MAKER WHERE KAISYA = @p0 AND CD = @p1", mintKAISYA, mintCD)
        End Function

        ''' <summary>Inserts mudtMAKER(0); a maker with OYACD 0 is stored as its own parent.</summary>
        Public Function fncメーカ_新規() As Boolean
            If mudtMAKER(0).mintOYACD = 0 Then mudtMAKER(0).mintOYACD = mudtMAKER(0).mintCD
            Return fncSQL_Insert(mcnnMate, "MAKER", mudtMAKER(0))
        End Function

        ''' <summary>Updates the name, kana, terminal and program of mudtMAKER(0); the parent stays.</summary>
        Public Function fncメーカ_変更() As Boolean
            With mudtMAKER(0)
                Return fncSQL_Execute(mcnnMate, "UPDATE MAKER SET NM = @p2, KANA = @p3, TNMTNO = @p4, PGMID = @p5 " &
                                      "WHERE KAISYA = @p0 AND CD = @p1", .mintKAISYA, .mintCD, .mstrNM, .mstrKANA, .mintTNMTNO, .mstrPGMID)
            End With
        End Function

        ''' <summary>Fills dtb with CD and NM of the company's makers in code order.</summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Integer
            Return fncSQL_Fill(dtb, mcnnMate, "SELECT CD, NM FROM MAKER WHERE KAISYA = @p0 ORDER BY CD", mintKAISYA)
        End Function
    End Class
End Namespace
