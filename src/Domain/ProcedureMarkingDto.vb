Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' One scheduled procedure time as the nurse marks it.
    ''' </summary>
    Public Class ProcedureMarkingDto
        ''' <summary>
        ''' Marked is the value written to PNC_GIVEN, "Y" or "N" in the tests. PrcdMrkSlno, ipNo,
        ''' itemCode and dateTime together pick the row that MarkSql updates.
        ''' </summary>
        Public Property Marked As String
        Public Property MarkedUser As String
        Public Property UserCode As String
        Public Property PrcdMrkSlno As Integer
        Public Property ipNo As String
        Public Property dateTime As Date
        Public Property itemCode As String
        Public Property RemarkChanged As Boolean
        Public Property PtcGivenRemarks As String
        ''' <summary>
        ''' A GivenTime left at DateTime.MinValue is stored as NULL. This is how un-marking a
        ''' procedure clears its given time.
        ''' </summary>
        Public Property GivenTime As Date
    End Class

End Namespace
