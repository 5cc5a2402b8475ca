''' <summary>
''' A fixed tool-window dialog that registers one new product code in the product master, either for
''' a single store or, when the all-store flag is on, for every row of the shared store table. For
''' each of those stores it also writes an order-point row, and it can create or update the maker.
''' The caller sets the public gIn fields before showing the form. Load binds the supplier, maker
''' and department combos to the shared master DataTables, and Shown copies in the presets and locks
''' the preset boxes. As each price or rate box is left, the missing tax-in or tax-out price is
''' filled in from tax numbers held in hidden labels. F12 or the run button runs CheckHumanError and
''' then fnc実行, and gblnOutFlag is set True only when the whole registration succeeds.
''' </summary>
Public Class frmQuickSyohn

    ''' <summary>
    ''' Store shown in txtTenpo. It is used for the duplicate-code check and is the only store the
    ''' insert loop matches when gblnInAllTenpo is False.
    ''' </summary>
    Public gintInTenpo As Integer = 0
    ''' <summary>
    ''' Written to every inserted product row as mlngTANTO.
    ''' </summary>
    Public glngInTanto As Long = 0

    ''' <summary>
    ''' When mintCD is above zero, Shown fills in and disables the supplier boxes. subGetSiireInfo
    ''' writes mintSOUGAKU back into this structure.
    ''' </summary>
    Public gudtInSiire As clsSIIRE.mclsSIIRE.Data
    ''' <summary>
    ''' A preset code above zero is shown in txtCD, and txtCD is then disabled so the code cannot be
    ''' changed.
    ''' </summary>
    Public glngInCD As Long = 0
    ''' <summary>
    ''' Shown looks up this maker but puts its mintOYACD into txtMaker, so the saved maker code can
    ''' differ from the one passed in.
    ''' </summary>
    Public gintInMaker As Integer = 0
    ''' <summary>
    ''' Program ID stamped on product, order-point and maker rows.
    ''' </summary>
    Public gstrInPGMID As String = "SyohnQuicK"
    ''' <summary>
    ''' Rounding mode passed to every tax conversion in the price handlers.
    ''' </summary>
    Public gintIn端数処理 As Integer = 0

    ''' <summary>
    ''' Written to each product row as mintKINKYU.
    ''' </summary>
    Public gintInKinkyu As Integer = 1

    ''' <summary>
    ''' These four default prices are written into the price boxes by subClearValue, so both Shown
    ''' and the cancel button reset prices to these values rather than to zero.
    ''' </summary>
    Public gdecInUKINS As Decimal = 0D
    Public gdecInUKIN As Decimal = 0D
    Public gdecInDKINS As Decimal = 0D
    Public gdecInDKIN As Decimal = 0D
    ''' <summary>
    ''' When True, fncInsert_Syohn writes to every store in gdtbTENPO. Load forces it to False when
    ''' the store lock is 1, and lblAllTenpo is shown only while it is True.
    ''' </summary>
    Public gblnInAllTenpo As Boolean = False
    ''' <summary>
    ''' When this is 1, product and order-point rows are written with store 0 instead of the looped
    ''' store number.
    ''' </summary>
    Public gintInSyohnTenpoLock As Integer = 0
    ''' <summary>
    ''' Set True just before the form closes after a successful fnc実行. It stays False when the user
    ''' leaves through btnExit or F1.
    ''' </summary>
    Public gblnOutFlag As Boolean = False

    ''' <summary>
    ''' fncGetNM_MyTable returns this text for an unknown code. The name box treats it like an empty
    ''' name, and fnc実行 uses it to reject an unregistered department.
    ''' </summary>
    Private Const C_NM_NG As String = "未登録"
    ''' <summary>
    ''' Set True only while KeyDown moves focus backward, and reset right afterwards.
    ''' </summary>
    Private mblnFlgUpKey As Boolean = False


    ''' <summary>
    ''' The title bar gives no way to close, minimize or maximize the form. KeyPreview lets the
    ''' form's KeyDown see arrow and function keys before the focused box does.
    ''' </summary>
    Public Sub New()
        ' この呼び出しは、デザイナで必要です。
        InitializeComponent()
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ControlBox = False
        ' With a Manual start position the form opens at whatever Location it has, not centered.
        Me.StartPosition = FormStartPosition.Manual
        Me.KeyPreview = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        ' InitializeComponent() 呼び出しのあとで初期化を追加します。
    End Sub

    Private Sub frmQuickSyohn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txt売価割合.Text = ""
        Me.txt原価割合.Text = ""
        ' These five resets match the tail of subClearValue, so the boxes hold the same values
        ' before Shown runs.
        Me.txt割引対象.Text = "0"
        Me.txt入荷期間制限.Text = "0"
        Me.txt発注点数量.Text = "0"
        '商品マスターのロードでセットされるマスタがNULLの場合実行
        Call subSetMasterDataTable()
        ' With the store lock on, every row is written to store 0, so looping over all stores
        ' would target the same row again and again; all-store mode is therefore switched off.
        If gintInSyohnTenpoLock = 1 Then
            gblnInAllTenpo = False
        End If
        lblAllTenpo.Visible = gblnInAllTenpo
    End Sub

    Private Sub frmQuickSyohn_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Clears every box, including the header fields, before the presets are copied in, so
        ' presets always win over leftover text.
        Call subClearValue(True)

        Me.txtTenpo.Text = gintInTenpo.ToString
        ' Setting only the label and not calling subGetSiireInfo means no database read happens
        ' for a preset supplier.
        If 0 < gudtInSiire.mintCD Then
            Me.txtSiire.Text = gudtInSiire.mintCD.ToString
            Me.lblSiireNM.Text = gudtInSiire.mstrNM
            Me.txtSiire.Enabled = False
            Me.cboSiire.Enabled = False
        End If
        If 0 < glngInCD Then
            Me.txtCD.Text = glngInCD.ToString
            Me.txtCD.Enabled = False
        End If

        Me.txtMaker.Text = gintInMaker.ToString
        ' Two fetches take place. For example, if maker 120 has mintOYACD 100, txtMaker shows 100
        ' and txtMakerNM shows maker 100's name. If the first fetch fails, txtMaker keeps 120 and
        ' the name box stays empty.
        If 0 < gintInMaker Then
            With gobjMaker
                Call .subメーカ_Clear_All()
                .mudtMAKER(0).mintKAISYA = gintIni会社
                .mudtMAKER(0).mintCD = gintInMaker
                If .fncメーカ_get() Then
                    Me.txtMaker.Text = gobjMaker.mudtMAKER(0).mintOYACD.ToString
                    .mudtMAKER(0).mintKAISYA = gintIni会社
                    .mudtMAKER(0).mintCD = gobjMaker.mudtMAKER(0).mintOYACD
                    If .fncメーカ_get() Then
                        Me.txtMakerNM.Text = gobjMaker.mudtMAKER(0).mstrNM
                    End If
                End If
            End With
        End If

        ' Focus goes to the first enabled box among supplier, maker and maker name, falling back
        ' to department.
        If Me.txtSiire.Enabled Then
            Me.txtSiire.Focus()
        Else
            If Me.txtMaker.Enabled Then
                Me.txtMaker.Focus()
            Else
                If Me.txtMakerNM.Enabled Then
                    Me.txtMakerNM.Focus()
                Else
                    Me.txtBumon.Focus()
                End If
            End If
        End If
    End Sub


    Private Sub frmQuickSyohn_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub frmQuickSyohn_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Up moves to the previous control unless focus is on txtSiire, the top field. Down moves
        ' forward unless focus is on txtDKIN. Both wrap and skip non-tab-stop controls.
        Select Case e.KeyCode
            Case Keys.Up
                If Not Me.ActiveControl Is txtSiire Then
                    mblnFlgUpKey = True
                    Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
                End If
                mblnFlgUpKey = False
            Case Keys.Down
                If Not Me.ActiveControl Is txtDKIN Then
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End If
            Case Keys.F1
                ' Each function key acts only when its button is visible and enabled, so a key
                ' cannot bypass a hidden or disabled button.
                If btnExit.Visible And btnExit.Enabled Then
                    Call btnExit_Click(sender, e)
                End If
            Case Keys.F3
                If btn中止.Visible And btn中止.Enabled Then
                    Call btn中止_Click(sender, e)
                End If
            Case Keys.F12
                If btn実行.Visible And btn実行.Enabled Then
                    ' Passes btn実行 rather than the form, because CheckHumanError picks its checks
                    ' from the sender's Name, and "btn実行" turns on every price comparison.
                    Call btn実行_Click(btn実行, e)
                End If
        End Select
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears only the price and department fields. Store, supplier, code, maker, name and kana are
    ''' kept for another try.
    ''' </summary>
    Private Sub btn中止_Click(sender As Object, e As EventArgs) Handles btn中止.Click
        Call subClearValue(False)
        If Me.txtSiire.Enabled Then
            Me.txtSiire.Focus()
        Else
            Me.txtBumon.Focus()
        End If
    End Sub

    Private Sub btn実行_Click(sender As Object, e As EventArgs) Handles btn実行.Click

        ' A failed check leaves the form open with focus back on the button. fnc実行 shows its own
        ' messages when it fails.
        If CheckHumanError(sender) Then Return

        If fnc実行() Then
            gblnOutFlag = True
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' For each master table: if the table is Nothing it is loaded from the database, and that
    ''' loader also binds the combo; otherwise the existing shared table is bound without reloading.
    ''' The store table has no combo and is needed only by the insert loop.
    ''' </summary>
    Private Sub subSetMasterDataTable()
        'マスターデータテーブル
        If gdtbSIIRE Is Nothing Then
            Call Me.subMF_Index_Get_Siire(Me.cboSiire)
        Else
            With Me.cboSiire
                .DataSource = gdtbSIIRE
                .DisplayMember = "NM"
            End With
        End If
        If gdtbMAKER Is Nothing Then
            Call Me.subMF_Index_Get_Maker(Me.cboMaker)
        Else
            With Me.cboMaker
                .DataSource = gdtbMAKER
                .DisplayMember = "NM"
            End With
        End If
        If gdtbBUMON Is Nothing Then
            Call Me.subMF_Index_Get_Bumon(Me.cboBumon)
        Else
            With Me.cboBumon
                .DataSource = gdtbBUMON
                .DisplayMember = "NM"
            End With
        End If
        If gdtbTENPO Is Nothing Then Call Me.subMF_Index_Get_Tenpo()
    End Sub


    ''' <summary>
    ''' blnAll True also clears the header fields. Selling prices are formatted without decimals and
    ''' cost prices with two, and the Validated handlers test for "0" and "0.00" in exactly those
    ''' forms. With non-zero defaults, automatic filling of the opposite price does not start.
    ''' </summary>
    Private Sub subClearValue(ByVal blnAll As Boolean)
        With Me
            If blnAll Then
                .txtTenpo.Text = "0"
                .txtSiire.Text = "0"
                .txtCD.Text = ""
                .txtMaker.Text = "0"
                .txtNM.Text = ""
                .txtKANA.Text = ""
                .lblSiireNM.Text = ""
                .txtMakerNM.Text = ""
            End If
            .txtBumon.Text = "0"
            .txtClass.Text = "0"
            .txtUKINS.Text = Format(gdecInUKINS, "#,###,##0")
            .txtUKIN.Text = Format(gdecInUKIN, "#,###,##0")
            .txtTeika.Text = "0"
            .txtDKINS.Text = Format(gdecInDKINS, "#,###,##0.00")
            .txtDKIN.Text = Format(gdecInDKIN, "#,###,##0.00")
            .lblBumonNM.Text = ""
            .lblMessage.Text = ""
        End With
        Me.txt売価割合.Text = ""
        Me.txt原価割合.Text = ""
        Me.txt割引対象.Text = "0"
        Me.txt入荷期間制限.Text = "0"
        Me.txt発注点数量.Text = "0"
    End Sub

    ''' <summary>
    ''' Maps a tax code to label text and colour: 0 tax-exclusive on salmon, 1 tax-inclusive on
    ''' green-yellow, 2 non-taxable on cyan, and any other value blank on red. Refresh repaints the
    ''' label at once.
    ''' </summary>
    Private Sub subDispTAX(intTAX As Integer, lbl As Label)
        Dim strMes As String = ""
        Dim colorBack As Color

        Select Case intTAX
            Case 0
                strMes = "税 抜"
                colorBack = Color.Salmon
            Case 1
                strMes = "税 込"
                colorBack = Color.GreenYellow
            Case 2
                strMes = "非課税"
                colorBack = Color.Cyan
            Case Else
                strMes = ""
                colorBack = Color.Red
        End Select
        With lbl
            .Text = strMes
            .BackColor = colorBack
            .Visible = True
            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' True only when at least one store row was inserted, the maker step did not fail, and no
    ''' store was recorded as failed.
    ''' </summary>
    Private Function fnc実行() As Boolean
        Dim blnRet As Boolean
        Dim intRtn As Integer
        Dim intMaker As Integer
        ' The department caption with asterisks and colons removed, used as the field name in the
        ' message; for example "*部門:" becomes "部門".
        Dim strNM As String = Trim(lblBumonCD.Text).Replace("*", "").Replace(":", "")
        Dim strMes As String
        Dim strFailTenpo As String
        Dim dsMes As DialogResult

        strMes = ""
        ' Uses the cached department table, not the database. If gdtbBUMON were Nothing the lookup
        ' returns "" and this check passes.
        If C_NM_NG = fncGetNM_MyTable(gdtbBUMON, fncCheck_CInt(Me.txtBumon.Text)) Then
            strMes = strNM & "が未登録です。 " & strNM & "を設定し、価格を確認して下さい。"
            MessageBox.Show(strMes, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' The confirmation prompt appears only when the global gblnIni実行chk is True.
        If gblnIni実行chk Then
            strMes = "商品マスターに新規登録します。よろしいですか？　"
            dsMes = MessageBox.Show(strMes, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dsMes = DialogResult.No Then Return False
        End If

        Me.lblMessage.Text = "商品マスターに登録中・・・"
        ' Refresh repaints the status now, because the inserts run on the UI thread and no paint
        ' message is processed until they finish.
        Me.lblMessage.Refresh()
        strFailTenpo = ""
        ' strFailTenpo comes back with the failed store numbers, each followed by ", ", for
        ' example "3, 5, ".
        intRtn = fncInsert_Syohn(strFailTenpo)
        intMaker = fncCheck_CInt(txtMaker.Text)
        blnRet = False
        ' The maker step runs only after at least one product row was inserted. A maker code of 0
        ' counts as success without touching the maker. When intRtn is 0, blnRet stays False and
        ' this block shows nothing.
        If 0 < intRtn Then
            If 0 < intMaker Then
                blnRet = fncUpSert_Maker(intMaker, txtMakerNM.Text)
                If Not blnRet Then
                    strMes = "登録処理に失敗しました。"
                    MessageBox.Show(strMes, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                blnRet = True
            End If
        End If
        ' Any failed store turns the whole result to False even if other stores succeeded. In
        ' single-store mode the store number is left out of the message.
        If strFailTenpo <> "" Then
            If Me.gblnInAllTenpo Then
                strMes = "店舗番号 " & strFailTenpo & vbNewLine & "で登録処理に失敗しました。" & vbNewLine _
                & "商品マスターメンテナンスで確認して下さい"
            Else
                strMes = "登録処理に失敗しました。"
            End If
            MessageBox.Show(strMes, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            blnRet = False
        End If
        Me.lblMessage.Text = ""
        Me.lblMessage.Refresh()
        Return blnRet
    End Function

    ''' <summary>
    ''' The caller must first set mintTenpo and mlngCd on objSyohn and the two tax classes on
    ''' mudtSYOHN(0), which this With block leaves alone. The remaining fields come from the form.
    ''' The send step runs only after the insert succeeds, and the function returns False if either
    ''' step fails.
    ''' </summary>
    Private Function fncInsert_Syohn_Tenpo(ByRef objSyohn As clsSYOHN.mclsSYOHN) As Boolean
        With objSyohn.mudtSYOHN(0)
            .mintKAISYA = gintIni会社
            .mintTENPO = objSyohn.mintTenpo
            .mlngCD = objSyohn.mlngCd
            ' The secondary code is set equal to the product code.
            .mlngSCD = .mlngCD
            .mstrNM = Me.txtNM.Text
            .mstrKANA = Me.txtKANA.Text
            .mintBUMON = fncCheck_CInt(Me.txtBumon.Text)
            .mintMAKER = fncCheck_CInt(Me.txtMaker.Text)
            .mintCLASS = fncCheck_CInt(Me.txtClass.Text)
            .mintNKUBN1 = fncCheck_CInt(Me.txt割引対象.Text)
            .mintPBAISU = 1
            .mlngTANTO = glngInTanto

            .mdecTEIKA = fncCheck_CDec(Me.txtTeika.Text)
            .mintSIIRE = fncCheck_CInt(Me.txtSiire.Text)
            .mdecUKIN = fncCheck_CDec(Me.txtUKIN.Text)
            .mdecUKINS = fncCheck_CDec(Me.txtUKINS.Text)
            .mdecDKIN = fncCheck_CDec(Me.txtDKIN.Text)
            .mdecDKINS = fncCheck_CDec(Me.txtDKINS.Text)
            ' Tax numbers come from the hidden labels that subGetBumonInfo fills when the
            ' department is entered.
            .mintTAXNO = fncCheck_CInt(Me.lblTAXNO.Text)
            .mintTAXNO_D = fncCheck_CInt(Me.lblTAXNO_D.Text)
            .mintTNMTNO = gintIni端末
            .mstrPGMID = gstrInPGMID
            .mintKINKYU = gintInKinkyu

            .mintSMDATE = fncCheck_CInt(Me.txt入荷期間制限.Text)
            .mintMENKUBN = 9
        End With

        ' Removes any existing row for these keys first, so a row marked deleted is replaced. The
        ' delete result is ignored, so a missing row does not stop the insert.
        objSyohn.fnc商品_削除()
        fncInsert_Syohn_Tenpo = objSyohn.fnc商品_新規()
        If fncInsert_Syohn_Tenpo Then
            fncInsert_Syohn_Tenpo = objSyohn.Fnc送信商品ファイル処理(1)
        End If
        Return fncInsert_Syohn_Tenpo
    End Function

    ''' <summary>
    ''' Returns the number of stores that got a new product row. Store numbers where the product
    ''' insert or the order-point write failed are appended to strFailTenpo, so a store can appear
    ''' twice.
    ''' </summary>
    Private Function fncInsert_Syohn(ByRef strFailTenpo As String) As Integer
        Dim blnRet As Boolean
        Dim intTenpo As Integer
        Dim lngSyohnCD As Long
        Dim objSyohn As New clsSYOHN.mclsSYOHN
        Dim objSyohn_H As clsSYOHN_H.mclsSYOHN_H
        Dim strMes As String = ""
        Dim intHatenCyumon As Integer
        Dim drNext As DataRow

        fncInsert_Syohn = 0
        lngSyohnCD = fncCheck_CLng(Me.txtCD.Text)
        intHatenCyumon = fncCheck_CInt(Me.txt発注点数量.Text)

        'clsSYOHN_Hオブジェクト
        objSyohn_H = New clsSYOHN_H.mclsSYOHN_H
        ' The order-point object shares the global connection with the product object.
        objSyohn_H.mcnnMate = gobjCommDB.mcnnMate
        objSyohn_H.mobjcommDB = gobjCommDB

        objSyohn.mcnnMate = gobjCommDB.mcnnMate
        objSyohn.mobjcommDB = gobjCommDB
        objSyohn.sub商品_Clear_All()
        With objSyohn
            .mintKaisya = gintIni会社
            .mintTenpo = gintInTenpo
            .mlngCd = fncCheck_CLng(txtCD.Text)
            .mintSyohnTenpoLock = gintInSyohnTenpoLock
        End With
        ' The duplicate check runs only when the supplier box is enabled, that is without a preset
        ' supplier, and only against gintInTenpo. A live row (DELDATE 0) stops everything and
        ' returns 0. A row marked deleted does not stop the insert.
        If Me.txtSiire.Enabled Then
            If objSyohn.fnc商品_get() Then
                If objSyohn.mudtSYOHN(0).mintDELDATE = 0 Then
                    strMes = "この商品コードは既に登録されています。"
                    MessageBox.Show(strMes, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return fncInsert_Syohn
                End If
            End If
        End If

        'この商品マスターに入る前にFRM共通のgobjBumonに部門データをGETする
        ReDim gobjBumon.mudtBUMON(0)
        gobjBumon.mudtBUMON(0).mintKAISYA = gintIni会社
        gobjBumon.mudtBUMON(0).mintCD = fncCheck_CInt(Me.txtBumon.Text)
        If Not gobjBumon.fnc部門_get() Then
            strMes = "部門情報の取得に失敗しました。 処理を中止します。"
            MessageBox.Show(strMes, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return fncInsert_Syohn
        End If

        Dim intRegSyohnMasterCount As Integer = 0

        '商品マスタに登録
        For Each drNext In gdtbTENPO.Rows
            intTenpo = CInt(drNext.Item("CD"))
            If gblnInAllTenpo Or intTenpo = gintInTenpo Then
                '既に商品マスタに登録されていればスルー
                objSyohn.sub商品_Clear_All()
                With objSyohn
                    .mintKaisya = gintIni会社
                    .mintTenpo = intTenpo
                    .mlngCd = lngSyohnCD
                    .mintSyohnTenpoLock = gintInSyohnTenpoLock
                End With
                ' The existence check uses the looped store number even when the lock writes to
                ' store 0. A live row is left as it is and not counted. For example, with three
                ' stores where store 2 already has the code, a clean run returns 2.
                If Not objSyohn.fnc商品_get() OrElse objSyohn.mudtSYOHN(0).mintDELDATE <> 0 Then
                    ' Clears the record again because the failed or deleted-row fetch may have
                    ' filled fields, then sets the keys for the insert.
                    objSyohn.sub商品_Clear_All()
                    With objSyohn
                        .mintKaisya = gintIni会社
                        If gintInSyohnTenpoLock = 1 Then
                            .mintTenpo = 0
                        Else
                            .mintTenpo = intTenpo
                        End If
                        .mlngCd = lngSyohnCD
                        .mintSyohnTenpoLock = gintInSyohnTenpoLock
                    End With
                    ' Set after the clear and before the insert so the tax classes survive into
                    ' fncInsert_Syohn_Tenpo.
                    objSyohn.mudtSYOHN(0).mintURITAX = gobjBumon.mudtBUMON(0).mintURITAX
                    objSyohn.mudtSYOHN(0).mintSIRTAX = gobjBumon.mudtBUMON(0).mintSIRTAX
                    If Me.fncInsert_Syohn_Tenpo(objSyohn) Then
                        intRegSyohnMasterCount = intRegSyohnMasterCount + 1
                    Else
                        strFailTenpo = strFailTenpo & intTenpo.ToString & ", "
                    End If
                End If
                ' The order-point row is written for every matched store, whether its product row
                ' was inserted, skipped as existing, or failed.
                With objSyohn_H
                    .sub発注商品_Clear_All()
                    With .mudtSYOHN_H(0)
                        .mintKAISYA = gintIni会社
                        If gintInSyohnTenpoLock = 1 Then
                            .mintTENPO = 0
                        Else
                            .mintTENPO = intTenpo
                        End If
                        .mlngCD = fncCheck_CLng(txtCD.Text)
                        .mintHATEN = intHatenCyumon
                        .mintTNMTNO = gintIni端末
                        .mstrPGMID = gstrInPGMID
                    End With

                    ' An existing order-point row has only its order-point quantity changed, with
                    ' the matching mbln有効 entry marked before the update. A missing row is
                    ' inserted with all the fields set above.
                    If objSyohn_H.fnc発注商品_get() Then
                        objSyohn_H.mudtSYOHN_H(0).mintHATEN = intHatenCyumon
                        objSyohn_H.mbln有効(5) = True
                        blnRet = objSyohn_H.fnc発注商品_変更()
                    Else
                        blnRet = objSyohn_H.fnc発注商品_新規()
                    End If

                    If Not blnRet Then
                        strFailTenpo = strFailTenpo & intTenpo.ToString & ", "
                    End If
                End With
            End If
        Next

        fncInsert_Syohn = intRegSyohnMasterCount
        Return fncInsert_Syohn
    End Function

    ''' <summary>
    ''' Checks by code whether the maker exists, then fills the record and updates or inserts. The
    ''' name is taken as typed in txtMakerNM, so editing that box renames an existing maker. The
    ''' kana is always a single space.
    ''' </summary>
    Private Function fncUpSert_Maker(ByVal intMaker As Integer, ByVal strMakerNM As String) As Boolean
        Dim blnUPDATE As Boolean = False

        With gobjMaker
            Call .subメーカ_Clear_All()
            .mintKaisya = gintIni会社
            .mintCd = intMaker
            blnUPDATE = gobjMaker.fncMaker_Check()

            .mudtMAKER(0).mintKAISYA = gintIni会社
            .mudtMAKER(0).mintCD = intMaker
            .mudtMAKER(0).mstrNM = strMakerNM
            .mudtMAKER(0).mstrKANA = " "
            .mudtMAKER(0).mintTNMTNO = gintIni端末
            .mudtMAKER(0).mstrPGMID = gstrInPGMID

            If blnUPDATE Then
                Return gobjMaker.fncメーカ_変更()
            Else
                Return gobjMaker.fncメーカ_新規()
            End If
        End With
    End Function

    ''' <summary>
    ''' Chooses the checks from the sender's Name. IndexOf &gt; 0 needs the text after the first
    ''' character; "txtDKINS" contains both "DKIN" and "DKINS", so both cost checks run. "txt売価割合"
    ''' matches none of the patterns, so nothing is checked for it. A later failing check overwrites
    ''' an earlier message.
    ''' </summary>
    Private Function CheckHumanError(sender As Object) As Boolean
        Dim strMes As String = ""
        Dim ctrl As Control

        ctrl = CType(sender, Control)
        CheckHumanError = False

        '数値入力コントロールのチェックを行う
        With Me
            If ctrl.Name.IndexOf("原価割合") > 0 Then
                ' Rejects a cost rate above the selling rate, for example selling 80 and cost 85.
                If fncCheck_CDec(.txt売価割合.Text) < fncCheck_CDec(.txt原価割合.Text) Then
                    strMes = "原価割合 が 売価割合 より大きい値です。"
                End If
            Else
                If ctrl.Name.IndexOf("DKIN") > 0 Or ctrl.Name = "btn実行" Then
                    ' For example, selling 1000/1100 with cost 700/770 passes, but a cost of 1200
                    ' against a selling price of 1000 fails.
                    If fncCheck_CInt(.txtUKIN.Text) < fncCheck_CInt(.txtDKIN.Text) Or _
                        fncCheck_CInt(.txtUKINS.Text) < fncCheck_CInt(.txtDKINS.Text) Then
                        strMes = "原価金額 が 売価金額 より大きい値です。"
                    End If
                End If
                If ctrl.Name.IndexOf("UKINS") > 0 Or ctrl.Name = "btn実行" Then
                    If fncCheck_CInt(.txtUKIN.Text) > fncCheck_CInt(.txtUKINS.Text) Then
                        strMes = "売価 の 税込金額 が 税抜金額 より小さい値です。"
                    End If
                End If
                If ctrl.Name.IndexOf("DKINS") > 0 Or ctrl.Name = "btn実行" Then
                    If fncCheck_CInt(.txtDKIN.Text) > fncCheck_CInt(.txtDKINS.Text) Then
                        strMes = "原価 の 税込金額 が 税抜金額 より小さい値です。"
                    End If
                End If
            End If
        End With

        If strMes <> "" Then
            CheckHumanError = True
            MessageBox.Show(strMes, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Focus is returned to the control that triggered the check. For the run button that
            ' means the button itself.
            Me.ActiveControl = ctrl
        End If
    End Function


    Private Sub txtSiire_Validated(sender As Object, e As EventArgs) Handles txtSiire.Validated
        ' Reads the cached supplier table, not the database. An unknown code shows C_NM_NG.
        Me.lblSiireNM.Text = fncGetNM_MyTable(gdtbSIIRE, fncCheck_CInt(Me.txtSiire.Text))
        Me.lblSiireNM.Refresh()
    End Sub


    Private Sub txtMaker_Validated(sender As Object, e As EventArgs) Handles txtMaker.Validated
        Me.txtMakerNM.Text = fncGetNM_MyTable(gdtbMAKER, fncCheck_CInt(Me.txtMaker.Text))
        Me.txtMakerNM.Refresh()
    End Sub

    Private Sub txtBumon_Validated(sender As Object, e As EventArgs) Handles txtBumon.Validated
        subGetBumonInfo()
        ' When the department lookup fails, lblBumonNM holds C_NM_NG, so an empty product name
        ' becomes that marker. Because the condition treats the marker as empty, a later valid
        ' department replaces it.
        If Me.txtNM.Text = "" Or Me.txtNM.Text = C_NM_NG Then
            Me.txtNM.Text = Me.lblBumonNM.Text
        End If
    End Sub

    ''' <summary>
    ''' The tax labels are preset to "1", so a failed lookup leaves tax number 1. The department is
    ''' read from the database, not the cached table. The labels drive every later price conversion
    ''' and are saved on the product rows.
    ''' </summary>
    Private Sub subGetBumonInfo()
        Dim blnRet As Boolean = False

        Me.lblTAXNO.Text = "1"
        Me.lblTAXNO_D.Text = "1"

        ReDim gobjBumon.mudtBUMON(0)
        gobjBumon.mudtBUMON(0).mintKAISYA = gintIni会社
        gobjBumon.mudtBUMON(0).mintCD = fncCheck_CInt(txtBumon.Text)
        blnRet = gobjBumon.fnc部門_get()

        If blnRet Then
            Me.lblBumonNM.Text = gobjBumon.mudtBUMON(0).mstrNM
            If Me.txtNM.Text = "" Or Me.txtNM.Text = C_NM_NG Then
                Me.txtNM.Text = Me.lblBumonNM.Text
            End If
            Me.lblTAXNO.Text = gobjBumon.mudtBUMON(0).EffectiveTaxNo.ToString()
            Me.lblTAXNO_D.Text = gobjBumon.mudtBUMON(0).EffectiveTaxNoD.ToString()
        Else
            Me.lblBumonNM.Text = C_NM_NG
        End If

    End Sub

    ''' <summary>
    ''' Reads the supplier from the database. On success it copies mintSOUGAKU into gudtInSiire so
    ''' the caller can read it after the dialog closes.
    ''' </summary>
    Private Sub subGetSiireInfo()
        Dim blnRet As Boolean = False

        ReDim gobjSiire.mudtSIIRE(0)
        gobjSiire.mudtSIIRE(0).mintKAISYA = gintIni会社
        gobjSiire.mudtSIIRE(0).mintCD = fncCheck_CInt(txtSiire.Text)
        blnRet = gobjSiire.fnc仕入先_get()

        If blnRet Then
            Me.lblSiireNM.Text = gobjSiire.mudtSIIRE(0).mstrNM
            gudtInSiire.mintSOUGAKU = gobjSiire.mudtSIIRE(0).mintSOUGAKU
        Else
            Me.lblSiireNM.Text = C_NM_NG
        End If
    End Sub

    ''' <summary>
    ''' Fills the tax-exclusive selling price only when that box is "0" or empty, so a typed value
    ''' is never overwritten. The rate is looked up by lblTAXNO for today's date as a yyyyMMdd
    ''' integer. If the conversion returns 1000, the box shows "1,000".
    ''' </summary>
    Private Sub txtUKINS_Validated(sender As Object, e As EventArgs) Handles txtUKINS.Validated
        Dim decUKIN As Decimal
        Dim strMes As String

        If Me.txtUKIN.Text = "0" Or Me.txtUKIN.Text = "" Then
            decUKIN = fncCheck_CDec(Me.txtUKINS.Text)
            Dim intYYYYMMDD As Integer = CInt(Today.ToString("yyyyMMdd"))
            Dim taxInfo As clsTAXMF.TaxInfo

            taxInfo = gobjTaxmf.GetTaxInfo(fncCheck_CInt(lblTAXNO.Text), intYYYYMMDD)
            If taxInfo IsNot Nothing Then
                Me.txtUKIN.Text = gobj共通TAX.GetPriceWithoutTax(decUKIN, taxInfo.RITU, 0, gintIn端数処理).ToString("#,##0")
            Else
                strMes = "税率の取得不可、部門をご確認下さい。"
                MessageBox.Show(strMes, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

        ' Runs the UKINS comparison after the fill, so the check sees the derived price.
        If CheckHumanError(sender) Then Return

    End Sub

    ''' <summary>
    ''' Cost boxes are tested against "0.00", the subClearValue format, so a hand-typed "0" does not
    ''' count as empty here. The purchase tax number lblTAXNO_D is used.
    ''' </summary>
    Private Sub txtDKINS_Validated(sender As Object, e As EventArgs) Handles txtDKINS.Validated
        Dim decDKIN As Decimal
        Dim strMes As String

        If Me.txtDKIN.Text = "0.00" Or Me.txtDKIN.Text = "" Then
            decDKIN = fncCheck_CDec(Me.txtDKINS.Text)
            Dim intYYYYMMDD As Integer = CInt(Today.ToString("yyyyMMdd"))
            Dim taxInfo As clsTAXMF.TaxInfo

            taxInfo = gobjTaxmf.GetTaxInfo(fncCheck_CInt(lblTAXNO_D.Text), intYYYYMMDD)
            If taxInfo IsNot Nothing Then
                Me.txtDKIN.Text = gobj共通TAX.GetPriceWithoutTax(decDKIN, taxInfo.RITU, 0, gintIn端数処理).ToString("#,##0.00")
            Else
                strMes = "税率の取得不可、部門をご確認下さい。"
                MessageBox.Show(strMes, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

        If CheckHumanError(sender) Then Return

    End Sub
    ''' <summary>
    ''' The reverse direction: the tax-inclusive selling price is derived when its box is empty or
    ''' "0". No cross-check runs on leaving this box.
    ''' </summary>
    Private Sub txtUKIN_Validated(sender As Object, e As EventArgs) Handles txtUKIN.Validated
        Dim decUKIN As Decimal
        Dim strMes As String

        If Me.txtUKINS.Text = "0" Or Me.txtUKINS.Text = "" Then
            decUKIN = fncCheck_CDec(Me.txtUKIN.Text)
            Dim intYYYYMMDD As Integer = CInt(Today.ToString("yyyyMMdd"))
            Dim taxInfo As clsTAXMF.TaxInfo

            taxInfo = gobjTaxmf.GetTaxInfo(fncCheck_CInt(lblTAXNO.Text), intYYYYMMDD)
            If taxInfo IsNot Nothing Then
                Me.txtUKINS.Text = gobj共通TAX.GetPriceWithTax(decUKIN, taxInfo.RITU, 0, gintIn端数処理).ToString("#,##0")
            Else
                strMes = "税率の取得不可、部門をご確認下さい。"
                MessageBox.Show(strMes, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Derives the tax-inclusive cost from the tax-exclusive cost with the purchase tax number,
    ''' only when that box is "0.00" or empty.
    ''' </summary>
    Private Sub txtDKIN_Validated(sender As Object, e As EventArgs) Handles txtDKIN.Validated
        Dim decDKIN As Decimal
        Dim strMes As String

        If Me.txtDKINS.Text = "0.00" Or Me.txtDKINS.Text = "" Then
            decDKIN = fncCheck_CDec(Me.txtDKIN.Text)
            Dim intYYYYMMDD As Integer = CInt(Today.ToString("yyyyMMdd"))
            Dim taxInfo As clsTAXMF.TaxInfo

            taxInfo = gobjTaxmf.GetTaxInfo(fncCheck_CInt(lblTAXNO_D.Text), intYYYYMMDD)
            If taxInfo IsNot Nothing Then
                Me.txtDKINS.Text = gobj共通TAX.GetPriceWithTax(decDKIN, taxInfo.RITU, 0, gintIn端数処理).ToString("#,##0.00")
            Else
                strMes = "税率の取得不可、部門をご確認下さい。"
                MessageBox.Show(strMes, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    Private Sub txtDKINS_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDKINS.KeyDown
        ' Enter on the last price box jumps straight to the run button.
        If e.KeyCode = Keys.Enter Then
            Me.btn実行.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each furigana result is turned into full-width then half-width katakana, cut to 32
    ''' characters and appended to the kana box. The box is then cut to 32 characters if its
    ''' Shift_JIS size exceeds 32 bytes. An empty result clears the box.
    ''' </summary>
    Private Sub txtNM_NnsFurigana(strFurigana As String) Handles txtNM.NnsFurigana
        If Not strFurigana = "" Then
            txtKANA.Text &= Strings.Left(StrConv(StrConv(strFurigana, VbStrConv.Katakana, 0), VbStrConv.Narrow, 0), 32)
            If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(txtKANA.Text) > 32 Then
                txtKANA.Text = Mid(txtKANA.Text, 1, 32)
            End If
        Else
            txtKANA.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' A positive rate overwrites both selling boxes: list price × rate / 100. For example, a list
    ''' price of 2,000 at 80 gives 1,600, and the tax-inclusive price is then derived from it. A
    ''' zero or empty rate changes nothing.
    ''' </summary>
    Private Sub txt売価割合_Validated(sender As Object, e As EventArgs) Handles txt売価割合.Validated
        Dim decKakaku As Decimal
        Dim decWari As Decimal
        Dim decUkin As Decimal
        Dim decUkins As Decimal
        Dim strMes As String

        If CheckHumanError(sender) Then Return
        decWari = fncCheck_CDec(txt売価割合.Text)
        decKakaku = fncCheck_CDec(Me.txtTeika.Text)

        If 0 < decWari Then
            ' The value is not rounded before use. For example, 1,999 × 33 / 100 = 659.67 shows as
            ' "660", while GetPriceWithTax receives 659.67.
            decUkin = decKakaku * decWari / 100
            Dim intYYYYMMDD As Integer = CInt(Today.ToString("yyyyMMdd"))
            Dim taxInfo As clsTAXMF.TaxInfo

            Me.txtUKIN.Text = decUkin.ToString("#,##0")
            taxInfo = gobjTaxmf.GetTaxInfo(fncCheck_CInt(lblTAXNO.Text), intYYYYMMDD)
            If taxInfo IsNot Nothing Then
                decUkins = gobj共通TAX.GetPriceWithTax(decUkin, taxInfo.RITU, 0, gintIn端数処理)
                Me.txtUKINS.Text = decUkins.ToString("#,##0")
            Else
                strMes = "税率の取得不可、部門をご確認下さい。"
                MessageBox.Show(strMes, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the selling-rate handler but for cost, with two decimals. For example, 2,000 at 55.5
    ''' gives "1,110.00". The purchase tax number is used.
    ''' </summary>
    Private Sub txt原価割合_Validated(sender As Object, e As EventArgs) Handles txt原価割合.Validated
        Dim decKakaku As Decimal
        Dim decWari As Decimal
        Dim decDKin As Decimal
        Dim decDKins As Decimal
        Dim strMes As String

        ' The sender name contains 原価割合, so the cost rate is checked against the selling rate
        ' before any price is changed.
        If CheckHumanError(sender) Then Return
        decWari = fncCheck_CDec(txt原価割合.Text)
        decKakaku = fncCheck_CDec(Me.txtTeika.Text)

        If 0 < decWari Then
            decDKin = decKakaku * decWari / 100
            Dim intYYYYMMDD As Integer = CInt(Today.ToString("yyyyMMdd"))
            Dim taxInfo As clsTAXMF.TaxInfo

            Me.txtDKIN.Text = decDKin.ToString("#,##0.00")
            taxInfo = gobjTaxmf.GetTaxInfo(fncCheck_CInt(lblTAXNO_D.Text), intYYYYMMDD)
            If taxInfo IsNot Nothing Then
                decDKins = gobj共通TAX.GetPriceWithTax(decDKin, taxInfo.RITU, 0, gintIn端数処理)
                Me.txtDKINS.Text = decDKins.ToString("#,##0.00")
            Else
                strMes = "税率の取得不可、部門をご確認下さい。"
                MessageBox.Show(strMes, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Each listed box runs this on focus. Each box's Tag must be empty or numeric, because CInt
    ''' throws on a non-numeric Tag.
    ''' </summary>
    Private Sub HeddaControl_GotFocus(sender As Object, e As EventArgs) Handles _
            txtNM.GotFocus, txtSiire.GotFocus, txtCD.GotFocus, txtBumon.GotFocus, txtMaker.GotFocus, txtMakerNM.GotFocus, _
            txtTeika.GotFocus, txtUKIN.GotFocus, txtDKIN.GotFocus, txtUKINS.GotFocus, txtKANA.GotFocus, txtDKINS.GotFocus

        Dim intTAG As Integer

        intTAG = CInt(CType(sender, Control).Tag)
        If 0 < intTAG Then
            Exit Sub
        End If
    End Sub


    Private Sub txtSiire_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSiire.KeyDown
        Dim lngCode As Long
        Dim intMaster As Integer

        ' Home opens the supplier search. On cancel the returned -1 leaves the code alone, and the
        ' label is recomputed from the cached table.
        If e.KeyCode = Keys.Home Then
            intMaster = 8
            lngCode = fnc検索ByMasterGet(intMaster, Me.lblSiireNM)
            If Not 0 > lngCode Then
                Me.txtSiire.Text = lngCode.ToString
            Else
                Me.lblSiireNM.Text = fncGetNM_MyTable(gdtbSIIRE, fncCheck_CInt(Me.txtSiire.Text))
            End If
            Me.lblSiireNM.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' The search is blocked while the supplier is preset. After a pick, focus goes to the code
    ''' box, overriding the forward move made inside the search helper.
    ''' </summary>
    Private Sub txtSiire_DoubleClick(sender As Object, e As EventArgs) Handles lblSiireCD.Click, txtSiire.DoubleClick
        Dim lngCode As Long
        Dim intMaster As Integer

        intMaster = 8
        If Me.txtSiire.Enabled Then
            lngCode = fnc検索ByMasterGet(intMaster, Me.lblSiireNM)
            If Not 0 > lngCode Then
                Me.txtSiire.Text = lngCode.ToString
                Me.txtCD.Focus()
            Else
                Me.lblSiireNM.Text = fncGetNM_MyTable(gdtbSIIRE, fncCheck_CInt(Me.txtSiire.Text))
                Me.txtSiire.Focus()
            End If
            Me.lblSiireNM.Refresh()
        End If
    End Sub

    Private Sub txtMaker_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMaker.KeyDown
        Dim lngCode As Long
        Dim intMaster As Integer

        If e.KeyCode = Keys.Home Then
            intMaster = 9
            lngCode = fnc検索ByMasterGet(intMaster, Me.txtMakerNM)
            If Not 0 > lngCode Then
                Me.txtMaker.Text = lngCode.ToString
            Else
                Me.txtMakerNM.Text = fncGetNM_MyTable(gdtbMAKER, fncCheck_CInt(Me.txtMaker.Text))
            End If
        End If
        ' Runs on every key, not only Home.
        Me.txtMakerNM.Refresh()
    End Sub

    Private Sub txtMaker_DoubleClick(sender As Object, e As EventArgs) Handles lblMakerCD.Click, txtMaker.DoubleClick
        Dim lngCode As Long
        Dim intMaster As Integer

        intMaster = 9
        If Me.txtMaker.Enabled Then
            ' On a pick focus moves to the maker name box; on cancel it stays on the maker code.
            lngCode = fnc検索ByMasterGet(intMaster, Me.txtMakerNM)
            If Not 0 > lngCode Then
                Me.txtMaker.Text = lngCode.ToString
                Me.txtMakerNM.Focus()
            Else
                Me.txtMakerNM.Text = fncGetNM_MyTable(gdtbMAKER, fncCheck_CInt(Me.txtMaker.Text))
                Me.txtMaker.Focus()
            End If
            Me.txtMakerNM.Refresh()
        End If
    End Sub

    Private Sub txtBumon_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBumon.KeyDown
        Dim lngCode As Long
        Dim intMaster As Integer

        If e.KeyCode = Keys.Home Then
            intMaster = 5
            ' The name is copied into txtNM before subGetBumonInfo reloads the department from the
            ' database and sets the tax labels.
            lngCode = fnc検索ByMasterGet(intMaster, Me.lblBumonNM)
            If Not 0 > lngCode Then
                Me.txtBumon.Text = lngCode.ToString
                If Me.txtNM.Text = "" Or Me.txtNM.Text = C_NM_NG Then
                    Me.txtNM.Text = Me.lblBumonNM.Text
                End If
                subGetBumonInfo()
            Else
                Me.lblBumonNM.Text = fncGetNM_MyTable(gdtbBUMON, fncCheck_CInt(Me.txtBumon.Text))
            End If
            Me.lblBumonNM.Refresh()
        End If
    End Sub

    Private Sub txtBumon_DoubleClick(sender As Object, e As EventArgs) Handles lblBumonCD.Click, txtBumon.DoubleClick
        Dim lngCode As Long
        Dim intMaster As Integer

        intMaster = 5
        If Me.txtBumon.Enabled Then
            lngCode = fnc検索ByMasterGet(intMaster, Me.lblBumonNM)
            If Not 0 > lngCode Then
                Me.txtBumon.Text = lngCode.ToString
                ' Here the tax labels are refreshed before the name copy, which is the reverse of
                ' the Home key path.
                subGetBumonInfo()
                If Me.txtNM.Text = "" Or Me.txtNM.Text = C_NM_NG Then
                    Me.txtNM.Text = Me.lblBumonNM.Text
                End If
                Me.txtNM.Focus()
            Else
                Me.lblBumonNM.Text = fncGetNM_MyTable(gdtbBUMON, fncCheck_CInt(Me.txtBumon.Text))
                Me.txtBumon.Focus()
            End If
            Me.lblBumonNM.Refresh()
        End If
    End Sub


    Private Sub cboSiire_DropDown(sender As Object, e As EventArgs) Handles cboSiire.DropDown
        ' DropDown widens the combo by the name label's width. The close handler subtracts that
        ' width while it is widened: Mono raises DropDownClosed again when a pick moves the focus.
        Me.cboSiire.Width += Me.lblSiireNM.Width
    End Sub

    Private Sub cboSiire_DropDownClosed(sender As Object, e As EventArgs) Handles cboSiire.DropDownClosed
        ' The width is reduced only while the combo is wider than the label, so it cannot shrink
        ' below its normal width. Focus then goes to the code box, else maker, else maker name.
        If Me.cboSiire.Width > Me.lblSiireNM.Width Then Me.cboSiire.Width -= Me.lblSiireNM.Width
        If Me.txtCD.Enabled Then
            Me.txtCD.Focus()
        Else
            If Me.txtMaker.Enabled Then
                Me.txtMaker.Focus()
            Else
                Me.txtMakerNM.Focus()
            End If
        End If
    End Sub

    Private Sub cboSiire_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboSiire.SelectionChangeCommitted
        ' Indexes the table rows by SelectedIndex, which relies on the combo showing the table
        ' rows in their own order. Code and name are set directly with no database read.
        Me.txtSiire.Text = gdtbSIIRE.Rows(Me.cboSiire.SelectedIndex).Item("CD").ToString
        Me.lblSiireNM.Text = gdtbSIIRE.Rows(Me.cboSiire.SelectedIndex).Item("NM").ToString
        If Me.txtCD.Enabled Then
            Me.txtCD.Focus()
        Else
            If Me.txtMaker.Enabled Then
                Me.txtMaker.Focus()
            Else
                Me.txtMakerNM.Focus()
            End If
        End If
    End Sub

    Private Sub cboMaker_DropDown(sender As Object, e As EventArgs) Handles cboMaker.DropDown
        ' Widens the combo by the name box's width while the list is open.
        Me.cboMaker.Width += Me.txtMakerNM.Width
    End Sub

    Private Sub cboMaker_DropDownClosed(sender As Object, e As EventArgs) Handles cboMaker.DropDownClosed
        ' Same guarded shrink as the supplier combo, then focus moves to department.
        If Me.cboMaker.Width > Me.txtMakerNM.Width Then Me.cboMaker.Width -= Me.txtMakerNM.Width
        Me.txtBumon.Focus()
    End Sub

    Private Sub cboMaker_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboMaker.SelectionChangeCommitted
        ' Row lookup by SelectedIndex, as for the supplier combo.
        Me.txtMaker.Text = gdtbMAKER.Rows(Me.cboMaker.SelectedIndex).Item("CD").ToString
        Me.txtMakerNM.Text = gdtbMAKER.Rows(Me.cboMaker.SelectedIndex).Item("NM").ToString
        Me.txtBumon.Focus()
    End Sub

    Private Sub cboBumon_DropDown(sender As Object, e As EventArgs) Handles cboBumon.DropDown
        ' Widens the combo by the department name label's width while open.
        Me.cboBumon.Width += Me.lblBumonNM.Width
    End Sub

    Private Sub cboBumon_DropDownClosed(sender As Object, e As EventArgs) Handles cboBumon.DropDownClosed
        ' Same guarded shrink as the other combos, then focus moves to the product name.
        If Me.cboBumon.Width > Me.lblBumonNM.Width Then Me.cboBumon.Width -= Me.lblBumonNM.Width
        Me.txtNM.Focus()
    End Sub

    Private Sub cboBumon_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboBumon.SelectionChangeCommitted
        Me.txtBumon.Text = gdtbBUMON.Rows(Me.cboBumon.SelectedIndex).Item("CD").ToString
        Me.lblBumonNM.Text = gdtbBUMON.Rows(Me.cboBumon.SelectedIndex).Item("NM").ToString
        ' Refreshes the tax labels from the database, because a combo pick does not trigger
        ' txtBumon_Validated.
        subGetBumonInfo()
        If Me.txtNM.Text = "" Or Me.txtNM.Text = C_NM_NG Then
            Me.txtNM.Text = Me.lblBumonNM.Text
        End If
        Me.txtNM.Focus()
    End Sub

    ''' <summary>
    ''' Sets up the shared search form, shows it modally and returns the picked code, or -1 when
    ''' nothing was picked. A negative intMaster selects the kind by its absolute value. Code
    ''' ranges: store 0–999, department 0–9999, supplier and maker 1–999999.
    ''' </summary>
    Private Function fnc検索ByMasterGet(ByVal intMaster As Integer, _
                                       Optional ByVal lblNM As Control = Nothing) As Long
        Dim lngCode As Long = -1

        '検索フォームの初期化
        With gFrmMs_Get
            .mblnInCond1_Flag = False
            .mstrInCond1_Name = ""
            .mlngInCond1_From = 0
            .mlngInCond1_To = 0
            .mblnInCond2_Flag = False
            .mstrInCond2_Name = ""
            .mlngInCond2_From = 0
            .mlngInCond2_To = 0
            If intMaster < 0 Then
                .mintInMaster = intMaster * -1   '入力不可モードフラグに –1
            Else
                .mintInMaster = intMaster
            End If
            .mintInKaisya = gintIni会社
            Select Case .mintInMaster
                Case 3
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "店舗:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 999
                Case 5
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "部門:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 9999
                Case 8
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "仕入先:"
                    .mlngInCond1_From = 1
                    .mlngInCond1_To = 999999
                Case 9
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "メーカー:"
                    .mlngInCond1_From = 1
                    .mlngInCond1_To = 999999
            End Select
            ' The form is made taller only when a range condition is shown.
            If .mblnInCond1_Flag Then
                .Height = 500
                If .mblnInCond2_Flag Then
                    .Height = 525
                End If
            End If
        End With

        ' Blocks until the search form closes; its output fields are read afterwards.
        Call gFrmMs_Get.ShowDialog()

        With gFrmMs_Get
            If .mblnOutFlag Then
                '検索したコードを返し、フォーカスを移す
                Select Case intMaster
                    ' Only -14 skips the forward focus move; every other kind advances focus
                    ' before the code is returned.
                    Case -14
                    Case Else
                        Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End Select
                lngCode = .mlngOutCD
                If lblNM IsNot Nothing Then
                    ' Trailing spaces are trimmed from the picked name before it goes into the
                    ' label or box.
                    lblNM.Text = RTrim(.mstrOutNM)
                End If
            End If
        End With
        Return lngCode
    End Function

    '仕入先のDataTableを設定する
    Public Sub subMF_Index_Get_Siire( _
                        Optional ByRef ctrl As ComboBox = Nothing)
        ' Creates the table with a CD primary key and an NM column when missing, so that
        ' fncGetNM_MyTable can use Rows.Find. The CD key is Integer here and in the department and
        ' store tables, and Long in the maker table.
        Dim objPrimaryKey(0) As DataColumn

        If gdtbSIIRE Is Nothing Then
            gdtbSIIRE = New DataTable
            objPrimaryKey(0) = gdtbSIIRE.Columns.Add("CD", GetType(Integer))
            gdtbSIIRE.PrimaryKey = objPrimaryKey
            gdtbSIIRE.Columns.Add("NM", GetType(String))
        End If

        With gobjSiire
            .mintKAISYA = gintIni会社
            ' Fills the table for the current company.
            .fncSQL_DataTable_Index_Get(gdtbSIIRE)
        End With

        'ComboBoxのDataSource設定
        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbSIIRE
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    'メーカーのDataTableを設定する
    Public Sub subMF_Index_Get_Maker( _
                            Optional ByRef ctrl As ComboBox = Nothing)
        Dim objPrimaryKey(0) As DataColumn

        If gdtbMAKER Is Nothing Then
            gdtbMAKER = New DataTable
            ' The maker key is Long, unlike the Integer key of the other three tables.
            objPrimaryKey(0) = gdtbMAKER.Columns.Add("CD", GetType(Long))
            gdtbMAKER.PrimaryKey = objPrimaryKey
            gdtbMAKER.Columns.Add("NM", GetType(String))
        End If

        'インデックスの取得、セット
        With gobjMaker
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbMAKER)
        End With

        'ComboBoxのDataSource設定
        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbMAKER
                .DisplayMember = "NM"
            End With
        End If
    End Sub


    '部門のDataTableを設定する
    Public Sub subMF_Index_Get_Bumon( _
                        Optional ByRef ctrl As ComboBox = Nothing)
        Dim objPrimaryKey(0) As DataColumn

        If gdtbBUMON Is Nothing Then
            gdtbBUMON = New DataTable
            ' Department table, same layout as the supplier table.
            objPrimaryKey(0) = gdtbBUMON.Columns.Add("CD", GetType(Integer))
            gdtbBUMON.PrimaryKey = objPrimaryKey
            gdtbBUMON.Columns.Add("NM", GetType(String))
        End If

        'インデックスの取得、セット
        With gobjBumon
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbBUMON)
        End With

        'ComboBoxのDataSource設定
        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbBUMON
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    '店舗のDataTableを設定する
    Public Sub subMF_Index_Get_Tenpo( _
                            Optional ByRef ctrl As ComboBox = Nothing)
        ' Store table; the insert loop reads its CD column.
        Dim objPrimaryKey(0) As DataColumn

        If gdtbTENPO Is Nothing Then
            gdtbTENPO = New DataTable
            objPrimaryKey(0) = gdtbTENPO.Columns.Add("CD", GetType(Integer))
            gdtbTENPO.PrimaryKey = objPrimaryKey
            gdtbTENPO.Columns.Add("NM", GetType(String))
        End If

        'インデックスの取得、セット
        With gobjTenpo
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbTENPO)
        End With

        'ComboBoxのDataSource設定
        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbTENPO
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    'マスターデータテーブルよりネームをとってくる
    Public Function fncGetNM_MyTable(ByVal dtb As DataTable, ByVal objCD As Object) As String
        ' Returns "" for a Nothing table, C_NM_NG for a code not found, otherwise the NM text. The
        ' table must have a primary key, otherwise Rows.Find throws MissingPrimaryKeyException.
        Dim objKEY(0) As Object
        Dim RtnDr As DataRow
        Dim strWORK As String = C_NM_NG

        RtnDr = Nothing

        '引数でDataTableがnull渡しだった場合は空文字を返す
        If dtb Is Nothing Then
            Return ""
        End If

        objKEY(0) = objCD
        RtnDr = dtb.Rows.Find(objKEY)
        If RtnDr IsNot Nothing Then
            strWORK = RtnDr.Item("NM").ToString
        End If
        Return strWORK

    End Function

End Class
