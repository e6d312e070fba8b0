Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_frmProcessCycles_Can_t_Do_That() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Can_t_Do_That", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Confirm_Action() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Confirm_Action", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Do_you_want_to_overwrite_the_active_process_cycle__() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Do_you_want_to_overwrite_the_active_process_cycle__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Duration() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Duration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Failed_to_Read_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Failed_to_Read_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Failed_to_read_process_cycle_data_before_timeout_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Failed_to_read_process_cycle_data_before_timeout_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_frmProcessCycles_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_frmProcessCycles_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_frmProcessCycles_T_Active_Process_Cycle() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_frmProcessCycles_T_Active_Process_Cycle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_frmProcessCycles_T_FiberView___Active_Process_Cycle() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_frmProcessCycles_T_FiberView___Active_Process_Cycle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_labProcessCycleNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_labProcessCycleNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_labProductName_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_labProductName_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_labStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_labStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_labStatusVal_T_Laser_is_off() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_labStatusVal_T_Laser_is_off", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_labStatusVal_T_No_steps_in_cycle() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_labStatusVal_T_No_steps_in_cycle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_labStatusVal_T_Running() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_labStatusVal_T_Running", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_labStatusVal_T_Stopped() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_labStatusVal_T_Stopped", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_labStatusVal_T_Waiting_for_step() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_labStatusVal_T_Waiting_for_step", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Mode() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Mode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_mslAction_Run_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_mslAction_Run_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_mslAction_Step_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_mslAction_Step_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_mslAction_Stop_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_mslAction_Stop_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_mslAction_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_mslAction_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_mslFile_OpenFromLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_mslFile_OpenFromLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_mslFile_SaveToLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_mslFile_SaveToLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_msLocalMenuStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_msLocalMenuStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_No() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_No", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Open_Process_Cycle_Data_File() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Open_Process_Cycle_Data_File", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_pbLoad_T_Loading_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_pbLoad_T_Loading_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Save_Process_Cycle() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Save_Process_Cycle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Set_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Shots() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Shots", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Step() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Step", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_tslbtnOpenFromLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_tslbtnOpenFromLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_tslbtnOpenFromLocal_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_tslbtnOpenFromLocal_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_tslbtnRun_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_tslbtnRun_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_tslbtnRun_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_tslbtnRun_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_tslbtnSaveToLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_tslbtnSaveToLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_tslbtnSaveToLocal_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_tslbtnSaveToLocal_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_tslbtnStep_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_tslbtnStep_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_tslbtnStep_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_tslbtnStep_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_tslbtnStop_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_tslbtnStop_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_tslbtnStop_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_tslbtnStop_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_tsLocalToolStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_tsLocalToolStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Unable_to_perform_this_action_because_the_Process_Cycle_is_running_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Unable_to_perform_this_action_because_the_Process_Cycle_is_running_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_with_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_with_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Yes() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Yes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard__Complete() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard__Complete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard__of_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard__of_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard__Steps_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard__Steps_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_btnExit_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_btnExit_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_btnNext_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_btnNext_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_btnPrevious_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_btnPrevious_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_btnSelectFileSaveLocation_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_btnSelectFileSaveLocation_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_chkSaveToComputer_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_chkSaveToComputer_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_chkSaveToLaser_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_chkSaveToLaser_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_Do_you_want_to_continue_without_saving_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_Do_you_want_to_continue_without_saving_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_Duration() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_Duration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_Edits_have_not_been_saved_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_Edits_have_not_been_saved_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_Edits_Not_Saved() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_Edits_Not_Saved", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_frmProcessCycleWizard_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_frmProcessCycleWizard_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labAddAnotherStep_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labAddAnotherStep_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labAutoStep_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labAutoStep_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labComputerStorageLocation_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labComputerStorageLocation_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader1_T_All_Done_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader1_T_All_Done_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader1_T_Saving_Data_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader1_T_Saving_Data_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader1_T_Welcome_to_the_Process_Cycle_creation_wizard_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader1_T_Welcome_to_the_Process_Cycle_creation_wizard_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader2_T_Do_you_want_to_add_another_step_to_the_sequence_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader2_T_Do_you_want_to_add_another_step_to_the_sequence_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader2_T_Do_you_want_to_automatically_transition_from_this_step_to_the_next_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader2_T_Do_you_want_to_automatically_transition_from_this_step_to_the_next_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader2_T_Do_you_want_to_continue_editing_the_remaining_steps_in_the_sequence_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader2_T_Do_you_want_to_continue_editing_the_remaining_steps_in_the_sequence_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader2_T_Please_enter_a_name_for_your_product_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader2_T_Please_enter_a_name_for_your_product_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader2_T_Please_select_output_duration__milliseconds__to_be_used_for_this_step_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader2_T_Please_select_output_duration__milliseconds__to_be_used_for_this_step_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader2_T_Please_select_save_options_below_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader2_T_Please_select_save_options_below_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader2_T_Please_select_the_number_of_shots_to_be_used_for_this_step_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader2_T_Please_select_the_number_of_shots_to_be_used_for_this_step_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader2_T_Please_select_the_output_mode_to_be_used_for_this_step_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader2_T_Please_select_the_output_mode_to_be_used_for_this_step_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader2_T_Please_select_the_parameter_set_number_to_be_used_for_this_step_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader2_T_Please_select_the_parameter_set_number_to_be_used_for_this_step_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader2_T_Please_wait_____() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader2_T_Please_wait_____", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labHeader2_T_Process_Cycle_has_been_saved_as_requested_and_is_ready_for_use_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labHeader2_T_Process_Cycle_has_been_saved_as_requested_and_is_ready_for_use_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labLaserStorageLocation_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labLaserStorageLocation_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labMaxProductNameLength_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labMaxProductNameLength_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labOutputMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labOutputMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labOutputModeData_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labOutputModeData_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labOutputModeData_T_Duration__() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labOutputModeData_T_Duration__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labOutputModeData_T_Shots__() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labOutputModeData_T_Shots__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labParameterSetNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labParameterSetNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_labProductName_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_labProductName_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_No() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_No", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_pbSave_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_pbSave_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_Process_Cycle_Design_Complete___() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_Process_Cycle_Design_Complete___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_Process_Cycle_Save_Location() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_Process_Cycle_Save_Location", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_Process_Cycle_Step_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_Process_Cycle_Step_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_Shots() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_Shots", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_StatusStrip1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_StatusStrip1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleWizard_Yes() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleWizard_Yes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessPointData_Cancel_Button_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessPointData_Cancel_Button_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessPointData_frmProcessPointData_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessPointData_frmProcessPointData_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessPointData_labParameterSet_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessPointData_labParameterSet_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessPointData_labShots_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessPointData_labShots_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPulseStabilitySettings_frmPulseStabilitySettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPulseStabilitySettings_frmPulseStabilitySettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPulseStabilitySettings_frmPulseStabilitySettings_T_FiberView___Pulse_Stability_Settings() As String
            Get
                Return ResourceManager.GetString("rs_frmPulseStabilitySettings_frmPulseStabilitySettings_T_FiberView___Pulse_Stability_Settings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPulseStabilitySettings_frmPulseStabilitySettings_T_Pulse_Stability_Settings() As String
            Get
                Return ResourceManager.GetString("rs_frmPulseStabilitySettings_frmPulseStabilitySettings_T_Pulse_Stability_Settings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSafeModeRecovery_Ensure_that_appropriate_Laser_safety_precautions_are_observed_() As String
            Get
                Return ResourceManager.GetString("rs_frmSafeModeRecovery_Ensure_that_appropriate_Laser_safety_precautions_are_observed_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSafeModeRecovery_Laser_Turning_ON_() As String
            Get
                Return ResourceManager.GetString("rs_frmSafeModeRecovery_Laser_Turning_ON_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSafeModeRecovery_The_Laser_will_now_be_automatically_taken_to_the_ON_state_for_Safe_Mode_recovery_() As String
            Get
                Return ResourceManager.GetString("rs_frmSafeModeRecovery_The_Laser_will_now_be_automatically_taken_to_the_ON_state_for_Safe_Mode_recovery_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead__changed_to_SHUI() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead__changed_to_SHUI", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead__Error_description__() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead__Error_description__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Failed_to_get_process_cycle_data_from_UI__() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Failed_to_get_process_cycle_data_from_UI__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Failed_to_send_laser_specification_data_to_UI__() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Failed_to_send_laser_specification_data_to_UI__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Failed_to_send_laser_status_data_to_UI__() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Failed_to_send_laser_status_data_to_UI__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Failed_to_start_weld_cycle__() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Failed_to_start_weld_cycle__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Failed_to_transfer_job_to_laser_() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Failed_to_transfer_job_to_laser_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_frmScanHead_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_frmScanHead_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Job_Reload_Timeout() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Job_Reload_Timeout", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Job_Transfer_Timeout() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Job_Transfer_Timeout", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Laser_failed_to_to_reload_job_1_() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Laser_failed_to_to_reload_job_1_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Loading_Param_Set_() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Loading_Param_Set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_pbProgress_T_Loading_Job_1() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_pbProgress_T_Loading_Job_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_pbProgress_T_Read_Fail() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_pbProgress_T_Read_Fail", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Saving_Job_() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Saving_Job_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Signaled_event_laser_status_data_changed_to_SHUI() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Signaled_event_laser_status_data_changed_to_SHUI", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Signaled_event_parameter_set_() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Signaled_event_parameter_set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Signaled_event_process_tx_complete_to_SHUI() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Signaled_event_process_tx_complete_to_SHUI", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_System_error_number__() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_System_error_number__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Weld_cycle_not_started___UI_returned_an_error_() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Weld_cycle_not_started___UI_returned_an_error_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScanHead_Weld_cycle_started_by_UI_() As String
            Get
                Return ResourceManager.GetString("rs_frmScanHead_Weld_cycle_started_by_UI_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch__already_exists__OK_to_overwrite__() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch__already_exists__OK_to_overwrite__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_btnCreateFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_btnCreateFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_btnEmail_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_btnEmail_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_btnExit_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_btnExit_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_enter_your_attachment_path_here() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_enter_your_attachment_path_here", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_FileToolStripMenuItem_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_FileToolStripMenuItem_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_frmScratch_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_frmScratch_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_labDate_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_labDate_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_Label1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_Label1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_Label2_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_Label2_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_Label3_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_Label3_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_Label7_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_Label7_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_labFrom_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_labFrom_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_labLaserLimitations_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_labLaserLimitations_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_labLaserLimitationsSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_labLaserLimitationsSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_labLaserSerialNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_labLaserSerialNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_labLockType_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_labLockType_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_labScannerSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_labScannerSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_labTo_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_labTo_T", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
