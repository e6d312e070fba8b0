Namespace My.Resources
    
    Partial Public Class FiberViewResource
        
        Public Shared ReadOnly Property rs_PreAmpOverCurrentFault() As String
            Get
                Return ResourceManager.GetString("rs_PreAmpOverCurrentFault", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PreAmpSimmerCurrentFault() As String
            Get
                Return ResourceManager.GetString("rs_PreAmpSimmerCurrentFault", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PreAmpUnderCurrentFault() As String
            Get
                Return ResourceManager.GetString("rs_PreAmpUnderCurrentFault", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PreparingScheduler() As String
            Get
                Return ResourceManager.GetString("rs_PreparingScheduler", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Press_Save_Cal_if_you_wish_to_apply_the_calibration_results() As String
            Get
                Return ResourceManager.GetString("rs_Press_Save_Cal_if_you_wish_to_apply_the_calibration_results", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Press_Save_Cal_to_apply_the_new_maximum_diode_current_limit() As String
            Get
                Return ResourceManager.GetString("rs_Press_Save_Cal_to_apply_the_new_maximum_diode_current_limit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Prf() As String
            Get
                Return ResourceManager.GetString("rs_Prf", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PrfSyncOut() As String
            Get
                Return ResourceManager.GetString("rs_PrfSyncOut", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Primary_User() As String
            Get
                Return ResourceManager.GetString("rs_Primary_User", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_primary_user_has_full_control_of_the_laser() As String
            Get
                Return ResourceManager.GetString("rs_primary_user_has_full_control_of_the_laser", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Process_Tool_Over_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_Process_Tool_Over_Temperature", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessCycleStep() As String
            Get
                Return ResourceManager.GetString("rs_ProcessCycleStep", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessCycleStep0() As String
            Get
                Return ResourceManager.GetString("rs_ProcessCycleStep0", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessCycleStep1() As String
            Get
                Return ResourceManager.GetString("rs_ProcessCycleStep1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessCycleStep2() As String
            Get
                Return ResourceManager.GetString("rs_ProcessCycleStep2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessCycleStep3() As String
            Get
                Return ResourceManager.GetString("rs_ProcessCycleStep3", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessCycleStep4() As String
            Get
                Return ResourceManager.GetString("rs_ProcessCycleStep4", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessCycleStep5() As String
            Get
                Return ResourceManager.GetString("rs_ProcessCycleStep5", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessCycleStep6() As String
            Get
                Return ResourceManager.GetString("rs_ProcessCycleStep6", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessCycleStep7() As String
            Get
                Return ResourceManager.GetString("rs_ProcessCycleStep7", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessCycleStep8() As String
            Get
                Return ResourceManager.GetString("rs_ProcessCycleStep8", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessCycleStep9() As String
            Get
                Return ResourceManager.GetString("rs_ProcessCycleStep9", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessCycleWait() As String
            Get
                Return ResourceManager.GetString("rs_ProcessCycleWait", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessingMode() As String
            Get
                Return ResourceManager.GetString("rs_ProcessingMode", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProcessMonitoring() As String
            Get
                Return ResourceManager.GetString("rs_ProcessMonitoring", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ProductName() As String
            Get
                Return ResourceManager.GetString("rs_ProductName", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Psu1State() As String
            Get
                Return ResourceManager.GetString("rs_Psu1State", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Psu2State() As String
            Get
                Return ResourceManager.GetString("rs_Psu2State", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PsuDisable() As String
            Get
                Return ResourceManager.GetString("rs_PsuDisable", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PsuEnabled() As String
            Get
                Return ResourceManager.GetString("rs_PsuEnabled", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PsuEnableRequest() As String
            Get
                Return ResourceManager.GetString("rs_PsuEnableRequest", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PsuOffFaultStatus() As String
            Get
                Return ResourceManager.GetString("rs_PsuOffFaultStatus", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PsuOnFault() As String
            Get
                Return ResourceManager.GetString("rs_PsuOnFault", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PSUReadyThreshold() As String
            Get
                Return ResourceManager.GetString("rs_PSUReadyThreshold", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PsuSafe() As String
            Get
                Return ResourceManager.GetString("rs_PsuSafe", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PsuSafeThreshold1() As String
            Get
                Return ResourceManager.GetString("rs_PsuSafeThreshold1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PsuSafeThreshold2() As String
            Get
                Return ResourceManager.GetString("rs_PsuSafeThreshold2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PsuStatusToolTip() As String
            Get
                Return ResourceManager.GetString("rs_PsuStatusToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Pulse() As String
            Get
                Return ResourceManager.GetString("rs_Pulse", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PulseCAPS() As String
            Get
                Return ResourceManager.GetString("rs_PulseCAPS", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PulseGen() As String
            Get
                Return ResourceManager.GetString("rs_PulseGen", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PulseTriggerH() As String
            Get
                Return ResourceManager.GetString("rs_PulseTriggerH", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PulseTriggerL() As String
            Get
                Return ResourceManager.GetString("rs_PulseTriggerL", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PumpsTemp() As String
            Get
                Return ResourceManager.GetString("rs_PumpsTemp", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_PumpsTemperature() As String
            Get
                Return ResourceManager.GetString("rs_PumpsTemperature", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_QuestionMark() As String
            Get
                Return ResourceManager.GetString("rs_QuestionMark", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Rack() As String
            Get
                Return ResourceManager.GetString("rs_Rack", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RAL() As String
            Get
                Return ResourceManager.GetString("rs_RAL", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RALAdjustmentIfDimmingOccurred() As String
            Get
                Return ResourceManager.GetString("rs_RALAdjustmentIfDimmingOccurred", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RALAdjustmentWithAccordanceToManual() As String
            Get
                Return ResourceManager.GetString("rs_RALAdjustmentWithAccordanceToManual", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RALClassLimitWarning() As String
            Get
                Return ResourceManager.GetString("rs_RALClassLimitWarning", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RALConfirmClassWarning() As String
            Get
                Return ResourceManager.GetString("rs_RALConfirmClassWarning", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RALConfirmPowerMeter() As String
            Get
                Return ResourceManager.GetString("rs_RALConfirmPowerMeter", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RalOnStatusToolTip() As String
            Get
                Return ResourceManager.GetString("rs_RalOnStatusToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RALPowerAdjustmentRoutine() As String
            Get
                Return ResourceManager.GetString("rs_RALPowerAdjustmentRoutine", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RatedEnergy() As String
            Get
                Return ResourceManager.GetString("rs_RatedEnergy", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RatedPowerLevel() As String
            Get
                Return ResourceManager.GetString("rs_RatedPowerLevel", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RawDigitalAnalog() As String
            Get
                Return ResourceManager.GetString("rs_RawDigitalAnalog", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RawI2C() As String
            Get
                Return ResourceManager.GetString("rs_RawI2C", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RawI2CRead() As String
            Get
                Return ResourceManager.GetString("rs_RawI2CRead", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RawI2CWrite() As String
            Get
                Return ResourceManager.GetString("rs_RawI2CWrite", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Read() As String
            Get
                Return ResourceManager.GetString("rs_Read", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Reading_Ethernet_Settings() As String
            Get
                Return ResourceManager.GetString("rs_Reading_Ethernet_Settings", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReadingBlock() As String
            Get
                Return ResourceManager.GetString("rs_ReadingBlock", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReadingDeviceCode() As String
            Get
                Return ResourceManager.GetString("rs_ReadingDeviceCode", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReadingSoftwareVersions() As String
            Get
                Return ResourceManager.GetString("rs_ReadingSoftwareVersions", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReadSoftwareVersions() As String
            Get
                Return ResourceManager.GetString("rs_ReadSoftwareVersions", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReadTime() As String
            Get
                Return ResourceManager.GetString("rs_ReadTime", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReadyForBulkSupplyEnable() As String
            Get
                Return ResourceManager.GetString("rs_ReadyForBulkSupplyEnable", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReadyToEmit() As String
            Get
                Return ResourceManager.GetString("rs_ReadyToEmit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReadyToStart() As String
            Get
                Return ResourceManager.GetString("rs_ReadyToStart", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RealTime() As String
            Get
                Return ResourceManager.GetString("rs_RealTime", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReaTime() As String
            Get
                Return ResourceManager.GetString("rs_ReaTime", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Recover() As String
            Get
                Return ResourceManager.GetString("rs_Recover", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Recovered_from_safe_mode() As String
            Get
                Return ResourceManager.GetString("rs_Recovered_from_safe_mode", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RedLedAlmWar() As String
            Get
                Return ResourceManager.GetString("rs_RedLedAlmWar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReducedPowerMode() As String
            Get
                Return ResourceManager.GetString("rs_ReducedPowerMode", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Reference_Voltage() As String
            Get
                Return ResourceManager.GetString("rs_Reference_Voltage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Refresh() As String
            Get
                Return ResourceManager.GetString("rs_Refresh", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RefreshGrid() As String
            Get
                Return ResourceManager.GetString("rs_RefreshGrid", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RefreshSettings() As String
            Get
                Return ResourceManager.GetString("rs_RefreshSettings", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RelayClosed() As String
            Get
                Return ResourceManager.GetString("rs_RelayClosed", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RelayClosedAlarm() As String
            Get
                Return ResourceManager.GetString("rs_RelayClosedAlarm", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RelayEnableRequest() As String
            Get
                Return ResourceManager.GetString("rs_RelayEnableRequest", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RelayFaultStatus() As String
            Get
                Return ResourceManager.GetString("rs_RelayFaultStatus", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RelayNcContactStatus() As String
            Get
                Return ResourceManager.GetString("rs_RelayNcContactStatus", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RelayopenAlarm() As String
            Get
                Return ResourceManager.GetString("rs_RelayopenAlarm", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_REMOTE() As String
            Get
                Return ResourceManager.GetString("rs_REMOTE", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_remote_operation() As String
            Get
                Return ResourceManager.GetString("rs_remote_operation", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RemoteControl() As String
            Get
                Return ResourceManager.GetString("rs_RemoteControl", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RemoteInputState() As String
            Get
                Return ResourceManager.GetString("rs_RemoteInputState", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RemoteState() As String
            Get
                Return ResourceManager.GetString("rs_RemoteState", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RequestOutOfRange() As String
            Get
                Return ResourceManager.GetString("rs_RequestOutOfRange", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RequestOverRange() As String
            Get
                Return ResourceManager.GetString("rs_RequestOverRange", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RequestUnderRange() As String
            Get
                Return ResourceManager.GetString("rs_RequestUnderRange", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReservedIn1() As String
            Get
                Return ResourceManager.GetString("rs_ReservedIn1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReservedIn2() As String
            Get
                Return ResourceManager.GetString("rs_ReservedIn2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReservedIn3() As String
            Get
                Return ResourceManager.GetString("rs_ReservedIn3", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReservedIn4() As String
            Get
                Return ResourceManager.GetString("rs_ReservedIn4", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Reset() As String
            Get
                Return ResourceManager.GetString("rs_Reset", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Reset_Shutters_1_Operations() As String
            Get
                Return ResourceManager.GetString("rs_Reset_Shutters_1_Operations", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Reset_Shutters_2_Operations() As String
            Get
                Return ResourceManager.GetString("rs_Reset_Shutters_2_Operations", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Reset_Shutters_3_Operations() As String
            Get
                Return ResourceManager.GetString("rs_Reset_Shutters_3_Operations", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Reset_Shutters_4_Operations() As String
            Get
                Return ResourceManager.GetString("rs_Reset_Shutters_4_Operations", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ResetEngineeringAlarms() As String
            Get
                Return ResourceManager.GetString("rs_ResetEngineeringAlarms", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ResetProgramExecution() As String
            Get
                Return ResourceManager.GetString("rs_ResetProgramExecution", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Responding() As String
            Get
                Return ResourceManager.GetString("rs_Responding", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Response() As String
            Get
                Return ResourceManager.GetString("rs_Response", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ResponseValueFaultOrOverRange() As String
            Get
                Return ResourceManager.GetString("rs_ResponseValueFaultOrOverRange", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RestartEvery() As String
            Get
                Return ResourceManager.GetString("rs_RestartEvery", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RestartingFirmware() As String
            Get
                Return ResourceManager.GetString("rs_RestartingFirmware", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RetrieveTheLogsFromTheLaserModule() As String
            Get
                Return ResourceManager.GetString("rs_RetrieveTheLogsFromTheLaserModule", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ReturnToOriginalPLCOutput() As String
            Get
                Return ResourceManager.GetString("rs_ReturnToOriginalPLCOutput", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RS232BaudRate() As String
            Get
                Return ResourceManager.GetString("rs_RS232BaudRate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RS485BaudRate() As String
            Get
                Return ResourceManager.GetString("rs_RS485BaudRate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RSP1PowerOk() As String
            Get
                Return ResourceManager.GetString("rs_RSP1PowerOk", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RSP2PowerOk() As String
            Get
                Return ResourceManager.GetString("rs_RSP2PowerOk", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RSP3PowerOk() As String
            Get
                Return ResourceManager.GetString("rs_RSP3PowerOk", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RTCFunction() As String
            Get
                Return ResourceManager.GetString("rs_RTCFunction", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Run_Time() As String
            Get
                Return ResourceManager.GetString("rs_Run_Time", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_runt_time() As String
            Get
                Return ResourceManager.GetString("rs_runt_time", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_RunTime() As String
            Get
                Return ResourceManager.GetString("rs_RunTime", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SAFE_MODE() As String
            Get
                Return ResourceManager.GetString("rs_SAFE_MODE", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SafeMode() As String
            Get
                Return ResourceManager.GetString("rs_SafeMode", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SafeModeParamSetWarning() As String
            Get
                Return ResourceManager.GetString("rs_SafeModeParamSetWarning", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SafeModeRecovery() As String
            Get
                Return ResourceManager.GetString("rs_SafeModeRecovery", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SafeModeRecoveryStatus() As String
            Get
                Return ResourceManager.GetString("rs_SafeModeRecoveryStatus", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SafetyCard() As String
            Get
                Return ResourceManager.GetString("rs_SafetyCard", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SafetyRelayError() As String
            Get
                Return ResourceManager.GetString("rs_SafetyRelayError", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SafetyRelayState() As String
            Get
                Return ResourceManager.GetString("rs_SafetyRelayState", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SampleRateInMs() As String
            Get
                Return ResourceManager.GetString("rs_SampleRateInMs", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SampleRateIsEvery() As String
            Get
                Return ResourceManager.GetString("rs_SampleRateIsEvery", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Samples() As String
            Get
                Return ResourceManager.GetString("rs_Samples", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SamplesAfterAlarm() As String
            Get
                Return ResourceManager.GetString("rs_SamplesAfterAlarm", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SampleTimeMs() As String
            Get
                Return ResourceManager.GetString("rs_SampleTimeMs", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SaveToFile() As String
            Get
                Return ResourceManager.GetString("rs_SaveToFile", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Sc0ClearLaserEnable() As String
            Get
                Return ResourceManager.GetString("rs_Sc0ClearLaserEnable", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ScannerStartInput() As String
            Get
                Return ResourceManager.GetString("rs_ScannerStartInput", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ScannerStartOutput() As String
            Get
                Return ResourceManager.GetString("rs_ScannerStartOutput", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ScheduledTasks() As String
            Get
                Return ResourceManager.GetString("rs_ScheduledTasks", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Search_For_Lasers() As String
            Get
                Return ResourceManager.GetString("rs_Search_For_Lasers", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Search_For_Lasers_Btn() As String
            Get
                Return ResourceManager.GetString("rs_Search_For_Lasers_Btn", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SearchConnectToLaser() As String
            Get
                Return ResourceManager.GetString("rs_SearchConnectToLaser", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SearchesAllAvailableCOMPorts() As String
            Get
                Return ResourceManager.GetString("rs_SearchesAllAvailableCOMPorts", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Searching_For_Communications_Hardware() As String
            Get
                Return ResourceManager.GetString("rs_Searching_For_Communications_Hardware", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Searching_for_Lasers() As String
            Get
                Return ResourceManager.GetString("rs_Searching_for_Lasers", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Secondary_User() As String
            Get
                Return ResourceManager.GetString("rs_Secondary_User", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SecondarySupplyEnable() As String
            Get
                Return ResourceManager.GetString("rs_SecondarySupplyEnable", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Seconds() As String
            Get
                Return ResourceManager.GetString("rs_Seconds", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Secs() As String
            Get
                Return ResourceManager.GetString("rs_Secs", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SeedDiodeLaserTempFault() As String
            Get
                Return ResourceManager.GetString("rs_SeedDiodeLaserTempFault", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SeedLaserMisfiringFault() As String
            Get
                Return ResourceManager.GetString("rs_SeedLaserMisfiringFault", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SeedLaserOutputPowerFault() As String
            Get
                Return ResourceManager.GetString("rs_SeedLaserOutputPowerFault", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SeedLaserOverCurrentFault() As String
            Get
                Return ResourceManager.GetString("rs_SeedLaserOverCurrentFault", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SeedPreAmpPowerSupplyFault() As String
            Get
                Return ResourceManager.GetString("rs_SeedPreAmpPowerSupplyFault", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Select_Soak_log_Folder() As String
            Get
                Return ResourceManager.GetString("rs_Select_Soak_log_Folder", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectCommandToDisplay() As String
            Get
                Return ResourceManager.GetString("rs_SelectCommandToDisplay", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectDirectory() As String
            Get
                Return ResourceManager.GetString("rs_SelectDirectory", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Selected() As String
            Get
                Return ResourceManager.GetString("rs_Selected", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectedSet0() As String
            Get
                Return ResourceManager.GetString("rs_SelectedSet0", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectedSet1() As String
            Get
                Return ResourceManager.GetString("rs_SelectedSet1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectedSet2() As String
            Get
                Return ResourceManager.GetString("rs_SelectedSet2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectedSet3() As String
            Get
                Return ResourceManager.GetString("rs_SelectedSet3", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectedSet4() As String
            Get
                Return ResourceManager.GetString("rs_SelectedSet4", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectedSet5() As String
            Get
                Return ResourceManager.GetString("rs_SelectedSet5", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectFiles() As String
            Get
                Return ResourceManager.GetString("rs_SelectFiles", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectLanguage() As String
            Get
                Return ResourceManager.GetString("rs_SelectLanguage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectOutputsToOverride() As String
            Get
                Return ResourceManager.GetString("rs_SelectOutputsToOverride", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectSettingsLaserConnect() As String
            Get
                Return ResourceManager.GetString("rs_SelectSettingsLaserConnect", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectSettingsLaserSearch() As String
            Get
                Return ResourceManager.GetString("rs_SelectSettingsLaserSearch", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SelectTriggerSource() As String
            Get
                Return ResourceManager.GetString("rs_SelectTriggerSource", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_sensor_inputs() As String
            Get
                Return ResourceManager.GetString("rs_sensor_inputs", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SerailToCan() As String
            Get
                Return ResourceManager.GetString("rs_SerailToCan", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Serial_Number() As String
            Get
                Return ResourceManager.GetString("rs_Serial_Number", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SerialCmd() As String
            Get
                Return ResourceManager.GetString("rs_SerialCmd", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SerialCommunicationsDllMissing() As String
            Get
                Return ResourceManager.GetString("rs_SerialCommunicationsDllMissing", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SerialNumber() As String
            Get
                Return ResourceManager.GetString("rs_SerialNumber", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SerialNumberCanBe() As String
            Get
                Return ResourceManager.GetString("rs_SerialNumberCanBe", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SerialPortAlreadyOpen() As String
            Get
                Return ResourceManager.GetString("rs_SerialPortAlreadyOpen", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SerialSearchEnabled() As String
            Get
                Return ResourceManager.GetString("rs_SerialSearchEnabled", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SerialToCan() As String
            Get
                Return ResourceManager.GetString("rs_SerialToCan", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Set() As String
            Get
                Return ResourceManager.GetString("rs_Set", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Set_Point() As String
            Get
                Return ResourceManager.GetString("rs_Set_Point", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetAccessLevel() As String
            Get
                Return ResourceManager.GetString("rs_SetAccessLevel", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetAlarm() As String
            Get
                Return ResourceManager.GetString("rs_SetAlarm", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetAlarmWarningLimit() As String
            Get
                Return ResourceManager.GetString("rs_SetAlarmWarningLimit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetAlignmentLaserBrightness() As String
            Get
                Return ResourceManager.GetString("rs_SetAlignmentLaserBrightness", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetBiasLevel() As String
            Get
                Return ResourceManager.GetString("rs_SetBiasLevel", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetCalibrationValue() As String
            Get
                Return ResourceManager.GetString("rs_SetCalibrationValue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetCommsParam() As String
            Get
                Return ResourceManager.GetString("rs_SetCommsParam", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetCommunicationParameters() As String
            Get
                Return ResourceManager.GetString("rs_SetCommunicationParameters", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetControlParam() As String
            Get
                Return ResourceManager.GetString("rs_SetControlParam", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetDefaultDirectory() As String
            Get
                Return ResourceManager.GetString("rs_SetDefaultDirectory", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetDefaults() As String
            Get
                Return ResourceManager.GetString("rs_SetDefaults", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetFanAuto() As String
            Get
                Return ResourceManager.GetString("rs_SetFanAuto", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetFanSpeed() As String
            Get
                Return ResourceManager.GetString("rs_SetFanSpeed", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetFanSpeedToAuto() As String
            Get
                Return ResourceManager.GetString("rs_SetFanSpeedToAuto", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetHumidityMonitoring() As String
            Get
                Return ResourceManager.GetString("rs_SetHumidityMonitoring", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetLimits() As String
            Get
                Return ResourceManager.GetString("rs_SetLimits", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetMaxCalValue() As String
            Get
                Return ResourceManager.GetString("rs_SetMaxCalValue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetModelandSerialNum() As String
            Get
                Return ResourceManager.GetString("rs_SetModelandSerialNum", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetOPFADACValue() As String
            Get
                Return ResourceManager.GetString("rs_SetOPFADACValue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetOPFAThresholdDACValue() As String
            Get
                Return ResourceManager.GetString("rs_SetOPFAThresholdDACValue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetOutputFailureMonitoring() As String
            Get
                Return ResourceManager.GetString("rs_SetOutputFailureMonitoring", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetPDOF1DACValue() As String
            Get
                Return ResourceManager.GetString("rs_SetPDOF1DACValue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetPDOF2DACValue() As String
            Get
                Return ResourceManager.GetString("rs_SetPDOF2DACValue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetPDOFOffset() As String
            Get
                Return ResourceManager.GetString("rs_SetPDOFOffset", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Setpoint() As String
            Get
                Return ResourceManager.GetString("rs_Setpoint", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetPointSource() As String
            Get
                Return ResourceManager.GetString("rs_SetPointSource", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetPointSourceIsExternal() As String
            Get
                Return ResourceManager.GetString("rs_SetPointSourceIsExternal", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_SetPointSourceIsInternal() As String
            Get
                Return ResourceManager.GetString("rs_SetPointSourceIsInternal", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
