Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>
''' The page as a nurse uses it, over HTTP against the running site.
''' </summary>
Public Class ProcedureMarkingPageTests

    ''' <summary>
    ''' Each instance has its own client. The constructor signs in before any page is opened, so the
    ''' session cookie exists for every request.
    ''' </summary>
    Private ReadOnly _site As New SiteClient

    Public Sub New()
        _site.SignIn()
    End Sub

    ''' <summary>
    ''' Reads the value attribute of a repeater row's input, found by its posted name.
    ''' </summary>
    Private Function RowValue(row As Integer, id As String) As String
        Return SiteClient.Attribute(_site.Element(SiteClient.RowField(row, id)), "value")
    End Function

    ''' <summary>
    ''' Returns the whole opening tag of the row's image button, so its disabled and title
    ''' attributes can be checked.
    ''' </summary>
    Private Function EditButton(row As Integer) As String
        Return Regex.Match(_site.Html, "<input type=""image"" name=""" & Regex.Escape(SiteClient.RowField(row, "ListingEdit")) & """[^>]*>").Value
    End Function

    <Fact>
    Public Sub Open_ShowsTodaysProceduresWithPresentChecked()
        ' YESTERDAY is left out because the page opens with the Present filter, which lists only
        ' today's schedule.
        Dim ipNo As String = NewPatient()
        AddSchedule(ipNo, "YESTERDAY", DueToday().AddDays(-1))
        AddSchedule(ipNo, "DUE", DueToday())

        Assert.Equal(HttpStatusCode.OK, _site.OpenPatient(ipNo).StatusCode)

        Assert.Matches("id=""rdBtn_Present""[^>]*checked=""checked""", _site.Html)
        Assert.Equal({"DUE"}, _site.ListedCodes())
    End Sub

    <Fact>
    Public Sub Open_RendersTheMarkupAndScriptInPlace()
        _site.OpenPatient(NewPatient())

        ' The script block must sit between </head> and <body>, with its functions in this order.
        Assert.Matches("(?s)</head>\s*<script.*function ShowError\(title, message\).*function SetTimePicker\(\).*function HideAllRemarkRow\(\).*" &
                       "function SetTable\(\).*function footerset\(\).*</script>\s*<body>\s*<form ", _site.Html)
        Assert.Matches("(?s)<thead>\s*<tr[^>]*>\s*<th[^>]*>#</th>\s*<th[^>]*>Time\s*</th>\s*<th[^>]*>Procedure\s*</th>\s*<th[^>]*>Frequency</th>\s*" &
                       "<th[^>]*>Days</th>\s*<th[^>]*>Given Time</th>\s*<th[^>]*></th>\s*<th[^>]*></th>\s*</tr>\s*</thead>\s*<tbody>", _site.Html)
    End Sub

    <Fact>
    Public Sub Open_WithoutSignIn_SendsToTheSignInPage()
        ' This client never signed in, so it has no session. Because redirects are not followed,
        ' the 302 and its Location header are seen directly.
        Dim response = New SiteClient().OpenPatient("IP1")

        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/SignIn.aspx?ReturnUrl=/NS/ProcedureMarking.aspx?IpNo=IP1", Uri.UnescapeDataString(response.Headers.Location.OriginalString))
    End Sub

    <Fact>
    Public Sub Filters_ListTheirRows_AllRequestReadOnly()
        ' YESTERDAY is not given, GIVEN is given today, and LATER is not yet due. ALL hides GIVEN;
        ' PENDING also hides LATER. ALLREQUEST shows all three rows but read-only: there is no
        ' save button, and every edit button and given-time field is disabled.
        Dim ipNo As String = NewPatient()
        AddSchedule(ipNo, "YESTERDAY", DueToday().AddDays(-1))
        AddSchedule(ipNo, "GIVEN", DueToday(), DueToday())
        AddSchedule(ipNo, "LATER", LaterToday())
        _site.OpenPatient(ipNo)

        _site.ChooseFilter("rdBtn_ListAll")
        Assert.Equal({"YESTERDAY", "LATER"}, _site.ListedCodes())
        _site.ChooseFilter("rdBtn_Pending")
        Assert.Equal({"YESTERDAY"}, _site.ListedCodes())
        Assert.Contains("id=""btSave""", _site.Html)
        _site.ChooseFilter("rdBtn_AllRequest")
        Assert.Equal({"YESTERDAY", "GIVEN", "LATER"}, _site.ListedCodes())
        Assert.DoesNotContain("id=""btSave""", _site.Html)
        For row As Integer = 0 To 2
            Assert.Contains("disabled=""disabled""", EditButton(row))
            Assert.NotNull(SiteClient.Attribute(_site.Element(SiteClient.RowField(row, "txtGivenTime")), "disabled"))
        Next
    End Sub

    <Fact>
    Public Sub EditThenSave_MarksDueProcedureAsGivenAtItsScheduledTime()
        Dim ipNo As String = NewPatient()
        Dim scheduled As DateTime = DueToday()
        Dim slno As Integer = AddSchedule(ipNo, "DUE", scheduled)
        _site.OpenPatient(ipNo)

        ' Clicking edit on a due row sets the row's hidden given flag to Y. Saving then stores the
        ' signed-in user and code, with the given time equal to the scheduled time when the page's
        ' own given-time value is posted unchanged.
        _site.ClickEdit(0)
        Assert.Equal("Y", RowValue(0, "hdnGiven"))
        _site.Save()

        Assert.Contains("ShowError('Info','Data Saved Successfully')", _site.Html)
        Dim row As DataRow = ReadSchedule(slno)
        Assert.Equal({"Y", "Nurse Asha", "N042"}, {row("PNC_GIVEN"), row("PNC_GIVENUSER"), row("PNC_GIVENUSERCODE")})
        Assert.Equal(scheduled, row("PTD_GIVENTIME"))
        ' Once saved, the row's edit button carries the title Marked.
        Assert.Contains("title=""Marked""", EditButton(0))
    End Sub

    <Fact>
    Public Sub GivenTime_AfterScheduleIsSaved_BeforeIsInvalid_FutureScheduleIsDenied()
        Dim ipNo As String = NewPatient()
        Dim scheduled As DateTime = DueToday()
        Dim slno As Integer = AddSchedule(ipNo, "DUE", scheduled)
        AddSchedule(ipNo, "LATER", LaterToday())
        _site.OpenPatient(ipNo)

        ' The same text goes into both the visible and the hidden time field. One minute before
        ' the schedule is rejected with a warning, and the row stays N.
        Dim before As String = PageText(scheduled.AddMinutes(-1))
        _site.ClickEdit(0, SiteClient.RowField(0, "txtGivenTime"), before, SiteClient.RowField(0, "hdnAltTime"), before)
        Assert.Contains("ShowError('Warning','Invalid Given Time');", _site.Html)
        Assert.Equal("N", RowValue(0, "hdnGiven"))

        ' LATER's scheduled time has not come yet, so marking it is refused outright.
        _site.ClickEdit(1)
        Assert.Contains("ShowError('Error','Permission Denied, Marking Done Before Scheduled Time');", _site.Html)
        Assert.Equal("N", RowValue(1, "hdnGiven"))

        ' Three minutes after the schedule is accepted, and that exact time is stored.
        Dim after As String = PageText(scheduled.AddMinutes(3))
        _site.ClickEdit(0, SiteClient.RowField(0, "txtGivenTime"), after, SiteClient.RowField(0, "hdnAltTime"), after)
        _site.Save()
        Assert.Equal(scheduled.AddMinutes(3), ReadSchedule(slno)("PTD_GIVENTIME"))
    End Sub

    <Fact>
    Public Sub EditMarkedThenSaveWithRemark_StoresNotGiven()
        ' Clicking edit on a row already marked Y flips it back. Saving with the changed-remark
        ' flag stores N, keeps the remark and clears the given time.
        Dim ipNo As String = NewPatient()
        Dim slno As Integer = AddSchedule(ipNo, "GIVEN", DueToday(), DueToday())
        _site.OpenPatient(ipNo)

        _site.ClickEdit(0)
        _site.Save(SiteClient.RowField(0, "txtAreaRemarks"), "Given by mistake", SiteClient.RowField(0, "hdnChkChangeRemark"), "Y")

        Dim row As DataRow = ReadSchedule(slno)
        Assert.Equal({"N", "Given by mistake"}, {row("PNC_GIVEN"), row("PNC_GIVENREMARKS")})
        Assert.True(IsDBNull(row("PTD_GIVENTIME")))
    End Sub

    <Fact>
    Public Sub TypedRemark_IsSavedAndShownAgain()
        Dim ipNo As String = NewPatient()
        Dim slno As Integer = AddSchedule(ipNo, "DUE", DueToday())
        _site.OpenPatient(ipNo)

        ' The remark is saved without clicking edit. Reopening the page shows it in the textarea
        ' and adds the remark icon.
        _site.Save(SiteClient.RowField(0, "txtAreaRemarks"), "Refused twice", SiteClient.RowField(0, "hdnChkChangeRemark"), "Y")
        _site.OpenPatient(ipNo)

        Assert.Equal("Refused twice", ReadSchedule(slno)("PNC_GIVENREMARKS"))
        Assert.Matches(">\s*Refused twice</textarea>", _site.Html)
        Assert.Contains("src='../Img/patientmessage.png'", _site.Html)
    End Sub

    <Fact>
    Public Sub Save_WithNothingToSave_AndOnAnEmptyList_SaysSo()
        ' A list with nothing edited gives "No data to Save". A patient with no rows gives the
        ' separate "no item to mark" message.
        Dim ipNo As String = NewPatient()
        AddSchedule(ipNo, "DUE", DueToday())
        _site.OpenPatient(ipNo)
        _site.Save()
        Assert.Contains("ShowError('Error','No data to Save')", _site.Html)

        _site.OpenPatient(NewPatient())
        _site.Save()
        Assert.Contains("ShowError('Error','Cannot save request. There are no item to mark')", _site.Html)
    End Sub

    <Fact>
    Public Sub Open_WithoutIpNo_ListsNothingAndLogsTheFailure()
        ' The log is in src/App_Data, two folders above the test output. Only the text appended
        ' after the recorded length is searched, so earlier entries cannot satisfy the check.
        Dim logFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "src", "App_Data", "ErrorLog.txt")
        Dim logged As Long = If(File.Exists(logFile), New FileInfo(logFile).Length, 0)

        ' The page is opened with no query string at all, so no IpNo is given.
        _site.Open("")

        Assert.Empty(_site.ListedCodes())
        Assert.Contains("Method : InitializeProcedureList", File.ReadAllText(logFile).Substring(CInt(logged)))
    End Sub

End Class
