Option Strict On
Option Explicit On


Namespace My.Resources
    
    Partial Public Class FiberViewResource
        
        Public Shared ReadOnly Property rs_frmStart_Process_Cycle_Empty() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Process_Cycle_Empty", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Process_Cycle_In_Use() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Process_Cycle_In_Use", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_S_N___() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_S_N___", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Safety_Card_Not_Configured() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Safety_Card_Not_Configured", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Segment_Out_Of_Range() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Segment_Out_Of_Range", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Serial_port_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Serial_port_", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Serial_Port_Fault() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Serial_Port_Fault", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Server_Connection_Failed() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Server_Connection_Failed", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Server_Connection_Problem() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Server_Connection_Problem", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Set_Not_Recognised() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Set_Not_Recognised", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Shape_In_Use() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Shape_In_Use", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Shape_Not_Compatible_With_Parameter_Set() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Shape_Not_Compatible_With_Parameter_Set", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Shape_Not_Recognised() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Shape_Not_Recognised", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Shutter_Not_Configured() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Shutter_Not_Configured", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Signal_Not_Recognised() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Signal_Not_Recognised", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Simulate_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Simulate_", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_ssStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_ssStatus_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_ssStatusLabel_T_Connecting_to_Laser_for_IPG_emulation() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_ssStatusLabel_T_Connecting_to_Laser_for_IPG_emulation", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_The_connected_Laser_is_not_configured_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_The_connected_Laser_is_not_configured_", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_The_connected_Laser_is_not_supported_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_The_connected_Laser_is_not_supported_", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_The_serial_communications_Dll_could_not_be_found_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_The_serial_communications_Dll_could_not_be_found_", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_There_is_no_Laser_connected_to_the_serial_port_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_There_is_no_Laser_connected_to_the_serial_port_", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Unconfigured_Laser() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Unconfigured_Laser", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Unknown_Command() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Unknown_Command", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Unknown_Communications_Error() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Unknown_Communications_Error", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Unknown_Error() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Unknown_Error", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Unknown_Error___() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Unknown_Error___", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Unsupported_Laser() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Unsupported_Laser", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Wrong_Laser_replied() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Wrong_Laser_replied", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Your_system_is_set_to_display_XP_themes_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Your_system_is_set_to_display_XP_themes_", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStart_Zone_Not_Recognised() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Zone_Not_Recognised", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewAdvanced_labAlarms_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewAdvanced_labAlarms_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewAdvanced_labControlStatus_T_REMOTE() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewAdvanced_labControlStatus_T_REMOTE", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewAdvanced_labSystemStatus_T_READY() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewAdvanced_labSystemStatus_T_READY", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewAdvanced_labSystemStatus_T_START() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewAdvanced_labSystemStatus_T_START", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewAdvanced_labWarnings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewAdvanced_labWarnings_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewAdvanced_labWarnings_T_Warnings() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewAdvanced_labWarnings_T_Warnings", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewAdvanced_MenuItem_ClearDisplay() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewAdvanced_MenuItem_ClearDisplay", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewAdvanced_MenuItem_FreezeUpdate() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewAdvanced_MenuItem_FreezeUpdate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewAdvanced_rtbAlarmHistory_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewAdvanced_rtbAlarmHistory_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_Clear_Display() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_Clear_Display", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_Freeze_Update() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_Freeze_Update", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labAlarms_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labAlarms_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labClosedLoopStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labClosedLoopStatus_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labClosedLoopStatus_T_OFF() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labClosedLoopStatus_T_OFF", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labControl_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labControl_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labControlStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labControlStatus_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labControlStatus_T_REMOTE() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labControlStatus_T_REMOTE", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labDiodeLife_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labDiodeLife_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labEnergy_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labEnergy_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labEPCStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labEPCStatus_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labEPCStatus_T_OFF() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labEPCStatus_T_OFF", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labLaserOnTime_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labLaserOnTime_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labLaserOnTimeUnits_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labLaserOnTimeUnits_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labParameterSet_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labParameterSet_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labPower_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labPower_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labProduct_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labProduct_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labSystemStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labSystemStatus_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labSystemStatus_T_OFF() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labSystemStatus_T_OFF", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labSystemStatus_T_READY() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labSystemStatus_T_READY", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labSystemStatus_T_START() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labSystemStatus_T_START", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labTemperature_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labTemperature_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labTemperatureUnits_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labTemperatureUnits_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labWarnings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labWarnings_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_labWarnings_T_Warnings() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_labWarnings_T_Warnings", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_MODE() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_MODE", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_rtbAlarmHistory_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_rtbAlarmHistory_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_SAFE() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_SAFE", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmStatusViewBasic_Warnings__() As String
            Get
                Return ResourceManager.GetString("rs_frmStatusViewBasic_Warnings__", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverView_frmSystemOverView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverView_frmSystemOverView_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverView_frmSystemOverView_T_FiberView___Laser_Monitors() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverView_frmSystemOverView_T_FiberView___Laser_Monitors", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverView_frmSystemOverView_T_Laser_Monitors() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverView_frmSystemOverView_T_Laser_Monitors", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverView_labCaseTemperature_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverView_labCaseTemperature_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverView_labCMSTemperature_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverView_labCMSTemperature_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverView_labCMSTemperatureRedPower_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverView_labCMSTemperatureRedPower_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverView_labEnergyMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverView_labEnergyMonitor_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverView_labEnergyMonitorVal_T_N_A() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverView_labEnergyMonitorVal_T_N_A", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverView_labOutputPower_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverView_labOutputPower_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverView_labSpareTemperature_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverView_labSpareTemperature_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverView_labSpareTemperatureRedPower_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverView_labSpareTemperatureRedPower_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverViewText_Advanced() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverViewText_Advanced", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemOverViewText_Basic() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemOverViewText_Basic", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_frmSystemStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_frmSystemStatus_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_frmSystemStatus_T_FiberView___System_Status() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_frmSystemStatus_T_FiberView___System_Status", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_frmSystemStatus_T_System_Status() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_frmSystemStatus_T_System_Status", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labBackReflectionProtection_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labBackReflectionProtection_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labBackReflectionProtectionVal_T_Active() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labBackReflectionProtectionVal_T_Active", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labBackReflectionProtectionVal_T_Disabled() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labBackReflectionProtectionVal_T_Disabled", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labBurnBackProtection_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labBurnBackProtection_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labBurnBackProtectionVal_T_Active() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labBurnBackProtectionVal_T_Active", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labBurnBackProtectionVal_T_Disabled() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labBurnBackProtectionVal_T_Disabled", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labBurnBackProtectionVal_T_Tripped() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labBurnBackProtectionVal_T_Tripped", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labCaseTemperature_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labCaseTemperature_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labCmsBackReflectionProtection_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labCmsBackReflectionProtection_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labCMSTemperature_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labCMSTemperature_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labCMSTemperatureRedPower_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labCMSTemperatureRedPower_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labDiodeLife_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labDiodeLife_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labEnergyMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labEnergyMonitor_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labFanSpeed_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labFanSpeed_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labLaserComms_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labLaserComms_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labOutputPower_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labOutputPower_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labSpareTemperature_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labSpareTemperature_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_labSpareTemperatureRedPower_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_labSpareTemperatureRedPower_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_msLocalMenuStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_msLocalMenuStrip_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatus_tsLocalToolStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatus_tsLocalToolStrip_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatusText_Advanced() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatusText_Advanced", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSystemStatusText_Basic() As String
            Get
                Return ResourceManager.GetString("rs_frmSystemStatusText_Basic", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_Are_you_sure_you_want_to_quit_() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_Are_you_sure_you_want_to_quit_", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_Exit_Program() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_Exit_Program", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_frmSysTray_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_frmSysTray_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_LabCompany_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_LabCompany_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_LabCopyright_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_LabCopyright_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_LabCopyright_T_Copyright___2007() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_LabCopyright_T_Copyright___2007", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_LabModel_Other_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_LabModel_Other_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_LabModel_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_LabModel_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_labServerLaserNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_labServerLaserNumber_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_labServerLaserNumber_T_Laser_Network_ID_Number__() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_labServerLaserNumber_T_Laser_Network_ID_Number__", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_labServerLaserNumberVal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_labServerLaserNumberVal_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_LabVersion_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_LabVersion_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_LabWarning_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_LabWarning_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_LabWarning_T_Warning___This_computer_program_is_protected_by_copyright_law() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_LabWarning_T_Warning___This_computer_program_is_protected_by_copyright_law" & _ 
                        "", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuFile_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuFileExit_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuFileExit_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuLevel_Locked_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuLevel_Locked_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuLevel_Maintenance_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuLevel_Maintenance_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuLevel_Operator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuLevel_Operator_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuLevel_Programmer_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuLevel_Programmer_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuLevel_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuLevel_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuView_DisplayMode_Advanced_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuView_DisplayMode_Advanced_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuView_DisplayMode_Basic_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuView_DisplayMode_Basic_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuView_DisplayMode_IPGEmulation_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuView_DisplayMode_IPGEmulation_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuView_DisplayMode_SysTray_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuView_DisplayMode_SysTray_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuView_DisplayMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuView_DisplayMode_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_mnuView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_mnuView_T", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_New_settings_will_be_applied_when_FibreView_is_restarted() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_New_settings_will_be_applied_when_FibreView_is_restarted", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_Password_is_not_correct() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_Password_is_not_correct", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_Settings_Changed() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_Settings_Changed", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmSysTray_Software_Version____() As String
            Get
                Return ResourceManager.GetString("rs_frmSysTray_Software_Version____", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FVCU() As String
            Get
                Return ResourceManager.GetString("rs_FVCU", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GateStatus() As String
            Get
                Return ResourceManager.GetString("rs_GateStatus", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_German() As String
            Get
                Return ResourceManager.GetString("rs_German", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Get() As String
            Get
                Return ResourceManager.GetString("rs_Get", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetADCReadings() As String
            Get
                Return ResourceManager.GetString("rs_GetADCReadings", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetAlarmsWarnings() As String
            Get
                Return ResourceManager.GetString("rs_GetAlarmsWarnings", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetAlarmWarningLimit() As String
            Get
                Return ResourceManager.GetString("rs_GetAlarmWarningLimit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetBiasLevel() As String
            Get
                Return ResourceManager.GetString("rs_GetBiasLevel", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetCalibrationValue() As String
            Get
                Return ResourceManager.GetString("rs_GetCalibrationValue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetCommsParam() As String
            Get
                Return ResourceManager.GetString("rs_GetCommsParam", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetControlParam() As String
            Get
                Return ResourceManager.GetString("rs_GetControlParam", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetDigitalIO() As String
            Get
                Return ResourceManager.GetString("rs_GetDigitalIO", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetEnvAnalogue() As String
            Get
                Return ResourceManager.GetString("rs_GetEnvAnalogue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetLaserAnalogue() As String
            Get
                Return ResourceManager.GetString("rs_GetLaserAnalogue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetLogEntry() As String
            Get
                Return ResourceManager.GetString("rs_GetLogEntry", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetMaxCalValue() As String
            Get
                Return ResourceManager.GetString("rs_GetMaxCalValue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetModuleInformation() As String
            Get
                Return ResourceManager.GetString("rs_GetModuleInformation", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetOnEmitTimes() As String
            Get
                Return ResourceManager.GetString("rs_GetOnEmitTimes", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetOPFARawOffset() As String
            Get
                Return ResourceManager.GetString("rs_GetOPFARawOffset", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetOPFAThresholdDACValue() As String
            Get
                Return ResourceManager.GetString("rs_GetOPFAThresholdDACValue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetPDOF1RawOffset() As String
            Get
                Return ResourceManager.GetString("rs_GetPDOF1RawOffset", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetPDOF2RawOffset() As String
            Get
                Return ResourceManager.GetString("rs_GetPDOF2RawOffset", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetPDOFOffset() As String
            Get
                Return ResourceManager.GetString("rs_GetPDOFOffset", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetSetpointSourceLevel() As String
            Get
                Return ResourceManager.GetString("rs_GetSetpointSourceLevel", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GetStatus() As String
            Get
                Return ResourceManager.GetString("rs_GetStatus", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_GettingDeviceDetails() As String
            Get
                Return ResourceManager.GetString("rs_GettingDeviceDetails", resourceCulture)
            End Get
        End Property
        
    End Class
End Namespace
