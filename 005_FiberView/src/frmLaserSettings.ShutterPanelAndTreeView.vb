' Runs the laser settings form: a tree view picks which settings panel is shown, the panel's
' controls send command strings through frmStart.ExecuteSingleCommunicationsTask and write demand
' values into frmStart.LaserServerConnection.LaserData, and a display timer reads values back from
' that same LaserData to refresh the controls. The timer and the click handlers share form fields
' such as intUpdateSolenoidPauseTime, booFirstPointDiodeClick, bytPDBrightnessRecord and the
' initial solenoid values. The shutter panel edits shutterControl and only sends its bit masks
' when Save is pressed. Cancel sends back the brightness and solenoid values captured while the
' form loaded, and both Save and Cancel dispose the form.
Imports System.IO.Ports
Imports System.Management
Imports Microsoft.VisualBasic.PowerPacks
Imports FiberView.My.Resources.FiberViewResource

Partial Public Class frmLaserSettings
    Inherits System.Windows.Forms.Form

#Region "Force laser off"

    ''' <summary>
    ''' Periodic refresh of every panel from the laser data. Any exception thrown in the body is
    ''' caught and dropped at the end, so that tick ends early and the next tick tries again from
    ''' the top.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick
        Try
            If clsLaserSpec.booPointingDiodeFitted Then
                If Not booSimulatorOn Then
                    ' In the simulator nothing is read, so the pointing diode timeout boxes keep
                    ' whatever state their click handlers gave them.
                    frmStart.ExecuteSingleCommunicationsTask("ReadDiscreteZoneParameter,4,1,1")
                    ' get value from LD5 and put into NUD with a command that only talks do ld5
                    clsPointingDiodeBrightness.objActual = frmStart.LaserServerConnection.LaserData.byPointingDiodeBrightness.varActual
                    chBxPDTimeout.Checked = frmStart.LaserServerConnection.LaserData.PointingDiodeTimeoutState.varActual ' It will alrady have its value read here
                    chBxPDTimeout2.Checked = frmStart.LaserServerConnection.LaserData.PointingDiodeTimeoutState.varActual
                End If
            End If
            ' The brightness box follows the laser's value only until the user first changes it,
            ' because nudPDBrightnessChanged sets booFirstPointDiodeClick.
            If (booFirstPointDiodeClick = False) And (clsLaserSpec.booPointingDiodeFitted = True) Then
                ' The handler is detached so that loading the read value does not run
                ' nudPDBrightnessChanged and send the same value back to the laser as a new
                ' demand.
                RemoveHandler nudPDBrightness.ValueChanged, AddressOf nudPDBrightnessChanged
                Try
                    nudPDBrightness.Value = frmStart.LaserServerConnection.LaserData.byPointingDiodeBrightness.varActual
                Finally
                    AddHandler nudPDBrightness.ValueChanged, AddressOf nudPDBrightnessChanged
                End Try
                ' Keeps the last value read from the laser so that btnCancel_Click can send it
                ' back.
                bytPDBrightnessRecord = nudPDBrightness.Value
            End If
            ' A checked remote box always shows the remote text, covering the case where
            ' chkboxShutterN_CheckedChanged has just set it to the local text.
            If chkbxShutter1RemLocal.Checked Then
                chkbxShutter1RemLocal.Text = rs_Shutter_Remote
            End If
            If chkbxShutter2RemLocal.Checked Then
                chkbxShutter2RemLocal.Text = rs_Shutter_Remote
            End If
            If chkbxShutter3RemLocal.Checked Then
                chkbxShutter3RemLocal.Text = rs_Shutter_Remote
            End If
            If chkbxShutter4RemLocal.Checked Then
                chkbxShutter4RemLocal.Text = rs_Shutter_Remote
            End If
            'solenoid
            If frmStart.LaserServerConnection.LaserData.booSolenoidFitted Then
                ' The set point and the open or closed state are read separately before either is
                ' shown.
                frmStart.ExecuteSingleCommunicationsTask("ReadSolenoidState,2,1")
                frmStart.ExecuteSingleCommunicationsTask("ReadSolenoidState,1,1")
                ' The laser reports the set point in tenths, so a reading of 235 is shown as 23.5.
                douSolenoidSetState = frmStart.LaserServerConnection.LaserData.intCurrentSolenoidSetPoint / 10
                solenoidState = frmStart.LaserServerConnection.LaserData.booCurrentSolenoidState
                ' intUpdateSolenoidPauseTime counts ticks since the last solenoid command. While
                ' it is below 4 the controls stay locked and the label shows that the value is
                ' updating. Each solenoid button resets it to 0.
                If intUpdateSolenoidPauseTime < 4 Then
                    btnCloseSolenoid.Enabled = False
                    btnOpenSolenoid.Enabled = False
                    numUpDnSolenoidSetPoint.Enabled = False
                    btnUpdateSetPoint.Enabled = False
                    lblCurrentSolenoidState.Text = rs_Updating_value & "..."
                    ' The first readings taken while the form loads are kept as the values Cancel
                    ' sends back. The number box is only filled when the value lies between 18 and
                    ' 28, which keeps it inside that range.
                    If booGUILoading Then
                        douInitialSolenoidSetPoint = douSolenoidSetState
                        booInitialSolenoidState = solenoidState
                        selectedSolenoidState = solenoidState
                        If douSolenoidSetState >= 18 And douSolenoidSetState <= 28 Then
                            numUpDnSolenoidSetPoint.Value = frmStart.LaserServerConnection.LaserData.intCurrentSolenoidSetPoint / 10
                        End If
                    End If
                    ' To stop the updating being flikery
                    If numUpDnSolenoidSetPoint.Value = douSolenoidSetState And selectedSolenoidState = solenoidState Then
                        ' When the displayed set point and the chosen state already match the
                        ' readings, the pause can end early. Jumping to 5 and then adding 1 below
                        ' gives 6, so the next tick takes the unlock branch. While the form is
                        ' still loading, the full four ticks are counted instead.
                        numUpDnSolenoidSetPoint.Value = frmStart.LaserServerConnection.LaserData.intCurrentSolenoidSetPoint / 10
                        If booGUILoading = False Then
                            intUpdateSolenoidPauseTime = 5
                        End If
                    End If
                    intUpdateSolenoidPauseTime += 1
                Else
                    ' Loading is treated as finished from here on, so later readings no longer
                    ' replace the values that Cancel restores.
                    booGUILoading = False
                    btnCloseSolenoid.Enabled = True
                    btnOpenSolenoid.Enabled = True
                    numUpDnSolenoidSetPoint.Enabled = True
                    btnUpdateSetPoint.Enabled = True

                    ' These two laser styles show no solenoid status text.
                    If clsLaserSpec.byLaserStyle = LaserStyle.NTR_HG_HF_HE_LASER Or clsLaserSpec.byLaserStyle = LaserStyle.NTR_HG_SY_HE_LASER Then
                        lblCurrentSolenoidState.Text = ""
                    Else
                        lblCurrentSolenoidState.Text = rs_Current_Solenoid_state & ":  "
                        If Convert.ToBoolean(solenoidState) Then
                            lblCurrentSolenoidState.Text &= rs_Open
                        Else
                            lblCurrentSolenoidState.Text &= rs_Closed
                        End If
                        ' Builds the status text, for example the open text followed by "; ", the
                        ' set point text, ":23.5" and the degrees sign.
                        lblCurrentSolenoidState.Text &= "; " & rs_Set_Point & ":" & Convert.ToString(douSolenoidSetState) & rs_DegreesCSymbol
                    End If
                End If
            End If
            'Low power mode
            If clsLaserSpec.booLowPowerModeAvailable Then
                ' While lowPowerModeSetRequired is set, the low power panel is not refreshed, so
                ' the mode and module grid are not overwritten from the laser.
                If lowPowerModeSetRequired Then
                Else
                    frmStart.ReadAdvancedLaserMode()
                    Dim booLowPowerEnabled = frmStart.LaserServerConnection.LaserData.LowPowerModeEnabled <> 0
                    lblLowPowerModeEnabled.Text = If(booLowPowerEnabled, rs_Enabled, rs_Disabled)
                    chkEnableLowPowerMode.Checked = booLowPowerEnabled
                    picLowPowerModeEnabled.Image = If(booLowPowerEnabled, My.Resources.led_green, My.Resources.led_red)
                    ' The module IDs come as a byte array that must have at least two entries,
                    ' because index 0 and index 1 are both read.
                    Dim moduleIds As Byte() = frmStart.LaserServerConnection.LaserData.LowPowerModeModuleIds
                    ' Grid rows 0 to 7 take bits 1 to 8 of moduleIds(1). For example, row 0 is
                    ' ticked when bit value 2 is set. Bit 8 is beyond a byte, so row 7 is never
                    ' ticked by this loop. The loop stops at the first row the grid does not have.
                    For i As Integer = 0 To 7
                        If i < dgLowPowerMode.Rows.Count And i <= 7 Then
                            dgLowPowerMode.Rows(i).Cells(1).Value = (moduleIds(1) And (1 << (i + 1))) <> 0
                        Else
                            Exit For
                        End If
                    Next
                    ' Grid rows 7 to 14 take bits 1 to 8 of moduleIds(0) in the same way. For
                    ' example, row 8 (i = 1) tests bit value 4.
                    For i As Integer = 0 To 7
                        If i + 7 < dgLowPowerMode.Rows.Count And i <= 7 Then
                            dgLowPowerMode.Rows(i + 7).Cells(1).Value = (moduleIds(0) And (1 << (i + 1))) <> 0
                        Else
                            Exit For
                        End If
                    Next
                End If
            End If
            ' The timelock display is refreshed only for this laser style, only when no bin file
            ' is downloading, and only while the timelock or RTC node is selected. If no node is
            ' selected, SelectedNode is Nothing and the exception is swallowed by the Catch, which
            ' ends the tick.
            If clsLaserSpec.byLaserStyle = LaserStyle.IPU_HF_HR_LASER And Not downloadingBinFile And (trvLaserSettings.SelectedNode.Text = rs_Timelock Or trvLaserSettings.SelectedNode.Text = rs_RTCFunction) Then
                updateTimelock()
            End If
            If panSimmer.Visible Then
                ' The simmer panel hides the OK and Cancel buttons; every other panel shows them
                ' again on each tick.
                ShowOkCancelBtns(False)
                frmStart.ReadAdvancedLaserMode()
                If Not booSimulatorOn Then
                    lblTempCompVal.Text = If(frmStart.LaserServerConnection.LaserData.TempCompEnabled <> 0, rs_ON, rs_OFF)
                    ' Simmer level and power calibration offset are stored in tenths and are shown
                    ' divided by 10.
                    lblSimmerLevelVal.Text = frmStart.LaserServerConnection.LaserData.SimmerLevel / 10
                    lblPCOVal.Text = frmStart.LaserServerConnection.LaserData.SimmerLevelMem
                    lblPcalVal.Text = frmStart.LaserServerConnection.LaserData.PowerCalibrationOffset / 10
                End If
                ' simmerModeInit counts the ticks the simmer panel has been visible. The demand
                ' controls are filled only once, on the tick when the count reaches 3, so the
                ' readings have had time to arrive. The count then moves to 4, which stops any
                ' further filling and leaves the user's edits alone.
                If simmerModeInit <= 3 Then
                    If simmerModeInit = 3 Then
                        cbxTempCompDemand.SelectedIndex = If(frmStart.LaserServerConnection.LaserData.TempCompEnabled = 0, 0, 1)
                        ' Only stored values from 0 to 100 are loaded, which gives the up-down
                        ' controls 0 to 10.
                        If frmStart.LaserServerConnection.LaserData.SimmerLevel >= 0 And frmStart.LaserServerConnection.LaserData.SimmerLevel <= 100 Then
                            udSimmerLevel.Value = frmStart.LaserServerConnection.LaserData.SimmerLevel / 10
                        End If
                        If frmStart.LaserServerConnection.LaserData.PowerCalibrationOffset >= 0 And frmStart.LaserServerConnection.LaserData.PowerCalibrationOffset <= 100 Then
                            udPcal.Value = frmStart.LaserServerConnection.LaserData.PowerCalibrationOffset / 10
                        End If
                        simmerModeInit = 4
                    Else
                        simmerModeInit += 1
                    End If
                End If
            Else
                ShowOkCancelBtns(True)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows or hides the Save and Cancel buttons together.
    ''' </summary>
    Private Sub ShowOkCancelBtns(show As Boolean)
        btnSaveShutterConfig.Visible = show
        btnCancel.Visible = show
    End Sub
#End Region ' Force laser off
#Region "Shutter panel"

    ''' <summary>
    ''' All four shutter boxes are locked first. Only index 0 unlocks them, after clearing them all.
    ''' Index 3 ticks shutters 1 and 2, and index 1 ticks shutters 1 to 3. Any other index leaves
    ''' the ticks as they are but locked. Each change of a tick runs the matching
    ''' chkboxShutterN_CheckedChanged.
    ''' </summary>
    Private Sub combxShutterSharing_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combxShutterSharing.SelectedIndexChanged
        chkboxShutter1.Enabled = False
        chkboxShutter2.Enabled = False
        chkboxShutter3.Enabled = False
        chkboxShutter4.Enabled = False
        Select Case combxShutterSharing.SelectedIndex
            Case 0
                chkboxShutter1.Checked = False
                chkboxShutter2.Checked = False
                chkboxShutter3.Checked = False
                chkboxShutter4.Checked = False
                chkboxShutter1.Enabled = True
                chkboxShutter2.Enabled = True
                chkboxShutter3.Enabled = True
                chkboxShutter4.Enabled = True
            Case 3
                chkboxShutter1.Checked = True
                chkboxShutter2.Checked = True
            Case 1
                chkboxShutter1.Checked = True
                chkboxShutter2.Checked = True
                chkboxShutter3.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Enabling a shutter resets its remote box text to the local text, and its remote box and link
    ''' label become usable only while the shutter is ticked. The same pattern is repeated for
    ''' shutters 2 to 4 below.
    ''' </summary>
    Private Sub chkboxShutter1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShutter1.CheckedChanged
        If chkboxShutter1.Checked = True Then
            chkbxShutter1RemLocal.Text = rs_Shutter_Local
        End If
        chkbxShutter1RemLocal.Enabled = chkboxShutter1.Checked
        labShutterLink1.Enabled = chkboxShutter1.Checked
    End Sub

    Private Sub chkboxShutter2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShutter2.CheckedChanged
        If chkboxShutter2.Checked = True Then
            chkbxShutter2RemLocal.Text = rs_Shutter_Local
        End If
        chkbxShutter2RemLocal.Enabled = chkboxShutter2.Checked
        labShutterLink2.Enabled = chkboxShutter2.Checked
    End Sub

    Private Sub chkboxShutter3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShutter3.CheckedChanged
        If chkboxShutter3.Checked = True Then
            chkbxShutter3RemLocal.Text = rs_Shutter_Local
        End If
        chkbxShutter3RemLocal.Enabled = chkboxShutter3.Checked
        labShutterLink3.Enabled = chkboxShutter3.Checked
    End Sub

    Private Sub chkboxShutter4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShutter4.CheckedChanged
        If chkboxShutter4.Checked = True Then
            chkbxShutter4RemLocal.Text = rs_Shutter_Local
        End If
        chkbxShutter4RemLocal.Enabled = chkboxShutter4.Checked
        labShutterLink4.Enabled = chkboxShutter4.Checked
    End Sub

    ''' <summary>
    ''' Keeps the remote box text in step with its tick. The same pattern is repeated for shutters 2
    ''' to 4 below.
    ''' </summary>
    Private Sub chkbxShutter1RemLocal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxShutter1RemLocal.CheckedChanged
        If chkbxShutter1RemLocal.Checked = True Then
            chkbxShutter1RemLocal.Text = rs_Shutter_Remote
        Else
            chkbxShutter1RemLocal.Text = rs_Shutter_Local
        End If
    End Sub

    Private Sub chkbxShutter2RemLocal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxShutter2RemLocal.CheckedChanged
        If chkbxShutter2RemLocal.Checked = True Then
            chkbxShutter2RemLocal.Text = rs_Shutter_Remote
        Else
            chkbxShutter2RemLocal.Text = rs_Shutter_Local
        End If
    End Sub

    Private Sub chkbxShutter3RemLocal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxShutter3RemLocal.CheckedChanged
        If chkbxShutter3RemLocal.Checked = True Then
            chkbxShutter3RemLocal.Text = rs_Shutter_Remote
        Else
            chkbxShutter3RemLocal.Text = rs_Shutter_Local
        End If
    End Sub

    Private Sub chkbxShutter4RemLocal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxShutter4RemLocal.CheckedChanged
        If chkbxShutter4RemLocal.Checked = True Then
            chkbxShutter4RemLocal.Text = rs_Shutter_Remote
        Else
            chkbxShutter4RemLocal.Text = rs_Shutter_Local
        End If
    End Sub

    Private Sub chkBxShutOpenProcCycle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBxShutOpenProcCycle.CheckedChanged
        ' This setting is written to enumShutterSettings straight away, not when Save is pressed.
        enumShutterSettings.booKeepShuttOpenProcessCyc = chkBxShutOpenProcCycle.Checked
    End Sub

    ''' <summary>
    ''' Saves the shutter configuration, then disposes the form whether or not anything was saved.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveShutterConfig.Click
        Dim chkbxVals As New List(Of Boolean)
        Dim Result As Integer
        ' chkbxVals holds shutters 1 to 4 at indexes 0 to 3. This list later becomes
        ' shutterControl.booShuttersEnabled.
        If shutterControl.booShutterFitted = True Then
            chkbxVals.Add(chkboxShutter1.Checked)
            chkbxVals.Add(chkboxShutter2.Checked)
            chkbxVals.Add(chkboxShutter3.Checked)
            chkbxVals.Add(chkboxShutter4.Checked)

            ' Stays Yes unless the warning below is shown and answered No. A No skips all the
            ' saving but still clears boolShutterStatusChanged.
            Result = System.Windows.Forms.DialogResult.Yes
            ' A nonzero intShuttersSelected means a shutter is selected. It counts from 1, so
            ' shutter 2 is checked at chkbxVals(1).
            If shutterControl.intShuttersSelected Then
                If shutterControl.boolShutterOpen = True And Not chkbxVals(shutterControl.intShuttersSelected - 1) Then
                    ' The default button is No, so pressing Enter keeps the shutter open and saves
                    ' nothing.
                    Result = System.Windows.Forms.MessageBox.Show("This action to will close the shutter, Continue?", "Disable open shutter warning", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Warning, System.Windows.Forms.MessageBoxDefaultButton.Button2)
                    If Result = System.Windows.Forms.DialogResult.Yes Then
                        ' We are unchecking a selected shutter... we need to disable any kind of process cycle etc
                        frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 255
                        frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 0
                    End If
                End If
            End If

            If Result = System.Windows.Forms.DialogResult.Yes Then
                ' booShuttersRemote counts from 0, so shutter 1 is at index 0.
                shutterControl.booShuttersRemote(0) = chkbxShutter1RemLocal.Checked 'remote if true
                shutterControl.booShuttersRemote(1) = chkbxShutter2RemLocal.Checked ' remote if true
                shutterControl.booShuttersRemote(2) = chkbxShutter3RemLocal.Checked ' remote if true
                shutterControl.booShuttersRemote(3) = chkbxShutter4RemLocal.Checked ' remote if true
                shutterControl.booShuttersEnabled = chkbxVals
                Dim powSelect As Byte = 1
                Dim newShutterMaskEnabled As Byte = 0
                Dim newShutterMaskRemote As Byte = 0
                ' powSelect starts at 1, so shutter N sets bit N. For example, with shutters 1 and
                ' 3 enabled and only shutter 1 remote, the enabled mask is 2 + 8 = 10 and the
                ' remote mask is 2. A disabled shutter also has its remote flag cleared.
                For Each boolFlag As Boolean In shutterControl.booShuttersEnabled
                    If boolFlag = True Then
                        newShutterMaskEnabled += 1 << powSelect
                        If shutterControl.booShuttersRemote(powSelect - 1) = True Then
                            newShutterMaskRemote += 1 << powSelect
                        End If
                    Else
                        shutterControl.booShuttersRemote(powSelect - 1) = False
                    End If
                    powSelect += 1
                Next

                ' REMOTE = True = Remote mode
                ' booShuttersRemote(Shutter Number) - Shutter Index starting 0
                ' booShuttersEnabled(intShuttersSelected) - intShuttersSelected starts at 1
                'ShutterEnabled = True = Shutter enabled

                ' Send the mask out
                frmStart.LaserServerConnection.LaserData.intEnableShutters.varDemand = newShutterMaskEnabled
                ' Only the demand values are written here. No command string is sent from this
                ' handler.
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varDemand = newShutterMaskRemote

                ' If the selected shutter has just been disabled, the selection is cleared and the
                ' shutter is marked as closed.
                If shutterControl.intShuttersSelected <> 0 Then
                    If shutterControl.booShuttersEnabled(shutterControl.intShuttersSelected - 1) = False Then
                        shutterControl.intShuttersSelected = 0
                        shutterControl.boolShutterOpen = False
                    End If
                End If
            End If
            shutterControl.boolShutterStatusChanged = False
        End If
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Sends back the pointing diode brightness and the solenoid set point and state that were
    ''' captured while the form loaded, then disposes the form. Shutter edits are dropped because
    ''' they only reach shutterControl on Save.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If clsLaserSpec.byLaserStyle <> LaserStyle.IPU_HF_HR_LASER And clsLaserSpec.byLaserStyle <> LaserStyle.DIAMOND_CW_LASER Then
            frmStart.LaserServerConnection.LaserData.byPointingDiodeBrightness.varDemand = bytPDBrightnessRecord
            frmStart.ExecuteSingleCommunicationsTask("SetPointingDiodeBrightness," & Format(bytPDBrightnessRecord, ""))
        End If
        shutterControl.boolShutterStatusChanged = False
        If frmStart.LaserServerConnection.LaserData.booSolenoidFitted Then
            ' The set point is stored in degrees and sent in tenths, so 23.5 goes out as 235.
            frmStart.LaserServerConnection.LaserData.intSolenoidSetPoint.varDemand = douInitialSolenoidSetPoint * 10
            frmStart.ExecuteSingleCommunicationsTask("SetSolenoidState,2,1," + Format(douInitialSolenoidSetPoint * 10, ""))
            frmStart.LaserServerConnection.LaserData.booSolenoidState.varDemand = Convert.ToInt32(booInitialSolenoidState)
            frmStart.ExecuteSingleCommunicationsTask("SetSolenoidState,1,1," + Format(Convert.ToInt32(booInitialSolenoidState), ""))
        End If
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Runs on every value change and on every key release, and each run sends a brightness
    ''' command. For the IPU and Diamond CW styles it does nothing.
    ''' </summary>
    Private Sub nudPDBrightnessChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudPDBrightness.ValueChanged, nudPDBrightness.KeyUp
        If clsLaserSpec.byLaserStyle = LaserStyle.IPU_HF_HR_LASER Or clsLaserSpec.byLaserStyle = LaserStyle.DIAMOND_CW_LASER Then
        Else
            ' Stops the display timer from copying the laser's brightness into this box again.
            booFirstPointDiodeClick = True
            frmStart.LaserServerConnection.LaserData.byPointingDiodeBrightness.varDemand = nudPDBrightness.Value
            frmStart.ExecuteSingleCommunicationsTask("SetPointingDiodeBrightness," & Format(nudPDBrightness.Value, ""))
            clsPointingDiodeBrightness.objActual = nudPDBrightness.Value
        End If
    End Sub
