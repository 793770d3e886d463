Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Web

''' <summary>Signs in and posts the page back as a browser does: every enabled field of the form, view state and event validation kept.</summary>
Public Class Browser
    Public Const Prefix As String = "ctl00$CPH_HelpDesk$"
    Private Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8081/")
    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})

    Public Property Html As String
    Public Property ContentType As String

    Public Shared Function SignIn(ByVal login As String, ByVal password As String) As Browser
        Dim browser As New Browser
        browser.Send("SignIn.axd", {"login=" & login, "password=" & password})
        Return browser
    End Function

    ''' <summary>Clicks one of the four radio buttons.</summary>
    Public Sub Choose(ByVal radio As String)
        PostBack(radio, "", "A=" & radio)
    End Sub

    Public Sub Click(ByVal button As String, ParamArray values() As String)
        Post(values.Concat({If(button.Contains("$"), button, Prefix & button) & "=" & button}))
    End Sub

    Public Sub PostBack(ByVal target As String, ByVal argument As String, ParamArray values() As String)
        Post(values.Concat({"__EVENTTARGET=" & Prefix & target, "__EVENTARGUMENT=" & argument}))
    End Sub

    Private Sub Post(ByVal values As IEnumerable(Of String))
        Dim form = FormFields()
        For Each pair In values
            Dim name = pair.Substring(0, pair.IndexOf("="c))
            form(If(name.StartsWith("_") OrElse name.Contains("$"), name, Prefix & name)) = pair.Substring(name.Length + 1)
        Next
        Send("IntraBankTransfer.aspx", form.Select(Function(f) f.Key & "=" & f.Value))
    End Sub

    Private Sub Send(ByVal url As String, ByVal values As IEnumerable(Of String))
        Dim content = New FormUrlEncodedContent(values.Select(Function(v) New KeyValuePair(Of String, String)(v.Substring(0, v.IndexOf("="c)), v.Substring(v.IndexOf("="c) + 1))))
        Dim response = Client.PostAsync(BaseUrl & url, content).Result
        ContentType = response.Content.Headers.ContentType?.MediaType
        Html = Text.Encoding.UTF8.GetString(response.Content.ReadAsByteArrayAsync().Result)
        If response.StatusCode = HttpStatusCode.InternalServerError Then Throw New Exception("The site failed: " & Html)
    End Sub

    Private Function FormFields() As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim type = Attribute(tag.Value, "type")
            If Attribute(tag.Value, "name") Is Nothing OrElse Attribute(tag.Value, "disabled") IsNot Nothing OrElse type = "submit" Then Continue For
            If type = "radio" AndAlso Attribute(tag.Value, "checked") Is Nothing Then Continue For
            form(Attribute(tag.Value, "name")) = If(Attribute(tag.Value, "value"), "")
        Next
        For Each list As Match In Regex.Matches(Html, "<select\b[^>]*>.*?</select>", RegexOptions.Singleline)
            Dim options = Regex.Matches(list.Value, "<option\b[^>]*>").Cast(Of Match).Select(Function(o) o.Value).ToList()
            Dim chosen = If(options.FirstOrDefault(Function(o) Attribute(o, "selected") IsNot Nothing), options.FirstOrDefault())
            If chosen IsNot Nothing AndAlso Attribute(list.Value, "disabled") Is Nothing Then form(Attribute(list.Value, "name")) = Attribute(chosen, "value")
        Next
        Return form
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Dim found = Regex.Match(tag.Substring(0, tag.IndexOf(">"c) + 1), "\s" & name & "(=""([^""]*)"")?[\s/>]")
        Return If(found.Success, HttpUtility.HtmlDecode(found.Groups(2).Value), Nothing)
    End Function

    ''' <summary>The text of the master page's message board, or Nothing where it is hidden.</summary>
    Public ReadOnly Property Message As String
        Get
            Dim board = Regex.Match(Html, "id=""ctl00_uxMessageBoardDiv""[^>]*>(.*?)</div>", RegexOptions.Singleline)
            Return If(board.Success, HttpUtility.HtmlDecode(board.Groups(1).Value.Trim()), Nothing)
        End Get
    End Property

    ''' <summary>Whether the control with this ID is rendered.</summary>
    Public Function Shows(ByVal id As String) As Boolean
        Return Html.Contains("id=""ctl00_CPH_HelpDesk_" & id & """")
    End Function

    ''' <summary>The whole tag of the control with this ID.</summary>
    Public Function Tag(ByVal id As String) As String
        Return Regex.Match(Html, "<\w+[^>]*\bid=""ctl00_CPH_HelpDesk_" & id & """[^>]*>").Value
    End Function

    Public Function Value(ByVal id As String) As String
        Return If(Attribute(Tag(id), "value"), "")
    End Function

    ''' <summary>Registers a beneficiary through Add Beneficiary.</summary>
    Public Sub Register(ByVal name As String, ByVal accountNo As String)
        Choose("uxManageBeneficiary")
        Click("uxRegBenefeciary", "uxBeneficiaryName=" & name, "uxBeneficiaryAcNo=" & accountNo)
        If Not Message.StartsWith("Intra Bank Beneficiary registered successfully") Then Throw New Exception(Message)
    End Sub

    ''' <summary>The account numbers in the page of the grid that is shown.</summary>
    Public Function GridAccounts() As List(Of String)
        Return Regex.Matches(Html, "<td>(\d+)</td>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    ''' <summary>Clicks Select in the grid's row of the account number, paging on until it shows.</summary>
    Public Sub SelectRow(ByVal grid As String, ByVal accountNo As String)
        For page = 2 To 10
            If GridAccounts().Contains(accountNo) Then Exit For
            PostBack(grid, "Page$" & page)
        Next
        Click(Regex.Match(Html, "<td>" & accountNo & "</td>.*?<input type=""submit"" name=""([^""]+)""", RegexOptions.Singleline).Groups(1).Value)
    End Sub

    ''' <summary>The lines of the outbox that the SMS and e-mail gateway stand-in writes.</summary>
    Public Shared Function Outbox() As String()
        Return IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "src", "App_Data", "outbox.txt"))
    End Function

    ''' <summary>The OTP last sent to the client for the mode, read from the outbox.</summary>
    Public Shared Function LastOtp(ByVal clientId As String, ByVal mode As Integer) As String
        Dim sent = Outbox().Last(Function(line) line.Contains(String.Format("@p_PassMode : {0} |@p_ClientID : {1} |", mode, clientId)))
        Return Regex.Match(sent, "@p_OTP : (\d+)").Groups(1).Value
    End Function

    ''' <summary>Registers a beneficiary and confirms it with the OTP (and the profile password, where one is given).</summary>
    Public Sub ConfirmBeneficiary(ByVal name As String, ByVal accountNo As String, ByVal clientId As String, Optional ByVal profilePassword As String = "")
        Register(name, accountNo)
        Choose("uxConfirmBeneficiary")
        SelectRow("uxConfirmBeneficiaryGrid", accountNo)
        Click("uxConfirmBenificiary")
        Click("uxConfirmBenFinal", {"uxConfirmOTP=" & LastOtp(clientId, 6)}.Concat(If(profilePassword = "", {}, {"uxConFirmBenProfilePassword=" & profilePassword})).ToArray())
        If Message <> "Intra Bank Beneficiary confirmed successfully." Then Throw New Exception(Message)
    End Sub

    ''' <summary>The texts of the list's options.</summary>
    Public Function Options(ByVal id As String) As List(Of String)
        Dim list = Regex.Match(Html, "<select\b[^>]*id=""ctl00_CPH_HelpDesk_" & id & """.*?</select>", RegexOptions.Singleline).Value
        Return Regex.Matches(list, "<option\b[^>]*>([^<]*)</option>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    ''' <summary>The value of the option with this text.</summary>
    Public Function OptionValue(ByVal text As String) As String
        Return Regex.Match(Html, "<option\b[^>]*\bvalue=""([^""]*)""[^>]*>" & text & "</option>").Groups(1).Value
    End Function

    ''' <summary>The value that the browser posts for the field.</summary>
    Public Function Posted(ByVal name As String) As String
        Return FormFields()(Prefix & name)
    End Function

    Public Function InnerText(ByVal id As String) As String
        Return Regex.Match(Html, "id=""ctl00_CPH_HelpDesk_" & id & """[^>]*>([^<]*)<").Groups(1).Value
    End Function
End Class
