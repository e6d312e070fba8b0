Imports FLCONST2
Imports FiberView.My.Resources.FiberViewResource

Partial Public Class frmStatusViewBasic
    Inherits System.Windows.Forms.Form

#Region " Member Variables"

    ' Alarm History Text Box

    ' Alarm History Text Box Update Control Button

#End Region
#Region " Private Methods"

    Private Sub UpdateStatusLEDs()

        ' Static, so it keeps its value between calls. Each update while starting flips it, making
        ' the system LED alternate between yellow and unlit.
        Static staticBoolOpen As Boolean          ' toggles the flashing LED while the laser is starting

#Region " Update System status indicator"

        ' Checked in this order, so ON wins if several state flags are set. If none is set, the
        ' indicator keeps its previous image and text.
        If booLaserON Then

            picSystemStatus.Image = My.Resources.led_red
            labSystemStatus.Text = rs_ON

        ElseIf booLaserOFF Then

            picSystemStatus.Image = My.Resources.led_green
            labSystemStatus.Text = rs_OFF

        ElseIf booLaserSTARTING Then

            staticBoolOpen = Not staticBoolOpen
            If staticBoolOpen Then
                picSystemStatus.Image = My.Resources.led_yellow
            Else
                picSystemStatus.Image = My.Resources.led_none
            End If

            labSystemStatus.Text = rs_Status_START

        ElseIf booLaserInStandby Then

            picSystemStatus.Image = My.Resources.led_yellow
            labSystemStatus.Text = rs_Status_STANDBY

        End If

#End Region
#Region " Update HeNe status indicator"

        ' Red marks the pointing laser as on, green as off, matching the system indicator.
        If booHeNeON Then

            picPointingStatus.Image = My.Resources.led_red
            labPointingStatus.Text = rs_ON

        Else

            picPointingStatus.Image = My.Resources.led_green
            labPointingStatus.Text = rs_OFF

        End If

#End Region
#Region " Update PSU status indicator"

        ' SC machines show the safety relay state here in place of the PSU control mode.
        If clsLaserSpec.byLaserStyle = clsLaserSpec.enumLaserStyle.hprSuperContinuumSC52V Then
            ' No PSU on SC machines

            picPsuStatus.Image = If(booSafetyRelayState, My.Resources.led_green, My.Resources.led_red)
            labPsuStatus.Text = If(booSafetyRelayState, rs_OK, rs_ALERT)
        Else

            ' The PSU mode comes from this button's caption, not from a status flag. Changing the
            ' caption strings changes what this indicator shows.
            If pictBxShutterToRemote.Text.Contains(rs_frmMain_msmMode_ControlMode_Remote_T) Then    ' NB This will be superceded by the API

                ' PSU is deemed to be running in REMOTE
                picPsuStatus.Image = My.Resources.led_red
                labPsuStatus.Text = rs_REMOTE

            Else
                '         PSU is deemed to be running in LOCAL

                picPsuStatus.Image = My.Resources.led_green
                labPsuStatus.Text = rs_LOCAL

                ' Show cabinet door status if a VHP is fitted
                If ((clsLaserSpec.byLaserStyle = clsLaserSpec.enumLaserStyle.hprRegenAmp And clsLaserSpec.vhpConfiguration) <> 0) Then

                    ' These three indicators change only for local PSU mode on this laser style.
                    ' Otherwise they keep their last image and text.
                    picCabinetDoorsOpen.Image = If(booCabinetDoorsOpen, My.Resources.led_red, My.Resources.led_green)
                    lblCabinetDoorsOpenStatus.Text = If(booCabinetDoorsOpen, rs_Open, rs_Closed)

                    ' A discharged PSU shows red when true, whereas ready shows green when true.
                    picPSUsDischarged.Image = If(booPSUDischargedStatus, My.Resources.led_red, My.Resources.led_green)
                    lblPSUsDischargedStatus.Text = If(booPSUDischargedStatus, rs_clsPrintReportString_Yes, rs_clsPrintReportString_No)

                    picPSUsReady.Image = If(booPSUsReadyStatus, My.Resources.led_green, My.Resources.led_red)
                    lblPSUsReadyStatus.Text = If(booPSUsReadyStatus, rs_clsPrintReportString_Yes, rs_clsPrintReportString_No)

                End If

            End If

        End If

