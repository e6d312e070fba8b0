' Declares the private storage that the rest of the LaserData class reads and writes, plus a
' constructor that puts it into a usable starting state. Most values are either clsLaserParameter
' objects, created as the fields are declared, or fixed-size arrays whose upper bounds appear in
' the declarations. In Visual Basic a bound of n gives n + 1 elements, so a bound of 6 gives slots
' 0 through 6. The constructor walks those same bounds. It creates objects in arrays of reference
' types so that their slots are not Nothing, seeds a few strings and sets the active parameter set
' number to 1. Field initializers run before the constructor body, so the New clsLaserParameter
' fields already exist when it starts.
Option Strict On
Option Explicit On

Imports FLCONST2.clsFLCONST

Partial Public Class LaserData

    ''' <summary>
    ''' Thirteen bytes, indexes 0 to 12; the constructor writes zero into each.
    ''' </summary>
    Private m_bytTrialPeriodParameters(12) As Byte
    ''' <summary>
    ''' Five bytes, indexes 0 to 4, zeroed by the constructor.
    ''' </summary>
    Private m_bytMemorySpareBlock(4) As Byte
    ''' <summary>
    ''' Fields declared As New hold a clsLaserParameter from construction, so their members can be
    ''' reached without a Nothing check; the class-typed arrays further down differ and rely on the
    ''' constructor to fill them.
    ''' </summary>
    Private m_readTrialPeriodState As New clsLaserParameter
    Private m_intActivateShutters As New clsLaserParameter
    Private m_intShuttersToRemote As New clsLaserParameter
    Private m_intEnableShutters As New clsLaserParameter
    Private m_shutterDiagnostics As New clsShutterParameters
    Private m_shutterCount As New clsLaserParameter
    Private m_intSolenoidSetPoint As New clsLaserParameter
    Private m_booSolenoidState As New clsLaserParameter
    Private m_ModulatorSelected As New clsLaserParameter
    ''' <summary>
    ''' Modulator arrays use an upper bound of 6, so each holds seven entries, indexes 0 to 6;
    ''' numeric and Boolean ones start at zero or False, as new .NET value-type arrays do.
    ''' </summary>
    Private m_ModulatorDiodeRunTime(6) As Double
    Private m_ModulatorFaultCode(6) As Byte
    Private m_ModulatorPowerMonitorA(6) As Double
    Private m_ModulatorPowerMonitorB(6) As Double
    Private m_ModulatorPowerMonitorC(6) As Double
    Private m_ModulatorCombinedCurrent(6) As Integer
    Private m_ModulatorMPCTemperature(6) As Integer
    Private m_ModulatorHumidity(6) As Integer
    Private m_ModulatorDiodeTrayTemperature(6) As Integer
    Private m_ModulatorLaserTrayTemperature(6) As Integer
    Private m_ModulatorCMSTemperature(6) As Integer
    Private m_ModulatorSpareTemperature(6) As Integer
    Private m_ModulatorCurrentDemand(6) As Integer
    Private m_ModulatorSupplyMonitor1(6) As Integer
    Private m_ModulatorSupplyMonitor2(6) As Integer
    Private m_ModulatorMPCRefVoltage(6) As Integer
    Private m_ModulatorFCMSVoltage(6) As Integer
    Private m_ModulatorAddressSwitch(6) As Byte
    Private m_ModulatorMPCLinks(6) As Byte
    Private m_ModulatorAlarms1(6) As Byte
    Private m_ModulatorAlarms2(6) As Byte
    Private m_ModulatorAlarms3(6) As Byte
    Private m_ModulatorWarnings1(6) As Byte
    Private m_ModulatorWarnings2(6) As Byte
    Private m_ModulatorDewPoint(6) As Single
    Private m_intActiveParameterSetNumber As New clsLaserParameter
    ''' <summary>
    ''' Fifty-one slots, 0 to 50; the constructor creates every clsParameterSet and blanks its save
    ''' name, so any index in that range can be used at once.
    ''' </summary>
    Private m_clsParameterSetData(50) As clsParameterSet
    Private m_clsParameterLimits As New clsParameterSet
    ''' <summary>
    ''' Same 0 to 50 range as m_clsParameterSetData; the constructor creates each clsProcessCycle
    ''' and blanks its cycle name.
    ''' </summary>
    Private m_clsProcessCycleData(50) As clsProcessCycle
    Private m_intActiveProcessCycleNumber As New clsLaserParameter
    Private m_booProcessCycleActiveState As New clsLaserParameter
    Private m_booProcessCycleWaitState As New clsLaserParameter
    ''' <summary>
    ''' Fifty-one entries, matching the 0 to 50 index range of m_clsProcessCycleData.
    ''' </summary>
    Private m_intUsedProcessCycles(50) As Short
    ''' <summary>
    ''' Sixty slots, 0 to 59, each given a new clsLibraryShape by the constructor.
    ''' </summary>
    Private m_clsLibraryShape(59) As clsLibraryShape
    Private m_clsPulseSegmentLimits As New clsPulseSegment
    ''' <summary>
    ''' Fifty-one entries, the same 0 to 50 range as the parameter set array.
    ''' </summary>
    Private m_intLibraryShapeAssociation(50) As Short
    ''' <summary>
    ''' Sixty entries, the same 0 to 59 range as m_clsLibraryShape.
    ''' </summary>
    Private m_UsedLibraryShapes(59) As Short
    Private m_booSerialWatchdogEnabledState As New clsLaserParameter
    Private m_bySerialWatchdogTimeoutPeriod As New clsLaserParameter
    Private m_booTCPIPWatchdogEnabledState As New clsLaserParameter
    Private m_byTCPIPWatchdogTimeoutPeriod As New clsLaserParameter
    Private m_intTCPIPAddressMode As New clsLaserParameter
    Private m_strTCPIPFixedModeAddress As New clsLaserParameter
    Private m_strTCPIPSubnetMask As New clsLaserParameter
    Private m_strTCPIPDefaultGateway As New clsLaserParameter
    Private m_intTCPIPHostPortAddress1 As New clsLaserParameter
    Private m_LastPrimaryIPAddress(4) As Byte
    Private m_PrimaryComsState As New clsLaserParameter
    Private m_PrimaryLockState As New clsLaserParameter
    Private m_byPointingDiodeBrightness As New clsLaserParameter
    ''' <summary>
    ''' Thirty-one values, indexes 0 to 30, starting at zero.
    ''' </summary>
    Private m_douDiodeOnTimes(30) As Double
    ''' <summary>
    ''' 1025 entries, indexes 0 to 1024, the same range as m_varReadMemoryBlockReport.
    ''' </summary>
    Private m_intMemoryReadBlockData(1024) As Short
    ''' <summary>
    ''' Each of these five arrays has a bound of 0 and so holds a single element; storing more needs
    ''' a new array, for example through ReDim.
    ''' </summary>
    Private m_intMemoryP1ReadBlockData(0) As Short
    Private m_intMemoryP2ReadBlockData(0) As Short
    Private m_intMemoryP3ReadBlockData(0) As Short
    Private m_intMemoryP4ReadBlockData(0) As Short
    Private m_intMemoryP5ReadBlockData(0) As Short
    Private m_booLaserOn As New clsLaserParameter
    Private m_booLaserOff As New clsLaserParameter
    Private m_booLaserInStandby As New clsLaserParameter
    Private m_PointingDiodeOn As New clsLaserParameter
    Private m_booRemoteControlOn As New clsLaserParameter
    Private m_intProcessingMode As New clsLaserParameter
    Private m_intBurstModeSetting As New clsLaserParameter
    Private m_intBurstModeRequiredDuration As New clsLaserParameter
    Private m_sfDiodeTemperatureHiAlarmLimit(6) As Single
    Private m_sfDiodeTemperatureHiWarningLimit(6) As Single
    Private m_sfDiodeCurrent(6) As Single
    Private m_sfDiodeTemperature(6) As Single
    Private m_booModulatorEnabledState(6) As Boolean
    Private m_booModulatorMeanPowerTrip(6) As Boolean
    Private m_booModulatorEarthTrip(6) As Boolean
    Private m_booModulatorOverTemperature(6) As Boolean
    Private m_intModulatorAddress(6) As Short
    ''' <summary>
    ''' Eight entries each, 0 to 7. Unlike the As New fields, an array of clsLaserParameter starts
    ''' with every slot Nothing, so the constructor must fill it before any element's members are
    ''' used.
    ''' </summary>
    Private m_intMachineInterfaceInputFunctions(7) As clsLaserParameter
    Private m_intMachineInterfaceOutputFunctions(7) As clsLaserParameter
    Private m_PointingDiodeTimeoutState As New clsLaserParameter
    Private m_PsuEnableState As New clsLaserParameter
    ''' <summary>
    ''' Two strings, 0 and 1. The constructor does not assign them, so they stay Nothing until set.
    ''' </summary>
    Private m_FLCC_Hardware_Rev(1) As String
    ''' <summary>
    ''' Each FLCC DeviceData array has bound 1, two slots, all created in the constructor.
    ''' </summary>
    Private m_FLCC_DSP_Software(1) As DeviceData
    Private m_FLCC_FPGA_Software(1) As DeviceData
    Private m_FLCC_InterlockPLD1_Software(1) As DeviceData
    Private m_FLCC_InterlockPLD2_Software(1) As DeviceData
    Private m_FLCC_DecodePLD_Software(1) As DeviceData
    Private m_FLCC_FlashMemory(1) As DeviceData
    ''' <summary>
    ''' Seven strings, 0 to 6, left Nothing by the constructor.
    ''' </summary>
    Private m_FLCM_Hardware_Rev(6) As String
    ''' <summary>
    ''' Seven DeviceData slots, 0 to 6, each created in the constructor.
    ''' </summary>
    Private m_FLCM_PIC_Software(6) As DeviceData
    ''' <summary>
    ''' Thirty-two strings each, 0 to 31; the constructor seeds both arrays with "0" rather than
    ''' leaving Nothing.
    ''' </summary>
    Private m_MELRADEX_SwVersion(31) As String
    Private m_MELRADEX_SerialNum(31) As String
    Private m_MELRADEX_OpticalFault(6) As Boolean
    Private m_MELRADEX_HardwareFault(6) As Boolean
    Private m_MELRADEX_OEMFault(6) As Boolean
    Private m_MELRADEX_ShutdownRelayAState(6) As Boolean
    Private m_MELRADEX_ShutdownRelayBState(6) As Boolean
    Private m_MELRADEX_DriverFaultState(6) As Boolean
    Private m_MELRADEX_BackReflectionFault(6) As Boolean
    Private m_MELRADEX_OutputFault(6) As Boolean
    Private m_MELRADEX_GroundFault(6) As Boolean
    Private m_MELRADEX_ScatteredLightFault2(6) As Boolean
    Private m_MELRADEX_ScatteredLightFault1(6) As Boolean
    Private m_MELRADEX_BDOFault1(6) As Boolean
    Private m_MELRADEX_BDOFault2(6) As Boolean
    Private m_MELRADEX_ColdPlateTempFault(6) As Boolean
    Private m_MELRADEX_PumpFault(6) As Boolean
    Private m_MELRADEX_UnbalancedDriverFault(6) As Boolean
    Private m_MELRADEX_LT_OVER_T(6) As Boolean
    Private m_MELRADEX_LT_OSD_FB(6) As Boolean
    Private m_MELRADEX_LT_OSD_WL(6) As Boolean
    Private m_MELRADEX_OverPowerFault(6) As Boolean
    Private m_MELRADEX_DriverCondenseFault(6) As Boolean
    Private m_MELRADEX_OEMCondenseFault(6) As Boolean
    Private m_MELRADEX_HeatSinkTemp1(6) As Integer
    Private m_MELRADEX_HeatSinkTemp2(6) As Integer
    Private m_MELRADEX_BDOVoltage(6) As Integer
    Private m_MELRADEX_Current0(6) As Integer
    Private m_MELRADEX_Current1(6) As Integer
    Private m_MELRADEX_Current2(6) As Integer
    Private m_MELRADEX_Current3(6) As Integer
    Private m_MELRADEX_Voltage0(6) As Integer
    Private m_MELRADEX_Voltage1(6) As Integer
    Private m_MELRADEX_Voltage2(6) As Integer
    Private m_MELRADEX_Voltage3(6) As Integer
    Private m_MELRADEX_OutputPowerMonitor(6) As Integer
    Private m_MELRADEX_SeedPowerMonitor(6) As Integer
    Private m_MELRADEX_RALPower(6) As Integer
    Private m_MELRADEX_DriverPCBTemp(6) As Integer
    ''' <summary>
    ''' RedPower arrays use a bound of 31, so each holds 32 entries, indexes 0 to 31, all starting
    ''' at zero.
    ''' </summary>
    Private m_RedPower_BiasSetting(31) As Double
    Private m_RedPower_Therm1HighAlarmLimit(31) As Double
    Private m_RedPower_Therm2HighAlarmLimit(31) As Double
    Private m_RedPower_Therm3HighAlarmLimit(31) As Double
    Private m_RedPower_Therm4HighAlarmLimit(31) As Double
    Private m_RedPower_Therm5HighAlarmLimit(31) As Double
    Private m_RedPower_Therm5LowAlarmLimit(31) As Double
    Private m_RedPower_Therm6HighAlarmLimit(31) As Double
    Private m_RedPower_Therm6LowAlarmLimit(31) As Double
    Private m_RedPower_Therm1HighWarningLimit(31) As Double
    Private m_RedPower_Therm2HighWarningLimit(31) As Double
    Private m_RedPower_Therm3HighWarningLimit(31) As Double
    Private m_RedPower_Therm4HighWarningLimit(31) As Double
    Private m_RedPower_Therm5HighWarningLimit(31) As Double
    Private m_RedPower_Therm5LowWarningLimit(31) As Double
    Private m_RedPower_Therm6HighWarningLimit(31) As Double
    Private m_RedPower_Therm6LowWarningLimit(31) As Double
    Private m_RedPower_DewPointAlarmLimit(31) As Double
    Private m_RedPower_DewPointWarningLimit(31) As Double
    Private m_RedPower_DewPointEnabledStatus(31) As Double
    ''' <summary>
    ''' Two bytes, indexes 0 and 1.
    ''' </summary>
    Private m_LowPowerModeModuleIds(1) As Byte
    Private m_RedPower_Enabled(31) As Single
    Private m_RedPower_StatusByte0(31) As Integer
    Private m_RedPower_StatusByte1(31) As Integer
    Private m_RedPower_DigitalIo0(31) As Integer
    Private m_RedPower_DigitalIo1(31) As Integer
    Private m_RedPower_DigitalIo2(31) As Integer
    Private m_RedPower_DigitalIo3(31) As Integer
    Private m_RedPower_DigitalIo4(31) As Integer
    Private m_RedPower_BDOVoltage(31) As Integer
    Private m_RedPower_ExtSetpoint(31) As Integer
    Private m_RedPower_PDOF1(31) As Integer
    Private m_RedPower_PDOF2(31) As Integer
    Private m_RedPower_Humidity(31) As Integer
    Private m_RedPower_DewPoint(31) As Single
    Private m_RedPower_FanSpeed(31) As Integer
    Private m_RedPower_FanPWM(31) As Integer
    Private m_RedPower_Therm1(31) As Single
    Private m_RedPower_Therm2(31) As Single
    Private m_RedPower_Therm3(31) As Single
    Private m_RedPower_Therm4(31) As Single
    Private m_RedPower_Therm5(31) As Single
    Private m_RedPower_Therm6(31) As Single
    Private m_RedPower_OnTime(31) As Double
    Private m_RedPower_EmitTime(31) As Double
    ''' <summary>
    ''' These flags are set to False explicitly, which is also the Boolean default.
    ''' </summary>
    Private m_booNeutralLossInterlockState As Boolean = False
    Private m_booFCMSInterlock As Boolean = False
    Private m_booSafetyRelayError As Boolean = False
    Private m_booSafetyRelayState As Boolean = False
    Private m_booPowerRelayState As Boolean = False
    Private m_booExternalInterlockResetState As Boolean = False
    ''' <summary>
    ''' Report arrays are typed Object so each slot can hold a value of any type. A bound of 11
    ''' gives 12 slots, and the constructor places a separate new Object in each.
    ''' </summary>
    Private m_varShutterConfigurationReport(11) As Object
    Private m_varConfigurationReport(28) As Object
    Private m_varStatusReport(46) As Object
    Private m_varParameterSetReport(30) As Object
    ''' <summary>
    ''' 4005 slots, 0 to 4004, all filled with placeholder objects in the constructor.
    ''' </summary>
    Private m_varProcessCycleReport(4004) As Object
    Private m_varFLCCControlCardReport(7) As Object
    Private m_varFLCMControlCardReport(2) As Object
    Private m_varLaserModuleCardReport(2) As Object
    Private m_varParameterLimitsReport(220) As Object
    Private m_varLibraryShapeReport(2004) As Object
    Private m_varModulatorStatusReport(9) As Object
    Private m_varMachineInterfaceInputFunctionReport(7) As Object
    Private m_varMachineInterfaceOutputFunctionReport(7) As Object
    Private m_varMachineInterfaceIOReport(2) As Object
    Private m_varInterlockStatusReport(60) As Object
    Private m_varProtectionReport(19) As Object
    Private m_varRunTimersReport(33) As Object
    ''' <summary>
    ''' The constructor fills neither this array nor m_varAdvancedLaserModeReport, so their four and
    ''' six slots stay Nothing until assigned.
    ''' </summary>
    Private m_varProcessMonitoringConfigReport(3) As Object
    Private m_varAdvancedLaserModeReport(5) As Object
    Private m_varCommunicationsConfigurationReport(9) As Object
    ''' <summary>
    ''' 1025 slots, matching the 0 to 1024 range of m_intMemoryReadBlockData.
    ''' </summary>
    Private m_varReadMemoryBlockReport(1024) As Object

