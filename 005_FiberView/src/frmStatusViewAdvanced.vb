' Shows the live status of the laser, refreshed by polling shared laser data. Load sets captions,
' font, layout and an initial power readout, then enables tmrUpdateDisplay. That timer's tick
' updates the readout, the status LEDs, SAFE MODE, the shutter buttons, and the door and PSU
' workflow for styles 1, 3, 129 and 4. The door workflow runs across openDoorsBtn_Click, the
' display tick and two one-shot timers (ramp and discharge). They hand off through risingTrigger,
' enablePSURequest, timeoutCountEnablePSU and the text of openDoorsBtn. Each step writes
' intActivateShutters in the shared LaserData, and FormClosing stops all four timers.
Imports FiberView.My.Resources

Public Class frmStatusViewAdvanced
    Private Enum BtnShuttGraphics
        ColorRed = 0
        ColorGreen = 1
        ColorYellow = 2
        MergeButtonsOneTwo = 3
        MergeButtonsThreeFour = 4
    End Enum

    Private sinCalculatedMaximumEnergy As Single = 10

    '********************************************************************
    'subroutine to write language strings
    '********************************************************************
    Private Sub WriteLanguageStringsAuto()
        'main display
        labSystem.Text = FiberViewResource.rs_System
        ' Captions come from FiberViewResource so the form follows the UI language; the status
        ' words written below (OFF, LOCAL, OK, No) are only starting values until UpdateStatusLEDs
        ' and the display tick replace them.
        labControl.Text = "MCIF " + FiberViewResource.rs_Control
        ' Style 130 uses the PSU row for the safety relay state; UpdateStatusLEDs keeps the same
        ' split, writing OK/ALERT for style 130 and REMOTE/LOCAL for other styles.
        If modLaserDefs.clsLaserSpec.byLaserStyle = 130 Then
            labPsu.Text = FiberViewResource.rs_SafetyRelayState
        Else
            labPsu.Text = "PSU " + FiberViewResource.rs_Control
        End If
        ' Placeholder states; the first display tick overwrites them through UpdateStatusLEDs.
        labSystemStatus.Text = FiberViewResource.rs_OFF
        labControlStatus.Text = FiberViewResource.rs_LOCAL

        labAlarms.Text = FiberViewResource.rs_Alarms
        labWarnings.Text = FiberViewResource.rs_Warnings
        labInterlocks.Text = FiberViewResource.rs_Interlocks

        labAlarmStatus.Text = FiberViewResource.rs_OK
        labWarningStatus.Text = FiberViewResource.rs_OK
        labInterlockStatus.Text = FiberViewResource.rs_OK

        labEPCStatus.Text = FiberViewResource.rs_OFF
        labEPC.Text = FiberViewResource.rs_EPC

        labPointingStatus.Text = FiberViewResource.rs_OFF
        labPointing.Text = FiberViewResource.rs_Alignment

        labDataDisplayUnits.Text = FiberViewResource.rs_PowerInWattsSymbol

        'shutter control
        btnShutter1Select.Text = FiberViewResource.rs_Shutter + " 1"
        btnShutter2Select.Text = FiberViewResource.rs_Shutter + " 2"
        btnShutter3Select.Text = FiberViewResource.rs_Shutter + " 3"
        btnShutter4Select.Text = FiberViewResource.rs_Shutter + " 4"

        ' The text of this picture box is used as state elsewhere: UpdateStatusLEDs and
        ' pictBxShutterToRemote_Click test it for the Local or Remote word, and the display tick
        ' rewrites it as "Shutter" or "PSU" plus that word.
        pictBxShutterToRemote.Text = "PSU" & Environment.NewLine & FiberViewResource.rs_LOCAL & Environment.NewLine & FiberViewResource.rs_labControl

        ' Left empty here; the display tick writes the door and PSU prompts into it for styles 1,
        ' 3, 129 and 4.
        noShutterTxt.Text = ""
        ' Door and PSU captions belong to the VHP rows, which Load hides when vhpConfiguration is
        ' not set.
        lblDoorsOpen.Text = FiberViewResource.rs_CabinetDoors
        lblDoorsOpenState.Text = FiberViewResource.rs_Open
        lblPSUsDischarged.Text = "PSUs " + FiberViewResource.rs_Discharged
        lblPSUsDischargedState.Text = FiberViewResource.rs_clsPrintReportString_No
        lblPSUsReady.Text = "PSUs " + FiberViewResource.rs_Status_Ready
        lblPSUsReadyStatus.Text = FiberViewResource.rs_clsPrintReportString_No
    End Sub

    ''' <summary>
    ''' Prepares the form once, in order: captions, display font, shutter layout, row visibility, a
    ''' first readout, a possible ramp trigger, and only then enables tmrUpdateDisplay, so the first
    ''' tick finds the layout already adjusted.
    ''' </summary>
    Private Sub frmStatusView_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        WriteLanguageStringsAuto()      'update language neutral text fields

        ' Static: the form keeps the collection, which a font drawn from it needs alive.
        Static pfc As New Drawing.Text.PrivateFontCollection()
        Dim FontFileStr As String

        ' The font file is taken from the executable's folder; if AddFontFile throws, the rest of
        ' this handler, including enabling tmrUpdateDisplay, does not run.
        FontFileStr = IO.Path.Combine(My.Application.Info.DirectoryPath, "arialn.ttf")
        pfc.AddFontFile(FontFileStr)
        ' Mono's libgdiplus draws no glyph of a private font; there the designer's Arial Narrow,
        ' which fontconfig gives an installed face, stays.
        If Type.GetType("Mono.Runtime") Is Nothing Then Me.lblPowerDisplay.Font = New Drawing.Font(pfc.Families(0), 60, FontStyle.Regular)

        ' With shutters fitted this swaps cell (1,1) of TableLayoutPanel3 for tlpShutters and sets
        ' labPsu's text before the visibility rules below act on the PSU row.
        UpdateShutterDisplays()

        ' The pointing LED, caption and state are shown only when a pointing diode is fitted.
        picPointingStatus.Visible = clsLaserSpec.booPointingDiodeFitted
        labPointing.Visible = clsLaserSpec.booPointingDiodeFitted
        labPointingStatus.Visible = clsLaserSpec.booPointingDiodeFitted

        ' VHP layouts give each row of TableLayoutPanel7 a 20 percent height so the door and PSU
        ' rows are visible.
        If clsLaserSpec.vhpConfiguration Then
            Dim RowNum As Integer
            For RowNum = 0 To TableLayoutPanel7.RowCount - 1
                TableLayoutPanel7.RowStyles(RowNum).SizeType = SizeType.Percent
                TableLayoutPanel7.RowStyles(RowNum).Height = 20 'percent
            Next
        Else
            ' Without VHP, rows 1 and 2 are collapsed to zero absolute height and the door,
            ' discharged and ready controls are hidden.
            TableLayoutPanel7.RowStyles(1).SizeType = SizeType.Absolute
            TableLayoutPanel7.RowStyles(1).Height = 0

            TableLayoutPanel7.RowStyles(2).SizeType = SizeType.Absolute
            TableLayoutPanel7.RowStyles(2).Height = 0

            picDoorsOpen.Visible = False
            lblDoorsOpen.Visible = False
            lblDoorsOpenState.Visible = False
            picPSUsDischarged.Visible = False
            lblPSUsDischarged.Visible = False
            lblPSUsDischargedState.Visible = False
            picPSUsReady.Visible = False
            lblPSUsReady.Visible = False
            lblPSUsReadyStatus.Visible = False

            ' FD88 also hides the PSU status row.
            If frmStart.LaserServerConnection.LaserData.isFd88 Then
                picPsuStatus.Visible = False
                labPsu.Visible = False
                labPsuStatus.Visible = False
            End If
        End If

        ' Gives the readout a value before the first tick.
        UpdatePowerDisplay()

        'FD88 only 'need to activate shutters to remote here if laser in standby and not ON as otherwise this has no effect
        If shutterControl.booShutterFitted = False And (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3 Or clsLaserSpec.byLaserStyle = 129) Then
            If frmStart.LaserServerConnection.LaserData.booLaserInStandby.varActual Then
                If frmStart.LaserServerConnection.LaserData.byteShuttersOpen = 0 Then
                    risingTrigger = True
                End If
            End If
        End If

        ' From here on tmrUpdateDisplay_Tick drives all status changes.
        tmrUpdateDisplay.Enabled = True

        ' For VHP the door button stays hidden; the tick hides it again for these styles.
        If clsLaserSpec.vhpConfiguration > 0 Then
            openDoorsBtn.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Set by Load, by a startup seen on a tick, or by a door click on closed shutters; in standby
    ''' with shutters closed and startup finished, the tick clears it and, under local control,
    ''' starts threeSecondTmrRamp. A tick that sees the laser off clears it and stops that timer.
    ''' </summary>
    Private risingTrigger As Boolean = False
    ''' <summary>
    ''' Countdown in display ticks, set to 8 by a door click on closed shutters. It only counts in
    ''' the tick's local standby path, and at zero the enable request times out.
    ''' </summary>
    Private timeoutCountEnablePSU As Byte = 0
    ''' <summary>
    ''' True from a door click on closed shutters until the countdown runs out.
    ''' </summary>
    Private enablePSURequest As Boolean = False
    ''' <summary>
    ''' Counts display ticks spent with active set 0; after 20 of them SAFE MODE begins to flash. It
    ''' is not reset when the active set changes, so a later return to set 0 flashes without the
    ''' delay.
    ''' </summary>
    Private safeModeDelay As Integer = 0

    ''' <summary>
    ''' Copies boolShuttersFitted into shutterControl and shows or hides the four select buttons and
    ''' the remote picture. With shutters fitted, any nonzero byteShuttersOpen marks the shutters
    ''' open. The tick calls this again whenever the fitted flag changes.
    ''' </summary>
    Private Sub UpdateShutterDisplays()
        shutterControl.booShutterFitted = frmStart.LaserServerConnection.LaserData.boolShuttersFitted

        If shutterControl.booShutterFitted = False Then
            btnShutter1Select.Visible = False
            btnShutter2Select.Visible = False
            btnShutter3Select.Visible = False
            btnShutter4Select.Visible = False
            pictBxShutterToRemote.Visible = False
        Else
            btnShutter1Select.Visible = True
            btnShutter2Select.Visible = True
            btnShutter3Select.Visible = True
            btnShutter4Select.Visible = True
            pictBxShutterToRemote.Visible = True

            If frmStart.LaserServerConnection.LaserData.byteShuttersOpen > 0 Then
                shutterControl.boolShutterOpen = True
            Else
                shutterControl.boolShutterOpen = False
            End If

            'delete PSU remote button, add new button
            labPsu.Text = FiberViewResource.rs_Shutter + " " + FiberViewResource.rs_Control
            ' Whatever sits in cell (1,1) is removed and tlpShutters docked there; after the first
            ' swap that cell already holds tlpShutters, so a repeat call re-adds the same panel.
            TableLayoutPanel3.Controls.Remove(TableLayoutPanel3.GetControlFromPosition(1, 1))
            TableLayoutPanel3.Controls.Add(tlpShutters, 1, 1)
            tlpShutters.Dock = DockStyle.Fill
        End If
    End Sub

    ''' <summary>
    ''' Each select handler flattens all four buttons, raises the clicked one and stores its number
    ''' (1 to 4) in intShuttersSelected. The tick then re-applies that raised style and colours the
    ''' button yellow, red or green.
    ''' </summary>
    Private Sub btnShutter1Select_Click(sender As Object, e As EventArgs) Handles btnShutter1Select.Click
        ChangeButtonStyleDefault()
        btnShutter1Select.FlatStyle = FlatStyle.Standard
        shutterControl.intShuttersSelected = 1
    End Sub
    Private Sub btnShutter2Select_Click(sender As Object, e As EventArgs) Handles btnShutter2Select.Click
        ChangeButtonStyleDefault()
        btnShutter2Select.FlatStyle = FlatStyle.Standard
        shutterControl.intShuttersSelected = 2
    End Sub
    Private Sub btnShutter3Select_Click(sender As Object, e As EventArgs) Handles btnShutter3Select.Click
        ChangeButtonStyleDefault()
        btnShutter3Select.FlatStyle = FlatStyle.Standard
        shutterControl.intShuttersSelected = 3
    End Sub
    Private Sub btnShutter4Select_Click(sender As Object, e As EventArgs) Handles btnShutter4Select.Click
        ChangeButtonStyleDefault()
        btnShutter4Select.FlatStyle = FlatStyle.Standard
        shutterControl.intShuttersSelected = 4
    End Sub

    'Logs events for laser state changes
    Private Sub tmrEventTrap_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrEventTrap.Tick
        ' Holds the last logged state between ticks so that each transition is trapped only once.
        Static laserState As modLaserDefs.eLaserState

        ' States are tested in the order ON, OFF, STARTING, STANDBY, and only the first true flag
        ' counts. ON and OFF are logged with numbers 3 and 4 as both an event and a system event;
        ' STARTING and STANDBY, 5 and 6, as events only. Each number is stored before its Trap
        ' call, which takes no argument.
        If booLaserON = True Then
            If laserState <> eLaserState.cLaserON Then
                laserState = eLaserState.cLaserON
                shoEventNum = 3
                TrapEvents()
                shoSystemEventNum = 3
                TrapSystemEvents()
            End If
        ElseIf booLaserOFF Then
            If laserState <> Nothing Then
                laserState = eLaserState.cLaserOFF
                shoEventNum = 4
                TrapEvents()
                shoSystemEventNum = 4
                TrapSystemEvents()
            End If
        ElseIf booLaserSTARTING Then
            If laserState <> eLaserState.cLaserSTARTING Then
                laserState = eLaserState.cLaserSTARTING
                shoEventNum = 5
                TrapEvents()
            End If
        ElseIf booLaserInStandby = True Then
            If laserState <> eLaserState.cLaserSTANDBY Then
                laserState = eLaserState.cLaserSTANDBY
                shoEventNum = 6
                TrapEvents()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Main poll of the form. It refreshes the readout and requests zone parameters for style 4. It
    ''' rebuilds the shutter layout if the fitted flag changed, then updates LEDs and SAFE MODE and
    ''' colours the shutter buttons. Last it runs the door and PSU workflow for the unshuttered
    ''' styles or the enable toggle for style 4.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrUpdateDisplay.Tick
        Static latestDataDisplay As String
        Static laserStateStartDisplayFlashOn As Boolean

        'read actual value 
        If strDataDisplay <> latestDataDisplay Then
            UpdatePowerDisplay()
            latestDataDisplay = strDataDisplay
        End If
        UpdatePowerDisplay()

        ' Zone parameter 7 is the one openDoorsBtn_Click sets to 1 or 0 for this style; it and
        ' parameter 4 are requested again on each tick.
        If clsLaserSpec.byLaserStyle = 4 Then
            frmStart.ExecuteSingleCommunicationsTask("ReadDiscreteZoneParameter,7,1,1")
            frmStart.ExecuteSingleCommunicationsTask("ReadDiscreteZoneParameter,4,1,1")
        End If

        ' Rebuilds buttons and layout only when the server's fitted flag differs from the copy in
        ' shutterControl.
        If shutterControl.booShutterFitted <> frmStart.LaserServerConnection.LaserData.boolShuttersFitted Then
            UpdateShutterDisplays()
        End If

        ' UpdateStatusLEDs reads pictBxShutterToRemote.Text before this tick rewrites it below, so
        ' a PSU local/remote change reaches the PSU LED one tick later.
        UpdateStatusLEDs()

        Dim byteShutterStatus As Byte

        ' A nonzero active set hides the label at once. For set 0, the first 20 ticks show
        ' nothing, then the text toggles on each tick, so SAFE MODE appears in red on alternate
        ' ticks.
        If clsActiveSet.objActual <> 0 Then
            labSafeMode.Visible = False
            labSafeMode.Text = ""
        Else
            If safeModeDelay < 20 Then 'flash safemode with certain delay
                labSafeMode.Text = ""
                safeModeDelay += 1
            Else
                labSafeMode.Visible = True 'this is seen by other forms
                laserStateStartDisplayFlashOn = Not laserStateStartDisplayFlashOn
                If laserStateStartDisplayFlashOn Then
                    labSafeMode.Text = FiberViewResource.rs_SAFE_MODE
                    labSafeMode.ForeColor = Color.Red
                Else
                    labSafeMode.Text = ""
                End If

            End If

        End If

        ' Example: three warnings give "Warnings (3)", using rs_labWarnings_Warnings rather than
        ' the rs_Warnings caption set at load.
        If shoNumberOfWarnings > 0 Then
            labWarnings.Text = FiberViewResource.rs_labWarnings_Warnings + " (" + shoNumberOfWarnings.ToString + ")"
        Else
            labWarnings.Text = FiberViewResource.rs_labWarnings_Warnings
        End If

        ' All buttons are flattened on each tick and only the selected one is raised again below,
        ' so the raised style follows intShuttersSelected rather than only the last click.
        ChangeButtonStyleDefault()

        ' Bits &H2, &H4, &H8 and &H10 of byteShuttersToRemote belong to shutters 1 to 4; bit 0 is
        ' not read. Example: a value of 6 marks shutters 1 and 2 as remote and leaves 3 and 4
        ' local.
        byteShutterStatus = frmStart.LaserServerConnection.LaserData.byteShuttersToRemote
        ' An enabled shutter is green with a remote or local image from its bit; a disabled one
        ' gets the default colour and the Enable image.
        If shutterControl.booShuttersEnabled(0) Then
            btnShutter1Select.BackColor = Color.Green
            If (byteShutterStatus And &H2) <> &H0 Then
                btnShutter1Select.Image = My.Resources.shutterEnableRemote
            Else
                btnShutter1Select.Image = My.Resources.shutterEnableLocal
            End If
        Else
            btnShutter1Select.BackColor = SystemColors.Control
            btnShutter1Select.Image = My.Resources.Enable
        End If

        If shutterControl.booShuttersEnabled(1) Then
            btnShutter2Select.BackColor = Color.Green
            If (byteShutterStatus And &H4) <> &H0 Then
                btnShutter2Select.Image = My.Resources.shutterEnableRemote
            Else
                btnShutter2Select.Image = My.Resources.shutterEnableLocal
            End If
        Else
            btnShutter2Select.BackColor = SystemColors.Control
            btnShutter2Select.Image = My.Resources.Enable
        End If

        If shutterControl.booShuttersEnabled(2) Then
            btnShutter3Select.BackColor = Color.Green
            If (byteShutterStatus And &H8) <> &H0 Then
                btnShutter3Select.Image = My.Resources.shutterEnableRemote
            Else
                btnShutter3Select.Image = My.Resources.shutterEnableLocal
            End If
        Else
            btnShutter3Select.BackColor = SystemColors.Control
            btnShutter3Select.Image = My.Resources.Enable
        End If

        If shutterControl.booShuttersEnabled(3) Then
            btnShutter4Select.BackColor = Color.Green
            If (byteShutterStatus And &H10) <> &H0 Then
                btnShutter4Select.Image = My.Resources.shutterEnableRemote
            Else
                btnShutter4Select.Image = My.Resources.shutterEnableLocal
            End If
        Else
            btnShutter4Select.BackColor = SystemColors.Control
            btnShutter4Select.Image = My.Resources.Enable
        End If

        ' The selected shutter overrides that colour: yellow while the open timer runs, which
        ' takes precedence over red for an open shutter, and green otherwise.
        If shutterControl.intShuttersSelected = 1 Then
            If shutterControl.boolShutterOpenTimerStarted = True Then
                btnShutter1Select.BackColor = Color.Yellow
            ElseIf shutterControl.boolShutterOpen Then
                btnShutter1Select.BackColor = Color.Red
            Else
                btnShutter1Select.BackColor = Color.Green
            End If
            btnShutter1Select.FlatStyle = FlatStyle.Standard
        End If

        If shutterControl.intShuttersSelected = 2 Then
            If shutterControl.boolShutterOpenTimerStarted = True Then
                btnShutter2Select.BackColor = Color.Yellow
            ElseIf shutterControl.boolShutterOpen Then
                btnShutter2Select.BackColor = Color.Red
            Else
                btnShutter2Select.BackColor = Color.Green
            End If
            btnShutter2Select.FlatStyle = FlatStyle.Standard
        End If

        If shutterControl.intShuttersSelected = 3 Then
            If shutterControl.boolShutterOpenTimerStarted = True Then
                btnShutter3Select.BackColor = Color.Yellow
            ElseIf shutterControl.boolShutterOpen Then
                btnShutter3Select.BackColor = Color.Red
            Else
                btnShutter3Select.BackColor = Color.Green
            End If
            btnShutter3Select.FlatStyle = FlatStyle.Standard
        End If

        If shutterControl.intShuttersSelected = 4 Then
            If shutterControl.boolShutterOpenTimerStarted = True Then
                btnShutter4Select.BackColor = Color.Yellow
            ElseIf shutterControl.boolShutterOpen Then
                btnShutter4Select.BackColor = Color.Red
            Else
                btnShutter4Select.BackColor = Color.Green
            End If
            btnShutter4Select.FlatStyle = FlatStyle.Standard
        End If

        ' Selection is locked while a shutter is open, while the open timer runs, or when no
        ' shutter is enabled.
        If shutterControl.boolShutterOpen Or shutterControl.booShuttersEnabled.Contains(True) = False Or shutterControl.boolShutterOpenTimerStarted = True Then
            DisableShutterSelectionBtns(True)
        Else
            DisableShutterSelectionBtns(False)
        End If

        ' With shutters fitted the picture shows remote whenever any shutter is remote. Image, Tag
        ' and Text are rewritten only when Text or Tag disagrees with the wanted mode, which
        ' avoids resetting the image on each tick.
        If shutterControl.booShutterFitted Then
            If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 Then
                If (Not pictBxShutterToRemote.Text.Contains(FiberViewResource.rs_frmMain_msmMode_ControlMode_Local_T)) Or Not "OperatorControl".Equals(pictBxShutterToRemote.Tag) Then
                    pictBxShutterToRemote.Image = My.Resources.OperatorControl
                    pictBxShutterToRemote.Tag = "OperatorControl"
                    pictBxShutterToRemote.Text = "Shutter " & FiberViewResource.rs_frmMain_msmMode_ControlMode_Local_T
                End If
            Else
                If (Not pictBxShutterToRemote.Text.Contains(FiberViewResource.rs_frmMain_msmMode_ControlMode_Remote_T)) Or Not "RemoteControl".Equals(pictBxShutterToRemote.Tag) Then
                    pictBxShutterToRemote.Image = My.Resources.RemoteControl
                    pictBxShutterToRemote.Tag = "RemoteControl"
                    pictBxShutterToRemote.Text = "Shutter " & FiberViewResource.rs_frmMain_msmMode_ControlMode_Remote_T
                End If
            End If
        End If

        ' Unshuttered styles 1, 3 and 129 use the picture for PSU local/remote control, except
        ' FD88, which hides it.
        If shutterControl.booShutterFitted = False And (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3 Or clsLaserSpec.byLaserStyle = 129) Then
            If frmStart.LaserServerConnection.LaserData.isFd88 Then
                pictBxShutterToRemote.Visible = False
            Else
                pictBxShutterToRemote.Visible = True
            End If

            ' Any remote shutter or a VHP layout hides the door button here; later branches in
            ' this tick can show it again.
            If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote > 0 Or clsLaserSpec.vhpConfiguration > 0 Then
                openDoorsBtn.Visible = False
            End If

            ' Same local/remote switch as above, but prefixed "PSU"; pictBxShutterToRemote_Click
            ' reads this text to choose which way to toggle.
            If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 Then
                If (Not pictBxShutterToRemote.Text.Contains(FiberViewResource.rs_frmMain_msmMode_ControlMode_Local_T)) Or Not "OperatorControl".Equals(pictBxShutterToRemote.Tag) Then
                    pictBxShutterToRemote.Image = My.Resources.OperatorControl
                    pictBxShutterToRemote.Tag = "OperatorControl"
                    pictBxShutterToRemote.Text = "PSU " & FiberViewResource.rs_frmMain_msmMode_ControlMode_Local_T
                End If
            Else
                If (Not pictBxShutterToRemote.Text.Contains(FiberViewResource.rs_frmMain_msmMode_ControlMode_Remote_T)) Or Not "RemoteControl".Equals(pictBxShutterToRemote.Tag) Then
                    pictBxShutterToRemote.Image = My.Resources.RemoteControl
                    pictBxShutterToRemote.Tag = "RemoteControl"
                    pictBxShutterToRemote.Text = "PSU " & FiberViewResource.rs_frmMain_msmMode_ControlMode_Remote_T
                End If
            End If

            ' A startup arms the ramp trigger; a reported off disarms it and cancels a ramp that
            ' has not fired yet.
            If frmStart.LaserServerConnection.LaserData.booLaserStartup Then
                risingTrigger = True
            ElseIf frmStart.LaserServerConnection.LaserData.booLaserOff.varActual = True Then
                risingTrigger = False
                threeSecondTmrRamp.Enabled = False
            End If

            ' The safety card picture is shown for these styles; its tick or cross image is chosen
            ' below.
            pictSafetyCardStatus.Visible = True
            If frmStart.LaserServerConnection.LaserData.booLaserInStandby.varActual = True Then
                If frmStart.LaserServerConnection.LaserData.byteShuttersOpen = 0 Then 'shutters not open           
                    '####################### ramp up power anyway, but wait for doors to open before starting laser.
                    If risingTrigger Then 'This starts ramping down when laser in standby
                        ' The trigger waits while startup is still reported and is consumed on the
                        ' first standby tick after it. Consuming it hides the door button and
                        ' shows a cross. Under local control it starts the ramp timer, whose tick
                        ' writes intActivateShutters.
                        If frmStart.LaserServerConnection.LaserData.booLaserStartup = False Then
                            risingTrigger = False
                            openDoorsBtn.Visible = False
                            pictSafetyCardStatus.Image = My.Resources.LASER_CROSS
                            If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 Then
                                noShutterTxt.Text = FiberViewResource.rs_laser_in_standby_ramping_power_supplies & "..."
                                threeSecondTmrRamp.Enabled = True 'timer calls the ramp
                            End If
                        End If
                    End If

                    ' With PSU control remote the operator must enable the external PSU, so the
                    ' door button stays hidden.
                    If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote > 0 Then
                        'inform user here to enable the external PSU control
                        noShutterTxt.Text = FiberViewResource.rs_WaitingForExternalPsuEnable + "..."
                        pictSafetyCardStatus.Image = My.Resources.LASER_CROSS
                        openDoorsBtn.Visible = False
                    Else
                        If frmStart.LaserServerConnection.LaserData.booLaserStartup = False Then
                            If frmStart.LaserServerConnection.LaserData.byteShuttersOpen = 0 Then
                                ' While the discharge timer is pending this block is skipped, so
                                ' the countdown pauses and the prompt is not changed until that
                                ' timer has fired.
                                If twoSecondTimerDischarge.Enabled = False Then
                                    ' Example: a door click sets the count to 8 and each tick here
                                    ' subtracts one. On the eighth tick it reaches 0, the request
                                    ' is dropped, and intActivateShutters gets actual 14 and
                                    ' demand 0, the reverse of the click's write. The button then
                                    ' asks to continue after the doors are closed.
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
                                        ' The button stays visible while a request is pending,
                                        ' under local control without VHP.
                                        If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 And clsLaserSpec.vhpConfiguration = 0 Then
                                            openDoorsBtn.Visible = True
                                        End If
                                    End If
                                    ' The prompt follows the button's own text. The
                                    ' continue-after-closing text means the doors can be opened.
                                    ' Otherwise a nonzero enabled-shutter count means waiting for
                                    ' standby, and zero means ready.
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

                                ' The safety card shows a cross while any shutter is enabled and a
                                ' tick when none is.
                                If frmStart.LaserServerConnection.LaserData.byteShuttersEnabled > 0 Then
                                    pictSafetyCardStatus.Image = My.Resources.LASER_CROSS
                                Else
                                    pictSafetyCardStatus.Image = My.Resources.LASER_TICK
                                End If
                            Else
                                ' Shown as ready with a tick; the enable request and its countdown
                                ' are cleared.
                                pictSafetyCardStatus.Image = My.Resources.LASER_TICK
                                noShutterTxt.Text = FiberViewResource.rs_laser_ready & "..."
                                If clsLaserSpec.vhpConfiguration > 0 Then
                                    openDoorsBtn.Visible = True
                                End If

                                enablePSURequest = False
                                timeoutCountEnablePSU = 0
                            End If
                        Else
                            ' During startup the door button is hidden.
                            openDoorsBtn.Visible = False
                        End If
                    End If
                Else 'shutters are open
                    ' With shutters open in standby the laser is reported ready.
                    pictSafetyCardStatus.Image = My.Resources.LASER_TICK
                    noShutterTxt.Text = FiberViewResource.rs_laser_ready & "..."
                    If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 And clsLaserSpec.vhpConfiguration = 0 Then
                        openDoorsBtn.Visible = True 'always allow door click to allow shutters to be opened by safety card 
                    Else
                        openDoorsBtn.Visible = False
                    End If
                End If
            Else 'laser not in standby
                ' Outside standby the door button is hidden. The card shows a tick with "laser on"
                ' when the laser is on, or a cross while waiting for standby.
                openDoorsBtn.Visible = False
                If Not frmStart.LaserServerConnection.LaserData.booLaserOn.varActual Then
                    pictSafetyCardStatus.Image = My.Resources.LASER_CROSS
                    noShutterTxt.Text = FiberViewResource.rs_waiting_for_standby & "..."
                Else
                    pictSafetyCardStatus.Image = My.Resources.LASER_TICK
                    noShutterTxt.Text = FiberViewResource.rs_laser_on & "..."
                End If

            End If
        ElseIf clsLaserSpec.byLaserStyle = 4 Then
            ' Style 4 uses openDoorsBtn as an enable toggle whose BackColor holds the state: red
            ' when PsuEnableState is on (press to disable), green when off. openDoorsBtn_Click
            ' reads that colour to choose the value to send.
            openDoorsBtn.Visible = True
            pictSafetyCardStatus.Visible = True
            pictBxShutterToRemote.Visible = False
            If frmStart.LaserServerConnection.LaserData.PsuEnableState.varActual Then
                openDoorsBtn.BackColor = Color.Red
                pictSafetyCardStatus.Image = My.Resources.LASER_TICK
                noShutterTxt.Text = "Press to Disable..."
            Else
                openDoorsBtn.BackColor = Color.Green
                pictSafetyCardStatus.Image = My.Resources.LASER_CROSS
                noShutterTxt.Text = "Press to Enable..."
            End If
        Else
            ' Other styles hide the safety card, and hide the remote picture only when no shutters
            ' are fitted.
            If shutterControl.booShutterFitted = False Then
                pictBxShutterToRemote.Visible = False
            End If
            pictSafetyCardStatus.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' One-shot: re-enables the door button the click disabled and turns itself off at the end.
    ''' Under local control with shutters still closed it writes intActivateShutters actual 0 and
    ''' demand 14 and asks the operator to click before opening the doors.
    ''' </summary>
    Private Sub threeSecondTmrRamp_Tick(sender As Object, e As EventArgs) Handles threeSecondTmrRamp.Tick
        openDoorsBtn.Enabled = True
        If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 Then
            If frmStart.LaserServerConnection.LaserData.byteShuttersOpen = 0 Then
                frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 0
                frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 14
                openDoorsBtn.Text = FiberViewResource.rs_click_before_opening_work_chamber_doors
                openDoorsBtn.FlatAppearance.BorderColor = Color.Green
            End If
        End If
        threeSecondTmrRamp.Enabled = False
    End Sub

    ''' <summary>
    ''' Style 4 sends zone parameter 7 as 1 when the button is green and 0 when red; any other
    ''' colour sends nothing. Other styles disable the button until a timer tick re-enables it. Open
    ''' shutters get actual 14/demand 0 and start the discharge timer. Closed shutters get actual
    ''' 0/demand 14, arm risingTrigger and start the 8-tick enable timeout. With any shutter remote
    ''' nothing is written.
    ''' </summary>
    Private Sub openDoorsBtn_Click(sender As Object, e As EventArgs) Handles openDoorsBtn.Click
        'opens up shutter that is connected to safety circuit. Once laser is switched on this is then allowed to go into starting mode.

        If clsLaserSpec.byLaserStyle = 4 Then
            If openDoorsBtn.BackColor = Color.Green Then
                frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,7,1,1,1")
            ElseIf openDoorsBtn.BackColor = Color.Red Then
                frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,7,1,1,0")
            End If
        Else
            openDoorsBtn.Enabled = False
            'shutters to remote is 0, activate shutter 1        
            If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote = 0 Then
                If frmStart.LaserServerConnection.LaserData.byteShuttersOpen > 0 Then
                    ' Open shutters: the write is reversed, and the discharge timer later restores
                    ' the button with the continue text.
                    frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 14
                    frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 0
                    openDoorsBtn.Text = FiberViewResource.rs_please_wait & "..."
                    openDoorsBtn.FlatAppearance.BorderColor = Color.Orange
                    twoSecondTimerDischarge.Enabled = True
                Else
                    ' Closed shutters: risingTrigger makes the next standby tick start the ramp
                    ' timer, which re-enables this button.
                    frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 0
                    frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 14
                    risingTrigger = True
                    openDoorsBtn.Text = FiberViewResource.rs_click_before_opening_work_chamber_doors
                    openDoorsBtn.FlatAppearance.BorderColor = Color.Green
                    timeoutCountEnablePSU = 8
                    enablePSURequest = True 'use a timeout to set the psu back to external available in case the operator is playing silly buggers
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' One-shot: sets the continue-after-closing text, which the display tick reads to show that
    ''' the doors can be opened, then re-enables the button and stops.
    ''' </summary>
    Private Sub twoSecondTimerDischarge_Tick(sender As Object, e As EventArgs) Handles twoSecondTimerDischarge.Tick
        openDoorsBtn.Text = FiberViewResource.rs_click_to_continue_after_closing_work_chamber_doors
        openDoorsBtn.Enabled = True
        twoSecondTimerDischarge.Enabled = False
    End Sub

    ''' <summary>
    ''' The tooltip text is rebuilt on each hover so it reflects the current interlocks; three
    ''' controls per category share the same builder.
    ''' </summary>
    Private Sub picInterlockStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInterlockStatus.MouseHover
        ToolTip1.SetToolTip(picInterlockStatus, BuildInterlockStatusString())
    End Sub
    Private Sub labInterlocks_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labInterlocks.MouseHover
        ToolTip1.SetToolTip(labInterlocks, BuildInterlockStatusString())
    End Sub
    Private Sub labInterlockStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labInterlockStatus.MouseHover
        ToolTip1.SetToolTip(labInterlockStatus, BuildInterlockStatusString())
    End Sub

    Private Sub picWarningStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWarningStatus.MouseHover
        ToolTip1.SetToolTip(picWarningStatus, BuildWarningStatusString())
    End Sub
    Private Sub labWarnings_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labWarnings.MouseHover
        ToolTip1.SetToolTip(labWarnings, BuildWarningStatusString())
    End Sub
    Private Sub labWarningStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labWarningStatus.MouseHover
        ToolTip1.SetToolTip(labWarningStatus, BuildWarningStatusString())
    End Sub

    Private Sub picAlarmStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAlarmStatus.MouseHover
        ToolTip1.SetToolTip(picAlarmStatus, BuildAlarmStatusString())
    End Sub
    Private Sub labAlarms_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labAlarms.MouseHover
        ToolTip1.SetToolTip(labAlarms, BuildAlarmStatusString())
    End Sub
    Private Sub labAlarmStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labAlarmStatus.MouseHover
        ToolTip1.SetToolTip(labAlarmStatus, BuildAlarmStatusString())
    End Sub

    Private Sub UpdatePowerDisplay()

        ' The simulator runs first, so the simulated value is shown in the same call; as in
        ' ReadVariableStatus, only a percentage-based laser's power is simulated.
        If booSimulatorOn And clsLaserSpec.booPowerInPercentage Then
            SimulateLaserPower()
        End If

        ' A strDataDisplay other than "Power" or "Energy" leaves text and units unchanged; only
        ' the colour below is set.
        Select Case strDataDisplay
            Case "Power"  '0 = Power
                lblPowerDisplay.Text = modFunctions.getFormattedLaserPower(clsLaserPower.objActual)
                labDataDisplayUnits.Text = FiberViewResource.rs_PowerInWattsSymbol

            Case "Energy" '1 = Energy
                lblPowerDisplay.Text = modFunctions.getFormattedLaserEnergy(clsLaserEnergy1.objActual)
                labDataDisplayUnits.Text = FiberViewResource.rs_EnergyInJoulesSymbol
        End Select

        ' Red while the laser is on, green otherwise, for both value and units.
        If booLaserON Then
            lblPowerDisplay.ForeColor = Color.Red
            labDataDisplayUnits.ForeColor = Color.Red
        Else
            lblPowerDisplay.ForeColor = Color.Green
            labDataDisplayUnits.ForeColor = Color.Green
        End If

    End Sub

    Private Sub UpdateStatusLEDs()
        ' Persists between calls so STARTING blinks: each display tick toggles between the yellow
        ' and the blank LED.
        Static laserStartDisplayFlashOn As Boolean

        ' main laser display
        If booLaserON Then 'main
            picSystemStatus.Image = My.Resources.led_red
            labSystemStatus.Text = FiberViewResource.rs_ON
        ElseIf booLaserOFF Then
            picSystemStatus.Image = My.Resources.led_green
            labSystemStatus.Text = FiberViewResource.rs_OFF
        ElseIf booLaserSTARTING Then
            laserStartDisplayFlashOn = Not laserStartDisplayFlashOn
            If laserStartDisplayFlashOn = True Then
                picSystemStatus.Image = My.Resources.led_yellow
            Else
                picSystemStatus.Image = My.Resources.led_none
            End If
            labSystemStatus.Text = FiberViewResource.rs_Status_START
        ElseIf booLaserInStandby Then
            picSystemStatus.Image = My.Resources.led_yellow
            labSystemStatus.Text = FiberViewResource.rs_Status_STANDBY
        End If

        If booHeNeON Then
            picPointingStatus.Image = My.Resources.led_red
            labPointingStatus.Text = FiberViewResource.rs_ON
        Else
            picPointingStatus.Image = My.Resources.led_green 'pointing status
            labPointingStatus.Text = FiberViewResource.rs_OFF
        End If

        If clsLaserSpec.byLaserStyle = 130 Then
            If booSafetyRelayState Then
                picPsuStatus.Image = My.Resources.led_green 'safety relay state
                labPsuStatus.Text = FiberViewResource.rs_OK
            Else
                picPsuStatus.Image = My.Resources.led_red
                labPsuStatus.Text = FiberViewResource.rs_ALERT
            End If
        Else
            ' The PSU LED mirrors the local/remote word in pictBxShutterToRemote.Text rather than
            ' reading LaserData directly.
            If pictBxShutterToRemote.Text.Contains(FiberViewResource.rs_frmMain_msmMode_ControlMode_Remote_T) Then
                picPsuStatus.Image = My.Resources.led_red
                labPsuStatus.Text = FiberViewResource.rs_REMOTE
            Else
                picPsuStatus.Image = My.Resources.led_green
                labPsuStatus.Text = FiberViewResource.rs_LOCAL
            End If
        End If

        ' The door, discharged and ready LEDs are updated only for VHP layouts, where those rows
        ' are shown.
        If clsLaserSpec.vhpConfiguration Then
            If booCabinetDoorsOpen Then
                picDoorsOpen.Image = My.Resources.led_red
                lblDoorsOpenState.Text = FiberViewResource.rs_Open
            Else
                picDoorsOpen.Image = My.Resources.led_green
                lblDoorsOpenState.Text = FiberViewResource.rs_Closed
            End If

            If booPSUDischargedStatus Then
                picPSUsDischarged.Image = My.Resources.led_red
                lblPSUsDischargedState.Text = FiberViewResource.rs_clsPrintReportString_Yes
            Else
                picPSUsDischarged.Image = My.Resources.led_green
                lblPSUsDischargedState.Text = FiberViewResource.rs_clsPrintReportString_No
            End If

            If booPSUsReadyStatus Then
                picPSUsReady.Image = My.Resources.led_green
                lblPSUsReadyStatus.Text = FiberViewResource.rs_clsPrintReportString_Yes
            Else
                picPSUsReady.Image = My.Resources.led_red
                lblPSUsReadyStatus.Text = FiberViewResource.rs_clsPrintReportString_No
            End If
        End If

        If booRemoteControlOn Then
            picControlStatus.Image = My.Resources.led_red
            labControlStatus.Text = FiberViewResource.rs_REMOTE
        Else
            picControlStatus.Image = My.Resources.led_green
            labControlStatus.Text = FiberViewResource.rs_LOCAL
        End If

        ' The EPC flag is read from the parameter set selected by the active set; only the value 1
        ' counts as on.
        If Not clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.objActual = 1 Then 'EPC off
            picEPCStatus.Image = My.Resources.led_green
            labEPCStatus.Text = FiberViewResource.rs_OFF
        Else
            picEPCStatus.Image = My.Resources.led_red 'EPC is on
            labEPCStatus.Text = FiberViewResource.rs_ON
        End If

        ' shoAlarmNum is compared as text: both "" and "0" mean no alarm.
        If shoAlarmNum <> "" And shoAlarmNum <> "0" Then 'alarm
            picAlarmStatus.Image = My.Resources.led_red
            labAlarmStatus.Text = FiberViewResource.rs_ALERT
        Else
            picAlarmStatus.Image = My.Resources.led_green
            labAlarmStatus.Text = FiberViewResource.rs_OK
        End If

        If shoNumberOfWarnings <> 0 Then 'warning
            picWarningStatus.Image = My.Resources.led_red
            labWarningStatus.Text = FiberViewResource.rs_ALERT
        Else
            picWarningStatus.Image = My.Resources.led_green
            labWarningStatus.Text = FiberViewResource.rs_OK
        End If

        ' AnInterlockIsOpen decides the interlock LED; its detail is shown on hover by
        ' BuildInterlockStatusString.
        If AnInterlockIsOpen() Then 'shutter interlock
            picInterlockStatus.Image = My.Resources.led_red
            labInterlockStatus.Text = FiberViewResource.rs_ALERT
        Else
            picInterlockStatus.Image = My.Resources.led_green
            labInterlockStatus.Text = FiberViewResource.rs_OK
        End If

    End Sub

    ''' <summary>
    ''' True disables all four buttons; False enables each one only if its own shutter is enabled,
    ''' with indexes 0 to 3 matching shutters 1 to 4.
    ''' </summary>
    Private Sub DisableShutterSelectionBtns(ByVal boolbtnEnableStatus As Boolean)
        If shutterControl.booShuttersEnabled.Count > 0 Then
            btnShutter1Select.Enabled = Not boolbtnEnableStatus And shutterControl.booShuttersEnabled(0)
            btnShutter2Select.Enabled = Not boolbtnEnableStatus And shutterControl.booShuttersEnabled(1)
            btnShutter3Select.Enabled = Not boolbtnEnableStatus And shutterControl.booShuttersEnabled(2)
            btnShutter4Select.Enabled = Not boolbtnEnableStatus And shutterControl.booShuttersEnabled(3)
        End If
    End Sub

    ''' <summary>
    ''' Flat is the unselected look; callers raise the chosen button afterwards.
    ''' </summary>
    Private Sub ChangeButtonStyleDefault()
        btnShutter1Select.FlatStyle = FlatStyle.Flat
        btnShutter2Select.FlatStyle = FlatStyle.Flat
        btnShutter3Select.FlatStyle = FlatStyle.Flat
        btnShutter4Select.FlatStyle = FlatStyle.Flat
    End Sub

    Private Sub pictBxShutterToRemote_Click(sender As Object, e As System.EventArgs) Handles pictBxShutterToRemote.Click
        'needs to be able to enable any external PSU connected to the system via the pointer lines 
        If shutterControl.booShutterFitted = False And (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3 Or clsLaserSpec.byLaserStyle = 129) Then
            'remote PSU control at top of system
            If pictBxShutterToRemote.Text.Contains(FiberViewResource.rs_frmMain_msmMode_ControlMode_Local_T) Then
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varActual = 0
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varDemand = 14 'turn on shutters to remote to enable PSUs
                frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True
                frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
                frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False
                'now set shut not to remote to allow next standby or operate to ramp supplies 
            ElseIf pictBxShutterToRemote.Text.Contains(FiberViewResource.rs_frmMain_msmMode_ControlMode_Remote_T) Then
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varDemand = 0
                'set shutters to remote, turning on external PSU enable page 87
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varActual = 14 'turn off shutter to remote to disable external PSUs
                frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True
                frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
                frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops the four timers so that no tick touches controls or LaserData while the form closes.
    ''' </summary>
    Private Sub frmStatusViewAdvanced_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        tmrEventTrap.Stop()
        tmrUpdateDisplay.Stop()
        threeSecondTmrRamp.Stop()
        twoSecondTimerDischarge.Stop()
    End Sub
End Class