#End Region
#Region " Update laser control status indicator"

        ' Red marks remote control, green local.
        If booRemoteControlOn Then

            picControlStatus.Image = My.Resources.led_red
            labControlStatus.Text = rs_REMOTE

        Else

            picControlStatus.Image = My.Resources.led_green
            labControlStatus.Text = rs_LOCAL

        End If

#End Region

#Region "Update EPC status Indicator"

        ' EPC state is read from the currently active parameter set.
        If clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.objActual = LaserConstants.FeatureStatus.ENABLED Then

            picEPCStatus.Image = My.Resources.led_red
            labEPCStatus.Text = rs_ON

        Else

            picEPCStatus.Image = My.Resources.led_green
            labEPCStatus.Text = rs_OFF

        End If

#End Region
#Region " Update alarm status indicator"

        ' The alarm number is held as text, and both empty and "0" mean no alarm.
        If (shoAlarmNum <> "" And shoAlarmNum <> "0") Then

            picAlarmStatus.Image = My.Resources.led_red
            labAlarmStatus.Text = rs_ALERT

        Else

            picAlarmStatus.Image = My.Resources.led_green
            labAlarmStatus.Text = rs_OK

        End If

#End Region
#Region " Update warning status indicator"

        If shoNumberOfWarnings <> 0 Then

            picWarningStatus.Image = My.Resources.led_red
            labWarningStatus.Text = rs_ALERT

        Else

            picWarningStatus.Image = My.Resources.led_green
            labWarningStatus.Text = rs_OK

        End If

#End Region

#Region " Update Interlock status indicator"

        If AnInterlockIsOpen() Then
            picInterlockStatus.Image = My.Resources.led_red
            labInterlockStatus.Text = rs_ALERT
        Else
            picInterlockStatus.Image = My.Resources.led_green
            labInterlockStatus.Text = rs_OK
        End If

