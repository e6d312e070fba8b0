Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_frmSoftwareVersions_File_Save_Failed() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_File_Save_Failed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_FPGA() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_FPGA", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_frmSoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_frmSoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_frmSoftwareVersions_T_FiberView___Maintenance___Software_Versions() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_frmSoftwareVersions_T_FiberView___Maintenance___Software_Ver" & _
                        "sions", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_frmSoftwareVersions_T_Maintenance___Software_Versions() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_frmSoftwareVersions_T_Maintenance___Software_Versions", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Generated_by___FiberView_version_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Generated_by___FiberView_version_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Hardware() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Hardware", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Idle() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Idle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Interlock_PLD_1() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Interlock_PLD_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Interlock_PLD_2() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Interlock_PLD_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_K1_Module_1() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_K1_Module_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_K1_Module_2() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_K1_Module_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_K1_Module_3() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_K1_Module_3", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_K1_Module_4() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_K1_Module_4", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_K1_Module_5() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_K1_Module_5", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_K1_Module_6() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_K1_Module_6", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Laser_Controller() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Laser_Controller", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_LaserModules() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_LaserModules", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Limits() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Limits", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Location() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Location", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Main_Application() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Main_Application", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Main_Control() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Main_Control", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator_1() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator_1_PIC() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator_1_PIC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator_2() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator_2_PIC() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator_2_PIC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator_3() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator_3", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator_3_PIC() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator_3_PIC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator_4() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator_4", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator_4_PIC() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator_4_PIC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator_5() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator_5", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator_5_PIC() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator_5_PIC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator_6() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator_6", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Modulator_6_PIC() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Modulator_6_PIC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslAction_PauseTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslAction_PauseTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslAction_RestoreDefaultInputFunctions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslAction_RestoreDefaultInputFunctions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslAction_RestoreDefaultOutputFunctions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslAction_RestoreDefaultOutputFunctions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslAction_StartTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslAction_StartTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslAction_StopTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslAction_StopTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslAction_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslAction_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslFile_Print_Preview_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslFile_Print_Preview_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslFile_Print_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslFile_Print_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslView_AdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslView_AdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslView_CharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslView_CharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslView_CommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslView_CommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslView_CycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslView_CycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslView_InterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslView_InterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslView_MachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslView_MachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslView_PowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslView_PowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslView_SoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslView_SoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslView_SoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslView_SoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_mslView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_mslView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Name() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Name", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Not_Found() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Not_Found", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Packet_Manager() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Packet_Manager", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Save_Configuration_Data() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Save_Configuration_Data", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Software_Versions() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Software_Versions", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_sslabStatus_T_Idle() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_sslabStatus_T_Idle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_sslabStatus_T_Paused() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_sslabStatus_T_Paused", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_sslabStatus_T_Running() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_sslabStatus_T_Running", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_ssMain_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_ssMain_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Support_DLLs() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Support_DLLs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Text() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_The_requested_Fiber_Laser_software_version_report_file_is_already_open_() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_The_requested_Fiber_Laser_software_version_report_file_is_alre" & _
                        "ady_open_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Time___() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Time___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnAdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnAdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnAdvancedDiagnostics_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnAdvancedDiagnostics_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnCharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnCharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnCharacterisationTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnCharacterisationTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnCommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnCommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnCommunicationsMonitor_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnCommunicationsMonitor_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnCycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnCycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnCycleTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnCycleTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnInterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnInterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnInterlockStatus_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnInterlockStatus_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnMachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnMachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnMachineInterface_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnMachineInterface_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnPauseTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnPauseTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnPowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnPowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnPowerTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnPowerTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnPrint_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnPrint_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnSave_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnSave_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnSoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnSoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnSoakTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnSoakTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnSoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnSoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnSoftwareVersions_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnSoftwareVersions_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnStartTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnStartTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_tslbtnStopTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_tslbtnStopTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Type() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Type", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Utilities() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Utilities", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmSoftwareVersions_Version() As String
            Get
                Return ResourceManager.GetString("rs_frmSoftwareVersions_Version", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart___Check_communications_connections_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart___Check_communications_connections_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart___Simulated_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart___Simulated_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart__at_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart__at_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart__baud() As String
            Get
                Return ResourceManager.GetString("rs_frmStart__baud", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart__baud_for_Laser_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart__baud_for_Laser_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart__Failed() As String
            Get
                Return ResourceManager.GetString("rs_frmStart__Failed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart__is_already_in_use_by_another_application_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart__is_already_in_use_by_another_application_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart__on_serial_port_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart__on_serial_port_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_1__Check_cable_connections_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_1__Check_cable_connections_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_2__Check_baud_rate_settings_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_2__Check_baud_rate_settings_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_An_unknown_communications_error_has_occurred_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_An_unknown_communications_error_has_occurred_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_btnCommsSettings_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_btnCommsSettings_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_btnExit_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_btnExit_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_btnRetryComms_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_btnRetryComms_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_btnSimulation_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_btnSimulation_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Calibration_is_strongly_recommended_for_optimum_laser_performance_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Calibration_is_strongly_recommended_for_optimum_laser_performance_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Check_that_FiberView_has_been_correctly_installed_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Check_that_FiberView_has_been_correctly_installed_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Checksum_Fail___() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Checksum_Fail___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Communications_Dll_Missing() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Communications_Dll_Missing", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Connected_to_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Connected_to_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Connected_to_Data_Server_for_Laser_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Connected_to_Data_Server_for_Laser_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Connecting_to_Data_Server_for_Laser_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Connecting_to_Data_Server_for_Laser_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Connecting_to_serial_port_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Connecting_to_serial_port_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Connection_Failed() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Connection_Failed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Connection_to_communications_server_has_been_lost_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Connection_to_communications_server_has_been_lost_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Connection_to_Laser_Data_Server_for_Laser_number_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Connection_to_Laser_Data_Server_for_Laser_number_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Cycle_Not_Recognised() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Cycle_Not_Recognised", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Data_Error() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Data_Error", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Device_Not_Recognised() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Device_Not_Recognised", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Dll_Missing() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Dll_Missing", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Failed_to_communicate_with_Laser_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Failed_to_communicate_with_Laser_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Failed_To_Open_Port() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Failed_To_Open_Port", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_FiberView_has_detected_that_the_connected_laser_has_not_been_calibrated_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_FiberView_has_detected_that_the_connected_laser_has_not_been_calibrated_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_FiberView_TM__is_best_viewed_with_Windows_Classic_display_theme_enabled_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_FiberView_TM__is_best_viewed_with_Windows_Classic_display_theme_enabled_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_FiberView_will_shut_down_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_FiberView_will_shut_down_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Incorrect_Command_Length() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Incorrect_Command_Length", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Index_Out_Of_Range() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Index_Out_Of_Range", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Interface_Not_Recognised() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Interface_Not_Recognised", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Invalid_message_for_this_Laser_type() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Invalid_message_for_this_Laser_type", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_JK_Series_Fiber_Laser() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_JK_Series_Fiber_Laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_labModel_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_labModel_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_labModel_T_Connecting() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_labModel_T_Connecting", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_labModel_T_Connection_Failed() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_labModel_T_Connection_Failed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_labModel_T_Retrying_Communications() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_labModel_T_Retrying_Communications", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_labProductName1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_labProductName1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_labProductName1_T_JK_Series_Fiber_Laser() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_labProductName1_T_JK_Series_Fiber_Laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_labSerialNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_labSerialNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Laser_In_Incorrect_Mode() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Laser_In_Incorrect_Mode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Laser_In_Incorrect_State() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Laser_In_Incorrect_State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Laser_Not_Calibrated() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Laser_Not_Calibrated", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Laser_Not_Connected() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Laser_Not_Connected", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Laser_Not_Recognised() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Laser_Not_Recognised", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Message_failed___() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Message_failed___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Message_timeout___() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Message_timeout___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Model___() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Model___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Modulator_Not_Configured() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Modulator_Not_Configured", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_No_Port_Open() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_No_Port_Open", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_No_Segment_Data_Associated_With_Shape() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_No_Segment_Data_Associated_With_Shape", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_No_serial_port_open_() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_No_serial_port_open_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Non_Optimal_Theme_Setting() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Non_Optimal_Theme_Setting", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Parameter_Not_Recognised() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Parameter_Not_Recognised", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Parameter_Out_Of_Range() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Parameter_Out_Of_Range", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmStart_Port_Already_Open() As String
            Get
                Return ResourceManager.GetString("rs_frmStart_Port_Already_Open", resourceCulture)
            End Get
        End Property

    End Class
End Namespace
