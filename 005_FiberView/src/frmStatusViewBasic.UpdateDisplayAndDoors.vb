' Refreshes the laser status form on each tick of tmrUpdateDisplay: the power or energy readout,
' safe-mode flashing, warning count, product name, temperature, run time, shutter button colours
' and the control-mode icon. For lasers without shutters it also runs a door and power-supply
' enable sequence. That sequence is shared between the update tick, openDoorsBtn_Click,
' threeSecondWaitTmr and twoSecondTimerDischarge through risingTrigger, enablePSURequest,
' timeoutCountEnablePSU, the intActivateShutters actual/demand pair and openDoorsBtn's own text,
' which later ticks read back as state. Hover handlers build tooltip text only when the pointer
' rests on a status control.
Imports FLCONST2
Imports FiberView.My.Resources

Partial Public Class frmStatusViewBasic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Static locals keep their values between ticks, so previousDisplayState remembers the last
    ''' display mode and booSafeModeFlashState the last flash phase.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrUpdateDisplay.Tick

        Static previousDisplayState As String
        Static booSafeModeFlashState As Boolean

        ' When the display mode changes, UpdatePowerDisplay runs here and again on the next
        ' statement, so the readout is refreshed on every tick regardless.
        If strDataDisplay <> previousDisplayState Then
            UpdatePowerDisplay()
            previousDisplayState = strDataDisplay
        End If

        UpdatePowerDisplay()

        ' FD10 only: queues two discrete zone reads through the communications task; their results
        ' are not used directly in this method.
        If clsLaserSpec.byLaserStyle = LaserConstants.LaserStyle.FD10 Then
            ' Read the discrete zone parameters 
            frmStart.ExecuteSingleCommunicationsTask("ReadDiscreteZoneParameter,7,1,1") ' protection off state
            frmStart.ExecuteSingleCommunicationsTask("ReadDiscreteZoneParameter,4,1,1") ' Laser active state
        End If

        ' Shutter displays are rebuilt only when the cached fitted flag disagrees with the value
        ' reported by the laser server connection.
        If shutterControl.booShutterFitted <> frmStart.LaserServerConnection.LaserData.boolShuttersFitted Then
            UpdateShutterDisplays()

        End If

        UpdateStatusLEDs()

        ' Active parameter set 0 is treated as safe mode; any other set hides the label
        ' immediately.
        If clsActiveSet.objActual <> 0 Then
            labSafeMode.Visible = False
            labSafeMode.Text = ""
        Else
            ' safeModeDelay delays the safe-mode label by 20 ticks in set 0. It is only
            ' incremented in this method, so a later return to set 0 starts flashing at once.
            If safeModeDelay < 20 Then
                labSafeMode.Text = ""
                safeModeDelay += 1
            Else
                labSafeMode.Visible = True
                ' Flipping the phase on each tick alternates the text between shown and blank, so
                ' one full flash cycle takes two ticks.
                booSafeModeFlashState = Not (booSafeModeFlashState)
                If booSafeModeFlashState Then
                    labSafeMode.Text = FiberViewResource.rs_SAFE_MODE
                    labSafeMode.ForeColor = Color.Red
                Else
                    labSafeMode.Text = ""
                End If
            End If


        End If

        ' Appends the count in brackets, e.g. three warnings gives the warnings text followed by "
        ' (3)"; zero shows the bare text.
        If shoNumberOfWarnings > 0 Then
            labWarnings.Text = FiberViewResource.rs_labWarnings_Warnings & " (" & shoNumberOfWarnings.ToString & ")"
        Else
            labWarnings.Text = FiberViewResource.rs_labWarnings_Warnings
        End If
        labPowerVal.Text = getFormattedLaserPower(clsLaserPower.objActual)
        labEnergyVal.Text = getFormattedLaserEnergy(clsLaserEnergy1.objActual)

        DoProductNameDisplayUpdate()

        ' Rounds to one decimal place, e.g. 23.46 is shown as "23.5".
        labTemperatureVal.Text = Format$(sinCaseTemperature, "0.0")

        labParameterSetVal.Text = clsActiveSet.objActual.ToString

        ' show the laser running time. 
        If clsLaserSpec.booRunTimersSupported Then
            ' The run timer status is read first so that douLaserOnTime holds the current value
            ' when it is formatted.
            frmStart.ReadRunTimerStatus()
            labLaserOnTimeVal.Text = ConvertMinutesToDaysHoursAndMinutes(douLaserOnTime)
        End If


        ' Styles are reset to default first, then each enabled shutter button is painted green.
        ' The selected shutter's colouring further down must come after this or it would be
        ' overwritten.
        ChangeButtonStyleDefault()

        If shutterControl.booShuttersEnabled(0) Then
            Me.btnShutter1Select.BackColor = Color.Green
        Else
            Me.btnShutter1Select.BackColor = SystemColors.WindowFrame
        End If
        If shutterControl.booShuttersEnabled(1) Then
            Me.btnShutter2Select.BackColor = Color.Green
        Else
            Me.btnShutter2Select.BackColor = SystemColors.WindowFrame
        End If
        If shutterControl.booShuttersEnabled(2) Then
            Me.btnShutter3Select.BackColor = Color.Green
        Else
            Me.btnShutter3Select.BackColor = SystemColors.WindowFrame
        End If
        If shutterControl.booShuttersEnabled(3) Then
            Me.btnShutter4Select.BackColor = Color.Green
        Else
            Me.btnShutter4Select.BackColor = SystemColors.WindowFrame
        End If
        ' The selected shutter button overrides the enabled colour: yellow while the open timer
        ' runs, red when open, otherwise green, and a standard flat style marks it. For example,
        ' intShuttersSelected = 2 with the shutter open turns btnShutter2Select red.
        If shutterControl.intShuttersSelected = 1 Then
            If shutterControl.boolShutterOpenTimerStarted Then
                Me.btnShutter1Select.BackColor = Color.Yellow
            Else : If shutterControl.boolShutterOpen = True Then
                    Me.btnShutter1Select.BackColor = Color.Red
                Else
                    Me.btnShutter1Select.BackColor = Color.Green
                End If
            End If

            Me.btnShutter1Select.FlatStyle = FlatStyle.Standard
        End If
        If shutterControl.intShuttersSelected = 2 Then
            If shutterControl.boolShutterOpenTimerStarted Then
                Me.btnShutter2Select.BackColor = Color.Yellow
            Else : If shutterControl.boolShutterOpen = True Then
                    Me.btnShutter2Select.BackColor = Color.Red
                Else
                    Me.btnShutter2Select.BackColor = Color.Green
                End If
            End If

            Me.btnShutter2Select.FlatStyle = FlatStyle.Standard
        End If
        If shutterControl.intShuttersSelected = 3 Then
            If shutterControl.boolShutterOpenTimerStarted Then
                Me.btnShutter3Select.BackColor = Color.Yellow
            Else : If shutterControl.boolShutterOpen = True Then
                    Me.btnShutter3Select.BackColor = Color.Red
                Else
                    Me.btnShutter3Select.BackColor = Color.Green
                End If
            End If
            Me.btnShutter3Select.FlatStyle = FlatStyle.Standard
        End If
        If shutterControl.intShuttersSelected = 4 Then
            If shutterControl.boolShutterOpenTimerStarted Then
                Me.btnShutter4Select.BackColor = Color.Yellow
            Else : If shutterControl.boolShutterOpen = True Then
                    Me.btnShutter4Select.BackColor = Color.Red
                Else
                    Me.btnShutter4Select.BackColor = Color.Green
                End If
            End If
            Me.btnShutter4Select.FlatStyle = FlatStyle.Standard
        End If

        ' Selection buttons are locked while a shutter is open, while the open timer runs, or when
        ' no shutter is enabled at all.
        If (shutterControl.boolShutterOpen = True) Or _
            (shutterControl.booShuttersEnabled.Contains(True) = False) Or _
            (shutterControl.boolShutterOpenTimerStarted = True) Then
            DisableShutterSelectionBtns(True)
        Else
            DisableShutterSelectionBtns(False)
        End If

        If shutterControl.booShutterFitted = True Then
            If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 Then
                ' The Tag string records which image is loaded, so the image, tag and text are
                ' reassigned only when the text lacks the mode word or the tag differs, not on
                ' every tick.
                If pictBxShutterToRemote.Text.Contains(FiberViewResource.rs_frmMain_msmMode_ControlMode_Local_T) = False Or Not "OperatorControl".Equals(pictBxShutterToRemote.Tag) Then
                    pictBxShutterToRemote.Image = My.Resources.OperatorControl
                    pictBxShutterToRemote.Tag = "OperatorControl"
                    pictBxShutterToRemote.Text = "Shutter " & FiberViewResource.rs_frmMain_msmMode_ControlMode_Local_T
                End If
            Else
                If pictBxShutterToRemote.Text.Contains(FiberViewResource.rs_frmMain_msmMode_ControlMode_Remote_T) = False Or Not "RemoteControl".Equals(pictBxShutterToRemote.Tag) Then
                    pictBxShutterToRemote.Image = My.Resources.RemoteControl
                    pictBxShutterToRemote.Tag = "RemoteControl"
                    pictBxShutterToRemote.Text = "Shutter " & FiberViewResource.rs_frmMain_msmMode_ControlMode_Remote_T
                End If
            End If

        End If

        ' No-shutter Turbo, TurboAir and ERL lasers show the safety card picture and report
        ' power-supply control mode instead of shutter mode.
        If shutterControl.booShutterFitted = False And _
            (clsLaserSpec.byLaserStyle = FiberViewClassLib.LaserStyle.Turbo Or _
            clsLaserSpec.byLaserStyle = FiberViewClassLib.LaserStyle.TurboAir Or _
            clsLaserSpec.byLaserStyle = FiberViewClassLib.LaserStyle.ERL) Then

            pictSafetyCardStatus.Visible = True
            If frmStart.LaserServerConnection.LaserData.isFd88 = True Then
                pictBxShutterToRemote.Visible = False
            Else
                pictBxShutterToRemote.Visible = True
            End If

            ' With remote control or a non-zero vhpConfiguration, the doors button is hidden
            ' before the standby logic below may show it again.
            If (frmStart.LaserServerConnection.LaserData.byteShuttersToRemote > 0 Or clsLaserSpec.vhpConfiguration > 0) Then
                openDoorsBtn.Visible = False
            End If

            If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 Then
                If pictBxShutterToRemote.Text.Contains(FiberViewResource.rs_frmMain_msmMode_ControlMode_Local_T) = False Or Not "OperatorControl".Equals(pictBxShutterToRemote.Tag) Then
                    pictBxShutterToRemote.Image = My.Resources.OperatorControl
                    pictBxShutterToRemote.Tag = "OperatorControl"
                    pictBxShutterToRemote.Text = "PSU " & FiberViewResource.rs_frmMain_msmMode_ControlMode_Local_T
                End If
            Else
                If pictBxShutterToRemote.Text.Contains(FiberViewResource.rs_frmMain_msmMode_ControlMode_Remote_T) = False Or Not "RemoteControl".Equals(pictBxShutterToRemote.Tag) Then
                    pictBxShutterToRemote.Image = My.Resources.RemoteControl
                    pictBxShutterToRemote.Tag = "RemoteControl"
                    pictBxShutterToRemote.Text = "PSU " & FiberViewResource.rs_frmMain_msmMode_ControlMode_Remote_T
                End If
            End If

            ' risingTrigger is held true while startup is in progress and cleared when the laser
            ' is off, which also stops a pending three-second wait. The standby block then acts
            ' once on the first tick after startup ends.
            If frmStart.LaserServerConnection.LaserData.booLaserStartup Then
                risingTrigger = True
            ElseIf frmStart.LaserServerConnection.LaserData.booLaserOff.varActual = True Then
                risingTrigger = False
                threeSecondWaitTmr.Enabled = False
            End If

            If frmStart.LaserServerConnection.LaserData.booLaserInStandby.varActual = True Then

                If frmStart.LaserServerConnection.LaserData.byteShuttersOpen = 0 Then

                    ' Rising edge: on the first standby tick after startup, the button is hidden
                    ' and the cross image is shown. Under local control the ramping message
                    ' appears and threeSecondWaitTmr starts; that timer later writes the enable
                    ' demand and re-enables the button.
                    If risingTrigger Then
                        If frmStart.LaserServerConnection.LaserData.booLaserStartup = False Then
                            risingTrigger = False
                            openDoorsBtn.Visible = False
                            pictSafetyCardStatus.Image = My.Resources.LASER_CROSS
                            If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 Then
                                noShutterTxt.Text = FiberViewResource.rs_laser_in_standby_ramping_power_supplies & "..."
                                threeSecondWaitTmr.Enabled = True
                            End If

                        End If

                    End If

                    ' Under remote control the enable is expected from outside, so the form only
                    ' shows the waiting message.
                    If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote > 0 Then
                        noShutterTxt.Text = FiberViewResource.rs_WaitingForExternalPsuEnable & "..."
                        pictSafetyCardStatus.Image = My.Resources.LASER_CROSS
                        openDoorsBtn.Visible = False
                    Else : If frmStart.LaserServerConnection.LaserData.booLaserStartup = False Then


                            If frmStart.LaserServerConnection.LaserData.byteShuttersOpen = 0 Then
                                ' While the discharge timer is running this block is skipped,
                                ' leaving the status text untouched until that timer changes the
                                ' button prompt.
                                If twoSecondTimerDischarge.Enabled = False Then

                                    ' Countdown armed by a click that requested enable (8 ticks).
                                    ' Each tick in which byteShuttersOpen is still zero decrements
                                    ' it; at 0 the request is withdrawn (actual 14, demand 0) and
                                    ' the button switches to the continue prompt.
                                    If enablePSURequest = True Then
                                        timeoutCountEnablePSU -= 1
                                        If timeoutCountEnablePSU <= 0 Then
                                            enablePSURequest = False
                                            timeoutCountEnablePSU = 0
                                            frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 14
                                            frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 0
                                            openDoorsBtn.FlatAppearance.BorderColor = Color.Orange
                                            openDoorsBtn.Text = FiberViewResource.rs_click_to_continue_after_closing_work_chamber_doors
                                        End If

                                        If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 And clsLaserSpec.vhpConfiguration > 0 Then
                                            openDoorsBtn.Visible = True

                                        End If

                                    End If

                                    ' The button's text serves as state: the continue prompt, set
                                    ' by the countdown above or by the discharge timer, means the
                                    ' doors may now be opened.
                                    If openDoorsBtn.Text = FiberViewResource.rs_click_to_continue_after_closing_work_chamber_doors Then
                                        noShutterTxt.Text = FiberViewResource.rs_doors_can_be_opened & "..."
                                    Else
                                        If frmStart.LaserServerConnection.LaserData.byteShuttersEnabled > 0 Then
                                            noShutterTxt.Text = FiberViewResource.rs_waiting_for_standby & "..."
                                        Else
                                            noShutterTxt.Text = FiberViewResource.rs_laser_ready & "..."
                                        End If
                                    End If

                                End If

                                ' The cross image is shown while byteShuttersEnabled is non-zero,
                                ' the tick image otherwise.
                                If frmStart.LaserServerConnection.LaserData.byteShuttersEnabled > 0 Then
                                    pictSafetyCardStatus.Image = My.Resources.LASER_CROSS
                                Else
                                    pictSafetyCardStatus.Image = My.Resources.LASER_TICK
                                End If


                            Else
                                ' If shutters are reported open here, the pending enable request
                                ' and its countdown are cleared so the countdown cannot later
                                ' withdraw the demand.
                                pictSafetyCardStatus.Image = My.Resources.LASER_TICK
                                noShutterTxt.Text = FiberViewResource.rs_laser_ready & "..."
                                If clsLaserSpec.vhpConfiguration > 0 Then
                                    openDoorsBtn.Visible = True
                                End If
                                enablePSURequest = False
                                timeoutCountEnablePSU = 0
                            End If

                        Else
                            openDoorsBtn.Visible = False

                        End If
                    End If
                Else
                    ' Standby with shutters open: the laser is shown ready, and the doors button
                    ' appears only under local control with vhpConfiguration 0.
                    pictSafetyCardStatus.Image = My.Resources.LASER_TICK
                    noShutterTxt.Text = FiberViewResource.rs_laser_ready & "..."
                    If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 And clsLaserSpec.vhpConfiguration = 0 Then
                        openDoorsBtn.Visible = True
                    Else
                        openDoorsBtn.Visible = False
                    End If

                End If
            Else
                ' Outside standby the doors button is hidden; the image and text depend only on
                ' whether the laser is on.
                openDoorsBtn.Visible = False
                If Not frmStart.LaserServerConnection.LaserData.booLaserOn.varActual Then
                    pictSafetyCardStatus.Image = My.Resources.LASER_CROSS
                    noShutterTxt.Text = FiberViewResource.rs_waiting_for_standby & "..."
                Else
                    pictSafetyCardStatus.Image = My.Resources.LASER_TICK
                    noShutterTxt.Text = FiberViewResource.rs_laser_on & "..."
                End If
            End If
        Else
            ' FD10 uses the doors button as an enable/disable toggle. Its BackColor, set here from
            ' PsuEnableState, is what openDoorsBtn_Click reads to choose the command it sends.
            If clsLaserSpec.byLaserStyle = FiberViewClassLib.LaserStyle.FD10 Then
                openDoorsBtn.Visible = True
                pictSafetyCardStatus.Visible = True
                pictBxShutterToRemote.Visible = False
                If frmStart.LaserServerConnection.LaserData.PsuEnableState.varActual Then
                    ' disable button style is shown
                    openDoorsBtn.BackColor = Color.Red
                    pictSafetyCardStatus.Image = My.Resources.LASER_TICK
                    noShutterTxt.Text = "Press to Disable..."
                Else
                    ' enable button style is shown
                    openDoorsBtn.BackColor = Color.Green
                    pictSafetyCardStatus.Image = My.Resources.LASER_CROSS
                    noShutterTxt.Text = "Press to Enable..."
                End If
            Else
                ' For other styles that have shutters, the PSU-specific indicators stay hidden.
                If shutterControl.booShutterFitted = False Then
                    pictBxShutterToRemote.Visible = False
                End If
                pictSafetyCardStatus.Visible = False
            End If

        End If

        ' The history display is refreshed last, after all status controls for this tick.
        UpdateHistoryDisplay()


    End Sub

    ''' <summary>
    ''' Copies the active set's save name into the label only when it differs. It then treats an
    ''' empty name and each listed placeholder literal as unnamed: it shows the current-language
    ''' placeholder and writes it back as the set's demand name, so any of these placeholders is
    ''' replaced by the current language's one.
    ''' </summary>
    Private Sub DoProductNameDisplayUpdate()

        If labProductVal.Text <> clsParameterSetData(clsActiveSet.objActual).clsSaveName.objActual Then
            labProductVal.Text = clsParameterSetData(clsActiveSet.objActual).clsSaveName.objActual
        End If
        If labProductVal.Text = "" Or labProductVal.Text = "No Name" Or labProductVal.Text = "Kein Name" _
            Or labProductVal.Text = "未命名" Or labProductVal.Text = "名前無" Then
            labProductVal.Text = FiberViewResource.rs_frmOldParameterEditor_No_Name
            clsParameterSetData(clsActiveSet.objActual).clsSaveName.objDemand = FiberViewResource.rs_frmOldParameterEditor_No_Name
        End If

    End Sub

    ''' <summary>
    ''' One-shot timer started by the rising-edge block in the update tick. It re-enables the doors
    ''' button and, under local control with no shutters open, writes the enable demand (actual 0,
    ''' demand 14) and shows the green before-opening prompt.
    ''' </summary>
    Private Sub threeSecondWaitTmr_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles threeSecondWaitTmr.Tick
        ' Three second timer after power supplies have been ramped up
        openDoorsBtn.Enabled = True
        If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 Then
            If frmStart.LaserServerConnection.LaserData.byteShuttersOpen = 0 Then
                frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 0
                frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 14
                openDoorsBtn.Text = FiberViewResource.rs_click_before_opening_work_chamber_doors
                openDoorsBtn.FlatAppearance.BorderColor = Color.Green
            End If
        End If
        ' Disables itself so the sequence runs once per rising edge.
        threeSecondWaitTmr.Enabled = False
    End Sub

    ''' <summary>
    ''' Click handler for the doors button. Its effect depends on laser style and on the current
    ''' shutter state, and on other styles it leaves the button disabled until a timer tick enables
    ''' it again.
    ''' </summary>
    Private Sub openDoorsBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openDoorsBtn.Click

        If clsLaserSpec.byLaserStyle = FiberViewClassLib.LaserStyle.FD10 Then
            ' disable the protection
            If openDoorsBtn.BackColor = Color.Green Then
                frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,7,1,1,1") ' protection off state
            ElseIf openDoorsBtn.BackColor = Color.Red Then
                frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,7,1,1,0") ' protection state enabled
            End If
        Else

            ' The button stays disabled until twoSecondTimerDischarge or threeSecondWaitTmr
            ' enables it, which blocks repeated clicks during a transition.
            openDoorsBtn.Enabled = False
            If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 Then
                ' Shutters open: withdraws the demand (actual 14, demand 0) and starts the
                ' discharge timer, which later switches the button to the continue prompt.
                If frmStart.LaserServerConnection.LaserData.byteShuttersOpen > 0 Then
                    frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 14
                    frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 0
                    openDoorsBtn.Text = FiberViewResource.rs_please_wait & "..."
                    openDoorsBtn.FlatAppearance.BorderColor = Color.Orange
                    twoSecondTimerDischarge.Enabled = True

                Else
                    ' No shutters open: requests enable and re-arms risingTrigger so the update
                    ' tick runs the rising-edge block. It also arms the 8-tick countdown that
                    ' withdraws the request if shutters never report open.
                    frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 0
                    frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 14
                    risingTrigger = True
                    openDoorsBtn.Text = FiberViewResource.rs_click_before_opening_work_chamber_doors
                    openDoorsBtn.FlatAppearance.BorderColor = Color.Green
                    timeoutCountEnablePSU = 8
                    enablePSURequest = True
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer: shows the continue prompt, which the update tick reads as "doors can be
    ''' opened", re-enables the button and stops itself.
    ''' </summary>
    Private Sub twoSecondTimerDischarge_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles twoSecondTimerDischarge.Tick

        openDoorsBtn.Text = FiberViewResource.rs_click_to_continue_after_closing_work_chamber_doors
        openDoorsBtn.Enabled = True
        twoSecondTimerDischarge.Enabled = False

    End Sub

    ''' <summary>
    ''' Every tick queues a ReadTimers task for laser control zone 1 through the scheduler rather
    ''' than executing it immediately.
    ''' </summary>
    Private Sub tmrThirtySeconds_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrThirtySeconds.Tick
        ' Update the number of hours that the laser has been on for
        frmStart.AddSchedulerTask("ReadTimers," & Format$(LaserConstants.LaserControlZones.LaserControlZone1, "") & ",1")

    End Sub

    ''' <summary>
    ''' Interlock, warning and alarm tooltips are each attached to a picture, a title label and a
    ''' status label. The text is built at hover time, so it reflects the state at that moment.
    ''' </summary>
    Private Sub picInterlockStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInterlockStatus.MouseHover
        ToolTip1.SetToolTip(picInterlockStatus, BuildInterlockStatusString)
    End Sub

    Private Sub labInterlocks_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labInterlocks.MouseHover
        ToolTip1.SetToolTip(labInterlocks, BuildInterlockStatusString)
    End Sub

    Private Sub labInterlockStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labInterlockStatus.MouseHover
        ToolTip1.SetToolTip(labInterlockStatus, BuildInterlockStatusString)
    End Sub

    Private Sub picWarningStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWarningStatus.MouseHover
        ToolTip1.SetToolTip(picWarningStatus, BuildWarningStatusString)
    End Sub

    Private Sub labWarnings_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labWarnings.MouseHover
        ToolTip1.SetToolTip(labWarnings, BuildWarningStatusString)
    End Sub

    Private Sub labWarningStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labWarningStatus.MouseHover
        ToolTip1.SetToolTip(labWarningStatus, BuildWarningStatusString)
    End Sub

    Private Sub picAlarmStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAlarmStatus.MouseHover
        ToolTip1.SetToolTip(picAlarmStatus, BuildAlarmStatusString)
    End Sub

    Private Sub labAlarms_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labAlarms.MouseHover
        ToolTip1.SetToolTip(labAlarms, BuildAlarmStatusString)
    End Sub

    Private Sub labAlarmStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labAlarmStatus.MouseHover
        ToolTip1.SetToolTip(labAlarmStatus, BuildAlarmStatusString)
    End Sub

    ''' <summary>
    ''' Runs the simulator first when it is active and power is in percent, so the value formatted
    ''' below is current.
    ''' </summary>
    Private Sub UpdatePowerDisplay()

        If booSimulatorOn And clsLaserSpec.booPowerInPercentage Then
            SimulateLaserPower()
        End If


        ' Only "Power" and "Energy" change the readout; any other mode leaves the previous text
        ' but still updates the colour below.
        Select Case strDataDisplay

            Case "Power"
                lblPowerDisplay.Text = getFormattedLaserPower(clsLaserPower.objActual)
                labDataDisplayUnits.Text = FiberViewResource.rs_PowerInWattsSymbol


            Case "Energy"
                lblPowerDisplay.Text = getFormattedLaserEnergy(clsLaserEnergy1.objActual)
                labDataDisplayUnits.Text = FiberViewResource.rs_EnergyInJoulesSymbol


        End Select

        ' The readout is drawn red while booLaserON is set and green otherwise, for both the value
        ' and its units.
        If booLaserON Then
            lblPowerDisplay.ForeColor = Color.Red
            labDataDisplayUnits.ForeColor = Color.Red
        Else
            lblPowerDisplay.ForeColor = Color.Green
            labDataDisplayUnits.ForeColor = Color.Green
        End If

    End Sub


End Class