#End Region
#Region "commom sub routines"

    ''' <summary>
    ''' Hides every settings panel and makes Save and Cancel visible again. Callers that need those
    ''' buttons hidden must hide them after calling this.
    ''' </summary>
    Private Sub HideAllPanels()
        'reset the display
        panPDBrightness.Visible = False
        panParameterSettings.Visible = False
        panScanner.Visible = False
        panShutterConfig.Visible = False
        panSolenoidSettings.Visible = False
        panPowerSupply.Visible = False
        panLowPowerMode.Visible = False
        panTimelock.Visible = False
        panAlignmentLaser.Visible = False
        panSimmer.Visible = False
        btnCancel.Visible = True
        btnSaveShutterConfig.Visible = True
    End Sub
#End Region ' common sub routines
#Region "tree view selections"

    ''' <summary>
    ''' Switches panels by the selected node's Name. Each case checks the access level first, and a
    ''' refused check exits without changing the panel that is showing.
    ''' </summary>
    Private Sub trvLaserSettings_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvLaserSettings.AfterSelect
        ' Check access for each part
        Dim selectedNode As String = trvLaserSettings.SelectedNode.Name
        Select Case selectedNode
            Case "tv1PointingDiode"
                ' While formFirstShown is true, selecting this node does not switch panels.
                If formFirstShown = False Then
                    If NoPermisionAtThisAccessLevel(1, Me) Then Exit Sub


                    HideAllPanels()

                    panPDBrightness.Visible = True
                End If
            Case "tv1ParameterSettings"
                ' The parameter panel is shown only when shoCurrentAccessLevel is at least 3.
                ' Below that level, only the permission check runs, and only after the form's
                ' first showing.
                If Not 3 <= shoCurrentAccessLevel Then
                    If formFirstShown = False Then
                        If NoPermisionAtThisAccessLevel(3, Me) Then Exit Sub
                    End If
                Else
                    HideAllPanels()
                    panParameterSettings.Visible = True
                End If
            Case "tv1BeamDelivery_Scanner"
                If NoPermisionAtThisAccessLevel(3, Me) Then Exit Sub
                HideAllPanels()
                panScanner.Visible = True
            Case "tv1ShutterConfig"
                If NoPermisionAtThisAccessLevel(3, Me) Then Exit Sub
                HideAllPanels()
                panShutterConfig.Visible = True
            Case "tv1SolenoidSettings"
                If NoPermisionAtThisAccessLevel(3, Me) Then Exit Sub
                HideAllPanels()
                panSolenoidSettings.Visible = True
            Case "tv1PowerSupplyConfig"
                If NoPermisionAtThisAccessLevel(3, Me) Then Exit Sub
                HideAllPanels()
                panPowerSupply.Visible = True
            Case "tv1LowPowerMode"
                If NoPermisionAtThisAccessLevel(3, Me) Then Exit Sub
                HideAllPanels()
                panLowPowerMode.Visible = True
            Case "tv1Timelock"
                If NoPermisionAtThisAccessLevel(3, Me) Then Exit Sub
                HideAllPanels()
                ' The timelock panel has no Save or Cancel buttons, so they are hidden after
                ' HideAllPanels shows them.
                setPanTimeoutControls()
                btnCancel.Visible = False
                btnSaveShutterConfig.Visible = False
                panTimelock.Visible = True
            Case "tv1AlignmentLaser"
                If NoPermisionAtThisAccessLevel(3, Me) Then Exit Sub
                lblMsgSent.Text = ""
                If formFirstShown = False Then
                    ' Opening the alignment laser panel needs three things in turn: remote
                    ' control, a password from an engineer list, and acceptance of the brightness
                    ' warning. If the password dialog or the warning is declined, the panel stays
                    ' hidden.
                    If NoControlInRemote(Me) Then Exit Sub
                    Dim frmCheckPassword As New frmPassword
                    Dim frmRALWarn As New dlgRALBrightnessWarning
                    frmCheckPassword.ShowDialog(Me)
                    If frmCheckPassword.DialogResult = Windows.Forms.DialogResult.OK Then
                        ' IF the password is correct show the RAL panel
                        ' Insert engineer level passwords here.
                        If frmCheckPassword.txtPassword.Text = "<ENGINEER_PASSWORD_1>" Or frmCheckPassword.txtPassword.Text = "<ENGINEER_PASSWORD_2>" Or frmCheckPassword.txtPassword.Text = "<ENGINEER_PASSWORD_3>" Then
                            ' Dialog box warning user to reduce the laser output to acceptable levels
                            frmRALWarn.ShowDialog(Me)
                            ' The warning dialog is only shown after a matching password, but it
                            ' is disposed in every case below.
                            If frmRALWarn.DialogResult = Windows.Forms.DialogResult.OK Then
                                ' Pop up alignment laser controls if password correct.
                                HideAllPanels()
                                btnCancel.Visible = False
                                btnSaveShutterConfig.Visible = False
                                panAlignmentLaser.Visible = True
                                ' Clears the entered password so the dialog object does not keep
                                ' it.
                                frmCheckPassword.txtPassword.Text = ""
                            Else
                                ' If the output settings are not acceptable.
                                panAlignmentLaser.Visible = False
                            End If
                        Else
                            ' otherwise incorrect password alert.
                            panAlignmentLaser.Visible = False
                            MessageBox.Show(rs_frmSysTray_Password_is_not_correct)
                        End If
                    Else
                        ' If cancel is selected or DialogResult is closed prematurely.
                        panAlignmentLaser.Visible = False
                    End If
                    ' Both dialogs are disposed on every path through this block.
                    frmRALWarn.Dispose()
                    frmCheckPassword.Dispose()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The open, close and set point buttons each send a command and reset
    ''' intUpdateSolenoidPauseTime. That locks the solenoid controls for the next few timer ticks
    ''' while the new state is read back.
    ''' </summary>
    Private Sub btnCloseSolenoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSolenoid.Click
        frmStart.LaserServerConnection.LaserData.booSolenoidState.varDemand = 0
        frmStart.ExecuteSingleCommunicationsTask("SetSolenoidState,1,1,0")
        ' Records the state the user asked for. The timer compares it with the state it reads to
        ' decide whether the pause can end early.
        selectedSolenoidState = False
        intUpdateSolenoidPauseTime = 0
    End Sub

    Private Sub btnOpenSolenoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenSolenoid.Click
        frmStart.LaserServerConnection.LaserData.booSolenoidState.varDemand = 1
        frmStart.ExecuteSingleCommunicationsTask("SetSolenoidState,1,1,1")
        selectedSolenoidState = True
        intUpdateSolenoidPauseTime = 0
    End Sub

    Private Sub btnUpdateSetPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateSetPoint.Click
        frmStart.LaserServerConnection.LaserData.intSolenoidSelected = 1
        ' The up-down value is sent in tenths, so 23.5 becomes 235.
        frmStart.LaserServerConnection.LaserData.intSolenoidSetPoint.varDemand = numUpDnSolenoidSetPoint.Value * 10
        frmStart.ExecuteSingleCommunicationsTask("SetSolenoidState,2,1," + Format(numUpDnSolenoidSetPoint.Value * 10, ""))
        intUpdateSolenoidPauseTime = 0
    End Sub

    ''' <summary>
    ''' Only swaps the button's text and image between local and remote. This handler sends no
    ''' command.
    ''' </summary>
    Private Sub powerSupplyLocalRemoteBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles powerSupplyLocalRemoteBtn.Click
        If (powerSupplyLocalRemoteBtn.Text = rs_local_operation) Then
            powerSupplyLocalRemoteBtn.Text = rs_remote_operation
            powerSupplyLocalRemoteBtn.Image = My.Resources.RemoteControl

        Else
            powerSupplyLocalRemoteBtn.Text = rs_local_operation
            powerSupplyLocalRemoteBtn.Image = My.Resources.OperatorControl
        End If
    End Sub

    ''' <summary>
    ''' The display timer is stopped so that a tick cannot rewrite the box while the command is
    ''' sent. The box reads checked means 255 is sent, otherwise 0. The box is then set to the
    ''' opposite, and the timer's next read shows the laser's own value.
    ''' </summary>
    Private Sub chBxPDTimeout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chBxPDTimeout.Click
        tmrUpdateDisplay.Stop()
        If chBxPDTimeout.CheckState = CheckState.Checked Then 'If checked, enable timeout
            frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,4,1,1,255")
            chBxPDTimeout.Checked = False
        Else 'If unchecked, disable timeout
            frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,4,1,1,0")
            chBxPDTimeout.Checked = True
        End If
        tmrUpdateDisplay.Start()
    End Sub

    ''' <summary>
    ''' In the simulator the timer never updates this box, so it is flipped here by hand. An
    ''' unchecked box then sends 255 and a checked box sends 0.
    ''' </summary>
    Private Sub chBxPDTimeout2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chBxPDTimeout2.Click
        If booSimulatorOn Then
            If chBxPDTimeout2.CheckState <> CheckState.Unchecked Then
                chBxPDTimeout2.Checked = False
            Else
                chBxPDTimeout2.Checked = True
            End If
        End If
        If chBxPDTimeout2.CheckState = CheckState.Unchecked Then
            frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,4,1,1,255")
        Else
            frmStart.ExecuteSingleCommunicationsTask("SetDiscreteZoneParameter,4,1,1,0")
        End If
    End Sub

#End Region ' setting tree view items
#Region "solenoid"
    ''' <summary>
    ''' Module IDs cannot be changed while the laser is on. In that case the user is told to turn
    ''' the laser off or go to standby, and nothing is sent.
    ''' </summary>
    Private Sub btnSetLowPowerModeModuleIds_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetLowPowerModuleIds.Click
        If booLaserON Then
            Dim msgForm As New frmMsgBox
            msgForm.ShowDialog(rs_Information, rs_laser_on, rs_frmMain_tsmbtnLaserOff_TTT & " " & rs_or & " " & rs_frmCycleTest_Standby, "", MessageBoxButtons.OK)
        Else
            SetAdvancedModuleSettings()
        End If
    End Sub

#End Region

End Class
