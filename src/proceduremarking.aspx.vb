Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain

Partial Class NS_ProcedureMarking
    Inherits Page
    Implements System.Web.SessionState.IRequiresSessionState
    Private _genFun As New GenFunction
    ''' <summary>
    ''' Runs on every request: the session check comes first, and on the first load only the Present
    ''' filter is selected and loaded. SetTimePicker is registered on every request, including
    ''' postbacks, so the client time picker is set up again after each re-render.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim generalFun As New GenFunction
        generalFun.CheckSession()   'check session has expired or not
        If Not IsPostBack Then
            rdBtn_Present.Checked = True
            InitializeProcedureList("PRESENT")
        End If
        generalFun.RunScript(Me, "SetTimePicker()")
    End Sub

    ''' <summary>
    ''' Fills the repeater from the business layer for the inpatient number in the query string
    ''' "IpNo" and the given filter. Rows are copied into a local table whose columns match the ones
    ''' rebuilt in rptr_ProcMarking_ItemCommand, so a column added to one list must also be added to
    ''' the other.
    ''' </summary>
    Private Sub InitializeProcedureList(Optional ByVal _filter As String = "")

        Dim dt As New DataTable
        dt.Columns.Add("RowSlno")
        dt.Columns.Add("PNC_SLNO")
        dt.Columns.Add("PR_SLNO") 'Template Slno(PR_SLNO)
        dt.Columns.Add("PND_DATE")
        dt.Columns.Add("IP_NO")
        dt.Columns.Add("PD_CODE")
        dt.Columns.Add("FM_CODE")
        dt.Columns.Add("PTD_DATETIME")
        dt.Columns.Add("PDC_DESC")
        dt.Columns.Add("FMC_DESC")
        dt.Columns.Add("PNN_DAYS")
        dt.Columns.Add("PNC_GIVEN")
        dt.Columns.Add("GIVENTIME")
        ' DataTable column lookups by name are case-insensitive when there is no exact match, so
        ' the "GIVENTIME24" index used below resolves to this column.
        dt.Columns.Add("GivenTime24")
        dt.Columns.Add("PNC_GIVENREMARKS")
        ' Holds the per-row remark-changed flag ("N" or "Y"); it is carried through edits and read
        ' back as hdnChkChangeRemark when saving.
        dt.Columns.Add("chkRemarkChange")

        Try
            Dim proceduremarkingBLL As New ProcedureScheduleBLL
            ' If "IpNo" is absent from the request, ToString fails and control goes to the Catch
            ' block, which binds the still-empty table.
            Dim scheduledProcedures As DataTable = proceduremarkingBLL.GetProcedureScheduledList(Request("IpNo").ToString.Trim, _filter)
            Dim newRow As DataRow
            ' With no scheduled rows, the enable/disable loops are skipped and an empty table is
            ' bound, so the repeater shows no items.
            If scheduledProcedures.Rows.Count > 0 Then
                For Each scheduledRow As DataRow In scheduledProcedures.Rows
                    newRow = dt.NewRow()
                    newRow("RowSlno") = scheduledRow("RowSlno")
                    newRow("PNC_SLNO") = scheduledRow("PNC_SLNO")
                    newRow("PND_DATE") = scheduledRow("PND_DATE")
                    newRow("IP_NO") = scheduledRow("IP_NO")
                    newRow("PD_CODE") = scheduledRow("PD_CODE")
                    newRow("FM_CODE") = scheduledRow("FM_CODE")
                    newRow("PTD_DATETIME") = scheduledRow("PTD_DATETIME")
                    newRow("PDC_DESC") = scheduledRow("PDC_DESC")
                    newRow("FMC_DESC") = scheduledRow("FMC_DESC")
                    newRow("PNN_DAYS") = scheduledRow("PNN_DAYS")
                    ' Every reload resets the remark-changed flag to "N", so after a save or a
                    ' filter switch no row counts as having an edited remark.
                    newRow("chkRemarkChange") = "N"
                    newRow("PNC_GIVEN") = scheduledRow("PNC_GIVEN")
                    newRow("GIVENTIME") = scheduledRow("GIVENTIME")
                    newRow("GIVENTIME24") = scheduledRow("GIVENTIME24")
                    newRow("PNC_GIVENREMARKS") = scheduledRow("PNC_GIVENREMARKS")
                    ' A null remark stays DBNull in the bound row rather than being turned into
                    ' text.
                    If Not IsDBNull(scheduledRow("PNC_GIVENREMARKS")) Then
                        newRow("PNC_GIVENREMARKS") = scheduledRow("PNC_GIVENREMARKS")
                    Else
                        newRow("PNC_GIVENREMARKS") = DBNull.Value

                    End If
                    dt.Rows.Add(newRow)
                Next

                ' DataBind must happen before the loops below, because FindControl only finds the
                ' per-item controls once the repeater has created its items.
                rptr_ProcMarking.DataSource = dt
                rptr_ProcMarking.DataBind()
                Dim minTime As DateTime
                _genFun.ConvertToDate(dt.Rows(dt.Rows.Count - 1)("PND_DATE"), minTime, "dd/MM/yyyy hh:mm:ss tt")
                ' ALLREQUEST is a read-only view, so the edit button, remarks box and given-time
                ' box are disabled in every row. Other filters re-enable the edit button and
                ' remarks but leave the given-time box as the template renders it.
                If _filter = "ALLREQUEST" Then
                    For i As Integer = 0 To rptr_ProcMarking.Items.Count - 1 Step 1
                        Dim ListingEdit As ImageButton
                        ' DirectCast assumes each item template holds these controls; if one is
                        ' missing, Enabled is set on Nothing and the exception is handled by the
                        ' Catch block.
                        ListingEdit = DirectCast(rptr_ProcMarking.Items(i).FindControl("ListingEdit"), ImageButton)
                        ListingEdit.Enabled = False
                        Dim txtAreaRemarks As HtmlTextArea
                        txtAreaRemarks = DirectCast(rptr_ProcMarking.Items(i).FindControl("txtAreaRemarks"), HtmlTextArea)
                        txtAreaRemarks.Disabled = True

                        Dim txtGivenTime As HtmlInputText
                        txtGivenTime = DirectCast(rptr_ProcMarking.Items(i).FindControl("txtGivenTime"), HtmlInputText)
                        txtGivenTime.Disabled = True
                    Next i
                Else
                    For i As Integer = 0 To rptr_ProcMarking.Items.Count - 1 Step 1
                        Dim ListingEdit As ImageButton
                        ListingEdit = DirectCast(rptr_ProcMarking.Items(i).FindControl("ListingEdit"), ImageButton)
                        ListingEdit.Enabled = True
                        Dim txtAreaRemarks As HtmlTextArea
                        txtAreaRemarks = DirectCast(rptr_ProcMarking.Items(i).FindControl("txtAreaRemarks"), HtmlTextArea)
                        txtAreaRemarks.Disabled = False

                    Next i
                End If
            Else
                rptr_ProcMarking.DataSource = dt
                rptr_ProcMarking.DataBind()
            End If
        Catch ex As Exception

            ' After logging the method name and raw URL, the page binds whatever rows dt already
            ' holds. If the failure happened inside the copy loop, that can be a partial list.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex)
            rptr_ProcMarking.DataSource = dt
            rptr_ProcMarking.DataBind()
        Finally
            ' Runs whether or not loading failed: the save button is hidden only for the read-only
            ' ALLREQUEST view.
            If _filter = "ALLREQUEST" Then
                btSave.Visible = False
            Else
                btSave.Visible = True
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Loads the unfiltered "ALL" list, then asks the client to hide the remark rows and re-lay out
    ''' the table.
    ''' </summary>
    Protected Sub rdBtn_ListAll_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdBtn_ListAll.CheckedChanged
        InitializeProcedureList("ALL")
        _genFun.RunScript(Me, "HideAllRemarkRow();", True)

        _genFun.RunScript(Me, "SetTable();", True)
    End Sub

    ''' <summary>
    ''' Pending reloads without hiding remark rows, so any remark rows the template shows stay
    ''' visible.
    ''' </summary>
    Protected Sub rdBtn_Pending_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdBtn_Pending.CheckedChanged
        InitializeProcedureList("PENDING")
        _genFun.RunScript(Me, "SetTable();", True)
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, HideAllRemarkRow is registered here without the third RunScript
    ''' argument.
    ''' </summary>
    Protected Sub rdBtn_Present_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdBtn_Present.CheckedChanged
        InitializeProcedureList("PRESENT")
        _genFun.RunScript(Me, "HideAllRemarkRow()")

        _genFun.RunScript(Me, "SetTable();", True)
    End Sub

    ''' <summary>
    ''' Loads the read-only list; the Finally block in InitializeProcedureList hides the save button
    ''' for this filter.
    ''' </summary>
    Protected Sub rdBtn_AllRequest_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdBtn_AllRequest.CheckedChanged
        InitializeProcedureList("ALLREQUEST")
        _genFun.RunScript(Me, "footerset();", True)

        _genFun.RunScript(Me, "SetTable();", True)
    End Sub

    ''' <summary>
    ''' Saves the rows, then reloads the list with the filter of whichever radio button is checked,
    ''' so the repeater shows the stored state. If MarkToSave returns False, the page keeps its
    ''' current items and hdnPageSaveState is left unchanged.
    ''' </summary>
    Protected Sub SaveButton_Click(sender As Object, e As System.EventArgs) Handles btSave.Click
        If rptr_ProcMarking.Items.Count = 0 Then
            _genFun.RunScript(Me, "ShowError('Error','Cannot save request. There are no item to mark')", False)
            Exit Sub
        End If

        'save marking
        If Not MarkToSave() Then Exit Sub

        ' Cleared only after a successful save.
        hdnPageSaveState.Value = ""

        If rdBtn_ListAll.Checked Then
            InitializeProcedureList("ALL")
        ElseIf rdBtn_Pending.Checked Then
            InitializeProcedureList("PENDING")
        ElseIf rdBtn_Present.Checked Then
            InitializeProcedureList("PRESENT")
        ElseIf rdBtn_AllRequest.Checked Then
            InitializeProcedureList("ALLREQUEST")
        End If

    End Sub

    ''' <summary>
    ''' Save Procedures
    ''' </summary>
    Private Function MarkToSave() As Boolean
        ' Builds one ProcedureMarkingDto per repeater item from its hidden fields, remarks box and
        ' alternate time, then sends them in a single MarkProcedureToPatient call. The function
        ' returns True only when that call reports success.
        Dim marking As New ProcedureScheduleBLL
        Dim generalFun As New GenFunction
        Dim procedureMarking As New ProcedureMarkingDto
        Dim markingList As New List(Of ProcedureMarkingDto)
        Try
            Dim rptr As Repeater = rptr_ProcMarking
            For i As Integer = 0 To rptr_ProcMarking.Items.Count - 1
                procedureMarking = New ProcedureMarkingDto
                ' The given flag comes from the client-maintained hidden field; the marking user
                ' and user code come from the session.
                procedureMarking.Marked = DirectCast(rptr.Items(i).FindControl("hdnGiven"), HtmlInputHidden).Value
                procedureMarking.MarkedUser = Session("UserName")
                procedureMarking.UserCode = Session("UserCode")

                procedureMarking.PrcdMrkSlno = DirectCast(rptr.Items(i).FindControl("hdnPdcSlno"), HtmlInputHidden).Value
                procedureMarking.ipNo = DirectCast(rptr.Items(i).FindControl("hdnIpNo"), HtmlInputHidden).Value
                ' The return value of ConvertToDate is not checked here, so a row whose procedure
                ' date fails to parse keeps whatever dateTime the DTO ends up with.
                generalFun.ConvertToDate(DirectCast(rptr.Items(i).FindControl("hdnProcdate"), HtmlInputHidden).Value, procedureMarking.dateTime, "dd/MM/yyyy hh:mm:ss tt")
                procedureMarking.itemCode = DirectCast(rptr.Items(i).FindControl("hdnProcCode"), HtmlInputHidden).Value
                Dim chkRemarkChange As String
                chkRemarkChange = DirectCast(rptr.Items(i).FindControl("hdnChkChangeRemark"), HtmlInputHidden).Value
                ' Only the exact value "Y" marks the remark as changed; any other value leaves
                ' RemarkChanged at the DTO's default.
                If chkRemarkChange = "Y" Then
                    procedureMarking.RemarkChanged = True
                End If


                procedureMarking.PtcGivenRemarks = DirectCast(rptr.Items(i).FindControl("txtAreaRemarks"), HtmlTextArea).Value
                Dim altTime As String

                Dim ifDateValid As Boolean

                altTime = DirectCast(rptr.Items(i).FindControl("hdnAltTime"), HtmlInputHidden).Value
                ' A non-empty alternate time must parse in the dd/MM/yyyy hh:mm:ss tt format. One
                ' bad value stops the whole save with a warning, and rows collected so far are not
                ' sent.
                If Not String.IsNullOrEmpty(altTime) Then

                    If altTime.Length > 0 Then
                        ifDateValid = generalFun.ConvertToDate(altTime, procedureMarking.GivenTime, "dd/MM/yyyy hh:mm:ss tt")

                        If ifDateValid = False Then
                            generalFun.RunScript(Me, "ShowError('Warning','Invalid Given Time')", False)
                            Return False

                        End If
                    End If

                End If
                ' A row is sent only if it has remark text or an alternate time. A row that was
                ' only toggled given, with neither, is left out. In VB, a Nothing remark compares
                ' equal to "", so it does not qualify on its own.
                If procedureMarking.PtcGivenRemarks <> "" Or Not String.IsNullOrEmpty(altTime) Then
                    markingList.Add(procedureMarking)
                End If
            Next

            ' An empty list shows "No data to Save" and returns False, so SaveButton_Click does
            ' not reload the list.
            If markingList.Count > 0 Then
                If marking.MarkProcedureToPatient(markingList) Then
                    generalFun.RunScript(Me, "ShowError('Info','Data Saved Successfully')", False) ' Data Saved Successfully
                    btSave.Enabled = True
                    Return True
                Else
                    generalFun.RunScript(Me, "ShowError('Error','Error While Save')", False) '' Error While Save
                    Return False
                End If
            Else
                generalFun.RunScript(Me, "ShowError('Error','No data to Save')", False)
                Return False
            End If

        Catch ex As Exception
            ' Any exception while reading controls or saving is logged, shown to the user as a
            ' generic save error, and reported as False.
            generalFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex)
            generalFun.RunScript(Me, "ShowError('Error','Error While Save')", False) '' Error While Save
            Return False
        End Try
    End Function

    ''' <summary>
    ''' For "EditRow", rebuilds the table from the posted hidden fields of every item rather than
    ''' from the database, changes the given state of only the clicked row, and rebinds. focusId
    ''' records the clicked button so the Finally block can return focus to it.
    ''' </summary>
    Protected Sub rptr_ProcMarking_ItemCommand(source As Object, e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptr_ProcMarking.ItemCommand
        Dim focusId As String = ""
        Try
            Dim dt As New DataTable
            Dim generalFun As New GenFunction
            dt.Columns.Add("RowSlno")
            dt.Columns.Add("PNC_SLNO")
            dt.Columns.Add("PR_SLNO")
            dt.Columns.Add("PND_DATE")
            dt.Columns.Add("IP_NO")
            dt.Columns.Add("PD_CODE")
            dt.Columns.Add("FM_CODE")
            dt.Columns.Add("PTD_DATETIME")
            dt.Columns.Add("PDC_DESC")
            dt.Columns.Add("FMC_DESC")
            dt.Columns.Add("PNN_DAYS")
            dt.Columns.Add("PNC_GIVEN")
            dt.Columns.Add("GIVENTIME")
            dt.Columns.Add("GivenTime24")
            dt.Columns.Add("PNC_GIVENREMARKS")
            dt.Columns.Add("chkRemarkChange")

            Dim newRow As DataRow
            ' Only "EditRow" is handled; other command names change nothing, but the Finally block
            ' still runs.
            Select Case e.CommandName
                Case "EditRow"
                    focusId = (CType(e.CommandSource, ImageButton)).ClientID

                    For i As Integer = 0 To rptr_ProcMarking.Items.Count - 1 Step 1
                        newRow = dt.NewRow()
                        newRow("RowSlno") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnSlno"), HtmlInputHidden)).Value
                        newRow("PNC_SLNO") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnPdcSlno"), HtmlInputHidden)).Value
                        newRow("PND_DATE") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnProcdate"), HtmlInputHidden)).Value
                        newRow("IP_NO") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnIpNo"), HtmlInputHidden)).Value
                        newRow("PD_CODE") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnProcCode"), HtmlInputHidden)).Value
                        newRow("PTD_DATETIME") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnProcTime"), HtmlInputHidden)).Value
                        newRow("PDC_DESC") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnProcDesc"), HtmlInputHidden)).Value
                        newRow("FMC_DESC") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnFreqDesc"), HtmlInputHidden)).Value

                        newRow("PNN_DAYS") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnDay"), HtmlInputHidden)).Value
                        ' Carrying the flag and the current remark text through the rebind keeps
                        ' unsaved remark edits on screen.
                        newRow("chkRemarkChange") = CType(rptr_ProcMarking.Items(i).FindControl("hdnChkChangeRemark"), HtmlInputHidden).Value
                        ' Whitespace-only remarks are stored as DBNull, so they do not count as
                        ' remark text.
                        If Not String.IsNullOrEmpty((CType(rptr_ProcMarking.Items(i).FindControl("txtAreaRemarks"), HtmlTextArea)).Value.Trim) Then
                            newRow("PNC_GIVENREMARKS") = (CType(rptr_ProcMarking.Items(i).FindControl("txtAreaRemarks"), HtmlTextArea)).Value
                        Else
                            newRow("PNC_GIVENREMARKS") = DBNull.Value
                        End If


                        ' The clicked row is the one whose hdnSlno matches the command argument;
                        ' all other rows copy their given values unchanged in the Else branch.
                        If e.CommandArgument = (CType(rptr_ProcMarking.Items(i).FindControl("hdnSlno"), HtmlInputHidden)).Value Then
                            ' Clicking a row already marked "Y" unmarks it once its scheduled time
                            ' has passed. For example, scheduled 10:00:00 AM and now 11:30:00 AM
                            ' clears both times and sets "N". While the scheduled time is still
                            ' ahead, the row keeps its values.
                            If (CType(rptr_ProcMarking.Items(i).FindControl("hdnGiven"), HtmlInputHidden)).Value = "Y" Then
                                Dim scheduledTimeText As String = (CType(rptr_ProcMarking.Items(i).FindControl("hdnProcTime"), HtmlInputHidden)).Value

                                ' Formatting and re-parsing the current time drops fractions of a
                                ' second, so it compares with the parsed scheduled time at
                                ' whole-second resolution.
                                Dim currentTime As DateTime = DateTime.ParseExact(DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture), "dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)

                                ' hdnProcTime must match the format exactly with invariant AM/PM.
                                ' Otherwise ParseExact throws, the Catch block shows the message,
                                ' and the repeater is not rebound.
                                Dim scheduledTime As DateTime = DateTime.ParseExact(scheduledTimeText, "dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)

                                If (scheduledTime < currentTime) Then
                                    'currentTime > scheduledTime
                                    newRow("GivenTime") = ""
                                    newRow("GivenTime24") = ""
                                    newRow("PNC_GIVEN") = "N"
                                Else
                                    newRow("GivenTime") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnGivenTime"), HtmlInputHidden)).Value
                                    newRow("GivenTime24") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnGivenTime24"), HtmlInputHidden)).Value
                                    newRow("PNC_GIVEN") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnGiven"), HtmlInputHidden)).Value
                                End If
                            Else


                                Dim scheduledTimeText As String = (CType(rptr_ProcMarking.Items(i).FindControl("hdnProcTime"), HtmlInputHidden)).Value
                                Dim scheduledTime As DateTime = DateTime.ParseExact(scheduledTimeText, "dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)
                                Dim currentDate As DateTime = DateTime.ParseExact(DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture), "dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)


                                ' An unmarked row cannot be marked while its scheduled time is now
                                ' or later; its existing values are kept.
                                If (scheduledTime >= currentDate) Then
                                    generalFun.RunScript(Me, "ShowError('Error','Permission Denied, Marking Done Before Scheduled Time');", False)
                                    newRow("GivenTime") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnGivenTime"), HtmlInputHidden)).Value
                                    newRow("GivenTime24") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnGivenTime24"), HtmlInputHidden)).Value
                                    newRow("PNC_GIVEN") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnGiven"), HtmlInputHidden)).Value

                                Else

                                    ' When the given-time box has text, the time actually used is
                                    ' the hidden hdnAltTime. If that field is empty or malformed,
                                    ' ParseExact throws and the Catch block handles it.
                                    If Not String.IsNullOrEmpty((CType(rptr_ProcMarking.Items(i).FindControl("txtGivenTime"), HtmlInputText)).Value) Then
                                        Dim altTime As String
                                        altTime = (CType(rptr_ProcMarking.Items(i).FindControl("hdnAltTime"), HtmlInputHidden)).Value
                                        Dim altGivenTime As DateTime = DateTime.ParseExact(altTime, "dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)


                                        ' The alternate time must be strictly after the scheduled
                                        ' time. For example, scheduled 09:00:00 AM with 08:45:00
                                        ' AM entered is rejected, cleared to "N", and focus goes
                                        ' to the time box.
                                        If scheduledTime < altGivenTime Then
                                            ' GivenTime24 gets the 24-hour form, while GivenTime
                                            ' keeps the posted 12-hour string.
                                            newRow("GivenTime24") = altGivenTime.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
                                            newRow("GivenTime") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnAltTime"), HtmlInputHidden)).Value
                                            newRow("PNC_GIVEN") = "Y"
                                        Else
                                            generalFun.RunScript(Me, "ShowError('Warning','Invalid Given Time');", False)
                                            newRow("GivenTime") = ""
                                            newRow("GivenTime24") = ""
                                            CType(rptr_ProcMarking.Items(i).FindControl("txtGivenTime"), HtmlInputText).Focus()
                                            newRow("PNC_GIVEN") = "N"
                                        End If

                                    Else
                                        ' With no alternate time, the scheduled time becomes the
                                        ' given time. For example, 02:30:00 PM is stored as
                                        ' 02:30:00 PM in GivenTime and 14:30:00 in GivenTime24.
                                        newRow("GivenTime") = scheduledTime.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)
                                        newRow("GivenTime24") = scheduledTime.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
                                        newRow("PNC_GIVEN") = "Y"
                                    End If
                                End If

                            End If
                        Else
                            newRow("GivenTime") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnGivenTime"), HtmlInputHidden)).Value
                            newRow("GivenTime24") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnGivenTime24"), HtmlInputHidden)).Value
                            newRow("PNC_GIVEN") = (CType(rptr_ProcMarking.Items(i).FindControl("hdnGiven"), HtmlInputHidden)).Value
                        End If
                        dt.Rows.Add(newRow)

                    Next

                    rptr_ProcMarking.DataSource = dt
                    rptr_ProcMarking.DataBind()

            End Select
        Catch ex As Exception
            Dim gen As New GenFunction
            gen.RunScript(Me, "ShowError('Error','" & ex.Message & "');", False)

        Finally
            ' Remark rows are hidden after every command, whether it succeeded or failed.
            _genFun.RunScript(Me, "HideAllRemarkRow()")

            If Not String.IsNullOrEmpty(focusId.Trim) Then
                ' Focus is restored on the client through a jQuery ID selector built from the
                ' clicked button's ClientID, because the rebind re-renders the row.
                _genFun.RunScript(Me, "$('#" & focusId & "').focus();", False)
            End If

        End Try

    End Sub

End Class
