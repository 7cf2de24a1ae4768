Imports Xunit

''' <summary>
''' The rules that viewing and saving rest on.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' Each row reseeds bill 201 under its own kind. The unknown kind X is expected to show an
    ''' empty type text, while the bill number B201 still comes from SeedBill's 'B' prefix.
    ''' </summary>
    <Theory>
    <InlineData("L", "Lab Bill")>
    <InlineData("LR", "Lab Bill Refund")>
    <InlineData("R", "Radiology Bill")>
    <InlineData("O", "Op Bill")>
    <InlineData("OR", "Op Bill Refund")>
    <InlineData("S", "Service Entry")>
    <InlineData("X", "")>
    Public Sub EachBillKindHasItsTypeText(ByVal strType As String, ByVal strText As String)
        SeedBill(201, strType, 0D, {500D, 100D, 0D, 0D})
        Dim strHtml As String = OpenSignedIn(NewBrowser(), PageUrl(201, strType))
        Assert.Equal(strText, Shown(strHtml, "txtBillType"))
        Assert.Equal("B201", Shown(strHtml, "lblBillNo"))
    End Sub

    <Fact>
    Public Sub AmountsFollowTheHospitalDecimalsWhileUnitsAndPercentagesDoNot()
        SeedBill(202, "O", 0D, {500D, 100D, 0D, 0D})
        Try
            ' Changes the shared settings row, so the Finally block puts it back to 2.
            Sql("UPDATE hospital SET hospitaldecimal = 3")
            Dim strHtml As String = OpenSignedIn(NewBrowser(), PageUrl(202, "O"))
            Assert.Equal("3", Shown(strHtml, "hidDecimal"))
            ' With 3 decimals, the rate 123.456 and gross 1500 follow the setting and units show
            ' 1.500, while the percentages 5 and 12.5 stay at two decimals. The ctl01 ids belong
            ' to the first grid row.
            Assert.Equal("123.456", Shown(strHtml, "RptProcedReq_ctl01_lblrate_0"))
            Assert.Equal("1500.000", Shown(strHtml, "lblGross"))
            Assert.Equal("1.500", Shown(strHtml, "RptProcedReq_ctl01_lblunit_0"))
            Assert.Equal("5.00", Shown(strHtml, "RptProcedReq_ctl01_lbldicper_0"))
            Assert.Equal("12.50", Shown(strHtml, "RptProcedReq_ctl01_lblShareper_0"))

            Sql("UPDATE hospital SET hospitaldecimal = 0")
            strHtml = OpenSignedIn(NewBrowser(), PageUrl(202, "O"))
            ' With the setting at 0, the hidden field is expected to hold 2, while amounts show no
            ' decimals: 123.456 appears as 123.
            Assert.Equal("2", Shown(strHtml, "hidDecimal"))
            Assert.Equal("123", Shown(strHtml, "RptProcedReq_ctl01_lblrate_0"))
            Assert.Equal("1500", Shown(strHtml, "lblGross"))
        Finally
            Sql("UPDATE hospital SET hospitaldecimal = 2")
        End Try
    End Sub

    <Fact>
    Public Sub AnEmptyCreditShowsAsZero()
        ' A null credit column, not 0, must still show as 0.00.
        SeedBill(203, "O", DBNull.Value, {500D, 100D, 0D, 0D})
        Assert.Equal("0.00", Shown(OpenSignedIn(NewBrowser(), PageUrl(203, "O")), "lblCreditAmount"))
    End Sub

    <Fact>
    Public Sub ABillWithNoLinesRendersNoGridRows()
        ' No lines are passed, so the inner joins in GetBillDetailsForIncentiveEdit return no
        ' rows. The procedure table must still render, just without share boxes.
        SeedBill(204, "O", 0D)
        Dim strHtml As String = OpenSignedIn(NewBrowser(), PageUrl(204, "O"))
        Assert.Contains("id=""tblProcedures""", strHtml)
        Assert.Empty(ShareBoxes(strHtml))
    End Sub

    <Fact>
    Public Sub TheDeductAndCoPaymentTotalsAddUpTheLines()
        SeedBill(205, "O", 0D, {500D, 100D, 20.25D, 30D}, {900D, 90D, 5D, 15.5D})
        Dim strHtml As String = OpenSignedIn(NewBrowser(), PageUrl(205, "O"))
        ' Deduct is 20.25 + 5 = 25.25 and co-pay is 30 + 15.5 = 45.50, the sums of each line's
        ' third and fourth values.
        Assert.Equal("25.25", Shown(strHtml, "lblDuduct"))
        Assert.Equal("45.50", Shown(strHtml, "lblCoPayment"))
    End Sub

    <Fact>
    Public Sub AShareAboveTheStoredNetAmountIsRefusedAndNothingIsStored()
        SeedBill(206, "O", 0D, {500D, 100D, 0D, 0D}, {900D, 90D, 0D, 0D})
        Dim browser = NewBrowser()
        Dim strHtml As String = OpenSignedIn(browser, PageUrl(206, "O"))

        ' Row 1's 150 is within its net of 500, but row 2's 900.01 exceeds 900. Only ctl02 is
        ' marked, yet the whole save is refused, so row 1 keeps its 100.
        Dim strAnswer As String = Save(browser, PageUrl(206, "O"), strHtml, New Dictionary(Of Integer, String) From {{1, "150"}, {2, "900.01"}})

        Assert.Contains("ShowError('Warning','Share amount cannot be greater than Net amount');", strAnswer)
        Assert.Equal({"ctl02"}, MarkedRows(strAnswer))
        Assert.Equal(100D, StoredShare(206, "O", 1))
        Assert.Equal(90D, StoredShare(206, "O", 2))
    End Sub

    <Fact>
    Public Sub AShareOfZeroIsNotSent()
        SeedBill(207, "O", 0D, {500D, 100D, 0D, 0D}, {900D, 90D, 0D, 0D})
        Dim browser = NewBrowser()
        Dim strHtml As String = OpenSignedIn(browser, PageUrl(207, "O"))

        ' Row 1's share of 0 leaves its stored 100 in place. Row 2's 900 equals its net, so a
        ' share equal to the net is accepted.
        Dim strAnswer As String = Save(browser, PageUrl(207, "O"), strHtml, New Dictionary(Of Integer, String) From {{1, "0"}, {2, "900"}})

        Assert.Contains("ShowError('Info','Data updated successfully');", strAnswer)
        Assert.Equal(100D, StoredShare(207, "O", 1))
        Assert.Equal(900D, StoredShare(207, "O", 2))
    End Sub

    <Fact>
    Public Sub ABlankShareIsLoggedAndTheUserToldThatNothingWasSaved()
        SeedBill(208, "O", 0D, {500D, 100D, 0D, 0D}, {900D, 90D, 0D, 0D})
        Dim browser = NewBrowser()
        Dim strHtml As String = OpenSignedIn(browser, PageUrl(208, "O"))
        ' The log's length before the save lets the assertion read only the text this save
        ' appends.
        Dim intLogLength As Integer = ErrorLog().Length

        ' A blank share on row 1 makes the save fail and be logged, so the valid 95 on row 2 is
        ' not stored either.
        Dim strAnswer As String = Save(browser, PageUrl(208, "O"), strHtml, New Dictionary(Of Integer, String) From {{1, ""}, {2, "95"}})

        Assert.Contains("ShowError('Warning','Data not updated');", strAnswer)
        Assert.DoesNotContain("Data updated successfully", strAnswer)
        Assert.Contains("Method : btSave_Click", ErrorLog().Substring(intLogLength))
        Assert.Equal(100D, StoredShare(208, "O", 1))
        Assert.Equal(90D, StoredShare(208, "O", 2))
    End Sub

End Class
