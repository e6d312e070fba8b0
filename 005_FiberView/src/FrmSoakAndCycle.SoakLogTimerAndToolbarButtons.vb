' Runs the soak logging and step cycling of the form from one timer tick, and handles the toolbar
' buttons that start, pause and stop each. The tick handler reads two stopwatches.
' oneSecondStopWatch paces cycle stepping and the soak elapsed-time label. sampleTimeStopWatch
' paces writing one CSV row to the soak file every soakSampleTime seconds. Each stopwatch is
' stopped when its period is used and restarted at the end of the tick while a matching state is
' Running. Starting a soak creates the log file, writes its headers through AppendHeadersToFile
' and adds MemoryRead scheduler polls on frmStart, which StopCycle later deletes.
Imports System.Text
Imports FLCONST2

Partial Public Class FrmSoakAndCycle
    Inherits System.Windows.Forms.Form

#Region "Private Methods"

#Region "Soak and Cycle Timers to update screen"

    Private Sub tmrSoakLog_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSoakLog.Tick

        ' Both elapsed values are read once at the start of the tick. The soak branch therefore
        ' still sees the full second even after the cycle branch has stopped oneSecondStopWatch.
        Dim CycleElapsed As TimeSpan = oneSecondStopWatch.Elapsed
        Dim SampleStopWatchElapsed As TimeSpan = sampleTimeStopWatch.Elapsed

        'Soak Or Cycle need to count up one second time
        If CycleStatus = CycleState.Running Then
            ' 0.945 s rather than 1 s lets a tick that lands slightly early still count as a
            ' second. While waitingForParamSetChange is True the threshold is bypassed, so the
            ' step is retried on every tick until the laser confirms the new parameter set.
            If CycleElapsed.TotalSeconds >= 0.945 Or waitingForParamSetChange Then
                ' Stopping here makes the restart at the end of the tick begin a fresh one-second
                ' window.
                oneSecondStopWatch.Stop()


                ' The search starts at the row after the finished step, so rows re-enabled or
                ' reordered while running are taken up without a restart. If no enabled row
                ' remains, the search restarts at row 0 and the completed cycle is counted.
                If currentCycleStep = cycleIndex And oneCycleStepComplete = True Then
                    Dim recheck As Boolean = False
                    'This code is to allow changing the order of the steps without stopping and starting the cycle
                    'Make sure step is enabled before setting it
                    For i As Byte = currentCycleStep To cycleDataGrid.RowCount - 1
                        ' Column 6 is compared through its string form, so a cell holding True
                        ' counts as enabled and an empty (Nothing) cell counts as disabled.
                        If Convert.ToString(cycleDataGrid.Item(6, i).Value) = "True" Then
                            currentCycleStep = i
                            cycleIndex = i
                            recheck = True
                            Exit For
                        End If
                    Next
                    ' Example with four rows of which only rows 1 and 3 are enabled: finishing row
                    ' 3 leaves both indices at 4, the search from 4 finds nothing, cycleCount goes
                    ' up, and the search from 0 picks row 1.
                    If recheck = False Then
                        'This Stops the loop if all steps have been disabled
                        cycleIndex = 0
                        currentCycleStep = 0
                        If oneCycleStepComplete = True Then
                            'This counts the Number Of times the Complete Cycle has run
                            cycleCount += 1
                            oneCycleStepComplete = False
                        End If
                        ' If no row is enabled at all, both indices stay 0 and the check on row 0
                        ' below fails, so the cycle does nothing until a row is enabled again.
                        For i As Byte = 0 To cycleDataGrid.RowCount - 1
                            If Convert.ToString(cycleDataGrid.Item(6, i).Value) = "True" Then
                                currentCycleStep = i
                                cycleIndex = i
                                Exit For
                            End If
                        Next
                    End If
                End If

                If Convert.ToString(cycleDataGrid.Item(6, currentCycleStep).Value) = "True" Then

                    ' Column 1 holds the parameter set number for the step. It is kept in
                    ' clsActiveSet.objDemand and written as the laser's demanded set.
                    clsActiveSet.objDemand = Me.cycleDataGrid.Rows(currentCycleStep).Cells(1).Value
                    'Set the Laser's parameterset to the one of the current step.
                    frmStart.LaserServerConnection.LaserData.intActiveParameterSetNumber.varDemand = clsActiveSet.objDemand

                    ' Set before asking frmStart to load the set. If the actual set does not match
                    ' yet, the next tick skips the 0.945 s wait and tries again.
                    waitingForParamSetChange = True

                    frmStart.LoadingNewParameterSet(True)

                    ' The step's actions and countdown only proceed once the laser reports the
                    ' demanded set as actual. Until then waitingForParamSetChange stays True.
                    If frmStart.LaserServerConnection.LaserData.intActiveParameterSetNumber.varDemand = frmStart.LaserServerConnection.LaserData.intActiveParameterSetNumber.varActual Then
                        Try
                            waitingForParamSetChange = False
                            ' The two indices are equal only on the first confirmed tick of a
                            ' step. Incrementing cycleIndex below makes later ticks of the same
                            ' step skip this setup and only count down.
                            If currentCycleStep = cycleIndex Then
                                Me.cycleDataGrid.Rows(currentCycleStep).Selected = True

                                cycleIndex += 1
                                cycleTimerCounter = 0
                                ' The duration in seconds is hours from column 3 times 3600, plus
                                ' minutes from column 4 times 60, plus seconds from column 5. For
                                ' example, 0 h 2 min 5 s gives 125 counted ticks.
                                cycleStepDuration = Convert.ToInt64(cycleDataGrid.Item(3, currentCycleStep).Value * 3600 + cycleDataGrid.Item(4, currentCycleStep).Value * 60 + cycleDataGrid.Item(5, currentCycleStep).Value)


                                cycleCountLbl.Text = My.Resources.FiberViewResource.rs_Cycle_Count & ": " & Convert.ToString(cycleCount)
                                Dim CycleStepSetting As String = cycleDataGrid.Rows(currentCycleStep).Cells(2).Value.ToString
                                ' The action text in column 2 is matched against resource strings,
                                ' except the Standby case, which matches a literal. Each laser
                                ' state case writes all three demand flags so only one is True,
                                ' and only when the matching local flag shows the laser is not
                                ' already in that state.
                                Select Case CycleStepSetting
                                    Case My.Resources.FiberViewResource.rs_Status_Off
                                        If booLaserOFF = False Then
                                            frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True
                                            frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
                                            frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False
                                        End If

                                    Case "Standby"

                                        If booLaserInStandby = False Then
                                            frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = False
                                            frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = True
                                            frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False
                                        End If

                                    Case My.Resources.FiberViewResource.rs_Status_On

                                        If booLaserON = False Then
                                            frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = False
                                            frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
                                            frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = True
                                        End If

                                    Case My.Resources.FiberViewResource.rs_ShutterOpen
                                        ' Shutter actions need at least one enabled shutter;
                                        ' otherwise the whole cycle is stopped through StopCycle.
                                        If shutterControl.booShuttersEnabled.Contains(True) Then
                                            ' boolShutterStatusChanged is held True while the
                                            ' shutter demand is written and cleared afterwards.
                                            shutterControl.boolShutterStatusChanged = True
                                            Dim ActiveShuttersByte As Integer
                                            ' The demand is a mask with a single bit at the
                                            ' selected shutter's position. For example,
                                            ' intShuttersSelected = 2 gives 1 << 2 = 4.
                                            ActiveShuttersByte = 1 << shutterControl.intShuttersSelected

                                            If shutterControl.booShutterFitted Then
                                                ' The actual value is overwritten before the demand
                                                ' is set, as is also done in StopCycle.
                                                frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 255
                                                frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = ActiveShuttersByte
                                            End If
                                            System.Threading.Thread.Sleep(100)
                                            shutterControl.boolShutterStatusChanged = False
                                        Else
                                            StopCycle()
                                        End If

                                    Case My.Resources.FiberViewResource.rs_ShutterClosed
                                        If shutterControl.booShuttersEnabled.Contains(True) Then
                                            shutterControl.boolShutterStatusChanged = True
                                            If shutterControl.booShutterFitted Then
                                                frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 255
                                                frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 0
                                            End If
                                            shutterControl.boolShutterStatusChanged = False
                                        Else
                                            StopCycle()
                                        End If
                                    Case My.Resources.FiberViewResource.rs_PsuEnabled
                                        ' The PSU actions apply only to eRapid or eCompact lasers
                                        ' without a fitted shutter, and write intActivateShutters
                                        ' directly.
                                        If shutterControl.booShutterFitted = False And (clsLaserSpec.byLaserStyle = AllLaserStyles.eRapid Or clsLaserSpec.byLaserStyle = AllLaserStyles.eCompact) Then
                                            frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 14
                                        End If
                                    Case My.Resources.FiberViewResource.rs_PsuDisable
                                        If shutterControl.booShutterFitted = False And (clsLaserSpec.byLaserStyle = AllLaserStyles.eRapid Or clsLaserSpec.byLaserStyle = AllLaserStyles.eCompact) Then
                                            frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 0
                                        End If
                                End Select

                            End If

                            ' The remaining seconds are shown before this tick is counted. With a
                            ' duration of 125, the first tick shows 125 and the last shows 1.
                            cycleStatusLbl.Text = My.Resources.FiberViewResource.rs_Cycle_Status & ": " & CycleStatus.ToString() & ", " & _
                            My.Resources.FiberViewResource.rs_Action & ": " & Convert.ToString(cycleDataGrid.Item(2, currentCycleStep).Value) & ", " & My.Resources.FiberViewResource.rs_Seconds & ": " & _
                            Convert.ToString(Math.Round(cycleStepDuration - cycleTimerCounter)) & ", " & My.Resources.FiberViewResource.rs_Parameters_Set & ": "
                            cycleStatusLbl.Text += Convert.ToString(Convert.ToInt16(frmStart.LaserServerConnection.LaserData.intActiveParameterSetNumber.varActual))

                            cycleTimerCounter += 1

                            ' With a duration of 125, the 125th counted tick moves
                            ' currentCycleStep past this row and flags completion, so the next
                            ' tick runs the enabled-row search. A duration of 0 ends the step on
                            ' its first tick, because the counter is already 1.
                            If cycleStepDuration <= cycleTimerCounter Then
                                currentCycleStep += 1
                                oneCycleStepComplete = True
                            End If

                        Catch ex As Exception

                        End Try

                        ' Any alarm number other than empty, "0" or "6101" is shown in red. With
                        ' Stop on Alarm checked, the cycle stop button is clicked, taking the same
                        ' path as the user pressing it.
                        If shoAlarmNum <> "" And shoAlarmNum <> "0" And shoAlarmNum <> "6101" Then
                            alarmLbl.Text = BuildAlarmStatusString()
                            alarmLbl.ForeColor = Color.Red
                            If chBxStopOnAlarm.Checked = True Then
                                cycleStop.PerformClick()
                            End If
                        Else
                            alarmLbl.Text = ""
                        End If

                    End If
                End If
            End If
        End If

        ' The soak uses the same one-second stopwatch as the cycle, so both can run together on
        ' one second of pacing.
        If SoakStatus = SoakState.Running Then
            If CycleElapsed.TotalSeconds >= 0.945 Then
                oneSecondStopWatch.Stop()
                ' Elapsed time comes from the wall clock since the soak started, not from counted
                ' ticks, so time spent paused is included.
                timediff = Date.Now.Subtract(dateTimeSoakStarted)

                Dim Seconds, Minutes As String

                ' The displayed seconds are rounded up by one; at 59 they roll to 0 and add a
                ' minute. For example, 1 min 30.4 s shows as 1 min 31 s, and 2 min 59.6 s shows as
                ' 3 min 0 s.
                If timediff.Seconds < 59 Then
                    Seconds = (timediff.Seconds + 1).ToString
                    Minutes = timediff.Minutes.ToString
                Else
                    Seconds = "0"
                    Minutes = (timediff.Minutes + 1).ToString
                End If

                Dim Soaktime As String = timediff.Days.ToString & " " & _
                My.Resources.FiberViewResource.rs_Days & " : " & timediff.Hours.ToString & " " & My.Resources.FiberViewResource.rs_Hours & " : " & Minutes & " " & My.Resources.FiberViewResource.rs_Minutes & ": " & Seconds & " " & My.Resources.FiberViewResource.rs_Seconds
                soakElapsedTimeLbl.Text = My.Resources.FiberViewResource.rs_Soak_Elapsed_Time & ": " & Soaktime


            End If

            ' A sample is due once the stopwatch reaches soakSampleTime less 0.05 s. For a 10 s
            ' sample time, that is the first tick at or after 9.95 s.
            If SampleStopWatchElapsed.TotalSeconds >= soakSampleTime - 0.05 Then
                sampleTimeStopWatch.Stop()

                soakSampleCount += 1
                soakSampleCountLbl.Text = My.Resources.FiberViewResource.rs_Soak_Count & ": " & Convert.ToString(soakSampleCount)

                ' check to see if selected checkboxes differ from those being saved (saves headers if new selection made)
                Dim isNotMatchingCheckBoxes As Boolean = False
                For Each row As DataGridViewRow In Me.soakDataGrid.Rows
                    ' Each soak grid row is compared by index with soakItemsToSave, so
                    ' soakItemsToSave must have at least as many rows as the grid.
                    If row.Cells(1).Value <> soakItemsToSave.Rows(row.Index).Cells(1).Value Then
                        isNotMatchingCheckBoxes = True
                    End If
                Next

                ' When the checked items have changed, a new header line (without laser details)
                ' is written before the data. The saved selection is refreshed so later rows line
                ' up with those headers.
                If isNotMatchingCheckBoxes Then
                    AppendHeadersToFile(False)
                    UpdateRowsSelectedList()
                End If

                ' dataBuilder is shared with AppendHeadersToFile, which also clears it, so it is
                ' cleared again here before the data row is built.
                dataBuilder.Clear()
                dataBuilder.Append(Date.Today.ToShortDateString).Append(",")
                dataBuilder.Append(Date.Now.ToLongTimeString).Append(",")

                For Each Row As DataGridViewRow In Me.soakDataGrid.Rows
                    ' Only checked rows contribute values, in grid order, which matches the header
                    ' columns written by AppendHeadersToFile.
                    If Row.Cells(1).Value = "True" Then

                        'string values get their comma replaced with a point (for Excel's number format)
                        Dim cellValue As String = If(Row.Cells(2).Value.[GetType]() Is GetType(String), Row.Cells(2).Value.Replace(",", "."), Row.Cells(2).Value)

                        dataBuilder.Append(cellValue)
                        dataBuilder.Append(",")
                    End If

                    ' The alarm text is appended after the last row whether or not that row is
                    ' checked. It ends the CSV line under the Alarms header.
                    If Row.Index = Me.soakDataGrid.Rows.Count - 1 Then
                        dataBuilder.Append(BuildAlarmStatusString)
                        dataBuilder.AppendLine()
                    End If
                Next

                Dim datastring As StringBuilder = New StringBuilder
                datastring = dataBuilder

                laserDataWriter.WriteTextToFile(soakPath, datastring.ToString, False)

                ' Once the writer reports 50 or more errors, the soak is stopped through its
                ' button. The count is cleared each time AppendHeadersToFile runs.
                If laserDataWriter.getErrorCount < 50 Then
                Else
                    soakStop.PerformClick()
                End If

                If shoAlarmNum <> "" And shoAlarmNum <> "0" And shoAlarmNum <> "6101" Then
                    alarmLbl.Text = BuildAlarmStatusString()
                    alarmLbl.ForeColor = Color.Red
                    ' soakCountAfterAlarm counts every sample taken with an alarm since the soak
                    ' started, not consecutive ones, because only soakPlay resets it. With the
                    ' combo set to 3, the third alarmed sample stops the soak.
                    soakCountAfterAlarm += 1
                    If chBxStopOnAlarm.Checked = True Then
                        If soakCountAfterAlarm >= Convert.ToInt16(samplesNumberAfterAlarmComboBx.Text) Then
                            soakStop.PerformClick()
                        End If
                    End If
                Else
                    alarmLbl.Text = ""
                End If

                ' The soak can also stop after a set number of samples or after a chosen local
                ' date and time, each only when its checkbox is checked.
                If soakSampleCount >= soakSampleCountDemand And soakStopAfterSamplesChBx.Checked = True Then
                    soakStop.PerformClick()
                End If

                If soakStpAfterLocDateTimeChkbx.Checked = True Then
                    If Date.Now > soakStopAfterTimeDatePicker.Value Then
                        soakStop.PerformClick()
                    End If
                End If

            End If
        End If

        ' A stopwatch is restarted only if it was stopped, so one that is not yet due keeps
        ' running. During a pause, neither branch stops the stopwatches, so they keep running.
        If oneSecondStopWatch.IsRunning = False And (soakStatus = SoakState.Running Or cycleStatus = CycleState.Running) Then
            oneSecondStopWatch.Restart()
        End If

        If sampleTimeStopWatch.IsRunning = False And soakStatus = SoakState.Running Then
            sampleTimeStopWatch.Restart()
        End If
    End Sub

