' The running page over HTTP, as a browser uses it: the sign-in stand-in, cookies, postback fields and page methods.
Public Class Site
    Public Shared ReadOnly BaseUrl As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("PORT"), "8080")
    Public Const PagePath As String = "/EMR/PostponeSurgerySchedule.aspx"

    Public ReadOnly Client As HttpClient
    Public Url As String
    Public Html As String

    Public Sub New(Optional followRedirects As Boolean = True)
        Client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer, .AllowAutoRedirect = followRedirects})
    End Sub

    ' Signs in through the stand-in and lands on the page with the given query.
    Public Shared Function SignedIn(userCode As String, query As String) As Site
        Dim site As New Site
        site.Url = BaseUrl & PagePath & query
        site.Html = site.Client.GetStringAsync(BaseUrl & "/Login.aspx?HoCode=HO1&OutletCode=OUT1&UserCode=" & userCode &
                                               "&ReturnUrl=" & WebUtility.UrlEncode(PagePath & query)).Result
        Return site
    End Function

    ' An asynchronous postback of the update panel, with the page's current form fields and the given changes
    ' (Nothing removes a field, as an unticked box is not sent).
    Public Function AsyncPostBack(trigger As String, changes As Dictionary(Of String, String)) As String
        Dim fields As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim name As String = Attribute(input.Value, "name")
            Dim type As String = Attribute(input.Value, "type")
            If name Is Nothing OrElse type = "button" OrElse type = "submit" OrElse (type = "checkbox" AndAlso Not input.Value.Contains("checked")) Then Continue For
            fields(name) = If(Attribute(input.Value, "value"), If(type = "checkbox", "on", ""))
        Next
        For Each change In changes
            If change.Value Is Nothing Then fields.Remove(change.Key) Else fields(change.Key) = change.Value
        Next
        fields("script1") = "updMessage|" & trigger
        fields("__ASYNCPOST") = "true"
        Dim request As New HttpRequestMessage(HttpMethod.Post, Url) With {.Content = New FormUrlEncodedContent(fields)}
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Return Client.SendAsync(request).Result.Content.ReadAsStringAsync().Result
    End Function

    Public Shared Function Attribute(tag As String, name As String) As String
        Dim found As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function

    ' Calls a page method with {"paramData": ...} in this browser's session and answers what it returns.
    Public Function PageMethod(method As String, paramDataJson As String) As String
        Dim content As New StringContent("{""paramData"":" & paramDataJson & "}", Text.Encoding.UTF8, "application/json")
        Return Client.PostAsync(BaseUrl & PagePath & "/" & method, content).Result.Content.ReadAsStringAsync().Result
    End Function

    ' The Postpone buttons of a list, each with its data attributes.
    Public Shared Function PostponeButtons(html As String) As List(Of String)
        Return Regex.Matches(html, "<input [^>]*btnPostpone[^>]*>").Cast(Of Match).Select(Function(m) m.Value).ToList()
    End Function
End Class
