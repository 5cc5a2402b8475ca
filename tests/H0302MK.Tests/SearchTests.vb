''' <summary>
''' Looking up supplier, maker and department: the search form through the dialog's own search
''' path, and a code typed or picked turned into its name.
''' </summary>
Public Class SearchTests
    Inherits ProgramTest

    Private Function fncListed(ByVal frmSearch As frmMASTER_GET.mfrmMASTER_GET) As String
        ' Gives each listed row as "code:name", taken from the list view's first two columns.
        Return String.Join(" ", frmSearch.lvwList.Items.Cast(Of ListViewItem)().Select(Function(lvi) lvi.Text & ":" & lvi.SubItems(1).Text))
    End Function

    <Fact>
    Public Sub HomeInSupplierBox_ListsTheRange_ChoiceFillsTheDialog()
        Dim strShown As String = ""
        ' Runs while the search form is up, and records its master number, condition label, range
        ' and rows before anything changes.
        mactSearch = Sub(frmSearch)
                         strShown = String.Join(" ", frmSearch.mintInMaster, frmSearch.lblCond1.Text, frmSearch.txtCond1From.Text,
                                                frmSearch.txtCond1To.Text, fncListed(frmSearch))
                         ' Raising the lower bound to 102 makes the form relist only 102 and 103,
                         ' as the second half of the expected string shows.
                         frmSearch.txtCond1From.Text = "102"
                         strShown &= " / " & fncListed(frmSearch)
                         ' Selects the second of the remaining rows, 103, and confirms it with
                         ' Enter.
                         frmSearch.lvwList.Items(1).Selected = True
                         subKey(frmSearch.lvwList, Keys.Enter)
                     End Sub
        fncStart("1", "7")
        ' Home in the supplier box opens the search for master 8, with the range 1 to 999999.
        subKey(mfrm.txtSiire, Keys.Home)

        Assert.Equal("8 仕入先: 1 999999 101:東京食品 102:大阪物産 103:北海道乳業 / 102:大阪物産 103:北海道乳業", strShown)
        Assert.Equal("103 北海道乳業", mfrm.txtSiire.Text & " " & mfrm.lblSiireNM.Text)
        ' After a choice, focus moves on from the supplier box to the code box.
        Assert.Same(mfrm.txtCD, mfrm.ActiveControl)
    End Sub

    <Fact>
    Public Sub DepartmentAndMakerLabels_ChoiceFillsNameTaxNumbersAndProductName()
        Dim lstMasters As New List(Of Integer)
        ' Picks the second row with the select button and notes which master each search showed.
        mactSearch = Sub(frmSearch)
                         lstMasters.Add(frmSearch.mintInMaster)
                         frmSearch.lvwList.Items(1).Selected = True
                         frmSearch.btnSelect.PerformClick()
                     End Sub
        fncStart("1", "7")
        ' Clicking the label opens the search without a box being focused. Department uses master
        ' 5 and maker uses master 9.
        subRaise(mfrm.lblBumonCD, "OnClick")
        subRaise(mfrm.lblMakerCD, "OnClick")

        Assert.Equal({5, 9}, lstMasters)
        ' Choosing department 20 fills its name, both tax numbers, and the product name with the
        ' department name.
        Assert.Equal("20 食品 2 2 食品", String.Join(" ", mfrm.txtBumon.Text, mfrm.lblBumonNM.Text, mfrm.lblTAXNO.Text, mfrm.lblTAXNO_D.Text, mfrm.txtNM.Text))
        Assert.Equal("502 ヤマダスナック", mfrm.txtMaker.Text & " " & mfrm.txtMakerNM.Text)
    End Sub

    <Fact>
    Public Sub SearchClosedWithoutChoice_KeepsTheCodeAndShowsItsNameAgain()
        fncStart("1", "7")
        subInput(mfrm.txtSiire, "102")
        mfrm.txtSiire.Focus()
        ' Clears the name by hand, so the checks below show whether closing the search puts it
        ' back.
        mfrm.lblSiireNM.Text = ""
        ' The default mactSearch closes the search form without a choice.
        subKey(mfrm.txtSiire, Keys.Home)

        subInput(mfrm.txtBumon, "20")
        mfrm.txtBumon.Focus()
        subKey(mfrm.txtBumon, Keys.Home)

        ' The search form reports no choice.
        Assert.False(gFrmMs_Get.mblnOutFlag)
        ' Both codes survive, and both names are shown again from their codes.
        Assert.Equal("102 大阪物産 20 食品", String.Join(" ", mfrm.txtSiire.Text, mfrm.lblSiireNM.Text, mfrm.txtBumon.Text, mfrm.lblBumonNM.Text))
    End Sub

    <Fact>
    Public Sub TypedOrPickedCode_ShowsItsName_OrUnregistered()
        fncStart("1", "7")
        subInput(mfrm.txtSiire, "102")
        Assert.Equal("大阪物産", mfrm.lblSiireNM.Text)
        subInput(mfrm.txtSiire, "999")
        Assert.Equal("未登録", mfrm.lblSiireNM.Text)
        subInput(mfrm.txtMaker, "503")
        ' The maker's name goes into the editable name box rather than a label.
        Assert.Equal("川上飲料", mfrm.txtMakerNM.Text)
        subInput(mfrm.txtBumon, "99")
        Assert.Equal("未登録", mfrm.lblBumonNM.Text)

        ' The third row clicked in the open list: the combo is back to its own width after.
        For Each cbo As ComboBox In {mfrm.cboSiire, mfrm.cboMaker, mfrm.cboBumon}
            Dim intWidth As Integer = cbo.Width
            cbo.Focus()
            cbo.DroppedDown = True
            ' Reflection reaches the combo's private list control, so a click in the open list can
            ' be sent.
            Dim ctlList As Object = GetType(ComboBox).GetField("listbox_ctrl", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(cbo)
            ' With item height h, y = 2h + 1 falls inside the third row. For example, if h is 13,
            ' y is 27, within 26 to 38.
            GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctlList, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 1, cbo.ItemHeight * 2 + 1, 0)})
            ' Choosing from the list must not leave the combo at its dropped-down width.
            Assert.Equal(intWidth, cbo.Width)
        Next
        Assert.Equal("103 北海道乳業", mfrm.txtSiire.Text & " " & mfrm.lblSiireNM.Text)
        ' The third rows picked are supplier 103 and department 30, which has tax number 1.
        Assert.Equal("30 菓子 1", String.Join(" ", mfrm.txtBumon.Text, mfrm.lblBumonNM.Text, mfrm.lblTAXNO.Text))
    End Sub
End Class
