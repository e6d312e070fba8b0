' Shows the laser controller's event log in a grid, fetching it one entry per timer tick. Loading
' the form or pressing refresh restarts the counter at entry 1. Each tick asks frmStart to run a
' "ReadEventLogs,n" task for entries 1 to 60. A few ticks later the grid is filled from the
' results frmStart holds. Cancel stops early and fills the grid with whatever has been read, and
' the grid can be saved as comma-separated text through LogController.
Imports System.ComponentModel
Imports LaserData
Imports System.Text

Public Class frmEventLogs

    ''' <summary>
    ''' Next entry number to request. It runs from 1 to 65 and is reset to 1 by both StartTimer and
    ''' StopTimer.
    ''' </summary>
    Private logRequested As Integer = 1
    ''' <summary>
    ''' Reused by every save, so tsSave_Click clears it before building the file text.
    ''' </summary>
    Private dataBuilder As New System.Text.StringBuilder
    Private laserDataWriter As New LogController

    Private Sub frmEventLogs_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        tsSave.Text = My.Resources.FiberViewResource.rs_SaveToFile
        tsRefresh.Text = My.Resources.FiberViewResource.rs_Refresh
        tsCancelUpdate.Text = My.Resources.FiberViewResource.rs_CancelUpdate

        dgLogs.Columns(0).HeaderText = My.Resources.FiberViewResource.rs_ID
        dgLogs.Columns(1).HeaderText = My.Resources.FiberViewResource.rs_DateTime
        dgLogs.Columns(2).HeaderText = My.Resources.FiberViewResource.rs_EntryType
        dgLogs.Columns(3).HeaderText = My.Resources.FiberViewResource.rs_laser_status
        dgLogs.Columns(4).HeaderText = My.Resources.FiberViewResource.rs_AnalogueValue


        StartTimer()

    End Sub

    ''' <summary>
    ''' Decodes status bit flags. Bits 1, 2, 4 and 8 each overwrite the text, so the highest of them
    ''' wins: status 9 (1+8) gives the ON text. Bits 16 and 32 append alarm or warning text only
    ''' when a state text was already chosen, so status 16 alone returns an empty string.
    ''' </summary>
    Private Function GetStatusString(ByVal status As Byte) As String

        Dim str
        str = ""

        If status And 1 Then
            str = My.Resources.FiberViewResource.rs_OFF
        End If
        If status And 2 Then
            str = My.Resources.FiberViewResource.rs_frmSoakTest_Starting
        End If
        If status And 4 Then
            str = My.Resources.FiberViewResource.rs_Standby
        End If
        If status And 8 Then
            str = My.Resources.FiberViewResource.rs_ON
        End If
        If status And 16 Then
            If str <> "" Then
                str += "- " & My.Resources.FiberViewResource.rs_AlarmStatePresent
            End If
        End If
        If status And 32 Then
            If str <> "" Then
                str += "- " & My.Resources.FiberViewResource.rs_WarningStatePresent
            End If
        End If

        GetStatusString = str

    End Function

    ''' <summary>
    ''' Codes below 255 are shown as the bare number. Higher codes get alarm text if status bit 16
    ''' is set, otherwise warning text if bit 32 is set. For example, code 300 with status 17 gives
    ''' "300 " plus the alarm text. A high code with neither bit set returns an empty string.
    ''' </summary>
    Private Function GetEntryTypeString(ByVal entryType As Double, ByVal status As Byte) As String
        Dim str As String
        str = ""

        Try
            If (entryType < 255) Then
                str = entryType.ToString
            Else
                If status And 16 Then
                    str = entryType.ToString & " " & modFunctions.GetAlarmTextFromCode(entryType.ToString)
                ElseIf status And 32 Then
                    ' Multi-line warning text is flattened onto one line, with each line break
                    ' replaced by the localized "or" word so it fits a grid cell.
                    str = entryType.ToString & " " & modFunctions.GetWarningTextFromCode(entryType.ToString).Replace(vbCrLf, " " & My.Resources.FiberViewResource.rs_or & " ")
                End If

            End If
        Catch Exception As Exception
            ' Any failure in the code-to-text lookup falls back to the plain number.
            str = entryType.ToString
        End Try
        GetEntryTypeString = str
    End Function


    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Timer used to fire commands to controller, give each request time to respond
        If logRequested <= 60 Then
            ' 60 log entries in controller
            ' Ask for the next one...
            frmStart.ExecuteSingleCommunicationsTask("ReadEventLogs," & logRequested.ToString)
        End If
        ' The counter advances on every tick, even past 60. Ticks 61 to 64 send nothing, which
        ' gives the last request four intervals to answer before the table is built at 65.
        logRequested += 1
        If logRequested = 65 Then
            StopTimer()
            UpdateTable()
        End If

    End Sub

    ''' <summary>
    ''' Resetting here means a later Refresh or tick always starts again from entry 1.
    ''' </summary>
    Private Sub StopTimer()
        logRequested = 1
        Timer1.Stop()
        tsProgBar.Visible = False
    End Sub

    Private Sub StartTimer()
        logRequested = 1
        tsProgBar.Visible = True
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' A pointer of zero leaves the existing grid untouched. Otherwise the grid is cleared and
    ''' rebuilt from all 60 slots. Only entries with exactly five fields become rows. The string
    ''' fields are converted implicitly when passed to the Double and Byte parameters, so a
    ''' non-numeric value throws into the handler below and stops filling at that row.
    ''' </summary>
    Private Sub UpdateTable()
        ' Final logs have been requested from the laser, populate the table with the results, and we're done
        Dim pointer As Integer
        Dim logList As List(Of List(Of String))
        Dim index As Integer
        Try
            pointer = frmStart.ReadControllerEventLogPointer()

            If pointer <> 0 Then
                ' A value of zero will be given if the eventlog pointer failed to read for some reason
                logList = frmStart.ReadControllerEventLogs()
                ' It is possible we have no items in the table if pointer is zero, the commstask should set pointer corectly, and we will only ask for as many items as needed
                dgLogs.Rows.Clear()
                For i As Integer = 0 To 59
                    If logList(i).Count = 5 Then
                        ' Add a row to the datagridview
                        Dim rowIndex As Integer = dgLogs.Rows.Add()
                        dgLogs.Rows(rowIndex).Cells(0).Value = logList(i)(0)
                        dgLogs.Rows(rowIndex).Cells(1).Value = logList(i)(1)
                        dgLogs.Rows(rowIndex).Cells(2).Value = GetEntryTypeString(logList(i)(2), logList(i)(3))
                        dgLogs.Rows(rowIndex).Cells(3).Value = GetStatusString(logList(i)(3))
                        dgLogs.Rows(rowIndex).Cells(4).Value = logList(i)(4)
                    End If
                    index = i
                Next
                ' Rows are ordered by the date/time column's cell values, not by the order they
                ' were read.
                dgLogs.Sort(dgLogs.Columns(1), ListSortDirection.Ascending)
                dgLogs.ClearSelection()
            End If
        Catch e As Exception
            ' At this point index holds the last slot fully processed, or 0 if the failure came
            ' before the first slot finished.
            System.Console.WriteLine("frmEventLogs UpdateTable() index = " & index.ToString & " " & e.Message)
            MessageBox.Show(e.Message)
        End Try
    End Sub

    Private Sub tsSave_Click(sender As System.Object, e As System.EventArgs) Handles tsSave.Click
        ' Save alog file
        Dim saveFileDlg As New SaveFileDialog()
        ' FilterIndex 2 picks the CSV entry because filter indexes are 1-based.
        saveFileDlg.Filter = "Text Files (.txt) | *.txt | CSV Files (.csv) | *.csv"
        saveFileDlg.DefaultExt = "csv"
        saveFileDlg.FilterIndex = 2
        ' The default name carries the time, then day, month and two-digit year, so saves made on
        ' different days get distinct names.
        saveFileDlg.FileName = "LaserEventLogs_" & DateTime.Now.ToString("HHmmssddMMyy")
        saveFileDlg.InitialDirectory = modAppDefs.strApplicationFileFolder & "\Logs"
        If saveFileDlg.ShowDialog() = DialogResult.OK Then
            ' Saving, also write results to a log
            Try
                dataBuilder.Clear()
                ' The header uses the same resource strings as the grid columns. Row values
                ' follow, joined with commas exactly as they appear in the cells.
                dataBuilder.Append(My.Resources.FiberViewResource.rs_ID & "," & My.Resources.FiberViewResource.rs_DateTime & "," & My.Resources.FiberViewResource.rs_EntryType & "," & My.Resources.FiberViewResource.rs_laser_status & "," & My.Resources.FiberViewResource.rs_AnalogueValue)
                dataBuilder.AppendLine()
                For i As Integer = 0 To dgLogs.Rows.Count - 1
                    dataBuilder.Append(dgLogs.Rows(i).Cells(0).Value)
                    dataBuilder.Append(",")
                    dataBuilder.Append(dgLogs.Rows(i).Cells(1).Value)
                    dataBuilder.Append(",")
                    dataBuilder.Append(dgLogs.Rows(i).Cells(2).Value)
                    dataBuilder.Append(",")
                    dataBuilder.Append(dgLogs.Rows(i).Cells(3).Value)
                    dataBuilder.Append(",")
                    dataBuilder.Append(dgLogs.Rows(i).Cells(4).Value)
                    dataBuilder.AppendLine()
                Next
                laserDataWriter.WriteTextToFile(saveFileDlg.FileName, dataBuilder.ToString, False)
            Catch Exception As Exception
                ' The file-in-use error is reported with a hint; any other failure shows its message.
                If Exception.Message.Contains("The process cannot access the file") Then
                    MessageBox.Show(Exception.Message & " Please close the file and try again")
                Else
                    MessageBox.Show(Exception.Message)
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Stops requesting entries and shows what has been collected so far.
    ''' </summary>
    Private Sub tsCancelUpdate_Click(sender As System.Object, e As System.EventArgs) Handles tsCancelUpdate.Click
        StopTimer()
        UpdateTable()
    End Sub

    Private Sub tsRefresh_Click(sender As System.Object, e As System.EventArgs) Handles tsRefresh.Click
        StartTimer()
    End Sub

    ''' <summary>
    ''' Disabling the timer stops further ticks from sending read requests after the form closes.
    ''' </summary>
    Private Sub frmEventLogs_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Timer1.Enabled = False
    End Sub
End Class
