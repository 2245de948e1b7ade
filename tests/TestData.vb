Imports System.Configuration
Imports System.Globalization
Imports Npgsql

''' <summary>
''' Schedule rows for the tests, each test on a patient number of its own.
''' </summary>
Public Module TestData

    Public Function NewPatient() As String
        ' "T" plus 12 hex digits keeps each test's rows under a patient number of its own.
        Return "T" & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    Private Function Connect() As NpgsqlConnection
        Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("ProcedureMarking").ConnectionString)
        connection.Open()
        Return connection
    End Function

    ''' <summary>
    ''' PDC_DESC repeats the code, and PND_DATE is the scheduled date at midnight. The row is marked
    ''' Y only when a given time is supplied. Returns the generated PNC_SLNO.
    ''' </summary>
    Public Function AddSchedule(ipNo As String, code As String, scheduled As DateTime, Optional givenTime As DateTime? = Nothing, Optional remarks As String = Nothing) As Integer
        Using connection = Connect(), command As New NpgsqlCommand(
            "INSERT INTO PROCEDURE_SCHEDULE (IP_NO, PD_CODE, PDC_DESC, FM_CODE, FMC_DESC, PNN_DAYS, PND_DATE, PTD_DATETIME, PNC_GIVEN, PTD_GIVENTIME, PNC_GIVENREMARKS) " &
            "VALUES (@ipNo, @code, @code, 'F1', 'Once daily', 1, @requested, @scheduled, @given, @givenTime, @remarks) RETURNING PNC_SLNO", connection)
            command.Parameters.AddWithValue("ipNo", ipNo)
            command.Parameters.AddWithValue("code", code)
            command.Parameters.AddWithValue("requested", scheduled.Date)
            command.Parameters.AddWithValue("scheduled", scheduled)
            command.Parameters.AddWithValue("given", If(givenTime.HasValue, "Y", "N"))
            command.Parameters.AddWithValue("givenTime", If(givenTime.HasValue, CObj(givenTime.Value), DBNull.Value))
            command.Parameters.AddWithValue("remarks", If(remarks, CObj(DBNull.Value)))
            Return CInt(command.ExecuteScalar())
        End Using
    End Function

    Public Function ReadSchedule(slno As Integer) As DataRow
        Using connection = Connect(), command As New NpgsqlCommand("SELECT * FROM PROCEDURE_SCHEDULE WHERE PNC_SLNO = @slno", connection)
            command.Parameters.AddWithValue("slno", slno)
            Dim table As New DataTable
            table.Load(command.ExecuteReader())
            ' Throws when no row has that number.
            Return table.Rows(0)
        End Using
    End Function

    ''' <summary>Now, to the second, as the schedule stores it.</summary>
    Public Function NowToTheSecond() As DateTime
        Dim time As DateTime = DateTime.Now
        ' Drops the fraction of a second, so 14:05:09.734 becomes 14:05:09.
        Return time.AddTicks(-(time.Ticks Mod TimeSpan.TicksPerSecond))
    End Function

    ''' <summary>A time today that has already come.</summary>
    Public Function DueToday() As DateTime
        ' Ten minutes ago, but clamped to midnight early in the day so it stays today. For
        ' example, 00:04:00 gives 00:00:00.
        Dim time As DateTime = NowToTheSecond().AddMinutes(-10)
        Return If(time < DateTime.Today, DateTime.Today, time)
    End Function

    ''' <summary>A time today that has not come yet.</summary>
    Public Function LaterToday() As DateTime
        ' Ten minutes ahead, but clamped late in the day so it stays today. For example, 23:55:00
        ' gives 23:59:59.
        Dim time As DateTime = NowToTheSecond().AddMinutes(10)
        Return If(time >= DateTime.Today.AddDays(1), DateTime.Today.AddDays(1).AddSeconds(-1), time)
    End Function

    Public Function PageText(time As DateTime) As String
        ' Same text as the list's PTD_DATETIME column, so 14:05:09 gives "02:05:09 PM".
        Return time.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)
    End Function

End Module
