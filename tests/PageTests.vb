' The page served by the started site (start.sh), as a browser signed in through the stand-in uses it.
Public Class Site
    ''' <summary>
    ''' The cookie container keeps the session cookie from the sign-in request, so the followed
    ''' redirect and every later Search reuse that session.
    ''' </summary>
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer})
    ''' <summary>
    ''' The PORT environment variable is used when it is set, otherwise 8080.
    ''' </summary>
    Private ReadOnly _root As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("PORT"), "8080")
    Public ReadOnly Page As String

    Public Sub New(ByVal storeCounter As String)
        Page = _client.GetStringAsync(_root & "/SignIn.axd?HoCode=1&UserCode=U1&UserName=admin&StoreCounter=" & storeCounter).Result
    End Sub

    ' Posts the page's fields back as Search does, through UpdatePanel2, with the named fields changed.
    Public Function Search(ByVal ParamArray fields() As String) As String
        Dim form As New Dictionary(Of String, String)
        ' Collects every text and hidden input, which includes the postback state fields. It
        ' assumes attribute values are in double quotes, and an input with no value is sent as
        ' empty.
        For Each input As Match In Regex.Matches(Page, "<input [^>]*>")
            If Regex.IsMatch(input.Value, "type=""(text|hidden)""") Then
                form(Regex.Match(input.Value, "name=""([^""]*)""").Groups(1).Value) = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
            End If
        Next
        ' The panel|control pair tells the ScriptManager that this is an async postback of
        ' UpdatePanel2, triggered by btnShow.
        form("ctl00$ScriptManager1") = "ctl00$DoctorContentPlaceHolder$UpdatePanel2|ctl00$DoctorContentPlaceHolder$btnShow"
        form("__EVENTTARGET") = "ctl00$DoctorContentPlaceHolder$btnShow"
        form("__ASYNCPOST") = "true"
        ' The fields come in name/value pairs, so an odd count fails at fields(i + 1).
        For i As Integer = 0 To fields.Length - 1 Step 2
            form("ctl00$DoctorContentPlaceHolder$" & fields(i)) = fields(i + 1)
        Next
        Dim request As New HttpRequestMessage(HttpMethod.Post, _root & "/PharmacyStore/PurchaseReturnListView.aspx") With {.Content = New FormUrlEncodedContent(form)}
        ' This header asks for a partial-rendering delta instead of a full page.
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Return _client.SendAsync(request).Result.Content.ReadAsStringAsync().Result
    End Function

    ' The PR No. of each row of the list, in order.
    Public Shared Function Listed(ByVal html As String) As String()
        ' A row counts when its first cell is a serial number. The second cell's word is taken as
        ' the PR No.
        Return Regex.Matches(html, "<tr>\s*<td>\s*\d+\s*</td>\s*<td>\s*(\w+)").Cast(Of Match).Select(Function(row) row.Groups(1).Value).ToArray()
    End Function

    Public Shared Function Count(ByVal html As String, ByVal box As String) As String
        ' Returns the first number after the box id's closing quote, for example "2" from
        ' divtotReq" class="x">2. It returns "" when nothing matches.
        Return Regex.Match(html, box & """[^>]*>\s*(\d+)").Groups(1).Value
    End Function
End Class

Public Class PageTests
    ''' <summary>
    ''' Captured once, so inserted dates and typed dates agree within a test.
    ''' </summary>
    Private ReadOnly _today As Date = Date.Today

    Private Function Day(ByVal offset As Integer) As String
        Return _today.AddDays(offset).ToString("dd/MM/yyyy")
    End Function

    <Fact>
    Public Sub FirstLoadListsTodaysReturnsOfTheStoreCounter()
        Dim store As String = NewStoreCounter()
        Dim open As String = AddReturn(store, _today)
        Dim cancelled As String = AddReturn(store, _today, "Y")
        AddReturn(store, _today.AddDays(-1))
        AddReturn(NewStoreCounter(), _today)
        Dim page As String = New Site(store).Page
        Assert.Equal({open, cancelled}, Site.Listed(page))
        ' Relies on the exact line break and indentation of the rendered date cell.
        Assert.Contains("<td>" & vbCrLf & "                                            " & Day(0), page)
        ' The total counts the open and the cancelled return, but not yesterday's row or the other
        ' store counter's row.
        Assert.Equal("2", Site.Count(page, "divtotReq"))
        Assert.Equal("1", Site.Count(page, "divCancelled"))
        Assert.Matches("hdnInveDecimal"" type=""hidden"" value=""2""", page)
        Assert.Matches("hdnqtydecimal"" type=""hidden"" value=""3""", page)
        Assert.Contains("$('#spnStoreCounter').text('" & store & "');", page)
        Assert.Matches("<h1>\s*Purchase Return List", page)
        Assert.Matches("<th>Net Amount</th><th></th><th>User</th><th>Cancelled</th><th>Edit</th>\s*</tr>\s*</thead>\s*<tbody>", page)
    End Sub

    <Fact>
    Public Sub SearchListsExactlyTheReturnsOfTheRange()
        Dim store As String = NewStoreCounter()
        AddReturn(store, _today.AddDays(-4))
        Dim first As String = AddReturn(store, _today.AddDays(-3))
        Dim last As String = AddReturn(store, _today.AddDays(-1))
        AddReturn(store, _today)
        ' The range is inclusive: day -4 and today fall outside it.
        Dim answer As String = New Site(store).Search("txtFrmDate", Day(-3), "txtToDate", Day(-1))
        Assert.Equal({first, last}, Site.Listed(answer))
        Assert.Contains("DecimalPlaceRounding();", answer)
    End Sub

    <Fact>
    Public Sub FromLaterThanToWarnsAndListsNothing()
        Dim store As String = NewStoreCounter()
        AddReturn(store, _today)
        Dim answer As String = New Site(store).Search("txtFrmDate", Day(0), "txtToDate", Day(-1))
        Assert.Contains("ShowError('Warning','From date cannot be greater than to date')", answer)
        Assert.Empty(Site.Listed(answer))
    End Sub

    <Fact>
    Public Sub MalformedDateShowsTheErrorAndIsLogged()
        ' Assumes the site runs from src, two levels above the test output, where the log file is
        ' appended to.
        Dim log As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "src", "App_Data", "Log.txt")
        Dim site As New Site(NewStoreCounter())
        ' Recording the length first means only text written by this search is checked. A missing
        ' file counts as length 0.
        Dim before As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        Dim answer As String = site.Search("txtFrmDate", "31/02/2026")
        Assert.Contains("ShowError('Error','Failed to load List ');", answer)
        Assert.Contains("Invalid From Date", File.ReadAllText(log).Substring(CInt(before)))
    End Sub

    <Fact>
    Public Sub CancelledListsOnlyCancelledReturnsAndKeepsBothCounts()
        Dim store As String = NewStoreCounter()
        AddReturn(store, _today)
        Dim cancelled As String = AddReturn(store, _today, "Y")
        ' Picks the Cancelled option of the Summary radio group.
        Dim answer As String = New Site(store).Search("Summary", "radCancelled")
        Assert.Equal({cancelled}, Site.Listed(answer))
        ' Both summary counts still cover every return of the day, not only the filtered list.
        Assert.Equal("2", Site.Count(answer, "divtotReq"))
        Assert.Equal("1", Site.Count(answer, "divCancelled"))
        Assert.Contains("$('.Canceled').addClass('SummaryActive');", answer)
    End Sub

    <Fact>
    Public Sub ItemCodeListsOnlyReturnsWithThatItem()
        Dim store As String = NewStoreCounter()
        Dim withItem As String = AddReturn(store, _today, itemCode:="ITM7")
        AddReturn(store, _today)
        Assert.Equal({withItem}, Site.Listed(New Site(store).Search("hdnItemcode", "ITM7")))
    End Sub
End Class
