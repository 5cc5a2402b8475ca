''' <summary>
''' Prices with and without tax, ratio prices and the amount checks, through the dialog's price
''' handlers. Department 10 has tax number 1, at 10% since 2019-10-01.
''' </summary>
Public Class TaxTests
    Inherits ProgramTest

    Private Function fncPrices() As String
        ' The prices come in the order tax-excluded sales, tax-included sales, tax-excluded cost,
        ' tax-included cost.
        Return String.Join(" ", mfrm.txtUKIN.Text, mfrm.txtUKINS.Text, mfrm.txtDKIN.Text, mfrm.txtDKINS.Text)
    End Function

    <Fact>
    Public Sub TaxIncludedGivesExcluded_AndExcludedGivesIncluded()
        fncStart("1", "7")
        subInput(mfrm.txtBumon, "10")
        subInput(mfrm.txtUKINS, "1100")
        subInput(mfrm.txtDKINS, "1100")
        ' At 10%, 1100 tax-included gives 1,000 for both sales and cost. Cost shows two decimals.
        Assert.Equal("1,000 1,100 1,000.00 1,100.00", fncPrices())

        subKey(mfrm.ActiveControl, Keys.F3)
        subInput(mfrm.txtBumon, "10")
        subInput(mfrm.txtUKIN, "1000")
        subInput(mfrm.txtDKIN, "1000")
        ' The reverse direction gives the same figures: 1000 plus 10% is 1,100. No message appears
        ' either way.
        Assert.Equal("1,000 1,100 1,000.00 1,100.00", fncPrices())
        Assert.Empty(mlstMessages)
    End Sub

    <Fact>
    Public Sub RateInForceToday_IsUsed_NotOneStartingTomorrow_NoneShowsTheMessage()
        Dim intTomorrow As Integer = CInt(Today.AddDays(1).ToString("yyyyMMdd"))
        ' Two rates are inserted, for tax number 1 and tax number 7. Both rows use @p1 and @p2, so
        ' each is 20% and starts tomorrow.
        fncSQL_Execute(gobjCommDB.mcnnMate, "INSERT INTO TAXMF (TAXNO, STDATE, RITU) VALUES (@p0, @p1, @p2), (@p3, @p1, @p2)", 1, intTomorrow, 20, 7)
        fncSQL_Execute(gobjCommDB.mcnnMate, "INSERT INTO BUMON (KAISYA, CD, NM, TAXNO, TAXNO_D) VALUES (@p0, @p1, @p2, @p3, @p3)", 1, 40, "新税", 7)
        fncStart("1", "7")
        subInput(mfrm.txtBumon, "10")
        subInput(mfrm.txtUKINS, "1100")
        ' 1100 still gives 1,000, so today's 10% is used rather than tomorrow's 20%.
        Assert.Equal("1,000", mfrm.txtUKIN.Text)

        subKey(mfrm.ActiveControl, Keys.F3)
        subInput(mfrm.txtBumon, "40")
        subInput(mfrm.txtUKINS, "1100")
        ' Tax number 7 has no rate in force today, so the message is shown.
        Assert.Equal({"税率の取得不可、部門をご確認下さい。"}, mlstMessages)
        ' With no rate, the tax-excluded price stays 0.
        Assert.Equal("0", mfrm.txtUKIN.Text)
    End Sub

    <Fact>
    Public Sub RatiosOfTheListPrice_GiveSalesAndCostPrices()
        fncStart("1", "7")
        subInput(mfrm.txtBumon, "10")
        subInput(mfrm.txtTeika, "1000")
        ' 80% of the list price 1000 gives 800, which is 880 with tax.
        subInput(mfrm.txt売価割合, "80")
        ' 60.25% of 1000 gives 602.50. With tax that is 662.75, and it is cut to a whole 662.00.
        subInput(mfrm.txt原価割合, "60.25")

        Assert.Equal("800 880 602.50 662.00", fncPrices())
    End Sub

    <Fact>
    Public Sub AmountChecks_ShowTheirMessage_BringTheFocusBack_AndF12RegistersNothing()
        fncStart("1", "7", "101", "4901234567894")
        subInput(mfrm.txtBumon, "10")
        subInput(mfrm.txt売価割合, "50")
        ' 60% is larger than the 50% sales ratio, so the message shows and focus stays.
        subInput(mfrm.txt原価割合, "60")
        Assert.Same(mfrm.txt原価割合, mfrm.ActiveControl)
        subInput(mfrm.txt原価割合, "40")
        subInput(mfrm.txtUKIN, "1000")
        ' 900 tax-included is less than 1000 tax-excluded, so the message shows and focus stays.
        subInput(mfrm.txtUKINS, "900")
        Assert.Same(mfrm.txtUKINS, mfrm.ActiveControl)
        subInput(mfrm.txtUKINS, "1100")
        subInput(mfrm.txtDKIN, "2000")
        ' Cost 2000 exceeds the sales price 1000, so Enter leaves focus in the tax-included cost
        ' box.
        subKey(mfrm.txtDKINS, Keys.Enter)
        Assert.Same(mfrm.txtDKINS, mfrm.ActiveControl)
        subKey(mfrm.ActiveControl, Keys.F12)

        ' Distinct is used because a check's message can repeat when F12 runs the checks again.
        Assert.Equal({"原価割合 が 売価割合 より大きい値です。", "売価 の 税込金額 が 税抜金額 より小さい値です。",
                      "原価金額 が 売価金額 より大きい値です。"}, mlstMessages.Distinct())
        Assert.False(mfrm.gblnOutFlag)
        Assert.Equal(0, fncRows("SELECT CD FROM SYOHN").Count)
    End Sub

    <Theory>
    <InlineData(0, "1,105 1,101.00")>
    <InlineData(1, "1,106 1,101.00")>
    <InlineData(2, "1,106 1,102.00")>
    Public Sub Rounding_TruncatesRoundsHalfUpOrRoundsUp(ByVal intRounding As Integer, ByVal strExpected As String)
        fncStart("1", "7")
        ' Sets the rounding mode after the form is up and before any price is entered.
        mfrm.gintIn端数処理 = intRounding
        subInput(mfrm.txtBumon, "10")
        subInput(mfrm.txtUKIN, "1005")
        subInput(mfrm.txtDKIN, "1001")

        ' 1005 at 10% is 1105.5: mode 0 gives 1105, while 1 and 2 give 1106. 1001 at 10% is
        ' 1101.1, which becomes 1102 only under mode 2.
        Assert.Equal(strExpected, mfrm.txtUKINS.Text & " " & mfrm.txtDKINS.Text)
    End Sub
End Class
