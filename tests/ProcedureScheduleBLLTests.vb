Imports Cylaza.Sysatro.CAS.Domain

Public Class ProcedureScheduleBLLTests

    <Theory>
    <InlineData("PRESENT", "GIVEN,DUE,LATER")>
    <InlineData("PENDING", "YESTERDAY,DUE")>
    <InlineData("ALL", "YESTERDAY,DUE,LATER,TOMORROW")>
    <InlineData("ALLREQUEST", "YESTERDAY,GIVEN,DUE,LATER,TOMORROW")>
    Public Sub GetProcedureScheduledList_ListsTheFilterRowsByScheduledTime(filter As String, expected As String)
        Dim ipNo As String = NewPatient()
        ' GIVEN is at today's midnight and already given, YESTERDAY is at yesterday's due time,
        ' DUE is ten minutes ago, LATER is ten minutes ahead, and TOMORROW is at tomorrow's
        ' midnight. PRESENT drops YESTERDAY and TOMORROW, since tomorrow is the exclusive bound.
        ' PENDING also drops GIVEN, LATER and TOMORROW. ALL drops only GIVEN. Equal times fall
        ' back to PNC_SLNO order.
        Dim times As New Dictionary(Of String, DateTime) From {
            {"GIVEN", DateTime.Today}, {"YESTERDAY", DueToday().AddDays(-1)}, {"DUE", DueToday()}, {"LATER", LaterToday()}, {"TOMORROW", DateTime.Today.AddDays(1)}}
        For Each time In times
            AddSchedule(ipNo, time.Key, time.Value, If(time.Key = "GIVEN", time.Value, CType(Nothing, DateTime?)))
        Next

        Dim list As DataTable = New ProcedureScheduleBLL().GetProcedureScheduledList(ipNo, filter)

        Assert.Equal(expected.Split(","c), list.Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("PD_CODE"))))
        For i As Integer = 0 To list.Rows.Count - 1
            ' RowSlno counts 1 to n in list order. PTD_DATETIME text equals PageText of the
            ' inserted time.
            Assert.Equal(i + 1, CInt(list.Rows(i)("RowSlno")))
            Assert.Equal(PageText(times(CStr(list.Rows(i)("PD_CODE")))), list.Rows(i)("PTD_DATETIME"))
        Next
    End Sub

    ''' <summary>
    ''' Builds an item that marks the row as given at its scheduled time by the default user.
    ''' dateTime is the date part because AddSchedule stores PND_DATE as scheduled.Date.
    ''' </summary>
    Private Shared Function Marking(slno As Integer, ipNo As String, code As String, scheduled As DateTime) As ProcedureMarkingDto
        Return New ProcedureMarkingDto With {.PrcdMrkSlno = slno, .ipNo = ipNo, .itemCode = code, .dateTime = scheduled.Date,
                                             .Marked = "Y", .GivenTime = scheduled, .MarkedUser = "Nurse Asha", .UserCode = "N042"}
    End Function

    <Fact>
    Public Sub MarkProcedureToPatient_ItemMatchingNoRow_ChangesNothingAndGivesFalse()
        Dim ipNo As String = NewPatient()
        Dim first As Integer = AddSchedule(ipNo, "P1", DueToday())
        Dim second As Integer = AddSchedule(ipNo, "P2", DueToday())

        ' The second item's code matches no row, so the call returns False. The first item's
        ' update is rolled back with it.
        Dim saved As Boolean = New ProcedureScheduleBLL().MarkProcedureToPatient(New List(Of ProcedureMarkingDto) From {
            Marking(first, ipNo, "P1", DueToday()), Marking(second, ipNo, "OTHER", DueToday())})

        Assert.False(saved)
        Assert.Equal("N", ReadSchedule(first)("PNC_GIVEN"))
    End Sub

    <Fact>
    Public Sub MarkProcedureToPatient_StoresMarkingAndTouchesRemarksOnlyWhenChanged()
        Dim ipNo As String = NewPatient()
        Dim scheduled As DateTime = DueToday()
        ' The first call has RemarkChanged false, so the typed remark is ignored and "Slept
        ' through" stays. The second call un-marks the row with MinValue and an empty changed
        ' remark, which sets both the given time and the remark to NULL.
        Dim slno As Integer = AddSchedule(ipNo, "P1", scheduled, remarks:="Slept through")
        Dim bll As New ProcedureScheduleBLL
        Dim item As ProcedureMarkingDto = Marking(slno, ipNo, "P1", scheduled)
        item.PtcGivenRemarks = "Typed but not changed"

        Assert.True(bll.MarkProcedureToPatient(New List(Of ProcedureMarkingDto) From {item}))
        Dim row As DataRow = ReadSchedule(slno)
        Assert.Equal({"Y", "Nurse Asha", "N042", "Slept through"}, {row("PNC_GIVEN"), row("PNC_GIVENUSER"), row("PNC_GIVENUSERCODE"), row("PNC_GIVENREMARKS")})
        Assert.Equal(scheduled, row("PTD_GIVENTIME"))

        item = Marking(slno, ipNo, "P1", scheduled)
        item.Marked = "N"
        item.GivenTime = DateTime.MinValue
        item.RemarkChanged = True
        item.PtcGivenRemarks = ""
        Assert.True(bll.MarkProcedureToPatient(New List(Of ProcedureMarkingDto) From {item}))
        row = ReadSchedule(slno)
        Assert.Equal("N", row("PNC_GIVEN"))
        Assert.True(IsDBNull(row("PTD_GIVENTIME")) AndAlso IsDBNull(row("PNC_GIVENREMARKS")))
    End Sub

End Class
