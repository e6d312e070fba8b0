Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_SetProgramControl() As String
            Get
                Return ResourceManager.GetString("rs_SetProgramControl", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SetsBiasLevelForThePumpDiodes() As String
            Get
                Return ResourceManager.GetString("rs_SetsBiasLevelForThePumpDiodes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SetSelect0() As String
            Get
                Return ResourceManager.GetString("rs_SetSelect0", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SetSelect1() As String
            Get
                Return ResourceManager.GetString("rs_SetSelect1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SetSelect2() As String
            Get
                Return ResourceManager.GetString("rs_SetSelect2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SetSelect3() As String
            Get
                Return ResourceManager.GetString("rs_SetSelect3", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SetSelect4() As String
            Get
                Return ResourceManager.GetString("rs_SetSelect4", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SetSelect5() As String
            Get
                Return ResourceManager.GetString("rs_SetSelect5", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SetSetpointSourceLevel() As String
            Get
                Return ResourceManager.GetString("rs_SetSetpointSourceLevel", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SetTempComp() As String
            Get
                Return ResourceManager.GetString("rs_SetTempComp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SetTestAlarm() As String
            Get
                Return ResourceManager.GetString("rs_SetTestAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Settings() As String
            Get
                Return ResourceManager.GetString("rs_Settings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SetUseAnalogueOutput() As String
            Get
                Return ResourceManager.GetString("rs_SetUseAnalogueOutput", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Show2DecimalPlaces() As String
            Get
                Return ResourceManager.GetString("rs_Show2DecimalPlaces", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Show3DecimalPlaces() As String
            Get
                Return ResourceManager.GetString("rs_Show3DecimalPlaces", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ShowDecimalPlaces() As String
            Get
                Return ResourceManager.GetString("rs_ShowDecimalPlaces", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter() As String
            Get
                Return ResourceManager.GetString("rs_Shutter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Alarms() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Alarms", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Close() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Close", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Configuration() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Configuration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Count() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Count", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Diagnostics() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Diagnostics", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Enabled() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Enabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Local() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Local", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Open() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Open", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Operations() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Operations", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Remote() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Remote", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Responded() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Responded", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Sensor_Inputs() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Sensor_Inputs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Status() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Status", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Timeshare() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Timeshare", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutter_Warnings() As String
            Get
                Return ResourceManager.GetString("rs_Shutter_Warnings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ShutterClosed() As String
            Get
                Return ResourceManager.GetString("rs_ShutterClosed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ShutterDetectedSafeMode() As String
            Get
                Return ResourceManager.GetString("rs_ShutterDetectedSafeMode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ShutterFitted() As String
            Get
                Return ResourceManager.GetString("rs_ShutterFitted", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ShutterOpen() As String
            Get
                Return ResourceManager.GetString("rs_ShutterOpen", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Shutters() As String
            Get
                Return ResourceManager.GetString("rs_Shutters", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ShutterWarning() As String
            Get
                Return ResourceManager.GetString("rs_ShutterWarning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SignalGroup() As String
            Get
                Return ResourceManager.GetString("rs_SignalGroup", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SignalName() As String
            Get
                Return ResourceManager.GetString("rs_SignalName", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Simmer() As String
            Get
                Return ResourceManager.GetString("rs_Simmer", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SimmerCAPS() As String
            Get
                Return ResourceManager.GetString("rs_SimmerCAPS", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SimmerLevel() As String
            Get
                Return ResourceManager.GetString("rs_SimmerLevel", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SimmerStatusToolTip() As String
            Get
                Return ResourceManager.GetString("rs_SimmerStatusToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Simulation() As String
            Get
                Return ResourceManager.GetString("rs_Simulation", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SingleMessageIntervalInMs() As String
            Get
                Return ResourceManager.GetString("rs_SingleMessageIntervalInMs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SnapSwitch() As String
            Get
                Return ResourceManager.GetString("rs_SnapSwitch", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SnapSwitchOpen() As String
            Get
                Return ResourceManager.GetString("rs_SnapSwitchOpen", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Soak_And_Cycle_Tests() As String
            Get
                Return ResourceManager.GetString("rs_Soak_And_Cycle_Tests", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Soak_Count() As String
            Get
                Return ResourceManager.GetString("rs_Soak_Count", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Soak_Elapsed_Time() As String
            Get
                Return ResourceManager.GetString("rs_Soak_Elapsed_Time", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SoakLog() As String
            Get
                Return ResourceManager.GetString("rs_SoakLog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SoftwareDownload() As String
            Get
                Return ResourceManager.GetString("rs_SoftwareDownload", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_solenoid_settings() As String
            Get
                Return ResourceManager.GetString("rs_solenoid_settings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SolenoidDemand() As String
            Get
                Return ResourceManager.GetString("rs_SolenoidDemand", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SolenoidEnabled() As String
            Get
                Return ResourceManager.GetString("rs_SolenoidEnabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SolenoidFitted() As String
            Get
                Return ResourceManager.GetString("rs_SolenoidFitted", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SolenoidSetTemperature() As String
            Get
                Return ResourceManager.GetString("rs_SolenoidSetTemperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Source() As String
            Get
                Return ResourceManager.GetString("rs_Source", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Spare() As String
            Get
                Return ResourceManager.GetString("rs_Spare", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Spare_High_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_Spare_High_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Spare_Low_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_Spare_Low_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Spare_Tray_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_Spare_Tray_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Spare1() As String
            Get
                Return ResourceManager.GetString("rs_Spare1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Spare2() As String
            Get
                Return ResourceManager.GetString("rs_Spare2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Spare3() As String
            Get
                Return ResourceManager.GetString("rs_Spare3", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Spare4() As String
            Get
                Return ResourceManager.GetString("rs_Spare4", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Spare5() As String
            Get
                Return ResourceManager.GetString("rs_Spare5", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Spare6() As String
            Get
                Return ResourceManager.GetString("rs_Spare6", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MELRADEXFactory() As String
            Get
                Return ResourceManager.GetString("rs_MELRADEXFactory", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MELRADEXServiceEngineer() As String
            Get
                Return ResourceManager.GetString("rs_MELRADEXServiceEngineer", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SplashScreen_labApplicationTitle_T() As String
            Get
                Return ResourceManager.GetString("rs_SplashScreen_labApplicationTitle_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SplashScreen_labCompany_T() As String
            Get
                Return ResourceManager.GetString("rs_SplashScreen_labCompany_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SplashScreen_labCopyright_T() As String
            Get
                Return ResourceManager.GetString("rs_SplashScreen_labCopyright_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SplashScreen_Label1_T() As String
            Get
                Return ResourceManager.GetString("rs_SplashScreen_Label1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SplashScreen_labVersion_T() As String
            Get
                Return ResourceManager.GetString("rs_SplashScreen_labVersion_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Ss0SetLaserEnable() As String
            Get
                Return ResourceManager.GetString("rs_Ss0SetLaserEnable", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Ss1SetStartPulses() As String
            Get
                Return ResourceManager.GetString("rs_Ss1SetStartPulses", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_StandardPowerLaser() As String
            Get
                Return ResourceManager.GetString("rs_StandardPowerLaser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Standby() As String
            Get
                Return ResourceManager.GetString("rs_Standby", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_StandbyCAPS() As String
            Get
                Return ResourceManager.GetString("rs_StandbyCAPS", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_StandByStatus() As String
            Get
                Return ResourceManager.GetString("rs_StandByStatus", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_StartCycleAndSoak() As String
            Get
                Return ResourceManager.GetString("rs_StartCycleAndSoak", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_StartPolling() As String
            Get
                Return ResourceManager.GetString("rs_StartPolling", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_StartProgramAndExitBootloader() As String
            Get
                Return ResourceManager.GetString("rs_StartProgramAndExitBootloader", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_State() As String
            Get
                Return ResourceManager.GetString("rs_State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Status() As String
            Get
                Return ResourceManager.GetString("rs_Status", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Status_Alert() As String
            Get
                Return ResourceManager.GetString("rs_Status_Alert", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Status_Local() As String
            Get
                Return ResourceManager.GetString("rs_Status_Local", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Status_Off() As String
            Get
                Return ResourceManager.GetString("rs_Status_Off", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Status_On() As String
            Get
                Return ResourceManager.GetString("rs_Status_On", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Status_Ready() As String
            Get
                Return ResourceManager.GetString("rs_Status_Ready", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Status_Remote() As String
            Get
                Return ResourceManager.GetString("rs_Status_Remote", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Status_STANDBY() As String
            Get
                Return ResourceManager.GetString("rs_Status_STANDBY", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Status_START() As String
            Get
                Return ResourceManager.GetString("rs_Status_START", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_StopAfter() As String
            Get
                Return ResourceManager.GetString("rs_StopAfter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_StopLaserSearch() As String
            Get
                Return ResourceManager.GetString("rs_StopLaserSearch", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_StopOnAlarm() As String
            Get
                Return ResourceManager.GetString("rs_StopOnAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_StopPolling() As String
            Get
                Return ResourceManager.GetString("rs_StopPolling", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_StopProgramAndEnterBootloader() As String
            Get
                Return ResourceManager.GetString("rs_StopProgramAndEnterBootloader", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_StopTheLogRetrieval() As String
            Get
                Return ResourceManager.GetString("rs_StopTheLogRetrieval", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Stopwatch_Error_while_querying_the_high_resolution_performance_counter_() As String
            Get
                Return ResourceManager.GetString("rs_Stopwatch_Error_while_querying_the_high_resolution_performance_counter_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Stopwatch_Error_while_querying_the_performance_counter_frequency_() As String
            Get
                Return ResourceManager.GetString("rs_Stopwatch_Error_while_querying_the_performance_counter_frequency_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Strobe() As String
            Get
                Return ResourceManager.GetString("rs_Strobe", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Success() As String
            Get
                Return ResourceManager.GetString("rs_Success", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Supply_Monitor_1() As String
            Get
                Return ResourceManager.GetString("rs_Supply_Monitor_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Supply_Monitor_2() As String
            Get
                Return ResourceManager.GetString("rs_Supply_Monitor_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Supply1FeedbackAlarm() As String
            Get
                Return ResourceManager.GetString("rs_Supply1FeedbackAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Supply1HighAlarm() As String
            Get
                Return ResourceManager.GetString("rs_Supply1HighAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Supply1LowWarning() As String
            Get
                Return ResourceManager.GetString("rs_Supply1LowWarning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Supply2FeedbackAlarm() As String
            Get
                Return ResourceManager.GetString("rs_Supply2FeedbackAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Supply2HighAlarm() As String
            Get
                Return ResourceManager.GetString("rs_Supply2HighAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Supply2LowWarning() As String
            Get
                Return ResourceManager.GetString("rs_Supply2LowWarning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Supply3FeedbackAlarm() As String
            Get
                Return ResourceManager.GetString("rs_Supply3FeedbackAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Supply3HighAlarm() As String
            Get
                Return ResourceManager.GetString("rs_Supply3HighAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Supply3LowWarning() As String
            Get
                Return ResourceManager.GetString("rs_Supply3LowWarning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SupplyActive() As String
            Get
                Return ResourceManager.GetString("rs_SupplyActive", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SupplyActive1() As String
            Get
                Return ResourceManager.GetString("rs_SupplyActive1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SupplyActive2() As String
            Get
                Return ResourceManager.GetString("rs_SupplyActive2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SupplyActive3() As String
            Get
                Return ResourceManager.GetString("rs_SupplyActive3", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SupplyActive4() As String
            Get
                Return ResourceManager.GetString("rs_SupplyActive4", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SupplyActive5() As String
            Get
                Return ResourceManager.GetString("rs_SupplyActive5", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SupplyActive6() As String
            Get
                Return ResourceManager.GetString("rs_SupplyActive6", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SupplyInactive() As String
            Get
                Return ResourceManager.GetString("rs_SupplyInactive", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SutterClosedCancel() As String
            Get
                Return ResourceManager.GetString("rs_SutterClosedCancel", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Sw() As String
            Get
                Return ResourceManager.GetString("rs_Sw", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SW_Enable_State() As String
            Get
                Return ResourceManager.GetString("rs_SW_Enable_State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Sync() As String
            Get
                Return ResourceManager.GetString("rs_Sync", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_System() As String
            Get
                Return ResourceManager.GetString("rs_System", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SystemFault() As String
            Get
                Return ResourceManager.GetString("rs_SystemFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SystemIsInBootloader() As String
            Get
                Return ResourceManager.GetString("rs_SystemIsInBootloader", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SystemIsNotInBootloader() As String
            Get
                Return ResourceManager.GetString("rs_SystemIsNotInBootloader", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_SystemStillInBootloader() As String
            Get
                Return ResourceManager.GetString("rs_SystemStillInBootloader", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TaskActive() As String
            Get
                Return ResourceManager.GetString("rs_TaskActive", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Temp1State() As String
            Get
                Return ResourceManager.GetString("rs_Temp1State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Temp2State() As String
            Get
                Return ResourceManager.GetString("rs_Temp2State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Temp3State() As String
            Get
                Return ResourceManager.GetString("rs_Temp3State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Temp4State() As String
            Get
                Return ResourceManager.GetString("rs_Temp4State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Temp5State() As String
            Get
                Return ResourceManager.GetString("rs_Temp5State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Temp6State() As String
            Get
                Return ResourceManager.GetString("rs_Temp6State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Temp7State() As String
            Get
                Return ResourceManager.GetString("rs_Temp7State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Temp8State() As String
            Get
                Return ResourceManager.GetString("rs_Temp8State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Temp9State() As String
            Get
                Return ResourceManager.GetString("rs_Temp9State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TempComp() As String
            Get
                Return ResourceManager.GetString("rs_TempComp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TempSensorFault() As String
            Get
                Return ResourceManager.GetString("rs_TempSensorFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TestMode() As String
            Get
                Return ResourceManager.GetString("rs_TestMode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TestModeDisabled() As String
            Get
                Return ResourceManager.GetString("rs_TestModeDisabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_the_process_vision_application_is_not_installed() As String
            Get
                Return ResourceManager.GetString("rs_the_process_vision_application_is_not_installed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_the_shui_application_is_not_installed() As String
            Get
                Return ResourceManager.GetString("rs_the_shui_application_is_not_installed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TheApplicationWillNeedToBeRestartedForChangesToTakeEffect() As String
            Get
                Return ResourceManager.GetString("rs_TheApplicationWillNeedToBeRestartedForChangesToTakeEffect", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TheConnectedLaserModuleHasLaserID() As String
            Get
                Return ResourceManager.GetString("rs_TheConnectedLaserModuleHasLaserID", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TheDataLengthIsNot248Bytes() As String
            Get
                Return ResourceManager.GetString("rs_TheDataLengthIsNot248Bytes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TheFollowingWillBeDownloadedToTheLaserFirmware() As String
            Get
                Return ResourceManager.GetString("rs_TheFollowingWillBeDownloadedToTheLaserFirmware", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TheFollowingWillBeVerifiedWithTheFirmwareOnTheLaser() As String
            Get
                Return ResourceManager.GetString("rs_TheFollowingWillBeVerifiedWithTheFirmwareOnTheLaser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TheLogIsEmpty() As String
            Get
                Return ResourceManager.GetString("rs_TheLogIsEmpty", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TheReducedPowerModeIsCurrently() As String
            Get
                Return ResourceManager.GetString("rs_TheReducedPowerModeIsCurrently", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ThereHasBeenAnEntryError() As String
            Get
                Return ResourceManager.GetString("rs_ThereHasBeenAnEntryError", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ThereIsAProblemWithYourBrowser() As String
            Get
                Return ResourceManager.GetString("rs_ThereIsAProblemWithYourBrowser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ThereIsNoAvailableCOMPort() As String
            Get
                Return ResourceManager.GetString("rs_ThereIsNoAvailableCOMPort", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ThereIsNoCOMPortConnected() As String
            Get
                Return ResourceManager.GetString("rs_ThereIsNoCOMPortConnected", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ThereWereSomeErrorsDuringTheSoftwareDownload() As String
            Get
                Return ResourceManager.GetString("rs_ThereWereSomeErrorsDuringTheSoftwareDownload", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Thermistor3() As String
            Get
                Return ResourceManager.GetString("rs_Thermistor3", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Thermistor3AlarmLimit() As String
            Get
                Return ResourceManager.GetString("rs_Thermistor3AlarmLimit", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ThermistorOutOfRange() As String
            Get
                Return ResourceManager.GetString("rs_ThermistorOutOfRange", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TheSearchWillTakeAWhile() As String
            Get
                Return ResourceManager.GetString("rs_TheSearchWillTakeAWhile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TheSpecifiedAddressIsNotPartOfTheProgramMemorySpace() As String
            Get
                Return ResourceManager.GetString("rs_TheSpecifiedAddressIsNotPartOfTheProgramMemorySpace", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TheValueIsNotValid() As String
            Get
                Return ResourceManager.GetString("rs_TheValueIsNotValid", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ThisCommandCanOnlyBeRunFromTheBootloader() As String
            Get
                Return ResourceManager.GetString("rs_ThisCommandCanOnlyBeRunFromTheBootloader", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ThisOnlyWritesToTheDAC() As String
            Get
                Return ResourceManager.GetString("rs_ThisOnlyWritesToTheDAC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ThisSetsTheSetpointLevelAbove() As String
            Get
                Return ResourceManager.GetString("rs_ThisSetsTheSetpointLevelAbove", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ThisValueWasWrittenAtSystemSetup() As String
            Get
                Return ResourceManager.GetString("rs_ThisValueWasWrittenAtSystemSetup", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TickAll() As String
            Get
                Return ResourceManager.GetString("rs_TickAll", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Time() As String
            Get
                Return ResourceManager.GetString("rs_Time", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Timelock() As String
            Get
                Return ResourceManager.GetString("rs_Timelock", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_timeoutDisabled() As String
            Get
                Return ResourceManager.GetString("rs_timeoutDisabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Timeouts() As String
            Get
                Return ResourceManager.GetString("rs_Timeouts", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TimeoutWhileGettingDeviceDetails() As String
            Get
                Return ResourceManager.GetString("rs_TimeoutWhileGettingDeviceDetails", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TimePeriodMs() As String
            Get
                Return ResourceManager.GetString("rs_TimePeriodMs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TimeTheLaserHasBeenInEmissionMode() As String
            Get
                Return ResourceManager.GetString("rs_TimeTheLaserHasBeenInEmissionMode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ToolStripButton1() As String
            Get
                Return ResourceManager.GetString("rs_ToolStripButton1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TopLevelCatalogueDirectorySelection() As String
            Get
                Return ResourceManager.GetString("rs_TopLevelCatalogueDirectorySelection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_trigger() As String
            Get
                Return ResourceManager.GetString("rs_trigger", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TriggerInput() As String
            Get
                Return ResourceManager.GetString("rs_TriggerInput", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TriggerWatchdog() As String
            Get
                Return ResourceManager.GetString("rs_TriggerWatchdog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_tsmbtnControlSource() As String
            Get
                Return ResourceManager.GetString("rs_tsmbtnControlSource", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_tsmbtnLaserOff() As String
            Get
                Return ResourceManager.GetString("rs_tsmbtnLaserOff", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_tsmbtnLaserOn() As String
            Get
                Return ResourceManager.GetString("rs_tsmbtnLaserOn", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_tsmbtnLaserStandby() As String
            Get
                Return ResourceManager.GetString("rs_tsmbtnLaserStandby", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_tsmbtnResetAlarm() As String
            Get
                Return ResourceManager.GetString("rs_tsmbtnResetAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TurnAlignmentLaserOn() As String
            Get
                Return ResourceManager.GetString("rs_TurnAlignmentLaserOn", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TurnBlockTempAlarm() As String
            Get
                Return ResourceManager.GetString("rs_TurnBlockTempAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_TurnBlockTempState() As String
            Get
                Return ResourceManager.GetString("rs_TurnBlockTempState", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_uCGPIOIn() As String
            Get
                Return ResourceManager.GetString("rs_uCGPIOIn", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_uCGPIOOut() As String
            Get
                Return ResourceManager.GetString("rs_uCGPIOOut", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_unable_to_connect_to_Valdano_Web_Site() As String
            Get
                Return ResourceManager.GetString("rs_unable_to_connect_to_Valdano_Web_Site", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Unable_to_recover_from_safe_mode() As String
            Get
                Return ResourceManager.GetString("rs_Unable_to_recover_from_safe_mode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_UnableToCompleteCommand() As String
            Get
                Return ResourceManager.GetString("rs_UnableToCompleteCommand", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_UnderRange() As String
            Get
                Return ResourceManager.GetString("rs_UnderRange", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Undock() As String
            Get
                Return ResourceManager.GetString("rs_Undock", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_UnexpectedEmission() As String
            Get
                Return ResourceManager.GetString("rs_UnexpectedEmission", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_UnknownError() As String
            Get
                Return ResourceManager.GetString("rs_UnknownError", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Unlocked() As String
            Get
                Return ResourceManager.GetString("rs_Unlocked", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Unread() As String
            Get
                Return ResourceManager.GetString("rs_Unread", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_UntickAll() As String
            Get
                Return ResourceManager.GetString("rs_UntickAll", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Unused() As String
            Get
                Return ResourceManager.GetString("rs_Unused", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Update() As String
            Get
                Return ResourceManager.GetString("rs_Update", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_update_set_point_now() As String
            Get
                Return ResourceManager.GetString("rs_update_set_point_now", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_UpdateLogs() As String
            Get
                Return ResourceManager.GetString("rs_UpdateLogs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Updating_value() As String
            Get
                Return ResourceManager.GetString("rs_Updating_value", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_User() As String
            Get
                Return ResourceManager.GetString("rs_User", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
