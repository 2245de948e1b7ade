Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Reads and marks the procedures scheduled for an inpatient.
    ''' </summary>
    Public Class ProcedureScheduleBLL

        Private Const ListSql As String =
            "SELECT ROW_NUMBER() OVER (ORDER BY PTD_DATETIME, PNC_SLNO) AS ""RowSlno"", PNC_SLNO AS ""PNC_SLNO"", " &
            "to_char(PND_DATE, 'DD/MM/YYYY HH12:MI:SS AM') AS ""PND_DATE"", IP_NO AS ""IP_NO"", PD_CODE AS ""PD_CODE"", FM_CODE AS ""FM_CODE"", " &
            "to_char(PTD_DATETIME, 'DD/MM/YYYY HH12:MI:SS AM') AS ""PTD_DATETIME"", PDC_DESC AS ""PDC_DESC"", FMC_DESC AS ""FMC_DESC"", " &
            "PNN_DAYS AS ""PNN_DAYS"", PNC_GIVEN AS ""PNC_GIVEN"", to_char(PTD_GIVENTIME, 'DD/MM/YYYY HH12:MI:SS AM') AS ""GIVENTIME"", " &
            "to_char(PTD_GIVENTIME, 'DD/MM/YYYY HH24:MI:SS') AS ""GIVENTIME24"", PNC_GIVENREMARKS AS ""PNC_GIVENREMARKS"" " &
            "FROM PROCEDURE_SCHEDULE WHERE IP_NO = @ipNo AND (" &
            "(@filter = 'PRESENT' AND PTD_DATETIME >= @today AND PTD_DATETIME < @tomorrow) OR " &
            "(@filter = 'PENDING' AND PNC_GIVEN = 'N' AND PTD_DATETIME <= @now) OR " &
            "(@filter = 'ALL' AND PNC_GIVEN = 'N') OR @filter = 'ALLREQUEST') " &
            "ORDER BY PTD_DATETIME, PNC_SLNO"

        Private Const MarkSql As String =
            "UPDATE PROCEDURE_SCHEDULE SET PNC_GIVEN = @marked, PTD_GIVENTIME = @givenTime, PNC_GIVENUSER = @user, PNC_GIVENUSERCODE = @userCode, " &
            "PNC_GIVENREMARKS = CASE WHEN @remarkChanged THEN NULLIF(@remarks, '') ELSE PNC_GIVENREMARKS END " &
            "WHERE PNC_SLNO = @slno AND IP_NO = @ipNo AND PD_CODE = @itemCode AND PND_DATE = @dateTime"

        ''' <summary>
        ''' Each call opens a new connection from the "ProcedureMarking" connection string. The
        ''' caller must dispose it, and both callers do so with Using.
        ''' </summary>
        Private Shared Function OpenConnection() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("ProcedureMarking").ConnectionString)
            connection.Open()
            Return connection
        End Function

        ''' <summary>
        ''' The inpatient's scheduled procedure times for the filter (PRESENT, PENDING, ALL or ALLREQUEST), by scheduled time.
        ''' </summary>
        Public Function GetProcedureScheduledList(ByVal ipNo As String, ByVal filter As String) As DataTable
            ' Now is read once, so @now, @today and @tomorrow all come from the same instant. For
            ' example, 16/12 14:05 gives today = 16/12 00:00 and tomorrow = 17/12 00:00.
            Dim now As DateTime = DateTime.Now
            Dim list As New DataTable
            Using connection As NpgsqlConnection = OpenConnection(), command As New NpgsqlCommand(ListSql, connection)
                command.Parameters.AddWithValue("ipNo", ipNo)
                ' The filter is passed through unchanged. A value other than the four names yields
                ' a table with no rows rather than an error.
                command.Parameters.AddWithValue("filter", filter)
                command.Parameters.AddWithValue("now", now)
                command.Parameters.AddWithValue("today", now.Date)
                command.Parameters.AddWithValue("tomorrow", now.Date.AddDays(1))
                ' Load fills the table with the reader's columns. The rows arrive already in
                ' PTD_DATETIME, PNC_SLNO order.
                Using reader As NpgsqlDataReader = command.ExecuteReader()
                    list.Load(reader)
                End Using
            End Using
            Return list
        End Function

        ''' <summary>
        ''' Stores the marking of each item in one transaction; False, with nothing changed, when an item matches no row.
        ''' </summary>
        Public Function MarkProcedureToPatient(ByVal list As List(Of ProcedureMarkingDto)) As Boolean
            ' Every update runs on this one connection inside one transaction. Either all items
            ' are stored or none of them are.
            Using connection As NpgsqlConnection = OpenConnection(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                For Each item As ProcedureMarkingDto In list
                    Using command As New NpgsqlCommand(MarkSql, connection, transaction)
                        command.Parameters.AddWithValue("marked", item.Marked)
                        ' MinValue means "no given time" and becomes a database NULL.
                        command.Parameters.AddWithValue("givenTime", If(item.GivenTime = DateTime.MinValue, CObj(DBNull.Value), item.GivenTime))
                        command.Parameters.AddWithValue("user", If(item.MarkedUser, CObj(DBNull.Value)))
                        command.Parameters.AddWithValue("userCode", If(item.UserCode, CObj(DBNull.Value)))
                        command.Parameters.AddWithValue("remarkChanged", item.RemarkChanged)
                        ' A null remark is sent as "", which NULLIF then turns into NULL, but only
                        ' when RemarkChanged is true.
                        command.Parameters.AddWithValue("remarks", If(item.PtcGivenRemarks, ""))
                        command.Parameters.AddWithValue("slno", item.PrcdMrkSlno)
                        command.Parameters.AddWithValue("ipNo", item.ipNo)
                        command.Parameters.AddWithValue("itemCode", item.itemCode)
                        command.Parameters.AddWithValue("dateTime", item.dateTime)
                        ' Each item must update exactly one row. If it updates zero or several,
                        ' the earlier items' updates in this call are rolled back and False is
                        ' returned. For example, a second item whose code matches nothing undoes
                        ' the first item's "Y".
                        If command.ExecuteNonQuery() <> 1 Then
                            transaction.Rollback()
                            Return False
                        End If
                    End Using
                Next
                ' Commit is reached only after every item updated one row. An empty list commits
                ' nothing and returns True.
                transaction.Commit()
            End Using
            Return True
        End Function

    End Class

End Namespace
