Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_frmScratch_MenuStrip1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_MenuStrip1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_Open_Encrypted_Data_File() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_Open_Encrypted_Data_File", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_rbDateRange_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_rbDateRange_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_rbLimitToLaserSerialNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_rbLimitToLaserSerialNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_rbNumberOfUses_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_rbNumberOfUses_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_rbUnlimitedLaserAccess_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_rbUnlimitedLaserAccess_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_rbUnlimitedLockType_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_rbUnlimitedLockType_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_Save_Encrypted_Data_File() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_Save_Encrypted_Data_File", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_StatusStrip1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_StatusStrip1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_The_encrypted_data_file_() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_The_encrypted_data_file_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_ToolStrip1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_ToolStrip1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_ToolStripButton1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_ToolStripButton1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmScratch_ToolStripStatusLabel1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmScratch_ToolStripStatusLabel1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSearch_cmdCancel_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSearch_cmdCancel_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSearch_frmSearch_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSearch_frmSearch_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSearch_Label1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSearch_Label1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSelectMainView_frmSelectMainView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSelectMainView_frmSelectMainView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSelectMainView_tpLogs_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSelectMainView_tpLogs_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSelectMainView_tpMaintenance_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSelectMainView_tpMaintenance_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSelectMainView_tpNetwork_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSelectMainView_tpNetwork_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSelectMainView_tpParameters_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSelectMainView_tpParameters_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSelectMainView_tpProcessCycleEditor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSelectMainView_tpProcessCycleEditor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSelectMainView_tpSystemOverview_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSelectMainView_tpSystemOverview_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSelectMainView_tpVision_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSelectMainView_tpVision_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSelectOverView_Cycles() As String
            Get
                Return ResourceManager.GetString("rs_frmSelectOverView_Cycles", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSelectOverView_frmSelectOverView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSelectOverView_frmSelectOverView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSelectOverView_Parameters() As String
            Get
                Return ResourceManager.GetString("rs_frmSelectOverView_Parameters", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSelectOverView_tpParameters_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSelectOverView_tpParameters_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail__exists_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail__exists_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail__is_currently_in_use_by_the_server_connecting_to_Laser_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail__is_currently_in_use_by_the_server_connecting_to_Laser_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail__is_not_in_use_by_any_other_applications_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail__is_not_in_use_by_any_other_applications_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail__is_now_available_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail__is_now_available_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail__on_serial_port_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail__on_serial_port_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail_1__Make_sure_that_serial_port_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail_1__Make_sure_that_serial_port_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail_2__Make_sure_that_serial_port_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail_2__Make_sure_that_serial_port_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail_btnClosePort_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail_btnClosePort_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail_btnOK_T_Cancel() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail_btnOK_T_Cancel", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail_frmSerialPortOpenFail_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail_frmSerialPortOpenFail_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail_has_been_terminated_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail_has_been_terminated_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail_labConnectionMessage1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail_labConnectionMessage1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail_Select_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail_Select_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail_Serial_port_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail_Serial_port_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail_The_serial_communications_connection_to_Laser_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail_The_serial_communications_connection_to_Laser_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail_The_server_was_unable_to_open_serial_port_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail_The_server_was_unable_to_open_serial_port_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSerialPortOpenFail_You_may_now_retry_communications_() As String
            Get
                Return ResourceManager.GetString("rs_frmSerialPortOpenFail_You_may_now_retry_communications_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Absolute() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Absolute", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Are_you_sure_you_want_to_permanently_delete_this_shape_from_laser_memory_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Are_you_sure_you_want_to_permanently_delete_this_shape_from_laser_memo" &
                        "ry_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_cboDisplayMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_cboDisplayMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Confirm_Delete() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Confirm_Delete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Defined() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Defined", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Delete_All_Points() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Delete_All_Points", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Delete_Selected_Point() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Delete_Selected_Point", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Do_you_want_to_continue_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Do_you_want_to_continue_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Do_you_want_to_continue_without_saving_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Do_you_want_to_continue_without_saving_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Editing__Laser_File___() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Editing__Laser_File___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Editing__Local_File___() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Editing__Local_File___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Edits_have_not_been_saved_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Edits_have_not_been_saved_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Edits_Not_Saved() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Edits_Not_Saved", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Failed_to_Read_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Failed_to_Read_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Failed_to_read_library_shape_data_before_timeout_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Failed_to_read_library_shape_data_before_timeout_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Failed_to_read_parameter_set_data_before_timeout_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Failed_to_read_parameter_set_data_before_timeout_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_frmShapeEditor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_frmShapeEditor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_frmShapeEditor_T_FiberView___Shape_Editor() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_frmShapeEditor_T_FiberView___Shape_Editor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Insert_Level() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Insert_Level", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Insert_Point() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Insert_Point", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Insert_Pulse() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Insert_Pulse", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Insert_Ramp() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Insert_Ramp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labDisplayMode_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labDisplayMode_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labDuration_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labDuration_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labEditing_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labEditing_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labEditing_T_Editing__Laser_File___() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labEditing_T_Editing__Laser_File___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labEditing_T_Editing__Local_File___() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labEditing_T_Editing__Local_File___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labEditingVal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labEditingVal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labEditingVal_T_Unnamed() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labEditingVal_T_Unnamed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labLibraryShapeSummary_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labLibraryShapeSummary_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labLibraryShapeUsage_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labLibraryShapeUsage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labPointCount_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labPointCount_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labPower_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labPower_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labProductID_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labProductID_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labProductIDVal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labProductIDVal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labSegmentUsage_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labSegmentUsage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labSelectedPoint_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labSelectedPoint_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labSelectedPointNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labSelectedPointNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labSelectSetForPreview_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labSelectSetForPreview_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labSelectSetForPreview_T_Click_on_Set_Number_for_preview() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labSelectSetForPreview_T_Click_on_Set_Number_for_preview", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labSelectSetForPreview_T_No_Preview_Available() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labSelectSetForPreview_T_No_Preview_Available", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labSelectShapeForPreview_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labSelectShapeForPreview_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labSelectShapeForPreview_T_Click_on_Shape_for_preview() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labSelectShapeForPreview_T_Click_on_Shape_for_preview", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_labSelectShapeForPreview_T_No_Preview_Available() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_labSelectShapeForPreview_T_No_Preview_Available", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Loading_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Loading_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_MenuStrip1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_MenuStrip1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslEdit_DeleteAllPoints_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslEdit_DeleteAllPoints_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslEdit_DeleteSelectedPoint_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslEdit_DeleteSelectedPoint_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslEdit_Insert_Level_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslEdit_Insert_Level_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslEdit_Insert_Point_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslEdit_Insert_Point_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslEdit_Insert_Pulse_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslEdit_Insert_Pulse_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslEdit_Insert_Ramp_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslEdit_Insert_Ramp_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslEdit_Insert_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslEdit_Insert_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslEdit_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslEdit_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslEdit_Undo_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslEdit_Undo_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslFile_DeleteLaserShape_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslFile_DeleteLaserShape_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslFile_Exit_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslFile_Exit_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslFile_New_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslFile_New_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslFile_Open_FromLaser_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslFile_Open_FromLaser_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslFile_Open_FromLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslFile_Open_FromLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslFile_Open_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslFile_Open_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslFile_Save_ToLaser_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslFile_Save_ToLaser_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslFile_Save_ToLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslFile_Save_ToLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslView_ZoomXMinus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslView_ZoomXMinus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslView_ZoomXPlus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslView_ZoomXPlus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslView_ZoomYMinus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslView_ZoomYMinus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_mslView_ZoomYPlus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_mslView_ZoomYPlus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_N_A() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_N_A", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_No() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_No", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Open_Pulse_Shape_Data_File() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Open_Pulse_Shape_Data_File", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Param_Set_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Param_Set_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Parameter_limits_may_also_prevent_this_shape_from_being_saved_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Parameter_limits_may_also_prevent_this_shape_from_being_saved_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_pbLoad_T_Loading_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_pbLoad_T_Loading_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Please_select_Laser_User_Shape_location_to_be_used() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Please_select_Laser_User_Shape_location_to_be_used", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Please_select_User_Shape_to_be_loaded_from_Laser() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Please_select_User_Shape_to_be_loaded_from_Laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Rel_to_PSet_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Rel_to_PSet_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Save_Pulse_Shape_Data_File() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Save_Pulse_Shape_Data_File", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Select_User_Shape() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Select_User_Shape", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Set_Number() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Set_Number", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Shape() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Shape", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Shape_Already_In_Use() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Shape_Already_In_Use", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_Shape_In_Use() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_Shape_In_Use", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tabLibrary_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tabLibrary_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tabMainView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tabMainView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tabUsage_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tabUsage_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_The_performance_of_these_parameter_sets_may_be_affected_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_The_performance_of_these_parameter_sets_may_be_affected_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_This_library_shape_is_currently_being_used_by_other_parameter_sets_() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_This_library_shape_is_currently_being_used_by_other_parameter_sets_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_ToolStrip1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_ToolStrip1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnDeleteLaserShape_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnDeleteLaserShape_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnDeleteLaserShape_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnDeleteLaserShape_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnNew_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnNew_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnOpenFromLaser_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnOpenFromLaser_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnOpenFromLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnOpenFromLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnOpenFromLocal_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnOpenFromLocal_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnSaveToLaser_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnSaveToLaser_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnSaveToLocal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnSaveToLocal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnSaveToLocal_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnSaveToLocal_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnUndo_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnUndo_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnZoomInX_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnZoomInX_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnZoomInY_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnZoomInY_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnZoomOutX_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnZoomOutX_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tslbtnZoomOutY_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tslbtnZoomOutY_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tsllabDuration_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tsllabDuration_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmShapeEditor_tsllabPower_T() As String
            Get
                Return ResourceManager.GetString("rs_frmShapeEditor_tsllabPower_T", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
