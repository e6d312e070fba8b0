Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Do_you_want_to_restart_now_() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Do_you_want_to_restart_now_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Edit_Password() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Edit_Password", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_frmFibreViewSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_frmFibreViewSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_IPG_Emulation() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_IPG_Emulation", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labApplicationSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labApplicationSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labApplicationSettingsSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labApplicationSettingsSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labAppTerminate_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labAppTerminate_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labCommunicationsSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labCommunicationsSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labCommunicationsSettingsSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labCommunicationsSettingsSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labDays_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labDays_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labDiodeCalibrationInterval_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labDiodeCalibrationInterval_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labFeatureSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labFeatureSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labFeatureSettingsSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labFeatureSettingsSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labFileLocations_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labFileLocations_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labFileLocationsSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labFileLocationsSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labHistorySettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labHistorySettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labHistorySettingsSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labHistorySettingsSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labHotkey_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labHotkey_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labLanguage_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labLanguage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labLanguages_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labLanguages_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labLanguagesSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labLanguagesSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labLockoutPass_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labLockoutPass_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labLogFilelocation_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labLogFilelocation_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labMaintenance_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labMaintenance_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labMaintenancePass_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labMaintenancePass_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labMaintenanceSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labMaintenanceSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labOperatorPass_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labOperatorPass_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labParameterSetDataFilelocation_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labParameterSetDataFilelocation_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labPasswords_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labPasswords_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labPasswordsSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labPasswordsSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labProcessCycleDataFilelocation_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labProcessCycleDataFilelocation_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labProgramDisplayMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labProgramDisplayMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labProgrammerPass_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labProgrammerPass_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labStartupMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labStartupMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_labVisionDataFilelocation_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_labVisionDataFilelocation_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Last_State() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Last_State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Local() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Local", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_New_settings_will_be_applied_when_FiberView_is_restarted_() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_New_settings_will_be_applied_when_FiberView_is_restarted_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Please_enter_new_Lockout_level_password_() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Please_enter_new_Lockout_level_password_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Please_enter_new_Maintenance_level_password_() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Please_enter_new_Maintenance_level_password_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Please_enter_new_Operator_level_password_() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Please_enter_new_Operator_level_password_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Please_enter_new_Programmer_level_password_() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Please_enter_new_Programmer_level_password_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Remote() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Remote", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Settings_Changed() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Settings_Changed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Show_Desktop() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Show_Desktop", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Shutdown_Computer() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Shutdown_Computer", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_System_Tray() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_System_Tray", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_tv1ApplicationSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_tv1ApplicationSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_tv1CommunicationsSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_tv1CommunicationsSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_tv1Display_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_tv1Display_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_tv1FileLocationSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_tv1FileLocationSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_tv1HistorySettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_tv1HistorySettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_tv1Language_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_tv1Language_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_tv1MaintenanceSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_tv1MaintenanceSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_tv1Passwords_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_tv1Passwords_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_tv1security_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_tv1security_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_tv1Settings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_tv1Settings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_tvFeatureSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_tvFeatureSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_AirconInterlockState_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_AirconInterlockState_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_BDI_Ch1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_BDI_Ch1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_BDI_Ch2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_BDI_Ch2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Bulk_PSU_Discharged_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Bulk_PSU_Discharged_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Bulk_PSU_Dump_Fault_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Bulk_PSU_Dump_Fault_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Bulk_PSU_Dump_Over_Temp_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Bulk_PSU_Dump_Over_Temp_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Bulk_PSU_Enable_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Bulk_PSU_Enable_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Bulk_PSUs_All_On_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Bulk_PSUs_All_On_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Contactor_Drive_1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Contactor_Drive_1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Contactor_Drive_2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Contactor_Drive_2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Contactor_Fault_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Contactor_Fault_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Contactor_Monitor_1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Contactor_Monitor_1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Contactor_Monitor_2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Contactor_Monitor_2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_CoolerInterlock_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_CoolerInterlock_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_CoolerInterlockState_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_CoolerInterlockState_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Estop_Channel_1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Estop_Channel_1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Estop_Channel_2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Estop_Channel_2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Estop_Reset_State_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Estop_Reset_State_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Estop_Reset_Status_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Estop_Reset_Status_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Ext_Int_Ch1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Ext_Int_Ch1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Ext_Int_Ch2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Ext_Int_Ch2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Ext_PSU_Enable_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Ext_PSU_Enable_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_FiberOverTemp_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_FiberOverTemp_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_frmInterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_frmInterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_frmInterlockStatus_T_FiberView___Maintenance___Interlock_Status() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_frmInterlockStatus_T_FiberView___Maintenance___Interlock_Statu" &
                        "s", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_frmInterlockStatus_T_Maintenance___Interlock_Status() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_frmInterlockStatus_T_Maintenance___Interlock_Status", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Keyswitch_1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Keyswitch_1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Keyswitch_2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Keyswitch_2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labCrossMonitorFault_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labCrossMonitorFault_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labEStop_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labEStop_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labEStopContactFault_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labEStopContactFault_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labEStopContactWarn_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labEStopContactWarn_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labExtInterlock_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labExtInterlock_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labExtInterlockContactFault_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labExtInterlockContactFault_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labExtInterlockWarn_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labExtInterlockWarn_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labFCMS_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labFCMS_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labFiberOverTemp_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labFiberOverTemp_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labKeySwitch_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labKeySwitch_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labModulatorFault1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labModulatorFault1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labModulatorFault2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labModulatorFault2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labModulatorOverTemp1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labModulatorOverTemp1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labModulatorOverTemp2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labModulatorOverTemp2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labWCDoorContactFault_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labWCDoorContactFault_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labWCDoors_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labWCDoors_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_labWCDoorsContactWarn_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_labWCDoorsContactWarn_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Mod_State_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Mod_State_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslAction_PauseTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslAction_PauseTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslAction_StartTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslAction_StartTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslAction_StopTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslAction_StopTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslAction_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslAction_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslFile_Print_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslFile_Print_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslView_AdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslView_AdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslView_CharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslView_CharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslView_CommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslView_CommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslView_CycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslView_CycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslView_InterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslView_InterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslView_MachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslView_MachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslView_PowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslView_PowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslView_SoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslView_SoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslView_SoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslView_SoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_mslView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_mslView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_NeutralLossInterlock() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_NeutralLossInterlock", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Piltz_Error_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Piltz_Error_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_Piltz_State_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_Piltz_State_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_SafetyRelay2State_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_SafetyRelay2State_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnAdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnAdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnAdvancedDiagnostics_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnAdvancedDiagnostics_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnCharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnCharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnCharacterisationTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnCharacterisationTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnCommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnCommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnCommunicationsMonitor_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnCommunicationsMonitor_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnCycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnCycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnCycleTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnCycleTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnInterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnInterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnInterlockStatus_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnInterlockStatus_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnMachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnMachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnMachineInterface_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnMachineInterface_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnPauseTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnPauseTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnPowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnPowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnPowerTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnPowerTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnPrint_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnPrint_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnSave_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnSave_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnSoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnSoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnSoakTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnSoakTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnSoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnSoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnSoftwareVersions_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnSoftwareVersions_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnStartTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnStartTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmInterlockStatus_tslbtnStopTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmInterlockStatus_tslbtnStopTest_TTT", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
