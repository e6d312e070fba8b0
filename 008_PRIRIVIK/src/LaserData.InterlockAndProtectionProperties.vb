Option Strict On
Option Explicit On

Partial Public Class LaserData

    '  The member variables of the LaserData object are defined, documented and described
    '  in the FLSC help file FLSCHELP.CHM. An application program accesses the member
    '  variables by calling one of the methods LaserData.Read or LaserData.Write.


    '  The laser case temperature hi warning limit
    Public Property sfCaseTemperatureHiWarningLimit() As Single
        Get
            Return m_sfCaseTemperatureHiWarningLimit
        End Get
        Set(ByVal value As Single)
            ' Limits and readings here are Single, while the calibration values further down are
            ' Double. Widening a Single gives its exact binary value: 45.1F becomes
            ' 45.09999847412109, which is less than a Double 45.1. Compare a Single with a Single
            ' to avoid tripping on that difference.
            m_sfCaseTemperatureHiWarningLimit = value
        End Set
    End Property

    '  The laser CMS temperature
    Public Property sfCMSTemperature() As Single
        Get
            Return m_sfCMSTemperature
        End Get
        Set(ByVal value As Single)
            m_sfCMSTemperature = value
        End Set
    End Property

    '  Spare temperature #3
    Public Property sfSpareTemperature() As Single
        Get
            Return m_sfSpareTemperature
        End Get
        Set(ByVal value As Single)
            m_sfSpareTemperature = value
        End Set
    End Property

    '  Spare temperature #3 hi alarm limit
    Public Property sfSpareTemperatureHiAlarmLimit() As Single
        Get
            Return m_sfSpareTemperatureHiAlarmLimit
        End Get
        Set(ByVal value As Single)
            m_sfSpareTemperatureHiAlarmLimit = value
        End Set
    End Property

    '  Spare temperature #3 hi warning limit
    Public Property sfSpareTemperatureHiWarningLimit() As Single
        Get
            Return m_sfSpareTemperatureHiWarningLimit
        End Get
        Set(ByVal value As Single)
            ' This is stored independently of sfSpareTemperatureHiAlarmLimit. Nothing here keeps
            ' the warning limit below the alarm limit, so a caller writing both must keep that
            ' order itself.
            m_sfSpareTemperatureHiWarningLimit = value
        End Set
    End Property

    '  The laser run seconds value
    Public Property douLaserRunSeconds() As Double
        Get
            ' A Double is needed here. A Single stops resolving single seconds above 16,777,216 s,
            ' which is about 194 days of run time. A Double stays exact for whole seconds up to
            ' 2^53.
            Return m_douLaserRunSeconds
        End Get
        Set(ByVal value As Double)
            m_douLaserRunSeconds = value
        End Set
    End Property

    '  The laser diode life remaining
    Public Property sfDiodeLifeRemaining() As Single
        Get
            Return m_sfDiodeLifeRemaining
        End Get
        Set(ByVal value As Single)
            m_sfDiodeLifeRemaining = value
        End Set
    End Property

    '  The laser burst mode setting
    Public Property intBurstModeSetting() As clsLaserParameter
        Get
            ' Despite the int prefix, this holds a clsLaserParameter, not a number. It cannot be
            ' compared with or added to the Short intBurstModeElapsedDuration directly. The same
            ' applies to intBurstModeRequiredDuration.
            Return m_intBurstModeSetting
        End Get
        Set(ByVal value As clsLaserParameter)
            m_intBurstModeSetting = value
        End Set
    End Property

    '  The laser burst mode elapsed duration
    Public Property intBurstModeElapsedDuration() As Short
        Get
            ' A Short tops out at 32,767, so a longer elapsed duration cannot be held in whatever
            ' unit the laser reports. Narrowing a bigger Integer with CShort raises
            ' OverflowException under the default overflow checks, rather than wrapping.
            Return m_intBurstModeElapsedDuration
        End Get
        Set(ByVal value As Short)
            m_intBurstModeElapsedDuration = value
        End Set
    End Property

    '  The laser burst mode required duration
    Public Property intBurstModeRequiredDuration() As clsLaserParameter
        Get
            ' This holds a clsLaserParameter, while the elapsed duration is a Short. Comparing
            ' elapsed against required means reading a number out of this object first.
            Return m_intBurstModeRequiredDuration
        End Get
        Set(ByVal value As clsLaserParameter)
            m_intBurstModeRequiredDuration = value
        End Set
    End Property

    '  The modulator diode temperature hi alarm limit
    Public Property sfDiodeTemperatureHiAlarmLimit(ByVal byModulatorID As Byte) As Single
        Get
            ' No range check is made here. The Byte index goes straight to the backing store, so
            ' the valid range is the size of that store and never more than 0 to 255. The same
            ' holds for every indexed property in this class. A caller holding an Integer must
            ' narrow it with CByte first, which raises OverflowException for values outside 0 to
            ' 255.
            Return m_sfDiodeTemperatureHiAlarmLimit(byModulatorID)
        End Get
        Set(ByVal Value As Single)
            m_sfDiodeTemperatureHiAlarmLimit(byModulatorID) = Value
        End Set
    End Property

    '  The modulator diode temperature hi warning limit
    Public Property sfDiodeTemperatureHiWarningLimit(ByVal byModulatorID As Byte) As Single
        Get
            Return m_sfDiodeTemperatureHiWarningLimit(byModulatorID)
        End Get
        Set(ByVal Value As Single)
            ' This is independent of sfDiodeTemperatureHiAlarmLimit at the same modulator index.
            ' Keeping warning below alarm is left to the caller, one index at a time.
            m_sfDiodeTemperatureHiWarningLimit(byModulatorID) = Value
        End Set
    End Property

    '  The modulator DC diode current
    Public Property sfDiodeCurrent(ByVal byModulatorID As Byte) As Single
        Get
            Return m_sfDiodeCurrent(byModulatorID)
        End Get
        Set(ByVal Value As Single)
            m_sfDiodeCurrent(byModulatorID) = Value
        End Set
    End Property

    '  The modulator diode temperature
    Public Property sfDiodeTemperature(ByVal byModulatorID As Byte) As Single
        Get
            Return m_sfDiodeTemperature(byModulatorID)
        End Get
        Set(ByVal Value As Single)
            m_sfDiodeTemperature(byModulatorID) = Value
        End Set
    End Property

    '  The modulator enabled state
    Public Property booModulatorEnabledState(ByVal byModulatorID As Byte) As Boolean
        Get
            Return m_booModulatorEnabledState(byModulatorID)
        End Get
        Set(ByVal Value As Boolean)
            m_booModulatorEnabledState(byModulatorID) = Value
        End Set
    End Property

    '  The modulator mean power trip state
    Public Property booModulatorMeanPowerTrip(ByVal byModulatorID As Byte) As Boolean
        Get
            Return m_booModulatorMeanPowerTrip(byModulatorID)
        End Get
        Set(ByVal Value As Boolean)
            m_booModulatorMeanPowerTrip(byModulatorID) = Value
        End Set
    End Property

    '  The modulator earth trip state
    Public Property booModulatorEarthTrip(ByVal byModulatorID As Byte) As Boolean
        Get
            Return m_booModulatorEarthTrip(byModulatorID)
        End Get
        Set(ByVal Value As Boolean)
            m_booModulatorEarthTrip(byModulatorID) = Value
        End Set
    End Property

    '  The modulator over temperature state
    Public Property booModulatorOverTemperature(ByVal byModulatorID As Byte) As Boolean
        Get
            Return m_booModulatorOverTemperature(byModulatorID)
        End Get
        Set(ByVal Value As Boolean)
            m_booModulatorOverTemperature(byModulatorID) = Value
        End Set
    End Property

    '  The modulator address state
    Public Property intModulatorAddress(ByVal byModulatorID As Byte) As Short
        Get
            ' The index is the modulator ID and the stored Short is the address; the two are
            ' different values. Finding a modulator from its address means searching every index.
            Return m_intModulatorAddress(byModulatorID)
        End Get
        Set(ByVal Value As Short)
            m_intModulatorAddress(byModulatorID) = Value
        End Set
    End Property

    '  The laser machine interface input functions
    Public Property intMachineInterfaceInputFunctions(ByVal bytInputNumber As Byte) As clsLaserParameter
        Get
            Return m_intMachineInterfaceInputFunctions(bytInputNumber)
        End Get
        Set(ByVal Value As clsLaserParameter)
            m_intMachineInterfaceInputFunctions(bytInputNumber) = Value
        End Set
    End Property

    '  The laser machine interface output functions
    '  The indexes into this array represent functions 0 to nn as follows:
    '    0 Beam on 
    '    1 Armed 
    '    2 Power ramping
    '    3 Healthy
    '    4 Warning
    '    5 Laser not ready
    '    6 Shutter open command
    '    7 Modulator on PLD 1
    '    8 Contactor drive 1
    '    9 PSU enable 2
    '    10 PSU enable 3
    '    11 Contact monitor 1
    '    12 Contact monitor 2
    '    13 PSU enable 1 enabled
    '    14 PSU enable 2 enabled
    '    15 PSU enable 3 enabled
    '    16 Safety relay contact
    '    17 Safety relay error
    '    18 Modulator fault
    '    19 Shutter close command
    '    20 Contactor drive enabled
    '    21 Dump PSU over temperature trip
    '    22 Laser over temperature trip
    '    23 PSU enable 2 drive
    '    24 Safety relay fault
    '    25 Pointing Diode Over-dissipation
    '    26 FCMS Fail
    '    27 Anti-Reflection Disturbance digital output value
    '    28 Anti-Reflection Disturbance analogue output level
    '    29 ActiveRamp
    '    30 Azimuth motor cover (ballistic field shutter)
    '    31 Line work clear to proceed
    '    32 PSU enable120 drive
    '    33 PSU enable123 drive
    '    34 = TestPulseStreaming mode
    '    35 = BSProbeTrip
    '    36 = PowerControlReady
    '    37 = Coolant Leak
    Public Property intMachineInterfaceOutputFunctions(ByVal bytOutputNumber As Byte) As clsLaserParameter
        Get
            ' The index selects an entry from the function list above. Callers that pass fixed
            ' numbers depend on that order, so the list and those numbers must change together.
            ' Indexes past 37 are not described by the list.
            Return m_intMachineInterfaceOutputFunctions(bytOutputNumber)
        End Get
        Set(ByVal Value As clsLaserParameter)
            m_intMachineInterfaceOutputFunctions(bytOutputNumber) = Value
        End Set
    End Property

    '  The laser digital input ones and zeros
    Public Property bytMachineInterfaceInputs() As Byte
        Get
            ' One Byte holds at most eight ones and zeros. Bit 0 has the value 1 and bit 7 has the
            ' value 128, so bits 0 and 3 set read as 9. More than eight signals would need a wider
            ' type.
            Return m_bytMachineInterfaceInputs
        End Get
        Set(ByVal value As Byte)
            m_bytMachineInterfaceInputs = value
        End Set
    End Property

    '  The laser digital output ones and zeros
    Public Property bytMachineInterfaceOutputs() As Byte
        Get
            Return m_bytMachineInterfaceOutputs
        End Get
        Set(ByVal value As Byte)
            ' The same eight-bit limit applies to the outputs.
            m_bytMachineInterfaceOutputs = value
        End Set
    End Property

    '  The laser pointing diode timeout state
    Public Property PointingDiodeTimeoutState() As clsLaserParameter
        Get
            Return m_PointingDiodeTimeoutState
        End Get
        Set(ByVal Value As clsLaserParameter)
            m_PointingDiodeTimeoutState = Value
        End Set
    End Property

    '  The laser PSU1 enable state
    Public Property PsuEnableState() As clsLaserParameter
        Get
            Return m_PsuEnableState
        End Get
        Set(ByVal Value As clsLaserParameter)
            m_PsuEnableState = Value
        End Set
    End Property

    '  The laser active parameter set number
    Public Property intActiveParameterSetNumber() As clsLaserParameter
        Get
            ' This is a clsLaserParameter, not a number. Under Option Strict it cannot be passed
            ' straight as the Byte index of clsParameterSetData.
            Return m_intActiveParameterSetNumber
        End Get
        Set(ByVal value As clsLaserParameter)
            m_intActiveParameterSetNumber = value
        End Set
    End Property

    '  The laser active parameter changed state
    Public Property booActiveParameterSetChanged() As Boolean
        Get
            Return m_booActiveParameterSetChanged
        End Get
        Set(ByVal Value As Boolean)
            ' This flag stays as last written. Nothing here clears it after it is read.
            m_booActiveParameterSetChanged = Value
        End Set
    End Property

    '  The laser parameter set data
    Public Property clsParameterSetData(ByVal bytSetNumber As Byte) As clsParameterSet
        Get
            Return m_clsParameterSetData(bytSetNumber)
        End Get
        Set(ByVal Value As clsParameterSet)
            ' The setter replaces only the entry at the given set number. Other entries keep
            ' whatever the backing store already held.
            m_clsParameterSetData(bytSetNumber) = Value
        End Set
    End Property

    '  The laser parameter set limits
    Public Property clsParameterLimits() As clsParameterSet
        Get
            Return m_clsParameterLimits
        End Get
        Set(ByVal value As clsParameterSet)
            m_clsParameterLimits = value
        End Set
    End Property

    '  The laser process cycle data
    Public Property clsProcessCycleData(ByVal byCycleNumber As Byte) As clsProcessCycle
        Get
            Return m_clsProcessCycleData(byCycleNumber)
        End Get
        Set(ByVal Value As clsProcessCycle)
            m_clsProcessCycleData(byCycleNumber) = Value
        End Set
    End Property

    '  The active process cycle number
    Public Property intActiveProcessCycleNumber() As clsLaserParameter
        Get
            ' Likewise, this cannot be passed straight as the Byte index of clsProcessCycleData.
            Return m_intActiveProcessCycleNumber
        End Get
        Set(ByVal value As clsLaserParameter)
            m_intActiveProcessCycleNumber = value
        End Set
    End Property

    '  The active process cycle active state
    Public Property booProcessCycleActiveState() As clsLaserParameter
        Get
            ' Despite the boo prefix, this is a clsLaserParameter, not a Boolean, so it cannot be
            ' used directly as an If condition. The wait state property is the same.
            Return m_booProcessCycleActiveState
        End Get
        Set(ByVal value As clsLaserParameter)
            m_booProcessCycleActiveState = value
        End Set
    End Property

    '  The active process cycle wait state
    Public Property booProcessCycleWaitState() As clsLaserParameter
        Get
            Return m_booProcessCycleWaitState
        End Get
        Set(ByVal value As clsLaserParameter)
            m_booProcessCycleWaitState = value
        End Set
    End Property

    '  The active process cycle step number
    Public Property intProcessCycleActiveStepNumber() As Short
        Get
            Return m_intProcessCycleActiveStepNumber
        End Get
        Set(ByVal value As Short)
            m_intProcessCycleActiveStepNumber = value
        End Set
    End Property

    '  The number of free process cycle steps available
    Public Property intNumberOfFreeProcessCycleSteps() As Short
        Get
            Return m_intNumberOfFreeProcessCycleSteps
        End Get
        Set(ByVal value As Short)
            ' This is stored as given and is not recomputed when process cycle data or used cycle
            ' counts change. It is only correct if the writer of those values also updates it.
            m_intNumberOfFreeProcessCycleSteps = value
        End Set
    End Property

    '  The number of process cycles used
    Public Property intUsedProcessCycles(ByVal bySetNumber As Byte) As Short
        Get
            Return m_intUsedProcessCycles(bySetNumber)
        End Get
        Set(ByVal Value As Short)
            m_intUsedProcessCycles(bySetNumber) = Value
        End Set
    End Property

    '  The laser parameter library shape data
    Public Property clsLibraryShape(ByVal bySetNumber As Byte) As clsLibraryShape
        Get
            Return m_clsLibraryShape(bySetNumber)
        End Get
        Set(ByVal Value As clsLibraryShape)
            ' Only the entry at the given index is replaced. UsedLibraryShapes and
            ' intLibraryShapeAssociation are not updated to match.
            m_clsLibraryShape(bySetNumber) = Value
        End Set
    End Property

    '  The pulse segment limits
    Public Property clsPulseSegmentLimits() As clsPulseSegment
        Get
            Return m_clsPulseSegmentLimits
        End Get
        Set(ByVal value As clsPulseSegment)
            m_clsPulseSegmentLimits = value
        End Set
    End Property

    '  The library shape association data
    Public Property intLibraryShapeAssociation(ByVal bySetNumber As Byte) As Short
        Get
            Return m_intLibraryShapeAssociation(bySetNumber)
        End Get
        Set(ByVal Value As Short)
            m_intLibraryShapeAssociation(bySetNumber) = Value
        End Set
    End Property

    '  The number of free pulse segments available for library shapes
    Public Property intNumberOfFreeLibraryShapeSegments() As Short
        Get
            Return m_intNumberOfFreeLibraryShapeSegments
        End Get
        Set(ByVal value As Short)
            ' This is likewise not recomputed from clsLibraryShape or UsedLibraryShapes. Whoever
            ' changes shapes must also write this count.
            m_intNumberOfFreeLibraryShapeSegments = value
        End Set
    End Property

    '  The number of library shapes used
    Public Property UsedLibraryShapes(ByVal byShapeNumber As Byte) As Short
        Get
            Return m_UsedLibraryShapes(byShapeNumber)
        End Get
        Set(ByVal Value As Short)
            m_UsedLibraryShapes(byShapeNumber) = Value
        End Set
    End Property

    '  The Laser Controller (FLCC) Hardware Revision
    Public Property FLCC_Hardware_Rev(ByVal byDeviceIndex As Byte) As String
        Get
            Return m_FLCC_Hardware_Rev(byDeviceIndex)
        End Get
        Set(ByVal Value As String)
            ' A String can be Nothing. The setter stores whatever it is given, including Nothing,
            ' without checks.
            m_FLCC_Hardware_Rev(byDeviceIndex) = Value
        End Set
    End Property

    '  The Laser Controller (FLCC) DSP Software data
    Public Property FLCC_DSP_Software(ByVal byDeviceIndex As Byte) As DeviceData
        Get
            Return m_FLCC_DSP_Software(byDeviceIndex)
        End Get
        Set(ByVal Value As DeviceData)
            m_FLCC_DSP_Software(byDeviceIndex) = Value
        End Set
    End Property

    '  The Laser Controller (FLCC) FPGA Software data
    Public Property FLCC_FPGA_Software(ByVal byDeviceIndex As Byte) As DeviceData
        Get
            Return m_FLCC_FPGA_Software(byDeviceIndex)
        End Get
        Set(ByVal Value As DeviceData)
            m_FLCC_FPGA_Software(byDeviceIndex) = Value
        End Set
    End Property

    '  The Laser Controller (FLCC) Interlock PLD #1 Software data
    Public Property FLCC_InterlockPLD1_Software(ByVal byDeviceIndex As Byte) As DeviceData
        Get
            Return m_FLCC_InterlockPLD1_Software(byDeviceIndex)
        End Get
        Set(ByVal Value As DeviceData)
            m_FLCC_InterlockPLD1_Software(byDeviceIndex) = Value
        End Set
    End Property

    '  The Laser Controller (FLCC) Interlock PLD #2 Software data
    Public Property FLCC_InterlockPLD2_Software(ByVal byDeviceIndex As Byte) As DeviceData
        Get
            Return m_FLCC_InterlockPLD2_Software(byDeviceIndex)
        End Get
        Set(ByVal Value As DeviceData)
            m_FLCC_InterlockPLD2_Software(byDeviceIndex) = Value
        End Set
    End Property

    '  The Laser Controller (FLCC) Interlock PLD #4 (=Decode PLD) Software data
    Public Property FLCC_DecodePLD_Software(ByVal byDeviceIndex As Byte) As DeviceData
        Get
            Return m_FLCC_DecodePLD_Software(byDeviceIndex)
        End Get
        Set(ByVal Value As DeviceData)
            m_FLCC_DecodePLD_Software(byDeviceIndex) = Value
        End Set
    End Property

    '  The Laser Controller (FLCC) flash memory data
    Public Property FLCC_FlashMemory(ByVal byDeviceIndex As Byte) As DeviceData
        Get
            Return m_FLCC_FlashMemory(byDeviceIndex)
        End Get
        Set(ByVal Value As DeviceData)
            m_FLCC_FlashMemory(byDeviceIndex) = Value
        End Set
    End Property

    '  The Laser Control Monitor (FLCM) Hardware Revision
    Public Property FLCM_Hardware_Rev(ByVal byDeviceIndex As Byte) As String
        Get
            Return m_FLCM_Hardware_Rev(byDeviceIndex)
        End Get
        Set(ByVal Value As String)
            m_FLCM_Hardware_Rev(byDeviceIndex) = Value
        End Set
    End Property

    '  The Laser Control Monitor (FLCM) PIC Software data
    Public Property FLCM_PIC_Software(ByVal byDeviceIndex As Byte) As DeviceData
        Get
            Return m_FLCM_PIC_Software(byDeviceIndex)
        End Get
        Set(ByVal Value As DeviceData)
            m_FLCM_PIC_Software(byDeviceIndex) = Value
        End Set
    End Property

    '  The Interlock PLD1 Emergency Stop state
    Public Property booPLD1_EmergencyStopState() As Boolean
        Get
            Return m_booPLD1_EmergencyStopState
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_EmergencyStopState = value
        End Set
    End Property

    '  The Interlock PLD1 External Interlock state
    Public Property booPLD1_ExternalInterlockState() As Boolean
        Get
            Return m_booPLD1_ExternalInterlockState
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ExternalInterlockState = value
        End Set
    End Property

    '  The Interlock PLD1 Work Chamber Doors state
    Public Property booPLD1_WorkChamberDoorsState() As Boolean
        Get
            Return m_booPLD1_WorkChamberDoorsState
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_WorkChamberDoorsState = value
        End Set
    End Property

    '  The Interlock PLD1 Fiber Continuity state
    Public Property booPLD1_FiberContinuity() As Boolean
        Get
            Return m_booPLD1_FiberContinuity
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_FiberContinuity = value
        End Set
    End Property

    '  The Interlock PLD1 Fiber Over-Temperature state
    Public Property booPLD1_FiberOverTemperature() As Boolean
        Get
            Return m_booPLD1_FiberOverTemperature
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_FiberOverTemperature = value
        End Set
    End Property

    '  The Interlock PLD1 Key Switch state
    Public Property booPLD1_KeySwitch() As Boolean
        Get
            Return m_booPLD1_KeySwitch
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_KeySwitch = value
        End Set
    End Property

    '  The Interlock PLD1 Emergency Stop Contact Warning state
    Public Property booPLD1_EmergencyStopContactWarning() As Boolean
        Get
            Return m_booPLD1_EmergencyStopContactWarning
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_EmergencyStopContactWarning = value
        End Set
    End Property

    '  The Interlock PLD1 External Interlock Contact Warning state
    Public Property booPLD1_ExternalInterlockContactWarning() As Boolean
        Get
            Return m_booPLD1_ExternalInterlockContactWarning
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ExternalInterlockContactWarning = value
        End Set
    End Property

    '  The Interlock PLD1 Work Chamber Doors Contact Warning state
    Public Property booPLD1_WorkchamberDoorsContactWarning() As Boolean
        Get
            Return m_booPLD1_WorkchamberDoorsContactWarning
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_WorkchamberDoorsContactWarning = value
        End Set
    End Property

    '  The Interlock PLD1 Modulator 1 Fault state
    Public Property booPLD1_Modulator1Fault() As Boolean
        Get
            Return m_booPLD1_Modulator1Fault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_Modulator1Fault = value
        End Set
    End Property

    '  The Interlock PLD1 Modulator 2 Fault state
    Public Property booPLD1_Modulator2Fault() As Boolean
        Get
            Return m_booPLD1_Modulator2Fault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_Modulator2Fault = value
        End Set
    End Property

    '  The Interlock PLD1 Modulator 1 Over Temperature Fault state
    Public Property booPLD1_Modulator1OverTemperature() As Boolean
        Get
            Return m_booPLD1_Modulator1OverTemperature
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_Modulator1OverTemperature = value
        End Set
    End Property

    '  The Interlock PLD1 Modulator 2 Over Temperature Fault state
    Public Property booPLD1_Modulator2OverTemperature() As Boolean
        Get
            Return m_booPLD1_Modulator2OverTemperature
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_Modulator2OverTemperature = value
        End Set
    End Property

    '  The Interlock PLD1 Emergency Stop Contact Fault state
    Public Property booPLD1_EmergencyStopContactFault() As Boolean
        Get
            Return m_booPLD1_EmergencyStopContactFault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_EmergencyStopContactFault = value
        End Set
    End Property

    '  The Interlock PLD1 External Interlock Contact Fault state
    Public Property booPLD1_ExternalInterlockContactFault() As Boolean
        Get
            Return m_booPLD1_ExternalInterlockContactFault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ExternalInterlockContactFault = value
        End Set
    End Property

    '  The Interlock PLD1 Work Chamber Doors Contact Fault state
    Public Property booPLD1_WorkchamberDoorsContactFault() As Boolean
        Get
            Return m_booPLD1_WorkchamberDoorsContactFault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_WorkchamberDoorsContactFault = value
        End Set
    End Property

    '  The Interlock PLD1 Contactor Fault state
    Public Property booPLD1_ContactorFault() As Boolean
        Get
            Return m_booPLD1_ContactorFault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ContactorFault = value
        End Set
    End Property

    '  The Interlock PLD1 Bulk PSU Dump Fault state
    Public Property booPLD1_BulkPSUDumpFault() As Boolean
        Get
            Return m_booPLD1_BulkPSUDumpFault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_BulkPSUDumpFault = value
        End Set
    End Property

    '  The Interlock PLD1 External PSU Disable state
    Public Property booPLD1_ExternalPSUDisable() As Boolean
        Get
            Return m_booPLD1_ExternalPSUDisable
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ExternalPSUDisable = value
        End Set
    End Property

    '  The Interlock PLD1 BULK PSU Discharged state
    Public Property booPLD1_BulkPSUDischarged() As Boolean
        Get
            Return m_booPLD1_BulkPSUDischarged
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_BulkPSUDischarged = value
        End Set
    End Property

    '  The Interlock PLD1 BULK PSUs All ON state
    Public Property booPLD1_BulkPSUsAllOn() As Boolean
        Get
            Return m_booPLD1_BulkPSUsAllOn
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_BulkPSUsAllOn = value
        End Set
    End Property

    '  The Interlock PLD1 Cooler Interlock state
    Public Property booPLD1_CoolerInterlockState() As Boolean
        Get
            Return m_booPLD1_CoolerInterlockState
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_CoolerInterlockState = value
        End Set
    End Property

    '  The Interlock PLD1 BULK PSU Dump Over Temperature state
    Public Property booPLD1_BulkPSUDumpOverTemperature() As Boolean
        Get
            Return m_booPLD1_BulkPSUDumpOverTemperature
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_BulkPSUDumpOverTemperature = value
        End Set
    End Property

    '  The Interlock PLD1 EStop Reset state
    Public Property booPLD1_EstopResetState() As Boolean
        Get
            Return m_booPLD1_EstopResetState
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_EstopResetState = value
        End Set
    End Property

    '  The Interlock PLD1 EStop Reset status
    Public Property booPLD1_EstopResetStatus() As Boolean
        Get
            Return m_booPLD1_EstopResetStatus
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_EstopResetStatus = value
        End Set
    End Property

    '  The Interlock PLD1 Contactor Drive 1 state
    Public Property booPLD1_ContactorDrive1() As Boolean
        Get
            Return m_booPLD1_ContactorDrive1
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ContactorDrive1 = value
        End Set
    End Property

    '  The Interlock PLD1 Contact Monitor 1 state
    Public Property booPLD1_ContactMonitor1() As Boolean
        Get
            Return m_booPLD1_ContactMonitor1
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ContactMonitor1 = value
        End Set
    End Property

    '  The Interlock PLD1 Contact Monitor 2 state
    Public Property booPLD1_ContactMonitor2() As Boolean
        Get
            Return m_booPLD1_ContactMonitor2
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ContactMonitor2 = value
        End Set
    End Property

    '  The Interlock PLD1 Work Chamber Doors Out Alarm state
    Public Property booPLD1_WorkChamberDoorsOutAlarm() As Boolean
        Get
            Return m_booPLD1_WorkChamberDoorsOutAlarm
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_WorkChamberDoorsOutAlarm = value
        End Set
    End Property

    '  The Interlock PLD2 Bulk PSU Enable state
    Public Property booPLD2_BulkPSUEnable() As Boolean
        Get
            Return m_booPLD2_BulkPSUEnable
        End Get
        Set(ByVal value As Boolean)
            m_booPLD2_BulkPSUEnable = value
        End Set
    End Property

    '  The Interlock PLD2 Contactor Drive 2 state
    Public Property booPLD2_ContactorDrive2() As Boolean
        Get
            Return m_booPLD2_ContactorDrive2
        End Get
        Set(ByVal value As Boolean)
            m_booPLD2_ContactorDrive2 = value
        End Set
    End Property

    '  The channel #1 emergency stop input state
    Public Property booEstopChannel1() As Boolean
        Get
            Return m_booEstopChannel1
        End Get
        Set(ByVal value As Boolean)
            m_booEstopChannel1 = value
        End Set
    End Property

    '  The channel #2 emergency stop input state
    Public Property booEstopChannel2() As Boolean
        Get
            Return m_booEstopChannel2
        End Get
        Set(ByVal value As Boolean)
            m_booEstopChannel2 = value
        End Set
    End Property

    '  The channel #1 external interlock input state
    Public Property booExternalInterlockChannel1() As Boolean
        Get
            Return m_booExternalInterlockChannel1
        End Get
        Set(ByVal value As Boolean)
            m_booExternalInterlockChannel1 = value
        End Set
    End Property

    '  The channel #2 external interlock input state
    Public Property booExternalInterlockChannel2() As Boolean
        Get
            Return m_booExternalInterlockChannel2
        End Get
        Set(ByVal value As Boolean)
            m_booExternalInterlockChannel2 = value
        End Set
    End Property

    '  The channel #1 BDI interlock input state
    Public Property booBDIInterlockChannel1() As Boolean
        Get
            Return m_booBDIInterlockChannel1
        End Get
        Set(ByVal value As Boolean)
            m_booBDIInterlockChannel1 = value
        End Set
    End Property

    '  The channel #2 BDI interlock input state
    Public Property booBDIInterlockChannel2() As Boolean
        Get
            Return m_booBDIInterlockChannel2
        End Get
        Set(ByVal value As Boolean)
            m_booBDIInterlockChannel2 = value
        End Set
    End Property

    '  The Keyswitch state
    Public Property booKeyswitch() As Boolean
        Get
            ' booKeyswitch is independent of booPLD1_KeySwitch, and the two can disagree. The same
            ' holds for booEstopResetState and booPLD1_EstopResetState, and for booCoolerInterlock
            ' and booPLD1_CoolerInterlockState. Nothing here reconciles any of these pairs.
            Return m_booKeyswitch
        End Get
        Set(ByVal value As Boolean)
            m_booKeyswitch = value
        End Set
    End Property

    '  The Cooler_Interlock state
    Public Property booCoolerInterlock() As Boolean
        Get
            Return m_booCoolerInterlock
        End Get
        Set(ByVal value As Boolean)
            m_booCoolerInterlock = value
        End Set
    End Property

    '  The Modulator_State  state
    Public Property booModulatorState() As Boolean
        Get
            Return m_booModulatorState
        End Get
        Set(ByVal Value As Boolean)
            m_booModulatorState = Value
        End Set
    End Property

    '  The EStop reset state
    Public Property booEstopResetState() As Boolean
        Get
            Return m_booEstopResetState
        End Get
        Set(ByVal Value As Boolean)
            m_booEstopResetState = Value
        End Set
    End Property

    '  The safety relay state
    Public Property booPiltzState() As Boolean
        Get
            ' booPiltzState and booSafetyRelayState are separate fields, although both are
            ' described as the safety relay state. Setting one leaves the other unchanged, so a
            ' reader only sees what the writer of that same property stored.
            Return m_booPiltzState
        End Get
        Set(ByVal Value As Boolean)
            m_booPiltzState = Value
        End Set
    End Property

    '  The safety relay error state
    Public Property booPiltzError() As Boolean
        Get
            ' booPiltzError and booSafetyRelayError are likewise stored apart. Nothing here copies
            ' one into the other.
            Return m_booPiltzError
        End Get
        Set(ByVal Value As Boolean)
            m_booPiltzError = Value
        End Set
    End Property

    '  The FCMS state
    Public Property booFCMSState() As Boolean
        Get
            Return m_booFCMSState
        End Get
        Set(ByVal Value As Boolean)
            m_booFCMSState = Value
        End Set
    End Property

    '  The safety relay 2 state
    Public Property booSafetyRelay2State() As Boolean
        Get
            Return m_booSafetyRelay2State
        End Get
        Set(ByVal Value As Boolean)
            m_booSafetyRelay2State = Value
        End Set
    End Property

    '  The air conditioner interlock state
    Public Property booAirconInterlockState() As Boolean
        Get
            Return m_booAirconInterlockState
        End Get
        Set(ByVal Value As Boolean)
            m_booAirconInterlockState = Value
        End Set
    End Property

    '  The channel #1 work chamber interlock state
    Public Property booWorkChamberIntChan1() As Boolean
        Get
            Return m_booWorkChamberIntChan1
        End Get
        Set(ByVal Value As Boolean)
            m_booWorkChamberIntChan1 = Value
        End Set
    End Property

    '  The channel #2 work chamber interlock state
    Public Property booWorkChamberIntChan2() As Boolean
        Get
            Return m_booWorkChamberIntChan2
        End Get
        Set(ByVal Value As Boolean)
            m_booWorkChamberIntChan2 = Value
        End Set
    End Property

    '  The fiber over temperature state
    Public Property booFiberOverTemp() As Boolean
        Get
            ' This is stored apart from booPLD1_FiberOverTemperature. Either one can be True while
            ' the other is False.
            Return m_booFiberOverTemp
        End Get
        Set(ByVal Value As Boolean)
            m_booFiberOverTemp = Value
        End Set
    End Property

    '  The FFS interlock state
    Public Property FFSInt() As Boolean
        Get
            ' The backing field is m_booFFS, not a field named after FFSInt as elsewhere in this
            ' class. Search for both names when tracing this value.
            Return m_booFFS
        End Get
        Set(ByVal Value As Boolean)
            m_booFFS = Value
        End Set
    End Property

    '  The cabinet doors open state
    Public Property booCabinetDoorsOpen() As Boolean
        Get
            Return m_booCabinetDoorsOpen
        End Get
        Set(ByVal Value As Boolean)
            m_booCabinetDoorsOpen = Value
        End Set
    End Property

    '  The PSU discharged status
    Public Property booPSUDischargedStatus() As Boolean
        Get
            Return m_booPSUDischargedStatus
        End Get
        Set(ByVal Value As Boolean)
            m_booPSUDischargedStatus = Value
        End Set
    End Property

    '  The PSUs ready status
    Public Property booPSUsReadyStatus() As Boolean
        Get
            Return m_booPSUsReadyStatus
        End Get
        Set(ByVal Value As Boolean)
            m_booPSUsReadyStatus = Value
        End Set
    End Property

    '  The neutral loss interlock state
    Public Property booNeutralLossInterlockState() As Boolean
        Get
            Return m_booNeutralLossInterlockState
        End Get
        Set(ByVal Value As Boolean)
            m_booNeutralLossInterlockState = Value
        End Set
    End Property

    '  The FCMS interlock state
    Public Property booFCMSInterlock() As Boolean
        Get
            ' This is a separate field from booFCMSState. Writing one does not change the other.
            Return m_booFCMSInterlock
        End Get
        Set(ByVal Value As Boolean)
            m_booFCMSInterlock = Value
        End Set
    End Property

    '  The safety relay error state
    Public Property booSafetyRelayError() As Boolean
        Get
            Return m_booSafetyRelayError
        End Get
        Set(ByVal Value As Boolean)
            m_booSafetyRelayError = Value
        End Set
    End Property

    '  The safety relay state
    Public Property booSafetyRelayState() As Boolean
        Get
            Return m_booSafetyRelayState
        End Get
        Set(ByVal Value As Boolean)
            m_booSafetyRelayState = Value
        End Set
    End Property

    '  The power relay state
    Public Property booPowerRelayState() As Boolean
        Get
            Return m_booPowerRelayState
        End Get
        Set(ByVal Value As Boolean)
            m_booPowerRelayState = Value
        End Set
    End Property

    '  The external laser interlock reset state
    Public Property booExternalInterlockResetState() As Boolean
        Get
            Return m_booExternalInterlockResetState
        End Get
        Set(ByVal Value As Boolean)
            m_booExternalInterlockResetState = Value
        End Set
    End Property

    '  The burn back protection enabled state
    Public Property booBurnBackProtectionEnabled() As Boolean
        Get
            Return m_booBurnBackProtectionEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_booBurnBackProtectionEnabled = Value
        End Set
    End Property
    '  The burn back protection sample time
    Public Property intBurnBackProtectionSampleTime() As Short
        Get
            Return m_intBurnBackProtectionSampleTime
        End Get
        Set(ByVal value As Short)
            m_intBurnBackProtectionSampleTime = value
        End Set
    End Property
    '  The burn back protection phase delay
    Public Property sinBurnBackProtectionPhaseDelayTime() As Single
        Get
            Return m_sinBurnBackProtectionPhaseDelayTime
        End Get
        Set(ByVal value As Single)
            m_sinBurnBackProtectionPhaseDelayTime = value
        End Set
    End Property
    '  The burn back protection threshold
    Public Property sinBurnBackProtectionThreshold() As Single
        Get
            Return m_sinBurnBackProtectionThreshold
        End Get
        Set(ByVal value As Single)
            m_sinBurnBackProtectionThreshold = value
        End Set
    End Property
    '  The burn back protection failure count
    Public Property intBurnBackProtectionFailureCount() As Short
        Get
            ' A Short count stops at 32,767. A larger count must be capped or rejected before it
            ' is narrowed.
            Return m_intBurnBackProtectionFailureCount
        End Get
        Set(ByVal value As Short)
            m_intBurnBackProtectionFailureCount = value
        End Set
    End Property
    '  The safe mode recovery pulse count
    Public Property intSafeModeRecoveryPulseCount() As Short
        Get
            Return m_intSafeModeRecoveryPulseCount
        End Get
        Set(ByVal value As Short)
            m_intSafeModeRecoveryPulseCount = value
        End Set
    End Property
    '  The core back reflection protection enabled state
    Public Property booCoreBackReflectionProtectionEnabled() As Boolean
        Get
            Return m_booCoreBackReflectionProtectionEnabled
        End Get
        Set(ByVal Value As Boolean)
            ' This flag is independent of booCmsBackReflectionProtectionEnabled and
            ' booBurnBackProtectionEnabled. Enabling one does not enable the others.
            m_booCoreBackReflectionProtectionEnabled = Value
        End Set
    End Property
    '  The CMS back reflection protection enabled state
    Public Property booCmsBackReflectionProtectionEnabled() As Boolean
        Get
            Return m_booCmsBackReflectionProtectionEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_booCmsBackReflectionProtectionEnabled = Value
        End Set
    End Property
    '  The back reflection protection absorber temperature alarm
    Public Property sinBackReflectionProtectionAbsTempAlarm() As Single
        Get
            Return m_sinBackReflectionProtectionAbsTempAlarm
        End Get
        Set(ByVal value As Single)
            m_sinBackReflectionProtectionAbsTempAlarm = value
        End Set
    End Property
    '  The back reflection protection absorber temperature warning
    Public Property sinBackReflectionProtectionAbsTempWarning() As Single
        Get
            Return m_sinBackReflectionProtectionAbsTempWarning
        End Get
        Set(ByVal value As Single)
            ' This is stored apart from the absorber temperature alarm, and no ordering between
            ' the two is enforced here.
            m_sinBackReflectionProtectionAbsTempWarning = value
        End Set
    End Property
    '  The back reflection protection delta temperature alarm
    Public Property sinBackReflectionProtectionDiffTempAlarm() As Single
        Get
            Return m_sinBackReflectionProtectionDiffTempAlarm
        End Get
        Set(ByVal value As Single)
            m_sinBackReflectionProtectionDiffTempAlarm = value
        End Set
    End Property
    '  The back reflection protection delta temperature warning
    Public Property sinBackReflectionProtectionDiffTempWarning() As Single
        Get
            Return m_sinBackReflectionProtectionDiffTempWarning
        End Get
        Set(ByVal value As Single)
            ' The delta warning and the delta alarm are separate values, and nothing here keeps
            ' the warning below the alarm.
            m_sinBackReflectionProtectionDiffTempWarning = value
        End Set
    End Property
    '  The back reflection protection warning level
    Public Property sinBackReflectionProtectionWarningLevel() As Single
        Get
            Return m_sinBackReflectionProtectionWarningLevel
        End Get
        Set(ByVal value As Single)
            ' This level is unrelated in code to the alarm level and the backstop alarm level.
            ' Each is written on its own, so any order among the three rests with the caller.
            m_sinBackReflectionProtectionWarningLevel = value
        End Set
    End Property
    '  The back reflection protection warning time
    Public Property intBackReflectionProtectionWarningTime() As Short
        Get
            Return m_intBackReflectionProtectionWarningTime
        End Get
        Set(ByVal value As Short)
            m_intBackReflectionProtectionWarningTime = value
        End Set
    End Property
    '  The back reflection protection alarm level
    Public Property sinBackReflectionProtectionAlarmLevel() As Single
        Get
            Return m_sinBackReflectionProtectionAlarmLevel
        End Get
        Set(ByVal value As Single)
            m_sinBackReflectionProtectionAlarmLevel = value
        End Set
    End Property
    '  The back reflection protection alarm time
    Public Property intBackReflectionProtectionAlarmTime() As Short
        Get
            Return m_intBackReflectionProtectionAlarmTime
        End Get
        Set(ByVal value As Short)
            m_intBackReflectionProtectionAlarmTime = value
        End Set
    End Property
    '  The back reflection protection back stop alarm level
    Public Property sinBackReflectionProtectionBackstopAlarmLevel() As Single
        Get
            Return m_sinBackReflectionProtectionBackstopAlarmLevel
        End Get
        Set(ByVal value As Single)
            m_sinBackReflectionProtectionBackstopAlarmLevel = value
        End Set
    End Property
    '  The back reflection protection back stop alarm time
    Public Property intBackReflectionProtectionBackstopAlarmTime() As Short
        Get
            ' The backstop alarm time is a Short like the warning and alarm times, so each stops
            ' at 32,767.
            Return m_intBackReflectionProtectionBackstopAlarmTime
        End Get
        Set(ByVal value As Short)
            m_intBackReflectionProtectionBackstopAlarmTime = value
        End Set
    End Property

    ' The reserved variable parameter value
    Public Property ReservedVariableParamValue() As Double
        Get
            Return m_ReservedVariableParamValue
        End Get
        Set(ByVal Value As Double)
            ' This is kept as a Double. Nothing in this class reads or changes it beyond the plain
            ' get and set.
            m_ReservedVariableParamValue = Value
        End Set
    End Property
    ' The power calibration factor
    Public Property PowerCalibrationFactor() As Double
        Get
            Return m_PowerCalibrationFactor
        End Get
        Set(ByVal Value As Double)
            ' The factor and offset are only stored here. This class does not apply them to any
            ' power value, so a change takes effect only when the code that uses them reads them
            ' again.
            m_PowerCalibrationFactor = Value
        End Set
    End Property
    ' The power calibration offset
    Public Property PowerCalibrationOffset() As Double
        Get
            Return m_PowerCalibrationOffset
        End Get
        Set(ByVal Value As Double)
            m_PowerCalibrationOffset = Value
        End Set
    End Property
    ' The power monitor gain
    Public Property PowerMonitorGain() As Double
        Get
            Return m_PowerMonitorGain
        End Get
        Set(ByVal Value As Double)
            ' The monitor gain and offset are held apart from the calibration factor and offset.
            ' Setting one pair does not alter the other.
            m_PowerMonitorGain = Value
        End Set
    End Property
    ' The power monitor offset
    Public Property PowerMonitorOffset() As Double
        Get
            Return m_PowerMonitorOffset
        End Get
        Set(ByVal Value As Double)
            m_PowerMonitorOffset = Value
        End Set
    End Property
    ' The Temperature Compensation Gain Factor
    Public Property TemperatureCompensationGain() As Double
        Get
            Return m_TemperatureCompensationGain
        End Get
        Set(ByVal Value As Double)
            ' The gain and setpoint are only stored. No compensation is computed in this class.
            m_TemperatureCompensationGain = Value
        End Set
    End Property
    ' The Temperature Compensation Setpoint
    Public Property TemperatureCompensationSetpoint() As Double
        Get
            Return m_TemperatureCompensationSetpoint
        End Get
        Set(ByVal Value As Double)
            m_TemperatureCompensationSetpoint = Value
        End Set
    End Property
    ' The optional Temperature Compensation Variable Temperatures
    Public Property TemperatureCompensationFourTemps() As Byte()
        Get
            ' Arrays are reference types, so the stored array itself is returned, not a copy.
            ' Writing an element through the returned array changes the stored data directly and
            ' never passes through the setter. The getter returns Nothing if no array has been
            ' assigned.
            Return m_TemperatureCompensationFourTemps
        End Get
        Set(ByVal Value() As Byte)
            ' The caller's own array is kept, so later edits the caller makes to it show up here.
            ' Nothing checks that the length is four. Each Byte element can only hold a whole
            ' number from 0 to 255. Setting this property does not touch HighestTemp.
            m_TemperatureCompensationFourTemps = Value
        End Set
    End Property
    ' The maximum Temperature from the TemperatureCompensationFourTemps array
    Public Property HighestTemp() As Double
        Get
            ' This value is not derived here; it is stored separately. For an array holding 20,
            ' 35, 28 and 31 it is meant to be 35. Only the code that sets
            ' TemperatureCompensationFourTemps can keep the two in step, so read on its own it may
            ' be stale.
            Return m_HighestTemp
        End Get
        Set(ByVal Value As Double)
            m_HighestTemp = Value
        End Set
    End Property

End Class
