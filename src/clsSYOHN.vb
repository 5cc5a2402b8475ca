Namespace clsSYOHN
    ''' <summary>
    ''' 商品マスター (SYOHN): the products of each store, keyed by company, store and code. A row
    ''' whose DELDATE is not 0 is logically deleted.
    ''' </summary>
    Public Class mclsSYOHN
        Public Structure Data
            Public mintKAISYA As Integer
            Public mintTENPO As Integer
            Public mlngCD As Long
            Public mlngSCD As Long
            Public mstrNM As String
            Public mstrKANA As String
            Public mintBUMON As Integer
            Public mintMAKER As Integer
            Public mintCLASS As Integer
            Public mintNKUBN1 As Integer
            Public mintPBAISU As Integer
            Public mlngTANTO As Long
            Public mdecTEIKA As Decimal
            Public mintSIIRE As Integer
            Public mdecUKIN As Decimal
            Public mdecUKINS As Decimal
            Public mdecDKIN As Decimal
            Public mdecDKINS As Decimal
            Public mintTAXNO As Integer
            Public mintTAXNO_D As Integer
            Public mintURITAX As Integer
            Public mintSIRTAX As Integer
            Public mintTNMTNO As Integer
            Public mstrPGMID As String
            Public mintKINKYU As Integer
            Public mintSMDATE As Integer
            Public mintMENKUBN As Integer
            Public mintDELDATE As Integer
        End Structure

        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB
        Public mudtSYOHN(0) As Data
        Public mintKAISYA As Integer
        Public mintTenpo As Integer
        Public mlngCd As Long
        ''' <summary>1 when the product is kept under store 0 for every store.</summary>
        Public mintSyohnTenpoLock As Integer

        Public Sub sub商品_Clear_All()
            ReDim mudtSYOHN(0)
        End Sub

        ''' <summary>
        ''' Loads the product mintKAISYA / mlngCd of store mintTenpo, or of store 0 when the
        ''' product is store-locked, into mudtSYOHN(0). True when found.
        ''' </summary>
        Public Function fnc商品_get() As Boolean
            Return fncSQL_Record(mudtSYOHN(0), mcnnMate, "SELECT * FROM SYOHN WHERE KAISYA = @p0 AND TENPO = @p1 AND CD = @p2",
                                 mintKAISYA, If(mintSyohnTenpoLock = 1, 0, mintTenpo), mlngCd)
        End Function

        ''' <summary>Deletes the row of mudtSYOHN(0)'s key. True when one was deleted.</summary>
        Public Function fnc商品_削除() As Boolean
            With mudtSYOHN(0)
                Return fncSQL_Execute(mcnnMate, "DELETE FROM SYOHN WHERE KAISYA = @p0 AND TENPO = @p1 AND CD = @p2",
                                      .mintKAISYA, .mintTENPO, .mlngCD)
            End With
        End Function

        ''' <summary>Inserts mudtSYOHN(0). False when the insert fails.</summary>
        Public Function fnc商品_新規() As Boolean
            Return fncSQL_Insert(mcnnMate, "SYOHN", mudtSYOHN(0))
        End Function

        ''' <summary>
        ''' Copies the row of mudtSYOHN(0)'s key, with the kind intKUBN (1 new), into SOSIN_SYOHN,
        ''' which passes products on to the stores. True when written.
        ''' </summary>
        Public Function Fnc送信商品ファイル処理(ByVal intKUBN As Integer) As Boolean
            With mudtSYOHN(0)
                Return fncSQL_Execute(mcnnMate, "INSERT INTO SOSIN_SYOHN SELECT @p0, SYOHN.* FROM SYOHN " &
                                      "WHERE KAISYA = @p1 AND TENPO = @p2 AND CD = @p3", intKUBN, .mintKAISYA, .mintTENPO, .mlngCD)
            End With
        End Function
    End Class
End Namespace
