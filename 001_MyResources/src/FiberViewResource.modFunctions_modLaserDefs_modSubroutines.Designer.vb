Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_MemoryReadError() As String
            Get
                Return ResourceManager.GetString("rs_MemoryReadError", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MemoryWrite() As String
            Get
                Return ResourceManager.GetString("rs_MemoryWrite", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MessageFailed() As String
            Get
                Return ResourceManager.GetString("rs_MessageFailed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MessageMonitor() As String
            Get
                Return ResourceManager.GetString("rs_MessageMonitor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MessageSchedulerTimerIntervalInMs() As String
            Get
                Return ResourceManager.GetString("rs_MessageSchedulerTimerIntervalInMs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MessageSent() As String
            Get
                Return ResourceManager.GetString("rs_MessageSent", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MessageSettings() As String
            Get
                Return ResourceManager.GetString("rs_MessageSettings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MessageTimeout() As String
            Get
                Return ResourceManager.GetString("rs_MessageTimeout", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MessageTimeoutTimerIntervalInMs() As String
            Get
                Return ResourceManager.GetString("rs_MessageTimeoutTimerIntervalInMs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MicrocontrollerEnable() As String
            Get
                Return ResourceManager.GetString("rs_MicrocontrollerEnable", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Min() As String
            Get
                Return ResourceManager.GetString("rs_Min", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MIN_0() As String
            Get
                Return ResourceManager.GetString("rs_MIN_0", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Mins() As String
            Get
                Return ResourceManager.GetString("rs_Mins", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Minutes() As String
            Get
                Return ResourceManager.GetString("rs_Minutes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Mod_Combined_Current() As String
            Get
                Return ResourceManager.GetString("rs_Mod_Combined_Current", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModelNumber() As String
            Get
                Return ResourceManager.GetString("rs_ModelNumber", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModelNumberCanBe() As String
            Get
                Return ResourceManager.GetString("rs_ModelNumberCanBe", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_AirconInterlockState() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_AirconInterlockState", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_All_Interlocks_OK() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_All_Interlocks_OK", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_BDI_Interlock_Ch1_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_BDI_Interlock_Ch1_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_BDI_Interlock_Ch2_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_BDI_Interlock_Ch2_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Bulk_PSU_Discharge() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Bulk_PSU_Discharge", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Bulk_PSU_Dump_Fault() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Bulk_PSU_Dump_Fault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Bulk_PSU_Enable() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Bulk_PSU_Enable", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Bulk_PSUs_All_On() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Bulk_PSUs_All_On", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Bulk_PSUs_Over_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Bulk_PSUs_Over_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Contact_Monitor_1() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Contact_Monitor_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Contact_Monitor_2() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Contact_Monitor_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Contactor_Drive_1() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Contactor_Drive_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Contactor_Fault() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Contactor_Fault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Cooler_Interlock_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Cooler_Interlock_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Cooler_Interlock_State() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Cooler_Interlock_State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Current_Access_Level____() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Current_Access_Level____", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Do_you_want_to_continue_() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Do_you_want_to_continue_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Emergency_Stop_Contact_Fault() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Emergency_Stop_Contact_Fault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Emergency_Stop_Contact_Warning() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Emergency_Stop_Contact_Warning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Emergency_Stop_Pressed() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Emergency_Stop_Pressed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Estop_Interlock_Ch1_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Estop_Interlock_Ch1_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Estop_Interlock_Ch2_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Estop_Interlock_Ch2_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Estop_Reset_Interlock_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Estop_Reset_Interlock_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Estop_Reset_State() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Estop_Reset_State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Estop_Reset_Status() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Estop_Reset_Status", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Ext_Interlock_Ch1_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Ext_Interlock_Ch1_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Ext_Interlock_Ch2_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Ext_Interlock_Ch2_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_External_Interlock_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_External_Interlock_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_External_Interlock_Contact_Fault() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_External_Interlock_Contact_Fault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_External_Interlock_Contact_Warning() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_External_Interlock_Contact_Warning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_External_PSU_Disable() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_External_PSU_Disable", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_FCMS_Interlock_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_FCMS_Interlock_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Fiber_Continuity_Interlock_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Fiber_Continuity_Interlock_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Fiber_Over_Temp_Interlock_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Fiber_Over_Temp_Interlock_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Fiber_Over_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Fiber_Over_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_FiberOverTemp() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_FiberOverTemp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_FiberView_TM__must_be_viewed_with_a_display_resolution_of_1024_x_768_or_greater_() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_FiberView_TM__must_be_viewed_with_a_display_resolution_of_1024_x_768_or_g" & _
                        "reater_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Key_Switch() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Key_Switch", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Keyswitch_Interlock_Broken_1() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Keyswitch_Interlock_Broken_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Keyswitch_Interlock_Broken_2() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Keyswitch_Interlock_Broken_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Laser_Safety() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Laser_Safety", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Laser_will_be_stopped_before_continuing_() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Laser_will_be_stopped_before_continuing_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Lockout() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Lockout", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Maintenance() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Maintenance", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Modulator_1_Fault() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Modulator_1_Fault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Modulator_1_Over_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Modulator_1_Over_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Modulator_2_Fault() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Modulator_2_Fault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Modulator_2_Over_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Modulator_2_Over_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Modulator_State_Interlock_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Modulator_State_Interlock_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_No_Alarms_Present() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_No_Alarms_Present", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_No_Permission() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_No_Permission", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_No_Warnings_Present() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_No_Warnings_Present", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Operator() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Operator", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Parameter_Editing_Disabled() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Parameter_Editing_Disabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Parameter_editing_in_Remote_Mode_has_been_disabled_() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Parameter_editing_in_Remote_Mode_has_been_disabled_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Piltz_Error_Interlock_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Piltz_Error_Interlock_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Piltz_State_Interlock_Broken() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Piltz_State_Interlock_Broken", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Programmer() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Programmer", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Required_Access_Level___() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Required_Access_Level___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_SafetyRelay2State() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_SafetyRelay2State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_System_in_Remote_Mode() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_System_in_Remote_Mode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_These_controls_are_disabled_while_the_system_is_in_Remote_Mode_() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_These_controls_are_disabled_while_the_system_is_in_Remote_Mode_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_These_controls_are_not_available_at_the_current_access_level_() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_These_controls_are_not_available_at_the_current_access_level_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Work_Chamber_Doors_Contact_Fault() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Work_Chamber_Doors_Contact_Fault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Work_Chamber_Doors_Contact_Warning() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Work_Chamber_Doors_Contact_Warning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Work_Chamber_Doors_Open() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Work_Chamber_Doors_Open", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_WorkChamberIntChan1() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_WorkChamberIntChan1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_WorkChamberIntChan2() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_WorkChamberIntChan2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Wrong_Display_Resolution() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Wrong_Display_Resolution", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modFunctions_Your_display_is_set_to_() As String
            Get
                Return ResourceManager.GetString("rs_modFunctions_Your_display_is_set_to_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_Air() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_Air", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_AlarmDataLog() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_AlarmDataLog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_AlarmLog() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_AlarmLog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_CW() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_CW", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_EventLog() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_EventLog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_Fiber_Pierce() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_Fiber_Pierce", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_MaintLog() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_MaintLog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_Sine() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_Sine", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_Single_Sector_Pulse() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_Single_Sector_Pulse", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_SoakLog() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_SoakLog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_SystemEventLog() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_SystemEventLog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_User_Defined_() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_User_Defined_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_WarningLog() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_WarningLog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modLaserDefs_Water() As String
            Get
                Return ResourceManager.GetString("rs_modLaserDefs_Water", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSecurityRoutines_Correct_Activation_File_not_found_on_Desktop_() As String
            Get
                Return ResourceManager.GetString("rs_modSecurityRoutines_Correct_Activation_File_not_found_on_Desktop_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSecurityRoutines_File_Missing() As String
            Get
                Return ResourceManager.GetString("rs_modSecurityRoutines_File_Missing", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines__occurred_while_attempting_to_open_the_Product_Parameter_Set_() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines__occurred_while_attempting_to_open_the_Product_Parameter_Set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines__occurred_while_attempting_to_save_the_Product_Parameter_Set_() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines__occurred_while_attempting_to_save_the_Product_Parameter_Set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines__received_from_Laser_() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines__received_from_Laser_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Action() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Action", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Alarm() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Alarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Bad_Response_Data() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Bad_Response_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Case_Temp() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Case_Temp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_CMS_Temp() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_CMS_Temp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Comms_Error__3_Bad_Responses() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Comms_Error__3_Bad_Responses", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Comms_Error__3_Timeouts() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Comms_Error__3_Timeouts", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Comms_Retry__Bad_Response() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Comms_Retry__Bad_Response", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Comms_Retry__Timeout() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Comms_Retry__Timeout", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Contact_your_computer_Administrator_and_ask_to_have_these_permissions_allocated_() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Contact_your_computer_Administrator_and_ask_to_have_these_permissions_a" & _
                        "llocated_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Data1() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Data1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Data2() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Data2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Date() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Date", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Diode_Current_1() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Diode_Current_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Diode_Current_2() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Diode_Current_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Diode_Temp_1() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Diode_Temp_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Diode_Temp_2() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Diode_Temp_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Energy() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Energy", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Error_() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Error_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Event() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Event", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_FiberView___Folder_Permissions_Required() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_FiberView___Folder_Permissions_Required", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_FiberView_will_now_shut_down_() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_FiberView_will_now_shut_down_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_File_Open_Failed() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_File_Open_Failed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_File_Save_Failed() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_File_Save_Failed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Laser_Off() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Laser_Off", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Laser_On() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Laser_On", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Laser_On_Time_Zeroed() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Laser_On_Time_Zeroed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Laser_State() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Laser_State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Meaning() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Meaning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Off() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Off", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_On() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_On", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Param_Set() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Param_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Power() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Power", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Product_Parameter_Set_Data() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Product_Parameter_Set_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Ready() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Ready", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Sample() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Sample", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Starting() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Starting", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_System_Off() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_System_Off", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_System_On() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_System_On", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_System_On_Time_Zeroed() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_System_On_Time_Zeroed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_The_requested_Product_Parameter_Set_file_is_already_open_() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_The_requested_Product_Parameter_Set_file_is_already_open_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Time() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Time", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Tray_Temp() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Tray_Temp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Unknown_Alarm() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Unknown_Alarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Unknown_Alarm_() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Unknown_Alarm_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Unknown_Event() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Unknown_Event", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Unknown_Warning() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Unknown_Warning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Unknown_Warning_() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Unknown_Warning_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_Warning() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_Warning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_You_do_not_have_permission_to_write_to_the_() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_You_do_not_have_permission_to_write_to_the_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_modSubroutines_You_do_not_have_permission_to_write_to_the__C__Documents_and_Settings_All_Users_Application_Data__area_() As String
            Get
                Return ResourceManager.GetString("rs_modSubroutines_You_do_not_have_permission_to_write_to_the__C__Documents_and_Settings_A" & _
                        "ll_Users_Application_Data__area_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Modulation() As String
            Get
                Return ResourceManager.GetString("rs_Modulation", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModulationEnabledDriverVoltagePresentNoAlarms() As String
            Get
                Return ResourceManager.GetString("rs_ModulationEnabledDriverVoltagePresentNoAlarms", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModulationLine() As String
            Get
                Return ResourceManager.GetString("rs_ModulationLine", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModulationLineActive() As String
            Get
                Return ResourceManager.GetString("rs_ModulationLineActive", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModulationLineNotActive() As String
            Get
                Return ResourceManager.GetString("rs_ModulationLineNotActive", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModulationSignalNotPresentCW() As String
            Get
                Return ResourceManager.GetString("rs_ModulationSignalNotPresentCW", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Modulator() As String
            Get
                Return ResourceManager.GetString("rs_Modulator", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Modulator_1_Enabled() As String
            Get
                Return ResourceManager.GetString("rs_Modulator_1_Enabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Modulator_2_Enabled() As String
            Get
                Return ResourceManager.GetString("rs_Modulator_2_Enabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Modulator_3_Enabled() As String
            Get
                Return ResourceManager.GetString("rs_Modulator_3_Enabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Modulator_4_Enabled() As String
            Get
                Return ResourceManager.GetString("rs_Modulator_4_Enabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Modulator_5_Enabled() As String
            Get
                Return ResourceManager.GetString("rs_Modulator_5_Enabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Modulator_6_Enabled() As String
            Get
                Return ResourceManager.GetString("rs_Modulator_6_Enabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Modulator_Fault_State() As String
            Get
                Return ResourceManager.GetString("rs_Modulator_Fault_State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Modulators() As String
            Get
                Return ResourceManager.GetString("rs_Modulators", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Module() As String
            Get
                Return ResourceManager.GetString("rs_Module", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
