Namespace frmMASTER_GET
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class mfrmMASTER_GET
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
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.lblCond1 = New System.Windows.Forms.Label()
            Me.txtCond1From = New System.Windows.Forms.TextBox()
            Me.lblCond1Kara = New System.Windows.Forms.Label()
            Me.txtCond1To = New System.Windows.Forms.TextBox()
            Me.lvwList = New System.Windows.Forms.ListView()
            Me.colCD = New System.Windows.Forms.ColumnHeader()
            Me.colNM = New System.Windows.Forms.ColumnHeader()
            Me.btnSelect = New System.Windows.Forms.Button()
            Me.btnClose = New System.Windows.Forms.Button()
            Me.SuspendLayout()
            '
            'lblCond1
            '
            Me.lblCond1.Location = New System.Drawing.Point(12, 12)
            Me.lblCond1.Name = "lblCond1"
            Me.lblCond1.Size = New System.Drawing.Size(100, 22)
            Me.lblCond1.TabIndex = 0
            Me.lblCond1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'txtCond1From
            '
            Me.txtCond1From.ImeMode = System.Windows.Forms.ImeMode.Off
            Me.txtCond1From.Location = New System.Drawing.Point(116, 12)
            Me.txtCond1From.MaxLength = 9
            Me.txtCond1From.Name = "txtCond1From"
            Me.txtCond1From.Size = New System.Drawing.Size(100, 23)
            Me.txtCond1From.TabIndex = 1
            '
            'lblCond1Kara
            '
            Me.lblCond1Kara.Location = New System.Drawing.Point(216, 12)
            Me.lblCond1Kara.Name = "lblCond1Kara"
            Me.lblCond1Kara.Size = New System.Drawing.Size(24, 22)
            Me.lblCond1Kara.TabIndex = 2
            Me.lblCond1Kara.Text = "～"
            Me.lblCond1Kara.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            '
            'txtCond1To
            '
            Me.txtCond1To.ImeMode = System.Windows.Forms.ImeMode.Off
            Me.txtCond1To.Location = New System.Drawing.Point(240, 12)
            Me.txtCond1To.MaxLength = 9
            Me.txtCond1To.Name = "txtCond1To"
            Me.txtCond1To.Size = New System.Drawing.Size(100, 23)
            Me.txtCond1To.TabIndex = 3
            '
            'lvwList
            '
            Me.lvwList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.lvwList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCD, Me.colNM})
            Me.lvwList.FullRowSelect = True
            Me.lvwList.HideSelection = False
            Me.lvwList.Location = New System.Drawing.Point(12, 44)
            Me.lvwList.MultiSelect = False
            Me.lvwList.Name = "lvwList"
            Me.lvwList.Size = New System.Drawing.Size(368, 360)
            Me.lvwList.TabIndex = 4
            Me.lvwList.View = System.Windows.Forms.View.Details
            '
            'colCD
            '
            Me.colCD.Text = "コード"
            Me.colCD.Width = 100
            '
            'colNM
            '
            Me.colNM.Text = "名称"
            Me.colNM.Width = 244
            '
            'btnSelect
            '
            Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnSelect.Location = New System.Drawing.Point(300, 414)
            Me.btnSelect.Name = "btnSelect"
            Me.btnSelect.Size = New System.Drawing.Size(80, 30)
            Me.btnSelect.TabIndex = 5
            Me.btnSelect.Text = "選 択"
            '
            'btnClose
            '
            Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.btnClose.Location = New System.Drawing.Point(12, 414)
            Me.btnClose.Name = "btnClose"
            Me.btnClose.Size = New System.Drawing.Size(80, 30)
            Me.btnClose.TabIndex = 6
            Me.btnClose.Text = "終 了"
            '
            'mfrmMASTER_GET
            '
            Me.AcceptButton = Me.btnSelect
            Me.CancelButton = Me.btnClose
            Me.ClientSize = New System.Drawing.Size(392, 456)
            Me.Controls.Add(Me.lblCond1)
            Me.Controls.Add(Me.txtCond1From)
            Me.Controls.Add(Me.lblCond1Kara)
            Me.Controls.Add(Me.txtCond1To)
            Me.Controls.Add(Me.lvwList)
            Me.Controls.Add(Me.btnSelect)
            Me.Controls.Add(Me.btnClose)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "mfrmMASTER_GET"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "マスター検索"
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents lblCond1 As System.Windows.Forms.Label
        Friend WithEvents txtCond1From As System.Windows.Forms.TextBox
        Friend WithEvents lblCond1Kara As System.Windows.Forms.Label
        Friend WithEvents txtCond1To As System.Windows.Forms.TextBox
        Friend WithEvents lvwList As System.Windows.Forms.ListView
        Friend WithEvents colCD As System.Windows.Forms.ColumnHeader
        Friend WithEvents colNM As System.Windows.Forms.ColumnHeader
        Friend WithEvents btnSelect As System.Windows.Forms.Button
        Friend WithEvents btnClose As System.Windows.Forms.Button
    End Class
End Namespace
