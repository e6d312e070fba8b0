' Manages the soak and cycle log files, the sample interval and the form's timers. To open a log,
' the code checks whether a soak or cycle is running and the chosen file is the live soakPath; if
' so it opens a tick-stamped copy, otherwise it opens the file directly. The minutes and seconds
' boxes are clamped, combined into soakSampleTime in seconds, and saved as SoakSampleRate in
' My.Settings. Load and Shown both call AddTasksToScheduler, and Shown also starts the three
' timers.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Diagnostics.Process

Partial Public Class FrmSoakAndCycle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Running is 0, so a variable of this type that is never assigned reads as Running.
    ''' </summary>
    Public Enum CycleState
        Running = 0
        Pause = 1
        StopCycle = 2
    End Enum

    Public Enum SoakState
        Running = 0
        Pause = 1
        StopSoak = 2
    End Enum

    Private Sub tsSelectDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSelectDirectory.Click

        Dim oFolderDialog As New FolderBrowserDialog

        oFolderDialog.ShowNewFolderButton = True
        ' If the saved directory is missing, the default SoakTests folder under the application
        ' folder is created and shown in the text box. soakDirectory is left as it was and still
        ' seeds the dialog below.
        If Not IO.Directory.Exists(soakDirectory) Then
            IO.Directory.CreateDirectory(strApplicationFileFolder & "\SoakTests")
            foldertxtBx.Text = strApplicationFileFolder & "\SoakTests\" & soakFile
        End If

        oFolderDialog.SelectedPath = soakDirectory
        oFolderDialog.Description = My.Resources.FiberViewResource.rs_Select_Soak_log_Folder
        If oFolderDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            soakDirectory = oFolderDialog.SelectedPath
            soakPath = soakDirectory & "\" & soakFile
            foldertxtBx.Text = soakPath
            ' Saving the chosen folder lets later sessions reuse it through the soakDirectory
            ' setting.
            My.Settings.Item("soakDirectory") = soakDirectory
            My.Settings.Save()
        End If

    End Sub

    Private Sub tsOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsOpenFile.Click

    End Sub

    Private Sub tsBrowseToLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBrowseToLog.Click

        Dim oFileLog As New OpenFileDialog

        If Not IO.Directory.Exists(soakDirectory) Then
            IO.Directory.CreateDirectory(soakDirectory)
        End If
        oFileLog.Title = My.Resources.FiberViewResource.rs_Open
        oFileLog.AddExtension = True
        oFileLog.InitialDirectory = soakDirectory
        oFileLog.Filter = "Soak Log (*.csv)|*.csv"

        Try
            'Find and open the selected log file.
            If oFileLog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If IO.File.Exists(oFileLog.FileName) Then
                    ' Both state checks are evaluated, and the path match is an exact string
                    ' comparison. For example, if the live soakPath is picked while a cycle runs,
                    ' the opened file is "<ticks>_TempCopyOf_<soakFile>" in the same folder.
                    If (soakStatus = SoakState.Running Or cycleStatus = CycleState.Running) And soakPath = oFileLog.FileName() Then 'Make a copy file to open here
                        'There is a log file currently being written to so make a copy to open
                        If soakPath = oFileLog.FileName() Then
                            Dim tempFileName As String = soakDirectory & "\" & DateTime.Now.Ticks.ToString & "_TempCopyOf_" & soakFile
                            ' Overwrite is allowed, but the tick prefix normally gives every copy
                            ' a new name.
                            IO.File.Copy(soakPath, tempFileName, True)
                            System.Diagnostics.Process.Start(tempFileName) 'this will open the file in your default program
                        End If
                    Else
                        ' A log that is not being written is opened in place, and only this branch
                        ' tries to bring the Excel window forward.
                        System.Diagnostics.Process.Start(oFileLog.FileName) 'this will open the file in your default program
                        Dim my_hwnd As IntPtr
                        'put excel into focus
                        my_hwnd = FindWindow(vbNullString, "Microsoft Excel")
                        SetForegroundWindow(my_hwnd)
                    End If
                Else
                    Dim oMsg As New frmMsgBox()
                    oMsg.ShowDialog(My.Resources.FiberViewResource.rs_Information, My.Resources.FiberViewResource.rs_NoFilesFound, "There is no soak log file to selected", "", MessageBoxButtons.OK)
                    oMsg = Nothing

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub tsCurrentLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsCurrentLog.Click
        'Find and open the current log file.
        Try
            ' Same copy-or-open rule as the browse handler, but always for soakPath and without a
            ' dialog, so no path comparison is needed.
            If IO.File.Exists(soakPath) Then
                If soakStatus = SoakState.Running Or cycleStatus = CycleState.Running Then
                    Dim tempFileName As String = soakDirectory & "\" & DateTime.Now.Ticks.ToString & "_TempCopyOf_" & soakFile
                    IO.File.Copy(soakPath, tempFileName, True)
                    System.Diagnostics.Process.Start(tempFileName) 'this will open the file in your default program
                Else
                    System.Diagnostics.Process.Start(soakPath)
                End If
                'put excel into focus
                Dim my_hwnd As IntPtr
                my_hwnd = FindWindow(vbNullString, "Microsoft Excel")
                SetForegroundWindow(my_hwnd)
            Else
                Dim msgbx As New frmMsgBox
                msgbx.ShowDialog(My.Resources.FiberViewResource.rs_Information, My.Resources.FiberViewResource.rs_NoFilesFound, "There is not a recent log .xls to open", "", MessageBoxButtons.OK)
                msgbx = Nothing
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub txtMinsSecs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMins.TextChanged, txtSecs.TextChanged
        CheckMinsSecs()
        ' Writing txtSecs.Text here raises TextChanged again and re-runs this handler. A seconds
        ' value of 0 or empty is replaced by the saved rate when minutes are also zero, and any
        ' other seconds value is saved at once.
        If txtSecs.Text = "0" Or txtSecs.Text = "" Then
            If Val(txtMins.Text) = 0 Then txtSecs.Text = My.Settings.Item("SoakSampleRate")
        Else
            My.Settings.Item("SoakSampleRate") = txtSecs.Text : My.Settings.Save()
        End If
    End Sub

    Private Sub CheckMinsSecs()
        Dim mins As Integer
        ' Empty or non-numeric minutes become "0", and anything above 1440 is cut to 1440. Writing
        ' the box raises TextChanged, which runs this check again on the corrected text.
        If txtMins.Text = "" Or Not Integer.TryParse(txtMins.Text, mins) Then txtMins.Text = "0" Else If mins > 1440 Then mins = 1440 : txtMins.Text = "1440"
        Dim secs As Integer
        ' Seconds are limited to 0–59 in the same way.
        If txtSecs.Text = "" Or Not Integer.TryParse(txtSecs.Text, secs) Then txtSecs.Text = "0" Else If secs > 59 Then secs = 59 : txtSecs.Text = "59"
        If Integer.TryParse(txtMins.Text, mins) And Integer.TryParse(txtSecs.Text, secs) Then
            ' For example, 2 minutes and 30 seconds give 150. With 0 and 0, the saved
            ' SoakSampleRate is used instead.
            soakSampleTime = mins * 60 + secs
            If soakSampleTime = 0 Then soakSampleTime = My.Settings.Item("SoakSampleRate")
        End If
    End Sub

    Private Sub txtMinsSecs_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMins.KeyPress, txtSecs.KeyPress
        ' Backspace (code 8) always passes, and any other non-digit key is discarded.
        ' Char.IsNumber also admits non-ASCII digits, which TryParse may reject, so CheckMinsSecs
        ' then resets the box to "0".
        If Asc(e.KeyChar) <> 8 Then
            If Char.IsNumber(e.KeyChar) = True Then
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub lblSoakAndCycle_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSoakAndCycle.Click
        ' Clicking the label presses both play buttons in turn, soak first.
        soakPlay.PerformClick()
        cyclePlay.PerformClick()
    End Sub

    Private Sub FrmSoakAndCycle_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' When visible, setting txtSecs from the saved rate raises TextChanged, which recomputes
        ' soakSampleTime before the tasks are added.
        If Me.Visible Then
            EnableTimers(True)
            txtSecs.Text = My.Settings.Item("SoakSampleRate")
            AddTasksToScheduler()
        Else
            ' The hidden path reverses the steps: tasks are removed, the timers stop, and the
            ' seconds box is saved back as the rate.
            DeleteTasksFromScheduler()
            EnableTimers(False)
            My.Settings.Item("SoakSampleRate") = txtSecs.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub EnableTimers(ByVal enableT As Boolean)
        ' The log, polling and one-second timers are always switched together.
        tmrSoakLog.Enabled = enableT
        PollingTmr.Enabled = enableT
        oneSecondTimer.Enabled = enableT
    End Sub

    Private Sub FrmSoakAndCycle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shown also calls AddTasksToScheduler, so the first display of the form reaches it twice.
        AddTasksToScheduler()
    End Sub
End Class
