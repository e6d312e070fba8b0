Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_frmMCIF_mslAction_RestoreDefaultInputFunctions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslAction_RestoreDefaultInputFunctions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslAction_RestoreDefaultOutputFunctions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslAction_RestoreDefaultOutputFunctions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslAction_SaveConfiguration_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslAction_SaveConfiguration_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslAction_StartTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslAction_StartTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslAction_StopTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslAction_StopTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslAction_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslAction_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslFile_Print_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslFile_Print_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslView_AdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslView_AdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslView_CharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslView_CharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslView_CommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslView_CommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslView_CycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslView_CycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslView_InterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslView_InterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslView_MachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslView_MachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslView_PowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslView_PowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslView_SoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslView_SoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslView_SoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslView_SoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_mslView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_mslView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_The_same_function_may_not_be_allocated_to_more_than_one_input_() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_The_same_function_may_not_be_allocated_to_more_than_one_input_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_The_same_function_may_not_be_allocated_to_more_than_one_output_() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_The_same_function_may_not_be_allocated_to_more_than_one_output_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnAdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnAdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnAdvancedDiagnostics_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnAdvancedDiagnostics_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnCharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnCharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnCharacterisationTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnCharacterisationTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnCommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnCommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnCommunicationsMonitor_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnCommunicationsMonitor_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnCycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnCycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnCycleTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnCycleTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnInterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnInterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnInterlockStatus_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnInterlockStatus_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnMachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnMachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnMachineInterface_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnMachineInterface_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnPauseTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnPauseTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnPowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnPowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnPowerTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnPowerTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnPrint_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnPrint_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnSave_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnSave_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnSoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnSoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnSoakTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnSoakTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnSoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnSoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnSoftwareVersions_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnSoftwareVersions_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnStartTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnStartTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmMCIF_tslbtnStopTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmMCIF_tslbtnStopTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor___() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor__already_exists__OK_to_overwrite__() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor__already_exists__OK_to_overwrite__", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor__characters_() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor__characters_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Absolute() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Absolute", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Confirm_Overwrite() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Confirm_Overwrite", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Confirm_Product_Parameter_Set_Download() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Confirm_Product_Parameter_Set_Download", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_CW() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_CW", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_External_Edge() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_External_Edge", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_External_Gated() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_External_Gated", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Fiber_Pierce() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Fiber_Pierce", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Filename_Too_Long() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Filename_Too_Long", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_frmOldParameterEditor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_frmOldParameterEditor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_frmOldParameterEditor_T_FiberView___Parameter_Set_Programming() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_frmOldParameterEditor_T_FiberView___Parameter_Set_Programming", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_frmOldParameterEditor_T_Parameter_Set_Programming() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_frmOldParameterEditor_T_Parameter_Set_Programming", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Internal() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Internal", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labBaseDemand_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labBaseDemand_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labBaseDemand_T_Base_Demand____() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labBaseDemand_T_Base_Demand____", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labBaseDemand_T_Mean_Output____() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labBaseDemand_T_Mean_Output____", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labClosedLoopMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labClosedLoopMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labEPCMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labEPCMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labFrequency_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labFrequency_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labMeanDemand_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labMeanDemand_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labOutputMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labOutputMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labParameterSetNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labParameterSetNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labPeakDemand_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labPeakDemand_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labProductName_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labProductName_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labRampDown_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labRampDown_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labRampUp_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labRampUp_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labTriggerMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labTriggerMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_labWidth_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_labWidth_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Maximum_parameter_set_filename_length_is_() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Maximum_parameter_set_filename_length_is_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Mean_Output____() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Mean_Output____", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Mean_Power_Control() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Mean_Power_Control", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_mslFile_Open_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_mslFile_Open_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_msLocalMenuStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_msLocalMenuStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_No_Name() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_No_Name", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Off() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Off", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_OK_to_download_Product_Parameter_Set_() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_OK_to_download_Product_Parameter_Set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_OK_to_download_Product_Parameter_Set___() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_OK_to_download_Product_Parameter_Set___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Open_Product_Parameter_Set() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Open_Product_Parameter_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Peak_Power_Control() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Peak_Power_Control", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Product_parameter_set_() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Product_parameter_set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Relative() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Relative", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Save_Product_Parameter_Set() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Save_Product_Parameter_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_Single_Sector_Pulse() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_Single_Sector_Pulse", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_to_Laser_storage_location_() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_to_Laser_storage_location_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_tslbtnOpen_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_tslbtnOpen_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_tslbtnSave_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_tslbtnSave_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_tslbtnZoomMinus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_tslbtnZoomMinus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_tslbtnZoomPlus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_tslbtnZoomPlus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmOldParameterEditor_tsLocalToolStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmOldParameterEditor_tsLocalToolStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor__us() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor__us", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Absolute() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Absolute", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_and_the_Select_Trigger_Source_input_is_configured_() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_and_the_Select_Trigger_Source_input_is_configured_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Base_Demand____() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Base_Demand____", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_btnEditOutputShape_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_btnEditOutputShape_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_btnMakeActive_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_btnMakeActive_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Confirm_Overwrite() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Confirm_Overwrite", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Confirm_Product_Parameter_Set_Download() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Confirm_Product_Parameter_Set_Download", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_CW() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_CW", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Do_you_want_to_increase_the_parameter_set_width_() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Do_you_want_to_increase_the_parameter_set_width_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_External_Edge() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_External_Edge", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_External_Gated() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_External_Gated", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Failed_to_Read_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Failed_to_Read_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Failed_to_read_parameter_set_data_before_timeout_() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Failed_to_read_parameter_set_data_before_timeout_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Fiber_Pierce() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Fiber_Pierce", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_frmParameterEditor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_frmParameterEditor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_frmParameterEditor_T_FiberView___Parameter_Editor() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_frmParameterEditor_T_FiberView___Parameter_Editor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_frmParameterEditor_T_Parameter_Editor() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_frmParameterEditor_T_Parameter_Editor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Internal() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Internal", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labActiveSetIdentification_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labActiveSetIdentification_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labBaseDemand_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labBaseDemand_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labBaseDemand_T_Base_Demand____() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labBaseDemand_T_Base_Demand____", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labBaseDemand_T_Mean_Output____() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labBaseDemand_T_Mean_Output____", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labClosedLoopMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labClosedLoopMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labDutyCycle_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labDutyCycle_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labEPCMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labEPCMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labFrequency_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labFrequency_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labMeanDemand_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labMeanDemand_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labOutputMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labOutputMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labParameterSetNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labParameterSetNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labPeakDemand_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labPeakDemand_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labProductName_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labProductName_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labRampDown_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labRampDown_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labRampUp_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labRampUp_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labTriggerMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labTriggerMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_labWidth_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_labWidth_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Loading_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Loading_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Mean_Output____() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Mean_Output____", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Mean_Power_Control() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Mean_Power_Control", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Minimum_Shape_Width___() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Minimum_Shape_Width___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_mslFile_Open_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_mslFile_Open_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_msLocalMenuStrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_msLocalMenuStrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_mslView_ShapeEditor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_mslView_ShapeEditor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_mslView_ShapeUsage_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_mslView_ShapeUsage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_mslView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_mslView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Off() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Off", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_OK_to_download_Product_Parameter_Set_file_name___() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_OK_to_download_Product_Parameter_Set_file_name___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Open_Product_Parameter_Set() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Open_Product_Parameter_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Parameter_Set_Width___() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Parameter_Set_Width___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_pbLoad_T_Loading_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_pbLoad_T_Loading_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Peak_Power_Control() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Peak_Power_Control", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Relative() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Relative", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Save_Product_Parameter_Set() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Save_Product_Parameter_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_Single_Sector_Pulse() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_Single_Sector_Pulse", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmParameterEditor_The_laser_is_under_Remote_Control() As String
            Get
                Return ResourceManager.GetString("rs_frmParameterEditor_The_laser_is_under_Remote_Control", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
