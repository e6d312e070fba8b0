Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Calculating_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Calculating_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Idle() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Idle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Increasing_maximum_demand_current_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Increasing_maximum_demand_current_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Initialising_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Initialising_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Paused() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Paused", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Press_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Press_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Running() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Running", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Setting_initial_parameter_set_values_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Setting_initial_parameter_set_values_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Setting_maximum_diode_current_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Setting_maximum_diode_current_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Success__Power_Test_complete_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Success__Power_Test_complete_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Taking_Laser_to_OFF_state_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Taking_Laser_to_OFF_state_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Taking_Laser_to_ON_state_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Taking_Laser_to_ON_state_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Taking_Laser_to_STANDBY_state_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Taking_Laser_to_STANDBY_state_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Target_Laser_output_power_has_been_reached_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Target_Laser_output_power_has_been_reached_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_sslabStatus_T_Waiting_for_Laser_output_to_settle_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_sslabStatus_T_Waiting_for_Laser_output_to_settle_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_ssMain_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_ssMain_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Successful_Calibration__I___() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Successful_Calibration__I___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tabTestType_Auto_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tabTestType_Auto_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tabTestType_Manual_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tabTestType_Manual_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_The_Laser_will_now_be_automatically_taken_to_the_ON_state_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_The_Laser_will_now_be_automatically_taken_to_the_ON_state_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_The_Power_Test_is_running_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_The_Power_Test_is_running_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnAdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnAdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnAdvancedDiagnostics_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnAdvancedDiagnostics_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnCharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnCharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnCharacterisationTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnCharacterisationTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnCommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnCommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnCommunicationsMonitor_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnCommunicationsMonitor_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnCycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnCycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnCycleTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnCycleTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnInterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnInterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnInterlockStatus_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnInterlockStatus_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnMachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnMachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnMachineInterface_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnMachineInterface_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnPauseTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnPauseTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnPowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnPowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnPowerTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnPowerTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnPrint_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnPrint_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnSave_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnSave_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnSoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnSoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnSoakTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnSoakTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnSoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnSoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnSoftwareVersions_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnSoftwareVersions_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnStartTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnStartTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_tslbtnStopTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_tslbtnStopTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Unable_to_achieve_target_power_at_maximum_current_demand__Power_Test_aborted_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Unable_to_achieve_target_power_at_maximum_current_demand__Power_Test_aborted_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor___for_step_number_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor___for_step_number_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor__ms_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor__ms_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor__ms__for_step_number_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor__ms__for_step_number_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Auto_Step() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Auto_Step", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Bad_Data_Value() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Bad_Data_Value", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Do_you_want_to_continue_without_saving_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Do_you_want_to_continue_without_saving_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Duration() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Duration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Editing__Laser_File___() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Editing__Laser_File___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Edits_have_not_been_saved_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Edits_have_not_been_saved_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Edits_Not_Saved() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Edits_Not_Saved", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_EditToolStripMenuItem_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_EditToolStripMenuItem_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Failed_to_Read_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Failed_to_Read_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Failed_to_read_process_cycle_data_before_timeout_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Failed_to_read_process_cycle_data_before_timeout_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_For_infinite_duration_enter_zero() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_For_infinite_duration_enter_zero", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_For_infinite_number_of_shots_enter_zero() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_For_infinite_number_of_shots_enter_zero", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_frmProcessCycleEditor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_frmProcessCycleEditor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_frmProcessCycleEditor_T_FiberView___Process_Cycle_Editor() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_frmProcessCycleEditor_T_FiberView___Process_Cycle_Editor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_frmProcessCycleEditor_T_Process_Cycle_Editor() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_frmProcessCycleEditor_T_Process_Cycle_Editor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_is_greater_than_the_maximum_allowable__() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_is_greater_than_the_maximum_allowable__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_is_less_than_the_minimum_allowable__1_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_is_less_than_the_minimum_allowable__1_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_is_less_than_the_minimum_allowable__1_ms_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_is_less_than_the_minimum_allowable__1_ms_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_is_not_a_positive_integer() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_is_not_a_positive_integer", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labDurationInfo_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labDurationInfo_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labEditing_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labEditing_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labEditing_T_Editing__Laser_File___() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labEditing_T_Editing__Laser_File___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labEditing_T_Editing__Local_File___() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labEditing_T_Editing__Local_File___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labEditingVal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labEditingVal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labEditsNotSaved_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labEditsNotSaved_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labFrequency_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labFrequency_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labMeanDemand_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labMeanDemand_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labOutputMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labOutputMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labParameterSet_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labParameterSet_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labParameterSetSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labParameterSetSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labPeakDemand_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labPeakDemand_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labProcessCycleOverview_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labProcessCycleOverview_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labProcessCycleOverviewSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labProcessCycleOverviewSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labProductName_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labProductName_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labRampDown_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labRampDown_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labRampUp_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labRampUp_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labStepMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labStepMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_labWidth_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_labWidth_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Mode() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Mode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslEdit_DeleteStep_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslEdit_DeleteStep_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslEdit_InsertStepAfter_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslEdit_InsertStepAfter_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslEdit_InsertStepBefore_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslEdit_InsertStepBefore_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslEdit_Undo_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslEdit_Undo_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslFile_New_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslFile_New_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslFile_Open_FromLaserStorage_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslFile_Open_FromLaserStorage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslFile_Open_FromLocalStorage_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslFile_Open_FromLocalStorage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslFile_Open_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslFile_Open_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslFile_Print_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslFile_Print_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslFile_PrintPreview_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslFile_PrintPreview_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslFile_Save_ToLaserStorage_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslFile_Save_ToLaserStorage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslFile_Save_ToLocalStorage_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslFile_Save_ToLocalStorage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_msLocalMenuStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_msLocalMenuStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_No() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_No", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Parameter_Set() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Parameter_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_pbLoad_T_Loading_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_pbLoad_T_Loading_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Please_select_Laser_Process_Cycle_location_to_be_used() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Please_select_Laser_Process_Cycle_location_to_be_used", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Please_select_Process_Cycle_to_be_loaded_from_Laser() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Please_select_Process_Cycle_to_be_loaded_from_Laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Process_Cycle___() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Process_Cycle___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Save_Process_Cycle() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Save_Process_Cycle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Select_Process_Cycle() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Select_Process_Cycle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Shots() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Shots", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Step() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Step", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnDeleteStep_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnDeleteStep_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnDeleteStep_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnDeleteStep_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnInsertStepAfter_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnInsertStepAfter_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnInsertStepAfter_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnInsertStepAfter_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnInsertStepBefore_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnInsertStepBefore_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnInsertStepBefore_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnInsertStepBefore_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnNew_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnNew_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnNew_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnNew_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnOpenFromLaser_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnOpenFromLaser_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnOpenFromLaser_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnOpenFromLaser_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnOpenFromLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnOpenFromLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnOpenFromLocal_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnOpenFromLocal_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnPrint_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnPrint_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnPrint_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnPrint_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnProcessCycleCreationWizard_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnProcessCycleCreationWizard_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnProcessCycleCreationWizard_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnProcessCycleCreationWizard_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnSaveToLaser_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnSaveToLaser_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnSaveToLaser_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnSaveToLaser_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnSaveToLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnSaveToLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnSaveToLocal_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnSaveToLocal_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnUndo_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnUndo_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tslbtnUndo_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tslbtnUndo_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_tsLocalToolStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_tsLocalToolStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Value_entered_for_for_step_number_() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Value_entered_for_for_step_number_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Value_entered_for_number_of_shots__() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Value_entered_for_number_of_shots__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Value_entered_for_step_duration__() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Value_entered_for_step_duration__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycleEditor_Yes() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycleEditor_Yes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles___() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmProcessCycles_Auto() As String
            Get
                Return ResourceManager.GetString("rs_frmProcessCycles_Auto", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
