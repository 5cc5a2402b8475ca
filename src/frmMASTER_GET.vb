Namespace frmMASTER_GET
    ''' <summary>
    ''' マスター検索: lists code and name of one master's rows of a company, within the code range
    ''' of condition 1 when that is on. Callers set the mxxIn fields before ShowDialog and read the
    ''' mxxOut fields afterwards; mblnOutFlag stays False when the form closes without a choice.
    ''' </summary>
    Public Class mfrmMASTER_GET
        Public mblnInCond1_Flag As Boolean = False
        Public mstrInCond1_Name As String = ""
        Public mlngInCond1_From As Long = 0
        Public mlngInCond1_To As Long = 0
        Public mblnInCond2_Flag As Boolean = False
        Public mstrInCond2_Name As String = ""
        Public mlngInCond2_From As Long = 0
        Public mlngInCond2_To As Long = 0
        ''' <summary>The master: 3 store, 5 department, 8 supplier, 9 maker.</summary>
        Public mintInMaster As Integer = 0
        Public mintInKaisya As Integer = 0

        Public mblnOutFlag As Boolean = False
        Public mlngOutCD As Long = 0
        Public mstrOutNM As String = ""

        ''' <summary>Code and name of every row of the master, before the range.</summary>
        Private mdtbMaster As DataTable

        Private Sub mfrmMASTER_GET_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
            Dim objMaster As Object = Nothing

            If Not Me.Visible Then Return
            mblnOutFlag = False
            mlngOutCD = 0
            mstrOutNM = ""

            Select Case mintInMaster
                Case 3
                    objMaster = New clsTENPO.mclsTENPO
                Case 5
                    objMaster = New clsBUMON.mclsBUMON
                Case 8
                    objMaster = New clsSIIRE.mclsSIIRE
                Case 9
                    objMaster = New clsMAKER.mclsMAKER
            End Select
            ' The range boxes are set while no rows are held, so that their TextChanged lists nothing
            ' and the rows are listed once, below.
            mdtbMaster = Nothing
            lblCond1.Text = mstrInCond1_Name
            txtCond1From.Text = mlngInCond1_From.ToString
            txtCond1To.Text = mlngInCond1_To.ToString
            For Each ctrl As Control In New Control() {lblCond1, txtCond1From, lblCond1Kara, txtCond1To}
                ctrl.Visible = mblnInCond1_Flag
            Next

            objMaster.mcnnMate = gobjCommDB.mcnnMate
            objMaster.mintKAISYA = mintInKaisya
            mdtbMaster = New DataTable
            objMaster.fncSQL_DataTable_Index_Get(mdtbMaster)
            Call subList()
            Me.ActiveControl = lvwList
        End Sub

        ''' <summary>Lists the rows within the range, and selects the first.</summary>
        Private Sub subList()
            Dim lngFrom As Long = fncCheck_CLng(txtCond1From.Text)
            Dim lngTo As Long = fncCheck_CLng(txtCond1To.Text)
            Dim lngCD As Long

            If mdtbMaster Is Nothing Then Return
            lvwList.BeginUpdate()
            lvwList.Items.Clear()
            For Each dr As DataRow In mdtbMaster.Rows
                lngCD = CLng(dr("CD"))
                If Not mblnInCond1_Flag OrElse (lngFrom <= lngCD AndAlso lngCD <= lngTo) Then
                    lvwList.Items.Add(lngCD.ToString).SubItems.Add(dr("NM").ToString)
                End If
            Next
            If 0 < lvwList.Items.Count Then lvwList.Items(0).Selected = True
            lvwList.EndUpdate()
        End Sub

        Private Sub txtCond1_TextChanged(sender As Object, e As EventArgs) Handles txtCond1From.TextChanged, txtCond1To.TextChanged
            Call subList()
        End Sub

        ''' <summary>Double-click, Enter (the accept button) or the select button choose the selected row.</summary>
        Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click, lvwList.DoubleClick
            If lvwList.SelectedItems.Count = 0 Then Return
            mblnOutFlag = True
            mlngOutCD = CLng(lvwList.SelectedItems(0).Text)
            mstrOutNM = lvwList.SelectedItems(0).SubItems(1).Text
            Me.Close()
        End Sub

        Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
            Me.Close()
        End Sub
    End Class
End Namespace