#End Region

#Region "Soak/Cycle toolbar Buttons"
    ''' <summary>
    ''' Starting from a stopped cycle resets to row 0 with cycleCount 1. oneCycleStepComplete is
    ''' True with both indices at 0, so the first tick runs the enabled-row search from the top.
    ''' Resuming from a pause keeps the step, its countdown and the counters.
    ''' </summary>
    Private Sub cyclePlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cyclePlay.Click
        If cycleStatus <> CycleState.Running Then
            If cycleStatus <> CycleState.Pause Then
                cycleDataGrid.CurrentCell = cycleDataGrid.Rows(0).Cells(0)
                cycleDataGrid.Rows(0).Selected = True
                cycleCount = 1
                cycleIndex = 0
                cycleTimerCounter = 0
                currentCycleStep = 0
                oneCycleStepComplete = True
                waitingForParamSetChange = False
            End If
            cycleStatus = CycleState.Running
            cyclePlay.BackColor = Color.Green
            cyclePause.BackColor = SystemColors.InactiveCaption
            cycleStop.BackColor = SystemColors.InactiveCaption
        End If
    End Sub

    ''' <summary>
    ''' Pausing only changes the state and colours. The tick skips cycle work while the state is not
    ''' Running, so the step and countdown are kept for resuming.
    ''' </summary>
    Private Sub cyclePause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cyclePause.Click
        If cycleStatus <> CycleState.Pause Then
            cycleStatus = CycleState.Pause
            cyclePause.BackColor = Color.Green
            cycleStop.BackColor = SystemColors.InactiveCaption
            cyclePlay.BackColor = SystemColors.InactiveCaption
        End If
    End Sub

    ''' <summary>
    ''' Used by the stop button and by the tick when a shutter step finds no enabled shutter. It
    ''' demands laser off and, for eRapid and eCompact lasers with shutters enabled, demands all
    ''' shutters closed.
    ''' </summary>
    Private Sub StopCycle()


        frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True
        frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
        frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False

        If clsLaserSpec.byLaserStyle = AllLaserStyles.eRapid Or clsLaserSpec.byLaserStyle = AllLaserStyles.eCompact Then
            If frmStart.LaserServerConnection.LaserData.intEnableShutters.varActual <> 0 Then
                frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 255
                frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 0
            End If
        End If

        ' this stops the polls
        frmStart.DeleteSchedulerTask("MemoryRead," & Format(CType(2, LaserConstants.LaserControlZones), "") & ",1," & Format(CType(3, LaserConstants.ControlZoneDevices), "") & ",124,2")
        ' The task strings must match, character for character, those added in soakPlay_Click for
        ' the same polls to be removed.
        frmStart.DeleteSchedulerTask("MemoryRead," & Format(CType(2, LaserConstants.LaserControlZones), "") & ",1," & Format(CType(3, LaserConstants.ControlZoneDevices), "") & ",178,2")

        ' The 182 and 222 polls are left in place while an advanced diagnostics form is open.
        If Not Application.OpenForms.OfType(Of frmAdvancedDiagnostics).Any Then
            frmStart.DeleteSchedulerTask("MemoryRead," & Format(CType(2, LaserConstants.LaserControlZones), "") & ",1," & Format(CType(3, LaserConstants.ControlZoneDevices), "") & ",182,2")
            frmStart.DeleteSchedulerTask("MemoryRead," & Format(CType(2, LaserConstants.LaserControlZones), "") & ",1," & Format(CType(3, LaserConstants.ControlZoneDevices), "") & ",222,2")
        End If

        frmStart.DeleteSchedulerTask("MemoryRead," & Format(CType(2, LaserConstants.LaserControlZones), "") & ",1," & Format(CType(3, LaserConstants.ControlZoneDevices), "") & ",220,2")

        cycleStatus = CycleState.StopCycle
        cyclePause.BackColor = SystemColors.InactiveCaption
        cyclePlay.BackColor = SystemColors.InactiveCaption
        ' currentCycleStep can be one past the last row after a final step completes, so it is
        ' clamped before deselecting.
        cycleDataGrid.Rows(Math.Min(currentCycleStep, cycleDataGrid.RowCount - 1)).Selected = False
        cycleTimerCounter = 0
        cycleIndex = 0
        currentCycleStep = 0
        cycleCount = 0

    End Sub
    Private Sub cycleStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cycleStop.Click

        ' The guard makes repeated stop clicks, including those from the alarm check in the tick,
        ' do nothing once stopped.
        If cycleStatus <> CycleState.StopCycle Then
            StopCycle()
        End If

    End Sub

    Private Sub soakPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles soakPlay.Click
        Try

            If soakStatus <> SoakState.Running Then
                ' Resuming from a pause keeps the file, counters and start time, so elapsed time
                ' and sample numbering carry on.
                If soakStatus = SoakState.Pause Then 'if soak is paused then just carry starts soak again

                    soakStatus = SoakState.Running
                    soakPlay.BackColor = Color.Green
                    soakPause.BackColor = SystemColors.InactiveCaption
                    soakStop.BackColor = SystemColors.InactiveCaption
                Else 'else teh soak status hasnt been running and starts a new soak
                    soakDataGrid.CurrentCell = soakDataGrid.Rows(0).Cells(0)
                    soakPlay.BackColor = Color.Green
                    soakPause.BackColor = SystemColors.InactiveCaption
                    soakStop.BackColor = SystemColors.InactiveCaption
                    soakSampleCount = 0
                    soakSampleCountLbl.Text = My.Resources.FiberViewResource.rs_Soak_Count & ": " & Convert.ToString(soakSampleCount)
                    Dim lastRowValue As String
                    With soakDataGrid
                        ' The last soak grid row's checkbox value is read as text and converted to
                        ' Boolean to decide whether the extra memory polls are added.
                        lastRowValue = .Rows(.RowCount - 1).Cells(1).Value
                    End With
                    If lastRowValue Then
                        'Add Schedulars to minimise cycle times changing parameter sets
                        frmStart.AddSchedulerTask("MemoryRead," & Format(CType(2, LaserConstants.LaserControlZones), "") & ",1," & Format(CType(3, LaserConstants.ControlZoneDevices), "") & ",124,2")
                        frmStart.AddSchedulerTask("MemoryRead," & Format(CType(2, LaserConstants.LaserControlZones), "") & ",1," & Format(CType(3, LaserConstants.ControlZoneDevices), "") & ",178,2")
                        frmStart.AddSchedulerTask("MemoryRead," & Format(CType(2, LaserConstants.LaserControlZones), "") & ",1," & Format(CType(3, LaserConstants.ControlZoneDevices), "") & ",182,2")
                        frmStart.AddSchedulerTask("MemoryRead," & Format(CType(2, LaserConstants.LaserControlZones), "") & ",1," & Format(CType(3, LaserConstants.ControlZoneDevices), "") & ",220,2")
                        frmStart.AddSchedulerTask("MemoryRead," & Format(CType(2, LaserConstants.LaserControlZones), "") & ",1," & Format(CType(3, LaserConstants.ControlZoneDevices), "") & ",222,2")
                    End If

                    ' retrieves the checked rows when they are selected and save the selected rows in list
                    Me.UpdateRowsSelectedList()

                    ' set references to dates to start timers
                    dateTimeSoakStarted = Date.Now
                    ' Both stopwatches restart from zero, so the first sample lands soakSampleTime
                    ' seconds after the start.
                    oneSecondStopWatch.Reset()
                    oneSecondStopWatch.Start()

                    sampleTimeStopWatch.Reset()
                    sampleTimeStopWatch.Start()

                    ' Generate file name as soak (serial number + TIME).  Path is set according to the creation of a new soak file.
                    soakFile = clsLaserSpec.strSerialNumber & "_" & Date.Now.Ticks.ToString() & ".csv"
                    tsCurrentLog.Text = My.Resources.FiberViewResource.rs_Open & " " & soakFile
                    tsCurrentLog.Visible = True
                    soakPath = soakDirectory & "\" + soakFile
                    foldertxtBx.Text = soakPath

                    ' Writes the laser details line and then the column headers. Any exception in
                    ' this setup is caught below, leaving the soak stopped with a message that
                    ' names the log path.
                    AppendHeadersToFile(True)

                    ' Reset value
                    soakCountAfterAlarm = 0
                    ' set state to start
                    soakStatus = SoakState.Running

                End If
            End If
        Catch ex As Exception
            soakStatus = SoakState.StopSoak
            soakPlay.BackColor = SystemColors.InactiveCaption
            soakPause.BackColor = SystemColors.InactiveCaption
            MsgBox(My.Resources.FiberViewResource.rs_ErrorCreatingTheLogFile & " " & foldertxtBx.Text & " " & My.Resources.FiberViewResource.rs_HasTheCorrectWriteAccess, , My.Resources.FiberViewResource.rs_Error & "!")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the writer's error count and the shared dataBuilder, then writes header lines to
    ''' soakPath. With addLaserDetails, a first line records laser style, build configuration,
    ''' serial number, application version and any known DSP and FPGA firmware versions. A second
    ''' line always follows, with Date, Time, the names in column 0 of each checked row, and Alarms.
    ''' That gives one header per value the tick writes.
    ''' </summary>
    Private Sub AppendHeadersToFile(addLaserDetails As Boolean)
        Dim laserConfiguration As String
        Dim dspVersionString As String
        Dim fpgaVersionString As String
        laserDataWriter.clearErros()
        dataBuilder.Clear()
        If addLaserDetails Then

            If frmStart.LaserServerConnection.LaserData.isFd88 Then
                Dim qube2String As String = "QUBE2 "
                ' Parsing the number's text gives the named BuildConfiguration member when one is
                ' defined. Its name is then passed to getLanguageString, with "QUBE2 " in front
                ' when isFd88 is set.
                laserConfiguration = (qube2String & getLanguageString([Enum].Parse(GetType(LaserConstants.BuildConfiguration), clsLaserSpec.intBuildConfiguration.ToString).ToString))
            Else
                laserConfiguration = getLanguageString([Enum].Parse(GetType(LaserConstants.BuildConfiguration), clsLaserSpec.intBuildConfiguration.ToString).ToString)
            End If

            dspVersionString = ""
            fpgaVersionString = ""
            ' Entries 1 and 2 of raCTS2SoftwareInfo supply the DSP and FPGA versions. A missing
            ' version leaves its part empty.
            If raCTS2SoftwareInfo(1).strVersion IsNot Nothing Then
                dspVersionString = My.Resources.FiberViewResource.rs_frmSoftwareVersions_DSP & " " & My.Resources.FiberViewResource.rs_FirmwareVersion & " " & raCTS2SoftwareInfo(1).strVersion.ToString
            End If
            If raCTS2SoftwareInfo(2).strVersion IsNot Nothing Then
                fpgaVersionString = My.Resources.FiberViewResource.rs_frmSoftwareVersions_FPGA & " " & My.Resources.FiberViewResource.rs_FirmwareVersion & " " & raCTS2SoftwareInfo(2).strVersion.ToString
            End If

            dataBuilder.Append(My.Resources.FiberViewResource.rs_Laser & ": " & clsLaserSpec.byLaserStyle.ToString & " " & My.Resources.FiberViewResource.rs_BuildConfiguration & ": " & laserConfiguration & " " & My.Resources.FiberViewResource.rs_SerialNumber & ": " & clsLaserSpec.strSerialNumber.ToString & " FiberView " & My.Resources.FiberViewResource.rs_Version & ": " & My.Application.Info.Version.ToString & " " & dspVersionString & " " & fpgaVersionString)

            dataBuilder.AppendLine()
        End If
        dataBuilder.Append(My.Resources.FiberViewResource.rs_frmLogs_Date & ",")
        dataBuilder.Append(My.Resources.FiberViewResource.rs_frmLogs_Time & ",")

        For Each Row As DataGridViewRow In Me.soakDataGrid.Rows
            If Row.Cells(1).Value = "True" Then
                dataBuilder.Append(Row.Cells(0).Value)
                dataBuilder.Append(",")
            End If
            If Row.Index = Me.soakDataGrid.Rows.Count - 1 Then
                dataBuilder.Append(My.Resources.FiberViewResource.rs_Alarms)
                dataBuilder.AppendLine()
            End If
        Next

        'Writes the Column Headers to the Soak Log File
        laserDataWriter.WriteTextToFile(soakPath, dataBuilder.ToString, False)
    End Sub

    Private Sub soakPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles soakPause.Click
        ' Pausing only changes state and colours. dateTimeSoakStarted and the stopwatches are
        ' untouched, so the elapsed time includes the pause. If the pause lasts longer than the
        ' sample time, the first tick after resuming writes a sample at once.
        If soakStatus <> SoakState.Pause Then
            soakStatus = SoakState.Pause
            soakPause.BackColor = Color.Green
            soakPlay.BackColor = SystemColors.InactiveCaption
            soakStop.BackColor = SystemColors.InactiveCaption
        End If
    End Sub

#End Region

#End Region

End Class
