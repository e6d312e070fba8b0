Option Strict On
Option Explicit On


Namespace My.Resources

    Partial Public Class FiberViewResource

#Region "Resources"

        Public Shared ReadOnly Property rs_ChecksumError() As String
            Get
                Return ResourceManager.GetString("rs_ChecksumError", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Chinese() As String
            Get
                Return ResourceManager.GetString("rs_Chinese", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_frmSysTray_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_frmSysTray_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_LabCompany_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_LabCompany_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_LabCopyright_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_LabCopyright_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_LabCopyright_T_Copyright___2007() As String
            Get
                Return ResourceManager.GetString("rs_Class_LabCopyright_T_Copyright___2007", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_LabModel_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_LabModel_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_labServerLaserNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_labServerLaserNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_labServerLaserNumber_T_Laser_Network_ID_Number__() As String
            Get
                Return ResourceManager.GetString("rs_Class_labServerLaserNumber_T_Laser_Network_ID_Number__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_labServerLaserNumberVal_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_labServerLaserNumberVal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_LabVersion_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_LabVersion_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_LabWarning_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_LabWarning_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_LabWarning_T_Warning___This_computer_program_is_protected_by_copyright_law() As String
            Get
                Return ResourceManager.GetString("rs_Class_LabWarning_T_Warning___This_computer_program_is_protected_by_copyright_law", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuFile_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuFileExit_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuFileExit_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuLevel_Locked_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuLevel_Locked_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuLevel_Maintenance_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuLevel_Maintenance_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuLevel_Operator_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuLevel_Operator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuLevel_Programmer_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuLevel_Programmer_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuLevel_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuLevel_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuView_DisplayMode_Advanced_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuView_DisplayMode_Advanced_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuView_DisplayMode_Basic_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuView_DisplayMode_Basic_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuView_DisplayMode_IPGEmulation_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuView_DisplayMode_IPGEmulation_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuView_DisplayMode_SysTray_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuView_DisplayMode_SysTray_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuView_DisplayMode_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuView_DisplayMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Class_mnuView_T() As String
            Get
                Return ResourceManager.GetString("rs_Class_mnuView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearAlarm() As String
            Get
                Return ResourceManager.GetString("rs_ClearAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearAlarms() As String
            Get
                Return ResourceManager.GetString("rs_ClearAlarms", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearAllAlarmsUnconditionally() As String
            Get
                Return ResourceManager.GetString("rs_ClearAllAlarmsUnconditionally", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearAllLogsFromLaserModule() As String
            Get
                Return ResourceManager.GetString("rs_ClearAllLogsFromLaserModule", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearAllWarningsUnconditionally() As String
            Get
                Return ResourceManager.GetString("rs_ClearAllWarningsUnconditionally", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearancehasfailedoncealreadyMELRADEXServiceEngineermust_carry_out_command() As String
            Get
                Return ResourceManager.GetString("rs_ClearancehasfailedoncealreadyMELRADEXServiceEngineermust_carry_out_command", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearFibreFailAlarm() As String
            Get
                Return ResourceManager.GetString("rs_ClearFibreFailAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearFibreFailIsRequired() As String
            Get
                Return ResourceManager.GetString("rs_ClearFibreFailIsRequired", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearingMemoryBlocks() As String
            Get
                Return ResourceManager.GetString("rs_ClearingMemoryBlocks", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearLog() As String
            Get
                Return ResourceManager.GetString("rs_ClearLog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearLogEntry() As String
            Get
                Return ResourceManager.GetString("rs_ClearLogEntry", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearLogs() As String
            Get
                Return ResourceManager.GetString("rs_ClearLogs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClearOutputFailureAlarm() As String
            Get
                Return ResourceManager.GetString("rs_ClearOutputFailureAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_click_before_opening_work_chamber_doors() As String
            Get
                Return ResourceManager.GetString("rs_click_before_opening_work_chamber_doors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_click_to_continue_after_closing_Cabinet_doors() As String
            Get
                Return ResourceManager.GetString("rs_click_to_continue_after_closing_Cabinet_doors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_click_to_continue_after_closing_work_chamber_doors() As String
            Get
                Return ResourceManager.GetString("rs_click_to_continue_after_closing_work_chamber_doors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClickToEnterAddress() As String
            Get
                Return ResourceManager.GetString("rs_ClickToEnterAddress", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClickYESToContinue() As String
            Get
                Return ResourceManager.GetString("rs_ClickYESToContinue", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Clone_Laser() As String
            Get
                Return ResourceManager.GetString("rs_Clone_Laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Close() As String
            Get
                Return ResourceManager.GetString("rs_Close", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_close_fiberview_and_leave_laser_in_the_on_state() As String
            Get
                Return ResourceManager.GetString("rs_close_fiberview_and_leave_laser_in_the_on_state", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_close_fiberview_and_leave_laser_in_the_standby_state() As String
            Get
                Return ResourceManager.GetString("rs_close_fiberview_and_leave_laser_in_the_standby_state", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_close_fiberview_and_turn_laser_off() As String
            Get
                Return ResourceManager.GetString("rs_close_fiberview_and_turn_laser_off", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_close_solenoid() As String
            Get
                Return ResourceManager.GetString("rs_close_solenoid", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Closed() As String
            Get
                Return ResourceManager.GetString("rs_Closed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ClosedLoop() As String
            Get
                Return ResourceManager.GetString("rs_ClosedLoop", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CloseFile() As String
            Get
                Return ResourceManager.GetString("rs_CloseFile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Closerelay() As String
            Get
                Return ResourceManager.GetString("rs_Closerelay", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_clsPrintDataGridView_Page_() As String
            Get
                Return ResourceManager.GetString("rs_clsPrintDataGridView_Page_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_clsPrintReportString_No() As String
            Get
                Return ResourceManager.GetString("rs_clsPrintReportString_No", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_clsPrintReportString_No_lines_to_print_in_report_string_() As String
            Get
                Return ResourceManager.GetString("rs_clsPrintReportString_No_lines_to_print_in_report_string_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_clsPrintReportString_Page__() As String
            Get
                Return ResourceManager.GetString("rs_clsPrintReportString_Page__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_clsPrintReportString_Printed_on__() As String
            Get
                Return ResourceManager.GetString("rs_clsPrintReportString_Printed_on__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_clsPrintReportString_Yes() As String
            Get
                Return ResourceManager.GetString("rs_clsPrintReportString_Yes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CMS_High_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_CMS_High_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CMS_Low_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_CMS_Low_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CMS_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_CMS_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Command() As String
            Get
                Return ResourceManager.GetString("rs_Command", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CommandError() As String
            Get
                Return ResourceManager.GetString("rs_CommandError", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CommandErrors() As String
            Get
                Return ResourceManager.GetString("rs_CommandErrors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CommandFailed() As String
            Get
                Return ResourceManager.GetString("rs_CommandFailed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CommandLengthIncorrect() As String
            Get
                Return ResourceManager.GetString("rs_CommandLengthIncorrect", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CommandSuccess() As String
            Get
                Return ResourceManager.GetString("rs_CommandSuccess", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Comms() As String
            Get
                Return ResourceManager.GetString("rs_Comms", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CommsErrors() As String
            Get
                Return ResourceManager.GetString("rs_CommsErrors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CommsEventError() As String
            Get
                Return ResourceManager.GetString("rs_CommsEventError", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CommsLogInfo1() As String
            Get
                Return ResourceManager.GetString("rs_CommsLogInfo1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CommsLogInfo2() As String
            Get
                Return ResourceManager.GetString("rs_CommsLogInfo2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CommsOk() As String
            Get
                Return ResourceManager.GetString("rs_CommsOk", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Communications() As String
            Get
                Return ResourceManager.GetString("rs_Communications", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_COMPort() As String
            Get
                Return ResourceManager.GetString("rs_COMPort", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Configuration() As String
            Get
                Return ResourceManager.GetString("rs_Configuration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Configured() As String
            Get
                Return ResourceManager.GetString("rs_Configured", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Connect() As String
            Get
                Return ResourceManager.GetString("rs_Connect", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Connect_To_Laser() As String
            Get
                Return ResourceManager.GetString("rs_Connect_To_Laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ConnectedToCOMPort() As String
            Get
                Return ResourceManager.GetString("rs_ConnectedToCOMPort", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ConnectedToLaserUsingIpAddress() As String
            Get
                Return ResourceManager.GetString("rs_ConnectedToLaserUsingIpAddress", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Connecting_in() As String
            Get
                Return ResourceManager.GetString("rs_Connecting_in", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Connecting_to_Ethernet_connection() As String
            Get
                Return ResourceManager.GetString("rs_Connecting_to_Ethernet_connection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Connecting_To_Laser() As String
            Get
                Return ResourceManager.GetString("rs_Connecting_To_Laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Connection_Cancelled() As String
            Get
                Return ResourceManager.GetString("rs_Connection_Cancelled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ConnectionError() As String
            Get
                Return ResourceManager.GetString("rs_ConnectionError", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ConnectionErrors() As String
            Get
                Return ResourceManager.GetString("rs_ConnectionErrors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ConnectToCOMPort() As String
            Get
                Return ResourceManager.GetString("rs_ConnectToCOMPort", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Control() As String
            Get
                Return ResourceManager.GetString("rs_Control", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ControllerPowerFault() As String
            Get
                Return ResourceManager.GetString("rs_ControllerPowerFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CoolerInterlock() As String
            Get
                Return ResourceManager.GetString("rs_CoolerInterlock", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Cooling_Request_State() As String
            Get
                Return ResourceManager.GetString("rs_Cooling_Request_State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CoolingType() As String
            Get
                Return ResourceManager.GetString("rs_CoolingType", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Copy() As String
            Get
                Return ResourceManager.GetString("rs_Copy", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Copyright() As String
            Get
                Return ResourceManager.GetString("rs_Copyright", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CouldNotClearAllPresentAlarms() As String
            Get
                Return ResourceManager.GetString("rs_CouldNotClearAllPresentAlarms", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CouldNotConnectToLastConnectedCOMPort() As String
            Get
                Return ResourceManager.GetString("rs_CouldNotConnectToLastConnectedCOMPort", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Current_Demand() As String
            Get
                Return ResourceManager.GetString("rs_Current_Demand", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Current_Solenoid_state() As String
            Get
                Return ResourceManager.GetString("rs_Current_Solenoid_state", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CurrentControl() As String
            Get
                Return ResourceManager.GetString("rs_CurrentControl", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CurrentFW() As String
            Get
                Return ResourceManager.GetString("rs_CurrentFW", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CurrentTime() As String
            Get
                Return ResourceManager.GetString("rs_CurrentTime", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CustomerSupervisor() As String
            Get
                Return ResourceManager.GetString("rs_CustomerSupervisor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CW() As String
            Get
                Return ResourceManager.GetString("rs_CW", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Cycle_Count() As String
            Get
                Return ResourceManager.GetString("rs_Cycle_Count", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Cycle_Status() As String
            Get
                Return ResourceManager.GetString("rs_Cycle_Status", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Dash() As String
            Get
                Return ResourceManager.GetString("rs_Dash", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Data() As String
            Get
                Return ResourceManager.GetString("rs_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DateTime() As String
            Get
                Return ResourceManager.GetString("rs_DateTime", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Day() As String
            Get
                Return ResourceManager.GetString("rs_Day", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Days() As String
            Get
                Return ResourceManager.GetString("rs_Days", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DC1State() As String
            Get
                Return ResourceManager.GetString("rs_DC1State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DC2State() As String
            Get
                Return ResourceManager.GetString("rs_DC2State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DC3State() As String
            Get
                Return ResourceManager.GetString("rs_DC3State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DC4State() As String
            Get
                Return ResourceManager.GetString("rs_DC4State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DC5State() As String
            Get
                Return ResourceManager.GetString("rs_DC5State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DC6State() As String
            Get
                Return ResourceManager.GetString("rs_DC6State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DC7State() As String
            Get
                Return ResourceManager.GetString("rs_DC7State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DC8State() As String
            Get
                Return ResourceManager.GetString("rs_DC8State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DC9State() As String
            Get
                Return ResourceManager.GetString("rs_DC9State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Decrease() As String
            Get
                Return ResourceManager.GetString("rs_Decrease", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Default() As String
            Get
                Return ResourceManager.GetString("rs_Default", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DegreesCSymbol() As String
            Get
                Return ResourceManager.GetString("rs_DegreesCSymbol", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Device() As String
            Get
                Return ResourceManager.GetString("rs_Device", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Dew_Point_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_Dew_Point_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Dew_Point_Warning() As String
            Get
                Return ResourceManager.GetString("rs_Dew_Point_Warning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DewPoint() As String
            Get
                Return ResourceManager.GetString("rs_DewPoint", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DewPointAlarmLevel() As String
            Get
                Return ResourceManager.GetString("rs_DewPointAlarmLevel", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_diagnostics() As String
            Get
                Return ResourceManager.GetString("rs_diagnostics", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Digital() As String
            Get
                Return ResourceManager.GetString("rs_Digital", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DigitalIn() As String
            Get
                Return ResourceManager.GetString("rs_DigitalIn", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DigitalIO() As String
            Get
                Return ResourceManager.GetString("rs_DigitalIO", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DigitalOut() As String
            Get
                Return ResourceManager.GetString("rs_DigitalOut", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DigitalOutput() As String
            Get
                Return ResourceManager.GetString("rs_DigitalOutput", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DigitalToAnalog() As String
            Get
                Return ResourceManager.GetString("rs_DigitalToAnalog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Diode_Fault_1() As String
            Get
                Return ResourceManager.GetString("rs_Diode_Fault_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Diode_Fault_2() As String
            Get
                Return ResourceManager.GetString("rs_Diode_Fault_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Diode_Over_Temp_1() As String
            Get
                Return ResourceManager.GetString("rs_Diode_Over_Temp_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Diode_Over_Temp_2() As String
            Get
                Return ResourceManager.GetString("rs_Diode_Over_Temp_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Diode_Tray_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_Diode_Tray_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Direction() As String
            Get
                Return ResourceManager.GetString("rs_Direction", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Directory() As String
            Get
                Return ResourceManager.GetString("rs_Directory", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DirectorySelection() As String
            Get
                Return ResourceManager.GetString("rs_DirectorySelection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Disable() As String
            Get
                Return ResourceManager.GetString("rs_Disable", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Disable_Modulator() As String
            Get
                Return ResourceManager.GetString("rs_Disable_Modulator", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Disabled() As String
            Get
                Return ResourceManager.GetString("rs_Disabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DisabledCAPS() As String
            Get
                Return ResourceManager.GetString("rs_DisabledCAPS", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DisablePSUs() As String
            Get
                Return ResourceManager.GetString("rs_DisablePSUs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Discharged() As String
            Get
                Return ResourceManager.GetString("rs_Discharged", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Disconnect() As String
            Get
                Return ResourceManager.GetString("rs_Disconnect", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DisconnectFromCOMPort() As String
            Get
                Return ResourceManager.GetString("rs_DisconnectFromCOMPort", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DisplayScheduledTasks() As String
            Get
                Return ResourceManager.GetString("rs_DisplayScheduledTasks", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_dlgPowerTestAccess_Cancel_Button_T() As String
            Get
                Return ResourceManager.GetString("rs_dlgPowerTestAccess_Cancel_Button_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_dlgPowerTestAccess_dlgPowerTestAccess_T() As String
            Get
                Return ResourceManager.GetString("rs_dlgPowerTestAccess_dlgPowerTestAccess_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_dlgPowerTestAccess_labActivationCode_T() As String
            Get
                Return ResourceManager.GetString("rs_dlgPowerTestAccess_labActivationCode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_dlgPowerTestAccess_Label1_T() As String
            Get
                Return ResourceManager.GetString("rs_dlgPowerTestAccess_Label1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_dlgPowerTestAccess_Label5_T() As String
            Get
                Return ResourceManager.GetString("rs_dlgPowerTestAccess_Label5_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_dlgSelectProcessCycle_Cancel_Button_T() As String
            Get
                Return ResourceManager.GetString("rs_dlgSelectProcessCycle_Cancel_Button_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_dlgSelectProcessCycle_labMessage_T() As String
            Get
                Return ResourceManager.GetString("rs_dlgSelectProcessCycle_labMessage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_dlgSelectProcessCycle_Process_Cycle_() As String
            Get
                Return ResourceManager.GetString("rs_dlgSelectProcessCycle_Process_Cycle_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_dlgSelectUserShape_Cancel_Button_T() As String
            Get
                Return ResourceManager.GetString("rs_dlgSelectUserShape_Cancel_Button_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_dlgSelectUserShape_labMessage_T() As String
            Get
                Return ResourceManager.GetString("rs_dlgSelectUserShape_labMessage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_dlgSelectUserShape_User_Defined_() As String
            Get
                Return ResourceManager.GetString("rs_dlgSelectUserShape_User_Defined_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Dock() As String
            Get
                Return ResourceManager.GetString("rs_Dock", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DockWindow() As String
            Get
                Return ResourceManager.GetString("rs_DockWindow", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoorClosed() As String
            Get
                Return ResourceManager.GetString("rs_DoorClosed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoorPsuFault() As String
            Get
                Return ResourceManager.GetString("rs_DoorPsuFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_doors_can_be_opened() As String
            Get
                Return ResourceManager.GetString("rs_doors_can_be_opened", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoorSwitch1() As String
            Get
                Return ResourceManager.GetString("rs_DoorSwitch1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoorSwitch2() As String
            Get
                Return ResourceManager.GetString("rs_DoorSwitch2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoorSwitchWarningStatus() As String
            Get
                Return ResourceManager.GetString("rs_DoorSwitchWarningStatus", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Download() As String
            Get
                Return ResourceManager.GetString("rs_Download", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DownloadAndPatchFunctions() As String
            Get
                Return ResourceManager.GetString("rs_DownloadAndPatchFunctions", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DownloadComplete() As String
            Get
                Return ResourceManager.GetString("rs_DownloadComplete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DownloadEmbeddedCatalogues() As String
            Get
                Return ResourceManager.GetString("rs_DownloadEmbeddedCatalogues", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DownloadError() As String
            Get
                Return ResourceManager.GetString("rs_DownloadError", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DownloadNotStarted() As String
            Get
                Return ResourceManager.GetString("rs_DownloadNotStarted", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DownloadProcessFinished() As String
            Get
                Return ResourceManager.GetString("rs_DownloadProcessFinished", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DownloadSoftware() As String
            Get
                Return ResourceManager.GetString("rs_DownloadSoftware", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DownloadTime() As String
            Get
                Return ResourceManager.GetString("rs_DownloadTime", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoYouWantTo() As String
            Get
                Return ResourceManager.GetString("rs_DoYouWantTo", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoYouWantToOverridePLCOutput() As String
            Get
                Return ResourceManager.GetString("rs_DoYouWantToOverridePLCOutput", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoYouWantToResetThePLCOutputToNormalOperation() As String
            Get
                Return ResourceManager.GetString("rs_DoYouWantToResetThePLCOutputToNormalOperation", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoYouWantToSetAlarm() As String
            Get
                Return ResourceManager.GetString("rs_DoYouWantToSetAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoYouWantToSetTheDefaults() As String
            Get
                Return ResourceManager.GetString("rs_DoYouWantToSetTheDefaults", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoYouWantToSetTheFanSpeedTo() As String
            Get
                Return ResourceManager.GetString("rs_DoYouWantToSetTheFanSpeedTo", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoYouWantToSetTheFanSpeedToAuto() As String
            Get
                Return ResourceManager.GetString("rs_DoYouWantToSetTheFanSpeedToAuto", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoYouWantToTriggerTheWatchdog() As String
            Get
                Return ResourceManager.GetString("rs_DoYouWantToTriggerTheWatchdog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoYouWishToConnectToModule() As String
            Get
                Return ResourceManager.GetString("rs_DoYouWishToConnectToModule", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DoYouWishToContinue() As String
            Get
                Return ResourceManager.GetString("rs_DoYouWishToContinue", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DriverFw() As String
            Get
                Return ResourceManager.GetString("rs_DriverFw", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DriverNegativePowerSupplyFailure() As String
            Get
                Return ResourceManager.GetString("rs_DriverNegativePowerSupplyFailure", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DriverPowerAbsent() As String
            Get
                Return ResourceManager.GetString("rs_DriverPowerAbsent", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DriverPowerDisconnectedDuringEmission() As String
            Get
                Return ResourceManager.GetString("rs_DriverPowerDisconnectedDuringEmission", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DriverVoltage() As String
            Get
                Return ResourceManager.GetString("rs_DriverVoltage", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DriverVoltageNotPresent() As String
            Get
                Return ResourceManager.GetString("rs_DriverVoltageNotPresent", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Dump1() As String
            Get
                Return ResourceManager.GetString("rs_Dump1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Dump2() As String
            Get
                Return ResourceManager.GetString("rs_Dump2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Dump3() As String
            Get
                Return ResourceManager.GetString("rs_Dump3", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DumpEnableRequest() As String
            Get
                Return ResourceManager.GetString("rs_DumpEnableRequest", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DumpTempAlarm() As String
            Get
                Return ResourceManager.GetString("rs_DumpTempAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DumpTempState() As String
            Get
                Return ResourceManager.GetString("rs_DumpTempState", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_DutyFactor() As String
            Get
                Return ResourceManager.GetString("rs_DutyFactor", resourceCulture)
            End Get
        End Property

#End Region

    End Class

End Namespace
