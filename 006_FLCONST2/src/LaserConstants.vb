'''--------------------------------------------------------------------------------------------
''' Project	 : Laser Control Application
''' Class	 : LaserConstants
''' 
''' -------------------------------------------------------------------------------------------- 
''' <summary>
''' This class contains constants that are used by the laser control classes.
''' </summary>
'''-------------------------------------------------------------------------------------------- 
Public Class LaserConstants

    ' System Constants
    ' ================

    Public Const CMessageTimeout As Short = 5 ' serial message timeout period in seconds
    ''' <summary>
    ''' Counted in milliseconds, while CMessageTimeout above is counted in seconds, so both name a
    ''' five-second span (5 s and 5000 ms) and code that compares or combines them must convert by a
    ''' factor of 1000. As a Short constant it can rise only to 32767, about 32.8 seconds; a larger
    ''' value would not compile with this type.
    ''' </summary>
    Public Const CMessageRateTimer As Short = 5000 ' period of message rate calculations in ms

    ' Parameter Set Constants:
    '   The maximum number of process cycles available
    Public Const cMaxParamSets As Short = 50

    ' the minimum number of process cycles available
    Public Const cMinParamSets As Short = 1

    ' Process Cycle Constants:
    Public Const cMaxProcessCycles As Short = 50
    ''' <summary>
    ''' With cMaxProcessCycles above, a process cycle number lies from 1 to 50 inclusive, so 0 is
    ''' out of range. cMinParamSets and cMaxParamSets give parameter sets the same 1 to 50 range.
    ''' </summary>
    Public Const cMinProcessCycles As Short = 1
    ''' <summary>
    ''' The step count, step duration and step shot limits are all Short constants, so none can go
    ''' past 32767 without a wider type. Products of them do not fit either: 1000 steps × 10000
    ''' shots = 10,000,000, and Short × Short in Visual Basic gives a Short, which raises an
    ''' overflow under the default overflow checking unless the operands are first widened to
    ''' Integer or Long.
    ''' </summary>
    Public Const cMaxProcessCycleSteps As Short = 1000
    Public Const cMaxProcessCycleStepDuration As Short = 10000
    Public Const cMaxProcessCycleStepShots As Short = 10000

    ' Gets the maximum number of lasers that can be used in a system
    Public Const cMaxLaserID As Short = 1

    ' Max number of segments that can be on a user defined shape
    Public Const cMaxUserDefinedShapeSegments As Short = 1000

    ' Gets the maximum number of laser control cards
    Public Const cMaxLaserControlCards As Short = 1
    ' Gets the maximum number of current modulators
    Public Const cMaxCurrentModulators As Short = 6
    ' Gets the maximum number of event logs
    Public Const cMaxEventLogs As Short = 60
    ' Gets the maximum number of laser modules
    Public Const cMaxLaserModules As Short = 31 ' this should eventually be auto-detected by the software

    ' Gets the number of Machine Interface inputs
    Public Const cMachineInterfaceInputCount As Short = 7
    ' Gets the number of Machine Interface outputs
    Public Const cMachineInterfaceOutputCount As Short = 7

    ' Gets the max size of a memory block read
    Public Const cMaxMemoryBlockReadSize As Short = 1024
    ''' <summary>
    ''' A much smaller read size than the general 1024 limit above. A caller sizing a buffer for
    ''' this read needs only two elements, and a loop that splits a request into blocks of
    ''' cMaxMemoryBlockReadSize would take a single pass here.
    ''' </summary>
    Public Const cMaxMemoryReadBlock24VoltMonReadSize As Short = 2

    ' This is the max number of segments in a diode on time histogram
    Public Const cMaxDiodeOnTimeSegments As Short = 30

    ' This is the max number of diagnostic blocks that may be read from a shutter and
    '   is used to re-size the report arrays in the relevant reports
    Public Const cMaxShutterDiagnosticBlocks As Short = 11

    ' Gets the maximum number of current modulator in a HP FL system
    Public Const cMaxHPFLCurrentModulators As Short = 15

    ' The minimum time allowed on the watchdog timer in seconds:
    Public Const cMinWatchdogTimeoutPeriod As Short = 1

    ' The maximum time allowed on the watchdog timer in seconds:
    Public Const cMaxWatchdogTimeoutPeriod As Short = 30

    ' This section contains the definitions for extracting individual bits from a byte
    ' These definitions assume that Bit 0 is the least significant bit and Bit 7 is the
    ' most significant bit.

    Public Const cBit0 As Short = &H1S
    ''' <summary>
    ''' Each cBitN has only bit N set, so its value is 2 to the power N: cBit3 = 8 and cBit7 = 128.
    ''' (value And cBitN) &lt;&gt; 0 tests one bit. For a status byte &amp;H0C (0000 1100), &amp;H0C
    ''' And cBit3 = 8, so bit 3 is set, while &amp;H0C And cBit0 = 0, so bit 0 is clear. A Byte
    ''' combined with these Short masks is widened to Short, so the test works on Byte values
    ''' unchanged.
    ''' </summary>
    Public Const cBit1 As Short = &H2S
    Public Const cBit2 As Short = &H4S
    Public Const cBit3 As Short = &H8S
    Public Const cBit4 As Short = &H10S
    Public Const cBit5 As Short = &H20S
    Public Const cBit6 As Short = &H40S
    Public Const cBit7 As Short = &H80S

    ''' <summary>
    ''' Each multi-bit mask is a run of set bits from the lower bit named to the higher one:
    ''' cBits0To1 = binary 11 = 3, and cBits0To4 = binary 1 1111 = 31. Masks that start at bit 0
    ''' give the field's value directly: &amp;HB6 And cBits0To2 = 6.
    ''' </summary>
    Public Const cBits0To1 As Short = &H3S
    Public Const cBits0To2 As Short = &H7S
    Public Const cBits0To3 As Short = &HFS
    Public Const cBits0To4 As Short = &H1FS
    ''' <summary>
    ''' A mask that does not start at bit 0 leaves the field at its bit position, so reading the
    ''' field as a number needs a right shift by its low bit. For &amp;HB6 (1011 0110), &amp;HB6 And
    ''' &amp;H70 = &amp;H30, and &amp;H30 &gt;&gt; 4 = 3; with cBits5To6 below, the result is
    ''' shifted by 5 and lies in 0 to 3.
    ''' </summary>
    Public Const cBits4To6 As Short = &H70S
    Public Const cBits5To6 As Short = &H60S
    ''' <summary>
    ''' Written without the S suffix, this literal is the Integer 252. It is narrowed to Short by
    ''' the constant declaration, which compiles because 252 fits in Short. It covers bits 2 to 7,
    ''' the bits that cBits0To1 leaves out, so &amp;HFC Or &amp;H03 = &amp;HFF and &amp;HFC And
    ''' &amp;H03 = 0.
    ''' </summary>
    Public Const cBits2To7 As Short = &HFC

    ' This defines the default machine interface input configuration
    Public Shared DefaultMachineInterfaceInputConfiguration() As Byte = {MachineInterfaceInputFunctions.rs_Unused, MachineInterfaceInputFunctions.rs_LaserToStandby, MachineInterfaceInputFunctions.rs_LaserOnCycleStart, _
                                               MachineInterfaceInputFunctions.rs_ProcessCycleStep, MachineInterfaceInputFunctions.rs_Unused, MachineInterfaceInputFunctions.rs_AlarmReset, MachineInterfaceInputFunctions.rs_Unused, MachineInterfaceInputFunctions.rs_TriggerInput}

    ' This defines the default machine interface output configuration
    Public Shared DefaultMachineInterfaceOutputConfiguration() As Byte = {MachineInterfaceOutputFunctions.rs_Unused, MachineInterfaceOutputFunctions.rs_LaserStandby, MachineInterfaceOutputFunctions.rs_LaserOnCycleActive, MachineInterfaceOutputFunctions.rs_RemoteControl, _
                                               MachineInterfaceOutputFunctions.rs_Alarm, MachineInterfaceOutputFunctions.rs_Warning, MachineInterfaceOutputFunctions.rs_EnergyWarning, MachineInterfaceOutputFunctions.rs_ProcessCycleWait}

    ' The following constants specify the limits for the laser parameters

    Public Const MeanPowerTarget_intUnscaledDefault As Integer = 0
    ''' <summary>
    ''' Each of the twenty parameter groups from here down holds the same eleven fields in the same
    ''' order: default, scaled max, scaled min, unscaled max, unscaled min, big and small
    ''' increments, scale factor, update delay, decimal places and units. In every group, unscaled
    ''' max = scaled max × scale factor. Here 50 W × 10 = 500, so one unscaled count stands for 0.1
    ''' W.
    ''' </summary>
    Public Const MeanPowerTarget_sinScaledMaxVal As Single = 50
    Public Const MeanPowerTarget_sinScaledMinVal As Single = 0
    ''' <summary>
    ''' The unscaled maximum is typed Long, while the unscaled minimum and the increments are
    ''' Integer. Comparing one against the other widens the Integer to Long, so a mixed range check
    ''' still compares by value, with no truncation.
    ''' </summary>
    Public Const MeanPowerTarget_lonUnscaledMaxVal As Long = 500
    Public Const MeanPowerTarget_intUnscaledMinVal As Integer = 0
    ''' <summary>
    ''' In every group the big increment is 10 unscaled counts and the small increment is 1. Scaled,
    ''' they step by 10 and 1 divided by the scale factor: here 1.0 W and 0.1 W; for the current
    ''' demands, with factor 100, they are 0.1 A and 0.01 A; for the gains, with factor 1, they are
    ''' 10 and 1.
    ''' </summary>
    Public Const MeanPowerTarget_intUnscaledBigIncrement As Integer = 10
    Public Const MeanPowerTarget_intUnscaledSmallIncrement As Integer = 1
    Public Const MeanPowerTarget_lonScaleFactor As Long = 10
    Public Const MeanPowerTarget_intUpdateDelay As Integer = 2
    ''' <summary>
    ''' In every group the decimal places equal the base-10 logarithm of the scale factor (1 → 0, 10
    ''' → 1, 100 → 2, 10000 → 4, 1000000 → 6). Formatting a scaled value to that many places
    ''' therefore shows each unscaled count exactly: 123 counts / 10 = 12.3 W, shown with one
    ''' decimal.
    ''' </summary>
    Public Const MeanPowerTarget_intDecimalPlaces As Integer = 1
    Public Const MeanPowerTarget_strUnits As String = "W"

    Public Const PeakPowerTarget_intUnscaledDefault As Integer = 0
    ''' <summary>
    ''' The peak power group repeats the mean power limits exactly: 0 to 50 W, 0 to 500 counts, 0.1
    ''' W per count and one decimal place. A change to either group does not carry over to the
    ''' other.
    ''' </summary>
    Public Const PeakPowerTarget_sinScaledMaxVal As Single = 50
    Public Const PeakPowerTarget_sinScaledMinVal As Single = 0
    Public Const PeakPowerTarget_lonUnscaledMaxVal As Long = 500
    Public Const PeakPowerTarget_intUnscaledMinVal As Integer = 0
    Public Const PeakPowerTarget_intUnscaledBigIncrement As Integer = 10
    Public Const PeakPowerTarget_intUnscaledSmallIncrement As Integer = 1
    Public Const PeakPowerTarget_lonScaleFactor As Long = 10
    Public Const PeakPowerTarget_intUpdateDelay As Integer = 2
    Public Const PeakPowerTarget_intDecimalPlaces As Integer = 1
    Public Const PeakPowerTarget_strUnits As String = "W"

    Public Const EnergyTarget_intUnscaledDefault As Integer = 0
    Public Const EnergyTarget_sinScaledMaxVal As Single = 0
    Public Const EnergyTarget_sinScaledMinVal As Single = 0
    Public Const EnergyTarget_lonUnscaledMaxVal As Long = 0
    Public Const EnergyTarget_intUnscaledMinVal As Integer = 0
    Public Const EnergyTarget_intUnscaledBigIncrement As Integer = 10
    Public Const EnergyTarget_intUnscaledSmallIncrement As Integer = 1
    ''' <summary>
    ''' The largest scale factor among the groups except modulation width. One unscaled count is 1 /
    ''' 10000 = 0.0001 J, which matches the four decimal places. Its maximum fields are 0, both
    ''' scaled and unscaled, and 0 × 10000 = 0, so the max = scaled max × scale factor relation
    ''' holds here too.
    ''' </summary>
    Public Const EnergyTarget_lonScaleFactor As Long = 10000
    Public Const EnergyTarget_intUpdateDelay As Integer = 2
    Public Const EnergyTarget_intDecimalPlaces As Integer = 4
    Public Const EnergyTarget_strUnits As String = "J"

    Public Const MeanCurrentDemand_intUnscaledDefault As Integer = 0
    ''' <summary>
    ''' 9.5 A × 100 = 950 counts, so one count is 0.01 A. This is the only limit in these groups
    ''' that is not a whole number. Because 9.5 is 19/2, Single stores it exactly, so comparing a
    ''' Single against it involves no rounding error.
    ''' </summary>
    Public Const MeanCurrentDemand_sinScaledMaxVal As Single = 9.5
    Public Const MeanCurrentDemand_sinScaledMinVal As Single = 0
    Public Const MeanCurrentDemand_lonUnscaledMaxVal As Long = 950
    Public Const MeanCurrentDemand_intUnscaledMinVal As Integer = 0
    Public Const MeanCurrentDemand_intUnscaledBigIncrement As Integer = 10
    Public Const MeanCurrentDemand_intUnscaledSmallIncrement As Integer = 1
    Public Const MeanCurrentDemand_lonScaleFactor As Long = 100
    Public Const MeanCurrentDemand_intUpdateDelay As Integer = 2
    Public Const MeanCurrentDemand_intDecimalPlaces As Integer = 2
    Public Const MeanCurrentDemand_strUnits As String = "A"

    Public Const PeakCurrentDemand_intUnscaledDefault As Integer = 0
    ''' <summary>
    ''' The peak current demand group has the same limits as the mean current demand group: 0 to 9.5
    ''' A, 0 to 950 counts and 0.01 A per count. A change to either group does not carry over to the
    ''' other.
    ''' </summary>
    Public Const PeakCurrentDemand_sinScaledMaxVal As Single = 9.5
    Public Const PeakCurrentDemand_sinScaledMinVal As Single = 0
    Public Const PeakCurrentDemand_lonUnscaledMaxVal As Long = 950
    Public Const PeakCurrentDemand_intUnscaledMinVal As Integer = 0
    Public Const PeakCurrentDemand_intUnscaledBigIncrement As Integer = 10
    Public Const PeakCurrentDemand_intUnscaledSmallIncrement As Integer = 1
    Public Const PeakCurrentDemand_lonScaleFactor As Long = 100
    Public Const PeakCurrentDemand_intUpdateDelay As Integer = 2
    Public Const PeakCurrentDemand_intDecimalPlaces As Integer = 2
    Public Const PeakCurrentDemand_strUnits As String = "A"

    ''' <summary>
    ''' The only nonzero default among the groups: 10 unscaled counts. With scale factor 1000000,
    ''' that is 10 / 1000000 = 0.00001 in the "S" unit, shown to six decimals as 0.000010. The 1
    ''' scaled maximum maps to 1,000,000 counts, so one count is a millionth of the unit.
    ''' </summary>
    Public Const ModulationWidth_intUnscaledDefault As Integer = 10
    Public Const ModulationWidth_sinScaledMaxVal As Single = 1
    Public Const ModulationWidth_sinScaledMinVal As Single = 0
    Public Const ModulationWidth_lonUnscaledMaxVal As Long = 1000000
    Public Const ModulationWidth_intUnscaledMinVal As Integer = 1
    Public Const ModulationWidth_intUnscaledBigIncrement As Integer = 10
    Public Const ModulationWidth_intUnscaledSmallIncrement As Integer = 1
    Public Const ModulationWidth_lonScaleFactor As Long = 1000000
    Public Const ModulationWidth_intUpdateDelay As Integer = 2
    Public Const ModulationWidth_intDecimalPlaces As Integer = 6
    Public Const ModulationWidth_strUnits As String = "S"

    Public Const ModulationFrequency_intUnscaledDefault As Integer = 0
    Public Const ModulationFrequency_sinScaledMaxVal As Single = 50000
    Public Const ModulationFrequency_sinScaledMinVal As Single = 0
    ''' <summary>
    ''' 50000 Hz × 100 = 5,000,000 counts, so the resolution is 0.01 Hz. This unscaled maximum is
    ''' too large for Short but fits Integer. Like every unscaled maximum it is declared Long, so
    ''' widening the range would not hit a type limit first.
    ''' </summary>
    Public Const ModulationFrequency_lonUnscaledMaxVal As Long = 5000000
    Public Const ModulationFrequency_intUnscaledMinVal As Integer = 0
    Public Const ModulationFrequency_intUnscaledBigIncrement As Integer = 10
    Public Const ModulationFrequency_intUnscaledSmallIncrement As Integer = 1
    Public Const ModulationFrequency_lonScaleFactor As Long = 100
    Public Const ModulationFrequency_intUpdateDelay As Integer = 2
    Public Const ModulationFrequency_intDecimalPlaces As Integer = 2
    Public Const ModulationFrequency_strUnits As String = "Hz"

    Public Const RampUpTime_intUnscaledDefault As Integer = 0
    ''' <summary>
    ''' 10 S × 100 = 1000 counts, so one count is 0.01 S. The ramp-down group and the parameter set
    ''' change ramp group below use exactly the same limits.
    ''' </summary>
    Public Const RampUpTime_sinScaledMaxVal As Single = 10
    Public Const RampUpTime_sinScaledMinVal As Single = 0
    Public Const RampUpTime_lonUnscaledMaxVal As Long = 1000
    Public Const RampUpTime_intUnscaledMinVal As Integer = 0
    Public Const RampUpTime_intUnscaledBigIncrement As Integer = 10
    Public Const RampUpTime_intUnscaledSmallIncrement As Integer = 1
    Public Const RampUpTime_lonScaleFactor As Long = 100
    Public Const RampUpTime_intUpdateDelay As Integer = 2
    Public Const RampUpTime_intDecimalPlaces As Integer = 2
    Public Const RampUpTime_strUnits As String = "S"

    Public Const RampDownTime_intUnscaledDefault As Integer = 0
    Public Const RampDownTime_sinScaledMaxVal As Single = 10
    Public Const RampDownTime_sinScaledMinVal As Single = 0
    Public Const RampDownTime_lonUnscaledMaxVal As Long = 1000
    Public Const RampDownTime_intUnscaledMinVal As Integer = 0
    Public Const RampDownTime_intUnscaledBigIncrement As Integer = 10
    Public Const RampDownTime_intUnscaledSmallIncrement As Integer = 1
    Public Const RampDownTime_lonScaleFactor As Long = 100
    Public Const RampDownTime_intUpdateDelay As Integer = 2
    Public Const RampDownTime_intDecimalPlaces As Integer = 2
    Public Const RampDownTime_strUnits As String = "S"

    ''' <summary>
    ''' In these constants, this group comes right after the two ramp groups. In
    ''' ParameterLimitsReportArrayIndexes, however, its eleven slots come last (209 to 219), after
    ''' SegmentDuration. A slot number therefore cannot be worked out from the order of the constant
    ''' groups here.
    ''' </summary>
    Public Const ParameterSetChangeRampTime_intUnscaledDefault As Integer = 0
    Public Const ParameterSetChangeRampTime_sinScaledMaxVal As Single = 10
    Public Const ParameterSetChangeRampTime_sinScaledMinVal As Single = 0
    Public Const ParameterSetChangeRampTime_lonUnscaledMaxVal As Long = 1000
    Public Const ParameterSetChangeRampTime_intUnscaledMinVal As Integer = 0
    Public Const ParameterSetChangeRampTime_intUnscaledBigIncrement As Integer = 10
    Public Const ParameterSetChangeRampTime_intUnscaledSmallIncrement As Integer = 1
    Public Const ParameterSetChangeRampTime_lonScaleFactor As Long = 100
    Public Const ParameterSetChangeRampTime_intUpdateDelay As Integer = 2
    Public Const ParameterSetChangeRampTime_intDecimalPlaces As Integer = 2
    Public Const ParameterSetChangeRampTime_strUnits As String = "S"

    Public Const PeakPropGain_intUnscaledDefault As Integer = 0
    ''' <summary>
    ''' The scale factor is 1, so the scaled and unscaled values are the same number, 0 to 1000,
    ''' with no decimal places and an empty unit string. The same holds for all six gain groups:
    ''' peak and mean proportional, integral and derivative.
    ''' </summary>
    Public Const PeakPropGain_sinScaledMaxVal As Single = 1000
    Public Const PeakPropGain_sinScaledMinVal As Single = 0
    Public Const PeakPropGain_lonUnscaledMaxVal As Long = 1000
    Public Const PeakPropGain_intUnscaledMinVal As Integer = 0
    Public Const PeakPropGain_intUnscaledBigIncrement As Integer = 10
    Public Const PeakPropGain_intUnscaledSmallIncrement As Integer = 1
    Public Const PeakPropGain_lonScaleFactor As Long = 1
    Public Const PeakPropGain_intUpdateDelay As Integer = 2
    Public Const PeakPropGain_intDecimalPlaces As Integer = 0
    Public Const PeakPropGain_strUnits As String = ""

    Public Const PeakIntegGain_intUnscaledDefault As Integer = 0
    Public Const PeakIntegGain_sinScaledMaxVal As Single = 1000
    Public Const PeakIntegGain_sinScaledMinVal As Single = 0
    Public Const PeakIntegGain_lonUnscaledMaxVal As Long = 1000
    Public Const PeakIntegGain_intUnscaledMinVal As Integer = 0
    Public Const PeakIntegGain_intUnscaledBigIncrement As Integer = 10
    Public Const PeakIntegGain_intUnscaledSmallIncrement As Integer = 1
    Public Const PeakIntegGain_lonScaleFactor As Long = 1
    Public Const PeakIntegGain_intUpdateDelay As Integer = 2
    Public Const PeakIntegGain_intDecimalPlaces As Integer = 0
    Public Const PeakIntegGain_strUnits As String = ""

    Public Const PeakDerivGain_intUnscaledDefault As Integer = 0
    Public Const PeakDerivGain_sinScaledMaxVal As Single = 1000
    Public Const PeakDerivGain_sinScaledMinVal As Single = 0
    Public Const PeakDerivGain_lonUnscaledMaxVal As Long = 1000
    Public Const PeakDerivGain_intUnscaledMinVal As Integer = 0
    Public Const PeakDerivGain_intUnscaledBigIncrement As Integer = 10
    Public Const PeakDerivGain_intUnscaledSmallIncrement As Integer = 1
    Public Const PeakDerivGain_lonScaleFactor As Long = 1
    Public Const PeakDerivGain_intUpdateDelay As Integer = 2
    Public Const PeakDerivGain_intDecimalPlaces As Integer = 0
    Public Const PeakDerivGain_strUnits As String = ""

    Public Const MeanPropGain_intUnscaledDefault As Integer = 0
    Public Const MeanPropGain_sinScaledMaxVal As Single = 1000
    Public Const MeanPropGain_sinScaledMinVal As Single = 0
    Public Const MeanPropGain_lonUnscaledMaxVal As Long = 1000
    Public Const MeanPropGain_intUnscaledMinVal As Integer = 0
    Public Const MeanPropGain_intUnscaledBigIncrement As Integer = 10
    Public Const MeanPropGain_intUnscaledSmallIncrement As Integer = 1
    Public Const MeanPropGain_lonScaleFactor As Long = 1
    Public Const MeanPropGain_intUpdateDelay As Integer = 2
    Public Const MeanPropGain_intDecimalPlaces As Integer = 0
    Public Const MeanPropGain_strUnits As String = ""

    Public Const MeanIntegGain_intUnscaledDefault As Integer = 0
    Public Const MeanIntegGain_sinScaledMaxVal As Single = 1000
    Public Const MeanIntegGain_sinScaledMinVal As Single = 0
    Public Const MeanIntegGain_lonUnscaledMaxVal As Long = 1000
    Public Const MeanIntegGain_intUnscaledMinVal As Integer = 0
    Public Const MeanIntegGain_intUnscaledBigIncrement As Integer = 10
    Public Const MeanIntegGain_intUnscaledSmallIncrement As Integer = 1
    Public Const MeanIntegGain_lonScaleFactor As Long = 1
    Public Const MeanIntegGain_intUpdateDelay As Integer = 2
    Public Const MeanIntegGain_intDecimalPlaces As Integer = 0
    Public Const MeanIntegGain_strUnits As String = ""

    Public Const MeanDerivGain_intUnscaledDefault As Integer = 0
    Public Const MeanDerivGain_sinScaledMaxVal As Single = 1000
    Public Const MeanDerivGain_sinScaledMinVal As Single = 0
    Public Const MeanDerivGain_lonUnscaledMaxVal As Long = 1000
    Public Const MeanDerivGain_intUnscaledMinVal As Integer = 0
    Public Const MeanDerivGain_intUnscaledBigIncrement As Integer = 10
    Public Const MeanDerivGain_intUnscaledSmallIncrement As Integer = 1
    Public Const MeanDerivGain_lonScaleFactor As Long = 1
    Public Const MeanDerivGain_intUpdateDelay As Integer = 2
    Public Const MeanDerivGain_intDecimalPlaces As Integer = 0
    Public Const MeanDerivGain_strUnits As String = ""

    Public Const HighPowerTrip_intUnscaledDefault As Integer = 0
    ''' <summary>
    ''' A trip level reaches 55 W × 10 = 550 counts, which is above the 50 W (500 count) maximum of
    ''' the mean and peak power targets. A high power trip can therefore be set above any target the
    ''' limits admit.
    ''' </summary>
    Public Const HighPowerTrip_sinScaledMaxVal As Single = 55
    Public Const HighPowerTrip_sinScaledMinVal As Single = 0
    Public Const HighPowerTrip_lonUnscaledMaxVal As Long = 550
    Public Const HighPowerTrip_intUnscaledMinVal As Integer = 0
    Public Const HighPowerTrip_intUnscaledBigIncrement As Integer = 10
    Public Const HighPowerTrip_intUnscaledSmallIncrement As Integer = 1
    Public Const HighPowerTrip_lonScaleFactor As Long = 10
    Public Const HighPowerTrip_intUpdateDelay As Integer = 2
    Public Const HighPowerTrip_intDecimalPlaces As Integer = 1
    Public Const HighPowerTrip_strUnits As String = "W"

    Public Const LowPowerTrip_intUnscaledDefault As Integer = 0
    ''' <summary>
    ''' The low power trip group has the same 0 to 55 W range, 0 to 550 counts and 0.1 W per count
    ''' as the high power trip group. No constant here orders the two trip levels against each
    ''' other.
    ''' </summary>
    Public Const LowPowerTrip_sinScaledMaxVal As Single = 55
    Public Const LowPowerTrip_sinScaledMinVal As Single = 0
    Public Const LowPowerTrip_lonUnscaledMaxVal As Long = 550
    Public Const LowPowerTrip_intUnscaledMinVal As Integer = 0
    Public Const LowPowerTrip_intUnscaledBigIncrement As Integer = 10
    Public Const LowPowerTrip_intUnscaledSmallIncrement As Integer = 1
    Public Const LowPowerTrip_lonScaleFactor As Long = 10
    Public Const LowPowerTrip_intUpdateDelay As Integer = 2
    Public Const LowPowerTrip_intDecimalPlaces As Integer = 1
    Public Const LowPowerTrip_strUnits As String = "W"

    Public Const SegmentEndPoint_intUnscaledDefault As Integer = 0
    ''' <summary>
    ''' 100 % × 10 = 1000 counts, so one count is 0.1 %, shown with one decimal place.
    ''' </summary>
    Public Const SegmentEndPoint_sinScaledMaxVal As Single = 100
    Public Const SegmentEndPoint_sinScaledMinVal As Single = 0
    Public Const SegmentEndPoint_lonUnscaledMaxVal As Long = 1000
    Public Const SegmentEndPoint_intUnscaledMinVal As Integer = 0
    Public Const SegmentEndPoint_intUnscaledBigIncrement As Integer = 10
    Public Const SegmentEndPoint_intUnscaledSmallIncrement As Integer = 1
    Public Const SegmentEndPoint_lonScaleFactor As Long = 10
    Public Const SegmentEndPoint_intUpdateDelay As Integer = 2
    Public Const SegmentEndPoint_intDecimalPlaces As Integer = 1
    Public Const SegmentEndPoint_strUnits As String = "%"

    Public Const SegmentDuration_intUnscaledDefault As Integer = 0
    ''' <summary>
    ''' 65535 is the largest 16-bit unsigned value. With scale factor 1, the scaled and unscaled
    ''' values are the same, with no decimals and no unit string. As a Single it is exact, since
    ''' every whole number up to 2^24 is.
    ''' </summary>
    Public Const SegmentDuration_sinScaledMaxVal As Single = 65535
    Public Const SegmentDuration_sinScaledMinVal As Single = 0
    Public Const SegmentDuration_lonUnscaledMaxVal As Long = 65535
    Public Const SegmentDuration_intUnscaledMinVal As Integer = 0
    Public Const SegmentDuration_intUnscaledBigIncrement As Integer = 10
    Public Const SegmentDuration_intUnscaledSmallIncrement As Integer = 1
    Public Const SegmentDuration_lonScaleFactor As Long = 1
    Public Const SegmentDuration_intUpdateDelay As Integer = 2
    Public Const SegmentDuration_intDecimalPlaces As Integer = 0
    Public Const SegmentDuration_strUnits As String = ""

    ' Specifies the index of the items in the advanced laser mode report:
    Public Enum AdvancedLaserModeReportArrayIndexes

        LowPowerModeEnabled = 0
        LowPowerModeModuleIds = 1
        TempCompEnabled = 2
        SimmerLevel = 3
        SimmerLevelMem = 4

        ''' <summary>
        ''' One past the last slot (SimmerLevelMem, 4), so it equals the number of slots. A loop For
        ''' i = 0 To this value - 1 visits each slot once. Dim a(n) creates n + 1 elements, so an
        ''' array dimensioned with this value as its upper bound has one spare element. The other
        ''' Maximum…Index members below follow the same one-past-the-last rule, except in
        ''' RunTimersReportArrayIndexes.
        ''' </summary>
        MaximumAdvancedLaserModeReportArrayIndex = 5
    End Enum
    ' The build configuration enum:
    Public Enum BuildConfiguration
        ''' <summary>
        ''' Build numbers 0 to 3 carry rs_ names. Values 4 and 5 are also used by
        ''' Laser129_32_Configuration for OPO_2_ALL_4 and OPO_2_ALL_8, so a raw build number can
        ''' only be read against the enum it came with.
        ''' </summary>
        rs_Rack = 0
        rs_Cabinet = 1
        rs_Cased = 2
        rs_FVCU = 3
        ' Builds no laser reports (0 to 3 are its build numbers): a test against them never holds.
        cInternalDualControl = 4
        cRemoteTouch = 5
    End Enum

    ''' <summary>
    ''' Three modes, each with a second c-prefixed name sharing its value. In a Select Case that
    ''' lists both Normal and cNormalOutput, only the first matching Case ever runs. A BurstModes
    ''' variable that is never assigned holds 0, which is Normal.
    ''' </summary>
    Public Enum BurstModes

        Normal = 0
        Timed = 1
        Shots = 2
        cNormalOutput = Normal
        cBurstTimed = Timed
        cBurstShots = Shots
    End Enum

    ' Specifies the index of the comms config items in the report:
    Public Enum CommsConfigReportArrayIndexes

        ''' <summary>
        ''' Slots 0 and 1 hold the serial watchdog settings and slots 2 to 8 the TCP/IP ones.
        ''' MaximumCommsConfigReportArrayIndex (9) is one past the last slot.
        ''' </summary>
        SerialWatchdogEnabledStateArrayIndex = 0
        SerialWatchdogTimeoutPeriodArrayIndex = 1
        TCPIPWatchdogEnabledStateArrayIndex = 2
        TCPIPWatchdogTimeoutPeriodArrayIndex = 3
        TCPIPAddressModeArrayIndex = 4
        TCPIPFixedModeAddressArrayIndex = 5
        TCPIPSubnetMaskArrayIndex = 6
        TCPIPDefaultGatewayArrayIndex = 7
        TCPIPHostPortAddress1ArrayIndex = 8

        MaximumCommsConfigReportArrayIndex = 9
    End Enum
    ' Specifies the possible communication error codes:
    Public Enum CommunicationsErrorCode

        ''' <summary>
        ''' Codes 11 to 16. ConnectionErrorCode also uses 11, for NoNetworkAdapterFound, so a bare
        ''' 11 does not say which failure occurred without its enum. InvalidMessageResponse is a
        ''' second name for 12.
        ''' </summary>
        ChecksumError = 11
        InvalidMessage = 12
        MessageFailed = 13
        MessageTimeout = 14
        WrongLaserReplied = 15
        UnknownError = 16
        InvalidMessageResponse = InvalidMessage
    End Enum
    ' Specifies the possible laser response messages:
    Public Enum CommunicationsResponseFlags

        ''' <summary>
        ''' Zero is success. The nonzero codes are grouped by their high nibble: &amp;H01 to
        ''' &amp;H08 for an item not recognised, &amp;H2x for range and length, &amp;H3x for mode
        ''' and state, &amp;H4x for hardware not configured, &amp;H5x for shapes, &amp;H6x for
        ''' process cycles, then &amp;HFE and &amp;HFF. (flag And &amp;HF0) gives the group, so
        ''' &amp;H21 And &amp;HF0 = &amp;H20.
        ''' </summary>
        Success = &H0S

        ' General specific 0x01 - 0x1f
        ZoneNotRecognised = &H1S
        DeviceNotRecognised = &H2S
        ShapeNotRecognised = &H3S
        SetNotRecognised = &H4S
        CycleNotRecognised = &H5S
        ParameterNotRecognised = &H6S
        InterfaceNotRecognised = &H7S
        SignalNotRecognised = &H8S

        ' set param retval
        IndexOutOfRange = &H20S
        ParameterOutOfRange = &H21S
        SegmentOutOfRange = &H22S
        IncorrectCommandLength = &H23S

        ''' <summary>
        ''' The mode and state replies sit in the &amp;H30 group, apart from the &amp;H20 range
        ''' group, so a reply of &amp;H31 means the command was understood but refused in the
        ''' laser's current state, not that a value was out of range.
        ''' </summary>
        LaserInIncorrectMode = &H30S
        LaserInIncorrectState = &H31S
        ModulatorNotConfigured = &H40S
        ShutterNotConfigured = &H41S
        SafetyCardNotConfigured = &H42S

        ' Config validation cmd and IDL Edit
        ShapeInUse = &H50S

        ' IDL Edit
        NoSegmentDataAssociatedWithShape = &H51S
        ShapeNotCompatibleWithParameterSet = &H52S
        ProcessCycleInUse = &H60S
        ProcessCycleEmpty = &H61S
        ''' <summary>
        ''' The two highest byte values. With the S suffix, &amp;HFFS is the Short 255, not -1 (only
        ''' &amp;HFFFFS would be -1), so these codes compare equal to a reply byte widened to Short.
        ''' </summary>
        DataError = &HFES
        UnknownCommand = &HFFS
    End Enum
    ' Specifies the index of the configuration items in the report:
    Public Enum ConfigurationReportArrayIndexes

        ''' <summary>
        ''' Slots 0 to 27, with MaximumConfigurationReportArrayIndex (28) one past the end. From
        ''' strLaserName on, each slot also has a name with a type prefix (str, by, sho, sin, int,
        ''' boo) that gives the same index. ShuddersFittedArrayIndex (27) is the one slot without
        ''' such a name.
        ''' </summary>
        LaserNameArrayIndex = 0
        LaserStyleArrayIndex = 1
        SerialNumberArrayIndex = 2
        MACAddressArrayIndex = 3
        MaxOutputPowerArrayIndex = 4
        OutputPowerHeadroomArrayIndex = 5
        OutputThresholdArrayIndex = 6
        ''' <summary>
        ''' The current calibration trio sits at slots 7 to 9 and the initial trio at 10 to 12.
        ''' ProtectedVariableZoneParameters numbers the initial trio 1 to 3 and the current trio 4
        ''' to 6, the reverse order. No fixed offset converts one numbering into the other: current
        ''' max diode current is 4 there but 7 here.
        ''' </summary>
        CurrentMaxDiodeCurrentArrayIndex = 7
        CurrentDiodeCalibrationGraphGradientArrayIndex = 8
        CurrentDiodeCalibrationGraphYAxisInterceptArrayIndex = 9
        InitialMaxDiodeCurrentArrayIndex = 10
        InitialDiodeCalibrationGraphGradientArrayIndex = 11
        InitialDiodeCalibrationGraphYAxisInterceptArrayIndex = 12
        AbsoluteMaxDiodeCurrentArrayIndex = 13
        MaxModulatorCurrentArrayIndex = 14
        NumberOfModulatorsArrayIndex = 15
        vhpConfigurationArrayIndex = 16
        BuildConfigurationArrayIndex = 17
        WaterCooledArrayIndex = 18
        FibrePierceEnabledArrayIndex = 19
        FibrePierceScaleFactorArrayIndex = 20
        HiCaseTempAlarmArrayIndex = 21
        HiCaseTempWarningArrayIndex = 22
        SpareTempAlarmArrayIndex = 23
        SpareTempWarningArrayIndex = 24
        PointingDiodeFittedArrayIndex = 25
        FanFittedArrayIndex = 26
        ShuddersFittedArrayIndex = 27
        MaximumConfigurationReportArrayIndex = 28
        ''' <summary>
        ''' The prefixed names below are listed in a different order from the slots above:
        ''' sinMaxModulatorCurrent comes late but is slot 14. Each takes its value by naming the
        ''' base member, so renumbering a base member moves its prefixed name with it.
        ''' </summary>
        strLaserName = LaserNameArrayIndex
        byLaserStyle = LaserStyleArrayIndex
        strSerialNumber = SerialNumberArrayIndex
        strMACAddress = MACAddressArrayIndex
        shoMaximumLaserPower = MaxOutputPowerArrayIndex
        shoOutputPowerHeadroom = OutputPowerHeadroomArrayIndex
        sinOutputThreshold = OutputThresholdArrayIndex
        sinMaxDiodeCurrent = CurrentMaxDiodeCurrentArrayIndex
        sinInitialMaxDiodeCurrent = InitialMaxDiodeCurrentArrayIndex
        sinAbsoluteMaxDiodeCurrent = AbsoluteMaxDiodeCurrentArrayIndex
        sinCurrentDiodeCalibrationGraphGradient = CurrentDiodeCalibrationGraphGradientArrayIndex
        sinCurrentDiodeCalibrationGraphYAxisIntercept = CurrentDiodeCalibrationGraphYAxisInterceptArrayIndex
        sinInitialDiodeCalibrationGraphGradient = InitialDiodeCalibrationGraphGradientArrayIndex
        sinInitialDiodeCalibrationGraphYAxisIntercept = InitialDiodeCalibrationGraphYAxisInterceptArrayIndex
        intNumberOfModulators = NumberOfModulatorsArrayIndex
        intVHPSetting = vhpConfigurationArrayIndex
        intBuildConfiguration = BuildConfigurationArrayIndex
        sinMaxModulatorCurrent = MaxModulatorCurrentArrayIndex
        booWaterCooled = WaterCooledArrayIndex
        booFibrePierceEnabled = FibrePierceEnabledArrayIndex
        sinFibrePierceScaleFactor = FibrePierceScaleFactorArrayIndex
        sinCaseTemperatureHiAlarm = HiCaseTempAlarmArrayIndex
        sinCaseTemperatureHiWarning = HiCaseTempWarningArrayIndex
        sinSpareTemperatureHiAlarm = SpareTempAlarmArrayIndex
        sinSpareTemperatureHiWarning = SpareTempWarningArrayIndex
        booPointingDiodeFitted = PointingDiodeFittedArrayIndex
        booFanFitted = FanFittedArrayIndex
    End Enum
    ' Specifies the listener on the end of the serial link:
    Public Enum ConnectedTo

        ''' <summary>
        ''' Two listeners: 0 for the laser and 1 for the OEM laser module. A ConnectedTo variable
        ''' that is never assigned holds 0, which is Laser.
        ''' </summary>
        Laser = &H0S
        OEMLaserModule = &H1S
    End Enum
    ' Specifies the possible laser connection failure codes:
    Public Enum ConnectionErrorCode

        ''' <summary>
        ''' Codes 1 to 11, starting at 1, so 0 is not a failure code here. NoEthernetPortOpen (9) to
        ''' NoNetworkAdapterFound (11) come after UnknownError (8), so a test such as code &gt;=
        ''' UnknownError also matches them.
        ''' </summary>
        NoSerialPortOpen = 1
        FailedToOpenSerialPort = 2
        SerialPortAlreadyOpen = 3
        LaserNotSupported = 4
        LaserNotConnected = 5
        LaserNotRecognised = 6
        SerialCommunicationsDllMissing = 7
        UnknownError = 8
        NoEthernetPortOpen = 9
        ModuleNotResponding = 10
        NoNetworkAdapterFound = 11
    End Enum

    ' Specifies the devices within the Flash control card control zone:
    Public Enum ControlZoneDevices

        ''' <summary>
        ''' Each device number 1 to 7 is one more than the matching slot in
        ''' FLCCControlCardReportArrayIndexes: Board 1 goes with HardwareRev 0, DSP 2 with slot 1,
        ''' and FlashMemory 7 with FLCCFlashMemoryDeviceArrayIndex 6. So slot = device - 1.
        ''' </summary>
        Board = 1
        DSP = 2
        FPGA = 3
        InterlockPLD1 = 4
        InterlockPLD2 = 5
        DecodePLD = 6
        FlashMemory = 7
        ''' <summary>
        ''' Aliases that reuse the seven device numbers. Board (1) alone also carries
        ''' bytHardwareRevision, ControlZonePIC, POWER_SUPPLY and laserPowerSupply, so these names
        ''' cannot be told apart once they are stored as a number.
        ''' </summary>
        bytHardwareRevision = Board
        ControlZonePIC = Board
        bytDSP = DSP
        ControlZoneDSP = DSP
        laserMainController = DSP
        bytFPGA = FPGA
        ControlZoneFPGA = FPGA
        ControlZoneInterlockPLD1 = InterlockPLD1
        ControlZoneInterlockPLD2 = InterlockPLD2
        ControlZonePLD = DecodePLD
        ControlZoneStatusRegister = FlashMemory
        Memory_Channel = FlashMemory
        POWER_SUPPLY = Board
        laserPowerSupply = Board
    End Enum
    ' Specifies the digital IO blocks:
    Public Enum DigitalIOBlocks

        ''' <summary>
        ''' One block, numbered 1, with three names. A DigitalIOBlocks variable that is never
        ''' assigned holds 0, which is none of them.
        ''' </summary>
        MachineInterface = 1
        BlockMachineInterface = MachineInterface
        dbButtonInputsIOblock1 = MachineInterface
    End Enum

    ' Specifies the discrete parameters within a parameter set:
    Public Enum DiscreteParameterSetParameters

        ''' <summary>
        ''' Numbered 1 to 7 with no 0 member, so a DiscreteParameterSetParameters variable that is
        ''' never assigned holds a value matching no parameter.
        ''' </summary>
        ExternalPowerControlEnabled = 1
        ExternalTriggerSourceEnabled = 2
        ClosedLoopEnabled = 3
        MeanPowerVariModeEnabled = 4
        MaxOutputPowerEPCModeEnabled = 5
        EdgeTriggeredTriggerModeEnabled = 6
        FibrePierceEnabled = 7
    End Enum
    ' Specifies the parameters within the discrete laser zone:
    Public Enum DiscreteZoneParameters

        ''' <summary>
        ''' The zero value, so it is also what a DiscreteZoneParameters variable holds before any
        ''' assignment.
        ''' </summary>
        NoParameter = &H0S
        ' Discrete parameters 1 and 2 of the laser control zone, as the decoder reads them back.
        DB_LaserControlPrimaryComsState = 1
        DB_LaserControlPrimaryLockState = 2
    End Enum
    ' Specifies the index of the flash control cards items in the report:
    Public Enum FLCCControlCardReportArrayIndexes

        ''' <summary>
        ''' Slots 0 to 6, with MaximumFLCCControlCardReportArrayIndex (7) one past the end. The
        ''' short names from HardwareRev on cover slots 0 to 5. FLCCFlashMemoryDeviceArrayIndex (6)
        ''' has no short name.
        ''' </summary>
        FLCCHardwareRevArrayIndex = 0
        FLCCDSPSoftwareArrayIndex = 1
        FLCCFPGASoftwareArrayIndex = 2
        FLCCInterlockPLD1SoftwareArrayIndex = 3
        FLCCInterlockPLD2SoftwareArrayIndex = 4
        FLCCDecodePLDSoftwareArrayIndex = 5
        FLCCFlashMemoryDeviceArrayIndex = 6

        MaximumFLCCControlCardReportArrayIndex = 7
        HardwareRev = FLCCHardwareRevArrayIndex
        DSPSoftware = FLCCDSPSoftwareArrayIndex
        FPGASoftware = FLCCFPGASoftwareArrayIndex
        InterlockPLD1Software = FLCCInterlockPLD1SoftwareArrayIndex
        InterlockPLD2Software = FLCCInterlockPLD2SoftwareArrayIndex
        DecodePLDSoftware = FLCCDecodePLDSoftwareArrayIndex
    End Enum
    ' Specifies the index of the current modulator items in the report:
    Public Enum FLCMControlCardReportArrayIndexes

        ''' <summary>
        ''' Two slots, each one below its device number in ModulatorZoneDevices: Board 1 goes with
        ''' HardwareRev 0 and PIC 2 with PICFirmware 1.
        ''' </summary>
        FLCMHardwareRevArrayIndex = 0
        FLCMPICSoftwareArrayIndex = 1

        MaximumFLCMControlCardReportArrayIndex = 2
        HardwareRev = FLCMHardwareRevArrayIndex
        PICFirmware = FLCMPICSoftwareArrayIndex
    End Enum
    ' Specifies a feature status setting:
    Public Enum FeatureStatus

        ''' <summary>
        ''' Enabled is 1 here, not the 255 of OnOffStates.OnState, even though both enums have
        ''' True_On and False_Off. FeatureStatus.True_On = 1 while OnOffStates.True_On = 255, so a
        ''' raw 255 matches no FeatureStatus member and a raw 1 matches no OnOffStates member.
        ''' </summary>
        Disabled = 0
        Enabled = 1
        True_On = Enabled
        False_Off = Disabled
        featureEnabled = Enabled
        Disable = Disabled
        cFeatureOn = Enabled
        cFeatureOff = Disabled
        cDemandEnabled = Enabled
        enEnabled = Enabled
        enDisabled = Disabled
        FeatureEnable = Enabled
        FeatureDisable = Disabled
        wEnabled = Enabled
        wDisabled = Disabled
        Present = Enabled
        Absent = Disabled
    End Enum
    ' Specifies the index of the items in the interlock status report:
    Public Enum InterlockStatsReportArrayIndexes

        ''' <summary>
        ''' Slots 0 to 29 carry PLD1 names, 30 and 31 carry PLD2 names, and 32 to 59 have no prefix.
        ''' MaximumInterlockStatsReportArrayIndex (60) is one past the end. The …Index names from
        ''' AirConditioningInterlockIndex on are aliases and add no slots.
        ''' </summary>
        PLD1EmergencyStopStateStatusArrayIndex = 0
        PLD1ExternalInterlockStateStatusArrayIndex = 1
        PLD1WorkChamberDoorsStateStatusArrayIndex = 2
        PLD1FiberContinuityStatusArrayIndex = 3
        PLD1FiberOverTemperatureStatusArrayIndex = 4
        PLD1KeySwitchStatusArrayIndex = 5
        PLD1EmergencyStopContactWarningStatusArrayIndex = 6
        PLD1ExternalInterlockWarningStatusArrayIndex = 7
        PLD1WorkChamberDoorsContactWarningStatusArrayIndex = 8
        PLD1Modulator1FaultStatusArrayIndex = 9
        PLD1Modulator2FaultStatusArrayIndex = 10
        PLD1Modulator1OverTemperatureStatusArrayIndex = 11
        PLD1Modulator2OverTemperatureStatusArrayIndex = 12
        PLD1EmergencyStopContactorFaultStatusArrayIndex = 13
        PLD1ExternalInterlockContactorFaultStatusArrayIndex = 14
        PLD1WorkChamberDoorContactorFaultStatusArrayIndex = 15
        PLD1ContactorFaultStatusArrayIndex = 16
        PLD1BulkPSUDumpFaultStatusArrayIndex = 17
        PLD1ExternalPSUDisableStatusArrayIndex = 18
        PLD1BulkPSUDischargedStatusArrayIndex = 19
        PLD1BulkPSUsAllOnStatusArrayIndex = 20
        PLD1CoolerInterlockStateStatusArrayIndex = 21
        PLD1BulkPSUChargeFaultStatusArrayIndex = 22
        PLD1BulkPSUDumpOverTemperatureStatusArrayIndex = 23
        PLD1EstopResetStateStatusArrayIndex = 24
        PLD1EstopResetStatusStatusArrayIndex = 25
        PLD1ContactorDrive1StatusArrayIndex = 26
        PLD1ContactMonitor1StatusArrayIndex = 27
        PLD1ContactMonitor2StatusArrayIndex = 28
        PLD1WorkChamberDoorsOutAlarmStatusArrayIndex = 29
        PLD2BulkPSUEnableStatusArrayIndex = 30
        PLD2ContactorDrive2StatusArrayIndex = 31
        EstopChannel1StatusArrayIndex = 32
        EstopChannel2StatusArrayIndex = 33
        ExternalInterlockChannel1StatusArrayIndex = 34
        ExternalInterlockChannel2StatusArrayIndex = 35
        BDIInterlockChannel1StatusArrayIndex = 36
        BDIInterlockChannel2StatusArrayIndex = 37
        KeyswitchStatusArrayIndex = 38
        CoolerInterlockStatusArrayIndex = 39
        ModulatorStateStatusArrayIndex = 40
        EstopResetStateStatusArrayIndex = 41
        PiltzStateStatusArrayIndex = 42
        PiltzErrorStatusArrayIndex = 43
        FCMSStateStatusArrayIndex = 44
        SafetyRelay2StateStatusArrayIndex = 45
        AirconInterlockStateStatusArrayIndex = 46
        WorkChamberIntChan1StatusArrayIndex = 47
        WorkChamberIntChan2StatusArrayIndex = 48
        FiberOverTempStatusArrayIndex = 49
        FFSStatusArrayIndex = 50
        NeutralLossInterlockStateStatusArrayIndex = 51
        FCMSInterlockStatusArrayIndex = 52
        SafetyRelayErrorStatusArrayIndex = 53
        SafetyRelayStateStatusArrayIndex = 54
        PowerRelayStateStatusArrayIndex = 55
        ExternalInterlockResetStateStatusArrayIndex = 56
        CabinetDoorsOpenStatusArrayIndex = 57
        PSUDischargedStatusArrayIndex = 58
        PSUsReadyStatusArrayIndex = 59

        MaximumInterlockStatsReportArrayIndex = 60
        ''' <summary>
        ''' The shorter aliases are listed alphabetically rather than by slot, and each takes its
        ''' value by naming a base member, so reordering the base list moves them along.
        ''' </summary>
        AirConditioningInterlockIndex = AirconInterlockStateStatusArrayIndex
        BDIInterlockChan1Index = BDIInterlockChannel1StatusArrayIndex
        BDIInterlockChan2Index = BDIInterlockChannel2StatusArrayIndex
        BulkPSUAllOnIndex = PLD1BulkPSUsAllOnStatusArrayIndex
        BulkPsuDischargedIndex = PLD1BulkPSUDischargedStatusArrayIndex
        BulkPSUDumpFaultIndex = PLD1BulkPSUDumpFaultStatusArrayIndex
        BulkPSUDumpOverTemperatureIndex = PLD1BulkPSUDumpOverTemperatureStatusArrayIndex
        BulkPSUEnableIndex = PLD2BulkPSUEnableStatusArrayIndex
        CabinetDoorsIndex = CabinetDoorsOpenStatusArrayIndex
        ContactMonitor1Index = PLD1ContactMonitor1StatusArrayIndex
        ContactMonitor2Index = PLD1ContactMonitor2StatusArrayIndex
        ContactorDrive1Index = PLD1ContactorDrive1StatusArrayIndex
        ContactorDrive2Index = PLD2ContactorDrive2StatusArrayIndex
        ContactorFaultIndex = PLD1ContactorFaultStatusArrayIndex
        CoolerInterlockIndex = PLD1CoolerInterlockStateStatusArrayIndex
        EmergencyStopContactFaultIndex = PLD1EmergencyStopContactorFaultStatusArrayIndex
        EmergencyStopContactWarningIndex = PLD1EmergencyStopContactWarningStatusArrayIndex
        EmergencyStopIndex = PLD1EmergencyStopStateStatusArrayIndex
        EstopChan1Index = EstopChannel1StatusArrayIndex
        EstopChan2Index = EstopChannel2StatusArrayIndex
        EstopResetButtonIndex = PLD1EstopResetStateStatusArrayIndex
        EstopResetStatusIndex = PLD1EstopResetStatusStatusArrayIndex
        ExternalInterlockChan1Index = ExternalInterlockChannel1StatusArrayIndex
        ExternalInterlockChan2Index = ExternalInterlockChannel2StatusArrayIndex
        ExternalInterlockContactFaultIndex = PLD1ExternalInterlockContactorFaultStatusArrayIndex
        ExternalInterlockContactWarningIndex = PLD1ExternalInterlockWarningStatusArrayIndex
        ExternalInterlockIndex = PLD1ExternalInterlockStateStatusArrayIndex
        ExternalInterlockResetIndex = ExternalInterlockResetStateStatusArrayIndex
        ExternalPsuDisableIndex = PLD1ExternalPSUDisableStatusArrayIndex
        FCMSInterlockIndex = FCMSInterlockStatusArrayIndex
        FCMSStateIndex = FCMSStateStatusArrayIndex
        FFSIndex = FFSStatusArrayIndex
        FiberContinuityIndex = PLD1FiberContinuityStatusArrayIndex
        ''' <summary>
        ''' Close names here point at different slots. FiberOverTemperatureIndex is slot 4 while
        ''' FiberOverTempIndex is 49. Likewise KeySwitchIndex is 5 and KeySwitchStatusIndex 38,
        ''' CoolerInterlockIndex is 21 and PICCoolerInterlockIndex 39, and EstopResetButtonIndex is
        ''' 24 and PICEstopResetButtonIndex 41.
        ''' </summary>
        FiberOverTemperatureIndex = PLD1FiberOverTemperatureStatusArrayIndex
        FiberOverTempIndex = FiberOverTempStatusArrayIndex
        KeySwitchIndex = PLD1KeySwitchStatusArrayIndex
        KeySwitchStatusIndex = KeyswitchStatusArrayIndex
        ''' <summary>
        ''' The name differs from its target: ModDriverInterlockIndex is slot 51,
        ''' NeutralLossInterlockStateStatusArrayIndex.
        ''' </summary>
        ModDriverInterlockIndex = NeutralLossInterlockStateStatusArrayIndex
        Modulator1FaultIndex = PLD1Modulator1FaultStatusArrayIndex
        Modulator2FaultIndex = PLD1Modulator2FaultStatusArrayIndex
        Modulator1OverTemperatureIndex = PLD1Modulator1OverTemperatureStatusArrayIndex
        Modulator2OverTemperatureIndex = PLD1Modulator2OverTemperatureStatusArrayIndex
        ModulatorInterlockIndex = ModulatorStateStatusArrayIndex
        PICCoolerInterlockIndex = CoolerInterlockStatusArrayIndex
        PICEstopResetButtonIndex = EstopResetStateStatusArrayIndex
        PiltzErrorIndex = PiltzErrorStatusArrayIndex
        PiltzIndex = PiltzStateStatusArrayIndex
        PowerRelayIndex = PowerRelayStateStatusArrayIndex
        PSUDischargedIndex = PSUDischargedStatusArrayIndex
        ''' <summary>
        ''' PSUReadIndex, spelled as it stands, is slot 59, PSUsReadyStatusArrayIndex.
        ''' </summary>
        PSUReadIndex = PSUsReadyStatusArrayIndex
        SafetyRelay1ErrorIndex = SafetyRelayErrorStatusArrayIndex
        SafetyRelay1Index = SafetyRelayStateStatusArrayIndex
        SafetyRelay2Index = SafetyRelay2StateStatusArrayIndex
        WorkchamberDoorsContactFaultIndex = PLD1WorkChamberDoorContactorFaultStatusArrayIndex
        WorkchamberDoorsContactWarningIndex = PLD1WorkChamberDoorsContactWarningStatusArrayIndex
        WorkChamberDoorsIndex = PLD1WorkChamberDoorsStateStatusArrayIndex
        WorkChamberDoorsOutAlarmIndex = PLD1WorkChamberDoorsOutAlarmStatusArrayIndex
        workChamberInterlockChan1Index = WorkChamberIntChan1StatusArrayIndex
        workChamberInterlockChan2Index = WorkChamberIntChan2StatusArrayIndex
    End Enum
    ' Specifies the laser control zones.
    Public Enum LaserControlZones

        ''' <summary>
        ''' Zone numbers 1 to 8. The many aliases below reuse these numbers only, so a zone variable
        ''' holds one of eight values whatever name set it. [Enum].GetName and ToString on a value
        ''' with several names may return any one of them.
        ''' </summary>
        System = 1
        Control = 2
        Modulator = 3
        Fibre = 4
        MachineInterface = 5
        GUI = 6
        BulkPowerSupply = 7
        LaserModule = 8
        ' Zone 1 is the laser control zone: its configuration, status and variable and discrete
        ' parameters are the ones the decoder stores (zone 2 is the control card).
        LaserControl = System
        Configure = MachineInterface
        ''' <summary>
        ''' lcZoneCount is the zone number 1, the same as System. It is not the number of zones,
        ''' which is 8.
        ''' </summary>
        lcZoneCount = System
        ''' <summary>
        ''' LaserSystemZone is Control (2), while LaserControlZone and LaserControlZone1 are System
        ''' (1). A name containing System therefore does not select zone System.
        ''' </summary>
        LaserSystemZone = Control
        AllLaserZones = System
        ControlZone = Control
        LaserControlZone = System
        LaserControlZone1 = System
        ''' <summary>
        ''' Several names share MachineInterface (5): czMainControlZone, Configure, LzIoCtrlr,
        ''' cZoneEPC and Variable. A Select Case listing any two of them runs only the first match.
        ''' </summary>
        czMainControlZone = MachineInterface
        bytControlCardZone = Control
        cVariableZone = System
        HeadA = Control
        ADCDACCalibration = Control
        Both = System
        oscillatorZone = System
        ModulatorZone = Modulator
        LzIoCtrlr = MachineInterface
        cZoneEPC = MachineInterface
        Variable = MachineInterface
        PowerSupply = BulkPowerSupply
        CZ_POWER_SUPPLY = BulkPowerSupply
        Module_ = LaserModule
        Modules = LaserModule
        LaserModuleZone = LaserModule
    End Enum
    ' Specifies the index of the laser module items in the report:
    Public Enum LaserModuleReportArrayIndex

        ''' <summary>
        ''' Two slots, with MaximumLaserModuleReportArrayIndex (2) one past the end. SerialNum names
        ''' the slot LaserModuleHwArrayIndex (1), and SoftwareVersion names slot 0.
        ''' </summary>
        LaserModuleSwArrayIndex = 0
        LaserModuleHwArrayIndex = 1

        MaximumLaserModuleReportArrayIndex = 2
        SoftwareVersion = LaserModuleSwArrayIndex
        SerialNum = LaserModuleHwArrayIndex
    End Enum
    ' Specifies the devices within the Laser Module Zone
    Public Enum LaserModuleZoneDevices
        ''' <summary>
        ''' Device number 1 under three names. As with the other zone device enums, it is one more
        ''' than the matching report slot, LaserModuleSwArrayIndex (0).
        ''' </summary>
        FIRMWARE = 1
        LaserModule = FIRMWARE
        LaserModuleZonePIC = FIRMWARE
    End Enum
    ' Specifies the allowed library shape IDs:
    Public Enum LibraryShapes

        ''' <summary>
        ''' IDs 0 to 3 are the library shapes. User-defined shapes run from &amp;HA (10) to &amp;H3B
        ''' (59) inclusive, which is 59 - 10 + 1 = 50 IDs. IDs 4 to 9 have no name. A range test id
        ''' &gt;= LibraryShape_UserDefined_Min And id &lt;= LibraryShape_UserDefined_Max accepts
        ''' both ends, so 10 and 59 are user shapes and 9 and 60 are not.
        ''' </summary>
        LibraryShape_CW = &H0S
        LibraryShape_SingleSectorPulse = &H1S
        LibraryShape_FiberPierce = &H2S
        LibraryShape_Sine = &H3S

        LibraryShape_UserDefined_Min = &HAS
        LibraryShape_UserDefined_Max = &H3BS
    End Enum
    ' Specifies the index of the inputs/outputs in the machine interface input/output functions report:
    Public Enum MachineInterfaceIOStatusReportIndexes

        ''' <summary>
        ''' Slot 0 holds the input register and slot 1 the output register.
        ''' MaximumMachineInterfaceIOStatusReportIndex (2) is one past the end.
        ''' </summary>
        Inputs = 0
        Outputs = 1

        MaximumMachineInterfaceIOStatusReportIndex = 2
        InputStatusRegister = Inputs
        OutputStatusRegister = Outputs
    End Enum

    ' Specifies the possible Machine Interface enum:
    Public Enum MachineInterfaceInputFunctions

        ''' <summary>
        ''' Function codes 0 to 20, each given explicitly. DefaultMachineInterfaceInputConfiguration
        ''' stores them as bytes: {0, 1, 2, 5, 0, 6, 0, 3}, so its last entry, rs_TriggerInput, is
        ''' 3, not 7. Its eight entries give indexes 0 to 7, and the highest index equals
        ''' cMachineInterfaceInputCount. Being a Shared array, it is one instance for the whole
        ''' program, so an element written through it is seen by every later reader.
        ''' </summary>
        rs_Unused = 0
        rs_LaserToStandby = 1
        rs_LaserOnCycleStart = 2
        rs_TriggerInput = 3
        rs_SelectTriggerSource = 4
        rs_ProcessCycleStep = 5
        rs_AlarmReset = 6
        rs_Strobe = 7
        rs_SetSelect0 = 8
        rs_SetSelect1 = 9
        rs_SetSelect2 = 10
        rs_SetSelect3 = 11
        rs_SetSelect4 = 12
        rs_SetSelect5 = 13
        rs_AlignmentLaser = 14
        rs_ScannerStartInput = 15
        rs_SafeModeRecovery = 16
        rs_BulkPsuDisable = 17
        rs_LowPowerModeEnable = 18
        rs_VariMode = 19
        rs_Simmer = 20
    End Enum

    ''' <summary>
    ''' No member after rs_Unused has an explicit value, so each takes the previous value plus one:
    ''' rs_Alarm is 7, rs_SelectedSet0 is 11 and rs_VariMode is 44. Inserting or moving a member
    ''' renumbers every later one, which also changes the codes that
    ''' DefaultMachineInterfaceOutputConfiguration holds: {0, 1, 2, 3, 7, 8, 9, 5}.
    ''' </summary>
    Public Enum MachineInterfaceOutputFunctions

        rs_Unused = 0
        rs_LaserStandby
        rs_LaserOnCycleActive
        rs_RemoteControl
        rs_Sync
        rs_ProcessCycleWait
        rs_ProcessingMode
        rs_Alarm
        rs_Warning
        rs_EnergyWarning
        rs_Acknowledge
        ''' <summary>
        ''' The six selected-set outputs are 11 to 16 in order, so rs_SelectedSet0 + N is output N:
        ''' set 5 gives 11 + 5 = 16.
        ''' </summary>
        rs_SelectedSet0
        rs_SelectedSet1
        rs_SelectedSet2
        rs_SelectedSet3
        rs_SelectedSet4
        rs_SelectedSet5
        rs_ScannerStartOutput
        rs_ReadyToStart
        rs_EmissionIndicator
        rs_HPFLCoolingRequest
        rs_SafeModeRecoveryStatus
        rs_ReadyForBulkSupplyEnable
        rs_LaserModulesReady
        rs_BulkPsuDisabled
        rs_PsuEnabled
        rs_BackReflectionWarning
        rs_SafeMode
        rs_LaserOverTemperature
        rs_BackReflectionAlarm
        rs_EmergencyStopPressed
        rs_CoolerInterlock
        ''' <summary>
        ''' The ten step outputs are 32 to 41 in order, so step N is rs_ProcessCycleStep0 + N: step
        ''' 9 gives 32 + 9 = 41, and rs_PierceDetect follows at 42.
        ''' </summary>
        rs_ProcessCycleStep0
        rs_ProcessCycleStep1
        rs_ProcessCycleStep2
        rs_ProcessCycleStep3
        rs_ProcessCycleStep4
        rs_ProcessCycleStep5
        rs_ProcessCycleStep6
        rs_ProcessCycleStep7
        rs_ProcessCycleStep8
        rs_ProcessCycleStep9
        rs_PierceDetect
        rs_LowPowerModeEnabled
        ''' <summary>
        ''' The same name as rs_VariMode in MachineInterfaceInputFunctions, but that one is 19 and
        ''' this one is 44. A code is only meaningful against the enum of its direction.
        ''' </summary>
        rs_VariMode
    End Enum

    ' Specifies the index of the modulator items in the report:
    Public Enum ModulatorStatusReportArrayIndexes

        ''' <summary>
        ''' Slots 0 to 8, with MaximumModulatorStatusReportArrayIndex (9) one past the end. Each
        ''' slot has a second name with a type prefix (sin, boo, int) that gives the same index.
        ''' </summary>
        DiodeTemperatureHiAlarmLimitArrayIndex = 0
        DiodeTemperatureHiWarningLimitArrayIndex = 1
        DiodeCurrentArrayIndex = 2
        DiodeTemperatureArrayIndex = 3
        ModulatorEnabledStateArrayIndex = 4
        ModulatorMeanPowerTripArrayIndex = 5
        ModulatorEarthTripArrayIndex = 6
        ModulatorOverTemperatureArrayIndex = 7
        ModulatorAddressArrayIndex = 8

        MaximumModulatorStatusReportArrayIndex = 9
        sinDiodeTemperatureHiAlarmLimit = DiodeTemperatureHiAlarmLimitArrayIndex
        sinDiodeTemperatureHiWarningLimit = DiodeTemperatureHiWarningLimitArrayIndex
        sinModulatorDiodeCurrent = DiodeCurrentArrayIndex
        sinDiodeTemperature = DiodeTemperatureArrayIndex
        booModulatorEnabledState = ModulatorEnabledStateArrayIndex
        booModulatorMeanPowerTrip = ModulatorMeanPowerTripArrayIndex
        booModulatorEarthTrip = ModulatorEarthTripArrayIndex
        booModulatorOverTemperature = ModulatorOverTemperatureArrayIndex
        intModulatorAddress = ModulatorAddressArrayIndex
    End Enum
    ' Specifies the devices within the modulator zone:
    Public Enum ModulatorZoneDevices

        ''' <summary>
        ''' Two device numbers. ModulatorZonePLD shares Board's value 1, and ModulatorZonePIC shares
        ''' PIC's value 2.
        ''' </summary>
        Board = 1
        PIC = 2
        ModulatorZonePIC = PIC
        ModulatorZonePLD = Board
    End Enum
    ' Specifies the possible on off states:
    Public Enum OnOffStates

        ''' <summary>
        ''' On is 255 (&amp;HFF, every bit of a byte set) and Off is 0, so any other value matches
        ''' neither. A raw byte 1 equals neither OnState nor OffState; a test against OffState
        ''' treats it as not off, while a test against OnState treats it as not on.
        ''' </summary>
        OnState = 255
        OffState = 0
        True_On = OnState
        False_Off = OffState
        [On] = OnState
        [Off] = OffState
        ON_STATE = OnState
        OFF_STATE = OffState
        ''' <summary>
        ''' The interlock values below are compared with the value the decoder stores (True_On for a
        ''' set bit): an _ON, _ISSUED, _OPEN or _DISCHARGED name is True_On and an _OFF or _NOT_READY
        ''' name is False_Off. A PLD_INTERLOCK_ value and PSL_PILTZ_NO_ERROR are the clear state of
        ''' their input; for the other PSL_ and VHP values a match reads as open in FiberView, so an
        ''' _OK or _NO_ERROR name there is True_On, the flag set.
        ''' </summary>
        PLD_INTERLOCK_ESTOP_OFF = False_Off
        PLD_INTERLOCK_EXTINT_OFF = False_Off
        PLD_INTERLOCK_DOORS_OFF = False_Off
        ''' <summary>
        ''' Among the PLD_INTERLOCK_ names ending in _OK, PLD_INTERLOCK_COOL_OK is the only one
        ''' equal to True_On (255); the other eight are False_Off (0).
        ''' </summary>
        PLD_INTERLOCK_FTI_OK = False_Off
        ''' <summary>
        ''' Many of these names share the same two values, so a stored 255 cannot say whether it was
        ''' set as PLD_INTERLOCK_KEY_ON or PSL_KEY_ON. The meaning comes from the report slot it is
        ''' compared with, not from the enum.
        ''' </summary>
        PLD_INTERLOCK_KEY_ON = True_On
        PLD_INTERLOCK_MOD1_OK = False_Off
        PLD_INTERLOCK_MOD2_OK = False_Off
        PLD_INTERLOCK_MOD1_OTEMP_OK = False_Off
        PLD_INTERLOCK_MOD2_OTEMP_OK = False_Off
        PLD_INTERLOCK_COOL_OK = True_On
        PLD_INTERLOCK_CONTACTOR_OK = False_Off
        PLD_INTERLOCK_PSU_DUMP_OK = False_Off
        PLD_INTERLOCK_PSU_DUMP_OTEMP_OK = False_Off
        PLD_INTERLOCK_ESTOP_RESET_STATE_OFF = False_Off
        PLD_INTERLOCK_ESTOP_RESET_STATUS_OFF = False_Off
        PLD_INTERLOCK_EPSU_DISABLE_OFF = False_Off
        PLD_INTERLOCK_DISCHARGED_OFF = False_Off
        PLD_INTERLOCK_PSU_READY_OFF = False_Off
        PLD_INTERLOCK_CONTACTOR_DRIVE1_OFF = False_Off
        PLD_INTERLOCK_CONTACTOR_DRIVE2_OFF = False_Off
        PLD_INTERLOCK_CONTACT_MONITOR1_ON = True_On
        PLD_INTERLOCK_CONTACT_MONITOR2_ON = True_On
        PLD_INTERLOCK_PSU_ENABLE_ON = True_On
        PSL_ESTOP1_OFF = False_Off
        PSL_ESTOP2_OFF = False_Off
        PSL_EXTINT1_OFF = False_Off
        PSL_EXTINT2_OFF = False_Off
        PSL_BDI1_ON = True_On
        PSL_BDI2_ON = True_On
        PSL_KEY_ON = True_On
        PSL_COOLER_ON = True_On
        PSL_MOD_OK = True_On
        PSL_ESTOPRESET_ISSUED = True_On
        PSL_PILTZ_OK = True_On
        PSL_PILTZ_NO_ERROR = False_Off
        PSL_FCMS_OK = True_On
        VHP1_FOTP_OK = True_On
        VHP1_FFS_INTEGRATOR_OK = True_On
        VHP1_WC_INT_CHAN1_OK = True_On
        VHP1_WC_INT_CHAN2_OK = True_On
        VHP1_SAFETY_RELAY2_ON = True_On
        VHP1_AIRCON_OK = True_On
        VHP2_NEUTRAL_OK = True_On
        VHP2_FOTP_OK = True_On
        VHP2_AIRCON_OK = True_On
        VHP2_DOORS_OPEN = True_On
        VHP2_PSU_DISCHARGED = True_On
        VHP2_PSU_NOT_READY = False_Off
        VHP3_EXTINT1_OFF = False_Off
        VHP3_EXTINT2_OFF = False_Off
        VHP3_COOLER_ON = True_On
        VHP3_FOTP_OK = True_On
        VHP3_FCMS_OK = True_On
        VHP3_SAFETY_RELAY_NO_ERROR = True_On
        VHP3_SAFETY_RELAY_ON = True_On
        VHP3_POWER_RELAY_ON = True_On
        VHP3_EXTINT_RESET_ISSUED = True_On
    End Enum
    ' Specifies the index of the parameter limit items in the report:
    Public Enum ParameterLimitsReportArrayIndexes

        ''' <summary>
        ''' Slot = 11 × group + field. Groups 0 to 18 run from MeanPowerTarget to SegmentDuration,
        ''' with ParameterSetChangeRampTime last as group 19. The field order matches the constant
        ''' groups at the top of the class. For example, HighPowerTrip is group 15 and scale factor
        ''' is field 7, so 15 × 11 + 7 = 172.
        ''' </summary>
        MeanPowerTargetUnscaledDefaultArrayIndex = 0
        MeanPowerTargetScaledMaxValArrayIndex = 1
        MeanPowerTargetScaledMinValArrayIndex = 2
        MeanPowerTargetUnscaledMaxValArrayIndex = 3
        MeanPowerTargetUnscaledMinValArrayIndex = 4
        MeanPowerTargetUnscaledBigIncrementArrayIndex = 5
        MeanPowerTargetUnscaledSmallIncrementArrayIndex = 6
        MeanPowerTargetScaleFactorArrayIndex = 7
        MeanPowerTargetUpdateDelayArrayIndex = 8
        MeanPowerTargetDecimalPlacesArrayIndex = 9
        MeanPowerTargetUnitsArrayIndex = 10

        PeakPowerTargetUnscaledDefaultArrayIndex = 11
        PeakPowerTargetScaledMaxValArrayIndex = 12
        PeakPowerTargetScaledMinValArrayIndex = 13
        PeakPowerTargetUnscaledMaxValArrayIndex = 14
        PeakPowerTargetUnscaledMinValArrayIndex = 15
        PeakPowerTargetUnscaledBigIncrementArrayIndex = 16
        PeakPowerTargetUnscaledSmallIncrementArrayIndex = 17
        PeakPowerTargetScaleFactorArrayIndex = 18
        PeakPowerTargetUpdateDelayArrayIndex = 19
        PeakPowerTargetDecimalPlacesArrayIndex = 20
        PeakPowerTargetUnitsArrayIndex = 21

        EnergyTargetUnscaledDefaultArrayIndex = 22
        EnergyTargetScaledMaxValArrayIndex = 23
        EnergyTargetScaledMinValArrayIndex = 24
        EnergyTargetUnscaledMaxValArrayIndex = 25
        EnergyTargetUnscaledMinValArrayIndex = 26
        EnergyTargetUnscaledBigIncrementArrayIndex = 27
        EnergyTargetUnscaledSmallIncrementArrayIndex = 28
        EnergyTargetScaleFactorArrayIndex = 29
        EnergyTargetUpdateDelayArrayIndex = 30
        EnergyTargetDecimalPlacesArrayIndex = 31
        EnergyTargetUnitsArrayIndex = 32

        MeanCurrentDemandUnscaledDefaultArrayIndex = 33
        MeanCurrentDemandScaledMaxValArrayIndex = 34
        MeanCurrentDemandScaledMinValArrayIndex = 35
        MeanCurrentDemandUnscaledMaxValArrayIndex = 36
        MeanCurrentDemandUnscaledMinValArrayIndex = 37
        MeanCurrentDemandUnscaledBigIncrementArrayIndex = 38
        MeanCurrentDemandUnscaledSmallIncrementArrayIndex = 39
        MeanCurrentDemandScaleFactorArrayIndex = 40
        MeanCurrentDemandUpdateDelayArrayIndex = 41
        MeanCurrentDemandDecimalPlacesArrayIndex = 42
        MeanCurrentDemandUnitsArrayIndex = 43

        PeakCurrentDemandUnscaledDefaultArrayIndex = 44
        PeakCurrentDemandScaledMaxValArrayIndex = 45
        PeakCurrentDemandScaledMinValArrayIndex = 46
        PeakCurrentDemandUnscaledMaxValArrayIndex = 47
        PeakCurrentDemandUnscaledMinValArrayIndex = 48
        PeakCurrentDemandUnscaledBigIncrementArrayIndex = 49
        PeakCurrentDemandUnscaledSmallIncrementArrayIndex = 50
        PeakCurrentDemandScaleFactorArrayIndex = 51
        PeakCurrentDemandUpdateDelayArrayIndex = 52
        PeakCurrentDemandDecimalPlacesArrayIndex = 53
        PeakCurrentDemandUnitsArrayIndex = 54

        ModulationWidthUnscaledDefaultArrayIndex = 55
        ModulationWidthScaledMaxValArrayIndex = 56
        ModulationWidthScaledMinValArrayIndex = 57
        ModulationWidthUnscaledMaxValArrayIndex = 58
        ModulationWidthUnscaledMinValArrayIndex = 59
        ModulationWidthUnscaledBigIncrementArrayIndex = 60
        ModulationWidthUnscaledSmallIncrementArrayIndex = 61
        ModulationWidthScaleFactorArrayIndex = 62
        ModulationWidthUpdateDelayArrayIndex = 63
        ModulationWidthDecimalPlacesArrayIndex = 64
        ModulationWidthUnitsArrayIndex = 65

        ModulationFrequencyUnscaledDefaultArrayIndex = 66
        ModulationFrequencyScaledMaxValArrayIndex = 67
        ModulationFrequencyScaledMinValArrayIndex = 68
        ModulationFrequencyUnscaledMaxValArrayIndex = 69
        ModulationFrequencyUnscaledMinValArrayIndex = 70
        ModulationFrequencyUnscaledBigIncrementArrayIndex = 71
        ModulationFrequencyUnscaledSmallIncrementArrayIndex = 72
        ModulationFrequencyScaleFactorArrayIndex = 73
        ModulationFrequencyUpdateDelayArrayIndex = 74
        ModulationFrequencyDecimalPlacesArrayIndex = 75
        ModulationFrequencyUnitsArrayIndex = 76

        RampUpTimeUnscaledDefaultArrayIndex = 77
        RampUpTimeScaledMaxValArrayIndex = 78
        RampUpTimeScaledMinValArrayIndex = 79
        RampUpTimeUnscaledMaxValArrayIndex = 80
        RampUpTimeUnscaledMinValArrayIndex = 81
        RampUpTimeUnscaledBigIncrementArrayIndex = 82
        RampUpTimeUnscaledSmallIncrementArrayIndex = 83
        RampUpTimeScaleFactorArrayIndex = 84
        RampUpTimeUpdateDelayArrayIndex = 85
        RampUpTimeDecimalPlacesArrayIndex = 86
        RampUpTimeUnitsArrayIndex = 87

        RampDownTimeUnscaledDefaultArrayIndex = 88
        RampDownTimeScaledMaxValArrayIndex = 89
        RampDownTimeScaledMinValArrayIndex = 90
        RampDownTimeUnscaledMaxValArrayIndex = 91
        RampDownTimeUnscaledMinValArrayIndex = 92
        RampDownTimeUnscaledBigIncrementArrayIndex = 93
        RampDownTimeUnscaledSmallIncrementArrayIndex = 94
        RampDownTimeScaleFactorArrayIndex = 95
        RampDownTimeUpdateDelayArrayIndex = 96
        RampDownTimeDecimalPlacesArrayIndex = 97
        RampDownTimeUnitsArrayIndex = 98

        PeakPropGainUnscaledDefaultArrayIndex = 99
        PeakPropGainScaledMaxValArrayIndex = 100
        PeakPropGainScaledMinValArrayIndex = 101
        PeakPropGainUnscaledMaxValArrayIndex = 102
        PeakPropGainUnscaledMinValArrayIndex = 103
        PeakPropGainUnscaledBigIncrementArrayIndex = 104
        PeakPropGainUnscaledSmallIncrementArrayIndex = 105
        PeakPropGainScaleFactorArrayIndex = 106
        PeakPropGainUpdateDelayArrayIndex = 107
        PeakPropGainDecimalPlacesArrayIndex = 108
        PeakPropGainUnitsArrayIndex = 109

        PeakIntegGainUnscaledDefaultArrayIndex = 110
        PeakIntegGainScaledMaxValArrayIndex = 111
        PeakIntegGainScaledMinValArrayIndex = 112
        PeakIntegGainUnscaledMaxValArrayIndex = 113
        PeakIntegGainUnscaledMinValArrayIndex = 114
        PeakIntegGainUnscaledBigIncrementArrayIndex = 115
        PeakIntegGainUnscaledSmallIncrementArrayIndex = 116
        PeakIntegGainScaleFactorArrayIndex = 117
        PeakIntegGainUpdateDelayArrayIndex = 118
        PeakIntegGainDecimalPlacesArrayIndex = 119
        PeakIntegGainUnitsArrayIndex = 120

        PeakDerivGainUnscaledDefaultArrayIndex = 121
        PeakDerivGainScaledMaxValArrayIndex = 122
        PeakDerivGainScaledMinValArrayIndex = 123
        PeakDerivGainUnscaledMaxValArrayIndex = 124
        PeakDerivGainUnscaledMinValArrayIndex = 125
        PeakDerivGainUnscaledBigIncrementArrayIndex = 126
        PeakDerivGainUnscaledSmallIncrementArrayIndex = 127
        PeakDerivGainScaleFactorArrayIndex = 128
        PeakDerivGainUpdateDelayArrayIndex = 129
        PeakDerivGainDecimalPlacesArrayIndex = 130
        PeakDerivGainUnitsArrayIndex = 131

        MeanPropGainUnscaledDefaultArrayIndex = 132
        MeanPropGainScaledMaxValArrayIndex = 133
        MeanPropGainScaledMinValArrayIndex = 134
        MeanPropGainUnscaledMaxValArrayIndex = 135
        MeanPropGainUnscaledMinValArrayIndex = 136
        MeanPropGainUnscaledBigIncrementArrayIndex = 137
        MeanPropGainUnscaledSmallIncrementArrayIndex = 138
        MeanPropGainScaleFactorArrayIndex = 139
        MeanPropGainUpdateDelayArrayIndex = 140
        MeanPropGainDecimalPlacesArrayIndex = 141
        MeanPropGainUnitsArrayIndex = 142

        MeanIntegGainUnscaledDefaultArrayIndex = 143
        MeanIntegGainScaledMaxValArrayIndex = 144
        MeanIntegGainScaledMinValArrayIndex = 145
        MeanIntegGainUnscaledMaxValArrayIndex = 146
        MeanIntegGainUnscaledMinValArrayIndex = 147
        MeanIntegGainUnscaledBigIncrementArrayIndex = 148
        MeanIntegGainUnscaledSmallIncrementArrayIndex = 149
        MeanIntegGainScaleFactorArrayIndex = 150
        MeanIntegGainUpdateDelayArrayIndex = 151
        MeanIntegGainDecimalPlacesArrayIndex = 152
        MeanIntegGainUnitsArrayIndex = 153

        MeanDerivGainUnscaledDefaultArrayIndex = 154
        MeanDerivGainScaledMaxValArrayIndex = 155
        MeanDerivGainScaledMinValArrayIndex = 156
        MeanDerivGainUnscaledMaxValArrayIndex = 157
        MeanDerivGainUnscaledMinValArrayIndex = 158
        MeanDerivGainUnscaledBigIncrementArrayIndex = 159
        MeanDerivGainUnscaledSmallIncrementArrayIndex = 160
        MeanDerivGainScaleFactorArrayIndex = 161
        MeanDerivGainUpdateDelayArrayIndex = 162
        MeanDerivGainDecimalPlacesArrayIndex = 163
        MeanDerivGainUnitsArrayIndex = 164

        HighPowerTripUnscaledDefaultArrayIndex = 165
        HighPowerTripScaledMaxValArrayIndex = 166
        HighPowerTripScaledMinValArrayIndex = 167
        HighPowerTripUnscaledMaxValArrayIndex = 168
        HighPowerTripUnscaledMinValArrayIndex = 169
        HighPowerTripUnscaledBigIncrementArrayIndex = 170
        HighPowerTripUnscaledSmallIncrementArrayIndex = 171
        HighPowerTripScaleFactorArrayIndex = 172
        HighPowerTripUpdateDelayArrayIndex = 173
        HighPowerTripDecimalPlacesArrayIndex = 174
        HighPowerTripUnitsArrayIndex = 175

        LowPowerTripUnscaledDefaultArrayIndex = 176
        LowPowerTripScaledMaxValArrayIndex = 177
        LowPowerTripScaledMinValArrayIndex = 178
        LowPowerTripUnscaledMaxValArrayIndex = 179
        LowPowerTripUnscaledMinValArrayIndex = 180
        LowPowerTripUnscaledBigIncrementArrayIndex = 181
        LowPowerTripUnscaledSmallIncrementArrayIndex = 182
        LowPowerTripScaleFactorArrayIndex = 183
        LowPowerTripUpdateDelayArrayIndex = 184
        LowPowerTripDecimalPlacesArrayIndex = 185
        LowPowerTripUnitsArrayIndex = 186

        SegmentEndPointUnscaledDefaultArrayIndex = 187
        SegmentEndPointScaledMaxValArrayIndex = 188
        SegmentEndPointScaledMinValArrayIndex = 189
        SegmentEndPointUnscaledMaxValArrayIndex = 190
        SegmentEndPointUnscaledMinValArrayIndex = 191
        SegmentEndPointUnscaledBigIncrementArrayIndex = 192
        SegmentEndPointUnscaledSmallIncrementArrayIndex = 193
        SegmentEndPointScaleFactorArrayIndex = 194
        SegmentEndPointUpdateDelayArrayIndex = 195
        SegmentEndPointDecimalPlacesArrayIndex = 196
        SegmentEndPointUnitsArrayIndex = 197

        SegmentDurationUnscaledDefaultArrayIndex = 198
        SegmentDurationScaledMaxValArrayIndex = 199
        SegmentDurationScaledMinValArrayIndex = 200
        SegmentDurationUnscaledMaxValArrayIndex = 201
        SegmentDurationUnscaledMinValArrayIndex = 202
        SegmentDurationUnscaledBigIncrementArrayIndex = 203
        SegmentDurationUnscaledSmallIncrementArrayIndex = 204
        SegmentDurationScaleFactorArrayIndex = 205
        SegmentDurationUpdateDelayArrayIndex = 206
        SegmentDurationDecimalPlacesArrayIndex = 207
        SegmentDurationUnitsArrayIndex = 208

        ParameterSetChangeRampTimeUnscaledDefaultArrayIndex = 209
        ParameterSetChangeRampTimeScaledMaxValArrayIndex = 210
        ParameterSetChangeRampTimeScaledMinValArrayIndex = 211
        ParameterSetChangeRampTimeUnscaledMaxValArrayIndex = 212
        ParameterSetChangeRampTimeUnscaledMinValArrayIndex = 213
        ParameterSetChangeRampTimeUnscaledBigIncrementArrayIndex = 214
        ParameterSetChangeRampTimeUnscaledSmallIncrementArrayIndex = 215
        ParameterSetChangeRampTimeScaleFactorArrayIndex = 216
        ParameterSetChangeRampTimeUpdateDelayArrayIndex = 217
        ParameterSetChangeRampTimeDecimalPlacesArrayIndex = 218
        ParameterSetChangeRampTimeUnitsArrayIndex = 219

        ''' <summary>
        ''' 20 groups × 11 fields = 220, one past the last slot (219), so it is the slot count.
        ''' </summary>
        MaximumParameterLimitsReportArrayIndex = 220
        ' The same slots under the names the parameter limits reader uses.
        MeanPowerTargetUnscaledDefaultIndex = MeanPowerTargetUnscaledDefaultArrayIndex
        MeanPowerTargetScaledMaxValIndex = MeanPowerTargetScaledMaxValArrayIndex
        MeanPowerTargetScaledMinValIndex = MeanPowerTargetScaledMinValArrayIndex
        MeanPowerTargetUnscaledMaxValIndex = MeanPowerTargetUnscaledMaxValArrayIndex
        MeanPowerTargetUnscaledMinValIndex = MeanPowerTargetUnscaledMinValArrayIndex
        MeanPowerTargetUnscaledBigIncrementIndex = MeanPowerTargetUnscaledBigIncrementArrayIndex
        MeanPowerTargetUnscaledSmallIncrementIndex = MeanPowerTargetUnscaledSmallIncrementArrayIndex
        MeanPowerTargetScaleFactorIndex = MeanPowerTargetScaleFactorArrayIndex
        MeanPowerTargetUpdateDelayIndex = MeanPowerTargetUpdateDelayArrayIndex
        MeanPowerTargetDecimalPlacesIndex = MeanPowerTargetDecimalPlacesArrayIndex
        MeanPowerTargetUnitsIndex = MeanPowerTargetUnitsArrayIndex
        PeakPowerTargetUnscaledDefaultIndex = PeakPowerTargetUnscaledDefaultArrayIndex
        PeakPowerTargetScaledMaxValIndex = PeakPowerTargetScaledMaxValArrayIndex
        PeakPowerTargetScaledMinValIndex = PeakPowerTargetScaledMinValArrayIndex
        PeakPowerTargetUnscaledMaxValIndex = PeakPowerTargetUnscaledMaxValArrayIndex
        PeakPowerTargetUnscaledMinValIndex = PeakPowerTargetUnscaledMinValArrayIndex
        PeakPowerTargetUnscaledBigIncrementIndex = PeakPowerTargetUnscaledBigIncrementArrayIndex
        PeakPowerTargetUnscaledSmallIncrementIndex = PeakPowerTargetUnscaledSmallIncrementArrayIndex
        PeakPowerTargetScaleFactorIndex = PeakPowerTargetScaleFactorArrayIndex
        PeakPowerTargetUpdateDelayIndex = PeakPowerTargetUpdateDelayArrayIndex
        PeakPowerTargetDecimalPlacesIndex = PeakPowerTargetDecimalPlacesArrayIndex
        PeakPowerTargetUnitsIndex = PeakPowerTargetUnitsArrayIndex
        EnergyTargetUnscaledDefaultIndex = EnergyTargetUnscaledDefaultArrayIndex
        EnergyTargetScaledMaxValIndex = EnergyTargetScaledMaxValArrayIndex
        EnergyTargetScaledMinValIndex = EnergyTargetScaledMinValArrayIndex
        EnergyTargetUnscaledMaxValIndex = EnergyTargetUnscaledMaxValArrayIndex
        EnergyTargetUnscaledMinValIndex = EnergyTargetUnscaledMinValArrayIndex
        EnergyTargetUnscaledBigIncrementIndex = EnergyTargetUnscaledBigIncrementArrayIndex
        EnergyTargetUnscaledSmallIncrementIndex = EnergyTargetUnscaledSmallIncrementArrayIndex
        EnergyTargetScaleFactorIndex = EnergyTargetScaleFactorArrayIndex
        EnergyTargetUpdateDelayIndex = EnergyTargetUpdateDelayArrayIndex
        EnergyTargetDecimalPlacesIndex = EnergyTargetDecimalPlacesArrayIndex
        EnergyTargetUnitsIndex = EnergyTargetUnitsArrayIndex
        MeanCurrentDemandUnscaledDefaultIndex = MeanCurrentDemandUnscaledDefaultArrayIndex
        MeanCurrentDemandScaledMaxValIndex = MeanCurrentDemandScaledMaxValArrayIndex
        MeanCurrentDemandScaledMinValIndex = MeanCurrentDemandScaledMinValArrayIndex
        MeanCurrentDemandUnscaledMaxValIndex = MeanCurrentDemandUnscaledMaxValArrayIndex
        MeanCurrentDemandUnscaledMinValIndex = MeanCurrentDemandUnscaledMinValArrayIndex
        MeanCurrentDemandUnscaledBigIncrementIndex = MeanCurrentDemandUnscaledBigIncrementArrayIndex
        MeanCurrentDemandUnscaledSmallIncrementIndex = MeanCurrentDemandUnscaledSmallIncrementArrayIndex
        MeanCurrentDemandScaleFactorIndex = MeanCurrentDemandScaleFactorArrayIndex
        MeanCurrentDemandUpdateDelayIndex = MeanCurrentDemandUpdateDelayArrayIndex
        MeanCurrentDemandDecimalPlacesIndex = MeanCurrentDemandDecimalPlacesArrayIndex
        MeanCurrentDemandUnitsIndex = MeanCurrentDemandUnitsArrayIndex
        PeakCurrentDemandUnscaledDefaultIndex = PeakCurrentDemandUnscaledDefaultArrayIndex
        PeakCurrentDemandScaledMaxValIndex = PeakCurrentDemandScaledMaxValArrayIndex
        PeakCurrentDemandScaledMinValIndex = PeakCurrentDemandScaledMinValArrayIndex
        PeakCurrentDemandUnscaledMaxValIndex = PeakCurrentDemandUnscaledMaxValArrayIndex
        PeakCurrentDemandUnscaledMinValIndex = PeakCurrentDemandUnscaledMinValArrayIndex
        PeakCurrentDemandUnscaledBigIncrementIndex = PeakCurrentDemandUnscaledBigIncrementArrayIndex
        PeakCurrentDemandUnscaledSmallIncrementIndex = PeakCurrentDemandUnscaledSmallIncrementArrayIndex
        PeakCurrentDemandScaleFactorIndex = PeakCurrentDemandScaleFactorArrayIndex
        PeakCurrentDemandUpdateDelayIndex = PeakCurrentDemandUpdateDelayArrayIndex
        PeakCurrentDemandDecimalPlacesIndex = PeakCurrentDemandDecimalPlacesArrayIndex
        PeakCurrentDemandUnitsIndex = PeakCurrentDemandUnitsArrayIndex
        ''' <summary>
        ''' The "Pulse" names give no new slots. PulseWidthScaleFactorIndex is 62, the
        ''' ModulationWidth scale factor slot, so both names read the same entry.
        ''' </summary>
        PulseWidthUnscaledDefaultIndex = ModulationWidthUnscaledDefaultArrayIndex
        PulseWidthScaledMaxValIndex = ModulationWidthScaledMaxValArrayIndex
        PulseWidthScaledMinValIndex = ModulationWidthScaledMinValArrayIndex
        PulseWidthUnscaledMaxValIndex = ModulationWidthUnscaledMaxValArrayIndex
        PulseWidthUnscaledMinValIndex = ModulationWidthUnscaledMinValArrayIndex
        PulseWidthUnscaledBigIncrementIndex = ModulationWidthUnscaledBigIncrementArrayIndex
        PulseWidthUnscaledSmallIncrementIndex = ModulationWidthUnscaledSmallIncrementArrayIndex
        PulseWidthScaleFactorIndex = ModulationWidthScaleFactorArrayIndex
        PulseWidthUpdateDelayIndex = ModulationWidthUpdateDelayArrayIndex
        PulseWidthDecimalPlacesIndex = ModulationWidthDecimalPlacesArrayIndex
        PulseWidthUnitsIndex = ModulationWidthUnitsArrayIndex
        PulseFrequencyUnscaledDefaultIndex = ModulationFrequencyUnscaledDefaultArrayIndex
        PulseFrequencyScaledMaxValIndex = ModulationFrequencyScaledMaxValArrayIndex
        PulseFrequencyScaledMinValIndex = ModulationFrequencyScaledMinValArrayIndex
        PulseFrequencyUnscaledMaxValIndex = ModulationFrequencyUnscaledMaxValArrayIndex
        PulseFrequencyUnscaledMinValIndex = ModulationFrequencyUnscaledMinValArrayIndex
        PulseFrequencyUnscaledBigIncrementIndex = ModulationFrequencyUnscaledBigIncrementArrayIndex
        PulseFrequencyUnscaledSmallIncrementIndex = ModulationFrequencyUnscaledSmallIncrementArrayIndex
        PulseFrequencyScaleFactorIndex = ModulationFrequencyScaleFactorArrayIndex
        PulseFrequencyUpdateDelayIndex = ModulationFrequencyUpdateDelayArrayIndex
        PulseFrequencyDecimalPlacesIndex = ModulationFrequencyDecimalPlacesArrayIndex
        PulseFrequencyUnitsIndex = ModulationFrequencyUnitsArrayIndex
        RampUpUnscaledDefaultIndex = RampUpTimeUnscaledDefaultArrayIndex
        RampUpScaledMaxValIndex = RampUpTimeScaledMaxValArrayIndex
        RampUpScaledMinValIndex = RampUpTimeScaledMinValArrayIndex
        RampUpUnscaledMaxValIndex = RampUpTimeUnscaledMaxValArrayIndex
        RampUpUnscaledMinValIndex = RampUpTimeUnscaledMinValArrayIndex
        RampUpUnscaledBigIncrementIndex = RampUpTimeUnscaledBigIncrementArrayIndex
        RampUpUnscaledSmallIncrementIndex = RampUpTimeUnscaledSmallIncrementArrayIndex
        RampUpScaleFactorIndex = RampUpTimeScaleFactorArrayIndex
        RampUpUpdateDelayIndex = RampUpTimeUpdateDelayArrayIndex
        RampUpDecimalPlacesIndex = RampUpTimeDecimalPlacesArrayIndex
        RampUpUnitsIndex = RampUpTimeUnitsArrayIndex
        RampDownUnscaledDefaultIndex = RampDownTimeUnscaledDefaultArrayIndex
        RampDownScaledMaxValIndex = RampDownTimeScaledMaxValArrayIndex
        RampDownScaledMinValIndex = RampDownTimeScaledMinValArrayIndex
        RampDownUnscaledMaxValIndex = RampDownTimeUnscaledMaxValArrayIndex
        RampDownUnscaledMinValIndex = RampDownTimeUnscaledMinValArrayIndex
        RampDownUnscaledBigIncrementIndex = RampDownTimeUnscaledBigIncrementArrayIndex
        RampDownUnscaledSmallIncrementIndex = RampDownTimeUnscaledSmallIncrementArrayIndex
        RampDownScaleFactorIndex = RampDownTimeScaleFactorArrayIndex
        RampDownUpdateDelayIndex = RampDownTimeUpdateDelayArrayIndex
        RampDownDecimalPlacesIndex = RampDownTimeDecimalPlacesArrayIndex
        RampDownUnitsIndex = RampDownTimeUnitsArrayIndex
        PeakPropGainUnscaledDefaultIndex = PeakPropGainUnscaledDefaultArrayIndex
        PeakPropGainScaledMaxValIndex = PeakPropGainScaledMaxValArrayIndex
        PeakPropGainScaledMinValIndex = PeakPropGainScaledMinValArrayIndex
        PeakPropGainUnscaledMaxValIndex = PeakPropGainUnscaledMaxValArrayIndex
        PeakPropGainUnscaledMinValIndex = PeakPropGainUnscaledMinValArrayIndex
        PeakPropGainUnscaledBigIncrementIndex = PeakPropGainUnscaledBigIncrementArrayIndex
        PeakPropGainUnscaledSmallIncrementIndex = PeakPropGainUnscaledSmallIncrementArrayIndex
        PeakPropGainScaleFactorIndex = PeakPropGainScaleFactorArrayIndex
        PeakPropGainUpdateDelayIndex = PeakPropGainUpdateDelayArrayIndex
        PeakPropGainDecimalPlacesIndex = PeakPropGainDecimalPlacesArrayIndex
        PeakPropGainUnitsIndex = PeakPropGainUnitsArrayIndex
        PeakIntegGainUnscaledDefaultIndex = PeakIntegGainUnscaledDefaultArrayIndex
        PeakIntegGainScaledMaxValIndex = PeakIntegGainScaledMaxValArrayIndex
        PeakIntegGainScaledMinValIndex = PeakIntegGainScaledMinValArrayIndex
        PeakIntegGainUnscaledMaxValIndex = PeakIntegGainUnscaledMaxValArrayIndex
        PeakIntegGainUnscaledMinValIndex = PeakIntegGainUnscaledMinValArrayIndex
        PeakIntegGainUnscaledBigIncrementIndex = PeakIntegGainUnscaledBigIncrementArrayIndex
        PeakIntegGainUnscaledSmallIncrementIndex = PeakIntegGainUnscaledSmallIncrementArrayIndex
        PeakIntegGainScaleFactorIndex = PeakIntegGainScaleFactorArrayIndex
        PeakIntegGainUpdateDelayIndex = PeakIntegGainUpdateDelayArrayIndex
        PeakIntegGainDecimalPlacesIndex = PeakIntegGainDecimalPlacesArrayIndex
        PeakIntegGainUnitsIndex = PeakIntegGainUnitsArrayIndex
        PeakDerivGainUnscaledDefaultIndex = PeakDerivGainUnscaledDefaultArrayIndex
        PeakDerivGainScaledMaxValIndex = PeakDerivGainScaledMaxValArrayIndex
        PeakDerivGainScaledMinValIndex = PeakDerivGainScaledMinValArrayIndex
        PeakDerivGainUnscaledMaxValIndex = PeakDerivGainUnscaledMaxValArrayIndex
        PeakDerivGainUnscaledMinValIndex = PeakDerivGainUnscaledMinValArrayIndex
        PeakDerivGainUnscaledBigIncrementIndex = PeakDerivGainUnscaledBigIncrementArrayIndex
        PeakDerivGainUnscaledSmallIncrementIndex = PeakDerivGainUnscaledSmallIncrementArrayIndex
        PeakDerivGainScaleFactorIndex = PeakDerivGainScaleFactorArrayIndex
        PeakDerivGainUpdateDelayIndex = PeakDerivGainUpdateDelayArrayIndex
        PeakDerivGainDecimalPlacesIndex = PeakDerivGainDecimalPlacesArrayIndex
        PeakDerivGainUnitsIndex = PeakDerivGainUnitsArrayIndex
        MeanPropGainUnscaledDefaultIndex = MeanPropGainUnscaledDefaultArrayIndex
        MeanPropGainScaledMaxValIndex = MeanPropGainScaledMaxValArrayIndex
        MeanPropGainScaledMinValIndex = MeanPropGainScaledMinValArrayIndex
        MeanPropGainUnscaledMaxValIndex = MeanPropGainUnscaledMaxValArrayIndex
        MeanPropGainUnscaledMinValIndex = MeanPropGainUnscaledMinValArrayIndex
        MeanPropGainUnscaledBigIncrementIndex = MeanPropGainUnscaledBigIncrementArrayIndex
        MeanPropGainUnscaledSmallIncrementIndex = MeanPropGainUnscaledSmallIncrementArrayIndex
        MeanPropGainScaleFactorIndex = MeanPropGainScaleFactorArrayIndex
        MeanPropGainUpdateDelayIndex = MeanPropGainUpdateDelayArrayIndex
        MeanPropGainDecimalPlacesIndex = MeanPropGainDecimalPlacesArrayIndex
        MeanPropGainUnitsIndex = MeanPropGainUnitsArrayIndex
        MeanIntegGainUnscaledDefaultIndex = MeanIntegGainUnscaledDefaultArrayIndex
        MeanIntegGainScaledMaxValIndex = MeanIntegGainScaledMaxValArrayIndex
        MeanIntegGainScaledMinValIndex = MeanIntegGainScaledMinValArrayIndex
        MeanIntegGainUnscaledMaxValIndex = MeanIntegGainUnscaledMaxValArrayIndex
        MeanIntegGainUnscaledMinValIndex = MeanIntegGainUnscaledMinValArrayIndex
        MeanIntegGainUnscaledBigIncrementIndex = MeanIntegGainUnscaledBigIncrementArrayIndex
        MeanIntegGainUnscaledSmallIncrementIndex = MeanIntegGainUnscaledSmallIncrementArrayIndex
        MeanIntegGainScaleFactorIndex = MeanIntegGainScaleFactorArrayIndex
        MeanIntegGainUpdateDelayIndex = MeanIntegGainUpdateDelayArrayIndex
        MeanIntegGainDecimalPlacesIndex = MeanIntegGainDecimalPlacesArrayIndex
        MeanIntegGainUnitsIndex = MeanIntegGainUnitsArrayIndex
        MeanDerivGainUnscaledDefaultIndex = MeanDerivGainUnscaledDefaultArrayIndex
        MeanDerivGainScaledMaxValIndex = MeanDerivGainScaledMaxValArrayIndex
        MeanDerivGainScaledMinValIndex = MeanDerivGainScaledMinValArrayIndex
        MeanDerivGainUnscaledMaxValIndex = MeanDerivGainUnscaledMaxValArrayIndex
        MeanDerivGainUnscaledMinValIndex = MeanDerivGainUnscaledMinValArrayIndex
        MeanDerivGainUnscaledBigIncrementIndex = MeanDerivGainUnscaledBigIncrementArrayIndex
        MeanDerivGainUnscaledSmallIncrementIndex = MeanDerivGainUnscaledSmallIncrementArrayIndex
        MeanDerivGainScaleFactorIndex = MeanDerivGainScaleFactorArrayIndex
        MeanDerivGainUpdateDelayIndex = MeanDerivGainUpdateDelayArrayIndex
        MeanDerivGainDecimalPlacesIndex = MeanDerivGainDecimalPlacesArrayIndex
        MeanDerivGainUnitsIndex = MeanDerivGainUnitsArrayIndex
        HighPowerTripUnscaledDefaultIndex = HighPowerTripUnscaledDefaultArrayIndex
        HighPowerTripScaledMaxValIndex = HighPowerTripScaledMaxValArrayIndex
        HighPowerTripScaledMinValIndex = HighPowerTripScaledMinValArrayIndex
        HighPowerTripUnscaledMaxValIndex = HighPowerTripUnscaledMaxValArrayIndex
        HighPowerTripUnscaledMinValIndex = HighPowerTripUnscaledMinValArrayIndex
        HighPowerTripUnscaledBigIncrementIndex = HighPowerTripUnscaledBigIncrementArrayIndex
        HighPowerTripUnscaledSmallIncrementIndex = HighPowerTripUnscaledSmallIncrementArrayIndex
        HighPowerTripScaleFactorIndex = HighPowerTripScaleFactorArrayIndex
        HighPowerTripUpdateDelayIndex = HighPowerTripUpdateDelayArrayIndex
        HighPowerTripDecimalPlacesIndex = HighPowerTripDecimalPlacesArrayIndex
        HighPowerTripUnitsIndex = HighPowerTripUnitsArrayIndex
        LowPowerTripUnscaledDefaultIndex = LowPowerTripUnscaledDefaultArrayIndex
        LowPowerTripScaledMaxValIndex = LowPowerTripScaledMaxValArrayIndex
        LowPowerTripScaledMinValIndex = LowPowerTripScaledMinValArrayIndex
        LowPowerTripUnscaledMaxValIndex = LowPowerTripUnscaledMaxValArrayIndex
        LowPowerTripUnscaledMinValIndex = LowPowerTripUnscaledMinValArrayIndex
        LowPowerTripUnscaledBigIncrementIndex = LowPowerTripUnscaledBigIncrementArrayIndex
        LowPowerTripUnscaledSmallIncrementIndex = LowPowerTripUnscaledSmallIncrementArrayIndex
        LowPowerTripScaleFactorIndex = LowPowerTripScaleFactorArrayIndex
        LowPowerTripUpdateDelayIndex = LowPowerTripUpdateDelayArrayIndex
        LowPowerTripDecimalPlacesIndex = LowPowerTripDecimalPlacesArrayIndex
        LowPowerTripUnitsIndex = LowPowerTripUnitsArrayIndex
        SegmentEndPointUnscaledDefaultIndex = SegmentEndPointUnscaledDefaultArrayIndex
        SegmentEndPointScaledMaxValIndex = SegmentEndPointScaledMaxValArrayIndex
        SegmentEndPointScaledMinValIndex = SegmentEndPointScaledMinValArrayIndex
        SegmentEndPointUnscaledMaxValIndex = SegmentEndPointUnscaledMaxValArrayIndex
        SegmentEndPointUnscaledMinValIndex = SegmentEndPointUnscaledMinValArrayIndex
        SegmentEndPointUnscaledBigIncrementIndex = SegmentEndPointUnscaledBigIncrementArrayIndex
        SegmentEndPointUnscaledSmallIncrementIndex = SegmentEndPointUnscaledSmallIncrementArrayIndex
        SegmentEndPointScaleFactorIndex = SegmentEndPointScaleFactorArrayIndex
        SegmentEndPointUpdateDelayIndex = SegmentEndPointUpdateDelayArrayIndex
        SegmentEndPointDecimalPlacesIndex = SegmentEndPointDecimalPlacesArrayIndex
        SegmentEndPointUnitsIndex = SegmentEndPointUnitsArrayIndex
        SegmentDurationUnscaledDefaultIndex = SegmentDurationUnscaledDefaultArrayIndex
        SegmentDurationScaledMaxValIndex = SegmentDurationScaledMaxValArrayIndex
        SegmentDurationScaledMinValIndex = SegmentDurationScaledMinValArrayIndex
        SegmentDurationUnscaledMaxValIndex = SegmentDurationUnscaledMaxValArrayIndex
        SegmentDurationUnscaledMinValIndex = SegmentDurationUnscaledMinValArrayIndex
        SegmentDurationUnscaledBigIncrementIndex = SegmentDurationUnscaledBigIncrementArrayIndex
        SegmentDurationUnscaledSmallIncrementIndex = SegmentDurationUnscaledSmallIncrementArrayIndex
        SegmentDurationScaleFactorIndex = SegmentDurationScaleFactorArrayIndex
        SegmentDurationUpdateDelayIndex = SegmentDurationUpdateDelayArrayIndex
        SegmentDurationDecimalPlacesIndex = SegmentDurationDecimalPlacesArrayIndex
        SegmentDurationUnitsIndex = SegmentDurationUnitsArrayIndex
        ParameterSetChangeRampUnscaledDefaultIndex = ParameterSetChangeRampTimeUnscaledDefaultArrayIndex
        ParameterSetChangeRampScaledMaxValIndex = ParameterSetChangeRampTimeScaledMaxValArrayIndex
        ParameterSetChangeRampScaledMinValIndex = ParameterSetChangeRampTimeScaledMinValArrayIndex
        ParameterSetChangeRampUnscaledMaxValIndex = ParameterSetChangeRampTimeUnscaledMaxValArrayIndex
        ParameterSetChangeRampUnscaledMinValIndex = ParameterSetChangeRampTimeUnscaledMinValArrayIndex
        ParameterSetChangeRampUnscaledBigIncrementIndex = ParameterSetChangeRampTimeUnscaledBigIncrementArrayIndex
        ParameterSetChangeRampUnscaledSmallIncrementIndex = ParameterSetChangeRampTimeUnscaledSmallIncrementArrayIndex
        ParameterSetChangeRampScaleFactorIndex = ParameterSetChangeRampTimeScaleFactorArrayIndex
        ParameterSetChangeRampUpdateDelayIndex = ParameterSetChangeRampTimeUpdateDelayArrayIndex
        ParameterSetChangeRampDecimalPlacesIndex = ParameterSetChangeRampTimeDecimalPlacesArrayIndex
        ParameterSetChangeRampUnitsIndex = ParameterSetChangeRampTimeUnitsArrayIndex
    End Enum
    ' Specifies the index of the parameter set items in the report:
    Public Enum ParameterSetReportArrayIndexes

        ''' <summary>
        ''' Slots 0 to 29. Slots 2 to 18 follow the first seventeen parameter-limit groups in order,
        ''' so the limits for slot s start at ParameterLimitsReportArrayIndexes (s - 2) × 11. For
        ''' LowPowerTrip, slot 18 gives 16 × 11 = 176, which is
        ''' LowPowerTripUnscaledDefaultArrayIndex.
        ''' </summary>
        SaveNameArrayIndex = 0
        ShapeLibraryIDArrayIndex = 1
        MeanPowerTargetArrayIndex = 2
        PeakPowerTargetArrayIndex = 3
        EnergyTargetArrayIndex = 4
        MeanCurrentDemandArrayIndex = 5
        PeakCurrentDemandArrayIndex = 6
        ModulationWidthArrayIndex = 7
        ModulationFrequencyArrayIndex = 8
        RampUpTimeArrayIndex = 9
        RampDownTimeArrayIndex = 10
        PeakPropGainArrayIndex = 11
        PeakIntegGainArrayIndex = 12
        PeakDerivGainArrayIndex = 13
        MeanPropGainArrayIndex = 14
        MeanIntegGainArrayIndex = 15
        MeanDerivGainArrayIndex = 16
        HighPowerTripArrayIndex = 17
        LowPowerTripArrayIndex = 18
        ExternalVariModeArrayIndex = 19
        ''' <summary>
        ''' An alias set between two numbered members. Because ExternalPowerControlEnabledArrayIndex
        ''' gives its value explicitly, the alias does not shift it; without the explicit value it
        ''' would take the alias's value plus one, which is still 20.
        ''' </summary>
        ExternalVariModeNumber = ExternalVariModeArrayIndex
        ExternalPowerControlEnabledArrayIndex = 20
        ExternalTriggerEnabledArrayIndex = 21
        VariModeArrayIndex = 22
        ExternalPowerControlModeArrayIndex = 23
        ExternalTriggerModeArrayIndex = 24
        FibrePierceEnabledArrayIndex = 25
        ExternalSimmerModeArrayIndex = 26
        SimmerModeArrayIndex = 27
        ParameterSetChangeRampTimeArrayIndex = 28
        ''' <summary>
        ''' ParameterSetLastUpdateTimeArrayIndex (29) has no …Index alias below. The slot 19 member
        ''' is aliased as ExternalVariModeNumber rather than under an …Index name.
        ''' </summary>
        ParameterSetLastUpdateTimeArrayIndex = 29

        ''' <summary>
        ''' One past the last slot (29), so it is the slot count, 30.
        ''' </summary>
        MaximumParameterSetReportArrayIndex = 30
        SaveNameIndex = SaveNameArrayIndex
        ShapeLibraryIDIndex = ShapeLibraryIDArrayIndex
        MeanPowerTargetIndex = MeanPowerTargetArrayIndex
        PeakPowerTargetIndex = PeakPowerTargetArrayIndex
        EnergyTargetIndex = EnergyTargetArrayIndex
        MeanCurrentDemandIndex = MeanCurrentDemandArrayIndex
        PeakCurrentDemandIndex = PeakCurrentDemandArrayIndex
        ModulationWidthIndex = ModulationWidthArrayIndex
        ModulationFrequencyIndex = ModulationFrequencyArrayIndex
        RampUpTimeIndex = RampUpTimeArrayIndex
        RampDownTimeIndex = RampDownTimeArrayIndex
        PeakPropGainIndex = PeakPropGainArrayIndex
        PeakIntegGainIndex = PeakIntegGainArrayIndex
        PeakDerivGainIndex = PeakDerivGainArrayIndex
        MeanPropGainIndex = MeanPropGainArrayIndex
        MeanIntegGainIndex = MeanIntegGainArrayIndex
        MeanDerivGainIndex = MeanDerivGainArrayIndex
        HighPowerTripIndex = HighPowerTripArrayIndex
        LowPowerTripIndex = LowPowerTripArrayIndex
        ExternalPowerControlEnabledIndex = ExternalPowerControlEnabledArrayIndex
        ExternalTriggerEnabledIndex = ExternalTriggerEnabledArrayIndex
        VariModeIndex = VariModeArrayIndex
        ExternalPowerControlModeIndex = ExternalPowerControlModeArrayIndex
        ExternalTriggerModeIndex = ExternalTriggerModeArrayIndex
        FibrePierceEnabledIndex = FibrePierceEnabledArrayIndex
        ExternalSimmerModeIndex = ExternalSimmerModeArrayIndex
        SimmerModeIndex = SimmerModeArrayIndex
        ParameterSetChangeRampTimeIndex = ParameterSetChangeRampTimeArrayIndex
    End Enum
    ' Specifies the different control states of the process cycle:
    Public Enum ProcessCycleControlStates

        ''' <summary>
        ''' Each value is a single bit, equal to cBit0, cBit1 and cBit2 in that order. A value with
        ''' exactly one of these bits set matches exactly one member.
        ''' </summary>
        StartCycle = &H1S
        StopCycle = &H2S
        StepCycle = &H4S
        StartProcessCycle = StartCycle
        StopProcessCycle = StopCycle
        ' The process cycle wait input has gone low: the waiting cycle steps on.
        PCWSLow = StepCycle
    End Enum
    ' Specifies the different process cycle modes:
    Public Enum ProcessCycleMode

        ''' <summary>
        ''' Two values, each with several names. Duration (0) is also External, TimedPulse and
        ''' Counter; Shots (1) is also Manual, SetAllData and Data. A ProcessCycleMode variable that
        ''' is never assigned is Duration.
        ''' </summary>
        Duration = 0
        Shots = 1
        ' A step's output mode: flag bit 0 set is Shots (Manual), clear is Duration (External).
        Manual = Shots
        External = Duration
        SetAllData = Shots
        TimedPulse = Duration
        Counter = Duration
        Data = Shots
    End Enum
    ' Specifies the different run states of the process cycle:
    Public Enum ProcessCycleRunState

        ''' <summary>
        ''' Running is 255, like OnOffStates.OnState, rather than 1. A raw byte other than 0 or 255
        ''' matches neither state.
        ''' </summary>
        Stopped = 0
        Running = 255
    End Enum

    ' Specifies the different wait states of the process cycle:
    Public Enum ProcessCycleWaitState

        ''' <summary>
        ''' The same 0 and 255 pair as ProcessCycleRunState. Because the two enums share values,
        ''' Waiting and Running compare equal as numbers but are distinct types.
        ''' </summary>
        NotWaiting = 0
        Waiting = 255
    End Enum
    ' Specifies the index of the items in the process monitoring configuration report:
    Public Enum ProcessMonitoringConfigReportArrayIndexes

        ''' <summary>
        ''' Three slots for the pierce detect settings.
        ''' MaximumProcessMonitoringConfigReportArrayIndex (3) is one past the end.
        ''' </summary>
        PierceDetectThreshold = 0
        PierceSampleTime = 1
        PierceTimeout = 2

        MaximumProcessMonitoringConfigReportArrayIndex = 3
    End Enum
    ' Specifies the processing modes:
    Public Enum ProcessingMode

        ''' <summary>
        ''' Only two distinct values exist. NONE, notProcessing and Pulsing all equal ParameterSets
        ''' (0), so a test = NONE also holds whenever the mode is ParameterSets. Every other alias
        ''' from ProcessCycleMode down equals ProcessCycles (1).
        ''' </summary>
        ParameterSets = 0
        ProcessCycles = 1
        ParameterIncycleMode = ParameterSets
        ProcessCycleMode = ProcessCycles
        ParameterMode = ParameterSets
        eParameterMode = ParameterSets
        NONE = ParameterSets
        notProcessing = ParameterSets
        Pulsing = ParameterSets
        ProcessCyclesMode = ProcessCycles
        ProcessCycling = ProcessCycles
        Cycling = ProcessCycles
        Application = ProcessCycles
        Processing = ProcessCycles
        cPScanning = ProcessCycles
        eMonitoredMode = ProcessCycles
    End Enum
    ' Specifies the possible program control values:
    Public Enum ProgramControls

        ''' <summary>
        ''' StartProgram is 0, which is also the value of a ProgramControls variable that is never
        ''' assigned. An unset variable therefore reads as StartProgram.
        ''' </summary>
        StartProgram = 0
        StopProgram = 1
        ResetProgram = 2
    End Enum
    ' Specifies the protected variables within the control zone:
    Public Enum ProtectedVariableZoneParameters

        ''' <summary>
        ''' Only the first member has an explicit value, so the rest take 2 to 6 in order:
        ''' CurrentMaximumDiodeCurrent is 4. Inserting a member renumbers the ones after it.
        ''' </summary>
        InitialMaximumDiodeCurrent = 1
        InitialDiodeCalibrationGraphGradient
        InitialDiodeCalibrationGraphYAxisIntercept
        CurrentMaximumDiodeCurrent
        CurrentDiodeCalibrationGraphGradient
        CurrentDiodeCalibrationGraphYAxisIntercept
    End Enum
    ' Specifies the index of the protection items in the report:
    Public Enum ProtectionReportArrayIndexes

        ''' <summary>
        ''' Slots 0 to 18, with MaximumProtectionReportArrayIndex (19) one past the end. From
        ''' booBurnBackProtectionEnabled on, every slot except ShuttersModeEnabledArrayIndex (18)
        ''' also has a name with a type prefix giving the same index.
        ''' </summary>
        BurnBackProtectionEnabledArrayIndex = 0
        BurnBackProtectionSampleTimeArrayIndex = 1
        BurnBackProtectionPhaseDelayTimeArrayIndex = 2
        BurnBackProtectionThresholdArrayIndex = 3
        BurnBackProtectionFailureCountArrayIndex = 4
        SafeModeRecoveryPulseCountArrayIndex = 5
        CoreBackReflectionProtectionEnabledArrayIndex = 6
        CmsBackReflectionProtectionEnabledArrayIndex = 7
        BackReflectionProtectionAbsTempAlarmArrayIndex = 8
        BackReflectionProtectionAbsTempWarningArrayIndex = 9
        BackReflectionProtectionDiffTempAlarmArrayIndex = 10
        BackReflectionProtectionDiffTempWarningArrayIndex = 11
        BackReflectionProtectionWarningLevelArrayIndex = 12
        BackReflectionProtectionWarningTimeArrayIndex = 13
        BackReflectionProtectionAlarmLevelArrayIndex = 14
        BackReflectionProtectionAlarmTimeArrayIndex = 15
        BackReflectionProtectionBackstopAlarmLevelArrayIndex = 16
        BackReflectionProtectionBackstopAlarmTimeArrayIndex = 17
        ShuttersModeEnabledArrayIndex = 18

        MaximumProtectionReportArrayIndex = 19
        booBurnBackProtectionEnabled = BurnBackProtectionEnabledArrayIndex
        intBurnBackProtectionSampleTime = BurnBackProtectionSampleTimeArrayIndex
        sinBurnBackProtectionPhaseDelayTime = BurnBackProtectionPhaseDelayTimeArrayIndex
        sinBurnBackProtectionThreshold = BurnBackProtectionThresholdArrayIndex
        intBurnBackProtectionFailureCount = BurnBackProtectionFailureCountArrayIndex
        intSafeModeRecoverPulseCount = SafeModeRecoveryPulseCountArrayIndex
        booCoreBackReflectionProtectionEnabled = CoreBackReflectionProtectionEnabledArrayIndex
        booCmsBackReflectionProtectionEnabled = CmsBackReflectionProtectionEnabledArrayIndex
        sinBackReflectionProtectionAbsTempAlarm = BackReflectionProtectionAbsTempAlarmArrayIndex
        sinBackReflectionProtectionAbsTempWarning = BackReflectionProtectionAbsTempWarningArrayIndex
        sinBackReflectionProtectionDiffTempAlarm = BackReflectionProtectionDiffTempAlarmArrayIndex
        sinBackReflectionProtectionDiffTempWarning = BackReflectionProtectionDiffTempWarningArrayIndex
        sinBackReflectionProtectionWarningLevel = BackReflectionProtectionWarningLevelArrayIndex
        intBackReflectionProtectionWarningTime = BackReflectionProtectionWarningTimeArrayIndex
        sinBackReflectionProtectionAlarmLevel = BackReflectionProtectionAlarmLevelArrayIndex
        intBackReflectionProtectionAlarmTime = BackReflectionProtectionAlarmTimeArrayIndex
        sinBackReflectionProtectionBackstopAlarmLevel = BackReflectionProtectionBackstopAlarmLevelArrayIndex
        intBackReflectionProtectionBackstopAlarmTime = BackReflectionProtectionBackstopAlarmTimeArrayIndex
    End Enum
    ' Specifies the different access levels:
    Public Enum RedPowerAccessLevelString

        ''' <summary>
        ''' Levels 0 to 3, the same numbers that AccessLevels uses for Lockout to Maintenance. The
        ''' names at each number differ between the two enums, so a stored level has to be read with
        ''' the enum it was written from.
        ''' </summary>
        rs_User = 0
        rs_MELRADEXServiceEngineer = 1
        rs_CustomerSupervisor = 2
        rs_MELRADEXFactory = 3
    End Enum
    ' Specifies the different alarm states:
    Public Enum RedPowerAlarmStatus

        ''' <summary>
        ''' Only rs_Emitting has an explicit value, so the rest count up from it: rs_AlarmThermistor
        ''' is 4 and rs_PLCOutputDriverFault is 16. An unassigned variable reads as rs_Emitting, and
        ''' inserting a member renumbers every later alarm.
        ''' </summary>
        rs_Emitting = 0
        rs_Idle
        rs_NotArmed
        rs_EnableLineCycleRequired
        rs_AlarmThermistor
        rs_AlarmSnapSwitch
        rs_AlarmMemoryCorruption
        rs_AlarmAuxPowerSupplyVoltageLow
        rs_AlarmDriverPowerDisconnectedDuringEmission
        rs_AlarmFibreFailure
        rs_AlarmBDOOpenorBDOSnapSwitchTriggered
        rs_AlarmBDOShortCircuit
        rs_AlarmHumidity
        rs_AlarmInternalCommunicationFailure
        rs_AlarmUnexpectedEmissionDetected
        rs_AlarmDriverNegativePowerSupplyFailure
        rs_PLCOutputDriverFault
    End Enum
    ' Specifies the index of the run timers in the report:
    Public Enum RunTimersReportArrayIndexes

        SystemOnTimeArrayIndex = 0
        LaserOnTimeArrayIndex = 1
        DiodeOnTimeSegmentResolutionArrayIndex = 2
        DiodeOnTimeSegmentCountArrayIndex = 3

        ''' <summary>
        ''' Slots 0 to 3 are named, but the maximum is 33, so slots 4 to 32 have no name here.
        ''' Unlike the other Maximum values, this one is well past the last named slot.
        ''' </summary>
        MaximumRunTimersReportArrayIndex = 33
    End Enum

    ' Specifies the laser interface channels:
    Public Enum SerialInterfaceChannel

        ''' <summary>
        ''' Channel numbers 1 to 5. TypeOfLaserConnection numbers serial 0 and Ethernet 1, while
        ''' here serial (RS232422) is 1 and TCPIP is 3, so a raw number must be read with its own
        ''' enum. Channel1, RS232 and bytCOM_Configuration all equal RS232422.
        ''' </summary>
        RS232422 = 1
        USB = 2
        TCPIP = 3
        RemoteClient = 4
        Modem = 5
        Channel1 = RS232422
        Channel3 = TCPIP
        RS232 = RS232422
        bytCOM_Configuration = RS232422
        Ethernet = TCPIP
        Ethernet1 = TCPIP
        EthernetIP = TCPIP
        bytTCPIP_Configuration = TCPIP
    End Enum

    ' Specifies the shutter diagnostic parameters:
    Public Enum ShutterDiagnosticParameters

        ''' <summary>
        ''' Eleven values, 0 to 10, the same count as cMaxShutterDiagnosticBlocks. The last two keep
        ''' their m_ names as they stand.
        ''' </summary>
        ShutterNumber = 0
        ShutterDiagOperationsCount = 1
        ShutterDiagFaultCode = 2
        ShutterDiagAddressSwitchVal = 3
        ShutterDiagControlStat = 4
        ShutterDiagPicWarn = 5
        ShutterDiagSensInput = 6
        ShutterDiagCPLDAlarms = 7
        ShutterDiagCPLDWarnings = 8
        m_ShutterDiagInHouseDiagnostics1 = 9
        m_ShutterDiagInHouseDiagnostics2 = 10
    End Enum

    Public Enum Shutters

        ''' <summary>
        ''' The enum's single member, 4, given as a number rather than as a set of choices.
        ''' </summary>
        MaxNumberOfShutters = 4
    End Enum
    ' Specifies the index of the status items in the report:
    Public Enum StatusReportArrayIndexes

        ''' <summary>
        ''' Slots 0 to 45, with MaximumStatusReportArrayIndex (46) one past the end. The short names
        ''' from SerialMessageTimeouts on are aliases that add no slots.
        ''' </summary>
        LaserCommPortArrayIndex = 0
        LaserCommsStatusArrayIndex = 1
        SerialMessageCountArrayIndex = 2
        SerialMessageTimeoutsArrayIndex = 3
        SerialMessageCRCErrorsArrayIndex = 4
        SerialMessageFailuresArrayIndex = 5
        SerialMessageRateArrayIndex = 6
        SchedulerTaskListArrayIndex = 7
        LaserOnArrayIndex = 8
        LaserStartupArrayIndex = 9
        LaserOffArrayIndex = 10
        LaserReadyArrayIndex = 11
        PointingDiodeOnArrayIndex = 12
        RemoteControlOnArrayIndex = 13
        ProcessingModeArrayIndex = 14
        LaserPowerArrayIndex = 15
        LaserEnergy1ArrayIndex = 16
        LaserEnergy2ArrayIndex = 17
        AlarmNumberArrayIndex = 18
        NumberOfWarningsArrayIndex = 19
        WarningNumbersArrayIndex = 20
        ActiveParameterSetNumberArrayIndex = 21 ' the parameter set at which the next laser pulse will be fired at
        ActiveParameterSetChangedArrayIndex = 22
        ActiveProcessCycleNumberArrayIndex = 23
        ProcessCycleActiveStateArrayIndex = 24
        ProcessCycleWaitStateArrayIndex = 25
        ProcessCycleActiveStepNumberArrayIndex = 26
        CaseTemperatureArrayIndex = 27
        CMSTemperatureArrayIndex = 28
        SpareTemperatureArrayIndex = 29
        LaserRunSecondsArrayIndex = 30
        DiodeLifeRemainingArrayIndex = 31
        BurstModeSettingArrayIndex = 32
        BurstModeElapsedDurationArrayIndex = 33
        BurstModeRequiredDurationArrayIndex = 34
        FanSpeedActualArrayIndex = 35
        FanSpeedRpmArrayIndex = 36
        ReservedVariableParamValueArrayIndex = 37
        PowerCalibrationFactorArrayIndex = 38
        PowerCalibrationOffsetArrayIndex = 39
        PowerMonitorGainArrayIndex = 40
        PowerMonitorOffsetArrayIndex = 41
        TemperatureCompensationGainArrayIndex = 42
        TemperatureCompensationSetpointArrayIndex = 43
        TemperatureCompensationFourTempsArrayIndex = 44
        HighestTempArrayIndex = 45

        MaximumStatusReportArrayIndex = 46
        SerialMessageTimeouts = SerialMessageTimeoutsArrayIndex
        ActiveCycleNumber = ActiveProcessCycleNumberArrayIndex
        ActiveCycleStepNumber = ProcessCycleActiveStepNumberArrayIndex
        ActiveParameterSet = ActiveParameterSetNumberArrayIndex
        BurstModeCurrentDuration = BurstModeElapsedDurationArrayIndex
        BurstModeFullDuration = BurstModeRequiredDurationArrayIndex
        BurstModeSetting = BurstModeSettingArrayIndex
        CaseTemperature = CaseTemperatureArrayIndex
        CMSTemperature = CMSTemperatureArrayIndex
        CurrentAlarmNumber = AlarmNumberArrayIndex
        DiodeLifeRemaining = DiodeLifeRemainingArrayIndex
        FanSpeed = FanSpeedActualArrayIndex
        FanSpeedRpm = FanSpeedRpmArrayIndex
        ''' <summary>
        ''' Some short names differ from their slot's base name: HeNeLaserON is
        ''' PointingDiodeOnArrayIndex (12), LaserInStandby is LaserReadyArrayIndex (11),
        ''' SerialMessageSchedule is SchedulerTaskListArrayIndex (7), and FanSpeed is
        ''' FanSpeedActualArrayIndex (35), apart from FanSpeedRpm (36).
        ''' </summary>
        HeNeLaserON = PointingDiodeOnArrayIndex
        LaserCommunicationsStatus = LaserCommsStatusArrayIndex
        LaserEnergyPulse1 = LaserEnergy1ArrayIndex
        LaserEnergyPulse2 = LaserEnergy2ArrayIndex
        LaserInStandby = LaserReadyArrayIndex
        LaserOFF = LaserOffArrayIndex
        LaserON = LaserOnArrayIndex
        LaserPower = LaserPowerArrayIndex
        LaserSTARTING = LaserStartupArrayIndex
        NumberOfWarnings = NumberOfWarningsArrayIndex
        ProcessCycleActive = ProcessCycleActiveStateArrayIndex
        ProcessCycleWait = ProcessCycleWaitStateArrayIndex
        RemoteControlON = RemoteControlOnArrayIndex
        SerialMessageCount = SerialMessageCountArrayIndex
        SerialMessageCRCErrors = SerialMessageCRCErrorsArrayIndex
        SerialMessageFailures = SerialMessageFailuresArrayIndex
        SerialMessageRate = SerialMessageRateArrayIndex
        SerialMessageSchedule = SchedulerTaskListArrayIndex
        SpareTemperature = SpareTemperatureArrayIndex
        Warnings = WarningNumbersArrayIndex
    End Enum

    ' Specifies the index of the generation 3 (style 130) interlocks in the interlock status report.
    ' They share the report with InterlockStatsReportArrayIndexes, so each takes that enum's slot
    ' for the same signal, where the reader looks for it.
    Public Enum TracerInterlockIndexes
        ''' <summary>
        ''' Each value takes its slot by naming the InterlockStatsReportArrayIndexes member, so a
        ''' renumbering there carries over here: External_Interlock_1 is 34 and FIBRE_OVER_TEMP is
        ''' 49.
        ''' </summary>
        External_Interlock_1 = InterlockStatsReportArrayIndexes.ExternalInterlockChannel1StatusArrayIndex
        External_Interlock_2 = InterlockStatsReportArrayIndexes.ExternalInterlockChannel2StatusArrayIndex
        Cooler_Interlock = InterlockStatsReportArrayIndexes.CoolerInterlockStatusArrayIndex
        FIBRE_OVER_TEMP = InterlockStatsReportArrayIndexes.FiberOverTempStatusArrayIndex
        FCMS_Interlock = InterlockStatsReportArrayIndexes.FCMSInterlockStatusArrayIndex
        Safety_Relay_Error = InterlockStatsReportArrayIndexes.SafetyRelayErrorStatusArrayIndex
        Safety_Relay_State = InterlockStatsReportArrayIndexes.SafetyRelayStateStatusArrayIndex
        Power_Relay_State = InterlockStatsReportArrayIndexes.PowerRelayStateStatusArrayIndex
        EXT_INT_RESET_STATE = InterlockStatsReportArrayIndexes.ExternalInterlockResetStateStatusArrayIndex
    End Enum
    ' Specifies the access levels, Lockout 0 to Maintenance 3 (the program's eAccessLevels order).
    Public Enum AccessLevels
        ''' <summary>
        ''' Four levels, each with a c-prefixed alias: cNoInteraction is Lockout (0) and cEngineer
        ''' is Maintenance (3). An unassigned AccessLevels variable is Lockout.
        ''' </summary>
        Lockout = 0
        [Operator] = 1
        Programmer = 2
        Maintenance = 3
        cNoInteraction = Lockout
        cOperator = [Operator]
        cProgram = Programmer
        cEngineer = Maintenance
    End Enum
    ' Laser styles as the laser reports them (0 to 4 and 128 to 130). The names without a number of
    ' that set stand for styles no supported laser reports, so a test against them never holds.
    Public Enum LaserStyles
        ''' <summary>
        ''' Besides 129 and 130, these members take 5, 6 and 11 to 22. Together with LaserTypes (7
        ''' to 9) and LaserType (10 and 23 to 26), every number from 5 to 26 is used by exactly one
        ''' of the three enums.
        ''' </summary>
        Laser129_COMS_TC_HS = 129
        Laser130_COMS_HS = 130
        JetiStyle1Laser = 5
        ModulatorOnlyLaser = 6
        AdvancedLaser = 11
        Fusion_Type_1 = 12
        Fusion_Type_3 = 13
        Nitrogen = 14
        SerialToCAN = 15
        Ultra_Le_S_LP = 16
        Adr = 17
        LaserCombined = 18
        NorvolioFemto2W = 19
        NorvolioSvhp = 20
        Slv = 21
        Svhp2 = 22
    End Enum
    Public Enum LaserStyle
        ''' <summary>
        ''' FD10 is taken from LaserStyles.Laser130_COMS_HS by name, so its value is 130 and follows
        ''' that member if it changes.
        ''' </summary>
        FD10 = LaserStyles.Laser130_COMS_HS
    End Enum
    Public Enum LaserTypes
        ''' <summary>
        ''' Styles 7 to 9, filling the gap between ModulatorOnlyLaser (6) and MACOS (10).
        ''' </summary>
        Qualified20 = 7
        Qualified40 = 8
        Qualified70 = 9
    End Enum
    Public Enum LaserType
        ''' <summary>
        ''' MACOS (10) fills the gap before AdvancedLaser (11), and 23 to 26 continue after Svhp2
        ''' (22).
        ''' </summary>
        MACOS = 10
        DPSO = 23
        DiodeEDFARAMAN = 24
        EDFARAMAN = 25
        TopTica = 26
    End Enum
    ' Build configurations of a style 129 laser beyond BuildConfiguration's 0 to 3, which no
    ' supported laser reports.
    Public Enum Laser129_32_Configuration
        ''' <summary>
        ''' Values 4 to 6 continue past BuildConfiguration's 0 to 3. Values 4 and 5 equal
        ''' BuildConfiguration.cInternalDualControl and cRemoteTouch, so a build number of 4 or 5
        ''' matches a member of each enum.
        ''' </summary>
        OPO_2_ALL_4 = 4
        OPO_2_ALL_8 = 5
        OPO_1_IR50_8_STD = 6
    End Enum
    ' The laser reports 0 for no VHP configuration.
    ' Module number of the laser source whose temperatures the OPO builds record.
    Public Enum Power_No
        ''' <summary>
        ''' The only member, 1.
        ''' </summary>
        Nd_YAG_Laser = 1
    End Enum
    Public Enum VHPConfiguration
        ''' <summary>
        ''' None, notVHP and NormalConfig all equal 0, and Enabled is 1. VHPSelection.cNotPresent is
        ''' taken from None by name, so it is also 0.
        ''' </summary>
        None = 0
        notVHP = None
        NormalConfig = None
        Enabled = 1
    End Enum
    Public Enum VHPSelection
        cNotPresent = VHPConfiguration.None
    End Enum
    ' Specifies the types of laser connections.
    Public Enum TypeOfLaserConnection
        ''' <summary>
        ''' Four connection types, 0 to 3. FLSER_CONN shares ETHERNET's value 1, not RS232's 0.
        ''' Serial, SERIAL_CONN, Serial_Com, TypeSerial and etLaserSerialConnection all equal RS232
        ''' (0), which is also what an unassigned variable holds.
        ''' </summary>
        RS232 = 0
        ETHERNET = 1
        SIMULATION = 2
        [Unknown] = 3
        Serial = RS232
        Simulator = SIMULATION
        FLSER_CONN = ETHERNET
        SERIAL_CONN = RS232
        Serial_Com = RS232
        TypeSerial = RS232
        etLaserSerialConnection = RS232
        TCP_IP = ETHERNET
        etLaserEthernetConnection = ETHERNET
    End Enum
    ' Specifies the variable parameters within a parameter set:
    Public Enum VariableParameterSetParameters

        ''' <summary>
        ''' Each parameter number equals the slot of the same parameter in
        ''' ParameterSetReportArrayIndexes: LibraryShapeNumber 1 is ShapeLibraryIDArrayIndex,
        ''' MeanPowerTarget is slot 2, and LowPowerTripLevel is slot 18.
        ''' </summary>
        LibraryShapeNumber = 1
        MeanPowerTarget = 2
        PeakPowerTarget = 3
        EnergyTarget = 4
        MeanCurrentDemand = 5
        PeakCurrentDemand = 6
        ModulationWidth = 7
        ModulationFrequency = 8
        RampUpTime = 9
        RampDownTime = 10
        PeakProportionalGain = 11
        PeakIntegralGain = 12
        PeakDerivativeGain = 13
        MeanProportionalGain = 14
        MeanIntegralGain = 15
        MeanDerivativeGain = 16
        HighPowerTripLevel = 17
        LowPowerTripLevel = 18
    End Enum

    ' Specifies the parameters within the variable laser zone:
    Public Enum VariableZoneParameters

        ''' <summary>
        ''' Only ActiveParameterSet has an explicit value, so the next five take 2 to 6:
        ''' BurstModeSetting is 4 and BurstModeElapsedDuration is 6. vzpLazyPulseTime is set
        ''' explicitly to 7, the next value anyway. ZB_LaserControlBurstModeCycles and
        ''' cBurstModeDuration equal BurstModeRequiredDuration (5), not BurstModeElapsedDuration.
        ''' </summary>
        ActiveParameterSet = 1
        DiodeLife
        ActiveProcessCycle
        BurstModeSetting
        BurstModeRequiredDuration
        BurstModeElapsedDuration
        ZB_LaserControlActiveParameterSet = ActiveParameterSet
        ZB_LaserControlActiveProcessCycleNumber = ActiveProcessCycle
        ZB_LaserControlBurstModeSetting = BurstModeSetting
        ZB_LaserControlBurstModeCycles = BurstModeRequiredDuration
        cOutputMode = BurstModeSetting
        cBurstModeDuration = BurstModeRequiredDuration
        vzpLazyPulseTime = 7
    End Enum
    Public Enum VariableZoneParametersMCIF
        ''' <summary>
        ''' EPCLevel, cEPCLevel and cZoneEPCLevel are one parameter, 1. SaggingControlStatus is the
        ''' only other member, 2.
        ''' </summary>
        EPCLevel = 1
        cEPCLevel = EPCLevel
        cZoneEPCLevel = EPCLevel
        SaggingControlStatus = 2
    End Enum
End Class

' Constants that callers name without their class, through Imports FLCONST2.
Public Module ModConstants
    ''' <summary>
    ''' Typed Short, like the LaserConstants limits, so it combines with them in expressions without
    ''' widening.
    ''' </summary>
    Public Const C_ZERO As Short = 0
End Module
