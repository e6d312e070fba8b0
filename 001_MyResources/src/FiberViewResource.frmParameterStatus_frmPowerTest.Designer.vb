Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_frmParameterEditor_The_Select_Trigger_Source_input_state() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_The_Select_Trigger_Source_input_state", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_The_selected_Shape_will_not_fit_in_the_current_parameter_set_() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_The_selected_Shape_will_not_fit_in_the_current_parameter_set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_to_Laser_storage_location_() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_to_Laser_storage_location_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_tslbtnOpen_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_tslbtnOpen_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_tslbtnSave_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_tslbtnSave_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_tslbtnShapeEditor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_tslbtnShapeEditor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_tslbtnShapeEditor_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_tslbtnShapeEditor_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_tslbtnShapeUsageMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_tslbtnShapeUsageMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_tslbtnShapeUsageMonitor_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_tslbtnShapeUsageMonitor_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_tslbtnZoomMinus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_tslbtnZoomMinus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_tslbtnZoomPlus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_tslbtnZoomPlus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_tsLocalToolStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_tsLocalToolStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_txtProductNameVal_T__() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_txtProductNameVal_T__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_will_override_parameter_set_Trigger_Mode_settings_() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_will_override_parameter_set_Trigger_Mode_settings_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus___() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus__already_exists__OK_to_overwrite__() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus__already_exists__OK_to_overwrite__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus__ms_Burst() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus__ms_Burst", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus__Shots() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus__Shots", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_and_the_Select_Trigger_Source_input_is_configured_() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_and_the_Select_Trigger_Source_input_is_configured_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_Confirm_Action() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_Confirm_Action", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_Confirm_Overwrite() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_Confirm_Overwrite", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_Do_you_want_to_overwrite_the_active_parameter_set__() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_Do_you_want_to_overwrite_the_active_parameter_set__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_Failed_to_Read_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_Failed_to_Read_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_Failed_to_read_parameter_set_data_before_timeout_() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_Failed_to_read_parameter_set_data_before_timeout_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_frmParameterStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_frmParameterStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_frmParameterStatus_T_Active_Parameter_Set() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_frmParameterStatus_T_Active_Parameter_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_frmParameterStatus_T_FiberView___Active_Parameter_Set() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_frmParameterStatus_T_FiberView___Active_Parameter_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labBurstMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labBurstMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labBurstModeVal_T_Normal() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labBurstModeVal_T_Normal", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labClosedLoopMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labClosedLoopMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labClosedLoopModeVal_T_Mean_Power_Control() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labClosedLoopModeVal_T_Mean_Power_Control", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labClosedLoopModeVal_T_Off() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labClosedLoopModeVal_T_Off", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labClosedLoopModeVal_T_Peak_Power_Control() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labClosedLoopModeVal_T_Peak_Power_Control", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labDuration_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labDuration_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labEPCMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labEPCMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labEPCModeVal_T_Absolute() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labEPCModeVal_T_Absolute", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labEPCModeVal_T_Off() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labEPCModeVal_T_Off", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labEPCModeVal_T_Relative() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labEPCModeVal_T_Relative", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labFrequency_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labFrequency_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labMeanDemand_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labMeanDemand_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labOutputShape_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labOutputShape_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labParameterSetNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labParameterSetNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labPeakDemand_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labPeakDemand_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labProductName_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labProductName_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labRampDown_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labRampDown_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labRampUp_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labRampUp_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labTriggerMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labTriggerMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labTriggerModeVal_T_External_Edge() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labTriggerModeVal_T_External_Edge", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labTriggerModeVal_T_External_Gated() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labTriggerModeVal_T_External_Gated", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labTriggerModeVal_T_Internal() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labTriggerModeVal_T_Internal", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_labWidth_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_labWidth_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_mslFile_OpenFromLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_mslFile_OpenFromLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_mslFile_SaveToLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_mslFile_SaveToLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_msLocalMenuStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_msLocalMenuStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_Normal() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_Normal", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_Open_Product_Parameter_Set() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_Open_Product_Parameter_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_pbLoad_T_Loading_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_pbLoad_T_Loading_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_Product_parameter_set_() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_Product_parameter_set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_rbNormalMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_rbNormalMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_rbShotsMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_rbShotsMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_rbTimedMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_rbTimedMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_Save_Product_Parameter_Set() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_Save_Product_Parameter_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_The_laser_is_under_Remote_Control() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_The_laser_is_under_Remote_Control", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_The_Select_Trigger_Source_input_state() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_The_Select_Trigger_Source_input_state", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_tpControl_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_tpControl_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_tpOutputMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_tpOutputMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_tpWaveform_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_tpWaveform_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_tslbtnOpenFromLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_tslbtnOpenFromLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_tslbtnOpenFromLocal_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_tslbtnOpenFromLocal_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_tslbtnSaveToLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_tslbtnSaveToLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_tslbtnSaveToLocal_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_tslbtnSaveToLocal_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_tsLocalToolStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_tsLocalToolStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_will_override_parameter_set_Trigger_Mode_settings_() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_will_override_parameter_set_Trigger_Mode_settings_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterStatus_with_() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterStatus_with_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPassword_cmdCancel_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPassword_cmdCancel_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPassword_frmPassword_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPassword_frmPassword_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPassword_frmPasswordA_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPassword_frmPasswordA_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPassword_Label1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPassword_Label1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest___Power_Test_aborted_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest___Power_Test_aborted_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest__Amps() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest__Amps", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest__Watts_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest__Watts_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Abort_Test() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Abort_Test", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Aborted_Calibration__P___() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Aborted_Calibration__P___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Are_you_sure_you_want_to_abort_the_test_and_exit_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Are_you_sure_you_want_to_abort_the_test_and_exit_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_btnPlotManualDataPoint_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_btnPlotManualDataPoint_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_btnResetManualPlot_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_btnResetManualPlot_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_btnSaveCalibrationResults_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_btnSaveCalibrationResults_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_btnSetManualDemand_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_btnSetManualDemand_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Diode_Current__A_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Diode_Current__A_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Do_you_want_to_restart_now_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Do_you_want_to_restart_now_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Ensure_that_appropriate_Laser_safety_precautions_are_observed_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Ensure_that_appropriate_Laser_safety_precautions_are_observed_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Failed_Calibration__Failed_to_reach_target_power__P___() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Failed_Calibration__Failed_to_reach_target_power__P___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Failed_Calibration__Power_not_increasing__P___() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Failed_Calibration__Power_not_increasing__P___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Failed_to_select_parameter_set_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Failed_to_select_parameter_set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Fatal_Error() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Fatal_Error", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_frmPowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_frmPowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_frmPowerTest_T_FiberView___Maintenance___Power_Test() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_frmPowerTest_T_FiberView___Maintenance___Power_Test", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_frmPowerTest_T_Maintenance___Power_Test() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_frmPowerTest_T_Maintenance___Power_Test", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Idle() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Idle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Incorrect_Key__Access_Denied____() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Incorrect_Key__Access_Denied____", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Key_Expired__Access_Denied____() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Key_Expired__Access_Denied____", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labBestFit_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labBestFit_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labCheckingAccessPermission_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labCheckingAccessPermission_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labGradient_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labGradient_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labInitialCalibration_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labInitialCalibration_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labLastCalibrated_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labLastCalibrated_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labLastCalibrated_T_Last_Calibrated___Never() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labLastCalibrated_T_Last_Calibrated___Never", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labMaxDiodeCurrent_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labMaxDiodeCurrent_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labMeanDemand_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labMeanDemand_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labNew_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labNew_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labOld_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labOld_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labTargetPower_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labTargetPower_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labThisCalibration_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labThisCalibration_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_labYAxisIntercept_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_labYAxisIntercept_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Laser_failed_to_reach_ON_state__Power_Test_aborted_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Laser_failed_to_reach_ON_state__Power_Test_aborted_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Laser_failed_to_reach_STANDBY_state__Power_Test_aborted_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Laser_failed_to_reach_STANDBY_state__Power_Test_aborted_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Laser_output_power_is_not_increasing__Power_Test_aborted_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Laser_output_power_is_not_increasing__Power_Test_aborted_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Laser_output_power_measured_at_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Laser_output_power_measured_at_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Laser_output_power_test_is_complete_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Laser_output_power_test_is_complete_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Laser_Turning_ON_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Laser_Turning_ON_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Last_Calibrated___() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Last_Calibrated___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Last_Calibrated___Never() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Last_Calibrated___Never", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Making_a_copy_of_parameter_set_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Making_a_copy_of_parameter_set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslAction_PauseTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslAction_PauseTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslAction_StartTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslAction_StartTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslAction_StopTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslAction_StopTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslAction_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslAction_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslFile_Print_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslFile_Print_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslView_AdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslView_AdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslView_CharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslView_CharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslView_CommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslView_CommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslView_CycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslView_CycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslView_InterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslView_InterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslView_MachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslView_MachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslView_PowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslView_PowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslView_SoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslView_SoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslView_SoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslView_SoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_mslView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_mslView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_New_calibration_settings_will_be_applied_when_FiberView_is_restarted_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_New_calibration_settings_will_be_applied_when_FiberView_is_restarted_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_or_stop_the_test_to_proceed_without_applying_changes() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_or_stop_the_test_to_proceed_without_applying_changes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Output_Power__W_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Output_Power__W_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Power_Test_Complete() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Power_Test_Complete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Press_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Press_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Press__Save_Cal__if_you_wish_to_apply_the_calibration_results_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Press__Save_Cal__if_you_wish_to_apply_the_calibration_results_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Press__Save_Cal__to_apply_the_new_maximum_diode_current_limit() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Press__Save_Cal__to_apply_the_new_maximum_diode_current_limit", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Reading() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Reading", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Selecting_parameter_set_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Selecting_parameter_set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Setting_current_demand_to_() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Setting_current_demand_to_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmPowerTest_Settings_Changed() As String
            Get
                Return ResourceManager.GetString("rs_frmPowerTest_Settings_Changed", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