#End Region

    End Sub

    ''' <summary>
    ''' True disables all four buttons. False enables only the shutters whose flag is set. Items 0
    ''' to 3 are read, so a non-empty booShuttersEnabled must hold at least four entries.
    ''' </summary>
    Private Sub DisableShutterSelectionBtns(ByVal boolbtnEnableStatus As Boolean)

        If shutterControl.booShuttersEnabled.Count > 0 Then

            btnShutter1Select.Enabled = (Not boolbtnEnableStatus And shutterControl.booShuttersEnabled.Item(0))
            btnShutter2Select.Enabled = (Not boolbtnEnableStatus And shutterControl.booShuttersEnabled.Item(1))
            btnShutter3Select.Enabled = (Not boolbtnEnableStatus And shutterControl.booShuttersEnabled.Item(2))
            btnShutter4Select.Enabled = (Not boolbtnEnableStatus And shutterControl.booShuttersEnabled.Item(3))

        End If

    End Sub

    ''' <summary>
    ''' All four shutter buttons return to the flat style together.
    ''' </summary>
    Private Sub ChangeButtonStyleDefault()
        btnShutter1Select.FlatStyle = FlatStyle.Flat
        btnShutter2Select.FlatStyle = FlatStyle.Flat
        btnShutter3Select.FlatStyle = FlatStyle.Flat
        btnShutter4Select.FlatStyle = FlatStyle.Flat
    End Sub

    ''' <summary>
    ''' Appends alarms, warnings and events to the coloured history. Once the box holds more than
    ''' 101 lines it is cleared completely, not trimmed. While frozen nothing is recorded and the
    ''' saved numbers stay as they were. An alarm still active at unfreeze is then recorded once.
    ''' </summary>
    Private Sub UpdateHistoryDisplay()

        Static lastAlarmNum As String             ' latest alarm message number received
        Static lastEventNum As String             ' latest event message number received

        ' Event reporting is separated from Alarm and Warning reporting as it is possible for Events to
        ' be sent concurrently with Warnings or Alarms.  An Alarm or a Warning will prevent further update
        ' of the history.  However, Events should be reported at all times.  If a distinction is ever 
        ' necessary, the Alarm and Warning reporting can be made distinct from each other, but it 
        ' is felt that the overhead of dealing with this at the present is not justified because 
        ' Alarms and Warnings do not occur so regularly as to require the override of an unfrozen 
        ' history display, or of an active warning message display.
        ' The content of an Event is no more critical than the content of the Warning Text or the 
        ' Alarm display and both need to be monitored as a matter of course.
        ' It is also possible, that soon, there will be a number of events that are used only for 
        ' maintenance, and these events may be too numerous to record in the history.
        ' On this basis, a user preference will be introduced to control the reporting of Events 
        ' in the history.  Alarm and Warning Preferences will also be introduced in due course to 
        ' control reporting of Warnings and Alarms.  It will be a manual control and NOT mode based.
        ' If any user wishes to disable the reporting of Events in a mode other than GOD mode, 
        ' he/she will need to lower the security level of each event in the Event Security Setup table 
        ' of the Setup Viewing and Editing PC software.

        If booHistoryFrozen Then
            Exit Sub

        Else

            ' Alarm reporting
            If booAlarmReportingDisabled = False Then

                ' check if alarm button is enabled in event manupulation
                ' also check to ensure this alarm has not yet been reported

                ' NB It is possible that the same time change may occur twice in quick succession if 
                ' the trap timer occurs twice in the same second (i.e. between same two time values in func)
                ' Avoid such smaa repetition by removing the sam e alarm number twice

                If ((shoAlarmNum <> "" And shoAlarmNum <> "0") And shoAlarmNum <> lastAlarmNum) Then

                    ' This alarm number is still written to the history but is not passed to
                    ' TrapAlarms.
                    If shoAlarmNum <> "6101" Then TrapAlarms()
                    ' Remembering the number stops an active alarm from being appended on every
                    ' tick. Only a change of alarm number adds another entry.
                    lastAlarmNum = shoAlarmNum

                    ' limit history size
                    If rtbAlarmHistory.Lines.Length > 101 Then rtbAlarmHistory.Text = ""

                    ' Moving the caret to the end makes SelectedText append. The newline goes in
                    ' only between entries, so the box never starts with a blank line.
                    rtbAlarmHistory.SelectionStart = rtbAlarmHistory.Text.Length
                    If rtbAlarmHistory.Text.Length > 0 Then rtbAlarmHistory.SelectedText = Environment.NewLine

                    ' The colour must be set before SelectedText so the inserted text takes it.
                    ' Alarms are red.
                    rtbAlarmHistory.SelectionColor = Color.Red
                    rtbAlarmHistory.SelectedText = "<" & TimeOfDay & ">" & strAlarmText
                    rtbAlarmHistory.ScrollToCaret()

                ElseIf shoAlarmNum = "" Then
                    ' update saved alarm number 
                    lastAlarmNum = shoAlarmNum
                End If

            End If

            ' Warning reporting
            If booWarningReportingDisabled = False Then

                ' Number of warnings are updated every 5 seconds so there is potential that more 
                ' than one warning generating status change that we haven't read(number of warnings don't 
                ' change based on change of status).

                If shoNumberOfWarnings <> 0 Then

                    ' limit history size
                    If rtbAlarmHistory.Lines.Length > 101 Then rtbAlarmHistory.Text = ""

                    ' Build warning array- 5 chars represent one warning. Because multow warnings can be read
                    WarningTexts = BuildWarningStatusString()

                    ' Warnings are read from index 1 to shoNumberOfWarnings. shoWarningNumbers and
                    ' strWarningTexts need at least that many entries above index 0.
                    For i As Integer = 1 To shoNumberOfWarnings
                        ' Only warnings absent from the previous update are posted. A warning that
                        ' clears and later returns is posted again.
                        If Not ((oldWarningList.Contains((shoWarningNumbers(i))))) Then

                            ' new warning message that has not been posted in previous update cycle
                            TrapWarnings(shoWarningNumbers(i))
                            rtbAlarmHistory.SelectionStart = rtbAlarmHistory.Text.Length
                            If rtbAlarmHistory.Text.Length > 0 Then rtbAlarmHistory.SelectedText = Environment.NewLine

                            ' The OLE value &HC0C0 gives red 192, green 192, blue 0, a dark yellow
                            ' for warnings.
                            rtbAlarmHistory.SelectionColor = ColorTranslator.FromOle(&HC0C0)
                            rtbAlarmHistory.SelectedText = "<" & TimeOfDay & ">" & shoWarningNumbers(i) + " - " & strWarningTexts(i)
                            rtbAlarmHistory.ScrollToCaret()
                        End If
                    Next

                    ' Refresh the old warning message list
                    oldWarningList.Clear()
                    ' The list now holds exactly the current warnings. The next update compares
                    ' against this set.
                    For x As Integer = 1 To shoNumberOfWarnings
                        oldWarningList.Add(shoWarningNumbers(x))
                    Next
                Else
                    ' With no active warnings the list is emptied. Any warning that appears
                    ' afterwards counts as new.
                    oldWarningList.Clear()
                End If
            Else
                ' With warning reporting disabled the list is also emptied. Once reporting
                ' resumes, every active warning is posted again.
                oldWarningList.Clear()

            End If

            ' Event reporting
            If booEventReportingDisabled = False Then            ' WE5128    Prevents reporting when disabled in user prefs

                ' An event is posted only when its number is non-zero and differs from the last
                ' one posted.
                If ((shoEventNum <> 0) And (shoEventNum <> lastEventNum)) Then

                    lastEventNum = shoEventNum

                    ' limit history size
                    If rtbAlarmHistory.Lines.Length > 101 Then rtbAlarmHistory.Text = ""

                    rtbAlarmHistory.SelectionStart = rtbAlarmHistory.Text.Length
                    If rtbAlarmHistory.Text.Length > 0 Then rtbAlarmHistory.SelectedText = Environment.NewLine

                    ' Events use the normal window text colour.
                    rtbAlarmHistory.SelectionColor = SystemColors.WindowText
                    rtbAlarmHistory.SelectedText = "<" & TimeOfDay & ">" & shoEventNum & " - " & strEventText
                    rtbAlarmHistory.ScrollToCaret()
                ElseIf shoEventNum = 0 Then
                    lastEventNum = shoEventNum
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Acts only when no manual shutters are fitted and the laser style is one of the three listed.
    ''' </summary>
    Private Sub pictBxShutterToRemote_Click(sender As Object, e As EventArgs) Handles pictBxShutterToRemote.Click

        ' only enable shutters to remote from here if there are no manual shutters fitted
        If Not shutterControl.booShutterFitted And (clsLaserSpec.byLaserStyle = clsLaserSpec.enumLaserStyle.hprFs1030 Or
            clsLaserSpec.byLaserStyle = clsLaserSpec.enumLaserStyle.hprFanSweep Or clsLaserSpec.byLaserStyle = clsLaserSpec.enumLaserStyle.hprRegenAmp) Then

            ' The caption decides the direction: Local hands the shutters to remote, Remote takes
            ' them back. The demand and actual values of intShuttersToRemote swap between 0 and
            ' 14.
            If pictBxShutterToRemote.Text.Contains(rs_frmMain_msmMode_ControlMode_Local_T) Then
                'These settings set the remote control mode
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varActual = 0
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varDemand = 14
                ' Both directions demand the laser off and clear the standby and on demands, so
                ' every change of control mode requests laser off.
                frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True
                frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
                frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False

            ElseIf pictBxShutterToRemote.Text.Contains(rs_frmMain_msmMode_ControlMode_Remote_T) Then
                'These settings set the local control mode
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varDemand = 0
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varActual = 14
                frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True
                frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
                frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False
            End If
        End If

    End Sub


#End Region

    ' stop all timers
    Private Sub frmStatusViewBasic_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Forms timers keep raising Tick until stopped, so each one is stopped while the form
        ' closes.
        tmrFreezeHistoryUpdate.Stop()

        threeSecondWaitTmr.Stop()
        tmrEventTrap.Stop()
        tmrThirtySeconds.Stop()
        threeSecondWaitTmr.Stop()
        twoSecondTimerDischarge.Stop()
    End Sub

End Class
