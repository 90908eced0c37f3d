' Runs against the site that `bash run.sh test` serves at http://127.0.0.1:8080/.
Public Class PageTests
    Private Const Site As String = "http://127.0.0.1:8080/"
    Private Const Page As String = Site & "Pharmacy/ExpiryMedicine.aspx"
    ''' <summary>
    ''' The cookie container keeps the session cookie from sign-in, so Show's postbacks run in the
    ''' same signed-in session.
    ''' </summary>
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New Net.CookieContainer()})

    Private Function SignIn(ByVal outlet As String, ByVal name As String) As String
        Dim form As New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"PHCode", outlet}, {"PHOUTLET", name}})
        ' HttpClient follows Login's redirect by default, so the text returned is the expiry page
        ' as first shown after sign-in.
        Return client.PostAsync(Site & "Login.aspx", form).Result.Content.ReadAsStringAsync().Result
    End Function

    ' Presses Show as the browser's script does: an async postback of the form with the days box set.
    Private Function Show(ByVal html As String, ByVal days As String) As String
        Dim fields As New Dictionary(Of String, String)
        ' Every hidden and text input is echoed back, decoded, so the page's view state and other
        ' state fields arrive as the server rendered them.
        For Each input As Match In Regex.Matches(html, "<input [^>]*>")
            Dim name = Regex.Match(input.Value, "name=""([^""]+)""").Groups(1).Value
            If Regex.IsMatch(input.Value, "type=""(hidden|text)""") Then fields(name) = Net.WebUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
        Next
        Dim prefix = "ctl00$DoctorContentPlaceHolder$"
        fields(prefix & "txtdays") = days
        fields("__EVENTTARGET") = prefix & "btnShow"
        ' This field names the update panel and the button as panel|control. With __ASYNCPOST and
        ' the X-MicrosoftAjax header, the server answers with a partial-page delta rather than a
        ' whole page.
        fields("ctl00$ScriptManager1") = prefix & "Updatepanel_Master1|" & prefix & "btnShow"
        fields("__ASYNCPOST") = "true"
        Dim request As New HttpRequestMessage(HttpMethod.Post, Page) With {.Content = New FormUrlEncodedContent(fields)}
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Return client.SendAsync(request).Result.Content.ReadAsStringAsync().Result
    End Function

    Private Shared Function Rows(ByVal html As String) As String()
        ' Text before the first row marker is dropped, so each element starts at one listed row
        ' and runs to the next.
        Return html.Split({"<tr class=""ClassReqRow"">"}, StringSplitOptions.None).Skip(1).ToArray()
    End Function

    Private Shared Function Batches(ByVal html As String) As String()
        Return Rows(html).Select(Function(r) Regex.Match(r, "\bB-\w+").Value).ToArray()
    End Function

    <Fact>
    Public Sub FirstLoadListsTheOutletsBatchesForThirtyDaysAndMarksExpiredOnes()
        Using stock As New StockRows()
            stock.Add("B-PAST", -1, 1200)
            stock.Add("B-TODAY", 0)
            stock.Add("B-NEXT", 1)
            stock.Add("B-EDGE", 30)
            stock.Add("B-LATE", 31)

            Dim page = SignIn(stock.Outlet, "Ward Outlet")
            Dim rowsShown = Rows(page)

            Assert.Equal({"B-PAST", "B-TODAY", "B-NEXT", "B-EDGE"}, Batches(page))
            ' Quoting the slashes makes the expected date use slashes, whatever the current
            ' culture's separator.
            Assert.Contains(Date.Today.AddDays(-1).ToString("dd'/'MM'/'yyyy"), rowsShown(0))
            Assert.Contains(Date.Today.AddDays(30).ToString("dd'/'MM'/'yyyy"), rowsShown(3))
            Assert.Contains("1,200 Tabs", rowsShown(0))
            ' Expiry yesterday and today are marked Expired while tomorrow is not, so a batch
            ' counts as expired on its expiry day.
            Assert.Equal({True, True, False, False}, rowsShown.Select(Function(r) r.Contains(">Expired<")))
        End Using
    End Sub

    <Fact>
    Public Sub ShowRefreshesForTheDaysGivenEvenWhenNoneExpireAndDoesNothingWhenEmpty()
        Using stock As New StockRows()
            stock.Add("B-SOON", 3)
            stock.Add("B-LATER", 20)
            Dim page = SignIn(stock.Outlet, "Ward Outlet")

            ' Each Show posts from the first page's fields. Five days catches B-SOON at three
            ' days, and two days catches nothing.
            Assert.Equal({"B-SOON"}, Batches(Show(page, "5")))
            Assert.Empty(Batches(Show(page, "2")))
            Assert.Equal({"B-SOON", "B-LATER"}, Batches(Show(page, "")))
        End Using
    End Sub

    <Fact>
    Public Sub ThePageShowsTheOutletName()
        Using stock As New StockRows()
            Assert.Contains("<b id=""OutletName"">Casualty Pharmacy</b>", SignIn(stock.Outlet, "Casualty Pharmacy"))
        End Using
    End Sub

    <Fact>
    Public Sub WithoutSignInThePageSendsTheBrowserToLogin()
        ' With no cookies and no redirect following, CheckSession's redirect is seen as a bare 302
        ' to the sign-in page.
        Using plain As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
            Dim response = plain.GetAsync(Page).Result
            Assert.Equal(Net.HttpStatusCode.Found, response.StatusCode)
            Assert.Equal("/Login.aspx", response.Headers.Location.OriginalString)
        End Using
    End Sub
End Class
