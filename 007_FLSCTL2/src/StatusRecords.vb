''' <summary>
''' Passive store of every decoded laser reply. Every record and array is created here, since the
''' decoder writes .varValue without checking for Nothing. Arrays have the bounds of the same-named
''' arrays of PRIRIVIK's LaserData.
''' </summary>
Public Class StatusRecords

    Public AbsMaxDiodeCurrent, ActiveParameterSet, ActiveParameterSetChanged, ActiveProcessCycle, AirconInterlockState, AlarmNumber As New DataRecord
    Public AmbientHighAlarmLimit, AmbientHighWarningLimit, AmbientLowAlarmLimit, AmbientLowWarningLimit, AmbientTemp, BackReflectionProtectionAbsTempAlarm As New DataRecord
    Public BackReflectionProtectionAbsTempWarning, BackReflectionProtectionAlarmLevel, BackReflectionProtectionAlarmTime, BackReflectionProtectionBackstopAlarmLevel, BackReflectionProtectionBackstopAlarmTime, BackReflectionProtectionDiffTempAlarm As New DataRecord
    Public BackReflectionProtectionDiffTempWarning, BackReflectionProtectionWarningLevel, BackReflectionProtectionWarningTime, BDIInterlockChannel1, BDIInterlockChannel2, BuildConfiguration As New DataRecord
    Public BurnBackProtectionEnabled, BurnBackProtectionFailureCount, BurnBackProtectionPhaseDelayTime, BurnBackProtectionSampleTime, BurnBackProtectionThreshold, BurstModeElapsedDuration As New DataRecord
    Public BurstModeRequiredDuration, BurstModeSetting, CabinetDoorsOpen, CaseTemperature, CaseTemperatureHiAlarmLimit, CaseTemperatureHiWarningLimit As New DataRecord
    Public CmsBackReflectionProtectionEnabled, CMSTemperature, CommPort, CommsError, ConnectedLaserNumber, ControlMode As New DataRecord
    Public CoolerInterlock, CoreBackReflectionProtectionEnabled, CurrentDiodeCalibrationGraphGradient, CurrentDiodeCalibrationGraphYAxisIntercept, DiodeLifeRemaining, DiodeOnTimeSegmentCount As New DataRecord
    Public DiodeOnTimeSegmentResolution, EPCLevel, EstopChannel1, EstopChannel2, EstopResetState, EventLogPointer As New DataRecord
    Public ExternalInterlockChannel1, ExternalInterlockChannel2, ExternalInterlockResetState, ExternalModulatorFitted, FanFitted, FanRunOnTime As New DataRecord
    Public FanSpeedActual, FanSpeedRPM, FCMSInterlock, FCMSState, FFSInt, FiberOverTemp As New DataRecord
    Public FibrePierceEnabled, FibrePierceScaleFactor, HPFLNumberOfModulators, InitialDiodeCalibrationGraphGradient, InitialDiodeCalibrationGraphYAxisIntercept, InitialMaxDiodeCurrent As New DataRecord
    Public Keyswitch, LaserEnergy1, LaserEnergy2, LaserModuleType, LaserName, LaserOnTime As New DataRecord
    Public LaserPower, LaserState, LaserStyle, LowPowerModeEnabled, MACAddress, MachineInterfaceInputs As New DataRecord
    Public MachineInterfaceOutputs, MaxDiodeCurrent, MaxFanSpeedTemperature, MaxModulatorCurrent, MaxOutputPower, MemoryReadBlockLength As New DataRecord
    Public MinFanSpeedTemperature, ModulatorEnabled, ModulatorState, NeutralLossInterlockState, NumberOfFreeLibraryShapeSegments, NumberOfFreeProcessCycleSteps As New DataRecord
    Public NumberOfModulators, NumberOfWarnings, Optics1HighAlarmLimit, Optics1HighWarningLimit, Optics1Temp, Optics2HighAlarmLimit As New DataRecord
    Public Optics2HighWarningLimit, Optics2Temp, OutputPowerHeadroom, OutputThreshold, PiltzError, PiltzState As New DataRecord
    Public PLD1_BulkPSUChargeFault, PLD1_BulkPSUDischarged, PLD1_BulkPSUDumpFault, PLD1_BulkPSUDumpOverTemperature, PLD1_BulkPSUsAllOn, PLD1_ContactMonitor1 As New DataRecord
    Public PLD1_ContactMonitor2, PLD1_ContactorDrive1, PLD1_ContactorFault, PLD1_CoolerInterlockState, PLD1_EmergencyStopAlarm, PLD1_EmergencyStopContactFault As New DataRecord
    Public PLD1_EmergencyStopContactWarning, PLD1_EmergencyStopState, PLD1_EstopResetState, PLD1_EstopResetStatus, PLD1_ExternalInterlockAlarm, PLD1_ExternalInterlockContactFault As New DataRecord
    Public PLD1_ExternalInterlockContactWarning, PLD1_ExternalInterlockState, PLD1_ExternalPSUDisable, PLD1_FCMSAlarm, PLD1_FiberContinuity, PLD1_FiberOverTemperature As New DataRecord
    Public PLD1_KeySwitch, PLD1_Modulator1Fault, PLD1_Modulator1OverTemperature, PLD1_Modulator2Fault, PLD1_Modulator2OverTemperature, PLD1_ModulatorHardwareFault As New DataRecord
    Public PLD1_WorkchamberDoorsContactFault, PLD1_WorkchamberDoorsContactWarning, PLD1_WorkChamberDoorsOutAlarm, PLD1_WorkChamberDoorsState, PLD1_WorkChamberDoorsWarning, PLD2_BulkPSUEnable As New DataRecord
    Public PLD2_ContactorDrive2, PointingDiodeBrightness, PointingDiodeFitted, PointingDiodeOn, PointingDiodeTimeoutDisableState, PowerRelayState As New DataRecord
    Public PrimaryComsState, PrimaryCOMSStatus, PrimaryLockState, ProcessCycleActiveState, ProcessCycleActiveStepNumber, ProcessCycleWaitState As New DataRecord
    Public ProcessingMode, PSUDischargedStatus, PsuEnableState, PSUsReadyStatus, PumpsHighAlarmLimit, PumpsHighWarningLimit As New DataRecord
    Public PumpsTemp, RedPower_PierceDetectThresh, RedPower_PierceSampleTime, RedPower_PierceTimeoutPeriod, SafeModeRecoveryPulseCount, SafeRecoveryStatus As New DataRecord
    Public SafetyRelay2State, SafetyRelayError, SafetyRelayState, SerialNumber, SerialWatchdogEnabledState, SerialWatchdogTimeoutPeriod As New DataRecord
    Public ShutterDiagAddressSwitchVal, ShutterDiagControlStat, ShutterDiagCPLDAlarms, ShutterDiagCPLDWarnings, ShutterDiagFaultCode, ShutterDiagInHouseDiagnostics1 As New DataRecord
    Public ShutterDiagInHouseDiagnostics2, ShutterDiagNumber, ShutterDiagOperationsCount, ShutterDiagPicWarn, ShutterDiagSensInput, ShutterEnabledState As New DataRecord
    Public ShutterOpenState, ShutterRemoteState, ShuttersFitted, SimmerLevel, SimmerLevelMem, SolenoidFitted As New DataRecord
    Public SolenoidSelected, SolenoidSetPoint, SolenoidState, SpareTemperature, SpareTemperatureHiAlarmLimit, SpareTemperatureHiWarningLimit As New DataRecord
    Public SystemOnTime, TCPIPAddressMode, TCPIPDefaultGateway, TCPIPFixedModeAddress, TCPIPHostPortAddress1, TCPIPSubnetMask As New DataRecord
    Public TCPIPWatchdogEnabledState, TCPIPWatchdogTimeoutPeriod, TempCompEnabled, TimelockCompliance, VhpConfiguration, WarningNumbers As New DataRecord
    Public WaterCooled, WorkChamberIntChan1, WorkChamberIntChan2 As New DataRecord

    Public DiodeCurrent As DataRecord() = Records(6)
    Public DiodeOnTimes As DataRecord() = Records(30)
    Public DiodeTemperature As DataRecord() = Records(6)
    Public DiodeTemperatureHiAlarmLimit As DataRecord() = Records(6)
    Public DiodeTemperatureHiWarningLimit As DataRecord() = Records(6)
    Public FLCC_Hardware_Rev As DataRecord() = Records(1)
    Public FLCM_Hardware_Rev As DataRecord() = Records(6)
    Public LastPrimaryIPAddress As DataRecord() = Records(4)
    Public LibraryShapeAssociation As DataRecord() = Records(50)
    Public MachineInterfaceInputFunctions As DataRecord() = Records(7)
    Public MachineInterfaceOutputFunctions As DataRecord() = Records(7)
    Public MELRADEX_BackReflectionFault As DataRecord() = Records(6)
    Public MELRADEX_BDOFault1 As DataRecord() = Records(6)
    Public MELRADEX_BDOFault2 As DataRecord() = Records(6)
    Public MELRADEX_BDOVoltage As DataRecord() = Records(6)
    Public MELRADEX_ColdPlateTempFault As DataRecord() = Records(6)
    Public MELRADEX_Current0 As DataRecord() = Records(6)
    Public MELRADEX_Current1 As DataRecord() = Records(6)
    Public MELRADEX_Current2 As DataRecord() = Records(6)
    Public MELRADEX_Current3 As DataRecord() = Records(6)
    Public MELRADEX_DriverCondenseFault As DataRecord() = Records(6)
    Public MELRADEX_DriverFaultState As DataRecord() = Records(6)
    Public MELRADEX_DriverPCBTemp As DataRecord() = Records(6)
    Public MELRADEX_GroundFault As DataRecord() = Records(6)
    Public MELRADEX_HardwareFault As DataRecord() = Records(6)
    Public MELRADEX_HeatSinkTemp1 As DataRecord() = Records(6)
    Public MELRADEX_HeatSinkTemp2 As DataRecord() = Records(6)
    Public MELRADEX_LT_OSD_FB As DataRecord() = Records(6)
    Public MELRADEX_LT_OSD_WL As DataRecord() = Records(6)
    Public MELRADEX_LT_OVER_T As DataRecord() = Records(6)
    Public MELRADEX_OEMCondenseFault As DataRecord() = Records(6)
    Public MELRADEX_OEMFault As DataRecord() = Records(6)
    Public MELRADEX_OpticalFault As DataRecord() = Records(6)
    Public MELRADEX_OutputFault As DataRecord() = Records(6)
    Public MELRADEX_OutputPowerMonitor As DataRecord() = Records(6)
    Public MELRADEX_OverPowerFault As DataRecord() = Records(6)
    Public MELRADEX_PumpFault As DataRecord() = Records(6)
    Public MELRADEX_RALPower As DataRecord() = Records(6)
    Public MELRADEX_ScatteredLightFault1 As DataRecord() = Records(6)
    Public MELRADEX_ScatteredLightFault2 As DataRecord() = Records(6)
    Public MELRADEX_SeedPowerMonitor As DataRecord() = Records(6)
    Public MELRADEX_SerialNum As DataRecord() = Records(31)
    Public MELRADEX_ShutdownRelayAState As DataRecord() = Records(6)
    Public MELRADEX_ShutdownRelayBState As DataRecord() = Records(6)
    Public MELRADEX_SwVersion As DataRecord() = Records(31)
    Public MELRADEX_UnbalancedDriverFault As DataRecord() = Records(6)
    Public MELRADEX_Voltage0 As DataRecord() = Records(6)
    Public MELRADEX_Voltage1 As DataRecord() = Records(6)
    Public MELRADEX_Voltage2 As DataRecord() = Records(6)
    Public MELRADEX_Voltage3 As DataRecord() = Records(6)
    Public MemoryBlockP1 As DataRecord() = Records(-1)
    Public MemoryBlockP2 As DataRecord() = Records(-1)
    Public MemoryBlockP3 As DataRecord() = Records(-1)
    Public MemoryBlockP4 As DataRecord() = Records(-1)
    Public MemoryBlockP5 As DataRecord() = Records(-1)
    Public MemoryReadBlock As DataRecord() = Records(1024)
    Public MemorySpareBlock As DataRecord() = Records(4)
    Public ModulatorAddress As DataRecord() = Records(6)
    Public ModulatorAddressSwitch As DataRecord() = Records(6)
    Public ModulatorAlarms1 As DataRecord() = Records(6)
    Public ModulatorAlarms2 As DataRecord() = Records(6)
    Public ModulatorAlarms3 As DataRecord() = Records(6)
    Public ModulatorCMSTemperature As DataRecord() = Records(6)
    Public ModulatorCombinedCurrent As DataRecord() = Records(6)
    Public ModulatorCurrentDemand As DataRecord() = Records(6)
    Public ModulatorDewPoint As DataRecord() = Records(6)
    Public ModulatorDiodeRunTime As DataRecord() = Records(6)
    Public ModulatorDiodeTrayTemperature As DataRecord() = Records(6)
    Public ModulatorEarthTrip As DataRecord() = Records(6)
    Public ModulatorEnabledState As DataRecord() = Records(6)
    Public ModulatorFaultCode As DataRecord() = Records(6)
    Public ModulatorFCMSVoltage As DataRecord() = Records(6)
    Public ModulatorHumidity As DataRecord() = Records(6)
    Public ModulatorLaserTrayTemperature As DataRecord() = Records(6)
    Public ModulatorMeanPowerTrip As DataRecord() = Records(6)
    Public ModulatorMPCLinks As DataRecord() = Records(6)
    Public ModulatorMPCRefVoltage As DataRecord() = Records(6)
    Public ModulatorMPCTemperature As DataRecord() = Records(6)
    Public ModulatorOverTemperature As DataRecord() = Records(6)
    Public ModulatorPowerMonitorA As DataRecord() = Records(6)
    Public ModulatorPowerMonitorB As DataRecord() = Records(6)
    Public ModulatorPowerMonitorC As DataRecord() = Records(6)
    Public ModulatorSpareTemperature As DataRecord() = Records(6)
    Public ModulatorSupplyMonitor1 As DataRecord() = Records(6)
    Public ModulatorSupplyMonitor2 As DataRecord() = Records(6)
    Public ModulatorWarnings1 As DataRecord() = Records(6)
    Public ModulatorWarnings2 As DataRecord() = Records(6)
    Public RedPower_BDOVoltage As DataRecord() = Records(31)
    Public RedPower_BiasSetting As DataRecord() = Records(31)
    Public RedPower_DewPoint As DataRecord() = Records(31)
    Public RedPower_DewPointAlarmLimit As DataRecord() = Records(31)
    Public RedPower_DewPointEnabledStatus As DataRecord() = Records(31)
    Public RedPower_DewPointWarningLimit As DataRecord() = Records(31)
    Public RedPower_DigitalIo0 As DataRecord() = Records(31)
    Public RedPower_DigitalIo1 As DataRecord() = Records(31)
    Public RedPower_DigitalIo2 As DataRecord() = Records(31)
    Public RedPower_DigitalIo3 As DataRecord() = Records(31)
    Public RedPower_DigitalIo4 As DataRecord() = Records(31)
    Public RedPower_EmitTime As DataRecord() = Records(31)
    Public RedPower_Enabled As DataRecord() = Records(31)
    Public RedPower_ExtSetpoint As DataRecord() = Records(31)
    Public RedPower_FanPWM As DataRecord() = Records(31)
    Public RedPower_FanSpeed As DataRecord() = Records(31)
    Public RedPower_Humidity As DataRecord() = Records(31)
    Public RedPower_OnTime As DataRecord() = Records(31)
    Public RedPower_PDOF1 As DataRecord() = Records(31)
    Public RedPower_PDOF2 As DataRecord() = Records(31)
    Public RedPower_StatusByte0 As DataRecord() = Records(31)
    Public RedPower_StatusByte1 As DataRecord() = Records(31)
    Public RedPower_Therm1 As DataRecord() = Records(31)
    Public RedPower_Therm1HighAlarmLimit As DataRecord() = Records(31)
    Public RedPower_Therm1HighWarningLimit As DataRecord() = Records(31)
    Public RedPower_Therm2 As DataRecord() = Records(31)
    Public RedPower_Therm2HighAlarmLimit As DataRecord() = Records(31)
    Public RedPower_Therm2HighWarningLimit As DataRecord() = Records(31)
    Public RedPower_Therm3 As DataRecord() = Records(31)
    Public RedPower_Therm3HighAlarmLimit As DataRecord() = Records(31)
    Public RedPower_Therm3HighWarningLimit As DataRecord() = Records(31)
    Public RedPower_Therm4 As DataRecord() = Records(31)
    Public RedPower_Therm4HighAlarmLimit As DataRecord() = Records(31)
    Public RedPower_Therm4HighWarningLimit As DataRecord() = Records(31)
    Public RedPower_Therm5 As DataRecord() = Records(31)
    Public RedPower_Therm5HighAlarmLimit As DataRecord() = Records(31)
    Public RedPower_Therm5HighWarningLimit As DataRecord() = Records(31)
    Public RedPower_Therm5LowAlarmLimit As DataRecord() = Records(31)
    Public RedPower_Therm5LowWarningLimit As DataRecord() = Records(31)
    Public RedPower_Therm6 As DataRecord() = Records(31)
    Public RedPower_Therm6HighAlarmLimit As DataRecord() = Records(31)
    Public RedPower_Therm6HighWarningLimit As DataRecord() = Records(31)
    Public RedPower_Therm6LowAlarmLimit As DataRecord() = Records(31)
    Public RedPower_Therm6LowWarningLimit As DataRecord() = Records(31)
    Public UsedLibraryShapes As DataRecord() = Records(59)
    Public UsedProcessCycles As DataRecord() = Records(50)
    ' The decoder writes the 0x28 reply under the first name and PRIRIVIK reads the second: one array.
    Public clsTrialPeriodInformationRuntime As DataRecord() = Records(12)
    Public ReadOnly Property TrialPeriodParameters() As DataRecord()
        Get
            Return clsTrialPeriodInformationRuntime
        End Get
    End Property

    Public FLCC_DSP_Software As DeviceData() = Devices(1)
    Public FLCC_FPGA_Software As DeviceData() = Devices(1)
    Public FLCC_InterlockPLD1_Software As DeviceData() = Devices(1)
    Public FLCC_InterlockPLD2_Software As DeviceData() = Devices(1)
    Public FLCC_DecodePLD_Software As DeviceData() = Devices(1)
    Public FLCC_FlashMemory As DeviceData() = Devices(1)
    Public FLCM_PIC_Software As DeviceData() = Devices(6)

    Public ParameterSet(50) As ParameterSetData
    Public ParamSetReadReceived(50) As Boolean
    Public ProcessCycle(50) As ProcessCycleData
    Public LibraryShape(59) As LibraryShapeData

    ''' <summary>
    ''' Event log entries 1 to 60 in slots 0 to 59; the decoder replaces a slot.
    ''' </summary>
    Public EventLogs As New List(Of List(Of String))
    ''' <summary>
    ''' Bytes collected by memory reads during a download.
    ''' </summary>
    Public Shared MemoryContents As New List(Of Byte)

    Public lmConfigured() As Byte
    Public lmBitArray As BitArray
    Public lmCount As Integer
    Public LowPowerModeModuleIds(1) As Byte
    Public AnDiags() As Byte
    Public SmartCardParameters() As Byte
    Public TemperatureCompensationFourTemps(3) As Byte
    Public HighestTemp, PowerCalibrationFactor, PowerCalibrationOffset, PowerMonitorGain, PowerMonitorOffset As Double
    Public TemperatureCompensationGain, TemperatureCompensationSetpoint, ReservedVariableParamValue As Double

    Public Sub New()
        Dim i As Integer
        For i = 0 To 50
            ParameterSet(i) = New ParameterSetData
            ProcessCycle(i) = New ProcessCycleData
        Next
        For i = 0 To 59
            LibraryShape(i) = New LibraryShapeData
            EventLogs.Add(New List(Of String))
        Next
    End Sub

    Private Shared Function Records(ByVal upperBound As Integer) As DataRecord()
        Dim r(upperBound) As DataRecord
        For i As Integer = 0 To upperBound
            r(i) = New DataRecord
        Next
        Return r
    End Function

    Private Shared Function Devices(ByVal upperBound As Integer) As DeviceData()
        Dim r(upperBound) As DeviceData
        For i As Integer = 0 To upperBound
            r(i) = New DeviceData
        Next
        Return r
    End Function

    ' Memory pages 1 to 5 hold the data of one read each; ResizeMemPn(n) makes page n records long.
    Public Sub ResizeMemP1(ByVal n As Integer)
        MemoryBlockP1 = Records(n - 1)
    End Sub
    Public Sub ResizeMemP2(ByVal n As Integer)
        MemoryBlockP2 = Records(n - 1)
    End Sub
    Public Sub ResizeMemP3(ByVal n As Integer)
        MemoryBlockP3 = Records(n - 1)
    End Sub
    Public Sub ResizeMemP4(ByVal n As Integer)
        MemoryBlockP4 = Records(n - 1)
    End Sub
    Public Sub ResizeMemP5(ByVal n As Integer)
        MemoryBlockP5 = Records(n - 1)
    End Sub
    Public Function GetMemP1Length() As Integer
        Return MemoryBlockP1.Length
    End Function
    Public Function GetMemP2Length() As Integer
        Return MemoryBlockP2.Length
    End Function
    Public Function GetMemP3Length() As Integer
        Return MemoryBlockP3.Length
    End Function
    Public Function GetMemP4Length() As Integer
        Return MemoryBlockP4.Length
    End Function
    Public Function GetMemP5Length() As Integer
        Return MemoryBlockP5.Length
    End Function

End Class

''' <summary>
''' One library shape. Segments 1 to 1000 are one array under two names (the decoder writes
''' LibraryShapeSegment, PRIRIVIK reads PulseShapeSegment); a segment is created when first reached.
''' </summary>
Public Class LibraryShapeData
    Public ShapeName As New DataRecord With {.varValue = ""}
    Public NumberOfSegments, InUse As New DataRecord
    Public LastUpdated As Date
    Private mSegments(1000) As LibraryShapeSegmentData

    Public ReadOnly Property LibraryShapeSegment(ByVal i As Integer) As LibraryShapeSegmentData
        Get
            If mSegments(i) Is Nothing Then mSegments(i) = New LibraryShapeSegmentData
            Return mSegments(i)
        End Get
    End Property

    Public ReadOnly Property PulseShapeSegment(ByVal i As Integer) As LibraryShapeSegmentData
        Get
            Return LibraryShapeSegment(i)
        End Get
    End Property
End Class

Public Class LibraryShapeSegmentData
    Public SegmentEndPoint, SegmentDuration As New DataRecord
End Class

''' <summary>
''' One process cycle; steps 1 to 1000, each created when first reached.
''' </summary>
Public Class ProcessCycleData
    Public CycleName As New DataRecord With {.varValue = ""}
    Public NumberOfSteps, InUse As New DataRecord
    Public LastUpdated As Date
    Private mSteps(1000) As ProcessCycleStepData

    Public ReadOnly Property ProcessCycleStep(ByVal i As Integer) As ProcessCycleStepData
        Get
            If mSteps(i) Is Nothing Then mSteps(i) = New ProcessCycleStepData
            Return mSteps(i)
        End Get
    End Property
End Class

Public Class ProcessCycleStepData
    Public ParameterSetNumber, OutputMode, AutoStep, OutputData As New DataRecord
End Class
