''' <summary>
''' One browser's visit to the page as the host serves it: a GET, then postbacks of the form with
''' its __VIEWSTATE and __EVENTVALIDATION, asynchronous for UpdatePanel1 as ASP.NET AJAX sends them.
''' </summary>
Friend Class PageSession
    Private Const PageUrl As String = "http://127.0.0.1:8080/EMR/EMRIPDiagnosisLog.aspx"
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Private ReadOnly _url As String
    Private _viewState As String
    Private _eventValidation As String

    ''' <summary>The last page or delta that came back.</summary>
    Public Property Html As String

    Public Sub New(Optional ByVal query As String = "")
        _url = PageUrl & query
        Html = _client.GetStringAsync(_url).Result
        ReadHiddenFields()
    End Sub

    ''' <summary>Presses btnSearch or btnClear with the form's boxes set as given.</summary>
    Public Sub Press(ByVal button As String, ByVal patientId As String, ByVal patientName As String, ByVal fromDate As String, ByVal toDate As String)
        Dim form As New Dictionary(Of String, String) From {
            {"ScriptManager1", "UpdatePanel1|" & button}, {"__EVENTTARGET", If(button = "btnClear", button, "")}, {"__EVENTARGUMENT", ""},
            {"__VIEWSTATE", _viewState}, {"__EVENTVALIDATION", _eventValidation}, {"txtPatientID", patientId}, {"txtPatientName", patientName},
            {"txtDateFrom", fromDate}, {"txtDateTo", toDate}, {"hdnMtbslno", ""}, {"__ASYNCPOST", "true"}}
        If button = "btnSearch" Then form.Add(button, "Search [Alt+R]")
        Dim request As New HttpRequestMessage(HttpMethod.Post, _url) With {.Content = New FormUrlEncodedContent(form)}
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Dim response As HttpResponseMessage = _client.SendAsync(request).Result
        Html = response.Content.ReadAsStringAsync().Result
        Assert.True(response.IsSuccessStatusCode, Html)
        ReadHiddenFields()
    End Sub

    Private Sub ReadHiddenFields()
        _viewState = Hidden("__VIEWSTATE")
        _eventValidation = Hidden("__EVENTVALIDATION")
    End Sub

    Private Function Hidden(ByVal name As String) As String
        Dim m As Match = Regex.Match(Html, "id=""" & name & """ value=""([^""]*)""|\|hiddenField\|" & name & "\|([^|]*)\|")
        Return m.Groups(1).Value & m.Groups(2).Value
    End Function

    ''' <summary>The value of an input box, empty when it has none.</summary>
    Public Function Value(ByVal id As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(Html, "<input [^>]*id=""" & id & """[^>]*?(?: value=""([^""]*)"")? />").Groups(1).Value)
    End Function

    ''' <summary>The text of a label.</summary>
    Public Function Text(ByVal id As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(Html, "id=""" & id & """[^>]*>([^<]*)<").Groups(1).Value)
    End Function

    ''' <summary>The text of each cell of each row of the result table.</summary>
    Public Function Rows() As List(Of String())
        Return Regex.Matches(Html, "<tr class=""ClassPIdImmuno"">(.*?)</tr>", RegexOptions.Singleline).Cast(Of Match)().
            Select(Function(row) Regex.Matches(row.Groups(1).Value, "<td[^>]*>\s*([^<]*?)\s*<").Cast(Of Match)().Select(Function(cell) cell.Groups(1).Value).ToArray()).ToList()
    End Function
End Class
