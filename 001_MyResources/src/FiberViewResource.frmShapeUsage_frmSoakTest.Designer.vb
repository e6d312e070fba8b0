Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_frmShapeEditor_tsllabXZoomLabel_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tsllabXZoomLabel_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tsllabYZoomLabel_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tsllabYZoomLabel_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslsbtnInsertObjectType_Level_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslsbtnInsertObjectType_Level_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslsbtnInsertObjectType_Point_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslsbtnInsertObjectType_Point_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslsbtnInsertObjectType_Pulse_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslsbtnInsertObjectType_Pulse_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslsbtnInsertObjectType_Ramp_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslsbtnInsertObjectType_Ramp_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslsbtnInsertObjectType_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslsbtnInsertObjectType_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslsbtnInsertObjectType_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslsbtnInsertObjectType_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Unnamed() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Unnamed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_User_Defined_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_User_Defined_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Using_Shape() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Using_Shape", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Yes() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Yes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage__of_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage__of_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_Defined() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_Defined", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_Failed_to_Read_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_Failed_to_Read_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_Failed_to_read_library_shape_data_before_timeout_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_Failed_to_read_library_shape_data_before_timeout_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_frmShapeUsage_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_frmShapeUsage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_frmShapeUsage_T_FiberView___Shape_Usage() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_frmShapeUsage_T_FiberView___Shape_Usage", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_labDetail_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_labDetail_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_labDetailSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_labDetailSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_labLibraryShapeSummary_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_labLibraryShapeSummary_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_labOverview_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_labOverview_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_labOverviewSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_labOverviewSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_labParameterSetSummary_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_labParameterSetSummary_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_Loading_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_Loading_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_mslAction_LoadShapeData_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_mslAction_LoadShapeData_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_mslAction_PauseLoadingShapeData_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_mslAction_PauseLoadingShapeData_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_mslAction_StopLoadingShapeData_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_mslAction_StopLoadingShapeData_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_mslAction_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_mslAction_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_mslFile_Exit_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_mslFile_Exit_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_msLocalMenuStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_msLocalMenuStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_mslView_Detail_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_mslView_Detail_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_mslView_Overview_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_mslView_Overview_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_mslView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_mslView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_N_A() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_N_A", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_No() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_No", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_Param_Set_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_Param_Set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_Set_Number() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_Set_Number", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_Shape() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_Shape", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_tslbtnDetail_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_tslbtnDetail_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_tslbtnDetail_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_tslbtnDetail_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_tslbtnLoadShapeData_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_tslbtnLoadShapeData_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_tslbtnLoadShapeData_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_tslbtnLoadShapeData_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_tslbtnOverview_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_tslbtnOverview_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_tslbtnOverview_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_tslbtnOverview_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_tslbtnPauseLoadingShapeData_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_tslbtnPauseLoadingShapeData_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_tslbtnPauseLoadingShapeData_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_tslbtnPauseLoadingShapeData_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_tslbtnStopLoadingShapeData_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_tslbtnStopLoadingShapeData_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_tslbtnStopLoadingShapeData_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_tslbtnStopLoadingShapeData_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_tsLocalToolStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_tsLocalToolStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_User_Defined_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_User_Defined_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_Using_Shape() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_Using_Shape", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeUsage_Yes() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeUsage_Yes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest__File_Size__() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest__File_Size__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest__have_been_taken_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest__have_been_taken_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Abort_Test() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Abort_Test", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_An_unsaved_soak_log_file_exists_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_An_unsaved_soak_log_file_exists_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Are_you_sure_you_want_to_abort_the_test_and_exit_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Are_you_sure_you_want_to_abort_the_test_and_exit_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_chkStopAfterSamples_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_chkStopAfterSamples_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_chkStopAfterTime_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_chkStopAfterTime_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Date___() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Date___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_frmSoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_frmSoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_frmSoakTest_T_FiberView___Maintenance___Soak_Test() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_frmSoakTest_T_FiberView___Maintenance___Soak_Test", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_frmSoakTest_T_Maintenance___Soak_Test() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_frmSoakTest_T_Maintenance___Soak_Test", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Idle() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Idle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_labElapsedTime_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_labElapsedTime_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_labElapsedTimeVal_T_00_00_00() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_labElapsedTimeVal_T_00_00_00", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_labSampleCount_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_labSampleCount_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_labSampleRate_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_labSampleRate_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_labSampleRateMinutes_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_labSampleRateMinutes_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_labSampleRateSeconds_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_labSampleRateSeconds_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_labStopAfterSamplesCount_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_labStopAfterSamplesCount_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_labStopAfterTimeHours_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_labStopAfterTimeHours_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_labStopAfterTimeMinutes_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_labStopAfterTimeMinutes_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Log_Type___Soak() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Log_Type___Soak", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Maximum_posible_number_of_samples__32768__have_been_taken_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Maximum_posible_number_of_samples__32768__have_been_taken_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslAction_PauseTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslAction_PauseTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslAction_StartTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslAction_StartTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslAction_StopTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslAction_StopTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslAction_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslAction_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslFile_Print_Preview_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslFile_Print_Preview_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslFile_Print_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslFile_Print_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslView_AdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslView_AdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslView_CharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslView_CharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslView_CommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslView_CommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslView_CycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslView_CycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslView_InterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslView_InterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslView_MachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslView_MachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslView_PowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslView_PowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslView_SoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslView_SoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslView_SoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslView_SoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_mslView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_mslView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Off() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Off", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_On() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_On", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_pbLoad_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_pbLoad_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Ready() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Ready", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Required_number_of_samples_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Required_number_of_samples_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Required_soak_test_duration_has_been_reached_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Required_soak_test_duration_has_been_reached_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Save_Log_File_As() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Save_Log_File_As", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Select_OK_to_proceed_and_overwrite_this_log_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Select_OK_to_proceed_and_overwrite_this_log_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Soak_Log_Started_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Soak_Log_Started_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Soak_Test_Complete() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Soak_Test_Complete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Soak_Test_Stopped() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Soak_Test_Stopped", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_MELRADEX_Fiber_Laser_Data_Logs() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_MELRADEX_Fiber_Laser_Data_Logs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_sslabStatus_T_Idle() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_sslabStatus_T_Idle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_sslabStatus_T_Paused() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_sslabStatus_T_Paused", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_sslabStatus_T_Running() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_sslabStatus_T_Running", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_ssMain_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_ssMain_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Starting() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Starting", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_The_Soak_Test_is_running_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_The_Soak_Test_is_running_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Time___() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Time___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnAdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnAdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnAdvancedDiagnostics_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnAdvancedDiagnostics_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnCharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnCharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnCharacterisationTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnCharacterisationTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnCommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnCommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnCommunicationsMonitor_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnCommunicationsMonitor_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnCycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnCycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnCycleTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnCycleTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnInterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnInterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnInterlockStatus_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnInterlockStatus_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnMachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnMachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnMachineInterface_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnMachineInterface_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnPauseTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnPauseTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnPowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnPowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnPowerTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnPowerTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnPrint_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnPrint_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnSave_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnSave_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnSoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnSoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnSoakTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnSoakTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnSoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnSoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnSoftwareVersions_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnSoftwareVersions_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnStartTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnStartTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_tslbtnStopTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_tslbtnStopTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoakTest_Unsaved_Soak_Log() As String
            Get
                Return ResourceManager.GetString("rs_frmSoakTest_Unsaved_Soak_Log", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions__already_exists__OK_to_overwrite__() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions__already_exists__OK_to_overwrite__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions__occurred_while_attempting_to_save_the_Fiber_Laser_software_version_report_file_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions__occurred_while_attempting_to_save_the_Fiber_Laser_software_ver" & _
                        "sion_report_file_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Clean_up_Utility() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Clean_up_Utility", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Communications_Controller() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Communications_Controller", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Configurator() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Configurator", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Confirm_Overwrite() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Confirm_Overwrite", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Constants() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Constants", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Data_Server() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Data_Server", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Date___() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Date___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Decode_PLD() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Decode_PLD", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_DSP() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_DSP", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Embedded_Device() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Embedded_Device", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Embedded_Programmer() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Embedded_Programmer", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Error_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Error_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Fiber_Laser_report_file_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Fiber_Laser_report_file_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Fiber_Laser_Software_Version_Report() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Fiber_Laser_Software_Version_Report", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Fiber_Laser_Software_Versions_Report() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Fiber_Laser_Software_Versions_Report", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_FiberView() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_FiberView", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
