Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_frmInterlockStatus_WorkChamberIntChan1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_WorkChamberIntChan1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_WorkChamberIntChan2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_WorkChamberIntChan2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection__() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_btnConnectionControl_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_btnConnectionControl_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_btnConnectionControl_T_Connect() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_btnConnectionControl_T_Connect", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_btnConnectionControl_T_Disconnect() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_btnConnectionControl_T_Disconnect", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Communicating() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Communicating", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Confirm_Connection() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Confirm_Connection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Confirm_Disconnection() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Confirm_Disconnection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Connect() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Connect", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Connection_Failed() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Connection_Failed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_DHCP() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_DHCP", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Disabled() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Disabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Disconnect() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Disconnect", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Enabled() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Enabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Failed_to_establish_communications_with_a_Laser_() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Failed_to_establish_communications_with_a_Laser_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Fixed() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Fixed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_frmLaserConnection_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_frmLaserConnection_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Incorrect_address_format_has_been_entered_() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Incorrect_address_format_has_been_entered_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Incorrect_IP_Default_Gateway_format_has_been_entered_() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Incorrect_IP_Default_Gateway_format_has_been_entered_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Incorrect_IP_Subnet_Mask_format_has_been_entered_() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Incorrect_IP_Subnet_Mask_format_has_been_entered_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labBaudRate_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labBaudRate_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labConnection_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labConnection_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labConnectionMethod_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labConnectionMethod_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Label3_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Label3_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Label4_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Label4_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labLaserIdentification_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labLaserIdentification_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labLaserIdentificationSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labLaserIdentificationSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labLaserNetworkIDNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labLaserNetworkIDNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labRS232Watchdog_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labRS232Watchdog_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labRS232WatchdogTimeoutPeriod_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labRS232WatchdogTimeoutPeriod_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labSerialPortNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labSerialPortNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labStatusVal_T_Communicating() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labStatusVal_T_Communicating", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labStatusVal_T_Connecting() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labStatusVal_T_Connecting", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labStatusVal_T_Not_Connected() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labStatusVal_T_Not_Connected", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labTCPIPAddressMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labTCPIPAddressMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labTCPIPDefaultGateway_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labTCPIPDefaultGateway_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labTCPIPFixedAddress_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labTCPIPFixedAddress_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labTCPIPHostPort1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labTCPIPHostPort1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labTCPIPSubnetMask_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labTCPIPSubnetMask_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labTCPIPWatchdog_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labTCPIPWatchdog_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labTCPIPWatchdogTimeoutPeriod_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labTCPIPWatchdogTimeoutPeriod_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labUSBWatchdog_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labUSBWatchdog_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_labUSBWatchdogTimeoutPeriod_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_labUSBWatchdogTimeoutPeriod_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_No_Ports() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_No_Ports", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Not_Connected() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Not_Connected", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_OK_to_attempt_connection_to_Laser_() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_OK_to_attempt_connection_to_Laser_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_OK_to_attempt_connection_to_Laser_using_() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_OK_to_attempt_connection_to_Laser_using_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_OK_to_break_connection_with_Laser_() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_OK_to_break_connection_with_Laser_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Serial_Port() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Serial_Port", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_StatusStrip1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_StatusStrip1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_tabCommsSettings_Modem_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_tabCommsSettings_Modem_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_tabCommsSettings_RemoteClient_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_tabCommsSettings_RemoteClient_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_tabCommsSettings_RS232_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_tabCommsSettings_RS232_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_tabCommsSettings_TCPIP_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_tabCommsSettings_TCPIP_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_tabCommsSettings_USB_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_tabCommsSettings_USB_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_TCP_IP() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_TCP_IP", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_USB_Port() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_USB_Port", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserConnection_Wrong_Address_Format() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserConnection_Wrong_Address_Format", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_btnCancel_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_btnCancel_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_chkScannerFitted_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_chkScannerFitted_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_chkUseMeanCurrentResidues_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_chkUseMeanCurrentResidues_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_chkUsePeakCurrentResidues_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_chkUsePeakCurrentResidues_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_frmLaserSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_frmLaserSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_Label5_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_Label5_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_labNoPDFitted_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_labNoPDFitted_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_labParameterSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_labParameterSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_labPDBrightness_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_labPDBrightness_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_labPDBrightnessPercent_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_labPDBrightnessPercent_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_labScanner_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_labScanner_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_labScannerSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_labScannerSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_tv1BeamDelivery_Scanner_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_tv1BeamDelivery_Scanner_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_tv1BeamDelivery_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_tv1BeamDelivery_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_tv1Parameters_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_tv1Parameters_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_tv1ParameterSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_tv1ParameterSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_tv1PDBrightness_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_tv1PDBrightness_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLaserSettings_tv1PDTimeOut_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLaserSettings_tv1PDTimeOut_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs__already_exists__Overwrite_not_permitted_() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs__already_exists__Overwrite_not_permitted_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Action() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Action", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_ActionToolStripMenuItem_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_ActionToolStripMenuItem_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Alarm() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Alarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Alarm_Data_Log__() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Alarm_Data_Log__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Alarm_Log__() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Alarm_Log__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Case_Temp() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Case_Temp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_CMS_Temp() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_CMS_Temp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Confirm_Delete() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Confirm_Delete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Corrupted_Database() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Corrupted_Database", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Date() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Date", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Date___() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Date___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Diode1_A() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Diode1_A", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Diode1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Diode1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Diode2_A() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Diode2_A", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Diode2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Diode2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Do_you_want_to_permanently_delete_the_displayed_log_() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Do_you_want_to_permanently_delete_the_displayed_log_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Do_you_want_to_search_from_the_start_of_the_log_() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Do_you_want_to_search_from_the_start_of_the_log_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Energy() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Energy", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Event() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Event", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Event_Log__() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Event_Log__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Fiber_Laser_Data_Logs() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Fiber_Laser_Data_Logs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_frmLogs_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_frmLogs_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_frmLogs_T_FiberView___Logs() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_frmLogs_T_FiberView___Logs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_frmLogs_T_Logs() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_frmLogs_T_Logs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_kB__() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_kB__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_labLogTitle_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_labLogTitle_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Laser_log_file_() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Laser_log_file_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Laser_State() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Laser_State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Log_Fault() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Log_Fault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Log_File_Exists() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Log_File_Exists", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Log_Type___Alarm_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Log_Type___Alarm_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Log_Type___Alarms() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Log_Type___Alarms", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Log_Type___Events() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Log_Type___Events", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Log_Type___Maintenance() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Log_Type___Maintenance", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Log_Type___Soak() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Log_Type___Soak", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Log_Type___Warnings() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Log_Type___Warnings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Maintenance_Log__() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Maintenance_Log__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Meaning() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Meaning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslAction_ContractLog_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslAction_ContractLog_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslAction_ExpandLog_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslAction_ExpandLog_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslAction_Search_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslAction_Search_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslAction_SortByDate_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslAction_SortByDate_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslAction_SortByNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslAction_SortByNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslFile_Delete_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslFile_Delete_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslFile_Print_Preview_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslFile_Print_Preview_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslFile_Print_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslFile_Print_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_msLocalMenuStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_msLocalMenuStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslView_AlarmDataLog_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslView_AlarmDataLog_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslView_AlarmLog_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslView_AlarmLog_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslView_EventLog_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslView_EventLog_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslView_MaintLog_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslView_MaintLog_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslView_SoakLog_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslView_SoakLog_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_mslView_WarningLog_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_mslView_WarningLog_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Not_Found() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Not_Found", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Param_Set() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Param_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_pbLoad_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_pbLoad_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Power() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Power", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Save_Log_File_As() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Save_Log_File_As", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Search() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Search", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Search_string_must_be_longer_than_2_characters_() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Search_string_must_be_longer_than_2_characters_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Search_string_was_not_found_() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Search_string_was_not_found_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Soak_Log__() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Soak_Log__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_MELRADEX_Fiber_Laser_Data_Logs() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_MELRADEX_Fiber_Laser_Data_Logs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Time() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Time", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Time___() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Time___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_Tray_Temp() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_Tray_Temp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnAlarm_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnAlarm_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnAlarm_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnAlarm_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnAlarmData_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnAlarmData_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnAlarmData_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnAlarmData_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnContractLog_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnContractLog_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnDelete_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnDelete_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnEvent_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnEvent_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnEvent_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnEvent_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnExpandLog_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnExpandLog_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnMaint_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnMaint_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnMaint_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnMaint_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnPrint_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnPrint_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnSave_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnSave_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnSearch_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnSearch_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnSoak_T() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnSoak_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmLogs_tslbtnSoak_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmLogs_tslbtnSoak_TTT", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
