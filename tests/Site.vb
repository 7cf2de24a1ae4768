Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql

' The tests share the database's hospital settings row, so they run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Talks to the started site as a browser does, and to its database to seed bills and read back.
''' </summary>
Public Module Site

    Public Const SignInHoCode As String = "H01"
    Private Const ConnectionString As String = "Host=127.0.0.1;Port=5432;Database=cas;Username=cas;Password=cas"

    Public Function PageUrl(ByVal intSlno As Integer, ByVal strType As String) As String
        Return "/DoctorIncentive/BillwiseIncentiveEditDetails.aspx?billSlno=" & intSlno & "&mType=" & strType
    End Function

    ''' <summary>A browser with no session: it keeps cookies and does not follow redirects.</summary>
    Public Function NewBrowser() As HttpClient
        Dim handler As New HttpClientHandler With {.CookieContainer = New CookieContainer, .AllowAutoRedirect = False}
        Return New HttpClient(handler) With {.BaseAddress = New Uri("http://127.0.0.1:8080")}
    End Function

    ''' <summary>Signs in through the stand-in and opens the page at strUrl.</summary>
    Public Function OpenSignedIn(ByVal browser As HttpClient, ByVal strUrl As String) As String
        browser.GetAsync("/Login.aspx?HoCode=" & SignInHoCode & "&ReturnUrl=" & Uri.EscapeDataString(strUrl)).Result.Dispose()
        Return browser.GetStringAsync(strUrl).Result
    End Function

    ''' <summary>
    ''' Clicks Save: posts the form's inputs as a browser does (no disabled ones, no other button),
    ''' with the given share amounts by row (1 is the first grid row).
    ''' </summary>
    Public Function Save(ByVal browser As HttpClient, ByVal strUrl As String, ByVal strHtml As String, ByVal dicShares As Dictionary(Of Integer, String)) As String
        Dim dicForm As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(strHtml, "<input ([^>]*)/>")
            Dim strName As String = Attr(m.Value, "name")
            If strName Is Nothing OrElse m.Value.Contains("disabled=") OrElse Attr(m.Value, "type") = "submit" OrElse Attr(m.Value, "type") = "button" Then Continue For
            dicForm(strName) = If(Attr(m.Value, "value"), "")
        Next
        For Each share As KeyValuePair(Of Integer, String) In dicShares
            dicForm("RptProcedReq$ctl" & share.Key.ToString("00") & "$txtShareAmt") = share.Value
        Next
        dicForm("btSave") = "Save [Alt+S]"
        Using response As HttpResponseMessage = browser.PostAsync(strUrl, New FormUrlEncodedContent(dicForm)).Result
            Return response.Content.ReadAsStringAsync().Result
        End Using
    End Function

    Private Function Attr(ByVal strTag As String, ByVal strName As String) As String
        Dim m As Match = Regex.Match(strTag, "\s" & strName & "=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    ''' <summary>The value of the input, or the text of the label, with this id.</summary>
    Public Function Shown(ByVal strHtml As String, ByVal strId As String) As String
        Dim m As Match = Regex.Match(strHtml, "<(\w+) [^>]*id=""" & strId & """[^>]*?/?>([^<]*)")
        If m.Groups(1).Value = "input" Then Return If(Attr(m.Value, "value"), "")
        Return m.Groups(2).Value.Trim()
    End Function

    ''' <summary>The share amount boxes of the grid rows, in row order.</summary>
    Public Function ShareBoxes(ByVal strHtml As String) As List(Of String)
        Return Regex.Matches(strHtml, "<input name=""RptProcedReq\$ctl\d+\$txtShareAmt""[^>]*/>").Select(Function(m) Attr(m.Value, "value")).ToList()
    End Function

    ''' <summary>The grid rows that Save marked as refused.</summary>
    Public Function MarkedRows(ByVal strHtml As String) As List(Of String)
        Return Regex.Matches(strHtml, "<tr id=""RptProcedReq_(ctl\d+)_rwSeleceted[^""]*"" style=""background-color:#FDD7E4").Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    Public Function Sql(ByVal strSql As String, ParamArray values As Object()) As Object
        Using con As New NpgsqlConnection(ConnectionString)
            con.Open()
            Using cmd As New NpgsqlCommand(strSql, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Inserts bill intSlno of kind strType, replacing one with the same key, for patient P0001.
    ''' Each line is {net amount, share amount, deduct, co-pay}; its Bmc_Cnt is its position and its
    ''' procedure code PD and that position.
    ''' </summary>
    Public Sub SeedBill(ByVal intSlno As Integer, ByVal strType As String, ByVal objCredit As Object, ParamArray lines As Decimal()())
        Sql("DELETE FROM bill_line WHERE bmc_slno = @p0 AND bmc_type = @p1", intSlno, strType)
        Sql("DELETE FROM bill WHERE bmc_slno = @p0 AND bmc_type = @p1", intSlno, strType)
        Sql("INSERT INTO patient VALUES ('P0001', 'Anita Rao', 'Mrs', 'General') ON CONFLICT DO NOTHING")
        Sql("INSERT INTO bill VALUES (@p0, @p1, 'B' || @p0, '2026-12-14', 'I', 'P0001', 'Dr. Menon', 1500, 1400, 1200, 50, 10, @p2, 100)", intSlno, strType, objCredit)
        For i As Integer = 0 To lines.Length - 1
            Sql("INSERT INTO bill_line VALUES (@p0, @p1, @p2, 'PD' || @p2, 'AL' || @p2, 'Procedure ' || @p2, 'Dr. Iyer', 1.5, 123.456, 5, 10, @p3, 12.5, @p4, @p5, @p6)",
                intSlno, strType, i + 1, lines(i)(0), lines(i)(1), lines(i)(2), lines(i)(3))
        Next
    End Sub

    Public Function StoredShare(ByVal intSlno As Integer, ByVal strType As String, ByVal intCnt As Integer) As Decimal
        Return CDec(Sql("SELECT bmn_docshamt FROM bill_line WHERE bmc_slno = @p0 AND bmc_type = @p1 AND bmc_cnt = @p2", intSlno, strType, intCnt))
    End Function

    ''' <summary>The site's error log, as AddToLogFile writes it.</summary>
    Public Function ErrorLog() As String
        Dim dir As New DirectoryInfo(AppContext.BaseDirectory)
        While Not File.Exists(Path.Combine(dir.FullName, "site", "web.config"))
            dir = dir.Parent
        End While
        Dim strLog As String = Path.Combine(dir.FullName, "site", "App_Data", "ErrorLog.txt")
        Return If(File.Exists(strLog), File.ReadAllText(strLog), "")
    End Function

End Module
