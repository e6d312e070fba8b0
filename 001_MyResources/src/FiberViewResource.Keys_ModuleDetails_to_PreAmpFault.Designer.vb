Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_ModuleDetails() As String
            Get
                Return ResourceManager.GetString("rs_ModuleDetails", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModuleID() As String
            Get
                Return ResourceManager.GetString("rs_ModuleID", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModuleNotConnected() As String
            Get
                Return ResourceManager.GetString("rs_ModuleNotConnected", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModuleNotResponding() As String
            Get
                Return ResourceManager.GetString("rs_ModuleNotResponding", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModuleResponding() As String
            Get
                Return ResourceManager.GetString("rs_ModuleResponding", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModuleState() As String
            Get
                Return ResourceManager.GetString("rs_ModuleState", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ModuleStatus() As String
            Get
                Return ResourceManager.GetString("rs_ModuleStatus", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Monitor() As String
            Get
                Return ResourceManager.GetString("rs_Monitor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Monitoring() As String
            Get
                Return ResourceManager.GetString("rs_Monitoring", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Monitors() As String
            Get
                Return ResourceManager.GetString("rs_Monitors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Month() As String
            Get
                Return ResourceManager.GetString("rs_Month", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Months() As String
            Get
                Return ResourceManager.GetString("rs_Months", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MPC_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_MPC_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MsgPerSecUnits() As String
            Get
                Return ResourceManager.GetString("rs_MsgPerSecUnits", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MsgSec() As String
            Get
                Return ResourceManager.GetString("rs_MsgSec", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmCommunications() As String
            Get
                Return ResourceManager.GetString("rs_msmCommunications", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmCommunications_LaserConnection() As String
            Get
                Return ResourceManager.GetString("rs_msmCommunications_LaserConnection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmCommunications_RemoteInterfaces() As String
            Get
                Return ResourceManager.GetString("rs_msmCommunications_RemoteInterfaces", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmConfiguration() As String
            Get
                Return ResourceManager.GetString("rs_msmConfiguration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmConfiguration_AccessLevel() As String
            Get
                Return ResourceManager.GetString("rs_msmConfiguration_AccessLevel", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmConfiguration_AccessLevel_Locked() As String
            Get
                Return ResourceManager.GetString("rs_msmConfiguration_AccessLevel_Locked", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmConfiguration_AccessLevel_Maintenance() As String
            Get
                Return ResourceManager.GetString("rs_msmConfiguration_AccessLevel_Maintenance", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmConfiguration_AccessLevel_Operator() As String
            Get
                Return ResourceManager.GetString("rs_msmConfiguration_AccessLevel_Operator", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmConfiguration_AccessLevel_Programmer() As String
            Get
                Return ResourceManager.GetString("rs_msmConfiguration_AccessLevel_Programmer", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmConfiguration_Laser() As String
            Get
                Return ResourceManager.GetString("rs_msmConfiguration_Laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmConfiguration_PulseStabilityControl() As String
            Get
                Return ResourceManager.GetString("rs_msmConfiguration_PulseStabilityControl", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmConfiguration_PulseStabilityControl_Settings() As String
            Get
                Return ResourceManager.GetString("rs_msmConfiguration_PulseStabilityControl_Settings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmFile() As String
            Get
                Return ResourceManager.GetString("rs_msmFile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmFile_Exit() As String
            Get
                Return ResourceManager.GetString("rs_msmFile_Exit", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmMode() As String
            Get
                Return ResourceManager.GetString("rs_msmMode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmMode_ControlMode() As String
            Get
                Return ResourceManager.GetString("rs_msmMode_ControlMode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmMode_ControlMode_Local() As String
            Get
                Return ResourceManager.GetString("rs_msmMode_ControlMode_Local", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmMode_ControlMode_Remote() As String
            Get
                Return ResourceManager.GetString("rs_msmMode_ControlMode_Remote", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmMode_ParameterMode() As String
            Get
                Return ResourceManager.GetString("rs_msmMode_ParameterMode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmMode_ParameterMode_ProcessCycles() As String
            Get
                Return ResourceManager.GetString("rs_msmMode_ParameterMode_ProcessCycles", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView() As String
            Get
                Return ResourceManager.GetString("rs_msmView", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_AdvancedParameterProgramming() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_AdvancedParameterProgramming", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_LaserNetwork() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_LaserNetwork", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_Logs() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_Logs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_Maintenance() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_Maintenance", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_Maintenance_AdvancedDiagnostics() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_Maintenance_AdvancedDiagnostics", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_Maintenance_Char() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_Maintenance_Char", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_Maintenance_Comms() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_Maintenance_Comms", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_Maintenance_Cycle() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_Maintenance_Cycle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_Maintenance_Intlk() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_Maintenance_Intlk", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_Maintenance_MCIF() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_Maintenance_MCIF", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_Maintenance_PowerTest() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_Maintenance_PowerTest", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_Maintenance_Soak() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_Maintenance_Soak", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_Maintenance_Software() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_Maintenance_Software", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_ParameterStatus() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_ParameterStatus", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_ProcessCycleEditor() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_ProcessCycleEditor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_ScanHead() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_ScanHead", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_SystemOverview() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_SystemOverview", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_Display_SystemStatus() As String
            Get
                Return ResourceManager.GetString("rs_msmView_Display_SystemStatus", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_msmView_DisplayValue() As String
            Get
                Return ResourceManager.GetString("rs_msmView_DisplayValue", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Multiple_lasers_found_select_laser() As String
            Get
                Return ResourceManager.GetString("rs_Multiple_lasers_found_select_laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NegativeDriverSupplyOff() As String
            Get
                Return ResourceManager.GetString("rs_NegativeDriverSupplyOff", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NetworkInterfaceCard() As String
            Get
                Return ResourceManager.GetString("rs_NetworkInterfaceCard", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Never() As String
            Get
                Return ResourceManager.GetString("rs_Never", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NIC() As String
            Get
                Return ResourceManager.GetString("rs_NIC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_No_Internet_Connection() As String
            Get
                Return ResourceManager.GetString("rs_No_Internet_Connection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_No_Laser_Selected() As String
            Get
                Return ResourceManager.GetString("rs_No_Laser_Selected", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_No_Lasers_Found() As String
            Get
                Return ResourceManager.GetString("rs_No_Lasers_Found", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoAdditionalStatus() As String
            Get
                Return ResourceManager.GetString("rs_NoAdditionalStatus", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoAlarmIsPresent() As String
            Get
                Return ResourceManager.GetString("rs_NoAlarmIsPresent", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoAlarmStatePresent() As String
            Get
                Return ResourceManager.GetString("rs_NoAlarmStatePresent", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoCatalogueDirectoriesHaveBeenFoundInThisDirectory() As String
            Get
                Return ResourceManager.GetString("rs_NoCatalogueDirectoriesHaveBeenFoundInThisDirectory", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoCommandErrors() As String
            Get
                Return ResourceManager.GetString("rs_NoCommandErrors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoComms() As String
            Get
                Return ResourceManager.GetString("rs_NoComms", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoCOMPortErrors() As String
            Get
                Return ResourceManager.GetString("rs_NoCOMPortErrors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoConnection() As String
            Get
                Return ResourceManager.GetString("rs_NoConnection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoConnectionErrors() As String
            Get
                Return ResourceManager.GetString("rs_NoConnectionErrors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoDataToSave() As String
            Get
                Return ResourceManager.GetString("rs_NoDataToSave", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_node_id() As String
            Get
                Return ResourceManager.GetString("rs_node_id", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoDecimalPlaces() As String
            Get
                Return ResourceManager.GetString("rs_NoDecimalPlaces", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoErrorsLogged() As String
            Get
                Return ResourceManager.GetString("rs_NoErrorsLogged", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoFilesFound() As String
            Get
                Return ResourceManager.GetString("rs_NoFilesFound", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoFilesHaveBeenSelectedForDownload() As String
            Get
                Return ResourceManager.GetString("rs_NoFilesHaveBeenSelectedForDownload", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoFilesHaveBeenSelectedForVerification() As String
            Get
                Return ResourceManager.GetString("rs_NoFilesHaveBeenSelectedForVerification", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoLaserPreviouslySaved() As String
            Get
                Return ResourceManager.GetString("rs_NoLaserPreviouslySaved", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_None() As String
            Get
                Return ResourceManager.GetString("rs_None", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoneFound() As String
            Get
                Return ResourceManager.GetString("rs_NoneFound", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoSerialPortOpen() As String
            Get
                Return ResourceManager.GetString("rs_NoSerialPortOpen", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoSignalDetectedAtEitherPDOF() As String
            Get
                Return ResourceManager.GetString("rs_NoSignalDetectedAtEitherPDOF", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoSignalDetectedAtPDOF1() As String
            Get
                Return ResourceManager.GetString("rs_NoSignalDetectedAtPDOF1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoSignalDetectedAtPDOF2() As String
            Get
                Return ResourceManager.GetString("rs_NoSignalDetectedAtPDOF2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NotActive() As String
            Get
                Return ResourceManager.GetString("rs_NotActive", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NotArmed() As String
            Get
                Return ResourceManager.GetString("rs_NotArmed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NotCommunicatingWithModule() As String
            Get
                Return ResourceManager.GetString("rs_NotCommunicatingWithModule", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NotConnected() As String
            Get
                Return ResourceManager.GetString("rs_NotConnected", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NotEmitting() As String
            Get
                Return ResourceManager.GetString("rs_NotEmitting", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NotEnabled() As String
            Get
                Return ResourceManager.GetString("rs_NotEnabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NotEnabledNoAlarms() As String
            Get
                Return ResourceManager.GetString("rs_NotEnabledNoAlarms", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NotInUse() As String
            Get
                Return ResourceManager.GetString("rs_NotInUse", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NotReady() As String
            Get
                Return ResourceManager.GetString("rs_NotReady", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NotReadyToEmit() As String
            Get
                Return ResourceManager.GetString("rs_NotReadyToEmit", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Now() As String
            Get
                Return ResourceManager.GetString("rs_Now", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_NoWarningStatePresent() As String
            Get
                Return ResourceManager.GetString("rs_NoWarningStatePresent", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OEMMemoryICPage1() As String
            Get
                Return ResourceManager.GetString("rs_OEMMemoryICPage1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OEMMemoryICPage2() As String
            Get
                Return ResourceManager.GetString("rs_OEMMemoryICPage2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Of() As String
            Get
                Return ResourceManager.GetString("rs_Of", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OFF() As String
            Get
                Return ResourceManager.GetString("rs_OFF", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OK() As String
            Get
                Return ResourceManager.GetString("rs_OK", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OK_Confirm() As String
            Get
                Return ResourceManager.GetString("rs_OK_Confirm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ON() As String
            Get
                Return ResourceManager.GetString("rs_ON", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OnStatusToolTip() As String
            Get
                Return ResourceManager.GetString("rs_OnStatusToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OnTheWeb() As String
            Get
                Return ResourceManager.GetString("rs_OnTheWeb", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OnTime() As String
            Get
                Return ResourceManager.GetString("rs_OnTime", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Open() As String
            Get
                Return ResourceManager.GetString("rs_Open", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_open_solenoid() As String
            Get
                Return ResourceManager.GetString("rs_open_solenoid", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OpeningBinaryFile() As String
            Get
                Return ResourceManager.GetString("rs_OpeningBinaryFile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OperatingHours() As String
            Get
                Return ResourceManager.GetString("rs_OperatingHours", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OPFADACValue() As String
            Get
                Return ResourceManager.GetString("rs_OPFADACValue", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OPFARawOffset() As String
            Get
                Return ResourceManager.GetString("rs_OPFARawOffset", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OPFAThreshold() As String
            Get
                Return ResourceManager.GetString("rs_OPFAThreshold", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Optics1Temp() As String
            Get
                Return ResourceManager.GetString("rs_Optics1Temp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Optics1Temperature() As String
            Get
                Return ResourceManager.GetString("rs_Optics1Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Optics2Temp() As String
            Get
                Return ResourceManager.GetString("rs_Optics2Temp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Optics2Temperature() As String
            Get
                Return ResourceManager.GetString("rs_Optics2Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_or() As String
            Get
                Return ResourceManager.GetString("rs_or", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_or_stop_the_test_to_proceed_without_applying_changes() As String
            Get
                Return ResourceManager.GetString("rs_or_stop_the_test_to_proceed_without_applying_changes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OSMMemoryIC() As String
            Get
                Return ResourceManager.GetString("rs_OSMMemoryIC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OtherChannelSafe() As String
            Get
                Return ResourceManager.GetString("rs_OtherChannelSafe", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OtherErrorClearingAlarm() As String
            Get
                Return ResourceManager.GetString("rs_OtherErrorClearingAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OtherPowerSupplyfault() As String
            Get
                Return ResourceManager.GetString("rs_OtherPowerSupplyfault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Out() As String
            Get
                Return ResourceManager.GetString("rs_Out", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OutOfRange() As String
            Get
                Return ResourceManager.GetString("rs_OutOfRange", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OutOfRangeError() As String
            Get
                Return ResourceManager.GetString("rs_OutOfRangeError", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OutputLevels() As String
            Get
                Return ResourceManager.GetString("rs_OutputLevels", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OutputOffsetPseOn() As String
            Get
                Return ResourceManager.GetString("rs_OutputOffsetPseOn", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OutputPowerMonitor() As String
            Get
                Return ResourceManager.GetString("rs_OutputPowerMonitor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_OverridePLCoutput() As String
            Get
                Return ResourceManager.GetString("rs_OverridePLCoutput", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Parallel() As String
            Get
                Return ResourceManager.GetString("rs_Parallel", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Parameters_Set() As String
            Get
                Return ResourceManager.GetString("rs_Parameters_Set", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PartNumber() As String
            Get
                Return ResourceManager.GetString("rs_PartNumber", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PC() As String
            Get
                Return ResourceManager.GetString("rs_PC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF1() As String
            Get
                Return ResourceManager.GetString("rs_PDOF1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF1AveragingPeriodInSeconds() As String
            Get
                Return ResourceManager.GetString("rs_PDOF1AveragingPeriodInSeconds", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF1DACValue() As String
            Get
                Return ResourceManager.GetString("rs_PDOF1DACValue", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF1DigiPotNonVolatile() As String
            Get
                Return ResourceManager.GetString("rs_PDOF1DigiPotNonVolatile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF1DigiPotVolatile() As String
            Get
                Return ResourceManager.GetString("rs_PDOF1DigiPotVolatile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF1IOExpander() As String
            Get
                Return ResourceManager.GetString("rs_PDOF1IOExpander", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF1LightLevelAboveThreshold() As String
            Get
                Return ResourceManager.GetString("rs_PDOF1LightLevelAboveThreshold", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF1RawOffset() As String
            Get
                Return ResourceManager.GetString("rs_PDOF1RawOffset", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF2() As String
            Get
                Return ResourceManager.GetString("rs_PDOF2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF2DACValue() As String
            Get
                Return ResourceManager.GetString("rs_PDOF2DACValue", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF2DigiPotNonVolatile() As String
            Get
                Return ResourceManager.GetString("rs_PDOF2DigiPotNonVolatile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF2DigiPotVolatile() As String
            Get
                Return ResourceManager.GetString("rs_PDOF2DigiPotVolatile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF2IOExpander() As String
            Get
                Return ResourceManager.GetString("rs_PDOF2IOExpander", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF2LightLevelAboveThreshold() As String
            Get
                Return ResourceManager.GetString("rs_PDOF2LightLevelAboveThreshold", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOF2RawOffset() As String
            Get
                Return ResourceManager.GetString("rs_PDOF2RawOffset", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOFMonitor1() As String
            Get
                Return ResourceManager.GetString("rs_PDOFMonitor1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOFMonitor2() As String
            Get
                Return ResourceManager.GetString("rs_PDOFMonitor2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PDOFsDifferent() As String
            Get
                Return ResourceManager.GetString("rs_PDOFsDifferent", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PercentageSymbol() As String
            Get
                Return ResourceManager.GetString("rs_PercentageSymbol", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PicLedEnabled() As String
            Get
                Return ResourceManager.GetString("rs_PicLedEnabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PicLedLocal() As String
            Get
                Return ResourceManager.GetString("rs_PicLedLocal", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PicLedPsuOnRequest() As String
            Get
                Return ResourceManager.GetString("rs_PicLedPsuOnRequest", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PicLedRunning() As String
            Get
                Return ResourceManager.GetString("rs_PicLedRunning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PicLocalRemoteRequest() As String
            Get
                Return ResourceManager.GetString("rs_PicLocalRemoteRequest", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PicPsuRequest() As String
            Get
                Return ResourceManager.GetString("rs_PicPsuRequest", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PicSupplyEnable() As String
            Get
                Return ResourceManager.GetString("rs_PicSupplyEnable", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PierceDetect() As String
            Get
                Return ResourceManager.GetString("rs_PierceDetect", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PierceDetectThreshold() As String
            Get
                Return ResourceManager.GetString("rs_PierceDetectThreshold", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PilotIrqCAPS() As String
            Get
                Return ResourceManager.GetString("rs_PilotIrqCAPS", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PilotLaserDigiPot1() As String
            Get
                Return ResourceManager.GetString("rs_PilotLaserDigiPot1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PilotLaserDigiPot2() As String
            Get
                Return ResourceManager.GetString("rs_PilotLaserDigiPot2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PilotLaserEnableH() As String
            Get
                Return ResourceManager.GetString("rs_PilotLaserEnableH", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PilotLaserEnableL() As String
            Get
                Return ResourceManager.GetString("rs_PilotLaserEnableL", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PilotLaserRequested() As String
            Get
                Return ResourceManager.GetString("rs_PilotLaserRequested", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Pin() As String
            Get
                Return ResourceManager.GetString("rs_Pin", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PLCOutputdriverFault() As String
            Get
                Return ResourceManager.GetString("rs_PLCOutputdriverFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PLCOutputOverride() As String
            Get
                Return ResourceManager.GetString("rs_PLCOutputOverride", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PLCOutputReset() As String
            Get
                Return ResourceManager.GetString("rs_PLCOutputReset", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PLCPortIn() As String
            Get
                Return ResourceManager.GetString("rs_PLCPortIn", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PLCPortOut() As String
            Get
                Return ResourceManager.GetString("rs_PLCPortOut", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_please_wait() As String
            Get
                Return ResourceManager.GetString("rs_please_wait", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PleaseWait() As String
            Get
                Return ResourceManager.GetString("rs_PleaseWait", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PleaseWaitWhileTheSystemReboots() As String
            Get
                Return ResourceManager.GetString("rs_PleaseWaitWhileTheSystemReboots", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Polling() As String
            Get
                Return ResourceManager.GetString("rs_Polling", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Port_Number() As String
            Get
                Return ResourceManager.GetString("rs_Port_Number", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Power_Monitor_A() As String
            Get
                Return ResourceManager.GetString("rs_Power_Monitor_A", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Power_Monitor_B() As String
            Get
                Return ResourceManager.GetString("rs_Power_Monitor_B", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Power_Monitor_C() As String
            Get
                Return ResourceManager.GetString("rs_Power_Monitor_C", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Power_Supply_Configuration() As String
            Get
                Return ResourceManager.GetString("rs_Power_Supply_Configuration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Power_Switch_A1() As String
            Get
                Return ResourceManager.GetString("rs_Power_Switch_A1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Power_Switch_A2() As String
            Get
                Return ResourceManager.GetString("rs_Power_Switch_A2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Power_Switch_B1() As String
            Get
                Return ResourceManager.GetString("rs_Power_Switch_B1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Power_Switch_B2() As String
            Get
                Return ResourceManager.GetString("rs_Power_Switch_B2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Power_Switch_State_1() As String
            Get
                Return ResourceManager.GetString("rs_Power_Switch_State_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Power_Switch_State_2() As String
            Get
                Return ResourceManager.GetString("rs_Power_Switch_State_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Power_Test_Complete() As String
            Get
                Return ResourceManager.GetString("rs_Power_Test_Complete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PowerAmpOverCurrentFault() As String
            Get
                Return ResourceManager.GetString("rs_PowerAmpOverCurrentFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PowerAmpPowerSupplyFault() As String
            Get
                Return ResourceManager.GetString("rs_PowerAmpPowerSupplyFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PowerCalibration() As String
            Get
                Return ResourceManager.GetString("rs_PowerCalibration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PowerCalibrationOffset() As String
            Get
                Return ResourceManager.GetString("rs_PowerCalibrationOffset", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PowerComp() As String
            Get
                Return ResourceManager.GetString("rs_PowerComp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PowerCycleTheLaser() As String
            Get
                Return ResourceManager.GetString("rs_PowerCycleTheLaser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PowerInWattsSymbol() As String
            Get
                Return ResourceManager.GetString("rs_PowerInWattsSymbol", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PowerRelayState() As String
            Get
                Return ResourceManager.GetString("rs_PowerRelayState", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PowerResolution() As String
            Get
                Return ResourceManager.GetString("rs_PowerResolution", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PowerSupply() As String
            Get
                Return ResourceManager.GetString("rs_PowerSupply", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PowerSupplyVoltage() As String
            Get
                Return ResourceManager.GetString("rs_PowerSupplyVoltage", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PreAmpActiveCurrentFault() As String
            Get
                Return ResourceManager.GetString("rs_PreAmpActiveCurrentFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PreAmpCurrent() As String
            Get
                Return ResourceManager.GetString("rs_PreAmpCurrent", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_PreAmpFault() As String
            Get
                Return ResourceManager.GetString("rs_PreAmpFault", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
