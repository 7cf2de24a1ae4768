Imports System.Net
Imports Xunit

''' <summary>
''' One test a job of the page, through nginx and fastcgi-mono-server4 as a browser meets them.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub ViewShowsTheBillAndItsLines()
        ' Seeds bill 101 of kind O with a credit of 40 and two lines, each given as {net, share,
        ' deduct, co-pay}. The header amounts 1500, 1400 and 1200 are SeedBill's fixed values.
        SeedBill(101, "O", 40D, {500D, 100D, 20D, 30D}, {900D, 90D, 5D, 15D})
        Dim strHtml As String = OpenSignedIn(NewBrowser(), PageUrl(101, "O"))

        Assert.Equal("Op Bill", Shown(strHtml, "txtBillType"))
        ' The seeded bill mode is I, and the page is expected to show it as IP.
        Assert.Equal("IP", Shown(strHtml, "lblBillMode"))
        Assert.Equal("P0001", Shown(strHtml, "txtPatientID"))
        Assert.Equal("Anita Rao", Shown(strHtml, "txtPatientName"))
        Assert.Equal("B101", Shown(strHtml, "lblBillNo"))
        Assert.Equal("14/12/2026", Shown(strHtml, "lblBillDate"))
        Assert.Equal("1500.00", Shown(strHtml, "lblGross"))
        Assert.Equal("1400.00", Shown(strHtml, "lblNet"))
        Assert.Equal("1200.00", Shown(strHtml, "lblPatientPay"))
        Assert.Equal("40.00", Shown(strHtml, "lblCreditAmount"))
        ' The share boxes show each line's stored share, 100 and 90, at two decimals.
        Assert.Equal({"100.00", "90.00"}, ShareBoxes(strHtml))
    End Sub

    <Fact>
    Public Sub SaveStoresAChangedShare()
        SeedBill(102, "O", 0D, {500D, 100D, 0D, 0D}, {900D, 90D, 0D, 0D})
        Dim browser = NewBrowser()
        Dim strHtml As String = OpenSignedIn(browser, PageUrl(102, "O"))

        ' Row 1 gets 75.5 while row 2 is posted with its rendered value, so the stored shares
        ' become 75.5 and 90.
        Dim strAnswer As String = Save(browser, PageUrl(102, "O"), strHtml, New Dictionary(Of Integer, String) From {{1, "75.5"}})

        Assert.Contains("ShowError('Info','Data updated successfully');", strAnswer)
        Assert.Equal(75.5D, StoredShare(102, "O", 1))
        Assert.Equal(90D, StoredShare(102, "O", 2))
    End Sub

    <Fact>
    Public Sub WithoutASessionThePageSendsTheBrowserToSignIn()
        Dim browser = NewBrowser()
        Dim strUrl As String = PageUrl(101, "O")

        ' The new browser carries no session and does not follow redirects, so the redirect itself
        ' is the answer checked here.
        Dim toSignIn = browser.GetAsync(strUrl).Result
        Assert.Equal(HttpStatusCode.Redirect, toSignIn.StatusCode)
        Dim strSignIn As String = toSignIn.Headers.Location.OriginalString
        Assert.StartsWith("/Login.aspx?ReturnUrl=", strSignIn)
        Assert.Equal(strUrl, WebUtility.UrlDecode(strSignIn.Substring("/Login.aspx?ReturnUrl=".Length)))

        ' Adding a HoCode to the sign-in URL puts it in the session and sends the browser back to
        ' the ReturnUrl. The page then lists that HoCode first in its hoCodes script array.
        Dim back = browser.GetAsync(strSignIn & "&HoCode=" & SignInHoCode).Result
        Assert.Equal(HttpStatusCode.Redirect, back.StatusCode)
        Assert.Equal(strUrl, back.Headers.Location.OriginalString)
        Assert.Contains("var hoCodes = ['" & SignInHoCode & "',", browser.GetStringAsync(strUrl).Result)
    End Sub

End Class
