' Builds the laser settings form when it loads and tears down its polling when it closes. Load
' first translates every caption, and that step also rebuilds the settings tree so that it shows
' only the sections the connected laser supports. Load then seeds the controls from the laser data
' and shutter state and stacks all option panels hidden at one spot. Finally it selects a tree
' node and starts the display timer. Shown adds a scheduler task that FormClosing removes by the
' same string, and FormClosing also stops the three timers this code starts.
Option Strict Off
Option Explicit On

Imports System.Resources.ResourceManager
Imports System.Threading
Imports XComponent.SliderBar
Imports FiberView.My.Resources.FiberViewResource
Imports LaserStyles = FLCONST2.LaserConstants.LaserStyles

Partial Public Class frmLaserSettings
    Inherits System.Windows.Forms.Form

    '**************************************************************************
    'WriteLanguageStringsAuto
    '
    'Writes text on screen into the selected language - automatic translation
    '**************************************************************************

    Private Sub WriteLanguageStringsAuto()

        ' The tree is rebuilt before any caption is set, so the positional renames in
        ' SetUpTreeNodes act on the node order as loaded, before later code selects a node by
        ' position.
        SetUpTreeNodes()

        'Formcaption
        Me.Text = rs_frmLaserSettings_frmLaserSettings_T

        'Labels
        btnUpdateSetPoint.Text = rs_update_set_point_now
        btnCancel.Text = rs_frmLaserSettings_btnCancel_T
        btnSaveShutterConfig.Text = rs_frmInterlockStatus_mslFile_Save_T

        btnCloseSolenoid.Text = rs_close_solenoid
        btnOpenSolenoid.Text = rs_open_solenoid

        labNoPDFitted.Text = rs_frmLaserSettings_labNoPDFitted_T
        labPDBrightnessPercent.Text = rs_frmLaserSettings_labPDBrightnessPercent_T
        labPDBrightness.Text = rs_frmLaserSettings_labPDBrightness_T
        labPointingDiode.Text = rs_AlignmentLaser
        labPointingDiodeSeparator.Text = ""

        chkUseMeanCurrentResidues.Text = rs_frmLaserSettings_chkUseMeanCurrentResidues_T
        chkUsePeakCurrentResidues.Text = rs_frmLaserSettings_chkUsePeakCurrentResidues_T
        labParameterSettings.Text = rs_frmLaserSettings_labParameterSettings_T

        labshutterConfigSeparator.Text = rs_frmLaserSettings_Label5_T

        chkScannerFitted.Text = rs_frmLaserSettings_chkScannerFitted_T
        labScanner.Text = rs_frmLaserSettings_labScanner_T
        labScannerSeparator.Text = rs_frmLaserSettings_labScannerSeparator_T
        labsolenoidSettings.Text = rs_solenoid_settings
        btnSaveSolenoidSettings.Text = rs_frmAdvancedDiagnostics_mslFile_Save_T


        labshutterConfig.Text = rs_Shutter_Configuration

        lblSetPoint.Text = rs_Set_Point

        labshutterConfig.Text = rs_Shutter_Configuration
        ' Checkbox N reflects element N-1 of the shutter arrays, so the arrays need at least four
        ' elements or these lines throw.
        chkbxShutter1RemLocal.Checked = shutterControl.booShuttersRemote(0)
        chkbxShutter2RemLocal.Checked = shutterControl.booShuttersRemote(1)
        chkbxShutter3RemLocal.Checked = shutterControl.booShuttersRemote(2)
        chkbxShutter4RemLocal.Checked = shutterControl.booShuttersRemote(3)
        chkbxShutter1RemLocal.Text = rs_Shutter_Local
        chkbxShutter2RemLocal.Text = rs_Shutter_Local
        chkbxShutter3RemLocal.Text = rs_Shutter_Local
        chkbxShutter4RemLocal.Text = rs_Shutter_Local
        chkBxShutOpenProcCycle.Checked = shutterControl.enumShuttersSettings.booKeepShuttOpenProcessCyc
        chkboxShutter1.Checked = shutterControl.booShuttersEnabled(0)
        chkboxShutter2.Checked = shutterControl.booShuttersEnabled(1)
        chkboxShutter3.Checked = shutterControl.booShuttersEnabled(2)
        chkboxShutter4.Checked = shutterControl.booShuttersEnabled(3)
        ' Shutter captions are built as the translated word plus a fixed number, for example
        ' "Shutter 3".
        chkboxShutter1.Text = rs_Shutter & " 1"
        chkboxShutter2.Text = rs_Shutter & " 2"
        chkboxShutter3.Text = rs_Shutter & " 3"
        chkboxShutter4.Text = rs_Shutter & " 4"
        chBxPDTimeout.Text = rs_timeoutDisabled
        chBxPDTimeout2.Text = rs_timeoutDisabled

        labLowPowermode.Text = rs_LowPowerMode
        chkEnableLowPowerMode.Text = rs_Enable & " " & rs_LowPowerMode

        lblLowPowerModeEnabled.Text = rs_Disabled


        btnSetLowPowerModuleIds.Text = rs_Set


        lblTimelock.Text = rs_RTCFunction

        btnDownloadBinFile.Text = rs_Download & " .bin " & rs_File
        lblCurrentTime.Text = rs_CurrentTime
        lblWarningTime.Text = rs_WarningTime
        lblEndTime.Text = rs_EndTime
        lblBatteryState.Text = rs_BatteryState
        btnResetAlarmsWarnings.Text = rs_Reset & rs_AlarmsAndWarnings


        lblEnableRal.Text = rs_TurnAlignmentLaserOn
        ToolTip1.SetToolTip(btnDec, rs_Decrease)
        ToolTip1.SetToolTip(btnInc, rs_Increase)
        Label5.Text = rs_Power_Supply_Configuration


        lblSimmer.Text = rs_Simmer
        lblSimmerLevel.Text = rs_Simmer & " " & rs_AdjustmentValue & " = "
        BtnSimmerLevel.Text = rs_Set
        lblSimmerLevelOnLaser.Text = rs_Level & " = "
        lblTempComp.Text = rs_TempComp & " = "
        lblTempCompVal.Text = rs_OFF
        ' Replacing Items(0) and Items(1) needs the list to already hold at least two entries.
        ' Index 0 is OFF, so selecting index 0 starts the demand at OFF.
        cbxTempCompDemand.Items(0) = rs_OFF
        cbxTempCompDemand.Items(1) = rs_ON
        ' DropDownList stops the user from typing a value outside the two entries.
        cbxTempCompDemand.DropDownStyle = ComboBoxStyle.DropDownList
        cbxTempCompDemand.SelectedIndex = 0

        btnSaveControlMode.Text = rs_Set
        btnSaveResidues.Text = rs_Set
        btnSaveScannerSettings.Text = rs_Set
        btnSaveShutterConfig.Text = rs_Set
        btnSetTempComp.Text = rs_Set

        btnSetPcal.Text = rs_Set
        lblPcal.Text = rs_PowerCalibrationOffset


    End Sub

    Private Sub SetUpTreeNodes()

        ' set up tree nodes (add, remove or rename) 

        Dim index As Integer

        ' index tracks the position of the next node to rename by position. It advances only when
        ' a leading node is kept.
        index = 0

        If clsLaserSpec.booPointingDiodeFitted Then
            If clsLaserSpec.byLaserStyle = LaserStyles.NorvolioSvhp Or clsLaserSpec.byLaserStyle = LaserStyles.Svhp2 Then
                ' For these two styles a fresh alignment node goes to the front and the old
                ' pointing diode node is dropped. Example: Svhp2 with the diode fitted leaves the
                ' new node at 0 and moves index to 1.
                trvLaserSettings.Nodes.Insert(0, "tv1AlignmentLaser", rs_AlignmentLaser)
                trvLaserSettings.Nodes.Remove(trvLaserSettings.Nodes("tv1PointingDiode"))
            Else
                ' For the other styles the first node keeps its key and only gets the alignment
                ' caption.
                trvLaserSettings.Nodes.Item(index).Text = rs_AlignmentLaser
            End If
            index += 1
        Else
            trvLaserSettings.Nodes.Remove(trvLaserSettings.Nodes("tv1PointingDiode"))
        End If

        If clsLaserSpec.booPowerInPercentage Then
            trvLaserSettings.Nodes.Remove(trvLaserSettings.Nodes("tv1ParameterSettings"))
            ' After the parameter node is gone, the node that now sits at index is removed as
            ' well. Without a diode fitted, that is whatever node is now first.
            trvLaserSettings.Nodes.Item(index).Remove()
        Else
            ' Renames by position. Example: with a diode fitted and index 1, node 1 gets the
            ' parameter caption and node 2 the scanner caption.
            trvLaserSettings.Nodes.Item(index).Text = rs_frmLaserSettings_tv1ParameterSettings_T
            index += 1
            trvLaserSettings.Nodes.Item(index).Text = rs_frmLaserSettings_tv1BeamDelivery_Scanner_T
        End If

        If (shutterControl.booShutterFitted = True) Then
            trvLaserSettings.Nodes.Add("tv1ShutterConfig", rs_Shutter_Configuration)
        End If

        ' The power supply node is offered only when no shutter is fitted, the style is Slv or
        ' NorvolioFemto2W, and the laser reports enabled shutters above zero.
        If (shutterControl.booShutterFitted = False) And (clsLaserSpec.byLaserStyle = LaserStyles.Slv Or clsLaserSpec.byLaserStyle = LaserStyles.NorvolioFemto2W) Then
            If frmStart.LaserServerConnection.LaserData.byteShuttersEnabled > 0 Then
                trvLaserSettings.Nodes.Add("tv1PowerSupplyConfig", rs_Power_Supply_Configuration)
            End If
        End If

        If frmStart.LaserServerConnection.LaserData.booSolenoidFitted Then
            trvLaserSettings.Nodes.Add("tv1SolenoidSettings", rs_solenoid_settings)
        End If

        If clsLaserSpec.booLowPowerModeAvailable Then
            trvLaserSettings.Nodes.Add("tv1LowPowerMode", rs_LowPowerMode)
        End If

        If clsLaserSpec.byLaserStyle = LaserStyles.NorvolioSvhp Or clsLaserSpec.byLaserStyle = LaserStyles.Svhp2 Then
            Dim TimeLockActivate As Byte

            TimeLockActivate = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(TPDataStruc.TPActive)
            ' Only the lowest bit of the trial period active byte is tested. When it is set, the
            ' node is captioned as timelock; otherwise it shows the RTC caption under the same
            ' key.
            If (TimeLockActivate And &H1S) Then
                trvLaserSettings.Nodes.Add("tv1Timelock", rs_Timelock)
            Else
                trvLaserSettings.Nodes.Add("tv1Timelock", rs_RTCFunction)
            End If
        End If

    End Sub

    Private Sub frmLaserSettings_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Shown runs after Load, so this clears the flag that Load set to True just before
        ' selecting the first node.
        formFirstShown = False

        lblMsgSent.Text = ""

        ' The scheduler task and the temp comp hiding run only if the form is visible when Shown
        ' fires.
        If Me.Visible Then

            ' The polling task goes with the Low Power Mode panel; the hidden temp comp controls
            ' apply only to NorvolioSvhp, not Svhp2.
            If clsLaserSpec.booLowPowerModeAvailable Then

                ' set up a regular command to poll the table state while this form is open
                frmStart.AddSchedulerTask("ReadAdvancedLaserMode,0")
            End If
            ' This check is separate from the low power check above, so the temp comp controls are
            ' hidden on NorvolioSvhp whether or not low power mode is available.
            If clsLaserSpec.byLaserStyle = LaserStyles.NorvolioSvhp Then

                'note temp comp no longer exists.

                lblTempComp.Visible = False
                lblTempCompVal.Visible = False
                cbxTempCompDemand.Visible = False
                btnSetTempComp.Visible = False
            End If
        End If

    End Sub

    Private Sub frmLaserSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Stops the display, alignment laser and timelock timers so none of them fires against the
        ' closing form.
        tmrUpdateDisplay.Enabled = False
        tmrRalState.Enabled = False
        tmrTimelockRequest.Enabled = False

        ' The same condition and exact task string as in Shown, so the poll added on show is the
        ' one deleted here.
        If clsLaserSpec.booLowPowerModeAvailable Then
            frmStart.DeleteSchedulerTask("ReadAdvancedLaserMode,0")
        End If

    End Sub

    Private Sub frmOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' to enforce initialisation in right order:
        WriteLanguageStringsAuto()

        ' Marks solenoid 1 as selected, then issues the state reads for solenoid 2 and then
        ' solenoid 1.
        If frmStart.LaserServerConnection.LaserData.booSolenoidFitted Then
            frmStart.LaserServerConnection.LaserData.intSolenoidSelected = 1
            frmStart.ExecuteSingleCommunicationsTask("ReadSolenoidState,2,1")
            frmStart.ExecuteSingleCommunicationsTask("ReadSolenoidState,1,1")
        End If

        ' Same condition as the power supply node in SetUpTreeNodes. It sets the toggle button's
        ' caption and image, and keeps the remote flag for later toggling.
        If (shutterControl.booShutterFitted = False) And (clsLaserSpec.byLaserStyle = LaserStyles.Slv Or clsLaserSpec.byLaserStyle = LaserStyles.NorvolioFemto2W) Then
            ' With Option Strict Off, any nonzero byte counts as True here.
            If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote Then
                currentNoShutterOptionRemoteState = True
                powerSupplyLocalRemoteBtn.Text = rs_remote_operation
                powerSupplyLocalRemoteBtn.Image = My.Resources.RemoteControl
            Else
                currentNoShutterOptionRemoteState = False
                powerSupplyLocalRemoteBtn.Text = rs_local_operation
                powerSupplyLocalRemoteBtn.Image = My.Resources.OperatorControl
            End If
        End If


        If clsLaserSpec.byLaserStyle = LaserStyles.NorvolioSvhp Then
            If clsLaserSpec.booLowPowerModeAvailable Then
                ' The grid is built only when vhpConfiguration is 0; any other value hides it.
                If clsLaserSpec.vhpConfiguration = 0 Then
                    dgLowPowerMode.ClearSelection()

                    ' Put Column Headings
                    dgLowPowerMode.Columns(0).HeaderText = rs_Laser_Module
                    dgLowPowerMode.Columns(1).HeaderText = rs_Selected & " " & rs_Laser_Module
                    dgLowPowerMode.Columns(2).HeaderText = rs_frmSerialPortOpenFail_Select_ & " " & rs_Laser_Module
                    dgLowPowerMode.GridColor = Color.LightGray

                    ' Make sure the Height adjusts as data is loaded
                    dgLowPowerMode.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.ColumnHeader
                    dgLowPowerMode.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

                    ' Change the selection mode to CellSelect so 
                    ' the whole row will not be selected.
                    dgLowPowerMode.SelectionMode = DataGridViewSelectionMode.CellSelect

                    ' Adjust the row header width to fit the content.
                    dgLowPowerMode.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders

                    ' Adds one row per laser module, with column 0 holding the 1-based module
                    ' number and both check columns starting False. Example: lmCount 3 gives rows
                    ' "1", "2", "3". When lmCount is 0 no rows are added. Rows(x) matches the row
                    ' just added only if the grid starts empty.
                    For x As Integer = 0 To frmStart.LaserServerConnection.LaserData.lmCount - 1

                        dgLowPowerMode.Rows.Add()

                        dgLowPowerMode.Rows(x).Cells(0).Value = (x + 1).ToString
                        dgLowPowerMode.Rows(x).Cells(1).Value = False
                        dgLowPowerMode.Rows(x).Cells(2).Value = False

                    Next

                    ' auto resize both rows and columns
                    dgLowPowerMode.AutoResizeColumns()
                    dgLowPowerMode.AutoResizeRows()


                    ' Runs after the auto-resize so the measured row and column sizes are the
                    ' final ones.
                    SizeDGV(dgLowPowerMode)

                Else
                    dgLowPowerMode.Visible = False
                End If
            End If

            ' The trial period read is demanded only for NorvolioSvhp, although SetUpTreeNodes
            ' also adds the timelock node for Svhp2.
            frmStart.LaserServerConnection.LaserData.ReadTrialPeriodState.varDemand = True
        End If

        If clsLaserSpec.booPointingDiodeFitted Then
            ' set pointing diode brightness
            If clsLaserSpec.byLaserStyle = LaserStyles.NorvolioSvhp Or clsLaserSpec.byLaserStyle = LaserStyles.Svhp2 Then
                ' For NorvolioSvhp and Svhp2 the alignment controls start disabled, and the RAL
                ' timer is turned on to update them. FormClosing turns it off.
                EnableRalControls(False)
                tmrRalState.Enabled = True
            ElseIf clsLaserSpec.byLaserStyle <> LaserStyles.NorvolioSvhp And clsLaserSpec.byLaserStyle <> LaserStyles.Svhp2 Then
                ' Other styles read the diode brightness once and open the 0 to 100 percent
                ' control.
                frmStart.ExecuteSingleCommunicationsTask("ReadPointingDiodeBrightness")
                nudPDBrightness.Enabled = True
                labPDBrightness.Enabled = True
                labPDBrightnessPercent.Enabled = True
                nudPDBrightness.Minimum = 0
                nudPDBrightness.Maximum = 100
                labNoPDFitted.Visible = False
                chBxPDTimeout.Visible = True
            Else
                nudPDBrightness.Enabled = False
                labPDBrightness.Enabled = False
                labPDBrightnessPercent.Enabled = False
                labNoPDFitted.Visible = True
            End If
        End If


        ' parameters... -->

        ' get residues status of laser
        frmStart.ExecuteSingleCommunicationsTask("ReadDiscreteZoneParameter,4,1,1")

        If booUseResiduesWhenCalculatingMeanCurrentDemands Then
            chkUseMeanCurrentResidues.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkUseMeanCurrentResidues.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If booUseResiduesWhenCalculatingPeakCurrentDemands Then
            chkUsePeakCurrentResidues.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkUsePeakCurrentResidues.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If booScannerFitted Then
            chkScannerFitted.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkScannerFitted.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' Every option panel is hidden and placed here, before any node is selected, so selection
        ' starts from all panels hidden.
        InitialisePanels()

        ' Keeps the save and cancel buttons above the panels, which are all moved to the same
        ' location.
        btnSaveShutterConfig.BringToFront()
        btnCancel.BringToFront()

        trvLaserSettings.ExpandAll()
        ' Set before the selection change below, so code that reads it while that node is being
        ' selected sees True.
        formFirstShown = True

        ' Selects the second node in the rebuilt tree, which needs at least two nodes to remain
        ' after SetUpTreeNodes.
        trvLaserSettings.SelectedNode = trvLaserSettings.Nodes.Item(1)

        ' The display timer starts only after the panels are placed and a node is selected.
        tmrUpdateDisplay.Enabled = True
        lblMsgSent.Text = ""

    End Sub

    Private Sub SizeDGV(ByVal dg As DataGridView)

        Dim height, width As Object
        ' Height is the visible rows plus the header, room for a horizontal scroll bar, and 6
        ' pixels. Example: three 22-pixel rows, a 23-pixel header and a 17-pixel bar give
        ' 66+23+17+6 = 112.
        height = dg.Rows.GetRowsHeight(DataGridViewElementStates.Visible) + dg.ColumnHeadersHeight + SystemInformation.HorizontalScrollBarHeight + 6
        ' Width is the sum of the visible column widths plus 6 pixels, so the grid shows every
        ' column without horizontal scrolling.
        width = dg.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) + 6

        dg.Size = New System.Drawing.Size(width, height)
        dg.ClientSize = New System.Drawing.Size(width, height)

    End Sub

    ''' <summary>
    ''' Each panel is hidden and moved to (3, 3) at 330 pixels high, so the panels overlap exactly.
    ''' All but the brightness panel are 360 pixels wide.
    ''' </summary>
    Private Sub InitialisePanels()
        panPDBrightness.Visible = False
        Dim xpos As Integer = 3
        Dim ypos As Integer = 3
        Dim height As Integer = 330
        Dim width As Integer = 360

        panPDBrightness.Top = ypos
        panPDBrightness.Left = xpos
        panPDBrightness.Height = height
        ' The brightness panel is narrower, 213 pixels, instead of the shared width.
        panPDBrightness.Width = 213

        panParameterSettings.Visible = False
        panParameterSettings.Top = ypos
        panParameterSettings.Left = xpos
        panParameterSettings.Height = height
        panParameterSettings.Width = width

        panScanner.Visible = False
        panScanner.Top = ypos
        panScanner.Left = xpos
        panScanner.Height = height
        panScanner.Width = width

        panShutterConfig.Visible = False
        panShutterConfig.Top = ypos
        panShutterConfig.Left = xpos
        panShutterConfig.Height = height
        panShutterConfig.Width = width

        panSolenoidSettings.Visible = False
        panSolenoidSettings.Top = ypos
        panSolenoidSettings.Left = xpos
        panSolenoidSettings.Height = height
        panSolenoidSettings.Width = width

        panPowerSupply.Visible = False
        panPowerSupply.Top = ypos
        panPowerSupply.Left = xpos
        panPowerSupply.Height = height
        panPowerSupply.Width = width

        panLowPowerMode.Visible = False
        panLowPowerMode.Top = ypos
        panLowPowerMode.Left = xpos
        panLowPowerMode.Height = height
        panLowPowerMode.Width = width


        panTimelock.Visible = False
        panTimelock.Top = ypos
        panTimelock.Left = xpos
        panTimelock.Height = height
        panTimelock.Width = width

        panAlignmentLaser.Visible = False
        panAlignmentLaser.Top = ypos
        panAlignmentLaser.Left = xpos
        panAlignmentLaser.Height = height
        panAlignmentLaser.Width = width

        panSimmer.Visible = False
        panSimmer.Top = ypos
        panSimmer.Left = xpos
        panSimmer.Height = height
        panSimmer.Width = width

    End Sub

End Class
