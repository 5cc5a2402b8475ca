Namespace clsSYOHN_H
    ''' <summary>
    ''' 発注商品 (SYOHN_H): the reorder point of a product in a store.
    ''' </summary>
    Public Class mclsSYOHN_H
        ''' <summary>The columns of SYOHN_H, in their order.</summary>
        Public Structure Data
            Public mintKAISYA As Integer
            Public mintTENPO As Integer
            Public mlngCD As Long
            Public mintTNMTNO As Integer
            Public mstrPGMID As String
            Public mintHATEN As Integer
        End Structure

        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB
        Public mudtSYOHN_H(0) As Data
        ''' <summary>One flag for each column of Data, in its order: fnc発注商品_変更 writes the flagged ones.</summary>
        Public mbln有効(5) As Boolean

        Public Sub sub発注商品_Clear_All()
            ReDim mudtSYOHN_H(0)
            ReDim mbln有効(5)
        End Sub

        ''' <summary>Loads the row of mudtSYOHN_H(0)'s key into it. True when found.</summary>
        Public Function fnc発注商品_get() As Boolean
            With mudtSYOHN_H(0)
                Return fncSQL_Record(mudtSYOHN_H(0), mcnnMate, "SELECT * FROM SYOHN_H WHERE KAISYA = @p0 AND TENPO = @p1 AND CD = @p2",
                                     .mintKAISYA, .mintTENPO, .mlngCD)
            End With
        End Function

        Public Function fnc発注商品_新規() As Boolean
            Return fncSQL_Insert(mcnnMate, "SYOHN_H", mudtSYOHN_H(0))
        End Function

        ''' <summary>Updates the flagged columns of the row of mudtSYOHN_H(0)'s key.</summary>
        Public Function fnc発注商品_変更() As Boolean
            Dim objRecord As Object = mudtSYOHN_H(0)
            Dim lstValues As New List(Of Object) From {mudtSYOHN_H(0).mintKAISYA, mudtSYOHN_H(0).mintTENPO, mudtSYOHN_H(0).mlngCD}
            Dim lstSet As New List(Of String)
            Dim flds() As Reflection.FieldInfo = GetType(Data).GetFields()

            For i As Integer = 0 To flds.Length - 1
                If mbln有効(i) Then
                    lstSet.Add(flds(i).Name.Substring(4) & " = @p" & lstValues.Count)
                    lstValues.Add(flds(i).GetValue(objRecord))
                End If
            Next
            Return fncSQL_Execute(mcnnMate, "UPDATE SYOHN_H SET " & String.Join(", ", lstSet) &
                                  " WHERE KAISYA = @p0 AND TENPO = @p1 AND CD = @p2", lstValues.ToArray())
        End Function
    End Class
End Namespace
