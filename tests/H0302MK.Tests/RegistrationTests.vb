''' <summary>
''' Registering a product through frmQuickSyohn, and the rules of the data classes it rests on.
''' The tests' settings: company 1, terminal 9, no confirmation.
''' </summary>
Public Class RegistrationTests
    Inherits ProgramTest

    ''' <summary>Types a product of department 20 (食品: sales tax included, cost tax excluded, tax number 2).</summary>
    Private Sub subFillProduct(ByVal strCD As String, Optional ByVal strMaker As String = "900",
                               Optional ByVal strMakerNM As String = "新メーカー")
        ' Supplier and code boxes are disabled when they come from start arguments, and subInput
        ' would fail to reach them, so they are typed only when enabled.
        If mfrm.txtSiire.Enabled Then subInput(mfrm.txtSiire, "101")
        If mfrm.txtCD.Enabled Then subInput(mfrm.txtCD, strCD)
        subInput(mfrm.txtMaker, strMaker)
        subInput(mfrm.txtMakerNM, strMakerNM)
        subInput(mfrm.txtBumon, "20")
        subInput(mfrm.txtNM, "テスト商品")
        subInput(mfrm.txt発注点数量, "5")
        ' Both prices are tax-included. Registration later shows the derived tax-excluded values
        ' 1000.00 and 500.00.
        subInput(mfrm.txtUKINS, "1080")
        subInput(mfrm.txtDKINS, "540")
    End Sub

    ''' <summary>
    ''' Values are joined with spaces in the order the columns are named, so one expected string
    ''' checks many columns of a row.
    ''' </summary>
    Private Function fncJoin(ByVal dr As DataRow, ByVal ParamArray strColumns() As String) As String
        Return String.Join(" ", strColumns.Select(Function(strColumn) dr(strColumn).ToString()))
    End Function

    ''' <summary>
    ''' The table name is concatenated into the SQL, so callers pass only the tests' own table
    ''' names. The stores come back sorted and space-joined.
    ''' </summary>
    Private Function fncStores(ByVal strTable As String) As String
        Return String.Join(" ", fncRows("SELECT TENPO FROM " & strTable & " ORDER BY TENPO").Cast(Of DataRow)().Select(Function(dr) dr("TENPO")))
    End Function

    ''' <summary>
    ''' Builds a cleared product record on the program's connection for company 1. The caller
    ''' inserts it with fnc商品_新規. A nonzero intDELDATE gives a row that registration replaces, as
    ''' the refusal test shows.
    ''' </summary>
    Private Function fncNewSyohn(ByVal intTenpo As Integer, ByVal lngCD As Long, ByVal intDELDATE As Integer) As clsSYOHN.mclsSYOHN
        Dim objSyohn As New clsSYOHN.mclsSYOHN With {.mcnnMate = gobjCommDB.mcnnMate}
        objSyohn.sub商品_Clear_All()
        objSyohn.mudtSYOHN(0).mintKAISYA = 1
        objSyohn.mudtSYOHN(0).mintTENPO = intTenpo
        objSyohn.mudtSYOHN(0).mlngCD = lngCD
        objSyohn.mudtSYOHN(0).mintDELDATE = intDELDATE
        Return objSyohn
    End Function

    <Fact>
    Public Sub Start_ShowsCallersSupplierLockedCode_AndMakersParent()
        ' Supplier 101, product code 4901234567894 and maker 502 come in as arguments.
        fncStart("1", "7", "101", "4901234567894", "502")

        ' Maker 502 is shown as its parent 501 with the parent's name.
        Assert.Equal("101 東京食品 4901234567894 501 山田製菓",
                     String.Join(" ", mfrm.txtSiire.Text, mfrm.lblSiireNM.Text, mfrm.txtCD.Text, mfrm.txtMaker.Text, mfrm.txtMakerNM.Text))
        Assert.False(mfrm.txtSiire.Enabled)
        Assert.False(mfrm.txtCD.Enabled)
        ' Each combo holds the three rows seeded for its master.
        Assert.Equal({3, 3, 3}, {mfrm.cboSiire.Items.Count, mfrm.cboMaker.Items.Count, mfrm.cboBumon.Items.Count})
    End Sub

    <Fact>
    Public Sub F12_WritesStoreOnesProduct_ReorderPoint_NewMaker_AndSendRow()
        fncStart("1", "7")
        subFillProduct("4901234567894")
        ' F12 registers from whichever control has focus.
        subKey(mfrm.ActiveControl, Keys.F12)

        ' No confirmation is set, so registration runs without any message box.
        Assert.Empty(mlstMessages)
        Assert.True(mfrm.gblnOutFlag)
        Assert.True(mfrm.IsDisposed)
        ' KANA is ﾃｽﾄ because only the katakana of テスト商品 carries over. UKIN 1000.00 and DKIN
        ' 500.00 are 1080 and 540 without tax number 2's tax. TNMTNO 9 is the test terminal.
        Assert.Equal("1 4901234567894 テスト商品 ﾃｽﾄ 20 1 0 2 2 7 9 SyohnQuicK 101 900 1000.00 1080.00 500.00 540.00 0",
                     fncJoin(fncRows("SELECT * FROM SYOHN").Cast(Of DataRow)().Single(), "TENPO", "CD", "NM", "KANA", "BUMON",
                             "URITAX", "SIRTAX", "TAXNO", "TAXNO_D", "TANTO", "TNMTNO", "PGMID", "SIIRE", "MAKER", "UKIN", "UKINS", "DKIN", "DKINS", "DELDATE"))
        ' The reorder row takes HATEN from the reorder-point box, here 5.
        Assert.Equal("1 5 9", fncJoin(fncRows("SELECT * FROM SYOHN_H").Cast(Of DataRow)().Single(), "TENPO", "HATEN", "TNMTNO"))
        ' A maker code not yet in MAKER is inserted as its own parent, 900.
        Assert.Equal("900 新メーカー 9", fncJoin(fncRows("SELECT * FROM MAKER WHERE CD = @p0", 900).Cast(Of DataRow)().Single(), "OYACD", "NM", "TNMTNO"))
        Assert.Equal("1 1 テスト商品", fncJoin(fncRows("SELECT * FROM SOSIN_SYOHN").Cast(Of DataRow)().Single(), "KUBN", "TENPO", "NM"))
    End Sub

    <Fact>
    Public Sub ConfirmSettingOn_AnsweredNo_WritesNothing()
        ' With the confirmation setting on, F12 asks first. Answering No must leave every table
        ' untouched.
        gblnIni実行chk = True
        mresAnswer = DialogResult.No
        fncStart("1", "7")
        subFillProduct("4901234567894")
        subKey(mfrm.ActiveControl, Keys.F12)

        Assert.Equal({"商品マスターに新規登録します。よろしいですか？　"}, mlstMessages)
        Assert.False(mfrm.gblnOutFlag)
        Assert.False(mfrm.IsDisposed)
        ' One UNION query counts product rows, reorder rows and maker 900 together, so the
        ' expected total is 0.
        Assert.Equal(0, fncRows("SELECT CD FROM SYOHN UNION ALL SELECT CD FROM SYOHN_H UNION ALL SELECT CD FROM MAKER WHERE CD = @p0", 900).Count)
    End Sub

    <Fact>
    Public Sub AllStoresFlag_WritesEveryStore()
        ' Empty arguments leave supplier, code and maker unset. The sixth argument turns on
        ' all-stores mode.
        fncStart("1", "7", "", "", "", "1")
        Assert.True(mfrm.lblAllTenpo.Visible)
        subFillProduct("4901234567894")
        subKey(mfrm.ActiveControl, Keys.F12)

        Assert.True(mfrm.gblnOutFlag)
        ' Every seeded store, 1 to 3, gets a product row, a reorder row and a send row.
        Assert.Equal({"1 2 3", "1 2 3", "1 2 3"}, {fncStores("SYOHN"), fncStores("SYOHN_H"), fncStores("SOSIN_SYOHN")})
    End Sub

    <Fact>
    Public Sub StoreLockFlag_WritesStoreZero_AndTurnsAllStoresOff()
        ' The seventh argument locks stores. It hides the all-stores label even though the sixth
        ' argument is also "1".
        fncStart("2", "7", "", "", "", "1", "1")
        Assert.False(mfrm.lblAllTenpo.Visible)
        subFillProduct("4901234567894")
        subKey(mfrm.ActiveControl, Keys.F12)

        Assert.True(mfrm.gblnOutFlag)
        ' With the lock, one row per table is written under store 0, not under store 2 from the
        ' first argument.
        Assert.Equal({"0", "0", "0"}, {fncStores("SYOHN"), fncStores("SYOHN_H"), fncStores("SOSIN_SYOHN")})
    End Sub

    <Fact>
    Public Sub ActiveCodeAndUnknownDepartment_AreRefused_DeletedRowIsReplaced()
        ' Inserts an active row with DELDATE 0 under the code that will be typed first.
        fncNewSyohn(1, 4901234567894, 0).fnc商品_新規()
        ' Inserts a row with a nonzero DELDATE, which registration may replace.
        fncNewSyohn(1, 4901234567900, 20260101).fnc商品_新規()
        fncStart("1", "7")
        subFillProduct("4901234567894")
        subKey(mfrm.ActiveControl, Keys.F12)
        ' The active code is refused before anything is written.
        Assert.Equal({"この商品コードは既に登録されています。"}, mlstMessages)

        subType(mfrm.txtCD, "49")
        subInput(mfrm.txtCD, "4901234567900")
        ' Department 99 is not in the master, so the next F12 must refuse with the department
        ' message.
        subInput(mfrm.txtBumon, "99")
        subKey(mfrm.ActiveControl, Keys.F12)
        Assert.Equal("部門ｺｰﾄﾞが未登録です。 部門ｺｰﾄﾞを設定し、価格を確認して下さい。", mlstMessages.Last())
        ' After both refusals, no reorder row and no send row exist.
        Assert.Equal(0, fncRows("SELECT CD FROM SYOHN_H UNION ALL SELECT CD FROM SOSIN_SYOHN").Count)

        subInput(mfrm.txtBumon, "20")
        ' F12 pressed on the execute button registers as well.
        subKey(mfrm.btn実行, Keys.F12)
        Assert.True(mfrm.gblnOutFlag)
        ' The deleted row is replaced: it is the single row for the code, now with department 20
        ' and DELDATE 0.
        Assert.Equal("20 0", fncJoin(fncRows("SELECT * FROM SYOHN WHERE CD = @p0", 4901234567900).Cast(Of DataRow)().Single(), "BUMON", "DELDATE"))
    End Sub

    <Fact>
    Public Sub F3_KeepsHeaderAndNames_ResetsTheRest_F1_ClosesUnregistered()
        fncStart("1", "7", "101", "4901234567894", "502")
        subInput(mfrm.txtBumon, "20")
        subInput(mfrm.txt発注点数量, "5")
        subInput(mfrm.txtUKINS, "1080")
        ' F3 resets the entry part of the form.
        subKey(mfrm.ActiveControl, Keys.F3)

        ' Store, supplier and its name, code, maker and maker name are kept. The product name "食品"
        ' filled from department 20 is kept too.
        Assert.Equal("1 101 東京食品 4901234567894 501 山田製菓 食品",
                     String.Join(" ", mfrm.txtTenpo.Text, mfrm.txtSiire.Text, mfrm.lblSiireNM.Text, mfrm.txtCD.Text, mfrm.txtMaker.Text, mfrm.txtMakerNM.Text, mfrm.txtNM.Text))
        ' Department, its name, both sales prices, the cost price and the reorder point return to
        ' their defaults.
        Assert.Equal("0||0|0|0.00|0",
                     String.Join("|", mfrm.txtBumon.Text, mfrm.lblBumonNM.Text, mfrm.txtUKIN.Text, mfrm.txtUKINS.Text, mfrm.txtDKIN.Text, mfrm.txt発注点数量.Text))

        ' F1 closes the form without registering, so gblnOutFlag stays False.
        subKey(mfrm.ActiveControl, Keys.F1)
        Assert.True(mfrm.IsDisposed)
        Assert.False(mfrm.gblnOutFlag)
    End Sub

    <Fact>
    Public Sub ExistingMaker_NameIsUpdated_ParentKept()
        fncStart("1", "7")
        ' Maker 502 already exists with parent 501.
        subFillProduct("4901234567894", "502", "ヤマダスナック新")
        subKey(mfrm.ActiveControl, Keys.F12)

        Assert.True(mfrm.gblnOutFlag)
        ' Only the maker's name changes; OYACD stays 501.
        Assert.Equal("501 ヤマダスナック新", fncJoin(fncRows("SELECT * FROM MAKER WHERE CD = @p0", 502).Cast(Of DataRow)().Single(), "OYACD", "NM"))
    End Sub

    <Fact>
    Public Sub ExistingReorderPoint_OnlyTheReorderPointIsUpdated()
        Dim objSyohn_H As New clsSYOHN_H.mclsSYOHN_H With {.mcnnMate = gobjCommDB.mcnnMate}
        objSyohn_H.sub発注商品_Clear_All()
        ' The existing reorder row belongs to terminal 3 and program OTHER, with HATEN 2.
        objSyohn_H.mudtSYOHN_H(0) = New clsSYOHN_H.mclsSYOHN_H.Data With {.mintKAISYA = 1, .mintTENPO = 1, .mlngCD = 4901234567894,
            .mintTNMTNO = 3, .mstrPGMID = "OTHER", .mintHATEN = 2}
        objSyohn_H.fnc発注商品_新規()
        fncStart("1", "7")
        subFillProduct("4901234567894")
        subKey(mfrm.ActiveControl, Keys.F12)

        Assert.True(mfrm.gblnOutFlag)
        ' Registration changes HATEN to 5 but leaves the row's terminal and program as they were.
        Assert.Equal("5 3 OTHER", fncJoin(fncRows("SELECT * FROM SYOHN_H").Cast(Of DataRow)().Single(), "HATEN", "TNMTNO", "PGMID"))
    End Sub

    <Fact>
    Public Sub Syohn_StoreLockReadsStoreZero_AndAFailedInsertIsFalse()
        Dim objSyohn As clsSYOHN.mclsSYOHN = fncNewSyohn(0, 4901234567894, 0)
        ' A row is inserted under store 0.
        Assert.True(objSyohn.fnc商品_新規())
        ' Inserting the same key again returns False; the test expects no exception.
        Assert.False(objSyohn.fnc商品_新規())

        objSyohn.mintKAISYA = 1
        objSyohn.mintTenpo = 2
        objSyohn.mlngCd = 4901234567894
        ' No row exists under store 2, so the lookup finds nothing.
        Assert.False(objSyohn.fnc商品_get())
        objSyohn.mintSyohnTenpoLock = 1
        ' With mintSyohnTenpoLock set to 1, the same lookup reads the store-0 row.
        Assert.True(objSyohn.fnc商品_get())
        Assert.Equal(0, objSyohn.mudtSYOHN(0).mintTENPO)
    End Sub
End Class
