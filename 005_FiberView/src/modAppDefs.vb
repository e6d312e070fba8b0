' Holds the application's process-wide settings and status as module-level state. Enumerations
' number the display forms, access levels, languages, parameter modes, and program display and
' shutdown modes. A long run of properties each sits over its own private field. Because a VB
' module's members are shared, every form and class that reads one of these properties sees the
' value the last writer stored, and nothing here locks or orders those accesses. Nearly every
' property is a plain pass-through to its field; the eLanguage setter also switches the calling
' thread's formatting and UI cultures, and the indexed properties wrap fixed arrays that throw on
' indexes outside their bounds.
Option Explicit On
Option Strict Off

Imports System.Threading
Imports System.Globalization

''' <summary>
''' Members of a Module are implicitly Shared and usable unqualified across the project, so each
''' field below exists once per application domain and starts at its type's default unless an
''' initializer is shown.
''' </summary>
Module modAppDefs

    ''' <summary>
    ''' Only one member, so CycleTest is value 0 and is also what m_CurrentRepetitiveTest holds
    ''' before anything assigns it.
    ''' </summary>
    Enum eRepetitiveTests
        CycleTest
    End Enum

    ''' <summary>
    ''' Values are numbered from 0 in declaration order (System = 0, Parameters = 1, up to
    ''' ControllerLogs = 19), so inserting or reordering members changes the number of every later
    ''' form and of any value already stored as a number.
    ''' </summary>
    Public Enum eDisplayForms
        System
        Parameters
        ModuleStatus
        ''' <summary>
        ''' SystemOverview is 3; a default eDisplayForms field such as m_eRequiredForm reads as
        ''' System (0), not as this member.
        ''' </summary>
        SystemOverview
        ParameterEditor
        Vision
        ProcessCycleEditor
        Logs
        Maintenance
        SoakTest
        CycleTest
        PowerTest
        InterlockStatus
        SoftwareVersions
        CommunicationsMonitor
        MachineInterface
        AdvancedDiagnostics
        SystemStatus
        LaserModules
        ControllerLogs
    End Enum
    ''' <summary>
    ''' Numbered 0 to 3 in declaration order, WindowsClassic being the zero value a default field of
    ''' this type would hold.
    ''' </summary>
    Enum eWindowsThemes
        WindowsClassic
        XPBlue
        XPGreen
        XPSilver
    End Enum
    ''' <summary>
    ''' The four AccessLevel members take 0 to 3 in order, and the four short names that follow are
    ''' aliases with the same numbers, so Locked = AccessLevelLockout = 0 and Maintenance =
    ''' AccessLevelMaintenance = 3.
    ''' </summary>
    Enum eAccessLevels
        AccessLevelLockout
        AccessLevelOperator
        AccessLevelProgrammer
        AccessLevelMaintenance
        ''' <summary>
        ''' Assigning an earlier member gives the alias the same underlying value rather than a new
        ''' one, so comparing eAccessLevels.Locked with eAccessLevels.AccessLevelLockout yields
        ''' True.
        ''' </summary>
        Locked = AccessLevelLockout
        ''' <summary>
        ''' Square brackets are required because Operator is a reserved word in Visual Basic; the
        ''' member is still referred to as eAccessLevels.Operator.
        ''' </summary>
        [Operator] = AccessLevelOperator
        Programmer = AccessLevelProgrammer
        Maintenance = AccessLevelMaintenance
    End Enum
    ''' <summary>
    ''' Sets is 0 and Cycles is 1, so m_eRequiredParameterMode starts as Sets until something
    ''' assigns it.
    ''' </summary>
    Enum eParameterModes
        Sets
        Cycles
    End Enum
    ''' <summary>
    ''' English is 0 and Chinese is 6, with Japanese (5) ahead of Chinese; the eLanguage setter maps
    ''' each member to culture names explicitly, so the numeric order does not affect which culture
    ''' is chosen.
    ''' </summary>
    Enum eLanguages
        English
        German
        French
        Italian
        Spanish
        Japanese
        Chinese
    End Enum

    ''' <summary>
    ''' Advanced is 0 and so is the starting value of m_eProgramDisplayMode.
    ''' </summary>
    Enum eProgramDisplayModes
        Advanced
        SystemTray
        Basic
    End Enum
    ''' <summary>
    ''' ToDesktop is 0 and so is the starting value of m_eProgramShutDownMode.
    ''' </summary>
    Enum eProgramShutdownModes
        ToDesktop
        TurnOffPC
        ToSearch
    End Enum

    ''' <summary>
    ''' Initialized to 16 and never reassigned within the module.
    ''' </summary>
    Private m_intMaxParameterSetNameLength As Integer = 16    'Max. name length accepted by laser set name 
    ''' <summary>
    ''' ReadOnly with no setter, so callers can read the limit of 16 but cannot change it through
    ''' this property.
    ''' </summary>
    Public ReadOnly Property intMaxParameterSetNameLength() As Integer
        Get
            intMaxParameterSetNameLength = m_intMaxParameterSetNameLength
        End Get
    End Property

    ''' <summary>
    ''' Starts False like every Boolean field here that has no initializer.
    ''' </summary>
    Private m_booTestFlag1 As Boolean
    Public Property booTestFlag1() As Boolean
        Get
            booTestFlag1 = m_booTestFlag1
        End Get
        Set(ByVal Value As Boolean)
            m_booTestFlag1 = Value
        End Set
    End Property

    Private m_booTestFlag2 As Boolean
    Public Property booTestFlag2() As Boolean
        Get
            booTestFlag2 = m_booTestFlag2
        End Get
        Set(ByVal Value As Boolean)
            m_booTestFlag2 = Value
        End Set
    End Property

    ''' <summary>
    ''' The explicit False initializer matches the Boolean default and changes nothing at startup.
    ''' </summary>
    Private m_booMultipleInstancesOfFiberView As Boolean = False
    Public Property booMultipleInstancesOfFiberView() As Boolean
        Get
            booMultipleInstancesOfFiberView = m_booMultipleInstancesOfFiberView
        End Get
        Set(ByVal Value As Boolean)
            m_booMultipleInstancesOfFiberView = Value
        End Set
    End Property

    ''' <summary>
    ''' Byte limits the stored port number to 0 through 255; assigning a larger value fails at
    ''' conversion rather than wrapping.
    ''' </summary>
    Private m_bytLaserCommPort As Byte
    Public Property bytLaserCommPort() As Byte
        Get
            bytLaserCommPort = m_bytLaserCommPort
        End Get
        Set(ByVal Value As Byte)
            m_bytLaserCommPort = Value
        End Set
    End Property

    Private m_booCommsSchedulerOn As Boolean
    Public Property booCommsSchedulerOn() As Boolean
        Get
            booCommsSchedulerOn = m_booCommsSchedulerOn
        End Get
        Set(ByVal Value As Boolean)
            m_booCommsSchedulerOn = Value
        End Set
    End Property

    ''' <summary>
    ''' Long is a 64-bit integer, so any baud rate fits; it starts at 0 until assigned.
    ''' </summary>
    Private m_lonBaudRate As Long
    Public Property lonBaudRate() As Long
        Get
            lonBaudRate = m_lonBaudRate
        End Get
        Set(ByVal Value As Long)
            m_lonBaudRate = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as one String rather than a collection, so splitting it into individual rates is left
    ''' to whoever reads it; it starts as Nothing.
    ''' </summary>
    Private m_listSearchBaudRates As String
    Public Property listSearchBaudRates() As String
        Get
            listSearchBaudRates = m_listSearchBaudRates
        End Get
        Set(ByVal Value As String)
            m_listSearchBaudRates = Value
        End Set
    End Property

    Private m_SearchEthernetEnabled As Boolean
    Public Property SearchEthernetEnabled() As Boolean
        Get
            SearchEthernetEnabled = m_SearchEthernetEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_SearchEthernetEnabled = Value
        End Set
    End Property

    Private m_AutoConnectEnabled As Boolean
    Public Property AutoConnectEnabled() As Boolean
        Get
            AutoConnectEnabled = m_AutoConnectEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_AutoConnectEnabled = Value
        End Set
    End Property

    Private m_AutoConnectLastLaserEnabled As Boolean
    Public Property AutoConnectLastLaserEnabled() As Boolean
        Get
            AutoConnectLastLaserEnabled = m_AutoConnectLastLaserEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_AutoConnectLastLaserEnabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other String fields here, this one starts as an empty string, so reading
    ''' LastLaserDetails before any assignment returns "" rather than Nothing.
    ''' </summary>
    Private m_LastLaserDetails As String = ""
    Public Property LastLaserDetails() As String
        Get
            LastLaserDetails = m_LastLaserDetails
        End Get
        Set(ByVal Value As String)
            m_LastLaserDetails = Value
        End Set
    End Property

    Private m_booCommsTimeoutLoggingDisabled As Boolean
    Public Property booCommsTimeoutLoggingDisabled() As Boolean
        Get
            booCommsTimeoutLoggingDisabled = m_booCommsTimeoutLoggingDisabled
        End Get
        Set(ByVal Value As Boolean)
            m_booCommsTimeoutLoggingDisabled = Value
        End Set
    End Property

    Private m_booCommsErrorsLoggingDisabled As Boolean
    Public Property booCommsErrorsLoggingDisabled() As Boolean
        Get
            booCommsErrorsLoggingDisabled = m_booCommsErrorsLoggingDisabled
        End Get
        Set(ByVal Value As Boolean)
            m_booCommsErrorsLoggingDisabled = Value
        End Set
    End Property

    Private m_booCommsChecksumLoggingDisabled As Boolean
    Public Property booCommsChecksumLoggingDisabled() As Boolean
        Get
            booCommsChecksumLoggingDisabled = m_booCommsChecksumLoggingDisabled
        End Get
        Set(ByVal Value As Boolean)
            m_booCommsChecksumLoggingDisabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing, so code calling String members on strIPAddress before it is assigned
    ''' raises a NullReferenceException.
    ''' </summary>
    Private m_strIPAddress As String
    Public Property strIPAddress() As String
        Get
            strIPAddress = m_strIPAddress
        End Get
        Set(ByVal Value As String)
            m_strIPAddress = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer port number starting at 0; no range check is applied when it is set.
    ''' </summary>
    Private m_intEthernetRemotePort As Integer
    Public Property intEthernetRemotePort() As Integer
        Get
            intEthernetRemotePort = m_intEthernetRemotePort
        End Get
        Set(ByVal Value As Integer)
            m_intEthernetRemotePort = Value
        End Set
    End Property

    Private m_ReadLaserEthernetSettings As Boolean
    Public Property ReadLaserEthernetSettings() As Boolean
        Get
            ReadLaserEthernetSettings = m_ReadLaserEthernetSettings
        End Get
        Set(ByVal Value As Boolean)
            m_ReadLaserEthernetSettings = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts at the zero value of the external TypeOfLaserConnection enumeration, since no
    ''' initializer is given.
    ''' </summary>
    Private m_typeOfLaserCommunication As FLCONST2.LaserConstants.TypeOfLaserConnection
    Public Property typeOfLaserCommunication() As FLCONST2.LaserConstants.TypeOfLaserConnection
        Get
            typeOfLaserCommunication = m_typeOfLaserCommunication
        End Get
        Set(ByVal Value As FLCONST2.LaserConstants.TypeOfLaserConnection)
            m_typeOfLaserCommunication = Value
        End Set
    End Property

    ''' <summary>
    ''' The explicit 0 initializer yields the same zero value the enumeration field would hold by
    ''' default.
    ''' </summary>
    Private m_connectedTo As FLCONST2.LaserConstants.ConnectedTo = 0
    Public Property connectedTo() As FLCONST2.LaserConstants.ConnectedTo
        Get
            connectedTo = m_connectedTo
        End Get
        Set(ByVal Value As FLCONST2.LaserConstants.ConnectedTo)
            m_connectedTo = Value
        End Set
    End Property

    Private m_bootloaderSet As Boolean
    Public Property BootloaderSet() As Boolean
        Get
            BootloaderSet = m_bootloaderSet
        End Get
        Set(ByVal Value As Boolean)
            m_bootloaderSet = Value
        End Set
    End Property

    ''' <summary>
    ''' Despite the sho prefix this is a String, so alarm numbers are stored as text and start as
    ''' Nothing.
    ''' </summary>
    Private m_shoAlarmNum As String
    Public Property shoAlarmNum() As String
        Get
            shoAlarmNum = m_shoAlarmNum
        End Get
        Set(ByVal Value As String)
            m_shoAlarmNum = Value
        End Set
    End Property

    Private m_strAlarmText As String
    Public Property strAlarmText() As String
        Get
            strAlarmText = m_strAlarmText
        End Get
        Set(ByVal Value As String)
            m_strAlarmText = Value
        End Set
    End Property

    ''' <summary>
    ''' Short count starting at 0; nothing here ties it to how many entries of shoWarningNumbers or
    ''' strWarningTexts are filled.
    ''' </summary>
    Private m_shoNumberOfWarnings As Short
    Public Property shoNumberOfWarnings() As Short
        Get
            shoNumberOfWarnings = m_shoNumberOfWarnings
        End Get
        Set(ByVal Value As Short)
            m_shoNumberOfWarnings = Value
        End Set
    End Property

    ''' <summary>
    ''' New String(100) {} creates 101 elements indexed 0 to 100, each starting as Nothing;
    ''' shoWarningNumbers(100) is the last valid slot and shoWarningNumbers(101) throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private m_shoWarningNumbers() As String = New String(100) {}
    ''' <summary>
    ''' A parameterized property: each access reads or writes one slot of the shared array, and the
    ''' index is passed straight through without a bounds check of its own.
    ''' </summary>
    Public Property shoWarningNumbers(ByVal shoArrayIndex As Integer) As String
        Get
            shoWarningNumbers = m_shoWarningNumbers(shoArrayIndex)
        End Get
        Set(ByVal Value As String)
            m_shoWarningNumbers(shoArrayIndex) = Value
        End Set
    End Property

    Private m_shoWarningNumber As String
    Public Property shoWarningNumber() As String
        Get
            shoWarningNumber = m_shoWarningNumber
        End Get
        Set(ByVal Value As String)
            m_shoWarningNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' Same shape as m_shoWarningNumbers: 101 String slots, indexes 0 to 100, each starting as
    ''' Nothing.
    ''' </summary>
    Private m_strWarningTexts() As String = New String(100) {}
    ''' <summary>
    ''' Reads and writes one slot per call; an index below 0 or above 100 throws
    ''' IndexOutOfRangeException from the array access.
    ''' </summary>
    Public Property strWarningTexts(ByVal shoArrayIndex As Integer) As String
        Get
            strWarningTexts = m_strWarningTexts(shoArrayIndex)
        End Get
        Set(ByVal Value As String)
            m_strWarningTexts(shoArrayIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' A single String separate from the indexed strWarningTexts array; setting one does not update
    ''' the other.
    ''' </summary>
    Private m_warningTexts As String
    Public Property WarningTexts() As String
        Get
            WarningTexts = m_warningTexts
        End Get
        Set(ByVal Value As String)
            m_warningTexts = Value
        End Set
    End Property

    Private m_strWarningText As String
    Public Property strWarningText() As String
        Get
            strWarningText = m_strWarningText
        End Get
        Set(ByVal Value As String)
            m_strWarningText = Value
        End Set
    End Property

    ''' <summary>
    ''' Short event number starting at 0, while the alarm and warning numbers above are Strings.
    ''' </summary>
    Private m_shoEventNum As Short
    Public Property shoEventNum() As Short
        Get
            shoEventNum = m_shoEventNum
        End Get
        Set(ByVal Value As Short)
            m_shoEventNum = Value
        End Set
    End Property

    Private m_strEventText As String
    Public Property strEventText() As String
        Get
            strEventText = m_strEventText
        End Get
        Set(ByVal Value As String)
            m_strEventText = Value
        End Set
    End Property

    Private m_strMaintText As String
    Public Property strMaintText() As String
        Get
            strMaintText = m_strMaintText
        End Get
        Set(ByVal Value As String)
            m_strMaintText = Value
        End Set
    End Property

    ''' <summary>
    ''' Short starting at 0; stored independently of shoEventNum, with its own two text fields
    ''' below.
    ''' </summary>
    Private m_shoSystemEventNum As Short
    Public Property shoSystemEventNum() As Short
        Get
            shoSystemEventNum = m_shoSystemEventNum
        End Get
        Set(ByVal Value As Short)
            m_shoSystemEventNum = Value
        End Set
    End Property

    Private m_strSystemEventText1 As String
    Public Property strSystemEventText1() As String
        Get
            strSystemEventText1 = m_strSystemEventText1
        End Get
        Set(ByVal Value As String)
            m_strSystemEventText1 = Value
        End Set
    End Property

    Private m_strSystemEventText2 As String
    Public Property strSystemEventText2() As String
        Get
            strSystemEventText2 = m_strSystemEventText2
        End Get
        Set(ByVal Value As String)
            m_strSystemEventText2 = Value
        End Set
    End Property

    Private m_booAlarmReportingDisabled As Boolean
    Public Property booAlarmReportingDisabled() As Boolean
        Get
            booAlarmReportingDisabled = m_booAlarmReportingDisabled
        End Get
        Set(ByVal Value As Boolean)
            m_booAlarmReportingDisabled = Value
        End Set
    End Property

    Private m_booEventReportingDisabled As Boolean
    Public Property booEventReportingDisabled() As Boolean
        Get
            booEventReportingDisabled = m_booEventReportingDisabled
        End Get
        Set(ByVal Value As Boolean)
            m_booEventReportingDisabled = Value
        End Set
    End Property

    Private m_booWarningReportingDisabled As Boolean
    Public Property booWarningReportingDisabled() As Boolean
        Get
            booWarningReportingDisabled = m_booWarningReportingDisabled
        End Get
        Set(ByVal Value As Boolean)
            m_booWarningReportingDisabled = Value
        End Set
    End Property

    Private m_booDiodeCalibrationWarningEnabled As Boolean
    Public Property booDiodeCalibrationWarningEnabled() As Boolean
        Get
            booDiodeCalibrationWarningEnabled = m_booDiodeCalibrationWarningEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_booDiodeCalibrationWarningEnabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Whole days only, as an Integer starting at 0; no lower or upper bound is enforced when it is
    ''' set.
    ''' </summary>
    Private m_intDaysAllowedBetweenDiodeCalibrations As Integer
    Public Property intDaysAllowedBetweenDiodeCalibrations() As Integer
        Get
            intDaysAllowedBetweenDiodeCalibrations = m_intDaysAllowedBetweenDiodeCalibrations
        End Get
        Set(ByVal Value As Integer)
            m_intDaysAllowedBetweenDiodeCalibrations = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts at the zero value of the external LaserControlZones enumeration.
    ''' </summary>
    Private m_eWarningZone As FLCONST2.LaserConstants.LaserControlZones
    Public Property eWarningZone() As FLCONST2.LaserConstants.LaserControlZones
        Get
            eWarningZone = m_eWarningZone
        End Get
        Set(ByVal Value As FLCONST2.LaserConstants.LaserControlZones)
            m_eWarningZone = Value
        End Set
    End Property

    Private m_booLogKeyMetricsWhenAlarmsOccur As Boolean
    Public Property booLogKeyMetricsWhenAlarmsOccur() As Boolean
        Get
            booLogKeyMetricsWhenAlarmsOccur = m_booLogKeyMetricsWhenAlarmsOccur
        End Get
        Set(ByVal Value As Boolean)
            m_booLogKeyMetricsWhenAlarmsOccur = Value
        End Set
    End Property

    Private m_booLaserSetUpDone As Boolean
    Public Property booLaserSetUpDone() As Boolean
        Get
            booLaserSetUpDone = m_booLaserSetUpDone
        End Get
        Set(ByVal Value As Boolean)
            m_booLaserSetUpDone = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts False, so no form actions count as pending until a writer sets it.
    ''' </summary>
    Private m_booFormActionsPending As Boolean   'Focus change notification flags
    Public Property booFormActionsPending() As Boolean
        Get
            booFormActionsPending = m_booFormActionsPending
        End Get
        Set(ByVal Value As Boolean)
            m_booFormActionsPending = Value
        End Set
    End Property

    Private m_booActiveProcessCycleHasChanged As Boolean  'Notification that Active process cycle has changed
    Public Property booActiveProcessCycleHasChanged() As Boolean
        Get
            booActiveProcessCycleHasChanged = m_booActiveProcessCycleHasChanged
        End Get
        Set(ByVal Value As Boolean)
            m_booActiveProcessCycleHasChanged = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of booActiveProcessCycleHasChanged and booProcessCycleIsActive; setting one of
    ''' these flags does not change the others.
    ''' </summary>
    Private m_booForcedLoadOfActiveProcessCycleInProgress As Boolean
    Public Property booForcedLoadOfActiveProcessCycleInProgress() As Boolean
        Get
            booForcedLoadOfActiveProcessCycleInProgress = m_booForcedLoadOfActiveProcessCycleInProgress
        End Get
        Set(ByVal Value As Boolean)
            m_booForcedLoadOfActiveProcessCycleInProgress = Value
        End Set
    End Property

    Private m_booProcessCycleIsActive As Boolean
    Public Property booProcessCycleIsActive() As Boolean
        Get
            booProcessCycleIsActive = m_booProcessCycleIsActive
        End Get
        Set(ByVal Value As Boolean)
            m_booProcessCycleIsActive = Value
        End Set
    End Property

    Private m_booSwitchFormRequest As Boolean
    Public Property booSwitchFormRequest() As Boolean
        Get
            booSwitchFormRequest = m_booSwitchFormRequest
        End Get
        Set(ByVal Value As Boolean)
            m_booSwitchFormRequest = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to eDisplayForms.System (0) until assigned, so a reader that checks
    ''' booSwitchFormRequest before any form is chosen sees System.
    ''' </summary>
    Private m_eRequiredForm As eDisplayForms
    Public Property eRequiredForm() As eDisplayForms
        Get
            eRequiredForm = m_eRequiredForm
        End Get
        Set(ByVal Value As eDisplayForms)
            m_eRequiredForm = Value
        End Set
    End Property

    Private m_booSwitchParameterModeRequest As Boolean
    Public Property booSwitchParameterModeRequest() As Boolean
        Get
            booSwitchParameterModeRequest = m_booSwitchParameterModeRequest
        End Get
        Set(ByVal Value As Boolean)
            m_booSwitchParameterModeRequest = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to eParameterModes.Sets (0).
    ''' </summary>
    Private m_eRequiredParameterMode As eParameterModes
    Public Property eRequiredParameterMode() As eParameterModes
        Get
            eRequiredParameterMode = m_eRequiredParameterMode
        End Get
        Set(ByVal Value As eParameterModes)
            m_eRequiredParameterMode = Value
        End Set
    End Property

    Private m_booSuppressLostCommunicationsMessages As Boolean
    Public Property booSuppressLostCommunicationsMessages() As Boolean
        Get
            booSuppressLostCommunicationsMessages = m_booSuppressLostCommunicationsMessages
        End Get
        Set(ByVal Value As Boolean)
            m_booSuppressLostCommunicationsMessages = Value
        End Set
    End Property

    Private m_booSuppressDiodeCalibrationWarning As Boolean
    Public Property booSuppressDiodeCalibrationWarning() As Boolean
        Get
            booSuppressDiodeCalibrationWarning = m_booSuppressDiodeCalibrationWarning
        End Get
        Set(ByVal Value As Boolean)
            m_booSuppressDiodeCalibrationWarning = Value
        End Set
    End Property

    Private m_booExitMainBackToSearch As Boolean
    Public Property booExitMainBackToSearch() As Boolean
        Get
            booExitMainBackToSearch = m_booExitMainBackToSearch
        End Get
        Set(ByVal Value As Boolean)
            m_booExitMainBackToSearch = Value
        End Set
    End Property

    ''' <summary>
    ''' The three loading flags are separate fields; more than one can be True at once since nothing
    ''' here makes them exclusive.
    ''' </summary>
    Private m_booLoadingParameterSet As Boolean
    Public Property booLoadingParameterSet() As Boolean
        Get
            booLoadingParameterSet = m_booLoadingParameterSet
        End Get
        Set(ByVal Value As Boolean)
            m_booLoadingParameterSet = Value
        End Set
    End Property

    Private m_booLoadingProcessCycleData As Boolean
    Public Property booLoadingProcessCycleData() As Boolean
        Get
            booLoadingProcessCycleData = m_booLoadingProcessCycleData
        End Get
        Set(ByVal Value As Boolean)
            m_booLoadingProcessCycleData = Value
        End Set
    End Property

    Private m_booLoadingUserDefinedShapeData As Boolean
    Public Property booLoadingUserDefinedShapeData() As Boolean
        Get
            booLoadingUserDefinedShapeData = m_booLoadingUserDefinedShapeData
        End Get
        Set(ByVal Value As Boolean)
            m_booLoadingUserDefinedShapeData = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds a parameter set number as an Integer starting at 0, so 0 is what a reader sees before
    ''' any number is recorded.
    ''' </summary>
    Private m_intThisParameterSetNumberTimingDataHasChanged As Integer
    Public Property intThisParameterSetNumberTimingDataHasChanged() As Integer
        Get
            intThisParameterSetNumberTimingDataHasChanged = m_intThisParameterSetNumberTimingDataHasChanged
        End Get
        Set(ByVal Value As Integer)
            m_intThisParameterSetNumberTimingDataHasChanged = Value
        End Set
    End Property

    Private m_booLaserStatusDataHasChanged As Boolean
    Public Property booLaserStatusDataHasChanged() As Boolean
        Get
            booLaserStatusDataHasChanged = m_booLaserStatusDataHasChanged
        End Get
        Set(ByVal Value As Boolean)
            m_booLaserStatusDataHasChanged = Value
        End Set
    End Property

    Private m_booShutDownSHUIWithoutSavingChanges As Boolean
    Public Property booShutDownSHUIWithoutSavingChanges() As Boolean
        Get
            booShutDownSHUIWithoutSavingChanges = m_booShutDownSHUIWithoutSavingChanges
        End Get
        Set(ByVal Value As Boolean)
            m_booShutDownSHUIWithoutSavingChanges = Value
        End Set
    End Property

    Private m_booSuspendLibraryShapeDataDisplay As Boolean
    Public Property booSuspendLibraryShapeDataDisplay() As Boolean
        Get
            booSuspendLibraryShapeDataDisplay = m_booSuspendLibraryShapeDataDisplay
        End Get
        Set(ByVal Value As Boolean)
            m_booSuspendLibraryShapeDataDisplay = Value
        End Set
    End Property

    ''' <summary>
    ''' The list is created when the module initializes, so the getter returns a non-Nothing empty
    ''' list until replaced.
    ''' </summary>
    Private m_graphrMonitorRangesMax As New List(Of Integer)
    ''' <summary>
    ''' The getter hands out the same List instance each time, so Add or Clear on the returned list
    ''' changes the shared ranges; the setter swaps in a different list, and setting Nothing makes
    ''' later reads return Nothing.
    ''' </summary>
    Public Property GraphMonitorRangesMax() As List(Of Integer)
        Get
            GraphMonitorRangesMax = m_graphrMonitorRangesMax
        End Get
        Set(ByVal Value As List(Of Integer))
            m_graphrMonitorRangesMax = Value
        End Set
    End Property

    ''' <summary>
    ''' A separate list from the maximum ranges; nothing here keeps the two lists the same length or
    ''' in step.
    ''' </summary>
    Private m_GraphMonitorRangesMin As New List(Of Integer)
    Public Property GraphMonitorRangesMin() As List(Of Integer)
        Get
            GraphMonitorRangesMin = m_GraphMonitorRangesMin
        End Get
        Set(ByVal Value As List(Of Integer))
            m_GraphMonitorRangesMin = Value
        End Set
    End Property

    Private m_booSimulatorOn As Boolean
    Public Property booSimulatorOn() As Boolean
        Get
            booSimulatorOn = m_booSimulatorOn
        End Get
        Set(ByVal Value As Boolean)
            m_booSimulatorOn = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing, so code that reads it before any simulation name is stored gets Nothing
    ''' rather than an empty string.
    ''' </summary>
    Private m_strLastSimulation As String
    Public Property strLastSimulation() As String
        Get
            strLastSimulation = m_strLastSimulation
        End Get
        Set(ByVal Value As String)
            m_strLastSimulation = Value
        End Set
    End Property

    ''' <summary>
    ''' A clsShutterControl instance is constructed during module initialization and exposed through
    ''' the shutterControl property further down.
    ''' </summary>
    Private m_shutterControl As New clsShutterControl

    Private m_strApplicationFileFolder As String
    Public Property strApplicationFileFolder() As String
        Get
            strApplicationFileFolder = m_strApplicationFileFolder
        End Get
        Set(ByVal Value As String)
            m_strApplicationFileFolder = Value
        End Set
    End Property

    'Passwords and access levels for various forms related function
    Private m_strLockoutPassword As String
    ''' <summary>
    ''' The four password fields start as Nothing until assigned.
    ''' </summary>
    Public Property strLockoutPassword() As String
        Get
            strLockoutPassword = m_strLockoutPassword
        End Get
        Set(ByVal Value As String)
            m_strLockoutPassword = Value
        End Set
    End Property

    Private m_strOperatorPassword As String
    Public Property strOperatorPassword() As String
        Get
            strOperatorPassword = m_strOperatorPassword
        End Get
        Set(ByVal Value As String)
            m_strOperatorPassword = Value
        End Set
    End Property

    Private m_strProgrammerPassword As String
    Public Property strProgrammerPassword() As String
        Get
            strProgrammerPassword = m_strProgrammerPassword
        End Get
        Set(ByVal Value As String)
            m_strProgrammerPassword = Value
        End Set
    End Property

    Private m_strMaintenancePassword As String
    Public Property strMaintenancePassword() As String
        Get
            strMaintenancePassword = m_strMaintenancePassword
        End Get
        Set(ByVal Value As String)
            m_strMaintenancePassword = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as Short rather than eAccessLevels; its starting value 0 equals AccessLevelLockout,
    ''' and with Option Strict Off an eAccessLevels value can be assigned to it without an explicit
    ''' conversion.
    ''' </summary>
    Private m_shoCurrentAccessLevel As Short
    Public Property shoCurrentAccessLevel() As Short
        Get
            shoCurrentAccessLevel = m_shoCurrentAccessLevel
        End Get
        Set(ByVal Value As Short)
            m_shoCurrentAccessLevel = Value
        End Set
    End Property

    Private m_booSoundEnabled As Boolean
    Public Property booSoundEnabled() As Boolean
        Get
            booSoundEnabled = m_booSoundEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_booSoundEnabled = Value
        End Set
    End Property

    Private m_strVideoSource As String
    Public Property strVideoSource() As String
        Get
            strVideoSource = m_strVideoSource
        End Get
        Set(ByVal Value As String)
            m_strVideoSource = Value
        End Set
    End Property

    Private m_booAllowHotkeyOff As Boolean
    Public Property booAllowHotkeyOff() As Boolean
        Get
            booAllowHotkeyOff = m_booAllowHotkeyOff
        End Get
        Set(ByVal Value As Boolean)
            m_booAllowHotkeyOff = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts at Keys.None, the zero value of System.Windows.Forms.Keys.
    ''' </summary>
    Private m_keyOffHotkey As System.Windows.Forms.Keys
    Public Property keyOffHotkey() As System.Windows.Forms.Keys
        Get
            keyOffHotkey = m_keyOffHotkey
        End Get
        Set(ByVal Value As System.Windows.Forms.Keys)
            m_keyOffHotkey = Value
        End Set
    End Property

    Private m_booVisionEnabled As Boolean
    Public Property booVisionEnabled() As Boolean
        Get
            booVisionEnabled = m_booVisionEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_booVisionEnabled = Value
        End Set
    End Property

    Private m_booVisionHardwareFitted As Boolean
    Public Property booVisionHardwareFitted() As Boolean
        Get
            booVisionHardwareFitted = m_booVisionHardwareFitted
        End Get
        Set(ByVal Value As Boolean)
            m_booVisionHardwareFitted = Value
        End Set
    End Property

    ''' <summary>
    ''' Brightness and contrast are Shorts starting at 0, with no range applied when they are set.
    ''' </summary>
    Private m_shoVisionBrightness As Short
    Public Property shoVisionBrightness() As Short
        Get
            shoVisionBrightness = m_shoVisionBrightness
        End Get
        Set(ByVal Value As Short)
            m_shoVisionBrightness = Value
        End Set
    End Property

    Private m_shoVisionContrast As Short
    Public Property shoVisionContrast() As Short
        Get
            shoVisionContrast = m_shoVisionContrast
        End Get
        Set(ByVal Value As Short)
            m_shoVisionContrast = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer pixels per millimetre, so a calibration such as 12.7 cannot be held exactly;
    ''' assigning it with Option Strict Off rounds to 13.
    ''' </summary>
    Private m_intVisionXCalibrationPxPerMM As Integer
    Public Property intVisionXCalibrationPxPerMM() As Integer
        Get
            intVisionXCalibrationPxPerMM = m_intVisionXCalibrationPxPerMM
        End Get
        Set(ByVal Value As Integer)
            m_intVisionXCalibrationPxPerMM = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept separately from the X calibration, so the two axes can hold different scales.
    ''' </summary>
    Private m_intVisionYCalibrationPxPerMM As Integer
    Public Property intVisionYCalibrationPxPerMM() As Integer
        Get
            intVisionYCalibrationPxPerMM = m_intVisionYCalibrationPxPerMM
        End Get
        Set(ByVal Value As Integer)
            m_intVisionYCalibrationPxPerMM = Value
        End Set
    End Property

    Private m_shoVisionFormat As Short
    Public Property shoVisionFormat() As Short
        Get
            shoVisionFormat = m_shoVisionFormat
        End Get
        Set(ByVal Value As Short)
            m_shoVisionFormat = Value
        End Set
    End Property

    Private m_booDisplayVisionMeasurementsInMm As Boolean
    Public Property booDisplayVisionMeasurementsInMm() As Boolean
        Get
            booDisplayVisionMeasurementsInMm = m_booDisplayVisionMeasurementsInMm
        End Get
        Set(ByVal Value As Boolean)
            m_booDisplayVisionMeasurementsInMm = Value
        End Set
    End Property

    ''' <summary>
    ''' The horizontal and vertical cross-wire positions are independent Shorts starting at 0.
    ''' </summary>
    Private m_shoCrossWireHPosition As Short
    Public Property shoCrossWireHPosition() As Short
        Get
            shoCrossWireHPosition = m_shoCrossWireHPosition
        End Get
        Set(ByVal Value As Short)
            m_shoCrossWireHPosition = Value
        End Set
    End Property

    Private m_shoCrossWireVPosition As Short
    Public Property shoCrossWireVPosition() As Short
        Get
            shoCrossWireVPosition = m_shoCrossWireVPosition
        End Get
        Set(ByVal Value As Short)
            m_shoCrossWireVPosition = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts False, so the cross wires read as unlocked until a writer sets this.
    ''' </summary>
    Private m_bCrossWiresLocked As Boolean
    Public Property bCrossWiresLocked() As Boolean
        Get
            bCrossWiresLocked = m_bCrossWiresLocked
        End Get
        Set(ByVal Value As Boolean)
            m_bCrossWiresLocked = Value
        End Set
    End Property

    Private m_booPowerUpInRemote As Boolean
    Public Property booPowerUpInRemote() As Boolean
        Get
            booPowerUpInRemote = m_booPowerUpInRemote
        End Get
        Set(ByVal Value As Boolean)
            m_booPowerUpInRemote = Value
        End Set
    End Property

    Private m_booPowerUpInLastState As Boolean
    Public Property booPowerUpInLastState() As Boolean
        Get
            booPowerUpInLastState = m_booPowerUpInLastState
        End Get
        Set(ByVal Value As Boolean)
            m_booPowerUpInLastState = Value
        End Set
    End Property

    Private m_booLastSimulationControlMode As Boolean
    Public Property booLastSimulationControlMode() As Boolean
        Get
            booLastSimulationControlMode = m_booLastSimulationControlMode
        End Get
        Set(ByVal Value As Boolean)
            m_booLastSimulationControlMode = Value
        End Set
    End Property

    Private m_eProgramDisplayMode As eProgramDisplayModes
    Public Property eProgramDisplayMode() As eProgramDisplayModes
        Get
            eProgramDisplayMode = m_eProgramDisplayMode
        End Get
        Set(ByVal Value As eProgramDisplayModes)
            m_eProgramDisplayMode = Value
        End Set
    End Property

    ''' <summary>
    ''' A Color structure starts as Color.Empty, which is not the same as a black or transparent
    ''' colour set explicitly.
    ''' </summary>
    Private m_currentFormTextColor As Color
    Public Property currentFormTextColor() As Color
        Get
            currentFormTextColor = m_currentFormTextColor
        End Get
        Set(ByVal Value As Color)
            m_currentFormTextColor = Value
        End Set
    End Property

    Private m_eProgramShutDownMode As eProgramShutdownModes
    Public Property eProgramShutDownMode() As eProgramShutdownModes
        Get
            eProgramShutDownMode = m_eProgramShutDownMode
        End Get
        Set(ByVal Value As eProgramShutdownModes)
            m_eProgramShutDownMode = Value
        End Set
    End Property

    Private m_booDisableParameterEditingInRemote As Boolean
    Public Property booDisableParameterEditingInRemote() As Boolean
        Get
            booDisableParameterEditingInRemote = m_booDisableParameterEditingInRemote
        End Get
        Set(ByVal Value As Boolean)
            m_booDisableParameterEditingInRemote = Value
        End Set
    End Property

    Private m_booAllowUserToEnterParameterValues As Boolean
    Public Property booAllowUserToEnterParameterValues() As Boolean
        Get
            booAllowUserToEnterParameterValues = m_booAllowUserToEnterParameterValues
        End Get
        Set(ByVal Value As Boolean)
            m_booAllowUserToEnterParameterValues = Value
        End Set
    End Property

    Private m_strDataDisplay As String
    Public Property strDataDisplay() As String
        Get
            strDataDisplay = m_strDataDisplay
        End Get
        Set(ByVal Value As String)
            m_strDataDisplay = Value
        End Set
    End Property

    ''' <summary>
    ''' The decimal-place setting is held as text rather than a number; both display strings start
    ''' as Nothing.
    ''' </summary>
    Private m_strWattsDisplayDecimalPlace As String
    Public Property strWattsDisplayDecimalPlace() As String
        Get
            strWattsDisplayDecimalPlace = m_strWattsDisplayDecimalPlace
        End Get
        Set(ByVal Value As String)
            m_strWattsDisplayDecimalPlace = Value
        End Set
    End Property

    Private m_strJoulesDisplayDecimalPlace As String
    Public Property strJoulesDisplayDecimalPlace() As String
        Get
            strJoulesDisplayDecimalPlace = m_strJoulesDisplayDecimalPlace
        End Get
        Set(ByVal Value As String)
            m_strJoulesDisplayDecimalPlace = Value
        End Set
    End Property

    ''' <summary>
    ''' The field behind this property is created at module initialization, so the getter returns
    ''' that shared instance until the setter replaces it.
    ''' </summary>
    Public Property shutterControl() As clsShutterControl
        Get
            shutterControl = m_shutterControl
        End Get
        Set(ByVal Value As clsShutterControl)
            m_shutterControl = Value
        End Set
    End Property

    Private m_eLanguage As eLanguages
    ''' <summary>
    ''' Besides storing the language, the setter changes cultures on the calling thread only; other
    ''' threads keep whatever cultures they had.
    ''' </summary>
    Public Property eLanguage() As eLanguages
        Get
            eLanguage = m_eLanguage
        End Get
        Set(ByVal Value As eLanguages)
            ' Stored before the culture names are worked out, so the getter reports the new
            ' language once the setter has begun.
            m_eLanguage = Value

            ' CultString is the culture for resource lookup and localCultString the one for number
            ' and date formatting; localCultString stays empty unless a language needs a different
            ' formatting culture.
            Dim CultString As String = ""
            Dim localCultString As String = ""
            ' Each known language maps to one specific culture name; Japanese is the only case
            ' that fills both names.
            Select Case Value
                Case eLanguages.English
                    CultString = "en-GB" 'Specific culture text
                Case eLanguages.German
                    CultString = "de-DE" 'Specific culture text
                Case eLanguages.French
                    CultString = "fr-FR" 'Specific culture text

                Case eLanguages.Italian
                    CultString = "it-IT" 'Specific culture text

                Case eLanguages.Spanish
                    CultString = "es-ES" 'Specific culture text

                ' Chinese is checked before Japanese here although Japanese precedes it in the
                ' enumeration; Select Case matches by value, so the order of Case clauses does not
                ' change the result.
                Case eLanguages.Chinese
                    CultString = "zh-CN" 'Specific culture text

                Case eLanguages.Japanese
                    ' The UI culture is the neutral "ja", while formatting uses the specific
                    ' "ja-JP" so number and date formats come from a specific regional culture.
                    CultString = "ja" 'Specific culture lanhuage translation text
                    localCultString = "ja-JP" 'Specific culture text - local decimal separator

                ' Catches any value outside 0 to 6, for example CType(9, eLanguages), and falls
                ' back to the same culture as English.
                Case Else
                    CultString = "en-GB" 'Specific culture text
            End Select

            ' Makes formatting follow the UI culture whenever no separate one was chosen; for
            ' German both become "de-DE", while Japanese keeps "ja-JP".
            If localCultString = "" Then localCultString = CultString
            ' CurrentCulture controls number, date and currency formatting and parsing on this
            ' thread, so values formatted afterwards use that culture's decimal separator.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(localCultString)
            ' CurrentUICulture decides which localized resources the ResourceManager looks up for
            ' this thread; it is set after CurrentCulture, and the order has no effect on the
            ' result.
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(CultString)

        End Set
    End Property

    Private m_CurrentRepetitiveTest As eRepetitiveTests
    Public Property CurrentRepetitiveTest() As eRepetitiveTests
        Get
            CurrentRepetitiveTest = m_CurrentRepetitiveTest
        End Get
        Set(ByVal Value As eRepetitiveTests)
            m_CurrentRepetitiveTest = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of RepetitiveTestCyclesRequired; both can be set at once, and nothing here
    ''' decides which one a reader honours.
    ''' </summary>
    Private m_RunRepetitiveTestIndefinitely As Boolean
    Public Property RunRepetitiveTestIndefinitely() As Boolean
        Get
            RunRepetitiveTestIndefinitely = m_RunRepetitiveTestIndefinitely
        End Get
        Set(ByVal Value As Boolean)
            m_RunRepetitiveTestIndefinitely = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer cycle count starting at 0; no minimum or maximum is enforced when it is set.
    ''' </summary>
    Private m_RepetitiveTestCyclesRequired As Integer
    Public Property RepetitiveTestCyclesRequired() As Integer
        Get
            RepetitiveTestCyclesRequired = m_RepetitiveTestCyclesRequired
        End Get
        Set(ByVal Value As Integer)
            m_RepetitiveTestCyclesRequired = Value
        End Set
    End Property

    ''' <summary>
    ''' Byte limits the library shape number to 0 through 255.
    ''' </summary>
    Private m_bytRequiredLibraryShapeNumber As Byte
    Public Property bytRequiredLibraryShapeNumber() As Byte
        Get
            bytRequiredLibraryShapeNumber = m_bytRequiredLibraryShapeNumber
        End Get
        Set(ByVal Value As Byte)
            m_bytRequiredLibraryShapeNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' Byte limits the process cycle number to 0 through 255.
    ''' </summary>
    Private m_bytRequiredProcessCycleNumber As Byte
    Public Property bytRequiredProcessCycleNumber() As Byte
        Get
            bytRequiredProcessCycleNumber = m_bytRequiredProcessCycleNumber
        End Get
        Set(ByVal Value As Byte)
            m_bytRequiredProcessCycleNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' Single-precision value starting at 0.
    ''' </summary>
    Private m_sinMeanCurrentDemandResidue As Single
    Public Property sinMeanCurrentDemandResidue() As Single
        'Holds "left over" fractions of current demand average
        'calculations in similator mode between cyclic calculation of current demand
        Get
            sinMeanCurrentDemandResidue = m_sinMeanCurrentDemandResidue
        End Get
        Set(ByVal Value As Single)
            m_sinMeanCurrentDemandResidue = Value
        End Set
    End Property

    ''' <summary>
    ''' Separate from the residue itself, so a residue can be stored while this flag is False.
    ''' </summary>
    Private m_booUseResiduesWhenCalculatingMeanCurrentDemands As Boolean
    Public Property booUseResiduesWhenCalculatingMeanCurrentDemands() As Boolean
        Get
            booUseResiduesWhenCalculatingMeanCurrentDemands = m_booUseResiduesWhenCalculatingMeanCurrentDemands
        End Get
        Set(ByVal Value As Boolean)
            m_booUseResiduesWhenCalculatingMeanCurrentDemands = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from the mean residue so the two running remainders do not mix.
    ''' </summary>
    Private m_sinPeakCurrentDemandResidue As Single
    Public Property sinPeakCurrentDemandResidue() As Single
        'Holds "left over" fractions of current demand average
        'calculations in similator mode between cyclic calculation of current demand
        Get
            sinPeakCurrentDemandResidue = m_sinPeakCurrentDemandResidue
        End Get
        Set(ByVal Value As Single)
            m_sinPeakCurrentDemandResidue = Value
        End Set
    End Property

    Private m_booUseResiduesWhenCalculatingPeakCurrentDemands As Boolean
    Public Property booUseResiduesWhenCalculatingPeakCurrentDemands() As Boolean
        Get
            booUseResiduesWhenCalculatingPeakCurrentDemands = m_booUseResiduesWhenCalculatingPeakCurrentDemands
        End Get
        Set(ByVal Value As Boolean)
            m_booUseResiduesWhenCalculatingPeakCurrentDemands = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts False, as does booScannerFitted below.
    ''' </summary>
    Private m_booDisplayDiodeLifeMeter As Boolean
    Public Property booDisplayDiodeLifeMeter() As Boolean
        Get
            booDisplayDiodeLifeMeter = m_booDisplayDiodeLifeMeter
        End Get
        Set(ByVal Value As Boolean)
            m_booDisplayDiodeLifeMeter = Value
        End Set
    End Property

    Private m_booScannerFitted As Boolean
    Public Property booScannerFitted() As Boolean
        Get
            booScannerFitted = m_booScannerFitted
        End Get
        Set(ByVal Value As Boolean)
            m_booScannerFitted = Value
        End Set
    End Property

    ''' <summary>
    ''' meanArr(50) declares 51 Object slots, indexes 0 to 50, each starting as Nothing.
    ''' </summary>
    Private meanArr(50) As Object
    ''' <summary>
    ''' Reads or writes one slot per call; simMeanDemandArr(50) is the last valid index and
    ''' simMeanDemandArr(51) throws IndexOutOfRangeException. Slots are typed Object, so with Option
    ''' Strict Off any value can be stored and is converted late when read into a typed variable, a
    ''' slot still holding Nothing reading as 0 into a numeric target.
    ''' </summary>
    Public Property simMeanDemandArr(ByVal i As Integer) As Object
        Get
            simMeanDemandArr = meanArr(i)
        End Get
        Set(ByVal Value As Object)
            meanArr(i) = Value
        End Set
    End Property
    ''' <summary>
    ''' Same layout as meanArr: 51 Object slots, indexes 0 to 50, each starting as Nothing.
    ''' </summary>
    Private peakArr(50) As Object
    ''' <summary>
    ''' Reads and writes the peak array in the same way simMeanDemandArr does the mean one; the two
    ''' arrays are separate, so filling one leaves the other untouched.
    ''' </summary>
    Public Property simPeakDemandArr(ByVal i As Integer) As Object
        Get
            simPeakDemandArr = peakArr(i)
        End Get
        Set(ByVal Value As Object)
            peakArr(i) = Value
        End Set
    End Property

End Module
