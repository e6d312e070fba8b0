Imports System.Globalization
Imports Xunit
Imports FiberViewResource = My.Resources.FiberViewResource

''' <summary>
''' The Logs screen on the program's event log: the event the program logs at its start
''' shows, times read in 24 hours, entries sort by date and time, a search brings the found row into
''' view and a confirmed delete empties the log.
''' </summary>
Public Class LogsScreenTests

    <Fact>
    Public Sub EventLogShowsSortsSearchesAndDeletes()
        Connect("Rack", "LOGS")
        ' The start's opening of the logs, which logs the connection as event 1.
        Run("modSubroutines", "OpenNewLaserType", False)
        ' Entries written as LogEvents writes them: today one a minute from 07:00 and one in the
        ' afternoon, and one at the end of last year.
        Dim events As Object = Setting("modSubroutines", "EventLog").OpenRecordset("Events")
        Dim entries = Enumerable.Range(0, 30).Select(Function(m) {Today, "07:" & m.ToString("00") & ":00"}).
                      Concat({New Object() {Today, "16:19:00"}, New Object() {New Date(Today.Year - 1, 12, 31), "23:59:59"}})
        For Each entry As Object() In entries
            events.AddNew()
            events.Fields(FiberViewResource.rs_modSubroutines_Date).Value = entry(0)
            events.Fields(FiberViewResource.rs_modSubroutines_Time).Value = entry(1)
            events.Fields(FiberViewResource.rs_modSubroutines_Event).Value = 6
            events.Fields(FiberViewResource.rs_modSubroutines_Meaning).Value = "Standby"
            events.Update()
        Next
        events.Close()

        Dim logs As FiberView.frmLogs = Docked(New FiberView.frmLogs)
        Assert.True(WaitFor(Function() Not DirectCast(Member(logs, "tmrLoadLogAfterFormDisplays"), Windows.Forms.Timer).Enabled, 5000))
        Click(logs, "tslbtnEvent")
        Click(logs, "tslbtnExpandLog")
        Dim grid As Object = Member(logs, "flxLogDisplay")
        Dim rows As List(Of Integer) = Enumerable.Range(1, grid.Rows - 1).ToList()
        Assert.Contains(rows, Function(r) grid.TextMatrix(r, 2) = "1")
        Dim times As List(Of String) = rows.Select(Function(r) CStr(grid.TextMatrix(r, 1))).ToList()
        Assert.Contains("16:19:00", times)
        Dim shown As List(Of Date) = rows.Select(Function(r) Date.ParseExact(grid.TextMatrix(r, 0) & " " & times(r - 1), "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture)).ToList()
        Assert.Equal(shown.OrderByDescending(Function(d) d), shown)

        ' The search finds the first entry of the morning, below the rows in view, and shows it.
        Dim found As DataGridViewRow = DirectCast(Member(grid, "grid"), DataGridView).Rows(times.IndexOf("07:00:00") + 1)
        Assert.False(found.Displayed)
        Using New Answerer(FiberViewResource.rs_OK_Confirm, "07:00:00")
            Click(logs, "tslbtnSearch")
        End Using
        Assert.True(WaitFor(Function() found.Displayed, 2000))

        Using New Answerer("Yes")
            Click(logs, "tslbtnDelete")
        End Using
        Assert.Equal(1, grid.Rows)
        logs.Parent.Parent.Dispose()
    End Sub

    <Fact>
    Public Sub AlarmLogShowsEachCodesText()
        Connect("Rack", "ALARM")
        Run("modSubroutines", "OpenNewLaserType", False)
        Dim alarms As Object = Setting("modSubroutines", "AlarmLog").OpenRecordset("Alarms")
        alarms.AddNew()
        alarms.Fields(FiberViewResource.rs_modSubroutines_Date).Value = Today
        alarms.Fields(FiberViewResource.rs_modSubroutines_Time).Value = "08:00:00"
        alarms.Fields(FiberViewResource.rs_modSubroutines_Alarm).Value = "1141"
        alarms.Fields(FiberViewResource.rs_modSubroutines_Meaning).Value = " "
        alarms.Update()
        alarms.Close()

        Dim logs As FiberView.frmLogs = Docked(New FiberView.frmLogs)
        Assert.True(WaitFor(Function() Not DirectCast(Member(logs, "tmrLoadLogAfterFormDisplays"), Windows.Forms.Timer).Enabled, 5000))
        Dim grid As Object = Member(logs, "flxLogDisplay")
        Dim row As Integer = Enumerable.Range(1, grid.Rows - 1).First(Function(r) grid.TextMatrix(r, 2) = "1141")
        Assert.Equal(CStr(Run("modSubroutines", "GetAlarmText", "1141")), CStr(grid.TextMatrix(row, 3)))
        Assert.NotEqual(FiberViewResource.rs_modFunctions_No_Alarms_Present, CStr(grid.TextMatrix(row, 3)))
        logs.Parent.Parent.Dispose()
    End Sub
End Class
