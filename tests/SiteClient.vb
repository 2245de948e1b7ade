Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' Uses the running site as a browser does: keeps the session cookie and posts the page's form back
''' with the fields a browser sends (no disabled fields, only the checked radio button).
''' </summary>
Public Class SiteClient

    ''' <summary>
    ''' SITE_URL overrides the default address. It must end in "/" because page paths are appended
    ''' directly.
    ''' </summary>
    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8081/")

    ''' <summary>
    ''' The cookie container carries the session cookie across requests. Redirects are not followed,
    ''' so a 302 reaches the caller.
    ''' </summary>
    Private ReadOnly _http As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer, .AllowAutoRedirect = False})
    ''' <summary>
    ''' Set by Open. PostBack posts to the last opened URL, so Open or OpenPatient must come first.
    ''' </summary>
    Private _url As String

    Public Property Html As String

    Public Sub SignIn(Optional userName As String = "Nurse Asha", Optional userCode As String = "N042")
        ' Only the session cookie matters, so the response is disposed unread.
        _http.GetAsync(BaseUrl & "SignIn.aspx?UserName=" & Uri.EscapeDataString(userName) & "&UserCode=" & userCode).Result.Dispose()
    End Sub

    Public Function Open(query As String) As HttpResponseMessage
        _url = BaseUrl & "NS/ProcedureMarking.aspx" & query
        Return Keep(_http.GetAsync(_url).Result)
    End Function

    Public Function OpenPatient(ipNo As String) As HttpResponseMessage
        Return Open("?IpNo=" & ipNo)
    End Function

    Private Function Keep(response As HttpResponseMessage) As HttpResponseMessage
        ' Every later lookup and PostBack reads the form from this last response body.
        Html = response.Content.ReadAsStringAsync().Result
        Return response
    End Function

    ''' <summary>Posts the form back as __doPostBack(eventTarget) does, with the given fields changed.</summary>
    Public Sub PostBack(eventTarget As String, ParamArray changes As String())
        Dim fields As New Dictionary(Of String, String)
        ' Builds the form from the current page. It skips inputs with no name, disabled inputs,
        ' image, button and submit inputs, and unchecked radios. A missing type counts as text and
        ' a missing value counts as "". A later input with the same name overwrites an earlier
        ' one.
        For Each input As Match In Regex.Matches(Html, "<input\s[^>]*>")
            Dim name As String = Attribute(input.Value, "name")
            Dim type As String = If(Attribute(input.Value, "type"), "text")
            If name Is Nothing OrElse Attribute(input.Value, "disabled") IsNot Nothing OrElse type = "image" OrElse type = "button" OrElse type = "submit" Then Continue For
            If type = "radio" AndAlso Attribute(input.Value, "checked") Is Nothing Then Continue For
            fields(name) = If(Attribute(input.Value, "value"), "")
        Next
        ' Textarea text is HTML-decoded, and the single newline after the opening tag is dropped,
        ' as browsers do.
        For Each area As Match In Regex.Matches(Html, "<textarea\s([^>]*)>\r?\n?([^<]*)</textarea>")
            If Attribute(area.Value, "disabled") Is Nothing Then fields(Attribute(area.Value, "name")) = WebUtility.HtmlDecode(area.Groups(2).Value)
        Next
        ' Changes are name/value pairs applied last, so they override the page's values. They must
        ' come in pairs.
        fields("__EVENTTARGET") = eventTarget
        For i As Integer = 0 To changes.Length - 1 Step 2
            fields(changes(i)) = changes(i + 1)
        Next
        Keep(_http.PostAsync(_url, New FormUrlEncodedContent(fields)).Result)
    End Sub

    ''' <summary>Clicks a row's edit button (an ImageButton posts name.x and name.y).</summary>
    Public Sub ClickEdit(row As Integer, ParamArray changes As String())
        ' An image button is recognised by its name.x and name.y fields, not by __EVENTTARGET,
        ' which stays empty here.
        PostBack("", changes.Concat({RowField(row, "ListingEdit") & ".x", "8", RowField(row, "ListingEdit") & ".y", "8"}).ToArray())
    End Sub

    Public Sub ChooseFilter(radioButton As String)
        ' The radio's name is both the event target and the value of the GridFilter group.
        PostBack(radioButton, "GridFilter", radioButton)
    End Sub

    Public Sub Save(ParamArray changes As String())
        PostBack("btSave", changes)
    End Sub

    Public Shared Function RowField(row As Integer, id As String) As String
        ' Row 0 becomes "rptr_ProcMarking$ctl01$" plus the id, because numbering starts at 1 with
        ' two digits.
        Return "rptr_ProcMarking$ctl" & (row + 1).ToString("00") & "$" & id
    End Function

    ''' <summary>The opening tag of the element with that name.</summary>
    Public Function Element(name As String) As String
        ' Returns the first matching opening tag, or "" when none matches.
        Return Regex.Match(Html, "<(input|textarea)\s[^>]*name=""" & Regex.Escape(name) & """[^>]*>").Value
    End Function

    ''' <summary>The procedure codes of the listed rows, in order.</summary>
    Public Function ListedCodes() As String()
        ' Only tags where the name comes before the value are matched.
        Return Regex.Matches(Html, "name=""rptr_ProcMarking\$ctl\d+\$hdnProcCode""[^>]*value=""([^""]*)""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    Public Shared Function Attribute(tag As String, name As String) As String
        ' A bare attribute such as disabled gives "", while an absent one gives Nothing. For
        ' example, "disabled" in <input disabled="disabled" /> gives "disabled".
        Dim found As Match = Regex.Match(tag, "\s" & name & "(=""([^""]*)"")?[\s/>]")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(2).Value), Nothing)
    End Function

End Class
