Option Strict Off
Option Explicit On
Imports FiberViewClassLib
Imports FiberView.My.Resources.FiberViewResource

''' <summary>
''' Process-wide laser state: a Module keeps exactly one copy of every field here for the whole
''' application. The file name properties build a new string on each read from the current serial
''' number and resource text.
''' </summary>
Module modLaserDefs

	' file paths
	Public STR_LOGS_PATH As String = "\Logs"

	''' <summary>
	''' All seven log file names share this suffix, so changing it renames every log database at
	''' once.
	''' </summary>
	Private STR_DB_FILE_SUFFIX As String = ".mdb"

	''' <summary>
	''' Unlike the other log names, this one is keyed by the numeric value of
	''' booMultipleInstancesOfFiberView from Convert.ToInt16, not by the serial number. For example,
	''' a value of 1 gives "\1", then the resource text, then ".mdb".
	''' </summary>
	Public ReadOnly Property STR_SYSTEM_EVENT_LOG_FILE_NAME() As String
		Get
			' The instance number is joined straight to the resource text with no "_" separator,
			' unlike the serial-keyed names below. The result starts with a backslash, the same
			' fragment form as STR_LOGS_PATH.
			Return "\" & Convert.ToInt16(booMultipleInstancesOfFiberView).ToString & rs_modLaserDefs_SystemEventLog & STR_DB_FILE_SUFFIX
		End Get
	End Property

	''' <summary>
	''' This and the five names below follow the form "\" + serial number + "_" + resource text +
	''' ".mdb". For example, serial 1234 gives "\1234_" plus the text. The serial is read on every
	''' call, so a changed serial or a replaced clsLaserSpec gives a different file name. A serial
	''' of Nothing concatenates as empty, giving a name that starts with "\_".
	''' </summary>
	Public ReadOnly Property STR_ALARM_LOG_FILE_NAME() As String
		Get
			Return "\" & clsLaserSpec.strSerialNumber & "_" & rs_modLaserDefs_AlarmLog & STR_DB_FILE_SUFFIX
		End Get
	End Property

	''' <summary>
	''' This differs from STR_ALARM_LOG_FILE_NAME only in its resource text. The alarm and alarm
	''' data databases therefore get separate names only while those two resource strings differ.
	''' </summary>
	Public ReadOnly Property STR_ALARM_DATA_LOG_FILE_NAME() As String
		Get
			Return "\" & clsLaserSpec.strSerialNumber & "_" & rs_modLaserDefs_AlarmDataLog & STR_DB_FILE_SUFFIX
		End Get
	End Property

	''' <summary>
	''' Same pattern with the warning resource text. Two lasers with different serial numbers get
	''' different warning file names, because the serial is the first part after the backslash.
	''' </summary>
	Public ReadOnly Property STR_WARNING_LOG_FILE_NAME() As String
		Get
			Return "\" & clsLaserSpec.strSerialNumber & "_" & rs_modLaserDefs_WarningLog & STR_DB_FILE_SUFFIX
		End Get
	End Property

	''' <summary>
	''' This event log is keyed by the serial number, while STR_SYSTEM_EVENT_LOG_FILE_NAME is keyed
	''' by the instance value. The two event names therefore follow different prefix rules even
	''' though both are event logs.
	''' </summary>
	Public ReadOnly Property STR_EVENT_LOG_FILE_NAME() As String
		Get
			Return "\" & clsLaserSpec.strSerialNumber & "_" & rs_modLaserDefs_EventLog & STR_DB_FILE_SUFFIX
		End Get
	End Property

	''' <summary>
	''' The serial is inserted exactly as stored. Any character that is not allowed in a file name
	''' reaches the returned name unchanged, because nothing here removes or replaces characters.
	''' </summary>
	Public ReadOnly Property STR_MAINT_LOG_FILE_NAME() As String
		Get
			Return "\" & clsLaserSpec.strSerialNumber & "_" & rs_modLaserDefs_MaintLog & STR_DB_FILE_SUFFIX
		End Get
	End Property

	''' <summary>
	''' Each log name has its own property and its own resource string; none is built from a shared
	''' list. A new log kind in this pattern needs both a new resource string and a new property.
	''' </summary>
	Public ReadOnly Property STR_SOAK_LOG_FILE_NAME() As String
		Get
			Return "\" & clsLaserSpec.strSerialNumber & "_" & rs_modLaserDefs_SoakLog & STR_DB_FILE_SUFFIX
		End Get
	End Property


	' Laser diagnostic variables
	Private m_intDiodeLifeWarningLevel As Integer = 20
	''' <summary>
	''' The diode life levels are fixed at 20 for the warning and 5 for the alarm. The slow RS232
	''' levels are fixed at 10 for the warning and 5 for the alarm. Their properties are read-only,
	''' so these initializers are the only place to change them.
	''' </summary>
	Private m_intDiodeLifeAlarmLevel As Integer = 5
	''' <summary>
	''' For each pair the warning value is the larger one: 10 against 5 here, and 20 against 5 for
	''' diode life. A check that compares a falling value with both levels therefore reaches the
	''' warning level first.
	''' </summary>
	Private m_intSlowRS232CommsAlarmLevel As Integer = 5
	Private m_intSlowRS232CommsWarningLevel As Integer = 10

	''' <summary>
	''' The network ID reads as 1 until a value is set.
	''' </summary>
	Private m_bytLaserNetworkIDNumber As Byte = 1
	''' <summary>
	''' There is no initializer, so strLaserName reads Nothing until it is assigned. Concatenating
	''' Nothing gives an empty string, but calling a String method on it throws
	''' NullReferenceException.
	''' </summary>
	Private m_strLaserName As String
	''' <summary>
	''' Created once when the module initializes. Every reader of clsShutterParameters gets this
	''' same instance until the setter stores another object.
	''' </summary>
	Private m_clsShutterParameters As New clsShutterDiagnostics

	''' <summary>
	''' Sub New writes objActual on this object, so it must already exist by then. The New
	''' initializer guarantees that, because initializers run before Sub New.
	''' </summary>
	Private m_clsActiveSet As New clsLaserParameter
	''' <summary>
	''' Both limit holders start as newly constructed objects. Their values are whatever those
	''' classes set in their own constructors until the objects are filled or replaced.
	''' </summary>
	Private m_clsParameterLimits As New clsParameterSet
	Private m_clsPulseSegmentLimits As New clsPulseSegment
	''' <summary>
	''' Starts as Nothing. Only the clsParameterSetData property touches it, and that property
	''' creates a one-slot array on first access.
	''' </summary>
	Private m_clsParameterSetData() As clsParameterSet
	''' <summary>
	''' A single clsLaserParameter, kept apart from the clsProcessCycle arrays below. Replacing it
	''' does not change any stored cycle.
	''' </summary>
	Private m_clsActiveProcessCycle As New clsLaserParameter
	''' <summary>
	''' Stays Nothing until the first clsProcessCycleData read or write creates the one-slot array.
	''' </summary>
	Private m_clsProcessCycleData() As clsProcessCycle
	''' <summary>
	''' A second, independent cycle array with the same lazy creation. Nothing in this module copies
	''' entries between it and m_clsProcessCycleData.
	''' </summary>
	Private m_clsTempProcessCycleData() As clsProcessCycle
	''' <summary>
	''' Starts at 0. This module only stores the value and never decrements it, so any counting down
	''' happens where the property is written.
	''' </summary>
	Private m_intProcessCycleStepsRemaining As Integer
	''' <summary>
	''' Stays Nothing until the first clsUserDefinedShapeData access creates it.
	''' </summary>
	Private m_clsUserDefinedShapeData() As clsLibraryShape
	''' <summary>
	''' 51 slots, indices 0 to 50. This array never grows.
	''' </summary>
	Private m_intLibraryShapeAssociation(50) As Integer
	''' <summary>
	''' Starts at 0 and is only stored here, like the process cycle step counter.
	''' </summary>
	Private m_intLibraryShapeSegmentsRemaining As Integer
	''' <summary>
	''' Each laser state flag is stored on its own. Setting one here does not clear the others.
	''' </summary>
	Private m_booLaserON As Boolean
	''' <summary>
	''' Every laser state flag starts False. Before the first update, all four state flags therefore
	''' read False at the same time.
	''' </summary>
	Private m_booLaserOFF As Boolean
	Private m_booLaserInStandby As Boolean
	Private m_booLaserSTARTING As Boolean
	''' <summary>
	''' The HeNe flag is separate from the four laser state flags, so it can be True whatever state
	''' they show.
	''' </summary>
	Private m_booHeNeON As Boolean
	''' <summary>
	''' The brightness and the timeout-disable state are each held as a clsLaserParameter object
	''' created at module initialization, not as a plain value.
	''' </summary>
	Private m_clsPointingDiodeBrightness As New clsLaserParameter
	Private m_clsPointingDiodeTimeOutDisableState As New clsLaserParameter
	''' <summary>
	''' Defaults to False until it is set.
	''' </summary>
	Private m_booRemoteControlOn As Boolean

	' Process Cycle Related Variables
	Private m_clsProcessingMode As New clsLaserParameter
	''' <summary>
	''' Created at module initialization, so clsBurstModeSetting never reads Nothing unless the
	''' setter stores Nothing.
	''' </summary>
	Private m_clsBurstModeSetting As New clsLaserParameter
	''' <summary>
	''' The elapsed duration is a plain Integer, but the required duration below is a
	''' clsLaserParameter. Comparing the two needs a value read from that object.
	''' </summary>
	Private m_intBurstModeElapsedDuration As Integer
	Private m_clsBurstModeRequiredDuration As New clsLaserParameter
	''' <summary>
	''' The active and wait flags are separate Booleans. No setter here clears the other, so both
	''' can be True at once.
	''' </summary>
	Private m_booProcessCycleActiveState As Boolean
	Private m_booProcessCycleWaitState As Boolean
	''' <summary>
	''' Starts at 0. Nothing in this module checks it against the number of steps in any stored
	''' cycle.
	''' </summary>
	Private m_intProcessCycleActiveStepNumber As Integer

	' Interface Related Variables
	Private m_intMachineInterfaceInputFunctions() As clsLaserParameter
	''' <summary>
	''' Holds clsLaserParameter objects like the input array, despite the int prefix in the name. It
	''' is created lazily by its property.
	''' </summary>
	Private m_intMachineInterfaceOutputFunctions() As clsLaserParameter
	''' <summary>
	''' Each status is a single Byte, so it can hold 8 bits, values 0 to 255.
	''' </summary>
	Private m_bytMachineInterfaceInputStatus As Byte
	Private m_bytMachineInterfaceOutputStatus As Byte

	''' <summary>
	''' The energy object and its record list are separate fields. Changing this object does not add
	''' an entry to m_sinLaserEnergy1Record.
	''' </summary>
	Private m_clsLaserEnergy1 As New clsLaserParameter
	''' <summary>
	''' The record properties return the stored ArrayList itself, so items added through the getter
	''' change the single shared history. The setter replaces the whole list, and storing Nothing
	''' leaves later readers with Nothing.
	''' </summary>
	Private m_sinLaserEnergy1Record As New ArrayList
	''' <summary>
	''' Energy 2 has no record list in this module, unlike energy 1 and power.
	''' </summary>
	Private m_clsLaserEnergy2 As New clsLaserParameter
	Private m_clsLaserPower As New clsLaserParameter
	''' <summary>
	''' Follows the same shared-list rules as the energy 1 record: the stored ArrayList itself is
	''' handed out.
	''' </summary>
	Private m_sinLaserPowerRecord As New ArrayList

    ''' <summary>
    ''' Defaults to 0. The current value and its record list below are updated independently of each
    ''' other.
    ''' </summary>
    Private m_sinCaseTemperature As Single
    ''' <summary>
    ''' The list is created at module initialization, so it starts empty rather than Nothing.
    ''' </summary>
    Private m_sinCaseTemperatureRecord As New ArrayList

	''' <summary>
	''' This record list has no matching scalar field in this module. Only the list itself is
	''' stored.
	''' </summary>
	Private m_temp4Record As New ArrayList
	''' <summary>
	''' Both fan values are Single, so fractional readings are kept.
	''' </summary>
	Private m_byFanSpeed As Single
	''' <summary>
	''' Defaults to 0 until it is set, like the plain fan speed value.
	''' </summary>
	Private m_byFanSpeedRpm As Single
	''' <summary>
	''' Both case temperature thresholds default to 0 until they are set. Any comparison made before
	''' they are loaded uses 0 as the threshold.
	''' </summary>
	Private m_sinCaseTemperatureHiAlarm As Single
	Private m_sinCaseTemperatureHiWarning As Single
    Private m_sinCMSTemperature As Single
    ''' <summary>
    ''' Starts as an empty list, separate from the CMS scalar above.
    ''' </summary>
    Private m_sinCMSTemperatureRecord As New ArrayList
    Private m_sinSpareTemperature As Single
    ''' <summary>
    ''' Starts as an empty list, separate from the spare scalar above.
    ''' </summary>
    Private m_sinSpareTemperatureRecord As New ArrayList
    ''' <summary>
    ''' Like the case thresholds, these default to 0 until they are loaded.
    ''' </summary>
    Private m_sinSpareTemperatureHiAlarm As Single
    Private m_sinSpareTemperatureHiWarning As Single

	''' <summary>
	''' The Double on-times are kept apart from the Long on-times further down.
	''' </summary>
	Private m_douSystemOnTime As Double
	Private m_douLaserOnTime As Double
	''' <summary>
	''' Stored as given. This module does not use it to work out any segment index or time.
	''' </summary>
	Private m_sinDiodeOnTimeSegmentResolution As Single
	''' <summary>
	''' Starts at 0. It is not checked against the 31 slots of m_douDiodeOnTimes.
	''' </summary>
	Private m_intDiodeOnTimeSegmentCount As Integer
	''' <summary>
	''' Indices 0 to 30, all 0.0 at start. The size is fixed because no code here resizes this
	''' array.
	''' </summary>
	Private m_douDiodeOnTimes(30) As Double
	''' <summary>
	''' Stored on its own. Nothing here sums m_douDiodeOnTimes to produce it.
	''' </summary>
	Private m_douTotalDiodeOnTime As Double
	''' <summary>
	''' Defaults to 0. The diode life warning and alarm levels are separate read-only values and are
	''' not compared with it here.
	''' </summary>
	Private m_sinDiodeLifeRemaining As Single

	''' <summary>
	''' Nothing until the first clsModulatorStatus access creates a one-slot array.
	''' </summary>
	Private m_clsModulatorStatus() As clsModulatorParameters

	' PLD-1 Safety Variables

	Private m_booPLD1_EmergencyStopState As Boolean
	''' <summary>
	''' Every PLD1 flag starts False. Each changes only through its own property setter, and none is
	''' derived from another in this module.
	''' </summary>
	Private m_booPLD1_ExternalInterlockState As Boolean
	Private m_booPLD1_WorkChamberDoorsState As Boolean
	Private m_booPLD1_FiberContinuity As Boolean
	Private m_booPLD1_FiberOverTemperature As Boolean
	Private m_booPLD1_KeySwitch As Boolean
	Private m_booPLD1_EmergencyStopContactWarning As Boolean
	Private m_booPLD1_ExternalInterlockContactWarning As Boolean
	Private m_booPLD1_WorkchamberDoorsContactWarning As Boolean
	''' <summary>
	''' The two modulators have separate fault and over-temperature flags, so each modulator is
	''' reported on its own.
	''' </summary>
	Private m_booPLD1_Modulator1Fault As Boolean
	Private m_booPLD1_Modulator2Fault As Boolean
	Private m_booPLD1_Modulator1OverTemperature As Boolean
	Private m_booPLD1_Modulator2OverTemperature As Boolean
	Private m_booPLD1_EmergencyStopContactFault As Boolean
	Private m_booPLD1_ExternalInterlockContactFault As Boolean
	Private m_booPLD1_WorkchamberDoorsContactFault As Boolean
	''' <summary>
	''' Contactor fault, drive and monitor states are stored as separate flags. Nothing in this
	''' module checks them against each other.
	''' </summary>
	Private m_booPLD1_ContactorFault As Boolean
	Private m_booPLD1_BulkPSUDumpFault As Boolean
	Private m_booPLD1_ExternalPSUDisable As Boolean
	Private m_booPLD1_BulkPSUDischarged As Boolean
	''' <summary>
	''' Defaults to False, and is not tied to the discharged flag above, so both can read the same
	''' value.
	''' </summary>
	Private m_booPLD1_BulkPSUsAllOn As Boolean
	Private m_booPLD1_CoolerInterlockState As Boolean
	Private m_booPLD1_BulkPSUDumpOverTemperature As Boolean
	Private m_booPLD1_EstopResetState As Boolean
	''' <summary>
	''' The reset state and the reset status are two separate stored flags with no link between them
	''' here.
	''' </summary>
	Private m_booPLD1_EstopResetStatus As Boolean
	Private m_booPLD1_ContactorDrive1 As Boolean
	Private m_booPLD1_ContactMonitor1 As Boolean
	Private m_booPLD1_ContactMonitor2 As Boolean
	''' <summary>
	''' Last of the PLD1 flags; it is also False until it is set.
	''' </summary>
	Private m_booPLD1_WorkChamberDoorsOutAlarm As Boolean

	' PLD2 Safety Vairables
	Private m_booPLD2_BulkPSUEnable As Boolean

	' D4 (Contactor Driver) PLD2 bit
	Private m_booPLD2_ContactorDrive2 As Boolean

	' Gen3 Safety Signals
	' Latched Safety Signals (Software has to reset)
	Private m_booEstopChannel1 As Boolean
	''' <summary>
	''' The second channel of each pair is stored apart from the first. This module never compares
	''' channel 1 with channel 2.
	''' </summary>
	Private m_booEstopChannel2 As Boolean
	Private m_booExternalInterlockChannel1 As Boolean
	Private m_booExternalInterlockChannel2 As Boolean
	Private m_booBDIInterlockChannel1 As Boolean
	Private m_booBDIInterlockChannel2 As Boolean

	' Instantaneous Safety Signals
	Private m_booKeyswitch As Boolean
	''' <summary>
	''' Starts False, like every instantaneous safety flag in this group.
	''' </summary>
	Private m_booCoolerInterlock As Boolean
	Private m_booModulatorState As Boolean
	Private m_booEstopResetState As Boolean

	''' <summary>
	''' The state flag and the error flag are separate, so the error can be True whatever the state
	''' reads.
	''' </summary>
	Private m_booPiltzState As Boolean
	Private m_booPiltzError As Boolean
	Private m_booFCMSState As Boolean

	''' <summary>
	''' A second relay state, separate from m_booSafetyRelayState further down.
	''' </summary>
	Private m_booSafetyRelay2State As Boolean
	Private m_booAirconInterlockState As Boolean
	Private m_booWorkChamberIntChan1 As Boolean
	''' <summary>
	''' Work chamber channel 2 is independent of channel 1, as with the estop and interlock pairs.
	''' </summary>
	Private m_booWorkChamberIntChan2 As Boolean
	Private m_booFiberOverTemp As Boolean
	Private m_booFFS As Boolean
	Private m_booCabinetDoorsOpen As Boolean

	''' <summary>
	''' The discharged and ready statuses are two separate flags, not one value and its opposite.
	''' </summary>
	Private m_booPSUDischargedStatus As Boolean
	Private m_booPSUsReadyStatus As Boolean

	Private m_booNeutralLossInterlockState As Boolean

	Private m_booFCMSInterlock As Boolean
	''' <summary>
	''' Error, state and power relay flags are stored apart from each other, and none is derived
	''' from another.
	''' </summary>
	Private m_booSafetyRelayError As Boolean
	Private m_booSafetyRelayState As Boolean
	Private m_booPowerRelayState As Boolean
	Private m_booExternalInterlockResetState As Boolean

	Private m_booDiodesHaveBeenCalibrated As Boolean
	''' <summary>
	''' A Date with no initializer starts at Date's minimum value, not Nothing. Checking
	''' booDiodesHaveBeenCalibrated is the stored way to tell whether a calibration was recorded.
	''' </summary>
	Private m_datLastDiodeCalibrationDate As Date

	''' <summary>
	''' Each watchdog has its own enabled flag and timeout, so turning one on leaves the others
	''' unchanged.
	''' </summary>
	Private m_booRS232WatchdogEnabledState As Boolean
	''' <summary>
	''' The watchdog timeout periods are Byte, so 0 to 255. With Option Strict Off, assigning a
	''' larger number converts implicitly and throws OverflowException.
	''' </summary>
	Private m_byRS232WatchdogTimeoutPeriod As Byte


	Private m_booUSBWatchdogEnabledState As Boolean
	''' <summary>
	''' A Byte, 0 to 255, with the same overflow rule as the RS232 period.
	''' </summary>
	Private m_byUSBWatchdogTimeoutPeriod As Byte

	Private m_booTCPIPWatchdogEnabledState As Boolean
	''' <summary>
	''' A Byte, 0 to 255, with the same overflow rule as the RS232 period.
	''' </summary>
	Private m_byTCPIPWatchdogTimeoutPeriod As Byte
    ''' <summary>
    ''' Stored as a plain Integer; no check is made against any set of modes here.
    ''' </summary>
    Private m_intTCPIPAddressMode As Integer
    ''' <summary>
    ''' The address, mask and gateway strings are stored as given and start as Nothing. No format
    ''' check is made on them here.
    ''' </summary>
    Private m_strTCPIPFixedModeAddress As String
    Private m_strTCPIPSubnetMask As String
    Private m_strTCPIPDefaultGateway As String
    ''' <summary>
    ''' An Integer, so it can hold values outside the 0 to 65535 port range. Nothing here checks the
    ''' range.
    ''' </summary>
    Private m_intTCPIPHostPortAddress1 As Integer
    Private m_LastPrimaryIPAddress As String
    ''' <summary>
    ''' A Byte bit field. Its bits take their values from eCOMSStatus.
    ''' </summary>
    Private m_PrimaryCOMSStatus As Byte

    ''' <summary>
    ''' 1025 slots, indices 0 to 1024. The Px array starts with one slot and is sized only through
    ''' ResizeMemoryPxBlockReadData.
    ''' </summary>
    Private m_sinMemoryBlockReadData(1024) As Single
    ''' <summary>
    ''' Starts with one slot, index 0. Array.Resize in ResizeMemoryPxBlockReadData changes its
    ''' length later.
    ''' </summary>
    Private m_sinMemoryPxBlockReadData(0) As Single

    ''' <summary>
    ''' Created at module initialization. The log names and the output-shape mappings therefore work
    ''' before any specification is loaded, reading the default values of this new object.
    ''' </summary>
    Private m_clsLaserSpec As New clsLaserSpecification

    ''' <summary>
    ''' These Long times are stored apart from douSystemOnTime and douLaserOnTime. Setting one never
    ''' updates the other.
    ''' </summary>
    Private m_lonSystemOnTime As Long
    ''' <summary>
    ''' The Long times for laser on, standby and off are three separate fields. Nothing here checks
    ''' that they add up to the system on-time.
    ''' </summary>
    Private m_lonLaserOnTime As Long
    Private m_lonLaserStandbyTime As Long
    Private m_lonLaserOffTime As Long

    ''' <summary>
    ''' Byte comms status, 0 to 255, kept apart from PrimaryCOMSStatus.
    ''' </summary>
    Private m_bytLaserCommsStatus As Byte
    ''' <summary>
    ''' Counts are kept as Double, so they do not overflow the way an Integer would. Past 2^53 they
    ''' lose exactness.
    ''' </summary>
    Private m_douSerialMessageCount As Double
    Private m_douSerialMessageTimeouts As Double
    Private m_douSerialMessageCRCErrors As Double
    Private m_douSerialMessageFailures As Double
    ''' <summary>
    ''' The rate is stored as given. It is not worked out here from the message count.
    ''' </summary>
    Private m_douSerialMessageRate As Double
    ''' <summary>
    ''' Starts as an empty list and has the same shared-list behavior as the other record lists.
    ''' </summary>
    Private m_douSerialMessageRateRecord As New ArrayList

    ''' <summary>
    ''' Stored as a single String. It is not split into entries here.
    ''' </summary>
    Private m_strSerialCommsSchedulerTaskList As String


    ''' <summary>
    ''' Burn back settings: a flag, a sample time, a phase delay, a threshold and a failure count,
    ''' all at default values until they are set.
    ''' </summary>
    Private m_booBurnBackProtectionEnabled As Boolean
    Private m_intBurnBackProtectionSampleTime As Integer
    Private m_sinBurnBackProtectionPhaseDelayTime As Single
    Private m_sinBurnBackProtectionThreshold As Single
    Private m_intBurnBackProtectionFailureCount As Integer
    ''' <summary>
    ''' Starts at 0 and is only stored here.
    ''' </summary>
    Private m_intSafeModeRecoveryPulseCount As Integer

    ''' <summary>
    ''' Core and CMS back reflection protection have separate enable flags.
    ''' </summary>
    Private m_booCoreBackReflectionProtectionEnabled As Boolean
    Private m_booCmsBackReflectionProtectionEnabled As Boolean
    ''' <summary>
    ''' The absolute and differential temperature thresholds each have an alarm and a warning value,
    ''' four Singles in all, and all start at 0.
    ''' </summary>
    Private m_sinBackReflectionProtectionAbsTempAlarm As Single
    Private m_sinBackReflectionProtectionAbsTempWarning As Single
    Private m_sinBackReflectionProtectionDiffTempAlarm As Single
    Private m_sinBackReflectionProtectionDiffTempWarning As Single
    ''' <summary>
    ''' Each protection tier pairs a Single level with an Integer time: warning, alarm and backstop
    ''' alarm.
    ''' </summary>
    Private m_sinBackReflectionProtectionWarningLevel As Single
    Private m_intBackReflectionProtectionWarningTime As Integer
    Private m_sinBackReflectionProtectionAlarmLevel As Single
    Private m_intBackReflectionProtectionAlarmTime As Integer
    Private m_sinBackReflectionProtectionBackstopAlarmLevel As Single
    Private m_intBackReflectionProtectionBackstopAlarmTime As Integer

    ' Device inventory data arrays
    Private m_FLCC_Hardware_Rev() As clsDeviceData
    ''' <summary>
    ''' Each device inventory array starts as Nothing and is created by its own property on first
    ''' access.
    ''' </summary>
    Private m_FLCC_DSP_Software() As clsDeviceData
    Private m_FLCC_FPGA_Software() As clsDeviceData
    Private m_FLCC_InterlockPLD1_Software() As clsDeviceData
    Private m_FLCC_InterlockPLD2_Software() As clsDeviceData
    Private m_FLCC_DecodePLD_Software() As clsDeviceData
    Private m_FLCM_Hardware_Rev() As clsDeviceData
    Private m_FLCM_PIC_Software() As clsDeviceData
    ''' <summary>
    ''' Two String arrays with the same lazy creation. Their getters put in "" or "0" in place of
    ''' Nothing.
    ''' </summary>
    Private m_MELRADEX_SoftwareVersion() As String
    Private m_MELRADEX_SerialNum() As String
    ''' <summary>
    ''' Module-level software version and serial strings, separate from the per-board MELRADEX
    ''' arrays.
    ''' </summary>
    Private m_strLaserModuleSoftwareVersion As String
    Private m_strLaserModuleSerialNumber As String


    '----------------------------------------
    ' TimeLock state variables
    '----------------------------------------
    Private m_currentTime As Date
    ''' <summary>
    ''' The three time lock Dates start at Date's minimum value. Nothing here checks their order or
    ''' compares them with each other.
    ''' </summary>
    Private m_warningTime As Date
    Private m_endTime As Date
    ''' <summary>
    ''' The lock flag is stored apart from the time values. Setting the times does not change it.
    ''' </summary>
    Private m_timelock_locked As Boolean

    ' Simulated Load Data
    Private m_simMeanDemand As Single
    ''' <summary>
    ''' Mean and peak demand are stored independently. Nothing here checks that peak is at least
    ''' mean.
    ''' </summary>
    Private m_simPeakDemand As Single

    ''' <summary>
    ''' A Sub New in a Module runs once, as its shared constructor, after the field initializers.
    ''' That order guarantees m_clsActiveSet already exists here. An object later assigned through
    ''' clsActiveSet does not get this objActual setting.
    ''' </summary>
    Sub New()
        m_clsActiveSet.objActual = 1
    End Sub

    ''' <summary>
    ''' Returns 20. Nothing in this module assigns the field after its initializer.
    ''' </summary>
    Public ReadOnly Property intDiodeLifeWarningLevel() As Integer
        Get
            Return m_intDiodeLifeWarningLevel
        End Get
    End Property

    ''' <summary>
    ''' Returns 5, the initializer value, which nothing here changes.
    ''' </summary>
    Public ReadOnly Property intDiodeLifeAlarmLevel() As Integer
        Get
            Return m_intDiodeLifeAlarmLevel
        End Get
    End Property

    ''' <summary>
    ''' Returns 5.
    ''' </summary>
    Public ReadOnly Property intSlowRS232CommsAlarmLevel() As Integer
        Get
            Return m_intSlowRS232CommsAlarmLevel
        End Get
    End Property

    ''' <summary>
    ''' Returns 10.
    ''' </summary>
    Public ReadOnly Property intSlowRS232CommsWarningLevel() As Integer
        Get
            Return m_intSlowRS232CommsWarningLevel
        End Get
    End Property

    ''' <summary>
    ''' The setter takes a Byte. With Option Strict Off, a caller passing an Integer above 255 gets
    ''' OverflowException during the conversion, before the setter body runs.
    ''' </summary>
    Public Property bytLaserNetworkIDNumber() As Byte
        Get
            Return m_bytLaserNetworkIDNumber
        End Get
        Set(ByVal value As Byte)
            m_bytLaserNetworkIDNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing until set, because the backing field has no initializer.
    ''' </summary>
    Public Property strLaserName() As String
        Get
            Return m_strLaserName
        End Get
        Set(ByVal value As String)
            m_strLaserName = value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands out the stored object itself. Any code holding a reference from an earlier
    ''' read keeps the old object after the setter replaces it.
    ''' </summary>
    Public Property clsShutterParameters() As clsShutterDiagnostics
        Get
            Return m_clsShutterParameters
        End Get
        Set(ByVal value As clsShutterDiagnostics)
            m_clsShutterParameters = value
        End Set
    End Property

    ''' <summary>
    ''' Callers that read clsActiveSet earlier keep the object they got. Only later reads see a
    ''' replacement.
    ''' </summary>
    Public Property clsActiveSet() As clsLaserParameter
        Get
            Return m_clsActiveSet
        End Get
        Set(ByVal value As clsLaserParameter)
            m_clsActiveSet = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the live limits object, so changes made through it apply to everyone who
    ''' reads it afterwards.
    ''' </summary>
    Public Property clsParameterLimits() As clsParameterSet
        Get
            Return m_clsParameterLimits
        End Get
        Set(ByVal value As clsParameterSet)
            m_clsParameterLimits = value
        End Set
    End Property

    ''' <summary>
    ''' Same reference rules as clsParameterLimits.
    ''' </summary>
    Public Property clsPulseSegmentLimits() As clsPulseSegment
        Get
            Return m_clsPulseSegmentLimits
        End Get
        Set(ByVal value As clsPulseSegment)
            m_clsPulseSegmentLimits = value
        End Set
    End Property

    ''' <summary>
    ''' Index-grown store shared by the indexed properties below. The getter never returns Nothing.
    ''' An index above the upper bound grows the array to exactly that index with ReDim Preserve,
    ''' keeping existing entries. Only the requested slot is filled; slots skipped over stay Nothing
    ''' until they are read. Example: with bounds 0..1, reading index 4 gives bounds 0..4, a new
    ''' object at 4 and Nothing at 2 and 3. A read therefore grows the array, and cannot test
    ''' whether an entry exists. A negative index throws IndexOutOfRangeException.
    ''' </summary>
    Public Property clsParameterSetData(ByVal iSetNumber As Integer) As clsParameterSet
        Get
            ' The first access through either accessor creates a one-slot array, so GetUpperBound
            ' always has an array to read.
            If m_clsParameterSetData Is Nothing Then ReDim m_clsParameterSetData(0)
            ' GetUpperBound(0) is the highest valid index, one less than the length, so a one-slot
            ' array gives 0.
            If iSetNumber > m_clsParameterSetData.GetUpperBound(0) Then
                ' ReDim Preserve creates a new array of the new length and copies the existing
                ' references into it. Objects already stored stay the same instances.
                ReDim Preserve m_clsParameterSetData(iSetNumber)
                ' The new default object is stored, not only returned. Later reads of the same
                ' index get the same instance, and changes made through it are kept.
                m_clsParameterSetData(iSetNumber) = New clsParameterSet
                Return m_clsParameterSetData(iSetNumber)
            Else
                ' Fills slots left Nothing by earlier growth or by a setter that stored Nothing.
                If m_clsParameterSetData(iSetNumber) Is Nothing Then m_clsParameterSetData(iSetNumber) = New clsParameterSet
                ' Inside the bounds, a stored object is returned unchanged. Only a Nothing slot
                ' gets a new object.
                Return m_clsParameterSetData(iSetNumber)
            End If
        End Get
        Set(ByVal Value As clsParameterSet)
            ' Writing first can also create the array, so a write before any read is allowed.
            If m_clsParameterSetData Is Nothing Then ReDim m_clsParameterSetData(0)
            ' The setter grows the array the same way but leaves the gap unfilled. Value may be
            ' Nothing, and the next read of that index then replaces it with a new object.
            If iSetNumber > m_clsParameterSetData.GetUpperBound(0) Then ReDim Preserve m_clsParameterSetData(iSetNumber)
            ' The given reference is stored directly. Later reads return that same object, not a
            ' copy.
            m_clsParameterSetData(iSetNumber) = Value
        End Set
    End Property

    ''' <summary>
    ''' Typed clsLaserParameter, not clsProcessCycle. It holds a parameter value, not one of the
    ''' cycles in the arrays below.
    ''' </summary>
    Public Property clsActiveProcessCycle() As clsLaserParameter
        Get
            Return m_clsActiveProcessCycle
        End Get
        Set(ByVal value As clsLaserParameter)
            m_clsActiveProcessCycle = value
        End Set
    End Property

    ''' <summary>
    ''' Same growth and fill rules as clsParameterSetData, applied to process cycles.
    ''' </summary>
    Public Property clsProcessCycleData(ByVal iCycleNumber As Integer) As clsProcessCycle
        Get
            If m_clsProcessCycleData Is Nothing Then ReDim m_clsProcessCycleData(0)
            If iCycleNumber > m_clsProcessCycleData.GetUpperBound(0) Then
                ' Example: from the starting one slot, a first read of cycle 3 gives indices 0 to
                ' 3. Slots 1 and 2 stay Nothing until they are read.
                ReDim Preserve m_clsProcessCycleData(iCycleNumber)
                m_clsProcessCycleData(iCycleNumber) = New clsProcessCycle
                Return m_clsProcessCycleData(iCycleNumber)
            Else
                ' A negative cycle number is not above the upper bound, so it lands here, and the
                ' array index throws IndexOutOfRangeException.
                If m_clsProcessCycleData(iCycleNumber) Is Nothing Then m_clsProcessCycleData(iCycleNumber) = New clsProcessCycle
                Return m_clsProcessCycleData(iCycleNumber)
            End If
        End Get
        Set(ByVal Value As clsProcessCycle)
            If m_clsProcessCycleData Is Nothing Then ReDim m_clsProcessCycleData(0)
            If iCycleNumber > m_clsProcessCycleData.GetUpperBound(0) Then ReDim Preserve m_clsProcessCycleData(iCycleNumber)
            ' Storing Nothing is allowed. The next read of that cycle then puts a new
            ' clsProcessCycle in its place.
            m_clsProcessCycleData(iCycleNumber) = Value
        End Set
    End Property

    ''' <summary>
    ''' Same growth and fill rules as clsParameterSetData. This array is separate from
    ''' clsProcessCycleData, so writing one never changes the other.
    ''' </summary>
    Public Property clsTempProcessCycleData(ByVal iCycleNumber As Integer) As clsProcessCycle
        Get
            If m_clsTempProcessCycleData Is Nothing Then ReDim m_clsTempProcessCycleData(0)
            If iCycleNumber > m_clsTempProcessCycleData.GetUpperBound(0) Then
                ' Grows only the temporary array. m_clsProcessCycleData keeps its own length.
                ReDim Preserve m_clsTempProcessCycleData(iCycleNumber)
                m_clsTempProcessCycleData(iCycleNumber) = New clsProcessCycle
                Return m_clsTempProcessCycleData(iCycleNumber)
            Else
                If m_clsTempProcessCycleData(iCycleNumber) Is Nothing Then m_clsTempProcessCycleData(iCycleNumber) = New clsProcessCycle
                Return m_clsTempProcessCycleData(iCycleNumber)
            End If
        End Get
        Set(ByVal Value As clsProcessCycle)
            If m_clsTempProcessCycleData Is Nothing Then ReDim m_clsTempProcessCycleData(0)
            If iCycleNumber > m_clsTempProcessCycleData.GetUpperBound(0) Then ReDim Preserve m_clsTempProcessCycleData(iCycleNumber)
            ' Stores the reference as given. Putting the same object in both cycle arrays would
            ' make changes through one visible through the other.
            m_clsTempProcessCycleData(iCycleNumber) = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain counter with no lower bound, so negative values are stored as given.
    ''' </summary>
    Public Property intProcessCycleStepsRemaining() As Integer
        Get
            Return m_intProcessCycleStepsRemaining
        End Get
        Set(ByVal value As Integer)
            m_intProcessCycleStepsRemaining = value
        End Set
    End Property

    ''' <summary>
    ''' Same growth and fill rules as clsParameterSetData, applied to user defined shapes.
    ''' </summary>
    Public Property clsUserDefinedShapeData(ByVal iShapeNumber As Integer) As clsLibraryShape
        Get
            If m_clsUserDefinedShapeData Is Nothing Then ReDim m_clsUserDefinedShapeData(0)
            If iShapeNumber > m_clsUserDefinedShapeData.GetUpperBound(0) Then
                ' Example: with bounds 0 to 0, reading shape 5 gives bounds 0 to 5, with a new
                ' object at 5 and Nothing at 1 to 4.
                ReDim Preserve m_clsUserDefinedShapeData(iShapeNumber)
                m_clsUserDefinedShapeData(iShapeNumber) = New clsLibraryShape
                Return m_clsUserDefinedShapeData(iShapeNumber)
            Else
                If m_clsUserDefinedShapeData(iShapeNumber) Is Nothing Then m_clsUserDefinedShapeData(iShapeNumber) = New clsLibraryShape
                Return m_clsUserDefinedShapeData(iShapeNumber)
            End If
        End Get
        Set(ByVal Value As clsLibraryShape)
            If m_clsUserDefinedShapeData Is Nothing Then ReDim m_clsUserDefinedShapeData(0)
            If iShapeNumber > m_clsUserDefinedShapeData.GetUpperBound(0) Then ReDim Preserve m_clsUserDefinedShapeData(iShapeNumber)
            ' The given shape reference is stored directly, and Nothing is allowed here.
            m_clsUserDefinedShapeData(iShapeNumber) = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the grown arrays above, this array is fixed at indices 0 to 50. A Byte index from 51
    ''' to 255 throws IndexOutOfRangeException.
    ''' </summary>
    Public Property intLibraryShapeAssociation(ByVal bytParameterSetNumber As Byte) As Integer
        Get
            ' The Byte index widens to Integer for the lookup. Values 0 to 50 are valid and the
            ' entries start at 0.
            Return m_intLibraryShapeAssociation(bytParameterSetNumber)
        End Get
        Set(ByVal Value As Integer)
            ' The whole Integer range is stored without checks, including negative values.
            m_intLibraryShapeAssociation(bytParameterSetNumber) = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain stored count, with nothing here counting it down.
    ''' </summary>
    Public Property intLibraryShapeSegmentsRemaining() As Integer
        Get
            Return m_intLibraryShapeSegmentsRemaining
        End Get
        Set(ByVal value As Integer)
            m_intLibraryShapeSegmentsRemaining = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this module ties these flags to eLaserState. Code that tracks the state must set
    ''' the matching flags itself.
    ''' </summary>
    Public Property booLaserON() As Boolean
        Get
            Return m_booLaserON
        End Get
        Set(ByVal value As Boolean)
            m_booLaserON = value
        End Set
    End Property

    Public Property booLaserOFF() As Boolean
        Get
            Return m_booLaserOFF
        End Get
        Set(ByVal value As Boolean)
            m_booLaserOFF = value
        End Set
    End Property

    Public Property booLaserInStandby() As Boolean
        Get
            Return m_booLaserInStandby
        End Get
        Set(ByVal value As Boolean)
            m_booLaserInStandby = value
        End Set
    End Property

    Public Property booLaserSTARTING() As Boolean
        Get
            Return m_booLaserSTARTING
        End Get
        Set(ByVal value As Boolean)
            m_booLaserSTARTING = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of the laser state flags.
    ''' </summary>
    Public Property booHeNeON() As Boolean
        Get
            Return m_booHeNeON
        End Get
        Set(ByVal value As Boolean)
            m_booHeNeON = value
        End Set
    End Property

    Public Property clsPointingDiodeBrightness() As clsLaserParameter
        Get
            Return m_clsPointingDiodeBrightness
        End Get
        Set(ByVal value As clsLaserParameter)
            m_clsPointingDiodeBrightness = value
        End Set
    End Property

    Public Property clsPointingDiodeTimeOutDisableState() As clsLaserParameter
        Get
            Return m_clsPointingDiodeTimeOutDisableState
        End Get
        Set(ByVal value As clsLaserParameter)
            m_clsPointingDiodeTimeOutDisableState = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False until it is set.
    ''' </summary>
    Public Property booRemoteControlOn() As Boolean
        Get
            Return m_booRemoteControlOn
        End Get
        Set(ByVal value As Boolean)
            m_booRemoteControlOn = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored object, which is created at module initialization.
    ''' </summary>
    Public Property clsProcessingMode() As clsLaserParameter
        Get
            Return m_clsProcessingMode
        End Get
        Set(ByVal value As clsLaserParameter)
            m_clsProcessingMode = value
        End Set
    End Property

    Public Property clsBurstModeSetting() As clsLaserParameter
        Get
            Return m_clsBurstModeSetting
        End Get
        Set(ByVal value As clsLaserParameter)
            m_clsBurstModeSetting = value
        End Set
    End Property

    ''' <summary>
    ''' A plain Integer with no link here to clsBurstModeRequiredDuration.
    ''' </summary>
    Public Property intBurstModeElapsedDuration() As Integer
        Get
            Return m_intBurstModeElapsedDuration
        End Get
        Set(ByVal value As Integer)
            m_intBurstModeElapsedDuration = value
        End Set
    End Property

    Public Property clsBurstModeRequiredDuration() As clsLaserParameter
        Get
            Return m_clsBurstModeRequiredDuration
        End Get
        Set(ByVal value As clsLaserParameter)
            m_clsBurstModeRequiredDuration = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this does not change booProcessCycleWaitState or the active step number.
    ''' </summary>
    Public Property booProcessCycleActiveState() As Boolean
        Get
            Return m_booProcessCycleActiveState
        End Get
        Set(ByVal value As Boolean)
            m_booProcessCycleActiveState = value
        End Set
    End Property

    Public Property booProcessCycleWaitState() As Boolean
        Get
            Return m_booProcessCycleWaitState
        End Get
        Set(ByVal value As Boolean)
            m_booProcessCycleWaitState = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. It is not checked against any cycle's step count.
    ''' </summary>
    Public Property intProcessCycleActiveStepNumber() As Integer
        Get
            Return m_intProcessCycleActiveStepNumber
        End Get
        Set(ByVal value As Integer)
            m_intProcessCycleActiveStepNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Same growth and fill rules as clsParameterSetData. The Byte index keeps the array within 256
    ''' slots and rules out negative indices.
    ''' </summary>
    Public Property intMachineInterfaceInputFunctions(ByVal bytInputNumber As Byte) As clsLaserParameter
        Get
            ' The Byte index cannot be negative, so the only failure left is the growth itself.
            ' The highest index 255 makes a 256-slot array.
            If m_intMachineInterfaceInputFunctions Is Nothing Then ReDim m_intMachineInterfaceInputFunctions(0)
            If bytInputNumber > m_intMachineInterfaceInputFunctions.GetUpperBound(0) Then
                ' Example: the first read of input 4 gives a 5-slot array, with a new object at 4
                ' and Nothing at 0 to 3.
                ReDim Preserve m_intMachineInterfaceInputFunctions(bytInputNumber)
                m_intMachineInterfaceInputFunctions(bytInputNumber) = New clsLaserParameter
                Return m_intMachineInterfaceInputFunctions(bytInputNumber)
            Else
                If m_intMachineInterfaceInputFunctions(bytInputNumber) Is Nothing Then m_intMachineInterfaceInputFunctions(bytInputNumber) = New clsLaserParameter
                Return m_intMachineInterfaceInputFunctions(bytInputNumber)
            End If
        End Get
        Set(ByVal Value As clsLaserParameter)
            If m_intMachineInterfaceInputFunctions Is Nothing Then ReDim m_intMachineInterfaceInputFunctions(0)
            If bytInputNumber > m_intMachineInterfaceInputFunctions.GetUpperBound(0) Then ReDim Preserve m_intMachineInterfaceInputFunctions(bytInputNumber)
            ' Stores the reference as given. Storing Nothing leaves a slot that the next read
            ' fills with a new object.
            m_intMachineInterfaceInputFunctions(bytInputNumber) = Value
        End Set
    End Property

    ''' <summary>
    ''' Same growth and fill rules as intMachineInterfaceInputFunctions, with its own separate
    ''' array.
    ''' </summary>
    Public Property intMachineInterfaceOutputFunctions(ByVal bytOutputNumber As Byte) As clsLaserParameter
        Get
            If m_intMachineInterfaceOutputFunctions Is Nothing Then ReDim m_intMachineInterfaceOutputFunctions(0)
            If bytOutputNumber > m_intMachineInterfaceOutputFunctions.GetUpperBound(0) Then
                ' Grows only the output array. The input array keeps its own length.
                ReDim Preserve m_intMachineInterfaceOutputFunctions(bytOutputNumber)
                m_intMachineInterfaceOutputFunctions(bytOutputNumber) = New clsLaserParameter
                Return m_intMachineInterfaceOutputFunctions(bytOutputNumber)
            Else
                If m_intMachineInterfaceOutputFunctions(bytOutputNumber) Is Nothing Then m_intMachineInterfaceOutputFunctions(bytOutputNumber) = New clsLaserParameter
                Return m_intMachineInterfaceOutputFunctions(bytOutputNumber)
            End If
        End Get
        Set(ByVal Value As clsLaserParameter)
            If m_intMachineInterfaceOutputFunctions Is Nothing Then ReDim m_intMachineInterfaceOutputFunctions(0)
            If bytOutputNumber > m_intMachineInterfaceOutputFunctions.GetUpperBound(0) Then ReDim Preserve m_intMachineInterfaceOutputFunctions(bytOutputNumber)
            m_intMachineInterfaceOutputFunctions(bytOutputNumber) = Value
        End Set
    End Property

    ''' <summary>
    ''' A single Byte, so up to eight inputs can be reported as bits. Nothing here splits it into
    ''' bits.
    ''' </summary>
    Public Property bytMachineInterfaceInputStatus() As Byte
        Get
            Return m_bytMachineInterfaceInputStatus
        End Get
        Set(ByVal value As Byte)
            m_bytMachineInterfaceInputStatus = value
        End Set
    End Property

    Public Property bytMachineInterfaceOutputStatus() As Byte
        Get
            Return m_bytMachineInterfaceOutputStatus
        End Get
        Set(ByVal value As Byte)
            m_bytMachineInterfaceOutputStatus = value
        End Set
    End Property

    Public Property clsLaserEnergy1() As clsLaserParameter
        Get
            Return m_clsLaserEnergy1
        End Get
        Set(ByVal value As clsLaserParameter)
            m_clsLaserEnergy1 = value
        End Set
    End Property

    ''' <summary>
    ''' The stored list is returned by reference. If the list is changed while a caller loops over
    ''' it with For Each, the ArrayList enumerator throws InvalidOperationException.
    ''' </summary>
    Public Property sinLaserEnergy1Record() As ArrayList
        Get
            Return m_sinLaserEnergy1Record
        End Get
        Set(ByVal value As ArrayList)
            ' After Nothing is stored, code that calls Add on the result of the getter throws
            ' NullReferenceException.
            m_sinLaserEnergy1Record = value
        End Set
    End Property

    Public Property clsLaserEnergy2() As clsLaserParameter
        Get
            Return m_clsLaserEnergy2
        End Get
        Set(ByVal value As clsLaserParameter)
            m_clsLaserEnergy2 = value
        End Set
    End Property

    Public Property clsLaserPower() As clsLaserParameter
        Get
            Return m_clsLaserPower
        End Get
        Set(ByVal value As clsLaserParameter)
            m_clsLaserPower = value
        End Set
    End Property

    ''' <summary>
    ''' Same shared-list and Nothing rules as sinLaserEnergy1Record.
    ''' </summary>
    Public Property sinLaserPowerRecord() As ArrayList
        Get
            Return m_sinLaserPowerRecord
        End Get
        Set(ByVal value As ArrayList)
            m_sinLaserPowerRecord = value
        End Set
    End Property

    Public Property sinCaseTemperature() As Single
        Get
            Return m_sinCaseTemperature
        End Get
        Set(ByVal value As Single)
            m_sinCaseTemperature = value
        End Set
    End Property

    ''' <summary>
    ''' Same shared-list rules. The scalar sinCaseTemperature is not added to this list
    ''' automatically.
    ''' </summary>
    Public Property sinCaseTemperatureRecord() As ArrayList
        Get
            Return m_sinCaseTemperatureRecord
        End Get
        Set(ByVal value As ArrayList)
            m_sinCaseTemperatureRecord = value
        End Set
    End Property

    ''' <summary>
    ''' Same shared-list rules as the other record properties.
    ''' </summary>
    Public Property temp4Record() As ArrayList
        Get
            Return m_temp4Record
        End Get
        Set(ByVal value As ArrayList)
            m_temp4Record = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a Single despite the by prefix, so a value such as 12.5 is kept exactly.
    ''' </summary>
    Public Property byFanSpeed() As Single
        Get
            Return m_byFanSpeed
        End Get
        Set(ByVal value As Single)
            m_byFanSpeed = value
        End Set
    End Property

    Public Property byFanSpeedRpm() As Single
        Get
            Return m_byFanSpeedRpm
        End Get
        Set(ByVal value As Single)
            m_byFanSpeedRpm = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0. It is stored as given, with no check against the warning threshold.
    ''' </summary>
    Public Property sinCaseTemperatureHiAlarm() As Single
        Get
            Return m_sinCaseTemperatureHiAlarm
        End Get
        Set(ByVal value As Single)
            m_sinCaseTemperatureHiAlarm = value
        End Set
    End Property

    Public Property sinCaseTemperatureHiWarning() As Single
        Get
            Return m_sinCaseTemperatureHiWarning
        End Get
        Set(ByVal value As Single)
            m_sinCaseTemperatureHiWarning = value
        End Set
    End Property

    Public Property sinCMSTemperature() As Single
        Get
            Return m_sinCMSTemperature
        End Get
        Set(ByVal value As Single)
            m_sinCMSTemperature = value
        End Set
    End Property

    ''' <summary>
    ''' Same shared-list rules. The CMS scalar is not added to it automatically.
    ''' </summary>
    Public Property sinCMSTemperatureRecord() As ArrayList
        Get
            Return m_sinCMSTemperatureRecord
        End Get
        Set(ByVal value As ArrayList)
            m_sinCMSTemperatureRecord = value
        End Set
    End Property

    Public Property sinSpareTemperature() As Single
        Get
            Return m_sinSpareTemperature
        End Get
        Set(ByVal value As Single)
            m_sinSpareTemperature = value
        End Set
    End Property

    ''' <summary>
    ''' Same shared-list rules as the other records.
    ''' </summary>
    Public Property sinSpareTemperatureRecord() As ArrayList
        Get
            Return m_sinSpareTemperatureRecord
        End Get
        Set(ByVal value As ArrayList)
            m_sinSpareTemperatureRecord = value
        End Set
    End Property

    ''' <summary>
    ''' Spare temperature alarm and warning are stored independently, as with the case temperature
    ''' pair.
    ''' </summary>
    Public Property sinSpareTemperatureHiAlarm() As Single
        Get
            Return m_sinSpareTemperatureHiAlarm
        End Get
        Set(ByVal value As Single)
            m_sinSpareTemperatureHiAlarm = value
        End Set
    End Property

    Public Property sinSpareTemperatureHiWarning() As Single
        Get
            Return m_sinSpareTemperatureHiWarning
        End Get
        Set(ByVal value As Single)
            m_sinSpareTemperatureHiWarning = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of lonSystemOnTime. Writing one leaves the other unchanged.
    ''' </summary>
    Public Property douSystemOnTime() As Double
        Get
            Return m_douSystemOnTime
        End Get
        Set(ByVal value As Double)
            m_douSystemOnTime = value
        End Set
    End Property

    Public Property douLaserOnTime() As Double
        Get
            Return m_douLaserOnTime
        End Get
        Set(ByVal value As Double)
            m_douLaserOnTime = value
        End Set
    End Property

    Public Property sinDiodeOnTimeSegmentResolution() As Single
        Get
            Return m_sinDiodeOnTimeSegmentResolution
        End Get
        Set(ByVal value As Single)
            m_sinDiodeOnTimeSegmentResolution = value
        End Set
    End Property

    ''' <summary>
    ''' Not checked against the 31 slots of douDiodeOnTimes, so a count above 31 is stored without
    ''' complaint.
    ''' </summary>
    Public Property intDiodeOnTimeSegmentCount() As Integer
        Get
            Return m_intDiodeOnTimeSegmentCount
        End Get
        Set(ByVal value As Integer)
            m_intDiodeOnTimeSegmentCount = value
        End Set
    End Property

    ''' <summary>
    ''' Fixed at 31 slots, indices 0 to 30; a higher Byte index throws IndexOutOfRangeException.
    ''' intDiodeOnTimeSegmentCount is not checked against this bound here.
    ''' </summary>
    Public Property douDiodeOnTimes(ByVal intSegmentNumber As Byte) As Double
        Get
            ' The Byte index widens for the lookup. Indices 0 to 30 return the stored Double,
            ' which is 0.0 until set.
            Return m_douDiodeOnTimes(intSegmentNumber)
        End Get
        Set(ByVal Value As Double)
            m_douDiodeOnTimes(intSegmentNumber) = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored on its own; it is not worked out from the segment values here.
    ''' </summary>
    Public Property douTotalDiodeOnTime() As Double
        Get
            Return m_douTotalDiodeOnTime
        End Get
        Set(ByVal value As Double)
            m_douTotalDiodeOnTime = value
        End Set
    End Property

    Public Property sinDiodeLifeRemaining() As Single
        Get
            Return m_sinDiodeLifeRemaining
        End Get
        Set(ByVal value As Single)
            m_sinDiodeLifeRemaining = value
        End Set
    End Property

    ''' <summary>
    ''' Same growth and fill rules as clsParameterSetData. The Byte index limits the array to
    ''' modulator IDs 0 to 255.
    ''' </summary>
    Public Property clsModulatorStatus(ByVal bytModulatorID As Byte) As clsModulatorParameters
        Get
            If m_clsModulatorStatus Is Nothing Then ReDim m_clsModulatorStatus(0)
            If bytModulatorID > m_clsModulatorStatus.GetUpperBound(0) Then
                ' Example: from one slot, reading modulator 2 gives indices 0 to 2, with a new
                ' object at 2 and Nothing at 1.
                ReDim Preserve m_clsModulatorStatus(bytModulatorID)
                m_clsModulatorStatus(bytModulatorID) = New clsModulatorParameters
                Return m_clsModulatorStatus(bytModulatorID)
            Else
                If m_clsModulatorStatus(bytModulatorID) Is Nothing Then m_clsModulatorStatus(bytModulatorID) = New clsModulatorParameters
                Return m_clsModulatorStatus(bytModulatorID)
            End If
        End Get
        Set(ByVal Value As clsModulatorParameters)
            If m_clsModulatorStatus Is Nothing Then ReDim m_clsModulatorStatus(0)
            If bytModulatorID > m_clsModulatorStatus.GetUpperBound(0) Then ReDim Preserve m_clsModulatorStatus(bytModulatorID)
            ' Stores the given reference directly. Later reads of that ID return the same object.
            m_clsModulatorStatus(bytModulatorID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Each PLD1 property simply stores and returns its own Boolean. No setter in this group
    ''' updates any other flag.
    ''' </summary>
    Public Property booPLD1_EmergencyStopState() As Boolean
        Get
            Return m_booPLD1_EmergencyStopState
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_EmergencyStopState = value
        End Set
    End Property

    Public Property booPLD1_ExternalInterlockState() As Boolean
        Get
            Return m_booPLD1_ExternalInterlockState
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ExternalInterlockState = value
        End Set
    End Property

    Public Property booPLD1_WorkChamberDoorsState() As Boolean
        Get
            Return m_booPLD1_WorkChamberDoorsState
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_WorkChamberDoorsState = value
        End Set
    End Property

    Public Property booPLD1_FiberContinuity() As Boolean
        Get
            Return m_booPLD1_FiberContinuity
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_FiberContinuity = value
        End Set
    End Property

    Public Property booPLD1_FiberOverTemperature() As Boolean
        Get
            Return m_booPLD1_FiberOverTemperature
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_FiberOverTemperature = value
        End Set
    End Property

    Public Property booPLD1_KeySwitch() As Boolean
        Get
            Return m_booPLD1_KeySwitch
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_KeySwitch = value
        End Set
    End Property

    Public Property booPLD1_EmergencyStopContactWarning() As Boolean
        Get
            Return m_booPLD1_EmergencyStopContactWarning
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_EmergencyStopContactWarning = value
        End Set
    End Property

    Public Property booPLD1_ExternalInterlockContactWarning() As Boolean
        Get
            Return m_booPLD1_ExternalInterlockContactWarning
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ExternalInterlockContactWarning = value
        End Set
    End Property

    Public Property booPLD1_WorkchamberDoorsContactWarning() As Boolean
        Get
            Return m_booPLD1_WorkchamberDoorsContactWarning
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_WorkchamberDoorsContactWarning = value
        End Set
    End Property

    ''' <summary>
    ''' Modulator 1 and modulator 2 each have their own fault property, as they do for
    ''' over-temperature.
    ''' </summary>
    Public Property booPLD1_Modulator1Fault() As Boolean
        Get
            Return m_booPLD1_Modulator1Fault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_Modulator1Fault = value
        End Set
    End Property

    Public Property booPLD1_Modulator2Fault() As Boolean
        Get
            Return m_booPLD1_Modulator2Fault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_Modulator2Fault = value
        End Set
    End Property

    Public Property booPLD1_Modulator1OverTemperature() As Boolean
        Get
            Return m_booPLD1_Modulator1OverTemperature
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_Modulator1OverTemperature = value
        End Set
    End Property

    Public Property booPLD1_Modulator2OverTemperature() As Boolean
        Get
            Return m_booPLD1_Modulator2OverTemperature
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_Modulator2OverTemperature = value
        End Set
    End Property

    Public Property booPLD1_EmergencyStopContactFault() As Boolean
        Get
            Return m_booPLD1_EmergencyStopContactFault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_EmergencyStopContactFault = value
        End Set
    End Property

    Public Property booPLD1_ExternalInterlockContactFault() As Boolean
        Get
            Return m_booPLD1_ExternalInterlockContactFault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ExternalInterlockContactFault = value
        End Set
    End Property

    Public Property booPLD1_WorkchamberDoorsContactFault() As Boolean
        Get
            Return m_booPLD1_WorkchamberDoorsContactFault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_WorkchamberDoorsContactFault = value
        End Set
    End Property

    ''' <summary>
    ''' Stored on its own. It is not worked out from the contactor drive or monitor values.
    ''' </summary>
    Public Property booPLD1_ContactorFault() As Boolean
        Get
            Return m_booPLD1_ContactorFault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ContactorFault = value
        End Set
    End Property

    Public Property booPLD1_BulkPSUDumpFault() As Boolean
        Get
            Return m_booPLD1_BulkPSUDumpFault
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_BulkPSUDumpFault = value
        End Set
    End Property

    Public Property booPLD1_ExternalPSUDisable() As Boolean
        Get
            Return m_booPLD1_ExternalPSUDisable
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ExternalPSUDisable = value
        End Set
    End Property

    Public Property booPLD1_BulkPSUDischarged() As Boolean
        Get
            Return m_booPLD1_BulkPSUDischarged
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_BulkPSUDischarged = value
        End Set
    End Property

    Public Property booPLD1_BulkPSUsAllOn() As Boolean
        Get
            Return m_booPLD1_BulkPSUsAllOn
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_BulkPSUsAllOn = value
        End Set
    End Property

    Public Property booPLD1_CoolerInterlockState() As Boolean
        Get
            Return m_booPLD1_CoolerInterlockState
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_CoolerInterlockState = value
        End Set
    End Property

    Public Property booPLD1_BulkPSUDumpOverTemperature() As Boolean
        Get
            Return m_booPLD1_BulkPSUDumpOverTemperature
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_BulkPSUDumpOverTemperature = value
        End Set
    End Property

    ''' <summary>
    ''' The reset state and the reset status properties store different fields and can read
    ''' different values.
    ''' </summary>
    Public Property booPLD1_EstopResetState() As Boolean
        Get
            Return m_booPLD1_EstopResetState
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_EstopResetState = value
        End Set
    End Property

    Public Property booPLD1_EstopResetStatus() As Boolean
        Get
            Return m_booPLD1_EstopResetStatus
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_EstopResetStatus = value
        End Set
    End Property

    Public Property booPLD1_ContactorDrive1() As Boolean
        Get
            Return m_booPLD1_ContactorDrive1
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ContactorDrive1 = value
        End Set
    End Property

    Public Property booPLD1_ContactMonitor1() As Boolean
        Get
            Return m_booPLD1_ContactMonitor1
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ContactMonitor1 = value
        End Set
    End Property

    Public Property booPLD1_ContactMonitor2() As Boolean
        Get
            Return m_booPLD1_ContactMonitor2
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_ContactMonitor2 = value
        End Set
    End Property

    Public Property booPLD1_WorkChamberDoorsOutAlarm() As Boolean
        Get
            Return m_booPLD1_WorkChamberDoorsOutAlarm
        End Get
        Set(ByVal value As Boolean)
            m_booPLD1_WorkChamberDoorsOutAlarm = value
        End Set
    End Property

    ''' <summary>
    ''' The PLD2 flags are separate from the PLD1 ones. Writing booPLD2_ContactorDrive2 does not
    ''' touch booPLD1_ContactorDrive1.
    ''' </summary>
    Public Property booPLD2_BulkPSUEnable() As Boolean
        Get
            Return m_booPLD2_BulkPSUEnable
        End Get
        Set(ByVal value As Boolean)
            m_booPLD2_BulkPSUEnable = value
        End Set
    End Property

    Public Property booPLD2_ContactorDrive2() As Boolean
        Get
            Return m_booPLD2_ContactorDrive2
        End Get
        Set(ByVal value As Boolean)
            m_booPLD2_ContactorDrive2 = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores any value directly. There is no latching or reset logic in this module,
    ''' for this or any other channel property.
    ''' </summary>
    Public Property booEstopChannel1() As Boolean
        Get
            Return m_booEstopChannel1
        End Get
        Set(ByVal value As Boolean)
            m_booEstopChannel1 = value
        End Set
    End Property

    Public Property booEstopChannel2() As Boolean
        Get
            Return m_booEstopChannel2
        End Get
        Set(ByVal value As Boolean)
            m_booEstopChannel2 = value
        End Set
    End Property

    Public Property booExternalInterlockChannel1() As Boolean
        Get
            Return m_booExternalInterlockChannel1
        End Get
        Set(ByVal value As Boolean)
            m_booExternalInterlockChannel1 = value
        End Set
    End Property

    Public Property booExternalInterlockChannel2() As Boolean
        Get
            Return m_booExternalInterlockChannel2
        End Get
        Set(ByVal value As Boolean)
            m_booExternalInterlockChannel2 = value
        End Set
    End Property

    Public Property booBDIInterlockChannel1() As Boolean
        Get
            Return m_booBDIInterlockChannel1
        End Get
        Set(ByVal value As Boolean)
            m_booBDIInterlockChannel1 = value
        End Set
    End Property

    Public Property booBDIInterlockChannel2() As Boolean
        Get
            Return m_booBDIInterlockChannel2
        End Get
        Set(ByVal value As Boolean)
            m_booBDIInterlockChannel2 = value
        End Set
    End Property

    ''' <summary>
    ''' The Gen3 keyswitch is a separate field from booPLD1_KeySwitch, and setting one does not
    ''' update the other.
    ''' </summary>
    Public Property booKeyswitch() As Boolean
        Get
            Return m_booKeyswitch
        End Get
        Set(ByVal value As Boolean)
            m_booKeyswitch = value
        End Set
    End Property

    Public Property booCoolerInterlock() As Boolean
        Get
            Return m_booCoolerInterlock
        End Get
        Set(ByVal value As Boolean)
            m_booCoolerInterlock = value
        End Set
    End Property

    Public Property booModulatorState() As Boolean
        Get
            Return m_booModulatorState
        End Get
        Set(ByVal value As Boolean)
            m_booModulatorState = value
        End Set
    End Property

    ''' <summary>
    ''' Separate from booPLD1_EstopResetState, even though the meaning looks similar.
    ''' </summary>
    Public Property booEstopResetState() As Boolean
        Get
            Return m_booEstopResetState
        End Get
        Set(ByVal value As Boolean)
            m_booEstopResetState = value
        End Set
    End Property

    Public Property booPiltzState() As Boolean
        Get
            Return m_booPiltzState
        End Get
        Set(ByVal value As Boolean)
            m_booPiltzState = value
        End Set
    End Property

    Public Property booPiltzError() As Boolean
        Get
            Return m_booPiltzError
        End Get
        Set(ByVal value As Boolean)
            m_booPiltzError = value
        End Set
    End Property

    ''' <summary>
    ''' Separate from booFCMSInterlock further down. The two FCMS flags are stored independently.
    ''' </summary>
    Public Property booFCMSState() As Boolean
        Get
            Return m_booFCMSState
        End Get
        Set(ByVal value As Boolean)
            m_booFCMSState = value
        End Set
    End Property

    Public Property booSafetyRelay2State() As Boolean
        Get
            Return m_booSafetyRelay2State
        End Get
        Set(ByVal value As Boolean)
            m_booSafetyRelay2State = value
        End Set
    End Property

    Public Property booAirconInterlockState() As Boolean
        Get
            Return m_booAirconInterlockState
        End Get
        Set(ByVal value As Boolean)
            m_booAirconInterlockState = value
        End Set
    End Property

    Public Property booWorkChamberIntChan1() As Boolean
        Get
            Return m_booWorkChamberIntChan1
        End Get
        Set(ByVal value As Boolean)
            m_booWorkChamberIntChan1 = value
        End Set
    End Property

    Public Property booWorkChamberIntChan2() As Boolean
        Get
            Return m_booWorkChamberIntChan2
        End Get
        Set(ByVal value As Boolean)
            m_booWorkChamberIntChan2 = value
        End Set
    End Property

    ''' <summary>
    ''' Separate from booPLD1_FiberOverTemperature.
    ''' </summary>
    Public Property booFiberOverTemp() As Boolean
        Get
            Return m_booFiberOverTemp
        End Get
        Set(ByVal value As Boolean)
            m_booFiberOverTemp = value
        End Set
    End Property

    Public Property booFFS() As Boolean
        Get
            Return m_booFFS
        End Get
        Set(ByVal value As Boolean)
            m_booFFS = value
        End Set
    End Property

    Public Property booCabinetDoorsOpen() As Boolean
        Get
            Return m_booCabinetDoorsOpen
        End Get
        Set(ByVal value As Boolean)
            m_booCabinetDoorsOpen = value
        End Set
    End Property

    ''' <summary>
    ''' Separate from booPLD1_BulkPSUDischarged.
    ''' </summary>
    Public Property booPSUDischargedStatus() As Boolean
        Get
            Return m_booPSUDischargedStatus
        End Get
        Set(ByVal value As Boolean)
            m_booPSUDischargedStatus = value
        End Set
    End Property

    Public Property booPSUsReadyStatus() As Boolean
        Get
            Return m_booPSUsReadyStatus
        End Get
        Set(ByVal value As Boolean)
            m_booPSUsReadyStatus = value
        End Set
    End Property

    Public Property booNeutralLossInterlockState() As Boolean
        Get
            Return m_booNeutralLossInterlockState
        End Get
        Set(ByVal value As Boolean)
            m_booNeutralLossInterlockState = value
        End Set
    End Property

    Public Property booFCMSInterlock() As Boolean
        Get
            Return m_booFCMSInterlock
        End Get
        Set(ByVal value As Boolean)
            m_booFCMSInterlock = value
        End Set
    End Property

    Public Property booSafetyRelayError() As Boolean
        Get
            Return m_booSafetyRelayError
        End Get
        Set(ByVal value As Boolean)
            m_booSafetyRelayError = value
        End Set
    End Property

    ''' <summary>
    ''' Separate from booSafetyRelay2State. Each relay state has its own field.
    ''' </summary>
    Public Property booSafetyRelayState() As Boolean
        Get
            Return m_booSafetyRelayState
        End Get
        Set(ByVal value As Boolean)
            m_booSafetyRelayState = value
        End Set
    End Property

    Public Property booPowerRelayState() As Boolean
        Get
            Return m_booPowerRelayState
        End Get
        Set(ByVal value As Boolean)
            m_booPowerRelayState = value
        End Set
    End Property

    Public Property booExternalInterlockResetState() As Boolean
        Get
            Return m_booExternalInterlockResetState
        End Get
        Set(ByVal value As Boolean)
            m_booExternalInterlockResetState = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this does not change datLastDiodeCalibrationDate. Both must be written if they are
    ''' to agree.
    ''' </summary>
    Public Property booDiodesHaveBeenCalibrated() As Boolean
        Get
            Return m_booDiodesHaveBeenCalibrated
        End Get
        Set(ByVal value As Boolean)
            m_booDiodesHaveBeenCalibrated = value
        End Set
    End Property

    ''' <summary>
    ''' Reads Date's minimum value until it is set.
    ''' </summary>
    Public Property datLastDiodeCalibrationDate() As Date
        Get
            Return m_datLastDiodeCalibrationDate
        End Get
        Set(ByVal value As Date)
            m_datLastDiodeCalibrationDate = value
        End Set
    End Property

    Public Property booRS232WatchdogEnabledState() As Boolean
        Get
            Return m_booRS232WatchdogEnabledState
        End Get
        Set(ByVal value As Boolean)
            m_booRS232WatchdogEnabledState = value
        End Set
    End Property

    ''' <summary>
    ''' Byte setter, so the range is 0 to 255. With Option Strict Off, a larger Integer argument
    ''' throws OverflowException during the conversion.
    ''' </summary>
    Public Property byRS232WatchdogTimeoutPeriod() As Byte
        Get
            Return m_byRS232WatchdogTimeoutPeriod
        End Get
        Set(ByVal value As Byte)
            m_byRS232WatchdogTimeoutPeriod = value
        End Set
    End Property

    Public Property booUSBWatchdogEnabledState() As Boolean
        Get
            Return m_booUSBWatchdogEnabledState
        End Get
        Set(ByVal value As Boolean)
            m_booUSBWatchdogEnabledState = value
        End Set
    End Property

    ''' <summary>
    ''' Same Byte range and overflow rule as the RS232 period.
    ''' </summary>
    Public Property byUSBWatchdogTimeoutPeriod() As Byte
        Get
            Return m_byUSBWatchdogTimeoutPeriod
        End Get
        Set(ByVal value As Byte)
            m_byUSBWatchdogTimeoutPeriod = value
        End Set
    End Property

    Public Property booTCPIPWatchdogEnabledState() As Boolean
        Get
            Return m_booTCPIPWatchdogEnabledState
        End Get
        Set(ByVal value As Boolean)
            m_booTCPIPWatchdogEnabledState = value
        End Set
    End Property

    ''' <summary>
    ''' Same Byte range and overflow rule.
    ''' </summary>
    Public Property byTCPIPWatchdogTimeoutPeriod() As Byte
        Get
            Return m_byTCPIPWatchdogTimeoutPeriod
        End Get
        Set(ByVal value As Byte)
            m_byTCPIPWatchdogTimeoutPeriod = value
        End Set
    End Property

    Public Property intTCPIPAddressMode() As Integer
        Get
            Return m_intTCPIPAddressMode
        End Get
        Set(ByVal value As Integer)
            m_intTCPIPAddressMode = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. It is not parsed or checked as an address here.
    ''' </summary>
    Public Property strTCPIPFixedModeAddress() As String
        Get
            Return m_strTCPIPFixedModeAddress
        End Get
        Set(ByVal value As String)
            m_strTCPIPFixedModeAddress = value
        End Set
    End Property

    Public Property strTCPIPSubnetMask() As String
        Get
            Return m_strTCPIPSubnetMask
        End Get
        Set(ByVal value As String)
            m_strTCPIPSubnetMask = value
        End Set
    End Property

    Public Property strTCPIPDefaultGateway() As String
        Get
            Return m_strTCPIPDefaultGateway
        End Get
        Set(ByVal value As String)
            m_strTCPIPDefaultGateway = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as an Integer with no port range check.
    ''' </summary>
    Public Property intTCPIPHostPortAddress1() As Integer
        Get
            Return m_intTCPIPHostPortAddress1
        End Get
        Set(ByVal value As Integer)
            m_intTCPIPHostPortAddress1 = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing until it is set.
    ''' </summary>
    Public Property LastPrimaryIPAddress() As String
        Get
            Return m_LastPrimaryIPAddress
        End Get
        Set(ByVal value As String)
            m_LastPrimaryIPAddress = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the raw bit field. Test a bit with And against an eCOMSStatus value.
    ''' </summary>
    Public Property PrimaryCOMSStatus() As Byte
        Get
            Return m_PrimaryCOMSStatus
        End Get
        Set(ByVal value As Byte)
            m_PrimaryCOMSStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Fixed at 1025 entries, indices 0 to 1024. Any other index throws IndexOutOfRangeException.
    ''' </summary>
    Public Property sinMemoryBlockReadData(ByVal intBlockNumber As Integer) As Single
        Get
            ' The index is checked only by the array itself. Values 0 to 1024 return the stored
            ' Single, which is 0 until written.
            Return m_sinMemoryBlockReadData(intBlockNumber)
        End Get
        Set(ByVal Value As Single)
            m_sinMemoryBlockReadData(intBlockNumber) = Value
        End Set
    End Property

    ''' <summary>
    ''' Valid indices run from 0 to one less than the current length set by
    ''' ResizeMemoryPxBlockReadData. The array starts with one entry.
    ''' </summary>
    Public Property sinMemoryPxBlockReadData(ByVal intBlockNumber As Integer) As Single
        Get
            ' After ResizeMemoryPxBlockReadData(100), indices 0 to 99 are valid and 100 throws
            ' IndexOutOfRangeException.
            Return m_sinMemoryPxBlockReadData(intBlockNumber)
        End Get
        Set(ByVal Value As Single)
            m_sinMemoryPxBlockReadData(intBlockNumber) = Value
        End Set
    End Property

    ''' <summary>
    ''' The Integer length is returned boxed as Object, so callers convert it back.
    ''' </summary>
    Public Function GetMemoryPxBlockLength() As Object
        ' Length is the element count, one more than the highest valid index. The starting array
        ' returns 1.
        Return m_sinMemoryPxBlockReadData.Length
    End Function

    ''' <summary>
    ''' Array.Resize puts a new array of the given size in place and copies over the first min(old,
    ''' new) values. New slots start at 0. Example: growing from 1 to 100 keeps element 0 and zeroes
    ''' elements 1 to 99. Shrinking from 100 to 10 drops elements 10 to 99. A size of 0 leaves an
    ''' empty array that no index can read. A negative size throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub ResizeMemoryPxBlockReadData(ByVal size As Integer)
        ' A request for the current size leaves the existing array and its values as they are.
        If Not size = m_sinMemoryPxBlockReadData.Length Then
            ' The field is passed ByRef, so after the call it refers to the new array. Later
            ' property reads use the new length.
            Array.Resize(m_sinMemoryPxBlockReadData, size)
        End If
    End Sub

    ''' <summary>
    ''' The log file names and both output-shape mappings read through this property on every call.
    ''' Assigning another object changes their results at once, and assigning Nothing makes them
    ''' throw NullReferenceException.
    ''' </summary>
    Public Property clsLaserSpec() As clsLaserSpecification
        Get
            Return m_clsLaserSpec
        End Get
        Set(ByVal value As clsLaserSpecification)
            m_clsLaserSpec = value
        End Set
    End Property

    ''' <summary>
    ''' Separate from douSystemOnTime, as noted for the Long times.
    ''' </summary>
    Public Property lonSystemOnTime() As Long
        Get
            Return m_lonSystemOnTime
        End Get
        Set(ByVal value As Long)
            m_lonSystemOnTime = value
        End Set
    End Property

    Public Property lonLaserOnTime() As Long
        Get
            Return m_lonLaserOnTime
        End Get
        Set(ByVal value As Long)
            m_lonLaserOnTime = value
        End Set
    End Property

    ''' <summary>
    ''' Starts at 0. It is not worked out from the other Long times.
    ''' </summary>
    Public Property lonLaserStandbyTime() As Long
        Get
            Return m_lonLaserStandbyTime
        End Get
        Set(ByVal value As Long)
            m_lonLaserStandbyTime = value
        End Set
    End Property

    Public Property lonLaserOffTime() As Long
        Get
            Return m_lonLaserOffTime
        End Get
        Set(ByVal value As Long)
            m_lonLaserOffTime = value
        End Set
    End Property

    Public Property bytLaserCommsStatus() As Byte
        Get
            Return m_bytLaserCommsStatus
        End Get
        Set(ByVal value As Byte)
            m_bytLaserCommsStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Counts are stored as given. Nothing here increments them or works out a rate from them.
    ''' </summary>
    Public Property douSerialMessageCount() As Double
        Get
            Return m_douSerialMessageCount
        End Get
        Set(ByVal value As Double)
            m_douSerialMessageCount = value
        End Set
    End Property

    Public Property douSerialMessageTimeouts() As Double
        Get
            Return m_douSerialMessageTimeouts
        End Get
        Set(ByVal value As Double)
            m_douSerialMessageTimeouts = value
        End Set
    End Property

    Public Property douSerialMessageCRCErrors() As Double
        Get
            Return m_douSerialMessageCRCErrors
        End Get
        Set(ByVal value As Double)
            m_douSerialMessageCRCErrors = value
        End Set
    End Property

    Public Property douSerialMessageFailures() As Double
        Get
            Return m_douSerialMessageFailures
        End Get
        Set(ByVal value As Double)
            m_douSerialMessageFailures = value
        End Set
    End Property

    Public Property douSerialMessageRate() As Double
        Get
            Return m_douSerialMessageRate
        End Get
        Set(ByVal value As Double)
            m_douSerialMessageRate = value
        End Set
    End Property

    ''' <summary>
    ''' Same shared-list rules as the other record properties. The rate value is not added to it
    ''' automatically.
    ''' </summary>
    Public Property douSerialMessageRateRecord() As ArrayList
        Get
            Return m_douSerialMessageRateRecord
        End Get
        Set(ByVal value As ArrayList)
            m_douSerialMessageRateRecord = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing until it is set.
    ''' </summary>
    Public Property strSerialCommsSchedulerTaskList() As String
        Get
            Return m_strSerialCommsSchedulerTaskList
        End Get
        Set(ByVal value As String)
            m_strSerialCommsSchedulerTaskList = value
        End Set
    End Property

    ''' <summary>
    ''' Each burn back property stores its own field. Enabling this changes none of the sample time,
    ''' delay, threshold or count values.
    ''' </summary>
    Public Property booBurnBackProtectionEnabled() As Boolean
        Get
            Return m_booBurnBackProtectionEnabled
        End Get
        Set(ByVal value As Boolean)
            m_booBurnBackProtectionEnabled = value
        End Set
    End Property

    Public Property intBurnBackProtectionSampleTime() As Integer
        Get
            Return m_intBurnBackProtectionSampleTime
        End Get
        Set(ByVal value As Integer)
            m_intBurnBackProtectionSampleTime = value
        End Set
    End Property

    Public Property sinBurnBackProtectionPhaseDelayTime() As Single
        Get
            Return m_sinBurnBackProtectionPhaseDelayTime
        End Get
        Set(ByVal value As Single)
            m_sinBurnBackProtectionPhaseDelayTime = value
        End Set
    End Property

    Public Property sinBurnBackProtectionThreshold() As Single
        Get
            Return m_sinBurnBackProtectionThreshold
        End Get
        Set(ByVal value As Single)
            m_sinBurnBackProtectionThreshold = value
        End Set
    End Property

    ''' <summary>
    ''' A plain stored count, with nothing here resetting it.
    ''' </summary>
    Public Property intBurnBackProtectionFailureCount() As Integer
        Get
            Return m_intBurnBackProtectionFailureCount
        End Get
        Set(ByVal value As Integer)
            m_intBurnBackProtectionFailureCount = value
        End Set
    End Property

    Public Property intSafeModeRecoveryPulseCount() As Integer
        Get
            Return m_intSafeModeRecoveryPulseCount
        End Get
        Set(ByVal value As Integer)
            m_intSafeModeRecoveryPulseCount = value
        End Set
    End Property

    ''' <summary>
    ''' The core and CMS enable flags are set independently.
    ''' </summary>
    Public Property booCoreBackReflectionProtectionEnabled() As Boolean
        Get
            Return m_booCoreBackReflectionProtectionEnabled
        End Get
        Set(ByVal value As Boolean)
            m_booCoreBackReflectionProtectionEnabled = value
        End Set
    End Property

    Public Property booCmsBackReflectionProtectionEnabled() As Boolean
        Get
            Return m_booCmsBackReflectionProtectionEnabled
        End Get
        Set(ByVal value As Boolean)
            m_booCmsBackReflectionProtectionEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' Absolute and differential thresholds each have alarm and warning values. They are not
    ''' checked against each other here.
    ''' </summary>
    Public Property sinBackReflectionProtectionAbsTempAlarm() As Single
        Get
            Return m_sinBackReflectionProtectionAbsTempAlarm
        End Get
        Set(ByVal value As Single)
            m_sinBackReflectionProtectionAbsTempAlarm = value
        End Set
    End Property

    Public Property sinBackReflectionProtectionAbsTempWarning() As Single
        Get
            Return m_sinBackReflectionProtectionAbsTempWarning
        End Get
        Set(ByVal value As Single)
            m_sinBackReflectionProtectionAbsTempWarning = value
        End Set
    End Property

    Public Property sinBackReflectionProtectionDiffTempAlarm() As Single
        Get
            Return m_sinBackReflectionProtectionDiffTempAlarm
        End Get
        Set(ByVal value As Single)
            m_sinBackReflectionProtectionDiffTempAlarm = value
        End Set
    End Property

    Public Property sinBackReflectionProtectionDiffTempWarning() As Single
        Get
            Return m_sinBackReflectionProtectionDiffTempWarning
        End Get
        Set(ByVal value As Single)
            m_sinBackReflectionProtectionDiffTempWarning = value
        End Set
    End Property

    ''' <summary>
    ''' The warning, alarm and backstop levels are stored independently, with no ordering check
    ''' between them.
    ''' </summary>
    Public Property sinBackReflectionProtectionWarningLevel() As Single
        Get
            Return m_sinBackReflectionProtectionWarningLevel
        End Get
        Set(ByVal value As Single)
            m_sinBackReflectionProtectionWarningLevel = value
        End Set
    End Property

    ''' <summary>
    ''' An Integer time that pairs with the warning level. It defaults to 0 until set.
    ''' </summary>
    Public Property intBackReflectionProtectionWarningTime() As Integer
        Get
            Return m_intBackReflectionProtectionWarningTime
        End Get
        Set(ByVal value As Integer)
            m_intBackReflectionProtectionWarningTime = value
        End Set
    End Property

    Public Property sinBackReflectionProtectionAlarmLevel() As Single
        Get
            Return m_sinBackReflectionProtectionAlarmLevel
        End Get
        Set(ByVal value As Single)
            m_sinBackReflectionProtectionAlarmLevel = value
        End Set
    End Property

    Public Property intBackReflectionProtectionAlarmTime() As Integer
        Get
            Return m_intBackReflectionProtectionAlarmTime
        End Get
        Set(ByVal value As Integer)
            m_intBackReflectionProtectionAlarmTime = value
        End Set
    End Property

    ''' <summary>
    ''' Backstop level and time form a third tier, stored like the warning and alarm pairs.
    ''' </summary>
    Public Property sinBackReflectionProtectionBackstopAlarmLevel() As Single
        Get
            Return m_sinBackReflectionProtectionBackstopAlarmLevel
        End Get
        Set(ByVal value As Single)
            m_sinBackReflectionProtectionBackstopAlarmLevel = value
        End Set
    End Property

    Public Property intBackReflectionProtectionBackstopAlarmTime() As Integer
        Get
            Return m_intBackReflectionProtectionBackstopAlarmTime
        End Get
        Set(ByVal value As Integer)
            m_intBackReflectionProtectionBackstopAlarmTime = value
        End Set
    End Property

    ''' <summary>
    ''' Same growth and fill rules as clsParameterSetData. This and the other device inventory
    ''' properties below each keep a separate array indexed by a Byte board ID.
    ''' </summary>
    Public Property FLCC_Hardware_Rev(ByVal bytBoardID As Byte) As clsDeviceData
        Get
            If m_FLCC_Hardware_Rev Is Nothing Then ReDim m_FLCC_Hardware_Rev(0)
            If bytBoardID > m_FLCC_Hardware_Rev.GetUpperBound(0) Then
                ' Example: from one slot, reading board 3 gives indices 0 to 3, a new
                ' clsDeviceData at 3 and Nothing at 1 and 2.
                ReDim Preserve m_FLCC_Hardware_Rev(bytBoardID)
                m_FLCC_Hardware_Rev(bytBoardID) = New clsDeviceData
                Return m_FLCC_Hardware_Rev(bytBoardID)
            Else
                If m_FLCC_Hardware_Rev(bytBoardID) Is Nothing Then m_FLCC_Hardware_Rev(bytBoardID) = New clsDeviceData
                Return m_FLCC_Hardware_Rev(bytBoardID)
            End If
        End Get
        Set(ByVal Value As clsDeviceData)
            If m_FLCC_Hardware_Rev Is Nothing Then ReDim m_FLCC_Hardware_Rev(0)
            If bytBoardID > m_FLCC_Hardware_Rev.GetUpperBound(0) Then ReDim Preserve m_FLCC_Hardware_Rev(bytBoardID)
            ' Stores the reference as given. Nothing is allowed and is replaced with a new object
            ' on the next read.
            m_FLCC_Hardware_Rev(bytBoardID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Its own array, so growing it does not resize FLCC_Hardware_Rev.
    ''' </summary>
    Public Property FLCC_DSP_Software(ByVal bytBoardID As Byte) As clsDeviceData
        Get
            If m_FLCC_DSP_Software Is Nothing Then ReDim m_FLCC_DSP_Software(0)
            If bytBoardID > m_FLCC_DSP_Software.GetUpperBound(0) Then
                ReDim Preserve m_FLCC_DSP_Software(bytBoardID)
                m_FLCC_DSP_Software(bytBoardID) = New clsDeviceData
                Return m_FLCC_DSP_Software(bytBoardID)
            Else
                If m_FLCC_DSP_Software(bytBoardID) Is Nothing Then m_FLCC_DSP_Software(bytBoardID) = New clsDeviceData
                Return m_FLCC_DSP_Software(bytBoardID)
            End If
        End Get
        Set(ByVal Value As clsDeviceData)
            If m_FLCC_DSP_Software Is Nothing Then ReDim m_FLCC_DSP_Software(0)
            If bytBoardID > m_FLCC_DSP_Software.GetUpperBound(0) Then ReDim Preserve m_FLCC_DSP_Software(bytBoardID)
            m_FLCC_DSP_Software(bytBoardID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern with a separate array for this board data.
    ''' </summary>
    Public Property FLCC_FPGA_Software(ByVal bytBoardID As Byte) As clsDeviceData
        Get
            If m_FLCC_FPGA_Software Is Nothing Then ReDim m_FLCC_FPGA_Software(0)
            If bytBoardID > m_FLCC_FPGA_Software.GetUpperBound(0) Then
                ReDim Preserve m_FLCC_FPGA_Software(bytBoardID)
                m_FLCC_FPGA_Software(bytBoardID) = New clsDeviceData
                Return m_FLCC_FPGA_Software(bytBoardID)
            Else
                If m_FLCC_FPGA_Software(bytBoardID) Is Nothing Then m_FLCC_FPGA_Software(bytBoardID) = New clsDeviceData
                Return m_FLCC_FPGA_Software(bytBoardID)
            End If
        End Get
        Set(ByVal Value As clsDeviceData)
            If m_FLCC_FPGA_Software Is Nothing Then ReDim m_FLCC_FPGA_Software(0)
            If bytBoardID > m_FLCC_FPGA_Software.GetUpperBound(0) Then ReDim Preserve m_FLCC_FPGA_Software(bytBoardID)
            m_FLCC_FPGA_Software(bytBoardID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern with a separate array. PLD1 and PLD2 software data never share an array.
    ''' </summary>
    Public Property FLCC_InterlockPLD1_Software(ByVal bytBoardID As Byte) As clsDeviceData
        Get
            If m_FLCC_InterlockPLD1_Software Is Nothing Then ReDim m_FLCC_InterlockPLD1_Software(0)
            If bytBoardID > m_FLCC_InterlockPLD1_Software.GetUpperBound(0) Then
                ReDim Preserve m_FLCC_InterlockPLD1_Software(bytBoardID)
                m_FLCC_InterlockPLD1_Software(bytBoardID) = New clsDeviceData
                Return m_FLCC_InterlockPLD1_Software(bytBoardID)
            Else
                If m_FLCC_InterlockPLD1_Software(bytBoardID) Is Nothing Then m_FLCC_InterlockPLD1_Software(bytBoardID) = New clsDeviceData
                Return m_FLCC_InterlockPLD1_Software(bytBoardID)
            End If
        End Get
        Set(ByVal Value As clsDeviceData)
            If m_FLCC_InterlockPLD1_Software Is Nothing Then ReDim m_FLCC_InterlockPLD1_Software(0)
            If bytBoardID > m_FLCC_InterlockPLD1_Software.GetUpperBound(0) Then ReDim Preserve m_FLCC_InterlockPLD1_Software(bytBoardID)
            m_FLCC_InterlockPLD1_Software(bytBoardID) = Value
        End Set
    End Property

    Public Property FLCC_InterlockPLD2_Software(ByVal bytBoardID As Byte) As clsDeviceData
        Get
            If m_FLCC_InterlockPLD2_Software Is Nothing Then ReDim m_FLCC_InterlockPLD2_Software(0)
            If bytBoardID > m_FLCC_InterlockPLD2_Software.GetUpperBound(0) Then
                ReDim Preserve m_FLCC_InterlockPLD2_Software(bytBoardID)
                m_FLCC_InterlockPLD2_Software(bytBoardID) = New clsDeviceData
                Return m_FLCC_InterlockPLD2_Software(bytBoardID)
            Else
                If m_FLCC_InterlockPLD2_Software(bytBoardID) Is Nothing Then m_FLCC_InterlockPLD2_Software(bytBoardID) = New clsDeviceData
                Return m_FLCC_InterlockPLD2_Software(bytBoardID)
            End If
        End Get
        Set(ByVal Value As clsDeviceData)
            If m_FLCC_InterlockPLD2_Software Is Nothing Then ReDim m_FLCC_InterlockPLD2_Software(0)
            If bytBoardID > m_FLCC_InterlockPLD2_Software.GetUpperBound(0) Then ReDim Preserve m_FLCC_InterlockPLD2_Software(bytBoardID)
            m_FLCC_InterlockPLD2_Software(bytBoardID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern with its own array.
    ''' </summary>
    Public Property FLCC_DecodePLD_Software(ByVal bytBoardID As Byte) As clsDeviceData
        Get
            If m_FLCC_DecodePLD_Software Is Nothing Then ReDim m_FLCC_DecodePLD_Software(0)
            If bytBoardID > m_FLCC_DecodePLD_Software.GetUpperBound(0) Then
                ReDim Preserve m_FLCC_DecodePLD_Software(bytBoardID)
                m_FLCC_DecodePLD_Software(bytBoardID) = New clsDeviceData
                Return m_FLCC_DecodePLD_Software(bytBoardID)
            Else
                If m_FLCC_DecodePLD_Software(bytBoardID) Is Nothing Then m_FLCC_DecodePLD_Software(bytBoardID) = New clsDeviceData
                Return m_FLCC_DecodePLD_Software(bytBoardID)
            End If
        End Get
        Set(ByVal Value As clsDeviceData)
            If m_FLCC_DecodePLD_Software Is Nothing Then ReDim m_FLCC_DecodePLD_Software(0)
            If bytBoardID > m_FLCC_DecodePLD_Software.GetUpperBound(0) Then ReDim Preserve m_FLCC_DecodePLD_Software(bytBoardID)
            m_FLCC_DecodePLD_Software(bytBoardID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern with its own array for FLCM hardware data.
    ''' </summary>
    Public Property FLCM_Hardware_Rev(ByVal bytBoardID As Byte) As clsDeviceData
        Get
            If m_FLCM_Hardware_Rev Is Nothing Then ReDim m_FLCM_Hardware_Rev(0)
            If bytBoardID > m_FLCM_Hardware_Rev.GetUpperBound(0) Then
                ReDim Preserve m_FLCM_Hardware_Rev(bytBoardID)
                m_FLCM_Hardware_Rev(bytBoardID) = New clsDeviceData
                Return m_FLCM_Hardware_Rev(bytBoardID)
            Else
                If m_FLCM_Hardware_Rev(bytBoardID) Is Nothing Then m_FLCM_Hardware_Rev(bytBoardID) = New clsDeviceData
                Return m_FLCM_Hardware_Rev(bytBoardID)
            End If
        End Get
        Set(ByVal Value As clsDeviceData)
            If m_FLCM_Hardware_Rev Is Nothing Then ReDim m_FLCM_Hardware_Rev(0)
            If bytBoardID > m_FLCM_Hardware_Rev.GetUpperBound(0) Then ReDim Preserve m_FLCM_Hardware_Rev(bytBoardID)
            m_FLCM_Hardware_Rev(bytBoardID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern with its own array for FLCM PIC software data.
    ''' </summary>
    Public Property FLCM_PIC_Software(ByVal bytBoardID As Byte) As clsDeviceData
        Get
            If m_FLCM_PIC_Software Is Nothing Then ReDim m_FLCM_PIC_Software(0)
            If bytBoardID > m_FLCM_PIC_Software.GetUpperBound(0) Then
                ReDim Preserve m_FLCM_PIC_Software(bytBoardID)
                m_FLCM_PIC_Software(bytBoardID) = New clsDeviceData
                Return m_FLCM_PIC_Software(bytBoardID)
            Else
                If m_FLCM_PIC_Software(bytBoardID) Is Nothing Then m_FLCM_PIC_Software(bytBoardID) = New clsDeviceData
                Return m_FLCM_PIC_Software(bytBoardID)
            End If
        End Get
        Set(ByVal Value As clsDeviceData)
            If m_FLCM_PIC_Software Is Nothing Then ReDim m_FLCM_PIC_Software(0)
            If bytBoardID > m_FLCM_PIC_Software.GetUpperBound(0) Then ReDim Preserve m_FLCM_PIC_Software(bytBoardID)
            m_FLCM_PIC_Software(bytBoardID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Same growth rule, but for strings. Unset entries, or entries set to Nothing, read back as an
    ''' empty string rather than Nothing.
    ''' </summary>
    Public Property MELRADEX_SoftwareVersion(ByVal bytBoardID As Byte) As String
        Get
            If m_MELRADEX_SoftwareVersion Is Nothing Then ReDim m_MELRADEX_SoftwareVersion(0)
            If bytBoardID > m_MELRADEX_SoftwareVersion.GetUpperBound(0) Then
                ReDim Preserve m_MELRADEX_SoftwareVersion(bytBoardID)
                ' The "" is stored, not only returned, so later reads of the same board get ""
                ' until a setter replaces it.
                m_MELRADEX_SoftwareVersion(bytBoardID) = ""
                Return m_MELRADEX_SoftwareVersion(bytBoardID)
            Else
                If m_MELRADEX_SoftwareVersion(bytBoardID) Is Nothing Then m_MELRADEX_SoftwareVersion(bytBoardID) = ""
                Return m_MELRADEX_SoftwareVersion(bytBoardID)
            End If
        End Get
        Set(ByVal Value As String)
            If m_MELRADEX_SoftwareVersion Is Nothing Then ReDim m_MELRADEX_SoftwareVersion(0)
            If bytBoardID > m_MELRADEX_SoftwareVersion.GetUpperBound(0) Then ReDim Preserve m_MELRADEX_SoftwareVersion(bytBoardID)
            ' A Nothing stored here reads back as "" on the next get, because the getter puts ""
            ' in its place.
            m_MELRADEX_SoftwareVersion(bytBoardID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Same growth rule. Unset entries, or entries set to Nothing, read back as "0".
    ''' </summary>
    Public Property MELRADEX_SerialNum(ByVal laserId As Byte) As String
        Get
            If m_MELRADEX_SerialNum Is Nothing Then ReDim m_MELRADEX_SerialNum(0)
            If laserId > m_MELRADEX_SerialNum.GetUpperBound(0) Then
                ReDim Preserve m_MELRADEX_SerialNum(laserId)
                ' The default "0" is stored in the array, so it stays until a setter replaces it.
                m_MELRADEX_SerialNum(laserId) = "0"
                Return m_MELRADEX_SerialNum(laserId)
            Else
                ' A slot left Nothing by growth or by the setter is filled with "0" here.
                If m_MELRADEX_SerialNum(laserId) Is Nothing Then m_MELRADEX_SerialNum(laserId) = "0"
                Return m_MELRADEX_SerialNum(laserId)
            End If
        End Get
        Set(ByVal Value As String)
            If m_MELRADEX_SerialNum Is Nothing Then ReDim m_MELRADEX_SerialNum(0)
            If laserId > m_MELRADEX_SerialNum.GetUpperBound(0) Then ReDim Preserve m_MELRADEX_SerialNum(laserId)
            m_MELRADEX_SerialNum(laserId) = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain string that starts as Nothing. Unlike the MELRADEX getters, nothing replaces Nothing
    ''' with a default.
    ''' </summary>
    Public Property strLaserModuleSoftwareVersion() As String
        Get
            Return m_strLaserModuleSoftwareVersion
        End Get
        Set(ByVal value As String)
            m_strLaserModuleSoftwareVersion = value
        End Set
    End Property

    Public Property strLaserModuleSerialNumber() As String
        Get
            Return m_strLaserModuleSerialNumber
        End Get
        Set(ByVal value As String)
            m_strLaserModuleSerialNumber = value
        End Set
    End Property

    ''' <summary>
    ''' The time lock Dates are stored as given. Nothing here compares currentTime with warningTime
    ''' or endTime.
    ''' </summary>
    Public Property currentTime() As Date
        Get
            Return m_currentTime
        End Get
        Set(ByVal value As Date)
            m_currentTime = value
        End Set
    End Property

    Public Property warningTime() As Date
        Get
            Return m_warningTime
        End Get
        Set(ByVal value As Date)
            m_warningTime = value
        End Set
    End Property

    Public Property endTime() As Date
        Get
            Return m_endTime
        End Get
        Set(ByVal value As Date)
            m_endTime = value
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of the three time values.
    ''' </summary>
    Public Property timelock_locked() As Boolean
        Get
            Return m_timelock_locked
        End Get
        Set(ByVal value As Boolean)
            m_timelock_locked = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no link to simPeakDemand.
    ''' </summary>
    Public Property simMeanDemand() As Single
        Get
            Return m_simMeanDemand
        End Get
        Set(ByVal value As Single)
            m_simMeanDemand = value
        End Set
    End Property

    Public Property simPeakDemand() As Single
        Get
            Return m_simPeakDemand
        End Get
        Set(ByVal value As Single)
            m_simPeakDemand = value
        End Set
    End Property

    ''' <summary>
    ''' The members take the values 0 to 3 in the order listed. Reordering them changes the number
    ''' behind any state stored or compared as an integer.
    ''' </summary>
    Public Enum eLaserState
        cLaserOFF
        cLaserSTARTING
        cLaserSTANDBY
        cLaserON
    End Enum

    ''' <summary>
    ''' With no explicit values, the members take 0, 1 and 2 in order.
    ''' </summary>
    Enum eEPCMode
        cEPCOff
        cEPCAbsolute
        cEPCRelative
    End Enum

    ''' <summary>
    ''' CW through Sine take the values 0 to 3, and 4 to 9 are left unassigned. User_Defined_n
    ''' equals n + 9, so User_Defined_1 is 10 and User_Defined_50 is 59. Both output-shape mappings
    ''' depend on these values. GetDisplayTextFromOutputMode depends on the user defined names
    ''' ending in an underscore and a number.
    ''' </summary>
    Public Enum OutputMode
        ''' <summary>
        ''' CW is 0. External_Modulation and NoNewOP further down also equal 0.
        ''' </summary>
        CW
        Single_Sector_Pulse
        Fiber_Pierce
        Sine
        ''' <summary>
        ''' The explicit 10 starts the user defined range. Each following member is one more than
        ''' the previous one.
        ''' </summary>
        User_Defined_1 = 10
        ''' <summary>
        ''' 11, one more than User_Defined_1.
        ''' </summary>
        User_Defined_2
        User_Defined_3
        User_Defined_4
        User_Defined_5
        User_Defined_6
        User_Defined_7
        User_Defined_8
        User_Defined_9
        ''' <summary>
        ''' 19, following User_Defined_n = n + 9.
        ''' </summary>
        User_Defined_10
        User_Defined_11
        User_Defined_12
        User_Defined_13
        User_Defined_14
        User_Defined_15
        User_Defined_16
        User_Defined_17
        User_Defined_18
        User_Defined_19
        User_Defined_20
        User_Defined_21
        User_Defined_22
        User_Defined_23
        User_Defined_24
        User_Defined_25
        User_Defined_26
        User_Defined_27
        User_Defined_28
        User_Defined_29
        User_Defined_30
        User_Defined_31
        User_Defined_32
        User_Defined_33
        User_Defined_34
        User_Defined_35
        User_Defined_36
        User_Defined_37
        User_Defined_38
        User_Defined_39
        User_Defined_40
        User_Defined_41
        User_Defined_42
        User_Defined_43
        User_Defined_44
        User_Defined_45
        User_Defined_46
        User_Defined_47
        User_Defined_48
        User_Defined_49
        ''' <summary>
        ''' 59, the highest value in this enum.
        ''' </summary>
        User_Defined_50
        ''' <summary>
        ''' Other names the forms use for the user defined shapes, each pair bounding a Case range
        ''' that must take in all fifty of them, and the older editor's CW. Each shares the value of
        ''' the member it names, so the lists built from the enum pass over it (Distinct) and
        ''' GetDisplayTextFromOutputMode numbers the shapes from their values.
        ''' </summary>
        Fixed_Rep_Rate = User_Defined_1
        ''' <summary>
        ''' With duplicate values, Enum.ToString is not guaranteed to return any particular name for
        ''' them, so text for these values should come from GetDisplayTextFromOutputMode rather than
        ''' ToString.
        ''' </summary>
        VariPulse_Frequency_Control = User_Defined_50
        Pulse_Train_with_Intra_Pulse_Attenuation = User_Defined_1
        Pulse_Train_with_Profile_5_Intra_Pulse_Attenuation = User_Defined_50
        User_1_Output_Shape_Table = User_Defined_1
        User_10_Output_Shape_Table = User_Defined_50
        Analogue_Server = User_Defined_1
        Modulated_Square = User_Defined_50
        User_Profile_1 = User_Defined_1
        User_Profile_50 = User_Defined_50
        STARTDYNAMICUSER = User_Defined_1
        ENDDYNAMICUSER = User_Defined_50
        Pulse_Overlap = User_Defined_1
        Pulse_Sequence = User_Defined_50
        UserDefinedLaser = User_Defined_1
        SHM10kHz = User_Defined_50
        User_Shape_1 = User_Defined_1
        User_Shape_50 = User_Defined_50
        ''' <summary>
        ''' Because it equals CW, GetDisplayTextFromOutputMode returns the CW resource text for it.
        ''' </summary>
        External_Modulation = CW
        ''' <summary>
        ''' CW: the one output without pulses, so without an energy per pulse to record.
        ''' </summary>
        NoNewOP = CW
    End Enum

    ''' <summary>
    ''' Air is 0 and Water is 1.
    ''' </summary>
    Public Enum CoolingType
        ''' <summary>
        ''' Air is the default value of a CoolingType variable that has not been assigned.
        ''' </summary>
        Air
        Water
    End Enum

    ''' <summary>
    ''' Returns display text for an output mode. The four fixed modes use their own resource
    ''' strings. User defined modes use a shared prefix followed by the number taken from the member
    ''' name.
    ''' </summary>
    Public Function GetDisplayTextFromOutputMode(ByVal outputMode As OutputMode) As String
        ' Aliases share values, so each Case matches by value. External_Modulation and NoNewOP
        ' both go to the CW branch.
        Select Case outputMode
            Case OutputMode.CW
                ' Each fixed mode returns its own resource text, with no number attached.
                Return rs_modLaserDefs_CW
            Case OutputMode.Fiber_Pierce
                Return rs_modLaserDefs_Fiber_Pierce
            Case OutputMode.Sine
                Return rs_modLaserDefs_Sine
            Case OutputMode.Single_Sector_Pulse
                Return rs_modLaserDefs_Single_Sector_Pulse
            Case Else
                ' Only the user defined values reach this line: User_Defined_7 (16) gives 7. The
                ' number comes from the value, as other names share the values of User_Defined_1
                ' and User_Defined_50.
                Return rs_modLaserDefs_User_Defined_ & (outputMode - OutputMode.User_Defined_1 + 1)
        End Select
    End Function

    ''' <summary>
    ''' Turns a combo box index into an OutputMode value. The remap applies when the laser style is
    ''' 129 or 130, or when fibre pierce is disabled. The remap skips OutputMode.Fiber_Pierce (2)
    ''' and the unused values 4 to 9. In every other case the index is returned as it is, so 0 to 3
    ''' match CW through Sine directly.
    ''' </summary>
    Public Function GetOutputShapeFromCboOutputIndex(ByVal CboOutputIndex As Integer) As Integer
        ' Or is not short-circuit, so all three operands are read every time. clsLaserSpec must
        ' not be Nothing or this line throws NullReferenceException.
        If clsLaserSpec.byLaserStyle = 129 Or clsLaserSpec.byLaserStyle = 130 Or clsLaserSpec.booFibrePierceEnabled = False Then
            ' A negative index matches neither branch and comes back unchanged.
            If CboOutputIndex = 2 Then
                CboOutputIndex = CboOutputIndex + 1
            ElseIf CboOutputIndex >= 3 Then
                ' Index 3 becomes 10 (User_Defined_1), and index 52 becomes 59 (User_Defined_50).
                ' Indices 0 and 1 pass through unchanged, and index 2 became 3 (Sine) on the
                ' branch above.
                CboOutputIndex = CboOutputIndex + 7
            End If
        End If

        ' The result is an Integer, not an OutputMode. When the condition is false, index 2 comes
        ' back as 2, which is Fiber_Pierce.
        Return CboOutputIndex
    End Function

    ''' <summary>
    ''' Shifts a shape library ID down by one under the same style and fibre pierce condition as
    ''' GetOutputShapeFromCboOutputIndex. Otherwise the ID is returned unchanged.
    ''' </summary>
    Public Function GetOutputShapeFromclsShapeLibraryID(ByVal clsShapeLibraryID As Integer) As Integer
        ' The same three tests as in GetOutputShapeFromCboOutputIndex, and clsLaserSpec again must
        ' not be Nothing. A value of 130 matches even though LaserStyle has no member for it.
        If clsLaserSpec.byLaserStyle = 129 Or clsLaserSpec.byLaserStyle = 130 Or clsLaserSpec.booFibrePierceEnabled = False Then

            If clsShapeLibraryID >= 2 Then
                ' Example: 2 becomes 1 and 5 becomes 4. IDs 0 and 1 pass through unchanged, so 1
                ' and 2 both come out as 1 under this condition.
                clsShapeLibraryID = clsShapeLibraryID - 1
            End If
        End If
        ' When the condition is false, every ID comes back as given, including 2 and above.
        Return clsShapeLibraryID
    End Function

    ''' <summary>
    ''' Any value other than Air or Water returns an empty string rather than throwing.
    ''' </summary>
    Public Function GetDisplayTextFromCoolingType(ByVal coolingType As CoolingType) As String
        ' Matching is by value, so an Integer converted to CoolingType with value 1 returns the
        ' Water text.
        Select Case coolingType
            Case CoolingType.Air
                Return rs_modLaserDefs_Air
            Case CoolingType.Water
                Return rs_modLaserDefs_Water
            Case Else
                ' Also covers a value with no named member, for example CType(2, CoolingType).
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Laser styles by the number the laser reports in clsLaserSpec.byLaserStyle. HPFL is the
    ''' style whose builds carry the water-cooling rows; the others are styles of laser families
    ''' that no supported laser reports (0 to 4 and 128 to 130), so their branches never run.
    ''' </summary>
    Public Enum LaserStyle
        ''' <summary>
        ''' 129 is the first style value tested in both output-shape mappings.
        ''' </summary>
        HPFL = 129
        ''' <summary>
        ''' The values from 200 to 207 run one apart, starting with Lightbar.
        ''' </summary>
        Lightbar = 200
        RaptorMicro = 201
        LL1 = 202
        FRED1 = 203
        DIAMOND_CW_LASER = 204
        IPU_HF_HR_LASER = 205
        NTR_HG_HF_HE_LASER = 206
        NTR_HG_SY_HE_LASER = 207
    End Enum
    ''' <summary>
    ''' The styles 1 and 3 that may come without shutters and then use the PSU enable sequence.
    ''' </summary>
    Public Enum AllLaserStyles
        ''' <summary>
        ''' These values are plain style numbers, not bits, so they are compared with = and not
        ''' combined.
        ''' </summary>
        eRapid = 1
        eCompact = 3
    End Enum
    ''' <summary>
    ''' Bits of PrimaryCOMSStatus: 1 locked, 2 this client holds the primary (TCP/IP) control;
    ''' the others name the channel the laser powered up on. 0 is no connection.
    ''' </summary>
    Public Enum eCOMSStatus
        ''' <summary>
        ''' Zero means no bits are set, so testing it with And always gives 0. Compare the whole
        ''' status with = instead.
        ''' </summary>
        NOTCONNECTED = 0
        ''' <summary>
        ''' Each named value is a single bit: 2, 4, 8 and 16. For example, a status of 2 Or 8 = 10
        ''' has both TCPIP and RS232 set.
        ''' </summary>
        TCPIP = 2
        POWERUP = 4
        RS232 = 8
        RS422 = 16
    End Enum
    ''' <summary>
    ''' Indices of the watchdog combo boxes, whose items are inserted Enabled then Disabled.
    ''' </summary>
    Public Enum LaserWatchdogStatus
        ''' <summary>
        ''' The values match combo box positions, so a selected index converts to this enum
        ''' directly.
        ''' </summary>
        Enabled = 0
        Disabled = 1
    End Enum
    ''' <summary>
    ''' The active parameter set reads 0 while the laser is in safe mode.
    ''' </summary>
    Public Enum LaserActualStatus
        ''' <summary>
        ''' The only member, with value 0.
        ''' </summary>
        SystemActualSafeMode = 0
    End Enum
    Public Enum LaserBuildConfigNum
        ''' <summary>
        ''' The only member, with value 0.
        ''' </summary>
        DiodeOrig = 0
    End Enum
    ''' <summary>
    ''' Byte 0 of the trial period parameters holds the timelock enabled flag in bit 0.
    ''' </summary>
    Public Enum TPDataStruc
        ''' <summary>
        ''' Value 0, used as a byte position, not a flag value.
        ''' </summary>
        TPActive = 0
    End Enum
    Public Enum eShutters
        ''' <summary>
        ''' 0, the only named member.
        ''' </summary>
        None = 0
    End Enum
    ''' <summary>
    ''' Task names of the scheduler (BuildLaserMsgs methods) used to build command strings.
    ''' </summary>
    Public Class eCmdStrings
        ''' <summary>
        ''' A Const in a class is shared, so these are read as eCmdStrings.ReadVersionNumber without
        ''' creating an instance. Each value is the same text as its name.
        ''' </summary>
        Public Const ReadVersionNumber As String = "ReadVersionNumber"
        Public Const ReadShutterDiagnostics As String = "ReadShutterDiagnostics"
    End Class

End Module
