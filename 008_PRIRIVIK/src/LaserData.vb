' Holds the laser's configuration, sensor readings, safety-circuit states and communication
' counters as private fields, and exposes some of them through public properties. Scalar
' properties are plain pass-through getters and setters with no checks or side effects, so
' whatever a caller writes is exactly what the next reader gets. Indexed properties take an
' element number or a Byte modulator ID and read or write that position of a backing collection
' directly, so that collection must exist and be large enough before first use. No call order is
' imposed: every field starts at its type default (False, 0 or Nothing) until something sets it.
Option Strict On
Option Explicit On

Imports System
Imports System.Math
Imports System.Collections
Imports System.Collections.Generic

Imports FLCONST2.ErrorData
Imports FLCONST2.ParameterIds
Imports FLCONST2.ProcessCycleDef
Imports FLCONST2.LaserState
Imports FLCONST2.LaserStyle
Imports PRIRIVIK.clsLibraryShape

Partial Public Class LaserData

#Region "Private Data Variables Declarations"

    ''' <summary>
    ''' Starts as False and changes only through the SafeRecoveryStatus property below.
    ''' </summary>
    Private m_SafeRecoveryStatus As Boolean

    ''' <summary>
    ''' Typed as Object, so with Option Strict On any member access on it needs an explicit cast
    ''' first, because late binding is rejected at compile time.
    ''' </summary>
    Private m_SmartCardParameters As Object

    ''' <summary>
    ''' A public field, not a property, so callers can replace the whole array or change its
    ''' elements with no code here running. It is Nothing until assigned.
    ''' </summary>
    Public AnDiags() As Byte

    'Shutter info
    Private m_boolShuttersFitted As Boolean
    ''' <summary>
    ''' The shutter values are kept as Byte while the fitted flag is Boolean. A caller assigning an
    ''' Integer must convert with CByte, since Option Strict forbids the implicit narrowing.
    ''' </summary>
    Private m_byteShuttersOpen As Byte
    Private m_byteShuttersEnabled As Byte
    Private m_byteShuttersToRemote As Byte
    ''' <summary>
    ''' Short, so under Option Strict an Integer index must be converted with CShort before it is
    ''' stored here.
    ''' </summary>
    Private m_intSelectedShutter As Short

    ''' <summary>
    ''' Charged and discharged are two independent flags. Nothing here stops both from being True or
    ''' both False at once.
    ''' </summary>
    Private m_boolPSUsCharged As Boolean
    Private m_boolPSUsDischarged As Boolean

    ''' <summary>
    ''' Declared as Short although the prefix suggests Boolean. Tests against it are numeric
    ''' comparisons, for example = 0, not Boolean ones.
    ''' </summary>
    Private m_booSolenoidFitted As Short
    Private m_intSolenoidSelected As Short
    Private m_intCurrentSolenoidSetPoint As Short
    Private m_booCurrentSolenoidState As Boolean

    ''' <summary>
    ''' Backing field for ExternalModulatorFitted. It is False until set.
    ''' </summary>
    Private m_ExternalModulatorFitted As Boolean
    Private m_HPFLNumberOfModulators As Byte
    ''' <summary>
    ''' The configured array, bit array and count are separate fields with separate setters, so
    ''' nothing here keeps m_lmCount equal to the array length or to the number of set bits.
    ''' </summary>
    Private m_lmConfigured() As Byte
    ''' <summary>
    ''' System.Collections.BitArray. It is Nothing until a BitArray is assigned through lmBitArray,
    ''' so indexing it earlier throws.
    ''' </summary>
    Private m_lmBitArray As BitArray
    Private m_lmCount As Integer
    ''' <summary>
    ''' Short here, while the modulator count HPFLNumberOfModulators is a Byte, so moving values
    ''' between them needs explicit conversions under Option Strict.
    ''' </summary>
    Private m_ModulatorsEnabled As Short

    'Parameter sets
    Private m_booActiveParameterSetChanged As Boolean

    'Process cycles
    Private m_intProcessCycleActiveStepNumber As Short
    ''' <summary>
    ''' Free step and segment counts are plain Short fields with no lower bound enforced here. Any
    ''' decrement guard belongs to the caller.
    ''' </summary>
    Private m_intNumberOfFreeProcessCycleSteps As Short

    'Library shape data 
    Private m_intNumberOfFreeLibraryShapeSegments As Short

    ''' <summary>
    ''' The identity strings are Nothing, not empty, until assigned. Use String.IsNullOrEmpty rather
    ''' than comparing with "" when the distinction matters.
    ''' </summary>
    Private m_strLaserName As String
    Private m_strSerialNumber As String
    Private m_strMACAddress As String

    'Serial watchdog configuration

    'TCP/IP watchdog configuration

    'TCP/IP communications link configuration 

    Private m_PrimaryCOMSStatus As Byte

    ''' <summary>
    ''' Stored as a Byte, so it can only hold values 0 to 255.
    ''' </summary>
    Private m_byLaserCommPort As Byte

    ''' <summary>
    ''' Raw style byte with no validation at this level.
    ''' </summary>
    Private m_byLaserStyle As Byte
    Private m_lonMaxOutputPower As Integer
    Private m_sinMaxDiodeCurrent As Single
    Private m_sinAbsMaxDiodeCurrent As Single
    Private m_sinMaxModulatorCurrent As Single
    Private m_intOutputPowerHeadroom As Short
    Private m_sinOutputThreshold As Single

    ''' <summary>
    ''' Initial and current calibration gradient and intercept are kept as two separate pairs.
    ''' Writing one pair leaves the other unchanged.
    ''' </summary>
    Private m_sinInitialMaxDiodeCurrent As Single
    Private m_sinInitialDiodeCalibrationGraphGradient As Single
    Private m_sinInitialDiodeCalibrationGraphYAxisIntercept As Single
    ''' <summary>
    ''' A gradient and a Y-axis intercept describe a straight line, y = gradient * x + intercept.
    ''' For example, gradient 2.0 with intercept 0.5 gives 4.5 at x = 2.
    ''' </summary>
    Private m_sinCurrentDiodeCalibrationGraphGradient As Single
    Private m_sinCurrentDiodeCalibrationGraphYAxisIntercept As Single

    Private m_intNumberOfModulators As Short
    Private m_vhpConfiguration As Short
    Private m_intBuildConfiguration As Short

    Private m_booWaterCooled As Boolean
    ''' <summary>
    ''' The by prefix is used although the type is Single, so fractional fan speeds are kept.
    ''' </summary>
    Private m_byFanSpeedActual As Single
    Private m_byFanSpeedRpm As Single
    Private m_booFanFitted As Boolean
    Private m_sinMaxFanSpeedTemperature As Single
    Private m_sinMinFanSpeedTemperature As Single
    Private m_intFanRunOnTime As Short

    Private m_booFibrePierceEnabled As Boolean
    Private m_sinFibrePierceScaleFactor As Single

    Private m_booPointingDiodeFitted As Boolean

    Private m_sinEPCLevel As Single
    ''' <summary>
    ''' On-time totals are Double, which stays exact for whole numbers up to 2^53 and so does not
    ''' wrap the way an Integer counter would.
    ''' </summary>
    Private m_douSystemOnTime As Double

    Private m_douLaserOnTime As Double
    ''' <summary>
    ''' Segment resolution is a Single and the segment count a Short. A count above 32767 cannot be
    ''' stored.
    ''' </summary>
    Private m_sinDiodeOnTimeSegmentResolution As Single
    Private m_intDiodeOnTimeSegmentCount As Short

    Private m_intMemoryReadBlockLength As Short
    Private m_intMemoryPxReadBlockLength As Short
    ''' <summary>
    ''' Nothing until a List(Of Byte) is assigned. Adding bytes to it before that throws a
    ''' NullReferenceException.
    ''' </summary>
    Private m_MemoryContents As List(Of Byte)
    Private m_boolFd88 As Boolean

    Private m_byLaserCommsStatus As Byte
    ''' <summary>
    ''' Message counters are Double rather than Integer, so they keep counting past 2147483647
    ''' without overflow. Each remains an exact integer until it passes 2^53.
    ''' </summary>
    Private m_dSerialMessageCount As Double
    Private m_dSerialMessageTimeouts As Double
    Private m_dSerialMessageCRCErrors As Double
    Private m_dSerialMessageFailures As Double
    Private m_dSerialMessageRate As Double

    ''' <summary>
    ''' The task list is a single String, not a collection. Its format is set by whatever writes it.
    ''' </summary>
    Private m_strSchedulerTaskList As String

    Private m_booLaserStartup As Boolean


    ''' <summary>
    ''' The int and sf prefixes do not match the types: laser power is a Single, so fractional power
    ''' values are kept.
    ''' </summary>
    Private m_intLaserPower As Single
    Private m_sfLaserEnergy1 As Single
    Private m_sfLaserEnergy2 As Single
    ''' <summary>
    ''' The alarm number is held as a String, not a number, and warning numbers are likewise a
    ''' String next to a Short count. Nothing here keeps the count matching the string.
    ''' </summary>
    Private m_intAlarmNumber As String
    Private m_intNumberOfWarnings As Short
    Private m_strWarningNumbers As String
    Private m_sfCaseTemperature As Single
    Private m_sfCaseTemperatureHiAlarmLimit As Single
    Private m_sfCaseTemperatureHiWarningLimit As Single
    Private m_sfCMSTemperature As Single
    Private m_sfSpareTemperature As Single
    Private m_sfSpareTemperatureHiAlarmLimit As Single
    Private m_sfSpareTemperatureHiWarningLimit As Single
    Private m_douLaserRunSeconds As Double
    Private m_sfDiodeLifeRemaining As Single
    ''' <summary>
    ''' A Short duration holds at most 32767.
    ''' </summary>
    Private m_intBurstModeElapsedDuration As Short

    Private m_bytMachineInterfaceInputs As Byte
    Private m_bytMachineInterfaceOutputs As Byte

    Private m_Optics1Temp As Single
    Private m_Optics2Temp As Single
    Private m_PumpsTemp As Single
    Private m_AmbientTemp As Single

    Private m_Optics1HighAlarmLimit As Single
    Private m_Optics1HighWarningLimit As Single
    Private m_Optics2HighAlarmLimit As Single
    Private m_Optics2HighWarningLimit As Single
    Private m_PumpsHighAlarmLimit As Single
    Private m_PumpsHighWarningLimit As Single
    Private m_AmbientHighAlarmLimit As Single
    Private m_AmbientHighWarningLimit As Single
    Private m_AmbientLowAlarmLimit As Single
    Private m_AmbientLowWarningLimit As Single


    ''' <summary>
    ''' Pierce threshold is a Double, while sample time and timeout are Integer. The enable flags
    ''' below are Bytes, not Booleans.
    ''' </summary>
    Private m_LaserModuleType As Short
    ''' <summary>
    ''' Fields with the RedPower_ prefix are grouped together but have no accessor here.
    ''' </summary>
    Private m_RedPower_PierceDetectThresh As Double
    Private m_RedPower_PierceSampleTime As Integer
    Private m_RedPower_PierceTimeoutPeriod As Integer
    Private m_LowPowerModeEnabled As Byte
    Private m_TempCompEnabled As Byte
    Private m_SimmerLevel As Byte
    ''' <summary>
    ''' The simmer level is stored twice: as a Byte and as a String. Neither is updated from the
    ''' other.
    ''' </summary>
    Private m_SimmerLevelMem As String
    Private m_TimelockCompliance As String
    ''' <summary>
    ''' Each PLD1 and PLD2 flag is a separate Boolean, defaulting to False until a reading sets it.
    ''' </summary>
    Private m_booPLD1_EmergencyStopState As Boolean
    Private m_booPLD1_ExternalInterlockState As Boolean
    Private m_booPLD1_WorkChamberDoorsState As Boolean
    Private m_booPLD1_FiberContinuity As Boolean
    Private m_booPLD1_FiberOverTemperature As Boolean
    Private m_booPLD1_KeySwitch As Boolean
    Private m_booPLD1_EmergencyStopContactWarning As Boolean
    Private m_booPLD1_ExternalInterlockContactWarning As Boolean
    Private m_booPLD1_WorkchamberDoorsContactWarning As Boolean
    Private m_booPLD1_Modulator1Fault As Boolean
    Private m_booPLD1_Modulator2Fault As Boolean
    Private m_booPLD1_Modulator1OverTemperature As Boolean
    Private m_booPLD1_Modulator2OverTemperature As Boolean
    Private m_booPLD1_EmergencyStopContactFault As Boolean
    Private m_booPLD1_ExternalInterlockContactFault As Boolean
    Private m_booPLD1_WorkchamberDoorsContactFault As Boolean
    Private m_booPLD1_ContactorFault As Boolean
    Private m_booPLD1_BulkPSUDumpFault As Boolean
    Private m_booPLD1_ExternalPSUDisable As Boolean
    Private m_booPLD1_BulkPSUDischarged As Boolean
    Private m_booPLD1_BulkPSUsAllOn As Boolean
    Private m_booPLD1_CoolerInterlockState As Boolean
    Private m_booPLD1_BulkPSUDumpOverTemperature As Boolean
    Private m_booPLD1_EstopResetState As Boolean
    Private m_booPLD1_EstopResetStatus As Boolean
    Private m_booPLD1_ContactorDrive1 As Boolean
    Private m_booPLD1_ContactMonitor1 As Boolean
    Private m_booPLD1_ContactMonitor2 As Boolean
    Private m_booPLD1_WorkChamberDoorsOutAlarm As Boolean
    Private m_booPLD2_BulkPSUEnable As Boolean
    Private m_booPLD2_ContactorDrive2 As Boolean
    ''' <summary>
    ''' The safety inputs are stored as separate channel 1 and channel 2 Booleans, so each channel
    ''' can be held in a different state.
    ''' </summary>
    Private m_booEstopChannel1 As Boolean
    Private m_booEstopChannel2 As Boolean
    Private m_booExternalInterlockChannel1 As Boolean
    Private m_booExternalInterlockChannel2 As Boolean
    Private m_booBDIInterlockChannel1 As Boolean
    Private m_booBDIInterlockChannel2 As Boolean
    Private m_booKeyswitch As Boolean
    Private m_booCoolerInterlock As Boolean
    Private m_booModulatorState As Boolean
    Private m_booEstopResetState As Boolean
    Private m_booPiltzState As Boolean
    Private m_booPiltzError As Boolean
    Private m_booFCMSState As Boolean
    Private m_booSafetyRelay2State As Boolean
    Private m_booAirconInterlockState As Boolean
    Private m_booWorkChamberIntChan1 As Boolean
    Private m_booWorkChamberIntChan2 As Boolean
    Private m_booFiberOverTemp As Boolean
    Private m_booFFS As Boolean
    Private m_booCabinetDoorsOpen As Boolean
    Private m_booPSUDischargedStatus As Boolean
    Private m_booPSUsReadyStatus As Boolean

    Private m_booBurnBackProtectionEnabled As Boolean

    ''' <summary>
    ''' Sample time and failure counts are Short, while delay and threshold are Single. Converting
    ''' from Integer or Double needs explicit casts under Option Strict.
    ''' </summary>
    Private m_intBurnBackProtectionSampleTime As Short
    Private m_sinBurnBackProtectionPhaseDelayTime As Single
    Private m_sinBurnBackProtectionThreshold As Single
    Private m_intBurnBackProtectionFailureCount As Short
    Private m_intSafeModeRecoveryPulseCount As Short

    ''' <summary>
    ''' Core and CMS protection are enabled independently. The absolute and differential alarm and
    ''' warning levels that follow are all plain Singles with no ordering enforced here.
    ''' </summary>
    Private m_booCoreBackReflectionProtectionEnabled As Boolean
    Private m_booCmsBackReflectionProtectionEnabled As Boolean
    Private m_sinBackReflectionProtectionAbsTempAlarm As Single
    Private m_sinBackReflectionProtectionAbsTempWarning As Single
    Private m_sinBackReflectionProtectionDiffTempAlarm As Single
    Private m_sinBackReflectionProtectionDiffTempWarning As Single
    Private m_sinBackReflectionProtectionWarningLevel As Single
    Private m_intBackReflectionProtectionWarningTime As Short
    Private m_sinBackReflectionProtectionAlarmLevel As Single
    Private m_intBackReflectionProtectionAlarmTime As Short
    Private m_sinBackReflectionProtectionBackstopAlarmLevel As Single
    Private m_intBackReflectionProtectionBackstopAlarmTime As Short

    ''' <summary>
    ''' Double, defaulting to 0.
    ''' </summary>
    Private m_ReservedVariableParamValue As Double

    ''' <summary>
    ''' Offset and factor are independent Doubles. Both are 0 until set, so a factor left unset
    ''' multiplies any input to 0.
    ''' </summary>
    Private m_PowerCalibrationOffset As Double
    Private m_PowerCalibrationFactor As Double

    ''' <summary>
    ''' A public Integer field that callers read and write directly. Nothing here bounds or wraps
    ''' it.
    ''' </summary>
    Public EventLogPointer As Integer

    Private m_PowerMonitorGain As Double
    Private m_PowerMonitorOffset As Double
    Private m_TemperatureCompensationGain As Double
    Private m_TemperatureCompensationSetpoint As Double
    ''' <summary>
    ''' Double, starting at 0 until set.
    ''' </summary>
    Private m_HighestTemp As Double

#End Region

    ''' <summary>
    ''' Reads and writes a clsLaserParameter reference. The setter stores the object reference
    ''' given, so later changes to that object are seen through this property.
    ''' </summary>
    Public Property ReadTrialPeriodState() As clsLaserParameter
        Get
            Return m_readTrialPeriodState
        End Get
        Set(ByVal value As clsLaserParameter)
            m_readTrialPeriodState = value
        End Set
    End Property

    ''' <summary>
    ''' Default property: with Default, laser(i) means laser.bytTrialPeriodParameters(i). The Short
    ''' index goes straight to the backing store with no range check, so an invalid index fails
    ''' there.
    ''' </summary>
    Default Public Property bytTrialPeriodParameters(ByVal intElementNumber As Short) As Byte
        Get
            Return m_bytTrialPeriodParameters(intElementNumber)
        End Get
        Set(ByVal value As Byte)
            m_bytTrialPeriodParameters(intElementNumber) = value
        End Set
    End Property

    ''' <summary>
    ''' Named indexed property that passes its Short index straight to the spare-block store, with
    ''' no bounds handling.
    ''' </summary>
    Public Property bytMemorySpareBlock(ByVal intElementNumber As Short) As Byte
        Get
            Return m_bytMemorySpareBlock(intElementNumber)
        End Get
        Set(ByVal Value As Byte)
            m_bytMemorySpareBlock(intElementNumber) = Value
        End Set
    End Property

    Public Property SafeRecoveryStatus() As Boolean
        Get
            Return m_SafeRecoveryStatus
        End Get
        Set(ByVal value As Boolean)
            m_SafeRecoveryStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Stores and returns the clsLaserParameter reference as given. Setting Nothing clears it.
    ''' </summary>
    Public Property ModulatorSelected() As clsLaserParameter
        Get
            Return m_ModulatorSelected
        End Get
        Set(ByVal value As clsLaserParameter)
            m_ModulatorSelected = value
        End Set
    End Property

    Public Property ExternalModulatorFitted() As Boolean
        Get
            Return m_ExternalModulatorFitted
        End Get
        Set(ByVal value As Boolean)
            m_ExternalModulatorFitted = value
        End Set
    End Property

    Public Property HPFLNumberOfModulators() As Byte
        Get
            Return m_HPFLNumberOfModulators
        End Get
        Set(ByVal value As Byte)
            m_HPFLNumberOfModulators = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored array itself, so a caller changing an element of the result changes the
    ''' data held here. The setter keeps the caller's array in the same way.
    ''' </summary>
    Public Property lmConfigured() As Byte()
        Get
            Return m_lmConfigured
        End Get
        Set(ByVal value As Byte())
            m_lmConfigured = value
        End Set
    End Property

    ''' <summary>
    ''' Gives out the live BitArray reference, so flipping a bit through the result changes the
    ''' stored state.
    ''' </summary>
    Public Property lmBitArray() As BitArray
        Get
            Return m_lmBitArray
        End Get
        Set(ByVal value As BitArray)
            m_lmBitArray = value
        End Set
    End Property

    ''' <summary>
    ''' A plain Integer with no link to lmConfigured or lmBitArray.
    ''' </summary>
    Public Property lmCount() As Integer
        Get
            Return m_lmCount
        End Get
        Set(ByVal value As Integer)
            m_lmCount = value
        End Set
    End Property

    ''' <summary>
    ''' Per-modulator values are indexed by a Byte ID of 0 to 255, used directly as the element
    ''' position in the backing store. For ID 3 it reads and writes element 3, so the store must
    ''' have at least 4 elements.
    ''' </summary>
    Public Property ModulatorDiodeRunTime(ByVal byModulatorID As Byte) As Double
        Get
            Return m_ModulatorDiodeRunTime(byModulatorID)
        End Get
        Set(ByVal Value As Double)
            m_ModulatorDiodeRunTime(byModulatorID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Fault codes are Bytes and are returned unchanged.
    ''' </summary>
    Public Property ModulatorFaultCode(ByVal byModulatorID As Byte) As Byte
        Get
            Return m_ModulatorFaultCode(byModulatorID)
        End Get
        Set(ByVal Value As Byte)
            m_ModulatorFaultCode(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorPowerMonitorA(ByVal byModulatorID As Byte) As Double
        Get
            Return m_ModulatorPowerMonitorA(byModulatorID)
        End Get
        Set(ByVal Value As Double)
            m_ModulatorPowerMonitorA(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorPowerMonitorB(ByVal byModulatorID As Byte) As Double
        Get
            Return m_ModulatorPowerMonitorB(byModulatorID)
        End Get
        Set(ByVal Value As Double)
            m_ModulatorPowerMonitorB(byModulatorID) = Value
        End Set
    End Property

    ''' <summary>
    ''' The combined current and the temperatures, humidity and voltages that follow are Integers,
    ''' while the power monitors A, B and C are Doubles. Assigning a Double reading to these needs
    ''' CInt under Option Strict.
    ''' </summary>
    Public Property ModulatorCombinedCurrent(ByVal byModulatorID As Byte) As Integer
        Get
            Return m_ModulatorCombinedCurrent(byModulatorID)
        End Get
        Set(ByVal Value As Integer)
            m_ModulatorCombinedCurrent(byModulatorID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Temperature kept as an Integer, so any fractional part must be removed by the caller before
    ''' storing.
    ''' </summary>
    Public Property ModulatorMPCTemperature(ByVal byModulatorID As Byte) As Integer
        Get
            Return m_ModulatorMPCTemperature(byModulatorID)
        End Get
        Set(ByVal Value As Integer)
            m_ModulatorMPCTemperature(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorHumidity(ByVal byModulatorID As Byte) As Integer
        Get
            Return m_ModulatorHumidity(byModulatorID)
        End Get
        Set(ByVal Value As Integer)
            m_ModulatorHumidity(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorPowerMonitorC(ByVal byModulatorID As Byte) As Double
        Get
            Return m_ModulatorPowerMonitorC(byModulatorID)
        End Get
        Set(ByVal Value As Double)
            m_ModulatorPowerMonitorC(byModulatorID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Diode-tray and laser-tray temperatures are separate per-modulator stores with the same
    ''' Byte-ID indexing.
    ''' </summary>
    Public Property ModulatorDiodeTrayTemperature(ByVal byModulatorID As Byte) As Integer
        Get
            Return m_ModulatorDiodeTrayTemperature(byModulatorID)
        End Get
        Set(ByVal Value As Integer)
            m_ModulatorDiodeTrayTemperature(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorLaserTrayTemperature(ByVal byModulatorID As Byte) As Integer
        Get
            Return m_ModulatorLaserTrayTemperature(byModulatorID)
        End Get
        Set(ByVal Value As Integer)
            m_ModulatorLaserTrayTemperature(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorCMSTemperature(ByVal byModulatorID As Byte) As Integer
        Get
            Return m_ModulatorCMSTemperature(byModulatorID)
        End Get
        Set(ByVal Value As Integer)
            m_ModulatorCMSTemperature(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorSpareTemperature(ByVal byModulatorID As Byte) As Integer
        Get
            Return m_ModulatorSpareTemperature(byModulatorID)
        End Get
        Set(ByVal Value As Integer)
            m_ModulatorSpareTemperature(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorCurrentDemand(ByVal byModulatorID As Byte) As Integer
        Get
            Return m_ModulatorCurrentDemand(byModulatorID)
        End Get
        Set(ByVal Value As Integer)
            m_ModulatorCurrentDemand(byModulatorID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Supply monitors 1 and 2 are independent stores. Writing one for an ID does not touch the
    ''' other.
    ''' </summary>
    Public Property ModulatorSupplyMonitor1(ByVal byModulatorID As Byte) As Integer
        Get
            Return m_ModulatorSupplyMonitor1(byModulatorID)
        End Get
        Set(ByVal Value As Integer)
            m_ModulatorSupplyMonitor1(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorSupplyMonitor2(ByVal byModulatorID As Byte) As Integer
        Get
            Return m_ModulatorSupplyMonitor2(byModulatorID)
        End Get
        Set(ByVal Value As Integer)
            m_ModulatorSupplyMonitor2(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorMPCRefVoltage(ByVal byModulatorID As Byte) As Integer
        Get
            Return m_ModulatorMPCRefVoltage(byModulatorID)
        End Get
        Set(ByVal Value As Integer)
            m_ModulatorMPCRefVoltage(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorFCMSVoltage(ByVal byModulatorID As Byte) As Integer
        Get
            Return m_ModulatorFCMSVoltage(byModulatorID)
        End Get
        Set(ByVal Value As Integer)
            m_ModulatorFCMSVoltage(byModulatorID) = Value
        End Set
    End Property

    ''' <summary>
    ''' The address switch and MPC link values are raw Bytes, stored without decoding.
    ''' </summary>
    Public Property ModulatorAddressSwitch(ByVal byModulatorID As Byte) As Byte
        Get
            Return m_ModulatorAddressSwitch(byModulatorID)
        End Get
        Set(ByVal Value As Byte)
            m_ModulatorAddressSwitch(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorMPCLinks(ByVal byModulatorID As Byte) As Byte
        Get
            Return m_ModulatorMPCLinks(byModulatorID)
        End Get
        Set(ByVal Value As Byte)
            m_ModulatorMPCLinks(byModulatorID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Alarms1 to Alarms3 are three separate Byte stores per modulator. Reading one gives no
    ''' information about the others.
    ''' </summary>
    Public Property ModulatorAlarms1(ByVal byModulatorID As Byte) As Byte
        Get
            Return m_ModulatorAlarms1(byModulatorID)
        End Get
        Set(ByVal Value As Byte)
            m_ModulatorAlarms1(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorAlarms2(ByVal byModulatorID As Byte) As Byte
        Get
            Return m_ModulatorAlarms2(byModulatorID)
        End Get
        Set(ByVal Value As Byte)
            m_ModulatorAlarms2(byModulatorID) = Value
        End Set
    End Property

    Public Property ModulatorAlarms3(ByVal byModulatorID As Byte) As Byte
        Get
            Return m_ModulatorAlarms3(byModulatorID)
        End Get
        Set(ByVal Value As Byte)
            m_ModulatorAlarms3(byModulatorID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Warnings1 follows the same pattern: the value stored for a modulator ID is returned for that
    ''' ID until it is overwritten.
    ''' </summary>
    Public Property ModulatorWarnings1(ByVal byModulatorID As Byte) As Byte
        Get
            Return m_ModulatorWarnings1(byModulatorID)
        End Get
        Set(ByVal Value As Byte)
            m_ModulatorWarnings1(byModulatorID) = Value
        End Set
    End Property

End Class
