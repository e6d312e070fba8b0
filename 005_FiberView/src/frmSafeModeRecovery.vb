''' <summary>
''' Walks the user through taking the laser out of safe mode by sending a recovery command, then
''' polling the reported status until it leaves safe mode or a computed number of polls runs out. On
''' load it sets the localised captions and requests parameter set 0, so the laser data used later
''' is current. The Recover button confirms with the user, works out the poll limit from the laser
''' style and its active modules, sends the command and starts the timer. Each timer tick decides
''' success or failure and hands control back through enableControls, and both buttons stay disabled
''' while an attempt runs.
''' </summary>
Public Class frmSafeModeRecovery
    '******************************************************************************************
    '*  Form      : frmSafeModeRecovery
    '*  Attributes: Public
    '*  Purpose   : Attempt recovery from safe mode
    '*  Inputs    : None
    '*  Outputs   : None
    '*
    '*  Date          : 11 January 2012
    '*  Updates:
    '*
    '******************************************************************************************

    Private intRecoveryCounter As Integer
    ''' <summary>
    ''' These hold the polls made so far and the poll limit for the current attempt. Both are reset
    ''' or recomputed on each Recover click and read by the timer tick.
    ''' </summary>
    Private intRecoveryCountsRequired As Integer
    Private Sub WriteLanguageStringsAuto()
        
        Me.Text = My.Resources.FiberViewResource.rs_SafeModeRecovery
        btnRecover.Text = My.Resources.FiberViewResource.rs_Recover
        labStatus.Text = My.Resources.FiberViewResource.rs_AttemptSafeModeRecovery
        btnExit.Text = My.Resources.FiberViewResource.rs_Exit
    End Sub

    Private Sub frmSafeModeRecovery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WriteLanguageStringsAuto()

        'Read the laser parameters
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSet,0")


    End Sub

    Private Sub btnRecover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecover.Click
        ' This starts as OK so that, with no shutter fitted, the second prompt is skipped and
        ' recovery goes ahead after the first confirmation.
        Dim drOption As DialogResult = Windows.Forms.DialogResult.OK

        'Confirm that the Laser is to be taken to the ON state as a method of recovering from safe mode
        If MessageBox.Show(My.Resources.FiberViewResource.rs_frmSafeModeRecovery_The_Laser_will_now_be_automatically_taken_to_the_ON_state_for_Safe_Mode_recovery_ + Environment.NewLine + My.Resources.FiberViewResource.rs_frmSafeModeRecovery_Ensure_that_appropriate_Laser_safety_precautions_are_observed_, My.Resources.FiberViewResource.rs_frmSafeModeRecovery_Laser_Turning_ON_, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then
            If shutterControl.booShutterFitted Then
                ' Cancel is the default button here, so pressing Enter on the shutter warning
                ' abandons the attempt.
                drOption = MessageBox.Show(My.Resources.FiberViewResource.rs_ShutterDetectedSafeMode + vbCrLf + _
                                           My.Resources.FiberViewResource.rs_SutterClosedCancel, My.Resources.FiberViewResource.rs_ShutterWarning, _
                                           MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
            End If

            If drOption = DialogResult.OK Then
                intRecoveryCounter = 0
                btnExit.Enabled = False
                btnRecover.Enabled = False
                labStatus.Text = My.Resources.FiberViewResource.rs_Attempting_recovery_from_safe_mode
                intRecoveryCountsRequired = CalculateRecoveryCountsRequired()
                pbRecovery.Visible = True
                'Send the command to the laser
                frmStart.ExecuteSingleCommunicationsTask("RecoverFromSafeMode")
                'Initiate the Timer for checking recovery time-out
                tmrRecovery.Interval = 3000
                tmrRecovery.Enabled = True
            End If

        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub tmrRecovery_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRecovery.Tick
        ' Any reported state other than safe mode counts as success.
        If clsActiveSet.objActual <> LaserActualStatus.SystemActualSafeMode Then
            labStatus.Text = My.Resources.FiberViewResource.rs_Recovered_from_safe_mode
            enableControls()
        Else
            tmrRecovery.Interval = 250
            intRecoveryCounter += 1
            ' With a limit of 60, the first tick comes at 3 s and each later one 250 ms after it,
            ' so failure is reported at about 17.75 s.
            If intRecoveryCounter >= intRecoveryCountsRequired Then
                labStatus.Text = My.Resources.FiberViewResource.rs_Unable_to_recover_from_safe_mode
                enableControls()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both success and failure end here: polling stops and the buttons are given back.
    ''' </summary>
    Private Sub enableControls()
        tmrRecovery.Enabled = False
        btnRecover.Enabled = True
        btnExit.Enabled = True
        pbRecovery.Visible = False
    End Sub

    ''' <summary>
    ''' Turns a recovery time in seconds into a count of 250 ms polls. The base is 5 s per pulse
    ''' times 3 pulses, which is 15 s, scaled by the active modules or modulators for the laser
    ''' style.
    ''' </summary>
    Private Function CalculateRecoveryCountsRequired() As Integer
        Dim sngTime As Single
        Dim sngRecoveryTime As Single = 5

        intSafeModeRecoveryPulseCount = 3
        sngTime = sngRecoveryTime * intSafeModeRecoveryPulseCount

        'Calculate with number of modules in mind
        If clsLaserSpec.byLaserStyle = LaserStyle.Lightbar Then

            'Only if active LM
            Dim objActiveModules As BitArray
            objActiveModules = New BitArray(frmStart.LaserServerConnection.LaserData.lmConfigured)
            Dim intActiveArrays As Integer = 0

            ' Index 0 is skipped, and each set bit from index 1 upward adds 15 s. With bits 1 and
            ' 3 set the time is 30 s, giving 120 polls. With none set the limit is 0, so the first
            ' tick at 3 s reports failure if the laser is still in safe mode.
            For intBank As Integer = 1 To objActiveModules.Count - 1
                If objActiveModules(intBank) Then
                    intActiveArrays += sngTime
                End If
            Next

            sngTime = intActiveArrays
        ElseIf clsLaserSpec.byLaserStyle = LaserStyle.RaptorMicro Then
            'nothing needs to be done, final multiply happens below
        ElseIf (clsLaserSpec.byLaserStyle = LaserStyle.LL1 Or clsLaserSpec.byLaserStyle = LaserStyle.FRED1) Then
            Dim intActiveModulators As Byte = 0

            If frmStart.LaserServerConnection.LaserData.ExternalModulatorFitted Then
                ' Calculate the number of active laser modulators
                For i As Integer = 1 To 8
                    Dim bitSelector As Byte = frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators
                    ' Bit 0 of the modulator value is never tested. A value of 6 sets bits 1 and
                    ' 2, giving two modulators, 30 s and 120 polls.
                    If (bitSelector And (1 << i)) > 0 Then
                        intActiveModulators += 1
                    End If
                Next
            End If

            ' With no external modulator or no bits set, one modulator is assumed, so the time
            ' stays at the 15 s base.
            If intActiveModulators = 0 Then
                intActiveModulators = 1
            End If
            sngTime *= intActiveModulators
        End If

        'The laser status is checked every 250ms after the first tick, hence the multiply
        sngTime *= 4

        ' The Single is converted to Integer on return. For a RaptorMicro the result is 15 × 4 =
        ' 60.
        Return sngTime
    End Function


End Class
