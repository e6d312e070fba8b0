Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labConnectionMethod_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labConnectionMethod_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labConnectionSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labConnectionSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_Label3_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_Label3_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_Label4_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_Label4_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labLaserIdentification_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labLaserIdentification_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labLaserIdentificationSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labLaserIdentificationSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labLaserNetworkIDNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labLaserNetworkIDNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labSerialPortNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labSerialPortNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labServer_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labServer_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labServerSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labServerSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labServerState_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labServerState_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labServerState_T_Running() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labServerState_T_Running", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_labServerState_T_Stopped() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_labServerState_T_Stopped", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_No_Ports() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_No_Ports", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_Serial_Port() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_Serial_Port", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_Stopped() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_Stopped", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_TCP_IP() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_TCP_IP", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCommunicationsSettings_USB_Port() As String
            Get
                Return ResourceManager.GetString("rs_frmCommunicationsSettings_USB_Port", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest___() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest__already_exists__OK_to_overwrite__() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest__already_exists__OK_to_overwrite__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest__is_not_allowed_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest__is_not_allowed_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest__occurred_while_attempting_to_open_the_cycle_test_file_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest__occurred_while_attempting_to_open_the_cycle_test_file_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest__occurred_while_attempting_to_save_the_Fiber_Laser_cycle_test_data_file_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest__occurred_while_attempting_to_save_the_Fiber_Laser_cycle_test_data_file_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Abort_Test() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Abort_Test", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Are_you_sure_you_want_to_abort_the_test_and_exit_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Are_you_sure_you_want_to_abort_the_test_and_exit_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Confirm_Cycle_Test_Load() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Confirm_Cycle_Test_Load", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Confirm_Overwrite() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Confirm_Overwrite", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Ensure_that_appropriate_Laser_safety_precautions_are_observed_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Ensure_that_appropriate_Laser_safety_precautions_are_observed_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Error_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Error_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Fiber_Laser_Cycle_Test() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Fiber_Laser_Cycle_Test", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Fiber_Laser_cycle_test_file_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Fiber_Laser_cycle_test_file_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_File_Open_Failed() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_File_Open_Failed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_File_Save_Failed() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_File_Save_Failed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_frmCycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_frmCycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_frmCycleTest_T_FiberView___Maintenance___Cycle_Test() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_frmCycleTest_T_FiberView___Maintenance___Cycle_Test", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_frmCycleTest_T_Maintenance___Cycle_Test() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_frmCycleTest_T_Maintenance___Cycle_Test", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Idle() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Idle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Illegal_settings_for_phase_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Illegal_settings_for_phase_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Illegal_Test_settings() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Illegal_Test_settings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labCompleted_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labCompleted_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labDuration_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labDuration_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labEnable_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labEnable_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labHour_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labHour_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labLaserState_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labLaserState_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labMinute_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labMinute_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labOf_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labOf_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labOfVal_T_Inf() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labOfVal_T_Inf", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labParameterSet_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labParameterSet_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labPhase_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labPhase_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labPhase1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labPhase1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labPhase10_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labPhase10_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labPhase2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labPhase2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labPhase3_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labPhase3_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labPhase4_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labPhase4_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labPhase5_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labPhase5_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labPhase6_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labPhase6_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labPhase7_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labPhase7_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labPhase8_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labPhase8_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labPhase9_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labPhase9_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_labSecond_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_labSecond_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Laser_must_me_taken_to_Standby_state_before_being_taken_to_the_On_state_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Laser_must_me_taken_to_Standby_state_before_being_taken_to_the_On_state_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Laser_Turning_ON_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Laser_Turning_ON_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslAction_PauseTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslAction_PauseTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslAction_StartTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslAction_StartTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslAction_StopTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslAction_StopTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslAction_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslAction_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslFile_Open_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslFile_Open_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslFile_Print_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslFile_Print_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslView_AdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslView_AdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslView_CharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslView_CharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslView_CommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslView_CommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslView_CycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslView_CycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslView_InterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslView_InterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslView_MachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslView_MachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslView_PowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslView_PowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslView_SoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslView_SoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslView_SoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslView_SoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_mslView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_mslView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_No_test_phases_have_been_enabled_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_No_test_phases_have_been_enabled_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Off() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Off", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_OK_to_load_cycle_test___() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_OK_to_load_cycle_test___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_On() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_On", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Open_Cycle_Test() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Open_Cycle_Test", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Phase_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Phase_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Save_Cycle_Test_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Save_Cycle_Test_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_sslabStatus_T_Idle() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_sslabStatus_T_Idle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_sslabStatus_T_Paused() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_sslabStatus_T_Paused", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_sslabStatus_T_Running() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_sslabStatus_T_Running", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_sslabStatus_T_Selecting_Required_Parameter_Set() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_sslabStatus_T_Selecting_Required_Parameter_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_sslabStatus_T_Setting_Laser_State() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_sslabStatus_T_Setting_Laser_State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_ssMain_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_ssMain_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Standby() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Standby", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_The_Cycle_Test_is_running_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_The_Cycle_Test_is_running_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_The_Laser_may_be_automatically_taken_to_the_ON_state_during_the_test_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_The_Laser_may_be_automatically_taken_to_the_ON_state_during_the_test_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_The_requested_cycle_test_file_is_already_open_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_The_requested_cycle_test_file_is_already_open_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_The_requested_Fiber_Laser_cycle_test_file_is_already_open_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_The_requested_Fiber_Laser_cycle_test_file_is_already_open_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_The_requested_file_is_not_a_cycle_test_file_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_The_requested_file_is_not_a_cycle_test_file_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnAdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnAdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnAdvancedDiagnostics_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnAdvancedDiagnostics_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnCharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnCharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnCharacterisationTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnCharacterisationTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnCommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnCommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnCommunicationsMonitor_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnCommunicationsMonitor_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnCycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnCycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnCycleTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnCycleTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnInterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnInterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnInterlockStatus_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnInterlockStatus_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnMachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnMachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnMachineInterface_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnMachineInterface_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnOpen_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnOpen_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnPauseTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnPauseTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnPowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnPowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnPowerTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnPowerTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnPrint_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnPrint_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnSave_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnSave_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnSoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnSoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnSoakTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnSoakTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnSoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnSoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnSoftwareVersions_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnSoftwareVersions_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnStartTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnStartTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_tslbtnStopTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_tslbtnStopTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Wrong_File_Type() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Wrong_File_Type", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmCycleTest_Zero_duration_for_Phase_() As String
            Get
                Return ResourceManager.GetString("rs_frmCycleTest_Zero_duration_for_Phase_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmDiodeCalibrationDueWarning__days() As String
            Get
                Return ResourceManager.GetString("rs_frmDiodeCalibrationDueWarning__days", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmDiodeCalibrationDueWarning__days_() As String
            Get
                Return ResourceManager.GetString("rs_frmDiodeCalibrationDueWarning__days_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmDiodeCalibrationDueWarning_chkSuppressMessages_T() As String
            Get
                Return ResourceManager.GetString("rs_frmDiodeCalibrationDueWarning_chkSuppressMessages_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmDiodeCalibrationDueWarning_FiberView_TM__has_been_configured_to_warn_that_calibration() As String
            Get
                Return ResourceManager.GetString("rs_frmDiodeCalibrationDueWarning_FiberView_TM__has_been_configured_to_warn_that_calibration" & _
                        "", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmDiodeCalibrationDueWarning_frmDiodeCalibrationDueWarning_T() As String
            Get
                Return ResourceManager.GetString("rs_frmDiodeCalibrationDueWarning_frmDiodeCalibrationDueWarning_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmDiodeCalibrationDueWarning_labMessage_T() As String
            Get
                Return ResourceManager.GetString("rs_frmDiodeCalibrationDueWarning_labMessage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmDiodeCalibrationDueWarning_Records_held_on_this_computer_indicate_that_it_is_() As String
            Get
                Return ResourceManager.GetString("rs_frmDiodeCalibrationDueWarning_Records_held_on_this_computer_indicate_that_it_is_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmDiodeCalibrationDueWarning_should_be_carried_out_every_() As String
            Get
                Return ResourceManager.GetString("rs_frmDiodeCalibrationDueWarning_should_be_carried_out_every_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmDiodeCalibrationDueWarning_since_a_diode_current_calibration_was_performed_() As String
            Get
                Return ResourceManager.GetString("rs_frmDiodeCalibrationDueWarning_since_a_diode_current_calibration_was_performed_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Advanced() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Advanced", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_Basic() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_Basic", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_btnCancel_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_btnCancel_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_btnEditLockedPass_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_btnEditLockedPass_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_btnEditMaintenancePass_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_btnEditMaintenancePass_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_btnEditOperatorPass_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_btnEditOperatorPass_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_btnEditProgrammerPass_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_btnEditProgrammerPass_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_chkAlarmHistory_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_chkAlarmHistory_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_chkAllowUsersToTypeParameterValues_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_chkAllowUsersToTypeParameterValues_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_chkEnableDiodeCalibrationWarning_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_chkEnableDiodeCalibrationWarning_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_chkEventHistory_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_chkEventHistory_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_chkHotkeyOff_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_chkHotkeyOff_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_chkIgnoreChecksums_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_chkIgnoreChecksums_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_chkIgnoreTimeouts_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_chkIgnoreTimeouts_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_chkLogKeyMetrics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_chkLogKeyMetrics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_chkShowDiodeLifeMeter_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_chkShowDiodeLifeMeter_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_chkSounds_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_chkSounds_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmFibreViewSettings_chkWarningHistory_T() As String
            Get
                Return ResourceManager.GetString("rs_frmFibreViewSettings_chkWarningHistory_T", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
