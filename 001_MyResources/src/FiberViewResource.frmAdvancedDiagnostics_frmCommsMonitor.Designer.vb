Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnPauseTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnPauseTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnPowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnPowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnPowerTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnPowerTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnPrint_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnPrint_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnSave_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnSave_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnSoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnSoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnSoakTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnSoakTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnSoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnSoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnSoftwareVersions_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnSoftwareVersions_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnStartTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnStartTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnStopTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnStopTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1BackReflection_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1BackReflection_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1BurnBack_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1BurnBack_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1CalibrationHistory_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1CalibrationHistory_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1Laser_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1Laser_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1LaserCooling_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1LaserCooling_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1LaserDefinition_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1LaserDefinition_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1LaserLimits_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1LaserLimits_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1Modulator1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1Modulator1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1Modulator1DiodeHistory_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1Modulator1DiodeHistory_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1Modulator1Status_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1Modulator1Status_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1Modulator2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1Modulator2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1Modulator2DiodeHistory_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1Modulator2DiodeHistory_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1Modulator2Status_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1Modulator2Status_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1Modulators_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1Modulators_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1Monitors_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1Monitors_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1ProtectionSystems_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1ProtectionSystems_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tv1Timers_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tv1Timers_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_View() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_View", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_btnStopStartRS232Scheduler_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_btnStopStartRS232Scheduler_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_btnStopStartRS232Scheduler_T_Start() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_btnStopStartRS232Scheduler_T_Start", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_btnStopStartRS232Scheduler_T_Stop() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_btnStopStartRS232Scheduler_T_Stop", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_btnStopStartTCPIPScheduler_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_btnStopStartTCPIPScheduler_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_btnStopStartTCPIPScheduler_T_Start() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_btnStopStartTCPIPScheduler_T_Start", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_btnStopStartTCPIPScheduler_T_Stop() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_btnStopStartTCPIPScheduler_T_Stop", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_btnStopStartUSBScheduler_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_btnStopStartUSBScheduler_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_btnStopStartUSBScheduler_T_Start() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_btnStopStartUSBScheduler_T_Start", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_btnStopStartUSBScheduler_T_Stop() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_btnStopStartUSBScheduler_T_Stop", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_frmCommsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_frmCommsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_frmCommsMonitor_T_FiberView___Maintenance___Communications_Monitor() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_frmCommsMonitor_T_FiberView___Maintenance___Communications_Monitor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_frmCommsMonitor_T_Maintenance___Communications_Monitor() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_frmCommsMonitor_T_Maintenance___Communications_Monitor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_Handle() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_Handle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labClientCount_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labClientCount_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labRS232BaudRate_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labRS232BaudRate_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labRS232CRCErrors_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labRS232CRCErrors_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labRS232FailedMessages_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labRS232FailedMessages_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labRS232MessageRate_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labRS232MessageRate_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labRS232MessagesSent_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labRS232MessagesSent_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labRS232MessageTimeouts_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labRS232MessageTimeouts_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labRS232PortNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labRS232PortNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labRS232ScheduledTasks_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labRS232ScheduledTasks_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labRS232WatchdogState_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labRS232WatchdogState_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labRS232WatchdogStateVal_T_Disabled() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labRS232WatchdogStateVal_T_Disabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labRS232WatchdogStateVal_T_Enabled() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labRS232WatchdogStateVal_T_Enabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labRS232WatchdogTime_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labRS232WatchdogTime_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labServerSerialConnections_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labServerSerialConnections_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labServerSimulationConnections_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labServerSimulationConnections_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labServerStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labServerStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPAddressMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPAddressMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPAddressModeVal_T_DHCP() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPAddressModeVal_T_DHCP", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPAddressModeVal_T_Fixed() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPAddressModeVal_T_Fixed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPCRCErrors_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPCRCErrors_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPDefaultGateway_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPDefaultGateway_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPFailedMessages_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPFailedMessages_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPFixedAddress_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPFixedAddress_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPHostPort1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPHostPort1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPHostPort2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPHostPort2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPHostPort3_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPHostPort3_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPHostPort4_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPHostPort4_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPMessageRate_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPMessageRate_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPMessagesSent_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPMessagesSent_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPMessageTimeouts_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPMessageTimeouts_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPScheduledTasks_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPScheduledTasks_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPSubnetMask_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPSubnetMask_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPWatchdogState_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPWatchdogState_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPWatchdogStateVal_T_Disabled() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPWatchdogStateVal_T_Disabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPWatchdogStateVal_T_Enabled() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPWatchdogStateVal_T_Enabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labTCPIPWatchdogTime_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labTCPIPWatchdogTime_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labUpdateTime_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labUpdateTime_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labUSBCRCErrors_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labUSBCRCErrors_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labUSBFailedMessages_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labUSBFailedMessages_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labUSBMessageRate_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labUSBMessageRate_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labUSBMessagesSent_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labUSBMessagesSent_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labUSBMessageTimeouts_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labUSBMessageTimeouts_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labUSBScheduledTasks_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labUSBScheduledTasks_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labUSBWatchdogState_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labUSBWatchdogState_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labUSBWatchdogStateVal_T_Disabled() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labUSBWatchdogStateVal_T_Disabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labUSBWatchdogStateVal_T_Enabled() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labUSBWatchdogStateVal_T_Enabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_labUSBWatchdogTime_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_labUSBWatchdogTime_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_Laser__() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_Laser__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslAction_PauseTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslAction_PauseTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslAction_StartTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslAction_StartTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslAction_StopTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslAction_StopTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslAction_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslAction_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslFile_Print_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslFile_Print_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslView_AdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslView_AdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslView_CharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslView_CharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslView_CommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslView_CommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslView_CycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslView_CycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslView_InterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslView_InterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslView_MachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslView_MachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslView_PowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslView_PowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslView_SoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslView_SoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslView_SoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslView_SoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_mslView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_mslView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_Port() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_Port", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_Start() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_Start", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_Stop() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_Stop", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tabCommsMonitor_RS232_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tabCommsMonitor_RS232_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tabCommsMonitor_Server_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tabCommsMonitor_Server_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tabCommsMonitor_TCPIP_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tabCommsMonitor_TCPIP_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tabCommsMonitor_USB_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tabCommsMonitor_USB_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnAdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnAdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnAdvancedDiagnostics_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnAdvancedDiagnostics_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnCharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnCharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnCharacterisationTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnCharacterisationTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnCommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnCommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnCommunicationsMonitor_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnCommunicationsMonitor_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnCycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnCycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnCycleTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnCycleTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnInterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnInterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnInterlockStatus_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnInterlockStatus_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnMachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnMachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnMachineInterface_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnMachineInterface_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnPauseTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnPauseTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnPowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnPowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnPowerTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnPowerTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnPrint_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnPrint_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnSave_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnSave_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnSoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnSoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnSoakTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnSoakTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnSoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnSoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnSoftwareVersions_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnSoftwareVersions_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnStartTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnStartTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommsMonitor_tslbtnStopTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCommsMonitor_tslbtnStopTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_btnCancel_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_btnCancel_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_btnStopServer_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_btnStopServer_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_frmCommunicationsSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_frmCommunicationsSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labBaudRate_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labBaudRate_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labConnection_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labConnection_T", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
