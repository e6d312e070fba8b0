' Runs a laser output-power calibration behind an unlock code and a risk acknowledgement. The
' unlock button opens an encryption-request form and starts an expiry timer, which enables the
' outer controls while the code is valid. Ticking the warning checkbox then enables the
' calibration controls. Start arms tmrState, whose Tick handler is a state machine keyed on the
' timer's Tag string. It moves the laser from off to standby, saves the customer's parameter-set-1
' settings, swaps in fixed calibration settings, turns the laser on, waits the warm-up time, and
' then keeps reading and raising the calibration factor. Stop, or any limit or alarm found during
' a tick, demands laser off and writes back the saved settings, but only once per capture, as
' tracked by customersSettingsCaptured.
Imports FiberView.modLaserDefs
Imports FLCONST2.LaserConstants
Imports FLCONST2.LaserConstants.ProcessingMode

Public Class frmPowerCal

    Private Sub WriteLanguageStringsAuto()
        'This is an automatically generated routine to redraw text in the selected language
        'This routine will be appended with user added text lines
        Me.Text = My.Resources.FiberViewResource.rs_PowerCalibration ' = "Power Calibration"
        Me.lblWarning.Text = "The laser will be turned on using maximum power during the calibration routine. " & System.Environment.NewLine & _
        "Please use a suitable beam dump and protective eye wear. " & System.Environment.NewLine & _
        "Do Not leave the laser unattended."
        Me.chbxWarning.Text = "I have read and understand the risk."
        Me.btnStart.Text = "Start"
        Me.btnStop.Text = "Stop"
        Me.ToolTip1.SetToolTip(Me.udWarmTime, "The warn up time is the amount of time in minutes to get the laser into its optimum working temperature.")
        'End of automatically generated routine
    End Sub
    Private Sub FrmPowerCal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WriteLanguageStringsAuto()
    End Sub
    Private Sub FrmPowerCal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim sendString As String
        ' Requests a read of a protected parameter through frmStart. The BEGIN CALIBRATION step
        ' sends this same command before PowerCalibrationFactor is read.
        sendString = "ReadProtectedVariableZoneParameter,1,1,5"
        frmStart.ExecuteSingleCommunicationsTask(sendString)
        ' Starts with everything disabled. Only the unlock-expiry timer re-enables the outer
        ' group.
        InitialiseFormControls()
        'Setting the size of the lock picturebox
        picLock.Width = btnUnlockPowerCal.Height
        picLock.Height = btnUnlockPowerCal.Height
    End Sub
    ''' <summary>
    ''' Field initialiser creates the request form once. Each unlock click replaces it with a fresh
    ''' instance.
    ''' </summary>
    Private encForm As New frmEncyptionRequest("dPOWER")
    ''' <summary>
    ''' Runs when the form is shown and again whenever the unlock code expires. upInc is the step,
    ''' in percent, added to the factor on each READ FACTOR pass.
    ''' </summary>
    Private Sub InitialiseFormControls()
        EnableDisableControls(False)
        EnableDisableCalControls(False)
        lblCalStatus.Text = "STOPPED"
        lblOnWarn.Text = ""
        upInc.Value = 5
    End Sub
    ''' <summary>
    ''' Outer group of controls. While these stay disabled, the warning checkbox cannot be ticked,
    ''' so calibration cannot start.
    ''' </summary>
    Private Sub EnableDisableControls(enable As Boolean)
        lblWarning.Enabled = enable
        chbxWarning.Enabled = enable
        tblCalibration.Enabled = enable
        tblStartStop.Enabled = enable
    End Sub
    ''' <summary>
    ''' Ticking the acknowledgement is the only way the calibration controls become enabled.
    ''' </summary>
    Private Sub ChbxWarning_CheckStateChanged(sender As Object, e As EventArgs) Handles chbxWarning.CheckStateChanged
        If chbxWarning.Checked Then
            EnableDisableCalControls(True)
        Else
            EnableDisableCalControls(False)
        End If
    End Sub
    ''' <summary>
    ''' Passing True does not enable Stop, which only BtnStart_Click enables. Passing False disables
    ''' Stop as well, so unticking the checkbox also removes the Stop button.
    ''' </summary>
    Private Sub EnableDisableCalControls(enable As Boolean)
        lblInfo.Enabled = enable
        lblWarmUp.Enabled = enable
        udWarmTime.Enabled = enable
        btnStart.Enabled = enable
        ' Only the disable path touches btnStop.
        If Not enable Then
            btnStop.Enabled = enable
        End If
        lblOnWarn.Enabled = enable
        lblCalStatus.Enabled = enable
        lblCalInc.Enabled = enable
        upInc.Enabled = enable
        lblCurrentFactor.Enabled = enable
        lblCurrentFactorlbl.Enabled = enable

    End Sub
    ''' <summary>
    ''' Snapshot of the customer's settings, taken from varActual values in the STANDBY step.
    ''' BtnStop_Click writes them back as demands. Values typed Object are stored exactly as read,
    ''' without conversion.
    ''' </summary>
    Private customersProcessMode As FLCONST2.LaserConstants.ProcessingMode
    Private customersActiveSet As Integer
    Private customersControlMode As Boolean
    Private customersShapeLibraryID As Object
    Private customersMeanCurrentDemand As Object
    Private customersRampUpTime As Object
    Private customersRampDownTime As Object
    Private customersExternalPowerControlEnabled As Object
    Private customersExternalTriggerEnabled As Object
    Private customersExternalVariMode As Object
    Private customersVariMode As Object
    Private customersExternalPowerControlMode As Object
    Private customersExternalTriggerMode As Object
    Private customersFibrePierceEnabled As Object
    Private customersExternalSimmerMode As Object
    Private customersSimmerMode As Object
    ''' <summary>
    ''' True from capture until the first restore. Stopping before any capture, or stopping a second
    ''' time, therefore skips the restore instead of writing stale or empty values.
    ''' </summary>
    Private customersSettingsCaptured As Boolean = False

    ''' <summary>
    ''' Disables the increment and warm-up inputs first, so they cannot change during a run. The
    ''' calibration relies on starting from off or standby.
    ''' </summary>
    Private Sub BtnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        upInc.Enabled = False
        udWarmTime.Enabled = False
        ' Stops the timer and resets its interval before the Tag is chosen, so a tick already
        ' queued does not act on an old Tag.
        tmrState.Enabled = False
        tmrState.Interval = 1000
        ' A laser that is starting or on is refused. The status stays STOPPED and the timer is not
        ' re-enabled.
        If booLaserSTARTING Or booLaserON Then
            lblOnWarn.Text = "The laser is about to go to the ON state or is in the ON state." & System.Environment.NewLine &
            "Please turn the laser to standby or off before pressing the Start button"
            lblCalStatus.Text = "STOPPED"
        Else
            lblOnWarn.Text = ""
            ' From off, Tag START makes the first tick demand standby. From any other state, Tag
            ' STANDBY makes the first tick capture the settings, if the laser is already in
            ' standby.
            If booLaserOFF Then
                'Turn laser to standby
                tmrState.Tag = "START"
                ' If any alarm is present, it is reset through frmStart. The first tick then comes
                ' after 5 s instead of 1 s, before the tick's own alarm check runs.
                If Not BuildAlarmStatusString() = My.Resources.FiberViewResource.rs_modFunctions_No_Alarms_Present Then
                    frmStart.ResetAlarm()
                    tmrState.Interval = 5000
                Else
                End If
            Else
                'Go to Standby first
                tmrState.Tag = "STANDBY"
            End If
            ' Stop becomes available only here, once the state machine is armed.
            lblCalStatus.Text = "STARTING"
            tmrState.Enabled = True
            btnStop.Enabled = True
            btnStart.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Sets the three state demands so that only off is requested. Stop and form closing both use
    ''' this.
    ''' </summary>
    Private Sub turnLaserOff()
        frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True
        frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
        frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False

    End Sub
    ''' <summary>
    ''' Also called directly from the tick when a limit or alarm is hit. The caller may then
    ''' overwrite lblCalStatus with its reason.
    ''' </summary>
    Private Sub BtnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        'also reset laser to pre calibration state
        ResetControls()
        turnLaserOff()
        If Not customersSettingsCaptured Then Exit Sub
        customersSettingsCaptured = False
        frmStart.LaserServerConnection.LaserData.booRemoteControlOn.varDemand = customersControlMode
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsShapeLibraryID.varDemand = customersShapeLibraryID
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsMeanCurrentDemand.varDemand = customersMeanCurrentDemand
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsRampUpTime.varDemand = customersRampUpTime
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsRampDownTime.varDemand = customersRampDownTime
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalPowerControlEnabled.varDemand = customersExternalPowerControlEnabled
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalTriggerEnabled.varDemand = customersExternalTriggerEnabled
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalVariMode.varDemand = customersExternalVariMode
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsVariMode.varDemand = customersVariMode
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalPowerControlMode.varDemand = customersExternalPowerControlMode
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalTriggerMode.varDemand = customersExternalTriggerMode
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsFibrePierceEnabled.varDemand = customersFibrePierceEnabled
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalSimmerMode.varDemand = customersExternalSimmerMode
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsSimmerMode.varDemand = customersSimmerMode
        ' The active set is routed through clsActiveSet and then copied to the server demand, in
        ' the same way the STANDBY step selects set 1.
        modLaserDefs.clsActiveSet.objDemand = customersActiveSet
        frmStart.LaserServerConnection.LaserData.intActiveParameterSetNumber.varDemand = modLaserDefs.clsActiveSet.objDemand
        ' Writes varActual to the opposite mode before writing varDemand, mirroring how the
        ' STANDBY step sets the mode. Only NONE and Application are restored. Any other saved mode
        ' leaves the calibration value NONE in place.
        If customersProcessMode = ProcessingMode.NONE Then
            clsProcessingMode.objDemand = ProcessingMode.NONE
            frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = ProcessingMode.Application
            frmStart.LaserServerConnection.LaserData.intProcessingMode.varDemand = ProcessingMode.NONE
        ElseIf customersProcessMode = ProcessingMode.Application Then
            clsProcessingMode.objDemand = ProcessingMode.Application
            frmStart.LaserServerConnection.LaserData.intProcessingMode.varDemand = ProcessingMode.Application
            frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = ProcessingMode.NONE
        End If

    End Sub
    ''' <summary>
    ''' Returns the buttons and inputs to their idle state and parks the state machine.
    ''' </summary>
    Private Sub ResetControls()
        upInc.Enabled = True
        udWarmTime.Enabled = True
        lblCalStatus.Text = "STOPPED"
        tmrState.Tag = "STOP"
        tmrState.Enabled = False
        btnStart.Enabled = True
        btnStop.Enabled = False
    End Sub
    ''' <summary>
    ''' Every tick resets the interval to 1 s, and a step that needs a longer wait overrides it. The
    ''' two limit checks and the alarm check run before any step, on every tick, whatever the Tag.
    ''' </summary>
    Private Sub TmrState_Tick(sender As Object, e As EventArgs) Handles tmrState.Tick
        Dim sendString As String

        tmrState.Interval = 1000
        Dim calInc As Single = frmStart.LaserServerConnection.LaserData.PowerCalibrationFactor
        lblCurrentFactor.Text = calInc.ToString & "%"
        ' 5 percent of the rated maximum, as an integer. For example, a maximum of 1000 gives 50,
        ' so the run stops once the actual power reaches 1050.
        Dim maxPower0P05 As Integer = CInt(clsLaserSpec.shoMaximumLaserPower / 100 * 5)
        If clsLaserPower.objActual >= clsLaserSpec.shoMaximumLaserPower + maxPower0P05 Then
            'one of two maximum value checks - laser power or calibration factor
            BtnStop_Click(btnStop, EventArgs.Empty)
            lblCalStatus.Text = "Reached Maximum Power"
        ElseIf calInc >= 100 - frmStart.LaserServerConnection.LaserData.intOutputPowerHeadroom Then
            BtnStop_Click(btnStop, EventArgs.Empty)
            lblCalStatus.Text = "Reached Maximum Calibration Factor"
        Else
            ' Any alarm during the run stops the calibration and restores the customer settings.
            If Not BuildAlarmStatusString() = My.Resources.FiberViewResource.rs_modFunctions_No_Alarms_Present Then
                lblOnWarn.Text = "The laser has an alarm that needs to be cleared before calibration can take place." & System.Environment.NewLine & _
                "Please clear the alarm before pressing the Start button"
                BtnStop_Click(btnStop, EventArgs.Empty)
            Else
                lblOnWarn.Text = ""
                ' Only the START tag demands standby. The Tag then becomes STANDBY, so later ticks
                ' while still off just wait, and the capture step runs once standby is reached.
                If booLaserOFF Then
                    If tmrState.Tag = "START" Then
                        frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = False
                        frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = True
                        frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False

                    End If
                    lblCalStatus.Text = "WAITING FOR STANBY"
                    tmrState.Tag = "STANDBY"
                    tmrState.Enabled = True
                ElseIf booLaserInStandby Then
                    ' Capture then override. The saved values must be read before the calibration
                    ' demands below overwrite parameter set 1.
                    If tmrState.Tag = "STANDBY" Then
                        lblCalStatus.Text = "SETTING CALIBRATION PARAMETERS"
                        customersControlMode = booRemoteControlOn
                        customersProcessMode = frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual
                        customersActiveSet = clsActiveSet.objActual
                        customersShapeLibraryID = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsShapeLibraryID.varActual
                        customersMeanCurrentDemand = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsMeanCurrentDemand.varActual
                        customersRampUpTime = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsRampUpTime.varActual
                        customersRampDownTime = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsRampDownTime.varActual
                        customersExternalPowerControlEnabled = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalPowerControlEnabled.varActual
                        customersExternalTriggerEnabled = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalTriggerEnabled.varActual
                        customersExternalVariMode = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalVariMode.varActual
                        customersVariMode = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsVariMode.varActual
                        customersExternalPowerControlMode = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalPowerControlMode.varActual
                        customersExternalTriggerMode = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalTriggerMode.varActual
                        customersFibrePierceEnabled = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsFibrePierceEnabled.varActual
                        customersExternalSimmerMode = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalSimmerMode.varActual
                        customersSimmerMode = frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsSimmerMode.varActual
                        customersSettingsCaptured = True
                        'Set calibration parameters

                        frmStart.LaserServerConnection.LaserData.booRemoteControlOn.varDemand = False
                        ' Remote control off and processing mode NONE, with varActual written
                        ' before varDemand as in the restore path.
                        clsProcessingMode.objDemand = ProcessingMode.NONE
                        frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = ProcessingMode.Application
                        frmStart.LaserServerConnection.LaserData.intProcessingMode.varDemand = ProcessingMode.NONE

                        ' Fixed calibration set: shape 0, mean current demand 100, zero ramps, and
                        ' every external, vari, pierce and simmer option set to 0.
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsShapeLibraryID.varDemand = 0
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsMeanCurrentDemand.varDemand = 100
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsRampUpTime.varDemand = 0
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsRampDownTime.varDemand = 0
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalPowerControlEnabled.varDemand = 0
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalTriggerEnabled.varDemand = 0
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalVariMode.varDemand = 0
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsVariMode.varDemand = 0
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalPowerControlMode.varDemand = 0
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalTriggerMode.varDemand = 0
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsFibrePierceEnabled.varDemand = 0
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsExternalSimmerMode.varDemand = 0
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(1).clsSimmerMode.varDemand = 0
                        ' Parameter set 1 is made active, which is the set just overwritten.
                        clsActiveSet.objDemand = 1
                        frmStart.LaserServerConnection.LaserData.intActiveParameterSetNumber.varDemand = modLaserDefs.clsActiveSet.objDemand
                        tmrState.Tag = "TURN ON"
                        ' Waits 5 s before TURN ON, which checks whether the demands have shown up
                        ' in the actual values.
                        tmrState.Interval = 5000
                        tmrState.Enabled = True
                    ElseIf tmrState.Tag = "TURN ON" Then
                        ' The laser is turned on only after the actual values confirm remote
                        ' control off, active set 1 and mode NONE. Until then, the step repeats
                        ' every second with the Tag unchanged.
                        If Not booRemoteControlOn And clsActiveSet.objActual = 1 And frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = ProcessingMode.NONE Then
                            frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = False
                            frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
                            frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = True
                            tmrState.Tag = "ON"
                        End If
                        tmrState.Enabled = True
                    End If
                ElseIf booLaserSTARTING Then
                    ' While the laser ramps up, the timer keeps polling at 1 s until the state
                    ' reads on.
                    tmrState.Enabled = True
                ElseIf booLaserON Then
                    If tmrState.Tag = "ON" Then
                        ' The warm-up minutes become the timer interval in milliseconds. For
                        ' example, 2 minutes gives 120000. A warm-up of 0 falls back to 1 s.
                        tmrState.Interval = CInt(If(udWarmTime.Value > 0, udWarmTime.Value * 60000, 1000)) 'warm up time in miliseconds for timer
                        lblCalStatus.Text = "WAITING FOR WORKING TEMPERATURE"
                        tmrState.Tag = "BEGIN CALIBRATION"
                        tmrState.Enabled = True
                    ElseIf tmrState.Tag = "BEGIN CALIBRATION" Then
                        lblCalStatus.Text = "CALIBRATING LASER OUTPUT POWER"
                        ' Asks for the current factor. One second later, READ FACTOR uses
                        ' PowerCalibrationFactor.
                        frmStart.ExecuteSingleCommunicationsTask("ReadProtectedVariableZoneParameter,1,1,5")
                        tmrState.Tag = "READ FACTOR"
                        tmrState.Interval = 1000
                        tmrState.Enabled = True
                    ElseIf tmrState.Tag = "READ FACTOR" Then

                        ' The new factor is the current factor plus the increment. For example, 20
                        ' plus 5 gives 25.
                        calInc = frmStart.LaserServerConnection.LaserData.PowerCalibrationFactor + upInc.Value

                        ' Results above 255 show the message and change neither the Tag nor the
                        ' timer, so the next tick repeats this step.
                        If calInc > 1000 Then calInc = 1000
                        If calInc > 255 Then
                            MessageBox.Show("The calibration factor value is beyond its upper limits")
                        Else
                            ' The factor times ten is sent as a high byte and a low byte. For
                            ' example, 35 becomes 350, so the high byte is 350 \ 256 = 1 and the
                            ' low byte is 350 - 256 = 94.
                            calInc = calInc * 10
                            Dim val As Long = CLng(calInc) \ 256
                            Dim valArray(2) As Byte
                            valArray(0) = CByte(val)
                            Dim int0 As Integer = valArray(0)
                            Dim valInc = int0 * 256
                            valArray(1) = CByte(calInc - valInc)
                            'Assign byte to variable
                            sendString = "SetProtectedVariableZoneParameter,1,2,3,4,1,1,5,0,0," & valArray(0).ToString & "," & valArray(1).ToString
                            ' After writing, the cycle returns to BEGIN CALIBRATION 10 s later, so
                            ' the sequence read, raise, write keeps looping. It ends only through
                            ' the limit checks, an alarm, or Stop.
                            frmStart.ExecuteSingleCommunicationsTask(sendString)
                            tmrState.Tag = "BEGIN CALIBRATION"
                            tmrState.Interval = 10000
                            tmrState.Enabled = True
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Polls the unlock code. On expiry, all controls are locked again. While the code is valid, a
    ''' disabled warning checkbox shows the outer group has not been enabled yet, so the group is
    ''' enabled once and the current factor is shown.
    ''' </summary>
    Private Sub tmrCheckUnlockExpiry_Tick(sender As Object, e As EventArgs) Handles tmrCheckUnlockExpiry.Tick
        If encForm.HasUnlockCodeExpired() Then
            InitialiseFormControls()
        Else
            'the unlock code is still active and there is no action required
            If chbxWarning.Enabled = False Then
                'controls have been unlocked and if the code was succuessfully entered you can present the controls 
                EnableDisableControls(True)
                lblCurrentFactor.Text = frmStart.LaserServerConnection.LaserData.PowerCalibrationFactor.ToString & "%"
            End If
        End If
    End Sub

    ''' <summary>
    ''' A user close asks for confirmation, while other close reasons proceed straight away. Either
    ''' way, the laser is demanded off and both timers stop. Unlike Stop, closing does not write
    ''' back the saved customer settings.
    ''' </summary>
    Private Sub frmPowerCal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If MessageBox.Show("You are about to close this form. Any unlock codes still running will be terminated. Do you wish to continue and close the form?", "Information",
        MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                Me.turnLaserOff()
                tmrState.Stop()
                tmrCheckUnlockExpiry.Stop()
            Else
                e.Cancel = True
            End If
            'close button was clicked by the user
        Else
            Me.turnLaserOff()
            tmrState.Stop()
            tmrCheckUnlockExpiry.Stop()
            'app closing
        End If
    End Sub

    Private Sub BtnUnlockFeatures_Click(sender As Object, e As EventArgs)
        encForm.StartRequest()
        encForm.BringToFront()
        tmrCheckUnlockExpiry.Start()
    End Sub


    ''' <summary>
    ''' Handles both the button and the lock picture. Because encForm is always set by its
    ''' initialiser, each click starts with a new request form before starting expiry polling.
    ''' </summary>
    Private Sub btnUnlockPowerCal_Click(sender As Object, e As EventArgs) Handles btnUnlockPowerCal.Click, picLock.Click
        If encForm IsNot Nothing Then
            encForm = New frmEncyptionRequest("dPOWER")
        End If
        encForm.StartRequest()
        encForm.BringToFront()
        tmrCheckUnlockExpiry.Start()

    End Sub

End Class
