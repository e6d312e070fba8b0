Imports FiberView.My.Resources.FiberViewResource

''' <summary>
''' Maintenance screen listing the laser's interlock inputs as PRIRIVIK's LaserData holds them, one
''' row per input. The inputs listed depend on byLaserStyle, as in frmStart.ReadInterlockStatus,
''' and each flag is read with the polarity AnInterlockIsOpen gives it. A 1 s timer rebuilds the
''' rows; the scheduler's interlock task keeps LaserData current.
''' </summary>
Public Class frmInterlockStatus

    'Window Locking
    Private intLockedLeftPosition As Integer
    ''' <summary>
    ''' Set only by Load in Advanced mode and read only by the Move handler. In Basic mode both stay
    ''' 0 and are unused.
    ''' </summary>
    Private intLockedTopPosition As Integer

    ''' <summary>
    ''' Load calls this first. The title set here is overwritten by Load's Advanced or Basic title,
    ''' so it remains only for any other display mode.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()

        Me.Text = rs_frmInterlockStatus_frmInterlockStatus_T

        ' Styles 128, 129 and 130 get no power test button on this screen.
        If clsLaserSpec.byLaserStyle = 128 Or clsLaserSpec.byLaserStyle = 129 Or clsLaserSpec.byLaserStyle = 130 Then
            ' The button is never made visible again on this form, so for these styles it stays
            ' hidden while the form is open.
            Me.tslbtnPowerTest.Visible = False
        End If

        Me.tslbtnPowerTest.Text = rs_frmInterlockStatus_tslbtnPowerTest_T
        Me.tslbtnPowerTest.ToolTipText = rs_frmInterlockStatus_tslbtnPowerTest_TTT
        Me.tslbtnInterlockStatus.Text = rs_frmInterlockStatus_tslbtnInterlockStatus_T
        Me.tslbtnInterlockStatus.ToolTipText = rs_frmInterlockStatus_tslbtnInterlockStatus_TTT
        Me.tslbtnSoftwareVersions.Text = rs_frmInterlockStatus_tslbtnSoftwareVersions_T
        Me.tslbtnSoftwareVersions.ToolTipText = rs_frmInterlockStatus_tslbtnSoftwareVersions_TTT
        Me.tslbtnCommunicationsMonitor.Text = rs_frmInterlockStatus_tslbtnCommunicationsMonitor_T
        Me.tslbtnCommunicationsMonitor.ToolTipText = rs_frmInterlockStatus_tslbtnCommunicationsMonitor_TTT
        Me.tslbtnMachineInterface.Text = rs_frmInterlockStatus_tslbtnMachineInterface_T
        Me.tslbtnMachineInterface.ToolTipText = rs_frmInterlockStatus_tslbtnMachineInterface_TTT
        Me.tslbtnAdvancedDiagnostics.Text = rs_frmInterlockStatus_tslbtnAdvancedDiagnostics_T
        Me.tslbtnAdvancedDiagnostics.ToolTipText = rs_frmInterlockStatus_tslbtnAdvancedDiagnostics_TTT

        ' These headings label the two list view columns that AddInterlock and AddState fill: the
        ' input name and its state text.
        Me.colInterlock.Text = rs_Interlocks
        Me.colState.Text = rs_State

    End Sub

    ''' <summary>
    ''' Strings and window style are set before the first UpdateInterlockDisplay, which fills the
    ''' rows before the form shows. The timer is enabled last, so its ticks only repeat that
    ''' refresh.
    ''' </summary>
    Private Sub frmInterlockStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        WriteLanguageStringsAuto()
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                Me.ShowInTaskbar = False
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
                Me.Text = rs_frmInterlockStatus_frmInterlockStatus_T_Maintenance___Interlock_Status
                ' The position at Load is what the Move handler keeps restoring in Advanced mode.
                intLockedTopPosition = Me.Top
                intLockedLeftPosition = Me.Left

            Case eProgramDisplayModes.Basic
                Me.ShowInTaskbar = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = True
                Me.MinimizeBox = True
                Me.StartPosition = FormStartPosition.Manual
                ' The Basic title ends with the serial number label and
                ' clsLaserSpec.strSerialNumber, naming the connected laser.
                Me.Text = rs_frmInterlockStatus_frmInterlockStatus_T_FiberView___Maintenance___Interlock_Status & " - " & rs_frmScratch_labLaserSerialNumber_T & " " & clsLaserSpec.strSerialNumber
        End Select

        ' The button for the screen already shown is disabled.
        tslbtnInterlockStatus.Enabled = False

        UpdateInterlockDisplay()
        tmrUpdateDisplay.Enabled = True

    End Sub

    Private Sub frmInterlockStatus_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disabled here so no tick rebuilds the rows while the form closes.
        tmrUpdateDisplay.Enabled = False
    End Sub

    ''' <summary>
    ''' In Advanced mode the form is held at the position captured in Load.
    ''' </summary>
    Private Sub frmInterlockStatus_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        ' Only Advanced mode snaps the form back; in Basic mode it moves freely.
        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
            Me.Enabled = False
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Me.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The toolbar handlers only set eRequiredForm and then booSwitchFormRequest, leaving the
    ''' switch to whatever reads that flag. This form has no handler for its own interlock status
    ''' button, which Load disables.
    ''' </summary>
    Private Sub tslbtnPowerTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnPowerTest.Click
        eRequiredForm = eDisplayForms.PowerTest
        booSwitchFormRequest = True
    End Sub
    Private Sub tslbtnSoftwareVersions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSoftwareVersions.Click
        eRequiredForm = eDisplayForms.SoftwareVersions
        booSwitchFormRequest = True
    End Sub
    Private Sub tslbtnCommunicationsMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnCommunicationsMonitor.Click
        eRequiredForm = eDisplayForms.CommunicationsMonitor
        booSwitchFormRequest = True
    End Sub
    Private Sub tslbtnMachineInterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnMachineInterface.Click
        eRequiredForm = eDisplayForms.MachineInterface
        booSwitchFormRequest = True
    End Sub
    Private Sub tslbtnAdvancedDiagnostics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnAdvancedDiagnostics.Click
        eRequiredForm = eDisplayForms.AdvancedDiagnostics
        booSwitchFormRequest = True
    End Sub

    Private Sub tmrUpdateDisplay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick
        UpdateInterlockDisplay()
    End Sub

    ''' <summary>
    ''' Lists the inputs of the connected laser's style. The PLD1 flags (styles 0, 2, 4 and unknown
    ''' styles) are True when open or faulty; the channel flags of the other styles are True when
    ''' closed, except booPiltzError and booCabinetDoorsOpen. Signals that are states rather than
    ''' interlocks are shown as ON or OFF.
    ''' </summary>
    Private Sub UpdateInterlockDisplay()
        ' LaserData is fetched on each call, so every refresh reads the object the connection
        ' holds at that moment.
        Dim ld = frmStart.LaserServerConnection.LaserData
        ' The row set follows the style reported in LaserData. The toolbar's power test button and
        ' the cabinet check below use clsLaserSpec instead.
        Dim style As Byte = ld.byLaserStyle

        ' BeginUpdate and EndUpdate keep the list from repainting while all rows are cleared and
        ' rebuilt each tick. Because the rows are replaced, a selection is not kept between
        ' refreshes.
        lvInterlocks.BeginUpdate()
        lvInterlocks.Items.Clear()
        Select Case style
            ' Styles 0, 2 and 4 share thirteen PLD1 rows, all with an OK state of False. A False
            ' flag shows OK in green; a True flag shows Open, Warning or Fault in red.
            Case 0, 2, 4
                AddInterlock(rs_frmInterlockStatus_labEStop_T, ld.booPLD1_EmergencyStopState, False)
                AddInterlock(rs_frmInterlockStatus_labExtInterlock_T, ld.booPLD1_ExternalInterlockState, False)
                AddInterlock(rs_frmInterlockStatus_labWCDoors_T, ld.booPLD1_WorkChamberDoorsState, False)
                AddInterlock(rs_frmInterlockStatus_labFCMS_T, ld.booPLD1_FiberContinuity, False)
                AddInterlock(rs_frmInterlockStatus_labFiberOverTemp_T, ld.booPLD1_FiberOverTemperature, False)
                AddInterlock(rs_frmInterlockStatus_labKeySwitch_T, ld.booPLD1_KeySwitch, False)
                AddInterlock(rs_frmInterlockStatus_CoolerInterlockState_T, ld.booPLD1_CoolerInterlockState, False)
                ' When set, the three contact warnings show the warning text rather than Open.
                AddInterlock(rs_frmInterlockStatus_labEStopContactWarn_T, ld.booPLD1_EmergencyStopContactWarning, False, rs_Warning)
                AddInterlock(rs_frmInterlockStatus_labExtInterlockWarn_T, ld.booPLD1_ExternalInterlockContactWarning, False, rs_Warning)
                AddInterlock(rs_frmInterlockStatus_labWCDoorsContactWarn_T, ld.booPLD1_WorkchamberDoorsContactWarning, False, rs_Warning)
                AddInterlock(rs_frmInterlockStatus_labEStopContactFault_T, ld.booPLD1_EmergencyStopContactFault, False, rs_Fault)
                AddInterlock(rs_frmInterlockStatus_labExtInterlockContactFault_T, ld.booPLD1_ExternalInterlockContactFault, False, rs_Fault)
                AddInterlock(rs_frmInterlockStatus_labWCDoorContactFault_T, ld.booPLD1_WorkchamberDoorsContactFault, False, rs_Fault)
                ' Style 4 adds four more interlock rows and nine state rows. Styles 0 and 2 get
                ' four modulator rows instead.
                If style = 4 Then
                    ' iX series: contactor, bulk PSU and Estop reset signals instead of modulators.
                    AddInterlock(rs_frmInterlockStatus_Bulk_PSU_Dump_Over_Temp_T, ld.booPLD1_BulkPSUDumpOverTemperature, False)
                    AddInterlock(rs_frmInterlockStatus_Estop_Reset_Status_T, ld.booPLD1_EstopResetStatus, False)
                    AddInterlock(rs_frmInterlockStatus_Contactor_Fault_T, ld.booPLD1_ContactorFault, False, rs_Fault)
                    AddInterlock(rs_frmInterlockStatus_Bulk_PSU_Dump_Fault_T, ld.booPLD1_BulkPSUDumpFault, False, rs_Fault)
                    ' The disable flag is True while the external PSU is disabled.
                    AddState(rs_frmInterlockStatus_Ext_PSU_Enable_T, Not ld.booPLD1_ExternalPSUDisable)
                    ' State rows get no colour, so they keep the list's default text colour
                    ' whatever their value.
                    AddState(rs_frmInterlockStatus_Bulk_PSU_Discharged_T, ld.booPLD1_BulkPSUDischarged)
                    AddState(rs_frmInterlockStatus_Bulk_PSUs_All_On_T, ld.booPLD1_BulkPSUsAllOn)
                    AddState(rs_frmInterlockStatus_Estop_Reset_State_T, ld.booPLD1_EstopResetState)
                    AddState(rs_frmInterlockStatus_Contactor_Drive_1_T, ld.booPLD1_ContactorDrive1)
                    ' Drive 2 is read from a PLD2 flag, drive 1 from a PLD1 flag.
                    AddState(rs_frmInterlockStatus_Contactor_Drive_2_T, ld.booPLD2_ContactorDrive2)
                    ' The contact monitor and PSU enable flags are True when the signal is not on.
                    AddState(rs_frmInterlockStatus_Contactor_Monitor_1_T, Not ld.booPLD1_ContactMonitor1)
                    AddState(rs_frmInterlockStatus_Contactor_Monitor_2_T, Not ld.booPLD1_ContactMonitor2)
                    AddState(rs_frmInterlockStatus_Bulk_PSU_Enable_T, Not ld.booPLD2_BulkPSUEnable)
                Else
                    ' All four modulator rows, including the over-temperature ones, show the fault
                    ' text when their flag is True.
                    AddInterlock(rs_frmInterlockStatus_labModulatorFault1_T, ld.booPLD1_Modulator1Fault, False, rs_Fault)
                    AddInterlock(rs_frmInterlockStatus_labModulatorFault2_T, ld.booPLD1_Modulator2Fault, False, rs_Fault)
                    AddInterlock(rs_frmInterlockStatus_labModulatorOverTemp1_T, ld.booPLD1_Modulator1OverTemperature, False, rs_Fault)
                    AddInterlock(rs_frmInterlockStatus_labModulatorOverTemp2_T, ld.booPLD1_Modulator2OverTemperature, False, rs_Fault)
                End If

            ' Styles 1, 3, 128 and 129 use channel flags whose OK state is True, so a False flag
            ' reads Open in red. For example, booEstopChannel1 False shows the first Estop channel
            ' as Open.
            Case 1, 3, 128, 129
                AddInterlock(rs_frmInterlockStatus_Estop_Channel_1_T, ld.booEstopChannel1, True)
                AddInterlock(rs_frmInterlockStatus_Estop_Channel_2_T, ld.booEstopChannel2, True)
                AddInterlock(rs_frmInterlockStatus_Ext_Int_Ch1_T, ld.booExternalInterlockChannel1, True)
                AddInterlock(rs_frmInterlockStatus_Ext_Int_Ch2_T, ld.booExternalInterlockChannel2, True)
                AddInterlock(rs_frmInterlockStatus_BDI_Ch1_T, ld.booBDIInterlockChannel1, True)
                AddInterlock(rs_frmInterlockStatus_BDI_Ch2_T, ld.booBDIInterlockChannel2, True)
                AddInterlock(rs_frmInterlockStatus_Keyswitch_1_T, ld.booKeyswitch, True)
                ' Only style 1 wires the cooler to this input; style 3 has the cooler on the fiber
                ' over-temperature input instead (as in BuildInterlockStatusString).
                AddInterlock(If(style = 1, rs_frmInterlockStatus_CoolerInterlock_T, rs_frmInterlockStatus_Keyswitch_2_T), ld.booCoolerInterlock, True)
                ' Traced through both If calls: style 1 labels these two rows cooler interlock and
                ' fiber over-temperature. Style 3 labels them keyswitch 2 and cooler interlock.
                ' Styles 128 and 129 label them keyswitch 2 and fiber over-temperature.
                AddInterlock(If(style = 3, rs_frmInterlockStatus_CoolerInterlock_T, rs_frmInterlockStatus_FiberOverTemp_T), ld.booFiberOverTemp, True)
                AddInterlock(rs_frmInterlockStatus_labFCMS_T, ld.booFCMSState, True)
                ' Piltz error is the exception in this group: it is OK when False, and a True flag
                ' shows the error text in red.
                AddInterlock(rs_frmInterlockStatus_Piltz_Error_T, ld.booPiltzError, False, rs_Error)
                ' Three state rows follow in each of these four styles, shown as ON or OFF.
                AddState(rs_frmInterlockStatus_Piltz_State_T, ld.booPiltzState)
                AddState(rs_frmInterlockStatus_Mod_State_T, ld.booModulatorState)
                AddState(rs_frmInterlockStatus_Estop_Reset_State_T, ld.booEstopResetState)
                ' Style 128 gets the aircon row plus three more. Style 129 gets the aircon and
                ' neutral loss rows, plus four more when vhpConfiguration is non-zero. Styles 1
                ' and 3 stop at the common rows.
                If style = 128 Or style = 129 Then
                    AddInterlock(rs_frmInterlockStatus_AirconInterlockState_T, ld.booAirconInterlockState, True)
                End If
                If style = 128 Then
                    AddInterlock(rs_frmInterlockStatus_WorkChamberIntChan1_T, ld.booWorkChamberIntChan1, True)
                    AddInterlock(rs_frmInterlockStatus_WorkChamberIntChan2_T, ld.booWorkChamberIntChan2, True)
                    AddInterlock(rs_frmInterlockStatus_SafetyRelay2State_T, ld.booSafetyRelay2State, True)
                ElseIf style = 129 Then
                    AddInterlock(rs_frmInterlockStatus_NeutralLossInterlock, ld.booNeutralLossInterlockState, True)
                    ' The fire and cabinet-door inputs count only with a high power cabinet.
                    If clsLaserSpec.vhpConfiguration <> 0 Then
                        ' The cabinet doors flag is OK when False, unlike FFSInt beside it. The
                        ' two bulk PSU rows reuse the style 4 labels but read different flags.
                        AddInterlock(rs_FFSInterlock, ld.FFSInt, True)
                        AddInterlock(rs_CabinetDoorsOpen, ld.booCabinetDoorsOpen, False)
                        AddState(rs_frmInterlockStatus_Bulk_PSU_Discharged_T, ld.booPSUDischargedStatus)
                        AddState(rs_frmInterlockStatus_Bulk_PSUs_All_On_T, ld.booPSUsReadyStatus)
                    End If
                End If

            ' Style 130 has no Estop, BDI, keyswitch or Piltz rows, and its five interlock flags
            ' are OK when True.
            Case 130
                AddInterlock(rs_frmInterlockStatus_Ext_Int_Ch1_T, ld.booExternalInterlockChannel1, True)
                AddInterlock(rs_frmInterlockStatus_Ext_Int_Ch2_T, ld.booExternalInterlockChannel2, True)
                AddInterlock(rs_frmInterlockStatus_CoolerInterlock_T, ld.booCoolerInterlock, True)
                AddInterlock(rs_frmInterlockStatus_FiberOverTemp_T, ld.booFiberOverTemp, True)
                ' Its fiber continuity row uses booFCMSInterlock and its own label, not the
                ' booFCMSState row of the channel styles.
                AddInterlock(rs_FCMSInterlock, ld.booFCMSInterlock, True)
                ' For this style the safety relay error flag is True when there is no error.
                AddInterlock(rs_SafetyRelayError, ld.booSafetyRelayError, True, rs_Error)
                ' Safety relay, power relay and external interlock reset are states, shown as ON
                ' or OFF.
                AddState(rs_SafetyRelayState, ld.booSafetyRelayState)
                AddState(rs_PowerRelayState, ld.booPowerRelayState)
                AddState(rs_ExternalInterlockResetState, ld.booExternalInterlockResetState)

            ' Any style not listed above, such as 5 or 200, gets only these six rows, all OK when
            ' False.
            Case Else
                ' The six PLD1 entries that frmStart.ReadInterlockStatus reads for unknown styles.
                AddInterlock(rs_frmInterlockStatus_labEStop_T, ld.booPLD1_EmergencyStopState, False)
                AddInterlock(rs_frmInterlockStatus_labExtInterlock_T, ld.booPLD1_ExternalInterlockState, False)
                AddInterlock(rs_frmInterlockStatus_labKeySwitch_T, ld.booPLD1_KeySwitch, False)
                AddInterlock(rs_frmInterlockStatus_labFiberOverTemp_T, ld.booPLD1_FiberOverTemperature, False)
                ' Modulator fault 1 shows the fault text; the other five rows show Open when their
                ' flag is True.
                AddInterlock(rs_frmInterlockStatus_labModulatorFault1_T, ld.booPLD1_Modulator1Fault, False, rs_Fault)
                AddInterlock(rs_frmInterlockStatus_labWCDoors_T, ld.booPLD1_WorkChamberDoorsState, False)
        End Select
        lvInterlocks.EndUpdate()
    End Sub

    ''' <summary>
    ''' Adds a row that reads OK when the flag equals booOKState, and strNotOK (Open unless given)
    ''' in red otherwise.
    ''' </summary>
    Private Sub AddInterlock(ByVal strName As String, ByVal booState As Boolean, ByVal booOKState As Boolean, Optional ByVal strNotOK As String = Nothing)
        ' Items.Add returns the new item, so the state text becomes its first subitem, in the
        ' second column.
        Dim item As ListViewItem = lvInterlocks.Items.Add(strName)
        ' For example, a False flag against an OK state of False reads OK; a True flag against
        ' False reads the not-OK text.
        If booState = booOKState Then
            item.SubItems.Add(rs_OK)
            item.ForeColor = Color.Green
        Else
            ' The two-argument If returns strNotOK unless it is Nothing, in which case the Open
            ' text is used.
            item.SubItems.Add(If(strNotOK, rs_Open))
            ' ForeColor is set on the item, and because subitems take the item's style by default,
            ' the whole row turns red.
            item.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Adds a row for a signal that is a state rather than an interlock: ON when True, else OFF.
    ''' </summary>
    Private Sub AddState(ByVal strName As String, ByVal booState As Boolean)
        ' Unlike AddInterlock, no colour is set and no OK polarity applies: True reads ON and
        ' False reads OFF.
        lvInterlocks.Items.Add(strName).SubItems.Add(If(booState, rs_ON, rs_OFF))
    End Sub

End Class
