<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuickSyohn
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCD = New System.Windows.Forms.Label()
        Me.txtCD = New NnsTextBox.NnsTextBox()
        Me.txtNM = New NnsTextBox.NnsTextBox()
        Me.lblNM = New System.Windows.Forms.Label()
        Me.lblBumonCD = New System.Windows.Forms.Label()
        Me.lblMakerCD = New System.Windows.Forms.Label()
        Me.lblTeika = New System.Windows.Forms.Label()
        Me.lblDKINS = New System.Windows.Forms.Label()
        Me.lblUKINS = New System.Windows.Forms.Label()
        Me.txtBumon = New NnsTextBox.NnsTextBox()
        Me.txtMaker = New NnsTextBox.NnsTextBox()
        Me.txtTeika = New NnsTextBox.NnsTextBox()
        Me.txtDKINS = New NnsTextBox.NnsTextBox()
        Me.txtUKINS = New NnsTextBox.NnsTextBox()
        Me.lblSiireCD = New System.Windows.Forms.Label()
        Me.lblBumonNM = New System.Windows.Forms.Label()
        Me.cboBumon = New System.Windows.Forms.ComboBox()
        Me.cboMaker = New System.Windows.Forms.ComboBox()
        Me.txtSiire = New NnsTextBox.NnsTextBox()
        Me.lblSiireNM = New System.Windows.Forms.Label()
        Me.btn実行 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btn中止 = New System.Windows.Forms.Button()
        Me.lblF3 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.cboSiire = New System.Windows.Forms.ComboBox()
        Me.txtMakerNM = New NnsTextBox.NnsTextBox()
        Me.txtTenpo = New NnsTextBox.NnsTextBox()
        Me.lblTenpoCD = New System.Windows.Forms.Label()
        Me.txtUKIN = New NnsTextBox.NnsTextBox()
        Me.txtDKIN = New NnsTextBox.NnsTextBox()
        Me.lblUKIN = New System.Windows.Forms.Label()
        Me.lblDKIN = New System.Windows.Forms.Label()
        Me.lblKANA = New System.Windows.Forms.Label()
        Me.txtKANA = New NnsTextBox.NnsTextBox()
        Me.lblAllTenpo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt売価割合 = New NnsTextBox.NnsTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt原価割合 = New NnsTextBox.NnsTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt発注点数量 = New NnsTextBox.NnsTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt割引対象 = New NnsTextBox.NnsTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt入荷期間制限 = New NnsTextBox.NnsTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtClass = New NnsTextBox.NnsTextBox()
        Me.lblClassCD = New System.Windows.Forms.Label()
        Me.lblTAXNO = New System.Windows.Forms.Label()
        Me.lblTAXNO_D = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblCD
        '
        Me.lblCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCD.Location = New System.Drawing.Point(16, 76)
        Me.lblCD.Name = "lblCD"
        Me.lblCD.Size = New System.Drawing.Size(132, 22)
        Me.lblCD.TabIndex = 14
        Me.lblCD.Text = "商品ｺｰﾄﾞ :"
        Me.lblCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCD
        '
        Me.txtCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCD.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCD.Location = New System.Drawing.Point(148, 76)
        Me.txtCD.MaxLength = 14
        Me.txtCD.Name = "txtCD"
        Me.txtCD.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtCD.NnsDecimal = 0
        Me.txtCD.NnsDefault = "0"
        Me.txtCD.NnsErrValue = False
        Me.txtCD.NnsExitCheck = True
        Me.txtCD.NnsFormat = ""
        Me.txtCD.NnsMaxByte = Short.MaxValue
        Me.txtCD.NnsMaxValue = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.txtCD.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtCD.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txtCD.NnsMsg = "入力の値が正しくありません"
        Me.txtCD.NnsNextFocus = True
        Me.txtCD.NnsOnlyChar = ""
        Me.txtCD.NnsSelAll = True
        Me.txtCD.Nnsﾏｲﾅｽ = False
        Me.txtCD.Size = New System.Drawing.Size(136, 23)
        Me.txtCD.TabIndex = 1
        Me.txtCD.Tag = "2"
        Me.txtCD.Text = "12345678901234"
        Me.txtCD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNM
        '
        Me.txtNM.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNM.Location = New System.Drawing.Point(148, 214)
        Me.txtNM.MaxLength = 50
        Me.txtNM.Name = "txtNM"
        Me.txtNM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtNM.NnsDecimal = 0
        Me.txtNM.NnsDefault = ""
        Me.txtNM.NnsErrValue = False
        Me.txtNM.NnsExitCheck = True
        Me.txtNM.NnsFormat = ""
        Me.txtNM.NnsMaxByte = 50
        Me.txtNM.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtNM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_MULTI
        Me.txtNM.NnsMsg = ""
        Me.txtNM.NnsNextFocus = True
        Me.txtNM.NnsOnlyChar = ""
        Me.txtNM.NnsSelAll = True
        Me.txtNM.Nnsﾏｲﾅｽ = False
        Me.txtNM.Size = New System.Drawing.Size(392, 20)
        Me.txtNM.TabIndex = 7
        Me.txtNM.Tag = "6"
        Me.txtNM.Text = "123456789A123456789B123456789C123456789D123456789E"
        '
        'lblNM
        '
        Me.lblNM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNM.Location = New System.Drawing.Point(16, 214)
        Me.lblNM.Name = "lblNM"
        Me.lblNM.Size = New System.Drawing.Size(132, 22)
        Me.lblNM.TabIndex = 17
        Me.lblNM.Text = "商品名（漢字）:"
        Me.lblNM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBumonCD
        '
        Me.lblBumonCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBumonCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBumonCD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBumonCD.Location = New System.Drawing.Point(16, 152)
        Me.lblBumonCD.Name = "lblBumonCD"
        Me.lblBumonCD.Size = New System.Drawing.Size(132, 22)
        Me.lblBumonCD.TabIndex = 16
        Me.lblBumonCD.Text = "部門ｺｰﾄﾞ*:"
        Me.lblBumonCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMakerCD
        '
        Me.lblMakerCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMakerCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMakerCD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMakerCD.Location = New System.Drawing.Point(16, 120)
        Me.lblMakerCD.Name = "lblMakerCD"
        Me.lblMakerCD.Size = New System.Drawing.Size(132, 22)
        Me.lblMakerCD.TabIndex = 15
        Me.lblMakerCD.Text = "メーカーｺｰﾄﾞ*:"
        Me.lblMakerCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTeika
        '
        Me.lblTeika.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTeika.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTeika.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTeika.Location = New System.Drawing.Point(16, 306)
        Me.lblTeika.Name = "lblTeika"
        Me.lblTeika.Size = New System.Drawing.Size(132, 22)
        Me.lblTeika.TabIndex = 19
        Me.lblTeika.Text = "定 価 :"
        Me.lblTeika.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDKINS
        '
        Me.lblDKINS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDKINS.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDKINS.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDKINS.Location = New System.Drawing.Point(287, 390)
        Me.lblDKINS.Name = "lblDKINS"
        Me.lblDKINS.Size = New System.Drawing.Size(132, 22)
        Me.lblDKINS.TabIndex = 26
        Me.lblDKINS.Text = "（税込）　〃  :"
        Me.lblDKINS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKINS
        '
        Me.lblUKINS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUKINS.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKINS.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUKINS.Location = New System.Drawing.Point(16, 390)
        Me.lblUKINS.Name = "lblUKINS"
        Me.lblUKINS.Size = New System.Drawing.Size(132, 22)
        Me.lblUKINS.TabIndex = 21
        Me.lblUKINS.Text = "（税込）　〃  :"
        Me.lblUKINS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBumon
        '
        Me.txtBumon.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBumon.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtBumon.Location = New System.Drawing.Point(148, 152)
        Me.txtBumon.MaxLength = 5
        Me.txtBumon.Name = "txtBumon"
        Me.txtBumon.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtBumon.NnsDecimal = 0
        Me.txtBumon.NnsDefault = "0"
        Me.txtBumon.NnsErrValue = False
        Me.txtBumon.NnsExitCheck = True
        Me.txtBumon.NnsFormat = ""
        Me.txtBumon.NnsMaxByte = Short.MaxValue
        Me.txtBumon.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtBumon.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtBumon.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txtBumon.NnsMsg = "入力の値が正しくありません"
        Me.txtBumon.NnsNextFocus = True
        Me.txtBumon.NnsOnlyChar = ""
        Me.txtBumon.NnsSelAll = True
        Me.txtBumon.Nnsﾏｲﾅｽ = False
        Me.txtBumon.Size = New System.Drawing.Size(116, 23)
        Me.txtBumon.TabIndex = 5
        Me.txtBumon.Tag = "5"
        Me.txtBumon.Text = "12345"
        Me.txtBumon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMaker
        '
        Me.txtMaker.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMaker.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMaker.Location = New System.Drawing.Point(148, 120)
        Me.txtMaker.MaxLength = 9
        Me.txtMaker.Name = "txtMaker"
        Me.txtMaker.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtMaker.NnsDecimal = 0
        Me.txtMaker.NnsDefault = "0"
        Me.txtMaker.NnsErrValue = False
        Me.txtMaker.NnsExitCheck = True
        Me.txtMaker.NnsFormat = ""
        Me.txtMaker.NnsMaxByte = Short.MaxValue
        Me.txtMaker.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtMaker.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMaker.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txtMaker.NnsMsg = "入力の値が正しくありません"
        Me.txtMaker.NnsNextFocus = True
        Me.txtMaker.NnsOnlyChar = ""
        Me.txtMaker.NnsSelAll = True
        Me.txtMaker.Nnsﾏｲﾅｽ = False
        Me.txtMaker.Size = New System.Drawing.Size(116, 23)
        Me.txtMaker.TabIndex = 2
        Me.txtMaker.Tag = "3"
        Me.txtMaker.Text = "123456789"
        Me.txtMaker.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTeika
        '
        Me.txtTeika.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTeika.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTeika.Location = New System.Drawing.Point(148, 306)
        Me.txtTeika.MaxLength = 9
        Me.txtTeika.Name = "txtTeika"
        Me.txtTeika.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtTeika.NnsDecimal = 0
        Me.txtTeika.NnsDefault = "0"
        Me.txtTeika.NnsErrValue = False
        Me.txtTeika.NnsExitCheck = True
        Me.txtTeika.NnsFormat = "#,###,##0"
        Me.txtTeika.NnsMaxByte = Short.MaxValue
        Me.txtTeika.NnsMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.txtTeika.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTeika.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txtTeika.NnsMsg = "入力の値が正しくありません"
        Me.txtTeika.NnsNextFocus = True
        Me.txtTeika.NnsOnlyChar = ""
        Me.txtTeika.NnsSelAll = True
        Me.txtTeika.Nnsﾏｲﾅｽ = False
        Me.txtTeika.Size = New System.Drawing.Size(100, 23)
        Me.txtTeika.TabIndex = 11
        Me.txtTeika.Tag = "8"
        Me.txtTeika.Text = "1,234,567"
        Me.txtTeika.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDKINS
        '
        Me.txtDKINS.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDKINS.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDKINS.Location = New System.Drawing.Point(419, 390)
        Me.txtDKINS.MaxLength = 11
        Me.txtDKINS.Name = "txtDKINS"
        Me.txtDKINS.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtDKINS.NnsDecimal = 2
        Me.txtDKINS.NnsDefault = "0"
        Me.txtDKINS.NnsErrValue = False
        Me.txtDKINS.NnsExitCheck = True
        Me.txtDKINS.NnsFormat = "#,###,##0.00"
        Me.txtDKINS.NnsMaxByte = Short.MaxValue
        Me.txtDKINS.NnsMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.txtDKINS.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDKINS.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txtDKINS.NnsMsg = "入力の値が正しくありません"
        Me.txtDKINS.NnsNextFocus = False
        Me.txtDKINS.NnsOnlyChar = ""
        Me.txtDKINS.NnsSelAll = True
        Me.txtDKINS.Nnsﾏｲﾅｽ = False
        Me.txtDKINS.Size = New System.Drawing.Size(124, 23)
        Me.txtDKINS.TabIndex = 17
        Me.txtDKINS.Tag = "12"
        Me.txtDKINS.Text = "1,234,567.89"
        Me.txtDKINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUKINS
        '
        Me.txtUKINS.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUKINS.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUKINS.Location = New System.Drawing.Point(148, 390)
        Me.txtUKINS.MaxLength = 9
        Me.txtUKINS.Name = "txtUKINS"
        Me.txtUKINS.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtUKINS.NnsDecimal = 0
        Me.txtUKINS.NnsDefault = "0"
        Me.txtUKINS.NnsErrValue = False
        Me.txtUKINS.NnsExitCheck = True
        Me.txtUKINS.NnsFormat = "#,###,##0"
        Me.txtUKINS.NnsMaxByte = Short.MaxValue
        Me.txtUKINS.NnsMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.txtUKINS.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtUKINS.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txtUKINS.NnsMsg = "入力の値が正しくありません"
        Me.txtUKINS.NnsNextFocus = True
        Me.txtUKINS.NnsOnlyChar = ""
        Me.txtUKINS.NnsSelAll = True
        Me.txtUKINS.Nnsﾏｲﾅｽ = False
        Me.txtUKINS.Size = New System.Drawing.Size(100, 23)
        Me.txtUKINS.TabIndex = 14
        Me.txtUKINS.Tag = "10"
        Me.txtUKINS.Text = "1,234,567"
        Me.txtUKINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSiireCD
        '
        Me.lblSiireCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSiireCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireCD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSiireCD.Location = New System.Drawing.Point(16, 36)
        Me.lblSiireCD.Name = "lblSiireCD"
        Me.lblSiireCD.Size = New System.Drawing.Size(132, 22)
        Me.lblSiireCD.TabIndex = 13
        Me.lblSiireCD.Text = "仕入先ｺｰﾄﾞ*:"
        Me.lblSiireCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBumonNM
        '
        Me.lblBumonNM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBumonNM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBumonNM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBumonNM.Location = New System.Drawing.Point(288, 152)
        Me.lblBumonNM.Name = "lblBumonNM"
        Me.lblBumonNM.Size = New System.Drawing.Size(184, 21)
        Me.lblBumonNM.TabIndex = 24
        Me.lblBumonNM.Text = "123456789A123456789B"
        Me.lblBumonNM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboBumon
        '
        Me.cboBumon.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboBumon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBumon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboBumon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboBumon.FormattingEnabled = True
        Me.cboBumon.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboBumon.Items.AddRange(New Object() {" 01 仕入", " 02 返品", " 03 値引", " 04 現金仕入", " 05 現金返品"})
        Me.cboBumon.Location = New System.Drawing.Point(264, 152)
        Me.cboBumon.MaxDropDownItems = 10
        Me.cboBumon.Name = "cboBumon"
        Me.cboBumon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBumon.Size = New System.Drawing.Size(20, 21)
        Me.cboBumon.TabIndex = 23
        Me.cboBumon.TabStop = False
        Me.cboBumon.Tag = "1"
        '
        'cboMaker
        '
        Me.cboMaker.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboMaker.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMaker.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboMaker.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboMaker.FormattingEnabled = True
        Me.cboMaker.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboMaker.Items.AddRange(New Object() {" 01 仕入", " 02 返品", " 03 値引", " 04 現金仕入", " 05 現金返品"})
        Me.cboMaker.Location = New System.Drawing.Point(264, 120)
        Me.cboMaker.MaxDropDownItems = 10
        Me.cboMaker.Name = "cboMaker"
        Me.cboMaker.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMaker.Size = New System.Drawing.Size(20, 21)
        Me.cboMaker.TabIndex = 22
        Me.cboMaker.TabStop = False
        Me.cboMaker.Tag = "1"
        '
        'txtSiire
        '
        Me.txtSiire.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSiire.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSiire.Location = New System.Drawing.Point(148, 36)
        Me.txtSiire.MaxLength = 5
        Me.txtSiire.Name = "txtSiire"
        Me.txtSiire.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtSiire.NnsDecimal = 0
        Me.txtSiire.NnsDefault = "0"
        Me.txtSiire.NnsErrValue = False
        Me.txtSiire.NnsExitCheck = True
        Me.txtSiire.NnsFormat = ""
        Me.txtSiire.NnsMaxByte = Short.MaxValue
        Me.txtSiire.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtSiire.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSiire.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txtSiire.NnsMsg = "入力の値が正しくありません"
        Me.txtSiire.NnsNextFocus = True
        Me.txtSiire.NnsOnlyChar = ""
        Me.txtSiire.NnsSelAll = True
        Me.txtSiire.Nnsﾏｲﾅｽ = False
        Me.txtSiire.Size = New System.Drawing.Size(72, 23)
        Me.txtSiire.TabIndex = 0
        Me.txtSiire.Tag = "1"
        Me.txtSiire.Text = "12345"
        Me.txtSiire.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSiireNM
        '
        Me.lblSiireNM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSiireNM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireNM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSiireNM.Location = New System.Drawing.Point(244, 36)
        Me.lblSiireNM.Name = "lblSiireNM"
        Me.lblSiireNM.Size = New System.Drawing.Size(204, 21)
        Me.lblSiireNM.TabIndex = 28
        Me.lblSiireNM.Text = "123456789A123456789B"
        Me.lblSiireNM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn実行
        '
        Me.btn実行.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn実行.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn実行.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn実行.Location = New System.Drawing.Point(459, 474)
        Me.btn実行.Name = "btn実行"
        Me.btn実行.Size = New System.Drawing.Size(80, 30)
        Me.btn実行.TabIndex = 18
        Me.btn実行.TabStop = False
        Me.btn実行.Tag = "1"
        Me.btn実行.Text = "実　行"
        Me.btn実行.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(459, 458)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 16)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "F12"
        '
        'btn中止
        '
        Me.btn中止.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn中止.CausesValidation = False
        Me.btn中止.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn中止.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn中止.Location = New System.Drawing.Point(155, 474)
        Me.btn中止.Name = "btn中止"
        Me.btn中止.Size = New System.Drawing.Size(80, 30)
        Me.btn中止.TabIndex = 36
        Me.btn中止.TabStop = False
        Me.btn中止.Tag = "1"
        Me.btn中止.Text = "中 止"
        Me.btn中止.UseVisualStyleBackColor = False
        '
        'lblF3
        '
        Me.lblF3.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lblF3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblF3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblF3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblF3.Location = New System.Drawing.Point(155, 458)
        Me.lblF3.Name = "lblF3"
        Me.lblF3.Size = New System.Drawing.Size(78, 16)
        Me.lblF3.TabIndex = 33
        Me.lblF3.Text = "F3"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.LightCoral
        Me.btnExit.CausesValidation = False
        Me.btnExit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Location = New System.Drawing.Point(29, 474)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 35
        Me.btnExit.TabStop = False
        Me.btnExit.Tag = "1"
        Me.btnExit.Text = "終 了"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'lbl01
        '
        Me.lbl01.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl01.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl01.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl01.Location = New System.Drawing.Point(29, 458)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(78, 16)
        Me.lbl01.TabIndex = 32
        Me.lbl01.Text = "F1"
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMessage.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMessage.Location = New System.Drawing.Point(16, 422)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(528, 24)
        Me.lblMessage.TabIndex = 31
        Me.lblMessage.Text = "商品コードを入力して下さい"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSiire
        '
        Me.cboSiire.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboSiire.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiire.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboSiire.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboSiire.FormattingEnabled = True
        Me.cboSiire.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSiire.Items.AddRange(New Object() {" 01 仕入", " 02 返品", " 03 値引", " 04 現金仕入", " 05 現金返品"})
        Me.cboSiire.Location = New System.Drawing.Point(220, 36)
        Me.cboSiire.MaxDropDownItems = 10
        Me.cboSiire.Name = "cboSiire"
        Me.cboSiire.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSiire.Size = New System.Drawing.Size(20, 21)
        Me.cboSiire.TabIndex = 27
        Me.cboSiire.TabStop = False
        Me.cboSiire.Tag = "1"
        '
        'txtMakerNM
        '
        Me.txtMakerNM.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMakerNM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMakerNM.Location = New System.Drawing.Point(288, 120)
        Me.txtMakerNM.MaxLength = 50
        Me.txtMakerNM.Name = "txtMakerNM"
        Me.txtMakerNM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtMakerNM.NnsDecimal = 0
        Me.txtMakerNM.NnsDefault = ""
        Me.txtMakerNM.NnsErrValue = False
        Me.txtMakerNM.NnsExitCheck = True
        Me.txtMakerNM.NnsFormat = ""
        Me.txtMakerNM.NnsMaxByte = 50
        Me.txtMakerNM.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtMakerNM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMakerNM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_MULTI_ZENKAKU
        Me.txtMakerNM.NnsMsg = ""
        Me.txtMakerNM.NnsNextFocus = True
        Me.txtMakerNM.NnsOnlyChar = ""
        Me.txtMakerNM.NnsSelAll = True
        Me.txtMakerNM.Nnsﾏｲﾅｽ = False
        Me.txtMakerNM.Size = New System.Drawing.Size(252, 20)
        Me.txtMakerNM.TabIndex = 3
        Me.txtMakerNM.Tag = "4"
        Me.txtMakerNM.Text = "123456789A123456789B123456789C"
        '
        'txtTenpo
        '
        Me.txtTenpo.Enabled = False
        Me.txtTenpo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTenpo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTenpo.Location = New System.Drawing.Point(468, 8)
        Me.txtTenpo.MaxLength = 5
        Me.txtTenpo.Name = "txtTenpo"
        Me.txtTenpo.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtTenpo.NnsDecimal = 0
        Me.txtTenpo.NnsDefault = "0"
        Me.txtTenpo.NnsErrValue = False
        Me.txtTenpo.NnsExitCheck = True
        Me.txtTenpo.NnsFormat = ""
        Me.txtTenpo.NnsMaxByte = Short.MaxValue
        Me.txtTenpo.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtTenpo.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTenpo.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txtTenpo.NnsMsg = "入力の値が正しくありません"
        Me.txtTenpo.NnsNextFocus = True
        Me.txtTenpo.NnsOnlyChar = ""
        Me.txtTenpo.NnsSelAll = True
        Me.txtTenpo.Nnsﾏｲﾅｽ = False
        Me.txtTenpo.Size = New System.Drawing.Size(72, 23)
        Me.txtTenpo.TabIndex = 30
        Me.txtTenpo.Tag = "1"
        Me.txtTenpo.Text = "12345"
        Me.txtTenpo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTenpoCD
        '
        Me.lblTenpoCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpoCD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTenpoCD.Location = New System.Drawing.Point(336, 8)
        Me.lblTenpoCD.Name = "lblTenpoCD"
        Me.lblTenpoCD.Size = New System.Drawing.Size(132, 22)
        Me.lblTenpoCD.TabIndex = 29
        Me.lblTenpoCD.Text = "店舗ｺｰﾄﾞ:"
        Me.lblTenpoCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUKIN
        '
        Me.txtUKIN.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUKIN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUKIN.Location = New System.Drawing.Point(148, 362)
        Me.txtUKIN.MaxLength = 9
        Me.txtUKIN.Name = "txtUKIN"
        Me.txtUKIN.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtUKIN.NnsDecimal = 0
        Me.txtUKIN.NnsDefault = "0"
        Me.txtUKIN.NnsErrValue = False
        Me.txtUKIN.NnsExitCheck = True
        Me.txtUKIN.NnsFormat = "#,###,##0"
        Me.txtUKIN.NnsMaxByte = Short.MaxValue
        Me.txtUKIN.NnsMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.txtUKIN.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtUKIN.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txtUKIN.NnsMsg = "入力の値が正しくありません"
        Me.txtUKIN.NnsNextFocus = True
        Me.txtUKIN.NnsOnlyChar = ""
        Me.txtUKIN.NnsSelAll = True
        Me.txtUKIN.Nnsﾏｲﾅｽ = False
        Me.txtUKIN.Size = New System.Drawing.Size(100, 23)
        Me.txtUKIN.TabIndex = 13
        Me.txtUKIN.Tag = "9"
        Me.txtUKIN.Text = "1,234,567"
        Me.txtUKIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDKIN
        '
        Me.txtDKIN.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDKIN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDKIN.Location = New System.Drawing.Point(419, 362)
        Me.txtDKIN.MaxLength = 11
        Me.txtDKIN.Name = "txtDKIN"
        Me.txtDKIN.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtDKIN.NnsDecimal = 2
        Me.txtDKIN.NnsDefault = "0"
        Me.txtDKIN.NnsErrValue = False
        Me.txtDKIN.NnsExitCheck = True
        Me.txtDKIN.NnsFormat = "#,###,##0.00"
        Me.txtDKIN.NnsMaxByte = Short.MaxValue
        Me.txtDKIN.NnsMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.txtDKIN.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDKIN.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txtDKIN.NnsMsg = "入力の値が正しくありません"
        Me.txtDKIN.NnsNextFocus = True
        Me.txtDKIN.NnsOnlyChar = ""
        Me.txtDKIN.NnsSelAll = True
        Me.txtDKIN.Nnsﾏｲﾅｽ = False
        Me.txtDKIN.Size = New System.Drawing.Size(124, 23)
        Me.txtDKIN.TabIndex = 16
        Me.txtDKIN.Tag = "11"
        Me.txtDKIN.Text = "1,234,567.89"
        Me.txtDKIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUKIN
        '
        Me.lblUKIN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUKIN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKIN.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUKIN.Location = New System.Drawing.Point(16, 362)
        Me.lblUKIN.Name = "lblUKIN"
        Me.lblUKIN.Size = New System.Drawing.Size(132, 22)
        Me.lblUKIN.TabIndex = 20
        Me.lblUKIN.Text = "（税抜）売 価 :"
        Me.lblUKIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDKIN
        '
        Me.lblDKIN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDKIN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDKIN.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDKIN.Location = New System.Drawing.Point(287, 362)
        Me.lblDKIN.Name = "lblDKIN"
        Me.lblDKIN.Size = New System.Drawing.Size(132, 22)
        Me.lblDKIN.TabIndex = 25
        Me.lblDKIN.Text = "（税抜）原 価 :"
        Me.lblDKIN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKANA
        '
        Me.lblKANA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKANA.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKANA.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKANA.Location = New System.Drawing.Point(16, 238)
        Me.lblKANA.Name = "lblKANA"
        Me.lblKANA.Size = New System.Drawing.Size(132, 22)
        Me.lblKANA.TabIndex = 18
        Me.lblKANA.Text = " 〃 (半角ｶﾅ) :"
        Me.lblKANA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKANA
        '
        Me.txtKANA.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKANA.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKANA.Location = New System.Drawing.Point(148, 238)
        Me.txtKANA.MaxLength = 32
        Me.txtKANA.Name = "txtKANA"
        Me.txtKANA.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtKANA.NnsDecimal = 0
        Me.txtKANA.NnsDefault = ""
        Me.txtKANA.NnsErrValue = False
        Me.txtKANA.NnsExitCheck = True
        Me.txtKANA.NnsFormat = ""
        Me.txtKANA.NnsMaxByte = 32
        Me.txtKANA.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtKANA.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKANA.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_HANKAKU_KANA
        Me.txtKANA.NnsMsg = "入力は半角32文字以内です。"
        Me.txtKANA.NnsNextFocus = True
        Me.txtKANA.NnsOnlyChar = ""
        Me.txtKANA.NnsSelAll = True
        Me.txtKANA.Nnsﾏｲﾅｽ = False
        Me.txtKANA.Size = New System.Drawing.Size(244, 20)
        Me.txtKANA.TabIndex = 8
        Me.txtKANA.Tag = "7"
        Me.txtKANA.Text = "123456789A123456789B123456789C12"
        '
        'lblAllTenpo
        '
        Me.lblAllTenpo.AutoSize = True
        Me.lblAllTenpo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAllTenpo.ForeColor = System.Drawing.Color.Blue
        Me.lblAllTenpo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAllTenpo.Location = New System.Drawing.Point(148, 12)
        Me.lblAllTenpo.Name = "lblAllTenpo"
        Me.lblAllTenpo.Size = New System.Drawing.Size(160, 15)
        Me.lblAllTenpo.TabIndex = 37
        Me.lblAllTenpo.Text = "全店舗に作成モード"
        Me.lblAllTenpo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Blue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(16, 334)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 22)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "売 価 割 合"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt売価割合
        '
        Me.txt売価割合.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売価割合.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt売価割合.Location = New System.Drawing.Point(148, 334)
        Me.txt売価割合.MaxLength = 5
        Me.txt売価割合.Name = "txt売価割合"
        Me.txt売価割合.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txt売価割合.NnsDecimal = 2
        Me.txt売価割合.NnsDefault = "0"
        Me.txt売価割合.NnsErrValue = False
        Me.txt売価割合.NnsExitCheck = True
        Me.txt売価割合.NnsFormat = ""
        Me.txt売価割合.NnsMaxByte = Short.MaxValue
        Me.txt売価割合.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txt売価割合.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売価割合.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txt売価割合.NnsMsg = "入力の値が正しくありません"
        Me.txt売価割合.NnsNextFocus = True
        Me.txt売価割合.NnsOnlyChar = ""
        Me.txt売価割合.NnsSelAll = True
        Me.txt売価割合.Nnsﾏｲﾅｽ = False
        Me.txt売価割合.Size = New System.Drawing.Size(80, 23)
        Me.txt売価割合.TabIndex = 12
        Me.txt売価割合.Tag = "9"
        Me.txt売価割合.Text = "90.98"
        Me.txt売価割合.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(231, 338)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 15)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "%"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(499, 338)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 15)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "%"
        '
        'txt原価割合
        '
        Me.txt原価割合.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt原価割合.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt原価割合.Location = New System.Drawing.Point(419, 334)
        Me.txt原価割合.MaxLength = 5
        Me.txt原価割合.Name = "txt原価割合"
        Me.txt原価割合.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txt原価割合.NnsDecimal = 2
        Me.txt原価割合.NnsDefault = "0"
        Me.txt原価割合.NnsErrValue = False
        Me.txt原価割合.NnsExitCheck = True
        Me.txt原価割合.NnsFormat = ""
        Me.txt原価割合.NnsMaxByte = Short.MaxValue
        Me.txt原価割合.NnsMaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txt原価割合.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt原価割合.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txt原価割合.NnsMsg = "入力の値が正しくありません"
        Me.txt原価割合.NnsNextFocus = True
        Me.txt原価割合.NnsOnlyChar = ""
        Me.txt原価割合.NnsSelAll = True
        Me.txt原価割合.Nnsﾏｲﾅｽ = False
        Me.txt原価割合.Size = New System.Drawing.Size(80, 23)
        Me.txt原価割合.TabIndex = 15
        Me.txt原価割合.Tag = "9"
        Me.txt原価割合.Text = "90.98"
        Me.txt原価割合.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Blue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(287, 334)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 22)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "原 価 割 合"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Blue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(16, 266)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(232, 22)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "発注点設定(在庫最低数)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt発注点数量
        '
        Me.txt発注点数量.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt発注点数量.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt発注点数量.Location = New System.Drawing.Point(251, 266)
        Me.txt発注点数量.MaxLength = 6
        Me.txt発注点数量.Name = "txt発注点数量"
        Me.txt発注点数量.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txt発注点数量.NnsDecimal = 0
        Me.txt発注点数量.NnsDefault = "0"
        Me.txt発注点数量.NnsErrValue = False
        Me.txt発注点数量.NnsExitCheck = True
        Me.txt発注点数量.NnsFormat = "#,##0"
        Me.txt発注点数量.NnsMaxByte = Short.MaxValue
        Me.txt発注点数量.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txt発注点数量.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt発注点数量.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txt発注点数量.NnsMsg = "入力の値が正しくありません"
        Me.txt発注点数量.NnsNextFocus = True
        Me.txt発注点数量.NnsOnlyChar = ""
        Me.txt発注点数量.NnsSelAll = True
        Me.txt発注点数量.Nnsﾏｲﾅｽ = False
        Me.txt発注点数量.Size = New System.Drawing.Size(68, 23)
        Me.txt発注点数量.TabIndex = 9
        Me.txt発注点数量.Tag = "11"
        Me.txt発注点数量.Text = "12,345"
        Me.txt発注点数量.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Blue
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(395, 266)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 22)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "割引対象"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt割引対象
        '
        Me.txt割引対象.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt割引対象.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt割引対象.Location = New System.Drawing.Point(487, 266)
        Me.txt割引対象.MaxLength = 11
        Me.txt割引対象.Name = "txt割引対象"
        Me.txt割引対象.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txt割引対象.NnsDecimal = 0
        Me.txt割引対象.NnsDefault = "0"
        Me.txt割引対象.NnsErrValue = False
        Me.txt割引対象.NnsExitCheck = True
        Me.txt割引対象.NnsFormat = ""
        Me.txt割引対象.NnsMaxByte = Short.MaxValue
        Me.txt割引対象.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt割引対象.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt割引対象.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txt割引対象.NnsMsg = "入力の値が正しくありません"
        Me.txt割引対象.NnsNextFocus = True
        Me.txt割引対象.NnsOnlyChar = "01"
        Me.txt割引対象.NnsSelAll = True
        Me.txt割引対象.Nnsﾏｲﾅｽ = False
        Me.txt割引対象.Size = New System.Drawing.Size(56, 23)
        Me.txt割引対象.TabIndex = 10
        Me.txt割引対象.Tag = "11"
        Me.txt割引対象.Text = "0"
        Me.txt割引対象.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Blue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(336, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(132, 22)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "入荷期間制限"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt入荷期間制限
        '
        Me.txt入荷期間制限.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt入荷期間制限.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt入荷期間制限.Location = New System.Drawing.Point(468, 76)
        Me.txt入荷期間制限.MaxLength = 3
        Me.txt入荷期間制限.Name = "txt入荷期間制限"
        Me.txt入荷期間制限.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txt入荷期間制限.NnsDecimal = 0
        Me.txt入荷期間制限.NnsDefault = "0"
        Me.txt入荷期間制限.NnsErrValue = False
        Me.txt入荷期間制限.NnsExitCheck = True
        Me.txt入荷期間制限.NnsFormat = ""
        Me.txt入荷期間制限.NnsMaxByte = Short.MaxValue
        Me.txt入荷期間制限.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txt入荷期間制限.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt入荷期間制限.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txt入荷期間制限.NnsMsg = "入力の値が正しくありません"
        Me.txt入荷期間制限.NnsNextFocus = True
        Me.txt入荷期間制限.NnsOnlyChar = ""
        Me.txt入荷期間制限.NnsSelAll = True
        Me.txt入荷期間制限.Nnsﾏｲﾅｽ = False
        Me.txt入荷期間制限.Size = New System.Drawing.Size(56, 23)
        Me.txt入荷期間制限.TabIndex = 4
        Me.txt入荷期間制限.Tag = "11"
        Me.txt入荷期間制限.Text = "123"
        Me.txt入荷期間制限.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(524, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 13)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "日"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(448, 102)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 12)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "0日 は無制限"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(407, 294)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(137, 12)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "0：割引対象　1：対象外"
        '
        'txtClass
        '
        Me.txtClass.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtClass.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtClass.Location = New System.Drawing.Point(148, 183)
        Me.txtClass.MaxLength = 4
        Me.txtClass.Name = "txtClass"
        Me.txtClass.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EisuSuuji
        Me.txtClass.NnsDecimal = 0
        Me.txtClass.NnsDefault = "0"
        Me.txtClass.NnsErrValue = False
        Me.txtClass.NnsExitCheck = True
        Me.txtClass.NnsFormat = ""
        Me.txtClass.NnsMaxByte = 4
        Me.txtClass.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtClass.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtClass.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_NUMERIC
        Me.txtClass.NnsMsg = "入力の値が正しくありません"
        Me.txtClass.NnsNextFocus = True
        Me.txtClass.NnsOnlyChar = ""
        Me.txtClass.NnsSelAll = True
        Me.txtClass.Nnsﾏｲﾅｽ = False
        Me.txtClass.Size = New System.Drawing.Size(116, 23)
        Me.txtClass.TabIndex = 6
        Me.txtClass.Tag = "5"
        Me.txtClass.Text = "12345"
        Me.txtClass.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblClassCD
        '
        Me.lblClassCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClassCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblClassCD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblClassCD.Location = New System.Drawing.Point(16, 183)
        Me.lblClassCD.Name = "lblClassCD"
        Me.lblClassCD.Size = New System.Drawing.Size(132, 22)
        Me.lblClassCD.TabIndex = 54
        Me.lblClassCD.Text = "クラスｺｰﾄﾞ :"
        Me.lblClassCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTAXNO
        '
        Me.lblTAXNO.BackColor = System.Drawing.Color.White
        Me.lblTAXNO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTAXNO.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTAXNO.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTAXNO.Location = New System.Drawing.Point(480, 152)
        Me.lblTAXNO.Name = "lblTAXNO"
        Me.lblTAXNO.Size = New System.Drawing.Size(24, 22)
        Me.lblTAXNO.TabIndex = 55
        Me.lblTAXNO.Text = "1"
        Me.lblTAXNO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTAXNO_D
        '
        Me.lblTAXNO_D.BackColor = System.Drawing.Color.White
        Me.lblTAXNO_D.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTAXNO_D.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTAXNO_D.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTAXNO_D.Location = New System.Drawing.Point(512, 152)
        Me.lblTAXNO_D.Name = "lblTAXNO_D"
        Me.lblTAXNO_D.Size = New System.Drawing.Size(24, 22)
        Me.lblTAXNO_D.TabIndex = 56
        Me.lblTAXNO_D.Text = "1"
        Me.lblTAXNO_D.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmQuickSyohn
        '
        Me.AccessibleDescription = "4"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(551, 516)
        Me.Controls.Add(Me.lblTAXNO_D)
        Me.Controls.Add(Me.lblTAXNO)
        Me.Controls.Add(Me.txtClass)
        Me.Controls.Add(Me.lblClassCD)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt入荷期間制限)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt割引対象)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt発注点数量)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt原価割合)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt売価割合)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAllTenpo)
        Me.Controls.Add(Me.lblKANA)
        Me.Controls.Add(Me.txtKANA)
        Me.Controls.Add(Me.txtUKIN)
        Me.Controls.Add(Me.txtDKIN)
        Me.Controls.Add(Me.lblUKIN)
        Me.Controls.Add(Me.lblDKIN)
        Me.Controls.Add(Me.txtTenpo)
        Me.Controls.Add(Me.lblTenpoCD)
        Me.Controls.Add(Me.txtMakerNM)
        Me.Controls.Add(Me.cboSiire)
        Me.Controls.Add(Me.btn実行)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btn中止)
        Me.Controls.Add(Me.lblF3)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lbl01)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblSiireNM)
        Me.Controls.Add(Me.txtSiire)
        Me.Controls.Add(Me.cboMaker)
        Me.Controls.Add(Me.cboBumon)
        Me.Controls.Add(Me.lblBumonNM)
        Me.Controls.Add(Me.lblSiireCD)
        Me.Controls.Add(Me.txtUKINS)
        Me.Controls.Add(Me.txtDKINS)
        Me.Controls.Add(Me.txtTeika)
        Me.Controls.Add(Me.txtMaker)
        Me.Controls.Add(Me.txtBumon)
        Me.Controls.Add(Me.lblUKINS)
        Me.Controls.Add(Me.lblDKINS)
        Me.Controls.Add(Me.lblTeika)
        Me.Controls.Add(Me.lblMakerCD)
        Me.Controls.Add(Me.lblBumonCD)
        Me.Controls.Add(Me.lblNM)
        Me.Controls.Add(Me.txtNM)
        Me.Controls.Add(Me.txtCD)
        Me.Controls.Add(Me.lblCD)
        Me.Location = New System.Drawing.Point(465, 200)
        Me.Name = "frmQuickSyohn"
        Me.Text = "商品マスター 緊急登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCD As System.Windows.Forms.Label
    Friend WithEvents txtCD As NnsTextBox.NnsTextBox
    Friend WithEvents txtNM As NnsTextBox.NnsTextBox
    Friend WithEvents lblNM As System.Windows.Forms.Label
    Friend WithEvents lblBumonCD As System.Windows.Forms.Label
    Friend WithEvents lblMakerCD As System.Windows.Forms.Label
    Friend WithEvents lblTeika As System.Windows.Forms.Label
    Friend WithEvents lblDKINS As System.Windows.Forms.Label
    Friend WithEvents lblUKINS As System.Windows.Forms.Label
    Friend WithEvents txtBumon As NnsTextBox.NnsTextBox
    Friend WithEvents txtMaker As NnsTextBox.NnsTextBox
    Friend WithEvents txtTeika As NnsTextBox.NnsTextBox
    Friend WithEvents txtDKINS As NnsTextBox.NnsTextBox
    Friend WithEvents txtUKINS As NnsTextBox.NnsTextBox
    Friend WithEvents lblSiireCD As System.Windows.Forms.Label
    Friend WithEvents lblBumonNM As System.Windows.Forms.Label
    Friend WithEvents cboBumon As System.Windows.Forms.ComboBox
    Friend WithEvents cboMaker As System.Windows.Forms.ComboBox
    Friend WithEvents txtSiire As NnsTextBox.NnsTextBox
    Friend WithEvents lblSiireNM As System.Windows.Forms.Label
    Friend WithEvents btn実行 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btn中止 As System.Windows.Forms.Button
    Friend WithEvents lblF3 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents cboSiire As System.Windows.Forms.ComboBox
    Friend WithEvents txtMakerNM As NnsTextBox.NnsTextBox
    Friend WithEvents txtTenpo As NnsTextBox.NnsTextBox
    Friend WithEvents lblTenpoCD As System.Windows.Forms.Label
    Friend WithEvents txtUKIN As NnsTextBox.NnsTextBox
    Friend WithEvents txtDKIN As NnsTextBox.NnsTextBox
    Friend WithEvents lblUKIN As System.Windows.Forms.Label
    Friend WithEvents lblDKIN As System.Windows.Forms.Label
    Friend WithEvents lblKANA As System.Windows.Forms.Label
    Friend WithEvents txtKANA As NnsTextBox.NnsTextBox
    Friend WithEvents lblAllTenpo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt売価割合 As NnsTextBox.NnsTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt原価割合 As NnsTextBox.NnsTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt発注点数量 As NnsTextBox.NnsTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt割引対象 As NnsTextBox.NnsTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt入荷期間制限 As NnsTextBox.NnsTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtClass As NnsTextBox.NnsTextBox
    Friend WithEvents lblClassCD As System.Windows.Forms.Label
    Friend WithEvents lblTAXNO As System.Windows.Forms.Label
    Friend WithEvents lblTAXNO_D As System.Windows.Forms.Label
End Class
