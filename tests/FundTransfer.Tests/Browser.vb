Imports System.Net
Imports System.Net.Http

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the served pages as a browser does: the sign-in stand-in first, a cookie for the session,
''' and the form's fields and hidden fields posted back. Control names are given without the content prefix.
''' </summary>
Public Class Browser
    Public Const Prefix As String = "ctl00$CPH_HelpDesk$"
    Private Shared ReadOnly Site As New Uri(If(Environment.GetEnvironmentVariable("FUNDTRANSFER_URL"), "http://127.0.0.1:8480") & "/")
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {.BaseAddress = Site}

    Public Property Html As String

    Public Shared Function SignIn() As Browser
        Dim browser As New Browser()
        browser.Open("SignIn.aspx?UserId=1&ParentLoginId=1")
        Return browser
    End Function

    Public Sub Open(ByVal url As String)
        Html = client.GetStringAsync(url).Result
    End Sub

    ''' <summary>
    ''' What the browser would post: text and hidden inputs, checked radios, each enabled list's selected option.
    ''' </summary>
    Public Function Fields() As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input ([^>]*)>")
            Dim attributes As Dictionary(Of String, String) = Regex.Matches(input.Groups(1).Value, "([\w$:-]+)=""([^""]*)""").
                ToDictionary(Function(a) a.Groups(1).Value, Function(a) WebUtility.HtmlDecode(a.Groups(2).Value))
            Dim type As String = attributes.GetValueOrDefault("type", "text")
            If attributes.ContainsKey("name") AndAlso Not attributes.ContainsKey("disabled") AndAlso type <> "submit" AndAlso
               (type <> "radio" OrElse attributes.ContainsKey("checked")) Then
                result(attributes("name")) = attributes.GetValueOrDefault("value", "")
            End If
        Next
        For Each list As Match In Regex.Matches(Html, "<select name=""([^""]*)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim selected As Match = Regex.Match(list.Groups(2).Value, "<option selected=""selected"" value=""([^""]*)""")
            result(list.Groups(1).Value) = If(selected.Success, selected, Regex.Match(list.Groups(2).Value, "<option value=""([^""]*)""")).Groups(1).Value
        Next
        For Each area As Match In Regex.Matches(Html, "<textarea [^>]*name=""([^""]*)""[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            result(area.Groups(1).Value) = WebUtility.HtmlDecode(area.Groups(2).Value).TrimStart(ChrW(13), ChrW(10))
        Next
        Return result
    End Function

    Private Sub Post(ByVal form As Dictionary(Of String, String), ByVal values As (Name As String, Value As String)())
        For Each field In values
            form(Prefix & field.Name) = field.Value
        Next
        Dim response As HttpResponseMessage = client.PostAsync("FundTransferRequest_IBL.aspx", New FormUrlEncodedContent(form)).Result
        Html = response.EnsureSuccessStatusCode().Content.ReadAsStringAsync().Result
    End Sub

    ''' <summary>
    ''' An AutoPostBack control's or a link's __doPostBack.
    ''' </summary>
    Public Sub PostBack(ByVal target As String, ByVal argument As String, ParamArray values As (Name As String, Value As String)())
        Dim form As Dictionary(Of String, String) = Fields()
        form("__EVENTTARGET") = Prefix & target
        form("__EVENTARGUMENT") = argument
        Post(form, values)
    End Sub

    Public Sub Click(ByVal button As String, ParamArray values As (Name As String, Value As String)())
        Dim form As Dictionary(Of String, String) = Fields()
        form(Prefix & button) = "Submit"
        Post(form, values)
    End Sub

    ''' <summary>
    ''' Checks the grid's row as its radio does: RadioCheck unchecks the others, then it posts back.
    ''' </summary>
    Public Sub SelectAccount(ByVal row As Integer)
        Dim radio As String = $"uxFundTransferGrid$ctl{row + 2:00}$uxselectrdo"
        Dim form As Dictionary(Of String, String) = Fields()
        For Each name As String In form.Keys.Where(Function(n) n.EndsWith("$uxselectrdo")).ToList()
            form.Remove(name)
        Next
        form("__EVENTTARGET") = Prefix & radio
        form("__EVENTARGUMENT") = ""
        Post(form, {(radio, "uxselectrdo")})
    End Sub

    Public Sub SwitchTo(ByVal transferType As Integer)
        PostBack($"uxRadio${transferType}", "", ("uxRadio", transferType.ToString()))
    End Sub

    ''' <summary>
    ''' A label's text; Nothing when the control is not rendered.
    ''' </summary>
    Public Function Text(ByVal id As String) As String
        Dim label As Match = Regex.Match(Html, $"id=""ctl00_CPH_HelpDesk_{id}""[^>]*>([^<]*)<")
        Return If(label.Success, WebUtility.HtmlDecode(label.Groups(1).Value), Nothing)
    End Function

    Public Function Value(ByVal name As String) As String
        Return Fields().GetValueOrDefault(Prefix & name)
    End Function

    Public Function Enabled(ByVal id As String) As Boolean
        Return Not Regex.IsMatch(Html, $"<input[^>]*name=""{Regex.Escape(Prefix & id)}""[^>]*disabled=""disabled""")
    End Function

    ''' <summary>
    ''' The messages that MessageBox registered on the page as alerts.
    ''' </summary>
    Public Function Alerts() As List(Of String)
        Return Regex.Matches(Html, "^alert\(""(.*)""\);", RegexOptions.Multiline).Select(Function(m) m.Groups(1).Value).ToList()
    End Function
End Class