#Region " Event logs "
    ''' <summary>
    ''' Public and created at construction. The constructor adds 60 empty inner lists, so
    ''' EventLogs(0) to EventLogs(59) accept Add without a Nothing check, while index 60 or higher
    ''' raises ArgumentOutOfRangeException.
    ''' </summary>
    Public EventLogs As New List(Of List(Of String))

#End Region

#Region " Temperature compensation "

    ''' <summary>
    ''' Four bytes, indexes 0 to 3, starting at zero.
    ''' </summary>
    Private m_TemperatureCompensationFourTemps(3) As Byte

#End Region

    ''' <summary>
    ''' Each loop's upper limit must equal its array's declared bound. A larger limit raises
    ''' IndexOutOfRangeException, and a smaller one leaves the trailing slots Nothing or unset.
    ''' </summary>
    Public Sub New()
        For i As Integer = 0 To 12
            m_bytTrialPeriodParameters(i) = 0
        Next
        For i As Integer = 0 To 4
            m_bytMemorySpareBlock(i) = 0
        Next
        ' Fills slots 0 to 11 with distinct Object instances so no slot reads as Nothing; these
        ' placeholders carry no data until replaced.
        For i As Integer = 0 To 11
            m_varShutterConfigurationReport(i) = New Object
        Next
        For i As Integer = 0 To 31
            m_MELRADEX_SwVersion(i) = "0"
            m_MELRADEX_SerialNum(i) = "0"
        Next
        For i As Integer = 0 To 7
            m_intMachineInterfaceInputFunctions(i) = New clsLaserParameter
        Next
        For i As Integer = 0 To 7
            m_intMachineInterfaceOutputFunctions(i) = New clsLaserParameter
        Next
        ' Creates 51 sets, 0 to 50, and sets both the demand and actual save names to empty
        ' strings. clsSaveName must already exist once New clsParameterSet returns, or these
        ' assignments raise NullReferenceException.
        For i As Integer = 0 To 50
            m_clsParameterSetData(i) = New clsParameterSet
            m_clsParameterSetData(i).clsSaveName.varActual = ""
            m_clsParameterSetData(i).clsSaveName.varDemand = ""
        Next
        ' Same pattern as the parameter sets: 51 cycles with both name values set to empty
        ' strings, which relies on CycleName being created by New clsProcessCycle.
        For i As Integer = 0 To 50
            m_clsProcessCycleData(i) = New clsProcessCycle
            m_clsProcessCycleData(i).CycleName.varActual = ""
            m_clsProcessCycleData(i).CycleName.varDemand = ""
        Next
        For i As Integer = 0 To 59
            m_clsLibraryShape(i) = New clsLibraryShape
        Next
        ' The limit of 1 matches the bound on all six FLCC DeviceData arrays, so each array gets
        ' two new instances.
        For i As Integer = 0 To 1
            m_FLCC_DSP_Software(i) = New DeviceData
            m_FLCC_FPGA_Software(i) = New DeviceData
            m_FLCC_InterlockPLD1_Software(i) = New DeviceData
            m_FLCC_InterlockPLD2_Software(i) = New DeviceData
            m_FLCC_DecodePLD_Software(i) = New DeviceData
            m_FLCC_FlashMemory(i) = New DeviceData
        Next
        ' Fills the seven PIC entries; m_FLCM_Hardware_Rev, with the same range, is left
        ' untouched.
        For i As Integer = 0 To 6
            m_FLCM_PIC_Software(i) = New DeviceData
        Next
        ' Each report loop from here down uses its array's declared bound as the limit; for
        ' example, 4004 for m_varProcessCycleReport fills 4005 slots.
        For i As Integer = 0 To 28
            m_varConfigurationReport(i) = New Object
        Next
        For i As Integer = 0 To 46
            m_varStatusReport(i) = New Object
        Next
        For i As Integer = 0 To 30
            m_varParameterSetReport(i) = New Object
        Next
        For i As Integer = 0 To 4004
            m_varProcessCycleReport(i) = New Object
        Next
        For i As Integer = 0 To 7
            m_varFLCCControlCardReport(i) = New Object
        Next
        For i As Integer = 0 To 2
            m_varFLCMControlCardReport(i) = New Object
        Next
        For i As Integer = 0 To 2
            m_varLaserModuleCardReport(i) = New Object
        Next
        For i As Integer = 0 To 220
            m_varParameterLimitsReport(i) = New Object
        Next
        For i As Integer = 0 To 2004
            m_varLibraryShapeReport(i) = New Object
        Next
        For i As Integer = 0 To 9
            m_varModulatorStatusReport(i) = New Object
        Next
        For i As Integer = 0 To 7
            m_varMachineInterfaceInputFunctionReport(i) = New Object
        Next
        For i As Integer = 0 To 7
            m_varMachineInterfaceOutputFunctionReport(i) = New Object
        Next
        For i As Integer = 0 To 2
            m_varMachineInterfaceIOReport(i) = New Object
        Next
        For i As Integer = 0 To 60
            m_varInterlockStatusReport(i) = New Object
        Next
        For i As Integer = 0 To 19
            m_varProtectionReport(i) = New Object
        Next
        For i As Integer = 0 To 33
            m_varRunTimersReport(i) = New Object
        Next
        For i As Integer = 0 To 9
            m_varCommunicationsConfigurationReport(i) = New Object
        Next
        For i As Integer = 0 To 1024
            m_varReadMemoryBlockReport(i) = New Object
        Next
        ' Adds 60 empty lists, giving EventLogs indexes 0 to 59.
        For i As Integer = 0 To 59
            EventLogs.Add(New List(Of String))
        Next
        ' The warning numbers start as an empty string rather than Nothing.
        m_strWarningNumbers = ""
        ' Both the demand and actual values start at 1 rather than 0.
        m_intActiveParameterSetNumber.varActual = 1
        m_intActiveParameterSetNumber.varDemand = 1
        ' Writes zero to four entries, indexes 0 to 3, through TemperatureCompensationFourTemps.
        For i As Integer = 0 To 3
            TemperatureCompensationFourTemps(i) = 0
        Next
    End Sub

End Class
