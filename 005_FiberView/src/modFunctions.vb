Imports System.Text.RegularExpressions
Imports FiberView.My.Resources

Module modFunctions
    ''' <summary>
    ''' Ordered from largest to smallest; CheckControlFontSize returns the first entry that fits, so
    ''' this order makes it pick the largest fitting size.
    ''' </summary>
    Private fArr() As Font = New Font() {
         New Font("Microsoft Sans Serif", 72),
         New Font("Microsoft Sans Serif", 48),
         New Font("Microsoft Sans Serif", 36),
         New Font("Microsoft Sans Serif", 28),
         New Font("Microsoft Sans Serif", 26),
         New Font("Microsoft Sans Serif", 24),
         New Font("Microsoft Sans Serif", 22),
         New Font("Microsoft Sans Serif", 20)} ' Smallest

    ''' <summary> Obtains a list of laser spec options available in the simulator </summary>
    Public Function GetSupportedSimulationLaserList() As Object()
        ' Late bound through Object, so a missing member fails at run time, not when compiling.
        Dim SimLaserList As Object = New FLSIM2.LaserListMELRADEX
        Dim laserSpecList() As Object = SimLaserList.LaserListMELRADEX
        GetSupportedSimulationLaserList = laserSpecList
        SimLaserList = Nothing
    End Function

    ''' <summary>
    ''' Checks to see if there is a process running.
    ''' </summary>
    Public Function IsProcessRunning(ByVal name As String) As Boolean
        ' GetProcessesByName expects the name without the ".exe" extension.
        Dim pname() As Process = System.Diagnostics.Process.GetProcessesByName(name)
        If pname.Length = 0 Then Return False
        Return True

    End Function

    ''' <summary>
    ''' Closes all processes that have the name specifed
    ''' </summary>
    Public Function EndProcessesByName(ByVal name As String) As Boolean
        'Check that the process is even running, just quit if it's not running
        Dim pname() As Process = System.Diagnostics.Process.GetProcessesByName(name)
        If pname.Length = 0 Then
            Return True
        End If


        'Try to close processes nicely first
        Dim iResult(pname.Length - 1) As Boolean
        For i As Integer = 0 To pname.Length - 1
            ' CloseMainWindow returns False for a process with no main window, and those processes
            ' are killed at once.
            iResult(i) = pname(i).CloseMainWindow()

        Next
        If Array.IndexOf(iResult, False) <> -1 Then
            For i As Integer = 0 To iResult.Length - 1
                If iResult(i) = False Then
                    pname(i).Kill()
                End If
            Next
        End If


        ' Processes that accepted the close request get up to five one-second checks. DoEvents
        ' keeps this UI thread responsive while waiting.
        For i As Integer = 1 To 5
            If System.Diagnostics.Process.GetProcessesByName(name).Length = 0 Then
                Return True
            Else
                ' Have to wait a second for the application to close nicely
                System.Threading.Thread.Sleep(1000)
                System.Windows.Forms.Application.DoEvents()
            End If
        Next

        If System.Diagnostics.Process.GetProcessesByName(name).Length <> 0 Then
            Return False
        Else

        End If
    End Function

    Public Function DetermineThemesSetting() As modAppDefs.eWindowsThemes
        ' A missing key or value reads as Nothing, which becomes 0.
        Dim winThemesVal As Integer = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\ThemeManager", "ThemeActive", Nothing)
        Return CType(winThemesVal, modAppDefs.eWindowsThemes)
    End Function

    ''' <summary>
    ''' Returns False only when the operator cancels the dialog. Any other answer lets the caller
    ''' continue, and a laser that is already off skips the dialog entirely.
    ''' </summary>
    Public Function MakeSafeBeforeContinuing(ByRef CallingForm As System.Windows.Forms.Form) As Boolean
        'Checks whether the laser is on before the operator takes action to perform a function

        MakeSafeBeforeContinuing = True

        If booLaserOFF = False Then
            Dim result As System.Windows.Forms.DialogResult
            Dim form As New DiaFrmQuitFiberView(booLaserInStandby, booLaserON)
            result = form.ShowDialog()
            If result = DialogResult.Cancel Then
                MakeSafeBeforeContinuing = False
            End If

            ' Answering No only sets the demand flags for laser off and returns True at once; it
            ' does not wait for the laser to reach that state.
            If result = DialogResult.No Then
                ' Take us to standby
                frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True
                frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
                frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False

            End If


        End If
    End Function

    ''' <summary>
    ''' Levels run 0 to 3. A required level equal to the current one is allowed, and an unknown
    ''' level leaves its name blank in the message.
    ''' </summary>
    Public Function NoPermisionAtThisAccessLevel(ByRef shoRequiredLevel As Short, ByRef CallingForm As System.Windows.Forms.Form) As Boolean
        'Checks whether the executed function requires a higher access level than the current one

        Dim strRequiredLevel As String = ""
        Dim strCurrentAccessLevel As String = ""

        Select Case shoRequiredLevel
            Case 0
                strRequiredLevel = FiberViewResource.rs_modFunctions_Lockout
            Case 1
                strRequiredLevel = FiberViewResource.rs_modFunctions_Operator
            Case 2
                strRequiredLevel = FiberViewResource.rs_modFunctions_Programmer
            Case 3
                strRequiredLevel = FiberViewResource.rs_modFunctions_Maintenance
        End Select

        Select Case shoCurrentAccessLevel
            Case 0
                strCurrentAccessLevel = FiberViewResource.rs_modFunctions_Lockout
            Case 1
                strCurrentAccessLevel = FiberViewResource.rs_modFunctions_Operator
            Case 2
                strCurrentAccessLevel = FiberViewResource.rs_modFunctions_Programmer
            Case 3
                strCurrentAccessLevel = FiberViewResource.rs_modFunctions_Maintenance

        End Select

        NoPermisionAtThisAccessLevel = False    ' Assume sufficent access is granted until proved otherwise

        If shoRequiredLevel > shoCurrentAccessLevel Then
            System.Windows.Forms.MessageBox.Show(CallingForm, FiberViewResource.rs_modFunctions_These_controls_are_not_available_at_the_current_access_level_ _
               & Environment.NewLine & FiberViewResource.rs_modFunctions_Current_Access_Level____ & strCurrentAccessLevel _
               & Environment.NewLine & FiberViewResource.rs_modFunctions_Required_Access_Level___ & strRequiredLevel, FiberViewResource.rs_modFunctions_No_Permission, _
                System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)

            NoPermisionAtThisAccessLevel = True

            Exit Function
        Else
            Exit Function
        End If

    End Function

    Public Function NoAdjustInRemote(ByRef CallingForm As Windows.Forms.Form) As Boolean
        ' Setting this parameter while in remote mode will have no effect, as remote mode can't be cancelled
        ' If the command is being driven from the dialogs then we don't want this parameter being set in the laser while remote control is on.
        NoAdjustInRemote = False
        ' Both remote mode and the editing-disabled setting must be on to block; remote mode alone
        ' still allows editing here.
        If booRemoteControlOn And booDisableParameterEditingInRemote Then   ' Parameter editing is disabled while in Remote
            System.Windows.Forms.MessageBox.Show(CallingForm, FiberViewResource.rs_modFunctions_Parameter_editing_in_Remote_Mode_has_been_disabled_, FiberViewResource.rs_modFunctions_Parameter_Editing_Disabled, System.Windows.Forms.MessageBoxButtons.OK, _
                                                System.Windows.Forms.MessageBoxIcon.Error)
            NoAdjustInRemote = True
        End If
    End Function

    Public Function NoControlInRemote(ByRef CallingForm As System.Windows.Forms.Form) As Boolean
        ' Some controls cannot be used while in remote mode, as remote mode can't be cancelled
        NoControlInRemote = False
        ' Unlike NoAdjustInRemote, remote mode alone is enough to block.
        If booRemoteControlOn Then  ' Operation locked out because we're in remote
            System.Windows.Forms.MessageBox.Show(CallingForm, FiberViewResource.rs_modFunctions_These_controls_are_disabled_while_the_system_is_in_Remote_Mode_, FiberViewResource.rs_modFunctions_System_in_Remote_Mode, System.Windows.Forms.MessageBoxButtons.OK, _
                                                System.Windows.Forms.MessageBoxIcon.Error)

            NoControlInRemote = True
        End If

    End Function

    Public Function ConvertSecondsToHoursMinutesAndSeconds(ByVal douSeconds As Double) As String
        ' Convert the machine's seconds to number of hours, minutes and seconds used since laser serviced/on
        On Error GoTo Err_ConvertSecondsToHoursMinutesAndSeconds
        Dim objSeconds As Object
        Dim objMinutes As Object
        Dim objHours As Object

        objSeconds = douSeconds
        If objSeconds >= 3600 Then
            objHours = Math.Floor(objSeconds / 3600)
            objSeconds = objSeconds Mod 3600
        Else
            objHours = 0
        End If

        If objSeconds >= 60 Then
            objMinutes = objSeconds \ 60
            objSeconds = objSeconds Mod 60
        Else
            objMinutes = 0
        End If
        ' Example: 3725 seconds gives 1 hour, then 125 left gives 2 minutes and 5 seconds, so
        ' "01:02:05". Hours above 99 print with more digits.
        ConvertSecondsToHoursMinutesAndSeconds = Format(objHours, "00:") & Format(objMinutes, "00:") & Format(objSeconds, "00")
        Exit Function

Err_ConvertSecondsToHoursMinutesAndSeconds:
        ConvertSecondsToHoursMinutesAndSeconds = ""
    End Function
    ''' <summary>
    ''' Example: 1500 minutes gives 1 day, then 60 left gives 1 hour and 0 minutes, so "01:01:00".
    ''' Any error returns an empty string.
    ''' </summary>
    Public Function ConvertMinutesToDaysHoursAndMinutes(ByVal douMinutes As Double) As String
        ' Convert the machine's minutes to number of days, hours and minutes used since laser serviced/on
        On Error GoTo Err_ConvertMinutesToDaysHoursAndMinutes
        ' In the simulator one minute is added before formatting.
        If booSimulatorOn Then
            douMinutes = douMinutes + 1
        End If
        Dim objMinutes As Object
        Dim objDays As Object
        Dim objHours As Object

        objMinutes = douMinutes
        If objMinutes >= 1440 Then
            objDays = Math.Floor(objMinutes / 1440)
            objMinutes = objMinutes Mod 1440
        Else
            objDays = 0
        End If

        If objMinutes >= 60 Then
            objHours = Math.Floor(objMinutes / 60)
            objMinutes = objMinutes Mod 60
        Else
            objHours = 0
        End If

        ConvertMinutesToDaysHoursAndMinutes = Format(objDays, "00:") & Format(objHours, "00:") & Format(Math.Floor(objMinutes), "00")
        Exit Function

Err_ConvertMinutesToDaysHoursAndMinutes:
        ConvertMinutesToDaysHoursAndMinutes = ""
    End Function

    Public Function ConvertSecondsToDaysHoursAndMinutes(ByVal douSeconds As Double) As String
        ' Convert the machine's seconds to number of days, hours and minutes used since laser serviced/on
        On Error GoTo Err_ConvertSecondsToDaysHoursAndMinutes
        If booSimulatorOn And booLaserON Then
            douSeconds = douSeconds + 1
        End If
        ' In the simulator with the laser on, one second is added here and
        ' ConvertMinutesToDaysHoursAndMinutes then adds a further minute.
        Dim douMinutes = douSeconds / 60
        ConvertSecondsToDaysHoursAndMinutes = ConvertMinutesToDaysHoursAndMinutes(douMinutes)
        Exit Function

Err_ConvertSecondsToDaysHoursAndMinutes:
        ConvertSecondsToDaysHoursAndMinutes = ""
    End Function
    ''' <summary>
    ''' Reports True if any input for the current laser style is open. Styles with no branch below
    ''' always report False.
    ''' </summary>
    Public Function AnInterlockIsOpen() As Boolean
        'Start by assuming there are no problems with the interlocks
        AnInterlockIsOpen = False

        ' The PLD1 flags are True when an interlock is open. The channel flags used by the other
        ' styles are True when closed, so False means open, except booPiltzError and
        ' booCabinetDoorsOpen, which are True on a fault.
        If clsLaserSpec.byLaserStyle = 0 Or clsLaserSpec.byLaserStyle = 2 Then
            If booPLD1_EmergencyStopState Then AnInterlockIsOpen = True
            If booPLD1_ExternalInterlockState Then AnInterlockIsOpen = True
            If booPLD1_WorkChamberDoorsState Then AnInterlockIsOpen = True
            If booPLD1_FiberContinuity Then AnInterlockIsOpen = True
            If booPLD1_FiberOverTemperature Then AnInterlockIsOpen = True
            If booPLD1_KeySwitch Then AnInterlockIsOpen = True
            If booPLD1_CoolerInterlockState Then AnInterlockIsOpen = True

        ElseIf clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3 Then
            ' These laser styles use 2 relays and ask two checks
            If booEstopChannel1 = False Then AnInterlockIsOpen = True
            If booEstopChannel2 = False Then AnInterlockIsOpen = True
            If booExternalInterlockChannel1 = False Then AnInterlockIsOpen = True
            If booExternalInterlockChannel2 = False Then AnInterlockIsOpen = True
            If booBDIInterlockChannel1 = False Then AnInterlockIsOpen = True
            If booBDIInterlockChannel2 = False Then AnInterlockIsOpen = True
            If booKeyswitch = False Then AnInterlockIsOpen = True
            If booCoolerInterlock = False Then AnInterlockIsOpen = True
            If booPiltzError Then AnInterlockIsOpen = True
            If booFCMSState = False Then AnInterlockIsOpen = True
            If booFiberOverTemp = False Then AnInterlockIsOpen = True

        ElseIf clsLaserSpec.byLaserStyle = 4 Then
            ' This is a Variable Energy laser
            If booPLD1_EmergencyStopState Then AnInterlockIsOpen = True
            If booPLD1_ExternalInterlockState Then AnInterlockIsOpen = True
            If booPLD1_WorkChamberDoorsState Then AnInterlockIsOpen = True
            If booPLD1_FiberContinuity Then AnInterlockIsOpen = True
            If booPLD1_FiberOverTemperature Then AnInterlockIsOpen = True
            If booPLD1_KeySwitch Then AnInterlockIsOpen = True
            If booPLD1_CoolerInterlockState Then AnInterlockIsOpen = True
            If booPLD1_BulkPSUDumpOverTemperature Then AnInterlockIsOpen = True
            If booPLD1_EstopResetStatus Then AnInterlockIsOpen = True

        ElseIf clsLaserSpec.byLaserStyle = 128 Or clsLaserSpec.byLaserStyle = 129 Then
            'These laser styles use 2 relays and ask two checks
            If booEstopChannel1 = False Then AnInterlockIsOpen = True
            If booEstopChannel2 = False Then AnInterlockIsOpen = True
            If booExternalInterlockChannel1 = False Then AnInterlockIsOpen = True
            If booExternalInterlockChannel2 = False Then AnInterlockIsOpen = True
            If booBDIInterlockChannel1 = False Then AnInterlockIsOpen = True
            If booBDIInterlockChannel2 = False Then AnInterlockIsOpen = True
            If booKeyswitch = False Then AnInterlockIsOpen = True
            If booCoolerInterlock = False Then AnInterlockIsOpen = True
            If booPiltzError Then AnInterlockIsOpen = True
            If booFCMSState = False Then AnInterlockIsOpen = True
            If booFiberOverTemp = False Then AnInterlockIsOpen = True
            If booAirconInterlockState = False Then AnInterlockIsOpen = True
            If clsLaserSpec.byLaserStyle = 128 Then
                If booWorkChamberIntChan1 = False Then AnInterlockIsOpen = True
                If booWorkChamberIntChan2 = False Then AnInterlockIsOpen = True
            Else
                If booNeutralLossInterlockState = False Then AnInterlockIsOpen = True
                ' The fire and cabinet-door inputs only count when vhpConfiguration is non-zero.
                If clsLaserSpec.vhpConfiguration <> 0 Then ' USES HIGH POWER CABINET
                    If booFFS = False Then AnInterlockIsOpen = True
                    If booCabinetDoorsOpen Then AnInterlockIsOpen = True
                End If
            End If

        ElseIf clsLaserSpec.byLaserStyle = 130 Then
            If booExternalInterlockChannel1 = False Then AnInterlockIsOpen = True
            If booExternalInterlockChannel2 = False Then AnInterlockIsOpen = True
            If booCoolerInterlock = False Then AnInterlockIsOpen = True
            If booFiberOverTemp = False Then AnInterlockIsOpen = True
            If booFCMSInterlock = False Then AnInterlockIsOpen = True
            ' For style 130, booSafetyRelayError counts as open when it is False, the opposite
            ' polarity to booPiltzError.
            If booSafetyRelayError = False Then AnInterlockIsOpen = True

        End If
    End Function

    Public Function VisionHardwarePresent() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Returns one localised line per open interlock, chosen by laser style. A style with no
    ''' branch, or no open interlock, gives the all-OK text.
    ''' </summary>
    Public Function BuildInterlockStatusString() As String
        'Gets the current state of the door interlocks from the PLD so we ensure the display is proper.
        'The three Vision door interlocks are collectively handled as a single interlock by the PLC,
        'so they will be displayed in that way on the LD screen.

        Dim strInterlocks As String = ""    ' Assume all OK

        'Start checking for interlocks open
        If clsLaserSpec.byLaserStyle = 0 Or clsLaserSpec.byLaserStyle = 2 Then
            ' Variable and Single Pulse laser styles
            If booPLD1_EmergencyStopState Then strInterlocks &= FiberViewResource.rs_modFunctions_Emergency_Stop_Pressed & Environment.NewLine
            If booPLD1_ExternalInterlockState Then strInterlocks &= FiberViewResource.rs_modFunctions_External_Interlock_Broken & Environment.NewLine
            If booPLD1_WorkChamberDoorsState Then strInterlocks &= FiberViewResource.rs_modFunctions_Work_Chamber_Doors_Open & Environment.NewLine
            If booPLD1_FiberContinuity Then strInterlocks &= FiberViewResource.rs_modFunctions_Fiber_Continuity_Interlock_Broken & Environment.NewLine
            If booPLD1_FiberOverTemperature Then strInterlocks &= FiberViewResource.rs_modFunctions_Fiber_Over_Temperature & Environment.NewLine
            If booPLD1_KeySwitch Then strInterlocks &= FiberViewResource.rs_modFunctions_Key_Switch & Environment.NewLine
            If booPLD1_CoolerInterlockState Then strInterlocks &= FiberViewResource.rs_modFunctions_Cooler_Interlock_State & Environment.NewLine

        ElseIf clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3 Then
            If booEstopChannel1 = False Then strInterlocks &= FiberViewResource.rs_modFunctions_Estop_Interlock_Ch1_Broken & Environment.NewLine
            If booEstopChannel2 = False Then strInterlocks &= FiberViewResource.rs_modFunctions_Estop_Interlock_Ch2_Broken & Environment.NewLine
            If booExternalInterlockChannel1 = False Then strInterlocks &= FiberViewResource.rs_modFunctions_Ext_Interlock_Ch1_Broken & Environment.NewLine
            If booExternalInterlockChannel2 = False Then strInterlocks &= FiberViewResource.rs_modFunctions_Ext_Interlock_Ch2_Broken & Environment.NewLine
            If booBDIInterlockChannel1 = False Then strInterlocks &= FiberViewResource.rs_modFunctions_BDI_Interlock_Ch1_Broken & Environment.NewLine
            If booBDIInterlockChannel2 = False Then strInterlocks &= FiberViewResource.rs_modFunctions_BDI_Interlock_Ch2_Broken & Environment.NewLine
            If booKeyswitch = False Then strInterlocks &= FiberViewResource.rs_modFunctions_Keyswitch_Interlock_Broken_1 & Environment.NewLine
            ' Pulse Core laser type; note logic reversed.
            If booCoolerInterlock = False Then
                If clsLaserSpec.byLaserStyle = 1 Then
                    strInterlocks &= FiberViewResource.rs_modFunctions_Cooler_Interlock_Broken & Environment.NewLine
                Else
                    strInterlocks &= FiberViewResource.rs_modFunctions_Keyswitch_Interlock_Broken_2 & Environment.NewLine
                End If
            End If

            If booPiltzError Then strInterlocks &= FiberViewResource.rs_modFunctions_Piltz_Error_Interlock_Broken & Environment.NewLine
            If booFCMSState = False Then strInterlocks &= FiberViewResource.rs_modFunctions_FCMS_Interlock_Broken & Environment.NewLine
            ' Pulse Core laser type; note logic reversed.
            If booFiberOverTemp = False Then
                If clsLaserSpec.byLaserStyle = 1 Then
                    strInterlocks &= FiberViewResource.rs_modFunctions_Fiber_Over_Temp_Interlock_Broken & Environment.NewLine
                Else
                    strInterlocks &= FiberViewResource.rs_modFunctions_Cooler_Interlock_Broken & Environment.NewLine
                End If
            End If

            If booFFS = False Then strInterlocks &= FiberViewResource.rs_FFSInterlock & Environment.NewLine


        ElseIf clsLaserSpec.byLaserStyle = 128 Or clsLaserSpec.byLaserStyle = 129 Then
            ' Both the 5kW and 6kW laser types
            If booEstopChannel1 = False Then strInterlocks &= FiberViewResource.rs_modFunctions_Estop_Interlock_Ch1_Broken & Environment.NewLine
            If booEstopChannel2 = False Then strInterlocks &= FiberViewResource.rs_modFunctions_Estop_Interlock_Ch2_Broken & Environment.NewLine
            If booExternalInterlockChannel1 = False Then
                ' When IsCustomerSpecificCALSAREL returns True, the same channel inputs are
                ' reported under different fault texts; which inputs count as open does not
                ' change.
                If IsCustomerSpecificCALSAREL() Then
                    strInterlocks &= FiberViewResource.rs_CabinetCoolingFault & Environment.NewLine   ' Used to be (Aircon interlock)

                Else
                    strInterlocks &= FiberViewResource.rs_modFunctions_Ext_Interlock_Ch1_Broken & Environment.NewLine
                End If
            End If
            If booExternalInterlockChannel2 = False Then
                If IsCustomerSpecificCALSAREL() Then
                    strInterlocks &= FiberViewResource.rs_BulkPsuChargeFault & Environment.NewLine
                Else
                    strInterlocks &= FiberViewResource.rs_modFunctions_Ext_Interlock_Ch2_Broken & Environment.NewLine
                End If
            End If


            If booBDIInterlockChannel1 = False Then
                If IsCustomerSpecificCALSAREL() Then
                    strInterlocks &= FiberViewResource.rs_BulkPsuDischargeFault & Environment.NewLine
                Else
                    strInterlocks &= FiberViewResource.rs_modFunctions_BDI_Interlock_Ch1_Broken & Environment.NewLine
                End If
            End If
            If booBDIInterlockChannel2 = False Then
                If IsCustomerSpecificCALSAREL() Then
                    strInterlocks &= FiberViewResource.rs_CabinetNotReadyForStart & Environment.NewLine   ' Used to be booFiberOverTemp
                Else
                    strInterlocks &= FiberViewResource.rs_modFunctions_BDI_Interlock_Ch2_Broken & Environment.NewLine
                End If
            End If
            If booKeyswitch = False Then strInterlocks &= FiberViewResource.rs_modFunctions_Keyswitch_Interlock_Broken_1 & Environment.NewLine
            If booCoolerInterlock = False Then
                If IsCustomerSpecificCALSAREL() Then
                    strInterlocks &= FiberViewResource.rs_ACContactorOrDCRelayFault & Environment.NewLine   ' Used to be booCoolerInterlock
                Else
                    strInterlocks &= FiberViewResource.rs_modFunctions_Keyswitch_Interlock_Broken_2 & Environment.NewLine
                End If
            End If

            If booPiltzError Then strInterlocks &= FiberViewResource.rs_SafetyRelayError & Environment.NewLine
            If booFCMSState = False Then strInterlocks &= FiberViewResource.rs_modFunctions_FCMS_Interlock_Broken & Environment.NewLine
            If booFiberOverTemp = False Then strInterlocks &= FiberViewResource.rs_modFunctions_Cooler_Interlock_State & Environment.NewLine
            If booAirconInterlockState = False Then strInterlocks &= FiberViewResource.rs_modFunctions_AirconInterlockState & Environment.NewLine
            If booFiberOverTemp = False Then strInterlocks &= FiberViewResource.rs_modFunctions_FiberOverTemp & Environment.NewLine
            If clsLaserSpec.byLaserStyle = 128 Then ' for 5kW laser, as labels are on safety relay board itself
                If booWorkChamberIntChan1 = False Then strInterlocks &= FiberViewResource.rs_modFunctions_WorkChamberIntChan1 & Environment.NewLine
                If booWorkChamberIntChan2 = False Then strInterlocks &= FiberViewResource.rs_modFunctions_WorkChamberIntChan2 & Environment.NewLine
                If booSafetyRelay2State = False Then strInterlocks &= FiberViewResource.rs_modFunctions_SafetyRelay2State & Environment.NewLine
            Else
                If booNeutralLossInterlockState = False Then strInterlocks &= FiberViewResource.rs_frmInterlockStatus_NeutralLossInterlock & Environment.NewLine
                If clsLaserSpec.vhpConfiguration <> 0 Then ' High power cabinet
                    If booFFS = False Then strInterlocks &= FiberViewResource.rs_FFSInterlock & Environment.NewLine
                    If booCabinetDoorsOpen Then strInterlocks &= FiberViewResource.rs_CabinetDoorsOpen & Environment.NewLine
                End If
            End If

        ElseIf clsLaserSpec.byLaserStyle = 130 Then
            ' FL3 remote
            strInterlocks &= If(Not booExternalInterlockChannel1, FiberViewResource.rs_frmInterlockStatus_Ext_Int_Ch1_T + Environment.NewLine, "")
            strInterlocks &= If(Not booExternalInterlockChannel2, FiberViewResource.rs_frmInterlockStatus_Ext_Int_Ch2_T + Environment.NewLine, "")
            strInterlocks &= If(Not booCoolerInterlock, FiberViewResource.rs_CoolerInterlock + Environment.NewLine, "")
            strInterlocks &= If(Not booFiberOverTemp, FiberViewResource.rs_frmAdvancedDiagnostics_labModulatorOverTemperature_T + Environment.NewLine, "")
            strInterlocks &= If(Not booFCMSInterlock, FiberViewResource.rs_FCMSInterlock + Environment.NewLine, "")
            strInterlocks &= If(Not booSafetyRelayError, FiberViewResource.rs_SafetyRelayError + Environment.NewLine, "")

        ElseIf clsLaserSpec.byLaserStyle = 4 Then
            If booPLD1_EmergencyStopState Then strInterlocks &= FiberViewResource.rs_modFunctions_Emergency_Stop_Pressed & Environment.NewLine
            If booPLD1_ExternalInterlockState Then strInterlocks &= FiberViewResource.rs_modFunctions_External_Interlock_Broken & Environment.NewLine
            If booPLD1_WorkChamberDoorsState Then strInterlocks &= FiberViewResource.rs_modFunctions_Work_Chamber_Doors_Open & Environment.NewLine
            If booPLD1_FiberContinuity Then strInterlocks &= FiberViewResource.rs_modFunctions_Fiber_Continuity_Interlock_Broken & Environment.NewLine
            If booPLD1_FiberOverTemperature Then strInterlocks &= FiberViewResource.rs_modFunctions_Fiber_Over_Temperature & Environment.NewLine
            If booPLD1_KeySwitch Then strInterlocks &= FiberViewResource.rs_modFunctions_Key_Switch & Environment.NewLine
            If booPLD1_CoolerInterlockState Then strInterlocks &= FiberViewResource.rs_modFunctions_Cooler_Interlock_State & Environment.NewLine
            If booPLD1_BulkPSUDumpOverTemperature Then strInterlocks &= FiberViewResource.rs_modFunctions_Bulk_PSUs_Over_Temperature & Environment.NewLine
            If booPLD1_EstopResetStatus Then strInterlocks &= FiberViewResource.rs_modFunctions_Estop_Reset_Status & Environment.NewLine

        End If

        ' Every reported line ends with a newline, so a non-empty result always has a trailing
        ' newline.
        If strInterlocks = "" Then
            strInterlocks = FiberViewResource.rs_modFunctions_All_Interlocks_OK
        End If

        Return strInterlocks
    End Function
    ''' <summary>
    ''' Warnings are read from 1-based arrays up to shoNumberOfWarnings. Entries are separated by
    ''' newlines with none after the last, and an empty list gives the no-warnings text.
    ''' </summary>
    Public Function BuildWarningStatusString() As String
        'Each of the following messages should be returned if any one of the warning conditions are TRUE

        Dim aConcatenatedWarningsList As String = ""

        For i = 1 To shoNumberOfWarnings
            Dim strWarningNum = shoWarningNumbers(i).ToString

            ' And does not short-circuit, so strWarningNum(0) is read for every laser style; this
            ' empty check keeps that index valid.
            If strWarningNum = "" Then
                ' DO NOT ADD
            Else
                If clsLaserSpec.byLaserStyle = 129 And (strWarningNum(0) = "8" Or strWarningNum(0) = "9") Then
                    'Gets laser id code from string
                    Dim laserId = GetLaserModuleIdFromString(strWarningNum(0) & strWarningNum(1))
                    'Always replaces the laser id from warning 80x, 90x series to 81x 
                    strWarningNum = "81" & strWarningNum(2) & strWarningNum(3)
                    ' For style 129, codes beginning with 8 or 9 carry a module id in their first
                    ' two characters. Example: "8A23" gives module "10" and is looked up as
                    ' "8123". Such codes must have at least four characters, because characters 2
                    ' and 3 are read.
                    Dim warningText = GetWarningText(strWarningNum)
                    'Replaces the default laser id(i.e 1) text from warning text with laser id text by user readable format
                    warningText = ReplaceFirst(warningText, "1", laserId)
                    'Stores the warning text which is being displayed on the systemsettingsview.xaml screen
                    strWarningTexts(i) = warningText
                    ' The number shown is the original code, while the text comes from the
                    ' rewritten one. strWarningTexts(i) receives the same text as a side effect.
                    aConcatenatedWarningsList = aConcatenatedWarningsList & shoWarningNumbers(i).ToString & " - " & warningText
                    If i <> shoNumberOfWarnings Then
                        aConcatenatedWarningsList = aConcatenatedWarningsList & Environment.NewLine
                    End If

                Else

                    aConcatenatedWarningsList = aConcatenatedWarningsList & shoWarningNumbers(i).ToString & " - " & GetWarningText(shoWarningNumbers(i))
                    strWarningTexts(i) = GetWarningText(shoWarningNumbers(i))
                    If i <> shoNumberOfWarnings Then
                        aConcatenatedWarningsList = aConcatenatedWarningsList & Environment.NewLine
                    End If
                End If
            End If

        Next

        If aConcatenatedWarningsList = "" Then
            aConcatenatedWarningsList = FiberViewResource.rs_modFunctions_No_Warnings_Present
        End If

        Return (aConcatenatedWarningsList)
    End Function

    ''' <summary>
    ''' An empty code returns an empty string without any lookup.
    ''' </summary>
    Public Function GetWarningTextFromCode(ByVal warningCode As String) As String
        'Gets the warning text by passing the warning code from the laser

        Dim warningText As String = ""

        If warningCode <> "" Then

            Dim strWarningNum = warningCode

            If clsLaserSpec.byLaserStyle = 129 And (strWarningNum(0) = "8" Or strWarningNum(0) = "9") Then

                'Gets laser id code from string
                Dim laserId = GetLaserModuleIdFromString(strWarningNum(0) & strWarningNum(1))
                'Always replaces the laser id from warning 80x, 90x series to 81x 
                strWarningNum = "81" & strWarningNum(2) & strWarningNum(3)
                warningText = GetWarningText(strWarningNum)
                'Replaces the default laser id(i.e 1) text from warning text with laser id text by user readable format
                warningText = ReplaceFirst(warningText, "1", laserId)

            Else

                warningText = GetWarningText(strWarningNum)

            End If

        End If

        Return warningText
    End Function

    Public Function BuildAlarmStatusString() As String
        Dim strAlarmStatus As String = ""
        Dim strAlarmNum As String = shoAlarmNum

        If clsLaserSpec.byLaserStyle = 129 And (strAlarmNum(0) = "8" Or strAlarmNum(0) = "9") Then

            'Gets laser id code from string
            Dim laserId = GetLaserModuleIdFromString(strAlarmNum(0) & strAlarmNum(1))
            'Always replaces the laser id from warning 80x, 90x series to 81x 
            strAlarmNum = "81" & strAlarmNum(2) & strAlarmNum(3)
            Dim alarmText = GetAlarmText(strAlarmNum)
            'Replaces the default laser id(i.e 1) text from warning text with laser id text by user readable format
            alarmText = ReplaceFirst(alarmText, "1", laserId)
            strAlarmStatus = shoAlarmNum & " - " & alarmText

        ElseIf clsLaserSpec.byLaserStyle = 129 And strAlarmNum(0) = "7" Then

            ' For style 129, codes beginning with 7 are looked up with "71" in place of their
            ' first two characters. The displayed number stays unchanged.
            strAlarmStatus = shoAlarmNum & " - " & GetAlarmText("71" & strAlarmNum(2) & strAlarmNum(3))
        Else
            strAlarmStatus = shoAlarmNum & " - " & GetAlarmText(shoAlarmNum)
        End If

        ' strAlarmStatus always holds at least the " - " separator here, so the no-alarm text
        ' depends only on shoAlarmNum being "" or "0".
        If strAlarmStatus = "" Or shoAlarmNum = "" Or shoAlarmNum = "0" Then
            strAlarmStatus = FiberViewResource.rs_modFunctions_No_Alarms_Present
        End If

        Return strAlarmStatus
    End Function

    Private Function ReplaceFirst(ByVal text As String, ByVal search As String, ByVal replace As String) As String
        'Replace the text provided with the given search and replace string

        Dim pos As Integer = text.IndexOf(search)
        If pos < 0 Then
            Return text
        End If
        ' Only the first match is replaced, wherever it falls. When the text has no "1" it comes
        ' back unchanged, so the module id is then lost.
        Return text.Substring(0, pos) & replace & text.Substring(pos + search.Length)
    End Function

    Public Function GetAlarmTextFromCode(ByVal alarmCode As String) As String
        'Gets the alarm text by passing the alarm code from the laser

        Dim alarmText As String = ""
        Dim strAlarmNum As String = alarmCode

        If clsLaserSpec.byLaserStyle = 129 And (strAlarmNum(0) = "8" Or strAlarmNum(0) = "9") Then

            'Gets laser id code from string
            Dim laserId = GetLaserModuleIdFromString(strAlarmNum(0) & strAlarmNum(1))
            'Always replaces the laser id from warning 80x, 90x series to 81x 
            strAlarmNum = "81" & strAlarmNum(2) & strAlarmNum(3)
            Dim alarmTxt = GetAlarmText(strAlarmNum)
            'Replaces the default laser id(i.e 1) text from warning text with laser id text by user readable format
            alarmTxt = ReplaceFirst(alarmTxt, "1", laserId)
            alarmText = alarmTxt
        ElseIf clsLaserSpec.byLaserStyle = 129 And strAlarmNum(0) = "7" Then
            alarmText = GetAlarmText("71" & strAlarmNum(2) & strAlarmNum(3))
        Else
            alarmText = GetAlarmText(alarmCode)
        End If

        If alarmText = "" Or alarmCode = "" Or alarmCode = "0" Then
            alarmText = FiberViewResource.rs_modFunctions_No_Alarms_Present
        End If

        Return alarmText
    End Function

    ''' <summary>
    ''' Maps the two leading characters of a code to a module number: "81" to "8F" give 1 to 15 and
    ''' "90" to "9F" give 16 to 31, i.e. the pair read as hex minus 0x80 ("8A" = 138 - 128 = 10).
    ''' </summary>
    Public Function GetLaserModuleIdFromString(ByVal str As String) As String

        Select Case str
            Case "81"
                Return "1"
            Case "82"
                Return "2"
            Case "83"
                Return "3"
            Case "84"
                Return "4"
            Case "85"
                Return "5"
            Case "86"
                Return "6"
            Case "87"
                Return "7"
            Case "88"
                Return "8"
            Case "89"
                Return "9"
            Case "8A"
                Return "10"
            Case "8B"
                Return "11"
            Case "8C"
                Return "12"
            Case "8D"
                Return "13"
            Case "8E"
                Return "14"
            Case "8F"
                Return "15"
            Case "90"
                Return "16"
            Case "91"
                Return "17"
            Case "92"
                Return "18"
            Case "93"
                Return "19"
            Case "94"
                Return "20"
            Case "95"
                Return "21"
            Case "96"
                Return "22"
            Case "97"
                Return "23"
            Case "98"
                Return "24"
            Case "99"
                Return "25"
            Case "9A"
                Return "26"
            Case "9B"
                Return "27"
            Case "9C"
                Return "28"
            Case "9D"
                Return "29"
            Case "9E"
                Return "30"
            Case "9F"
                Return "31"
        End Select

        ' Any other pair, including "80" or lowercase letters, falls back to module "1".
        Return "1"

    End Function


    ''' <summary>
    ''' Deep copy through binary serialization. Every object in the graph must be serializable or
    ''' Serialize throws. The Clone context is passed to any serialization callbacks.
    ''' </summary>
    Public Function ObjectCopy(ByVal obj As Object) As Object

        ' 5000 is only the starting capacity; the stream grows for larger objects.
        Dim stream As New System.IO.MemoryStream(5000)
        Dim formatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter(Nothing, _
                            New System.Runtime.Serialization.StreamingContext(System.Runtime.Serialization.StreamingContextStates.Clone))

        formatter.Serialize(stream, obj)
        ' The stream must be rewound, or Deserialize would start reading at the end of what was
        ' just written.
        stream.Seek(0, IO.SeekOrigin.Begin)
        ObjectCopy = formatter.Deserialize(stream)
        stream.Close()

    End Function

    ''' <summary>
    ''' Hours are total hours, not wrapped at 24: 1 day 2 h 3 m 4 s gives "26:03:04". A negative
    ''' span gives "00:00:00".
    ''' </summary>
    Public Function FormatTimeSpan(ByVal Time_Span As TimeSpan) As String
        'Formats a date.timespan variable to a standard string (00:00:00)

        Dim strFormattedTime As String = ""

        If Time_Span.TotalHours > 0 Then
            strFormattedTime &= Format(Math.Floor(Time_Span.TotalHours), "00") & ":"
            Time_Span = Time_Span.Subtract(New TimeSpan(0, CInt(Math.Floor(Time_Span.TotalHours)), 0, 0))
        Else
            strFormattedTime &= "00:"
        End If

        If Time_Span.Minutes > 0 Then
            strFormattedTime &= Format(Time_Span.Minutes, "00") & ":"
            Time_Span = Time_Span.Subtract(New TimeSpan(0, 0, Time_Span.Minutes, 0))
        Else
            strFormattedTime &= "00:"
        End If

        If Time_Span.Seconds > 0 Then
            strFormattedTime &= Format(Time_Span.Seconds, "00")
        Else
            strFormattedTime &= "00"
        End If

        Return (strFormattedTime)
    End Function

    ''' <summary>
    ''' "LaserPowerOn" becomes "Laser Power On". Only ASCII capitals split, each one separately, so
    ''' "FCMS" becomes "F C M S". An empty string returns "".
    ''' </summary>
    Public Function BreakUpper(ByVal sInput As String) As String
        ' Takes a string and adds a space before every capital letter present in the original string

        BreakUpper = ""

        For CharPos As Integer = 0 To sInput.Length - 1
            Dim strCharacter As String = sInput.Substring(CharPos, 1)

            If "ABCDEFGHIJKLMNOPQRSTUVWXYZ".Contains(strCharacter) And CharPos > 0 Then
                BreakUpper &= " "
            End If
            BreakUpper = BreakUpper & strCharacter

        Next

    End Function
    Public Function NewConvertSoftwareVersionStringToNumeric(strSoftwareVersion As String) As Long
        'Converts firmware version such as 4A7 to an integer which represents the L2 software revision number at the time of firmware compilation

        Dim lngResult As Long = 0
        Dim strMinorVersion As String
        ' A longer version string uses its last three characters, so "V4A7" converts the same as
        ' "4A7".
        If strSoftwareVersion.Length > 3 Then
            strMinorVersion = strSoftwareVersion.Substring(strSoftwareVersion.Length - 3)
        Else
            strMinorVersion = strSoftwareVersion
        End If
        ' Strings shorter than three characters return 0 without any message.
        If strMinorVersion.Length = 3 Then
            If IsNumeric(strMinorVersion(0)) And Regex.IsMatch(strMinorVersion(1), "[A-Za-z]") And IsNumeric(strMinorVersion(2)) Then
                'All's well, let's convert
                Try
                    ' Only the last three characters count. Example "4A7": Val("4A7") stops at the
                    ' letter, giving 4 * 1000 = 4000. Asc("A7") reads only the letter, giving 65 *
                    ' 10 = 650. Val("7") = 7. The result is 4657.
                    Dim intHundreds As Integer = Val(Strings.Right(strMinorVersion, 3)) * 1000
                    Dim intTens As Integer = Asc(Strings.Right(strMinorVersion, 2)) * 10
                    Dim intUnits As Integer = Val(Strings.Right(strMinorVersion, 1))
                    lngResult = intHundreds + intTens + intUnits
                Catch ex As Exception
                End Try

            Else
                Dim DiaFrmMsgBox As New frmMsgBox
                ' "SIM" fails the digit-letter-digit pattern, so it is excluded here to return 0
                ' silently.
                If strSoftwareVersion <> "SIM" Then
                    DiaFrmMsgBox.ShowDialog(FiberViewResource.rs_Error, FiberViewResource.rs_FirmwareVersion & " " & strSoftwareVersion, "The laser's firmware version is not valid. It needs to be in the format (integer,alpha,integer) e.g. 3A4", "", MessageBoxButtons.OK)
                End If
            End If
        Else
            ' Nothing to do here.
        End If
        ' Zero means the version could not be converted, whether from bad format or a failed
        ' calculation.
        Return lngResult
    End Function

    Public Function ConvertPercentagePowerDemandToMeanCurrent(ByVal sinDemandPercentage As Single, _
                                                              ByVal sinMaxPercentageAllowed As Single, _
                                                              ByVal sinGradient As Single, _
                                                              ByVal sinIntercept As Single) As Single
        Dim sinMeanCurrentDemand As Single
        Try
            sinMeanCurrentDemand = 0
            If sinDemandPercentage <> 0 Then
                Dim sinPercentageOfMaxPower As Single
                Dim sinLaserPower_W As Single = GetMaxPowerAndHeadroom
                'We have an expected mean power and a laser spec expected mean power, showing a percentage of the laser's potential power.
                sinPercentageOfMaxPower = sinDemandPercentage / sinMaxPercentageAllowed * sinLaserPower_W
                ' Demand is scaled against the maximum power including headroom. Example: 50 % of
                ' an allowed 100 %, on a 1000 W laser with 10 % headroom (1100 W), gives 550 W.
                ' With gradient 20 and intercept 50 that is (550 - 50) / 20 = 25 A, and a scale
                ' factor of 10 returns 250.
                sinMeanCurrentDemand = (sinPercentageOfMaxPower - sinIntercept) / sinGradient

                ' A demand below the calibration intercept gives a negative current, so the result
                ' is clamped and is never negative.
                If sinMeanCurrentDemand < 0 Then
                    sinMeanCurrentDemand = 0
                End If

                'The percentage of max power needs to be converted back to mean and peak currents for the Laser.
                ConvertPercentagePowerDemandToMeanCurrent = sinMeanCurrentDemand * clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor
                If booUseResiduesWhenCalculatingMeanCurrentDemands Then
                    ' CType to Integer rounds to the nearest whole number, with halves going to
                    ' even, so the residue lies between -0.5 and 0.5. For example 250.7 rounds to
                    ' 251 and leaves -0.3. A zero demand returns before this point and leaves the
                    ' previous residue in place.
                    sinMeanCurrentDemandResidue = (ConvertPercentagePowerDemandToMeanCurrent - CType(ConvertPercentagePowerDemandToMeanCurrent, Integer))
                End If
            End If
        Catch
            sinMeanCurrentDemandResidue = 0
        End Try
    End Function
    Public Function ConvertMeanCurrentDemandToPercentagePower(ByVal sinDemandCurrent As Single, ByVal sinGradient As Single, ByVal sinIntercept As Single) As Single
        ' Convert from mean current demand to percentage power
        Dim sinPercentageOfMaxPower As Single
        Dim sinDemandedPowerWatts As Single
        Dim sinMeanDemand As Single = 0

        If sinDemandCurrent <> 0 Then
            ' The input is first rounded to a whole number the same way the forward conversion
            ' rounds, so only the stored residue supplies the fractional part.
            If booUseResiduesWhenCalculatingMeanCurrentDemands Then
                'Strip residue times - arise from use of adjustCurrent moves
                sinDemandCurrent = CType(sinDemandCurrent, Integer)
                'Add the requested residue back
                sinDemandCurrent = sinDemandCurrent + sinMeanCurrentDemandResidue
            End If

            'The mean and peak currents demanded must be converted to the Laser SI units of Amps.
            sinDemandCurrent /= clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor
            ' Continuing the example, 250 with no residue is 25 A, then 20 * 25 + 50 = 550 W, and
            ' 550 / 1000 * 100 gives 55 %. This divides by shoMaximumLaserPower without headroom
            ' and uses 100 % as the ceiling. It is the exact inverse of the forward conversion
            ' only when headroom is zero and sinMaxPercentageAllowed is 100.
            sinDemandedPowerWatts = (sinGradient * sinDemandCurrent) + sinIntercept
            'Max power for this laser spec is sinMaximum laser power in Watts; power demand is in %
            'Calculate power demand as %
            sinPercentageOfMaxPower = (sinDemandedPowerWatts / clsLaserSpec.shoMaximumLaserPower) * 100


            'Protection against bad data in SQL db.
            If sinPercentageOfMaxPower <= 0 Then sinPercentageOfMaxPower = 0

            ' With residues in use the percentage is rounded to one decimal place, for example
            ' 54.96 becomes 55.0.
            If booUseResiduesWhenCalculatingMeanCurrentDemands Then
                'Convert to 1 decimal place
                sinMeanDemand = CSng(System.Math.Round(sinPercentageOfMaxPower, 1))
            Else
                sinMeanDemand = sinPercentageOfMaxPower
            End If
        End If

        Return (sinMeanDemand)

    End Function
    Public Function ConvertPercentagePowerDemandToPeakCurrent(ByVal sinDemandPercentage As Single, ByVal sinMaxPercentageAllowed As Single, _
                                                              ByVal sinGradient As Single, ByVal sinIntercept As Single) As Single
        Dim sinPeakCurrentDemand As Single
        Try
            sinPeakCurrentDemand = 0
            If sinDemandPercentage <> 0 Then
                Dim sinPercentageOfMaxPower As Single
                Dim sinLaserPower_W As Single = GetMaxPowerAndHeadroom()
                'We have an expected signal power and a laser spec expected peak power, showing a percentage of the laser's potential power.
                sinPercentageOfMaxPower = sinDemandPercentage / sinMaxPercentageAllowed * sinLaserPower_W
                ' Same calibration line as the mean conversion; only the scale factor and the
                ' residue variable differ.
                sinPeakCurrentDemand = (sinPercentageOfMaxPower - sinIntercept) / sinGradient

                If sinPeakCurrentDemand < 0 Then
                    sinPeakCurrentDemand = 0
                End If

                'The demands must be converted to Laser SI units of Amps.
                ConvertPercentagePowerDemandToPeakCurrent = sinPeakCurrentDemand * clsParameterLimits.clsPeakCurrentDemand.lonScaleFactor
                If booUseResiduesWhenCalculatingPeakCurrentDemands Then
                    ' Residue rules match the mean conversion: between -0.5 and 0.5, added back by
                    ' ConvertPeakCurrentDemandToPercentagePower.
                    sinPeakCurrentDemandResidue = (ConvertPercentagePowerDemandToPeakCurrent - CType(ConvertPercentagePowerDemandToPeakCurrent, Integer))
                End If
            End If
        Catch
            sinMeanCurrentDemandResidue = 0
        End Try
    End Function
    Public Function ConvertPeakCurrentDemandToPercentagePower(ByVal sinDemandCurrent As Single, ByVal sinGradient As Single, ByVal sinIntercept As Single) As Single
        ' Convert from peak current demand to percentage power
        Dim sinPercentageOfMaxPower As Single
        Dim sinDemandedPowerWatts As Single
        Dim sinPeakDemand As Single = 0

        If sinDemandCurrent <> 0 Then
            If booUseResiduesWhenCalculatingPeakCurrentDemands Then
                'Strip residue times - arise from use of adjustCurrent moves
                sinDemandCurrent = CType(sinDemandCurrent, Integer)
                'Add the requested residue back
                sinDemandCurrent = sinDemandCurrent + sinPeakCurrentDemandResidue
            End If

            'The mean and peak currents demanded must be converted to the Laser SI units of Amps.
            sinDemandCurrent /= clsParameterLimits.clsPeakCurrentDemand.lonScaleFactor
            ' Watts come from the calibration line; the percentage is taken of
            ' shoMaximumLaserPower without headroom.
            sinDemandedPowerWatts = (sinGradient * sinDemandCurrent) + sinIntercept
            'Max power for this laser spec is sinMaximum laser power in Watts; sinPeakDemand is in %
            'Calculate power demand as %
            sinPercentageOfMaxPower = (sinDemandedPowerWatts / clsLaserSpec.shoMaximumLaserPower) * 100
            'Protection against bad data in SQL db.
            If sinPercentageOfMaxPower <= 0 Then sinPercentageOfMaxPower = 0
            If booUseResiduesWhenCalculatingPeakCurrentDemands Then
                'Convert to 1 decimal place
                sinPeakDemand = CSng(System.Math.Round(sinPercentageOfMaxPower, 1))
            Else
                sinPeakDemand = sinPercentageOfMaxPower
            End If
        End If

        Return (sinPeakDemand)

    End Function
    Public Function GetMeanValueActual(ByVal parameterSet As Integer) As Object
        ' I assume that things are going to be displayed as a percentage on this screen,
        ' and the simulated laser holds a set's demands as the real laser does, so its values are
        ' converted in the same way.
        If clsLaserSpec.booPowerInPercentage Then
            Return clsParameterSetData(parameterSet).clsMeanCurrentDemand.objActual
        Else
            Return ConvertMeanCurrentDemandToPercentagePower(clsParameterSetData(parameterSet).clsMeanCurrentDemand.objActual, _
                                                        clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, _
                                                        clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept)
        End If
    End Function
    ''' <summary>
    ''' Like the Actual getters, this returns stored or converted demand, also in the simulator.
    ''' </summary>
    Public Function GetMeanValueDemand(ByVal parameterSet As Integer) As Object
        If clsLaserSpec.booPowerInPercentage Then
            Return clsParameterSetData(parameterSet).clsMeanCurrentDemand.objDemand
        Else
            Return ConvertMeanCurrentDemandToPercentagePower(clsParameterSetData(parameterSet).clsMeanCurrentDemand.objDemand, _
                                                            clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, _
                                                            clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept)
        End If
    End Function
    Public Function GetPeakValueActual(ByVal parameterSet As Integer) As Object
        ' I assume that things are going to be displayed as a percentage on this screen,
        ' and the simulated laser holds a set's demands as the real laser does, so its values are
        ' converted in the same way.
        If clsLaserSpec.booPowerInPercentage Then
            Return clsParameterSetData(parameterSet).clsPeakCurrentDemand.objActual
        Else
            Return ConvertPeakCurrentDemandToPercentagePower(clsParameterSetData(parameterSet).clsPeakCurrentDemand.objActual, _
                                                        clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, _
                                                        clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept)
        End If
    End Function
    Public Function GetPeakValueDemand(ByVal parameterSet As Integer) As Object
        If clsLaserSpec.booPowerInPercentage Then
            Return clsParameterSetData(parameterSet).clsPeakCurrentDemand.objDemand
        Else
            Return ConvertPeakCurrentDemandToPercentagePower(clsParameterSetData(parameterSet).clsPeakCurrentDemand.objDemand, _
                                                        clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, _
                                                        clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept)
        End If

    End Function
    Public Function GetMaxPowerAndHeadroom() As Object
        Dim sinMaxPower As Object = 0
        ' Headroom is a percentage added on top, for example 1000 W with 10 gives 1100 W. The "/"
        ' operator yields a Double, so the Short headroom is not truncated. Negative headroom is
        ' ignored.
        If clsLaserSpec.shoOutputPowerHeadroom = 0 Then
            sinMaxPower = clsLaserSpec.shoMaximumLaserPower
        ElseIf clsLaserSpec.shoOutputPowerHeadroom > 0 Then
            sinMaxPower = clsLaserSpec.shoMaximumLaserPower + ((clsLaserSpec.shoMaximumLaserPower) * (clsLaserSpec.shoOutputPowerHeadroom / 100))
        Else
            sinMaxPower = clsLaserSpec.shoMaximumLaserPower
        End If
        Return sinMaxPower

    End Function
    Public Function GetMaxPowerAndHeadroomAndOffset() As Object
        Dim sinMaxPower As Object = 0
        If clsLaserSpec.shoOutputPowerHeadroom = 0 Then
            ' Adds a further 10 %: 1000 W with headroom 10 gives 1100 * 1.1 = 1210 W.
            sinMaxPower = clsLaserSpec.shoMaximumLaserPower * 1.1 ' Add 10 % offset
        ElseIf clsLaserSpec.shoOutputPowerHeadroom > 0 Then
            sinMaxPower = (clsLaserSpec.shoMaximumLaserPower + ((clsLaserSpec.shoMaximumLaserPower) * (clsLaserSpec.shoOutputPowerHeadroom / 100))) * 1.1
        Else
            sinMaxPower = clsLaserSpec.shoMaximumLaserPower * 1.1 ' Add 10 % offset
        End If
        Return sinMaxPower

    End Function

    Public Function FormatSecondsToTimeString(ByVal seconds As Double)
        Dim formattedSeconds As String
        ' TimeSpan's default text includes days and fractions, for example 90061.5 seconds gives
        ' "1.01:01:01.5000000".
        formattedSeconds = TimeSpan.FromSeconds(seconds).ToString()
        Return formattedSeconds
    End Function

    Public Function GetUserAccessLevelById(ByRef userId As Integer)
        Dim accessLevelString As String = "Unknown user"
        ' GetValues bounds are array positions 0 to count - 1, not enum values, so this range
        ' check assumes the members are numbered from 0 with no gaps.
        Dim minLength As Integer = System.Enum.GetValues(GetType(FLCONST2.LaserConstants.RedPowerAccessLevelString)).GetLowerBound(0)
        Dim maxLength As Integer = System.Enum.GetValues(GetType(FLCONST2.LaserConstants.RedPowerAccessLevelString)).GetUpperBound(0)
        If userId >= minLength And userId <= maxLength Then
            accessLevelString = [Enum].GetName(GetType(FLCONST2.LaserConstants.RedPowerAccessLevelString), userId)
            ' The resource key is the enum member name; a missing resource gives Nothing.
            accessLevelString = FiberViewResource.ResourceManager.GetString(accessLevelString, System.Threading.Thread.CurrentThread.CurrentCulture)
        End If

        Return accessLevelString
    End Function

    Public Function GetAlarmStatusById(ByRef alarmId As Integer)
        Dim alarmStatusString As String = "Invalid Alarm Status"
        Dim minLength As Integer = System.Enum.GetValues(GetType(FLCONST2.LaserConstants.RedPowerAlarmStatus)).GetLowerBound(0)
        Dim maxLength As Integer = System.Enum.GetValues(GetType(FLCONST2.LaserConstants.RedPowerAlarmStatus)).GetUpperBound(0)
        ' Same position-based range check as GetUserAccessLevelById.
        If alarmId >= minLength And alarmId <= maxLength Then
            alarmStatusString = [Enum].GetName(GetType(FLCONST2.LaserConstants.RedPowerAlarmStatus), alarmId)
            alarmStatusString = FiberViewResource.ResourceManager.GetString(alarmStatusString, System.Threading.Thread.CurrentThread.CurrentCulture)
        End If

        Return alarmStatusString
    End Function

    Public Function ConvertValueToStringDecimalPlace(ByRef value As Double, ByRef decimalPlaces As Integer) As String
        'Checks if the value has only single decimal place then return existing, otherwise
        'like '0.00' convert into '0'. For this case send the required decimal places as 0

        Dim convertedVal As String = value.ToString()
        ' Converts the string to array of the value
        If value.ToString.Contains(".") Then
            ' value.ToString follows the current culture, so where the decimal separator is a
            ' comma the value is returned unchanged.
            Dim decimalVal As String() = value.ToString.Split(".")
            ' Checks the decimal value only it is normally 2. DECIMAL MAXIMUM ONLY, IT CAN BE LESS
            If decimalVal(1).Length > 2 Then
                ' Digits are cut, not rounded: 1.2345 gives "1.23" with 2 places and "1" with 0,
                ' while 1.5 is returned as is. decimalPlaces must not exceed the digits present.
                If decimalPlaces > 0 Then
                    'If the decimal limit is maximum 2, then it replace the decimal to two places as requested
                    convertedVal = decimalVal(0) & "." & decimalVal(1).Substring(0, decimalPlaces)
                Else
                    ' If it is 0, then convert the decimal to zero
                    convertedVal = decimalVal(0)
                End If

            End If
        End If

        Return convertedVal
    End Function

    Public Function getIndexFromString(ByRef txtStr As String)
        ' Returns the integer value after getting from the string
        getIndexFromString = 1
        Dim words As String() = txtStr.Split(New Char() {" "c})
        Dim word As String
        For Each word In words
            ' The last numeric word wins, for example "Set 3" gives 3. With none found the result
            ' is 1.
            If IsNumeric(word) Then
                getIndexFromString = Integer.Parse(word)
            End If
        Next

    End Function

    Public Function getLanguageString(ByRef getString As String)
        getLanguageString = ""
        ' getString is ByRef, so the substituted key is also written back into the caller's
        ' variable.
        If clsLaserSpec.byLaserStyle = 129 And Not frmStart.LaserServerConnection.LaserData.isFd88 Then
            ' For normal laser, Disabled is substituted for Safe and Enabled is substituted for Ready
            If getString = "rs_BulkPsuDisabled" Then
                getString = "rs_BulkPsuSafe"
            ElseIf getString = "rs_PsuEnabled" Then
                getString = "rs_BulkPsuReady"
            End If
        End If
        ' Returns Nothing when the key has no resource.
        getLanguageString = FiberViewResource.ResourceManager.GetString(getString, System.Threading.Thread.CurrentThread.CurrentCulture)
    End Function


    Public Function getTemperatureStringByLaserStyle(ByRef tempString As String)
        ' There is different scaling of temperature sensors in different laser style

        getTemperatureStringByLaserStyle = tempString

        If clsLaserSpec.byLaserStyle = 129 And (clsLaserSpec.intBuildConfiguration = 2 Or clsLaserSpec.intBuildConfiguration = 3) Then

        ElseIf clsLaserSpec.byLaserStyle = 129 OrElse clsLaserSpec.byLaserStyle = 130 Then
            'Do nothing temp string is already correct
        End If

    End Function

    Public Function getValidComPort() As String
        ' Gets the com ports from usb-to-serial crossovers that are plugged in, not the proper com ports on the back of the machine
        Dim Result As String = ""


        Try
            Dim searcher As New Management.ManagementObjectSearcher("root\cimv2", _
                    "SELECT * FROM Win32_PnPEntity WHERE ClassGuid=""{4d36e978-e325-11ce-bfc1-08002be10318}""")

            For Each queryObj As Management.ManagementObject In searcher.Get()
                Dim comName As String

                Try
                    comName = queryObj("name").ToString()
                    'modified to (COM)
                    Dim chars() As Char = New Char() {"(", ")"}
                    ' A name such as "Device (COM3)" splits to "Device " and "COM3", and the
                    ' second part is kept.
                    Dim strVal() As String = comName.Split(chars, System.StringSplitOptions.RemoveEmptyEntries)

                    If strVal(1).Contains("COM") Then
                        If Not comName.Contains("Bluetooth") And Not comName.Contains("Virtual") Then
                            ' Result is semicolon-separated with a trailing semicolon, for example
                            ' "COM3;COM5;". Names containing Bluetooth or Virtual are left out.
                            Result += strVal(1) + ";"
                        End If
                    End If
                Catch
                    Result = ""
                End Try

            Next
        Catch
        End Try

        ' A failed query returns an empty string.
        Return Result
    End Function

    Public Function getLaserPower(ByVal laserPowerVal As Single) As Single


        If clsLaserSpec.byLaserStyle = 130 Then
            'PW-1965  display remote power value to 1 decimal place
            Return Math.Round(laserPowerVal, 1)
        Else
            ' Math.Round rounds halves to even here, so 12.5 gives 12.
            Return Math.Round(laserPowerVal, 0)
        End If
    End Function
    Public Function getFormattedLaserPower(ByVal laserPowerVal As Single) As String
        Dim convertedStr As String = 0

        ' Right-aligned to six characters; one decimal place needs both the "1" setting and style
        ' 130, for example 12.34 gives "  12.3".
        If strWattsDisplayDecimalPlace = "0" Then
            convertedStr = Format(laserPowerVal, "0").PadLeft(6, " ")
        ElseIf strWattsDisplayDecimalPlace = "1" And clsLaserSpec.byLaserStyle = 130 Then
            convertedStr = Format(laserPowerVal, "0.0").PadLeft(6, " ")
        Else
            convertedStr = Format(laserPowerVal, "0").PadLeft(6, " ")
        End If

        Return convertedStr
    End Function

    Public Function getFormattedLaserEnergy(ByVal laserPowerVal As Single) As String
        Dim convertedStr As String = 0

        ' Three decimals need both the "3" setting and style 130; every other case shows two.
        If strJoulesDisplayDecimalPlace = "3" And clsLaserSpec.byLaserStyle = 130 Then
            convertedStr = Format(laserPowerVal, "0.000").PadLeft(6, " ")
        ElseIf strJoulesDisplayDecimalPlace = "2" Then
            convertedStr = Format(laserPowerVal, "0.00").PadLeft(6, " ")
        Else
            convertedStr = Format(laserPowerVal, "0.00").PadLeft(6, " ")
        End If

        Return convertedStr
    End Function

    Public Function getFormattedLaserPower(ByVal laserPowerVal As String) As String
        Dim convertedStr As String = 0


        If strWattsDisplayDecimalPlace = "0" Then
            ' The string overload only pads, to width 5 for one-decimal style 130 and 4 otherwise;
            ' it never reformats the digits.
            convertedStr = laserPowerVal.PadLeft(4, " ")
        ElseIf strWattsDisplayDecimalPlace = "1" And clsLaserSpec.byLaserStyle = 130 Then
            convertedStr = laserPowerVal.PadLeft(5, " ")
        Else
            convertedStr = laserPowerVal.PadLeft(4, " ")
        End If

        Return convertedStr
    End Function

    Public Function getFormattedLaserEnergy(ByVal laserPowerVal As String) As String
        Dim convertedStr As String = 0
        Try
            If strJoulesDisplayDecimalPlace = "3" And clsLaserSpec.byLaserStyle = 130 Then
                'Add 3 zeros to check the decimal positions
                If laserPowerVal.Contains(".") Then
                    ' Zeros are appended and then cut, so "0.5" gives "0.500" and "0.12345" gives
                    ' "0.123", truncating rather than rounding. Any error returns "0".
                    laserPowerVal += "000"
                    Dim newstr As String() = laserPowerVal.Split(".")
                    convertedStr = (newstr(0) & "." & newstr(1).Substring(0, 3)).PadLeft(5, " ")
                Else
                    convertedStr = (laserPowerVal & ".000").PadLeft(5, " ")
                End If
            ElseIf strJoulesDisplayDecimalPlace = "2" Then
                'Add 2 zeros to check the decimal positions
                If laserPowerVal.Contains(".") Then
                    laserPowerVal += "00"
                    Dim newstr As String() = laserPowerVal.Split(".")
                    convertedStr = (newstr(0) & "." & newstr(1).Substring(0, 2)).PadLeft(4, " ")
                Else
                    convertedStr = (laserPowerVal & ".00").PadLeft(4, " ")
                End If
            Else
                convertedStr = laserPowerVal.PadLeft(4, " ")
            End If
        Catch ex As Exception
            convertedStr = 0
        End Try

        Return convertedStr
    End Function
    'PW-1097 Added VB functions for GetRandom so we don't get the same value next time for random number genration
    Public Function GetRandom(Min As Integer, Max As Integer) As Integer
        ' Static keeps one Random for all calls, so calls made close together do not share a
        ' time-based seed and repeat values.
        Static objRandom As New Random()
        ' Next excludes Max, so GetRandom(1, 6) returns 1 to 5.
        Return objRandom.Next(Min, Max)
    End Function


    ''' <summary>
    ''' Returns a font from fArr when the text fits at one of those sizes, otherwise the control's
    ''' own font. An empty text returns the control's font without measuring.
    ''' </summary>
    Public Function CheckControlFontSize(c As Control) As Font
        'This function find the maximum font size that will fit in a control 
        Dim g As System.Drawing.Graphics
        ' create a Graphics object for the TextBox
        g = c.CreateGraphics
        ' measure the string to see how big it will be
        Dim stringSize As SizeF = g.MeasureString(c.Text, c.Font)
        'Set the required size of the temporary string to the current TextBox hieght
        Dim RequiredHeight As Integer = c.Height

        ' This is to avoid the deadloop when the text is not present
        If c.Text <> "" Then
            'This part will check the individual sizes of the font names(listed it in FArr) and chek if it fits in Textbox height.
            For Each fnt As Font In fArr

                stringSize = g.MeasureString(c.Text, fnt)

                ' if the required height exceeded the text box we need then
                If RequiredHeight < stringSize.Height Then
                    'Then check for next level font size
                Else
                    'dispose object
                    g.Dispose()
                    ' The returned Font is the shared instance held in fArr; a caller that
                    ' disposed it would break every later call.
                    Return fnt

                End If

            Next

            ' dispose object
            g.Dispose()
        End If

        Return c.Font

    End Function
    ''' <summary>
    ''' Method used to simulate laser power
    ''' </summary>
    Public Sub SimulateLaserPower()
        ' Then run laser power = simulated realtime
        If booLaserON Then
            ' A non-zero shape library uses the peak demand, otherwise the mean. Power in watts is
            ' max / 100 * percent, for example 1000 W at 55 gives 550 W.
            If clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objActual <> 0 Then
                If clsLaserSpec.byLaserStyle = 129 Or clsLaserSpec.byLaserStyle = 130 Then
                    'Can't base laser power on mean since variable pulse length breaks that
                    clsLaserPower.objActual = Convert.ToSingle((clsLaserSpec.shoMaximumLaserPower / 100) * clsParameterSetData(clsActiveSet.objActual).clsPeakCurrentDemand.objActual)
                Else
                    clsLaserPower.objActual = Convert.ToSingle(((clsLaserSpec.shoMaximumLaserPower / 100)) * simPeakDemand)
                End If
            Else
                If clsLaserSpec.byLaserStyle = 129 Or clsLaserSpec.byLaserStyle = 130 Then
                    'Can't base laser power on mean since variable pulse length breaks that
                    clsLaserPower.objActual = Convert.ToSingle((clsLaserSpec.shoMaximumLaserPower / 100) * clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.objActual)
                Else
                    clsLaserPower.objActual = Convert.ToSingle(((clsLaserSpec.shoMaximumLaserPower / 100)) * simMeanDemand)
                End If
            End If
            ' Also enough energy to go in the Bin
            If clsLaserSpec.byLaserStyle = 129 Then
                ' Fixed energies so that simulated readings are never zero while the laser is on.
                clsLaserEnergy1.objActual = Convert.ToSingle(0.33)    'Same as energy in bin to calc
                clsLaserEnergy2.objActual = Convert.ToSingle(0.31)    'Same as energy in bin to calc
            Else
                clsLaserEnergy1.objActual = Convert.ToSingle(0.1)   'The RedPower is in millijoules
                clsLaserEnergy2.objActual = Convert.ToSingle(0.1)   'The RedPower is in millijoules
            End If
        Else
            ' With the laser not on, every simulated reading is zero.
            clsLaserPower.objActual = 0  ' the laser is off
            clsLaserEnergy1.objActual = 0   ' the laser is off
            clsLaserEnergy2.objActual = 0   ' the laser is off
        End If

    End Sub

    Public Class ToolStripRenderer
        Inherits ToolStripProfessionalRenderer

        Protected Overrides Sub OnRenderToolStripBorder(e As ToolStripRenderEventArgs)
            ' e.ToolStrip is declared as ToolStrip, so this test is False whenever it is set, and
            ' the base border is not drawn.
            If Not (TypeOf e.ToolStrip Is ToolStrip) Then
                MyBase.OnRenderToolStripBorder(e)
            End If

        End Sub
    End Class

End Module
