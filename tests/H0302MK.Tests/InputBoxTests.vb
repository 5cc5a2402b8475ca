''' <summary>
''' The dialog's entry boxes (NnsTextBox): what they take, moving between them, leaving them, and
''' the furigana of the product name.
''' </summary>
Public Class InputBoxTests
    Inherits ProgramTest

    <Fact>
    Public Sub NumberBoxes_TakeDigits_APointOnlyWithDecimals_DiscountOnlyZeroOrOne()
        ' Collects each box's text after the same keystrokes, so a single assertion compares all
        ' three boxes.
        Dim lstTyped As New List(Of String)
        fncStart("1", "7")
        ' These are the department box, the tax-excluded cost box with two decimals, and the
        ' discount-target box.
        For Each txt As Control In New Control() {mfrm.txtBumon, mfrm.txtDKIN, mfrm.txt割引対象}
            txt.Focus()
            ' subType sends each character as WM_CHAR straight to the box, so refusal happens per
            ' key. Department keeps "2" and "1" and drops "a", "." and "-". The cost box also
            ' keeps the point. The discount box refuses "2" and keeps only "1".
            subType(txt, "2a.-1")
            lstTyped.Add(txt.Text)
        Next

        Assert.Equal({"21", "2.1", "1"}, lstTyped)
    End Sub

    <Fact>
    Public Sub Enter_MovesToTheNextBoxSelectingItsText_TaxIncludedCostGoesToExecute()
        fncStart("1", "7")
        subInput(mfrm.txtMaker, "501")
        Assert.Same(mfrm.txtMakerNM, mfrm.ActiveControl)
        ' The selection length must equal the whole text, so the maker name is fully selected and
        ' typing replaces it.
        Assert.Equal(mfrm.txtMakerNM.Text.Length, mfrm.txtMakerNM.SelectionLength)
        ' Guards the previous check from passing on an empty name: maker 501 must have filled in
        ' its name.
        Assert.NotEqual(0, mfrm.txtMakerNM.SelectionLength)

        subInput(mfrm.txtUKIN, "1000")
        subInput(mfrm.txtDKINS, "100")
        ' Enter in the tax-included cost box skips any remaining boxes and lands on the execute
        ' button.
        Assert.Same(mfrm.btn実行, mfrm.ActiveControl)
    End Sub

    <Fact>
    Public Sub LeavingABox_EmptyTakesItsDefault_PricesTakeTheirFormat()
        fncStart("1", "7")
        mfrm.txtClass.Focus()
        ' Setting Text directly leaves the class box empty, so Enter must supply the default "0".
        mfrm.txtClass.Text = ""
        subKey(mfrm.txtClass, Keys.Enter)
        subInput(mfrm.txtTeika, "1234")
        subInput(mfrm.txtDKIN, "1234")

        ' The list price formats with thousands separators and no decimals, while the tax-excluded
        ' cost gets two decimals: 1234 becomes "1,234" and "1,234.00".
        Assert.Equal("0 1,234 1,234.00", String.Join(" ", mfrm.txtClass.Text, mfrm.txtTeika.Text, mfrm.txtDKIN.Text))
    End Sub

    <Fact>
    Public Sub NumberOutOfRange_ShowsTheBoxMessage_AndKeepsTheFocus()
        fncStart("1", "7")
        ' 150 is outside the ratio box's range. The message is answered by ProgramTest's timer,
        ' which records its text.
        subInput(mfrm.txt原価割合, "150")

        Assert.Equal({"入力の値が正しくありません"}, mlstMessages)
        Assert.Same(mfrm.txt原価割合, mfrm.ActiveControl)
        Assert.True(mfrm.txt原価割合.NnsErrValue)
    End Sub

    <Fact>
    Public Sub KanaTypedIntoTheName_FillTheKanaBoxHalfWidth_UpTo32Bytes_EmptyNameClearsIt()
        fncStart("1", "7")
        mfrm.txtNM.Focus()
        ' Hiragana and katakana both become half-width katakana in txtKANA, and the kanji 商品 adds
        ' nothing, giving ﾃｽﾄｼｮｳﾋﾝ.
        subType(mfrm.txtNM, "てすと商品ショウヒン")
        Assert.Equal("ﾃｽﾄｼｮｳﾋﾝ", mfrm.txtKANA.Text)

        ' This appends 30 more あ. The kana would be 8 + 30 = 38 half-width characters at one
        ' Shift_JIS byte each, so it is cut to 32 bytes.
        subType(mfrm.txtNM, StrDup(30, "あ"))
        Assert.Equal(32, Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(mfrm.txtKANA.Text))
        ' Assigning Text rather than typing still clears the kana box.
        mfrm.txtNM.Text = ""
        Assert.Equal("", mfrm.txtKANA.Text)
    End Sub

    <Fact>
    Public Sub UpAndDown_MoveBetweenBoxes_ButNotUpFromSupplier_NorDownFromTaxExcludedCost()
        fncStart("1", "7")
        mfrm.txtSiire.Focus()
        ' Up is refused at the supplier box, the first box in this order.
        subKey(mfrm.txtSiire, Keys.Up)
        Assert.Same(mfrm.txtSiire, mfrm.ActiveControl)
        subKey(mfrm.txtSiire, Keys.Down)
        Assert.Same(mfrm.txtCD, mfrm.ActiveControl)
        subKey(mfrm.txtCD, Keys.Up)
        Assert.Same(mfrm.txtSiire, mfrm.ActiveControl)

        mfrm.txtDKIN.Focus()
        ' Down is refused at the tax-excluded cost box, the last box reached by arrows.
        subKey(mfrm.txtDKIN, Keys.Down)
        Assert.Same(mfrm.txtDKIN, mfrm.ActiveControl)
    End Sub
End Class
