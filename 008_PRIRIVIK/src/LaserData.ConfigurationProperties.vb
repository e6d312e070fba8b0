Imports PRIRIVIK.LaserEvent
Imports FLCONST2.LaserConstants

Partial Public Class LaserData

#Region "Backing Fields for Timelock Attenuator"
#End Region

#Region "Timelock Properties"
    ''' <summary>
    ''' The device index is bounded only by the array's own length. The same holds for every
    ''' RedPower property below.
    ''' </summary>
    Public Property RedPower_DigitalIo3(ByVal byDeviceIndex As Byte) As Integer
        Get
            ' Because the index is a Byte, a caller's Integer of 256 or -1 fails in the conversion
            ' to Byte, with OverflowException under default overflow checking. This happens before
            ' the array is touched, wherever implicit conversion is allowed.
            Return Me.m_RedPower_DigitalIo3(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            ' The setter overwrites the slot for this one device only. Other devices' entries in
            ' the same array keep what they held.
            Me.m_RedPower_DigitalIo3(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' DigitalIo3 and DigitalIo4 sit in separate arrays, so reading one device's pair takes two
    ''' calls with the same byDeviceIndex.
    ''' </summary>
    Public Property RedPower_DigitalIo4(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return Me.m_RedPower_DigitalIo4(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            Me.m_RedPower_DigitalIo4(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Typed Integer: a Single such as 12.5 passed in is converted first, and VB rounds halves to
    ''' even, so 12 is stored.
    ''' </summary>
    Public Property RedPower_BDOVoltage(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return Me.m_RedPower_BDOVoltage(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            Me.m_RedPower_BDOVoltage(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The external setpoint is stored as given. Nothing here compares it with any power limit or
    ''' with the other RedPower values.
    ''' </summary>
    Public Property RedPower_ExtSetpoint(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return Me.m_RedPower_ExtSetpoint(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            Me.m_RedPower_ExtSetpoint(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' PDOF1 and PDOF2 are two independent arrays indexed by the same device number. Setting one
    ''' leaves the other unchanged.
    ''' </summary>
    Public Property RedPower_PDOF1(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return Me.m_RedPower_PDOF1(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            Me.m_RedPower_PDOF1(byDeviceIndex) = Value
        End Set
    End Property

    Public Property RedPower_PDOF2(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return Me.m_RedPower_PDOF2(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            Me.m_RedPower_PDOF2(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Humidity is an Integer while DewPoint below is a Single, so a humidity of 45.7 is rounded on
    ''' conversion to 46, but a dew point keeps its fraction.
    ''' </summary>
    Public Property RedPower_Humidity(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return Me.m_RedPower_Humidity(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            Me.m_RedPower_Humidity(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' A Single keeps about seven significant digits, so a dew point such as -3.25 is stored
    ''' exactly.
    ''' </summary>
    Public Property RedPower_DewPoint(ByVal byDeviceIndex As Byte) As Single
        Get
            Return Me.m_RedPower_DewPoint(byDeviceIndex)
        End Get
        Set(ByVal Value As Single)
            Me.m_RedPower_DewPoint(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' FanSpeed and FanPWM are held in separate arrays. Nothing here derives one from the other.
    ''' </summary>
    Public Property RedPower_FanSpeed(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return Me.m_RedPower_FanSpeed(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            Me.m_RedPower_FanSpeed(byDeviceIndex) = Value
        End Set
    End Property

    Public Property RedPower_FanPWM(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return Me.m_RedPower_FanPWM(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            Me.m_RedPower_FanPWM(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Therm1 to Therm6 are six parallel Single arrays. Reading one device's six temperatures takes
    ''' six calls with the same index.
    ''' </summary>
    Public Property RedPower_Therm1(ByVal byDeviceIndex As Byte) As Single
        Get
            Return Me.m_RedPower_Therm1(byDeviceIndex)
        End Get
        Set(ByVal Value As Single)
            Me.m_RedPower_Therm1(byDeviceIndex) = Value
        End Set
    End Property

    Public Property RedPower_Therm2(ByVal byDeviceIndex As Byte) As Single
        Get
            Return Me.m_RedPower_Therm2(byDeviceIndex)
        End Get
        Set(ByVal Value As Single)
            Me.m_RedPower_Therm2(byDeviceIndex) = Value
        End Set
    End Property
    Public Property RedPower_Therm3(ByVal byDeviceIndex As Byte) As Single
        Get
            Return Me.m_RedPower_Therm3(byDeviceIndex)
        End Get
        Set(ByVal Value As Single)
            Me.m_RedPower_Therm3(byDeviceIndex) = Value
        End Set
    End Property

    Public Property RedPower_Therm4(ByVal byDeviceIndex As Byte) As Single
        Get
            Return Me.m_RedPower_Therm4(byDeviceIndex)
        End Get
        Set(ByVal Value As Single)
            Me.m_RedPower_Therm4(byDeviceIndex) = Value
        End Set
    End Property

    Public Property RedPower_Therm5(ByVal byDeviceIndex As Byte) As Single
        Get
            Return Me.m_RedPower_Therm5(byDeviceIndex)
        End Get
        Set(ByVal Value As Single)
            Me.m_RedPower_Therm5(byDeviceIndex) = Value
        End Set
    End Property
    Public Property RedPower_Therm6(ByVal byDeviceIndex As Byte) As Single
        Get
            Return Me.m_RedPower_Therm6(byDeviceIndex)
        End Get
        Set(ByVal Value As Single)
            Me.m_RedPower_Therm6(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' A Double holds whole numbers exactly up to 2^53, so a running total stays exact far past
    ''' Integer's limit of 2147483647.
    ''' </summary>
    Public Property RedPower_OnTime(ByVal byDeviceIndex As Byte) As Double
        Get
            Return Me.m_RedPower_OnTime(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            Me.m_RedPower_OnTime(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' EmitTime and OnTime are stored independently. No setter keeps EmitTime at or below OnTime.
    ''' </summary>
    Public Property RedPower_EmitTime(ByVal byDeviceIndex As Byte) As Double
        Get
            Return Me.m_RedPower_EmitTime(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            Me.m_RedPower_EmitTime(byDeviceIndex) = Value
        End Set
    End Property

#End Region

#Region "Backing fields for Timelock attenuator stuff"

#End Region

#Region "Timelock Attenuator Properties"
    'Timelock compliance version
    Public Property TimelockCompliance As String
        Get
            ' Assigning to the property name sets the Get's return value, the same as Return. The
            ' other getters written this way behave alike.
            TimelockCompliance = m_TimelockCompliance
        End Get
        Set(ByVal Value As String)
            ' The string is stored as given, Nothing included, and the getter then returns
            ' Nothing.
            m_TimelockCompliance = Value
        End Set
    End Property


    ''' <summary>
    ''' These temperatures are single values rather than per-device arrays like the RedPower
    ''' properties, so they take no index.
    ''' </summary>
    Public Property Optics1Temp As Single
        Get
            Optics1Temp = m_Optics1Temp
        End Get
        Set(ByVal Value As Single)
            m_Optics1Temp = Value
        End Set
    End Property

    Public Property Optics2Temp As Single
        Get
            Optics2Temp = m_Optics2Temp
        End Get
        Set(ByVal Value As Single)
            m_Optics2Temp = Value
        End Set
    End Property

    Public Property PumpsTemp As Single
        Get
            PumpsTemp = m_PumpsTemp
        End Get
        Set(ByVal Value As Single)
            m_PumpsTemp = Value
        End Set
    End Property

    Public Property AmbientTemp As Single
        Get
            AmbientTemp = m_AmbientTemp
        End Get
        Set(ByVal Value As Single)
            m_AmbientTemp = Value
        End Set
    End Property

    ''' <summary>
    ''' Each alarm and warning limit is a separate field. No setter compares them, so a warning
    ''' limit above its alarm limit is accepted as given.
    ''' </summary>
    Public Property Optics1HighAlarmLimit As Single
        Get
            Optics1HighAlarmLimit = m_Optics1HighAlarmLimit
        End Get
        Set(ByVal Value As Single)
            m_Optics1HighAlarmLimit = Value
        End Set
    End Property

    Public Property Optics1HighWarningLimit As Single
        Get
            Optics1HighWarningLimit = m_Optics1HighWarningLimit
        End Get
        Set(ByVal Value As Single)
            m_Optics1HighWarningLimit = Value
        End Set
    End Property

    Public Property Optics2HighAlarmLimit As Single
        Get
            Optics2HighAlarmLimit = m_Optics2HighAlarmLimit
        End Get
        Set(ByVal Value As Single)
            m_Optics2HighAlarmLimit = Value
        End Set
    End Property

    Public Property Optics2HighWarningLimit As Single
        Get
            Optics2HighWarningLimit = m_Optics2HighWarningLimit
        End Get
        Set(ByVal Value As Single)
            m_Optics2HighWarningLimit = Value
        End Set
    End Property

    Public Property PumpsHighAlarmLimit As Single
        Get
            PumpsHighAlarmLimit = m_PumpsHighAlarmLimit
        End Get
        Set(ByVal Value As Single)
            m_PumpsHighAlarmLimit = Value
        End Set
    End Property

    Public Property PumpsHighWarningLimit As Single
        Get
            PumpsHighWarningLimit = m_PumpsHighWarningLimit
        End Get
        Set(ByVal Value As Single)
            m_PumpsHighWarningLimit = Value
        End Set
    End Property

    Public Property AmbientHighAlarmLimit As Single
        Get
            AmbientHighAlarmLimit = m_AmbientHighAlarmLimit
        End Get
        Set(ByVal Value As Single)
            m_AmbientHighAlarmLimit = Value
        End Set
    End Property

    Public Property AmbientHighWarningLimit As Single
        Get
            AmbientHighWarningLimit = m_AmbientHighWarningLimit
        End Get
        Set(ByVal Value As Single)
            m_AmbientHighWarningLimit = Value
        End Set
    End Property

    ''' <summary>
    ''' The low limits are likewise unchecked against each other and against the ambient high
    ''' limits.
    ''' </summary>
    Public Property AmbientLowAlarmLimit As Single
        Get
            AmbientLowAlarmLimit = m_AmbientLowAlarmLimit
        End Get
        Set(ByVal Value As Single)
            m_AmbientLowAlarmLimit = Value
        End Set
    End Property

    Public Property AmbientLowWarningLimit As Single
        Get
            AmbientLowWarningLimit = m_AmbientLowWarningLimit
        End Get
        Set(ByVal Value As Single)
            m_AmbientLowWarningLimit = Value
        End Set
    End Property

#End Region

#Region "Backing Field for Smart Card"
#End Region

#Region "Smart Card Properties"

    ''' <summary>
    ''' Typed Object, so any value can be stored. A value type such as an Integer is boxed on
    ''' storage, and readers must convert what they get back to its real type.
    ''' </summary>
    Public Property SmartCardParameters As Object
        Get
            SmartCardParameters = m_SmartCardParameters
        End Get
        Set(ByVal Value As Object)
            m_SmartCardParameters = Value
        End Set
    End Property

#End Region


    '********* Shutter properties *********'
#Region "Backing fields (Shutters)"
#End Region

#Region "Shutter properties"
    ''' <summary>
    ''' A Short holds -32768 to 32767. Nothing here checks the selected number against shutterCount.
    ''' </summary>
    Public Property intSelectedShutter As Short
        Get
            intSelectedShutter = m_intSelectedShutter
        End Get
        Set(ByVal Value As Short)
            m_intSelectedShutter = Value
        End Set
    End Property

    ''' <summary>
    ''' shutterCount is a clsLaserParameter rather than a number. The setter replaces the stored
    ''' parameter as a whole.
    ''' </summary>
    Public Property shutterCount As clsLaserParameter
        Get
            Return m_shutterCount
        End Get
        Set(ByVal value As clsLaserParameter)
            m_shutterCount = value
        End Set
    End Property

    ''' <summary>
    ''' These Byte shutter values sit beside the clsLaserParameter versions intEnableShutters and
    ''' intShuttersToRemote. Setting one does not update the other.
    ''' </summary>
    Public Property byteShuttersEnabled As Byte
        Get
            Return m_byteShuttersEnabled
        End Get
        Set(ByVal value As Byte)
            m_byteShuttersEnabled = value
        End Set
    End Property

    Public Property byteShuttersToRemote As Byte
        Get
            Return m_byteShuttersToRemote
        End Get
        Set(ByVal value As Byte)
            m_byteShuttersToRemote = value
        End Set
    End Property

    Public Property byteShuttersOpen As Byte
        Get
            Return m_byteShuttersOpen
        End Get
        Set(ByVal value As Byte)
            m_byteShuttersOpen = value
        End Set
    End Property

    ''' <summary>
    ''' The fitted flag is stored only. No shutter property here consults it before accepting a
    ''' value.
    ''' </summary>
    Public Property boolShuttersFitted As Boolean
        Get
            Return m_boolShuttersFitted
        End Get
        Set(ByVal value As Boolean)
            m_boolShuttersFitted = value
        End Set
    End Property

    Public Property intActivateShutters As clsLaserParameter
        Get
            Return m_intActivateShutters
        End Get
        Set(ByVal value As clsLaserParameter)
            m_intActivateShutters = value
        End Set
    End Property

    Public Property intEnableShutters As clsLaserParameter
        Get
            Return m_intEnableShutters
        End Get
        Set(ByVal value As clsLaserParameter)
            m_intEnableShutters = value
        End Set
    End Property
    Public Property intShuttersToRemote As clsLaserParameter
        Get
            Return m_intShuttersToRemote
        End Get
        Set(ByVal value As clsLaserParameter)
            m_intShuttersToRemote = value
        End Set
    End Property

    Public Property clsShutterDiagnostics As clsShutterParameters
        Get
            Return m_shutterDiagnostics
        End Get
        Set(ByVal value As clsShutterParameters)
            m_shutterDiagnostics = value
        End Set
    End Property

    ''' <summary>
    ''' Charged and Discharged are two independent flags, and neither setter clears the other. Both
    ''' can therefore be True, or both False, at once.
    ''' </summary>
    Public Property boolPSUsCharged As Boolean
        Get
            Return m_boolPSUsCharged
        End Get
        Set(ByVal value As Boolean)
            m_boolPSUsCharged = value
        End Set
    End Property

    Public Property boolPSUsDischarged As Boolean
        Get
            Return m_boolPSUsDischarged
        End Get
        Set(ByVal value As Boolean)
            m_boolPSUsDischarged = value
        End Set
    End Property
    ''' <summary>
    ''' The empty parentheses declare no parameter, so callers may write isFd88 with or without
    ''' them.
    ''' </summary>
    Public Property isFd88() As Boolean
        Get
            Return m_boolFd88
        End Get
        Set(ByVal value As Boolean)
            m_boolFd88 = value
        End Set
    End Property

#End Region

    '********* Solenoid properties *********'

#Region "Backing fields (solenoid)"
#End Region

#Region "Solenoid properties"

    Public Property booSolenoidFitted As Boolean
        Get
            ' In VB, CShort(True) is -1, so the setter stores -1 or 0. Any non-zero value reads
            ' back as fitted.
            booSolenoidFitted = (m_booSolenoidFitted <> 0)
        End Get
        Set(ByVal Value As Boolean)
            m_booSolenoidFitted = CShort(Value)
        End Set
    End Property

    ''' <summary>
    ''' The "Current" set point and state are plain values held apart from the clsLaserParameter
    ''' versions intSolenoidSetPoint and booSolenoidState. Writing one pair leaves the other
    ''' unchanged.
    ''' </summary>
    Public Property intCurrentSolenoidSetPoint As Short
        Get
            intCurrentSolenoidSetPoint = m_intCurrentSolenoidSetPoint
        End Get
        Set(ByVal Value As Short)
            m_intCurrentSolenoidSetPoint = Value
        End Set
    End Property

    Public Property booCurrentSolenoidState As Boolean
        Get
            Return m_booCurrentSolenoidState
        End Get
        Set(ByVal value As Boolean)
            m_booCurrentSolenoidState = value
        End Set
    End Property

    ''' <summary>
    ''' A Short selection number, stored as given, with no check against any solenoid count.
    ''' </summary>
    Public Property intSolenoidSelected As Short
        Get
            intSolenoidSelected = m_intSolenoidSelected
        End Get
        Set(ByVal Value As Short)
            m_intSolenoidSelected = Value
        End Set
    End Property

    Public Property booSolenoidState As clsLaserParameter   'state - True=On
        Get
            Return m_booSolenoidState
        End Get
        Set(ByVal value As clsLaserParameter)
            m_booSolenoidState = value
        End Set
    End Property

    Public Property intSolenoidSetPoint As clsLaserParameter 'power
        Get
            Return m_intSolenoidSetPoint
        End Get
        Set(ByVal value As clsLaserParameter)
            m_intSolenoidSetPoint = value
        End Set
    End Property

#End Region

    '********* Ethernet properties *********'
#Region "Backing fields (Ethernet)"
#End Region

#Region "Ethernet properties"
    ''' <summary>
    ''' Name, serial number and MAC address are plain strings stored with no format check. Nothing
    ''' is accepted too.
    ''' </summary>
    Public Property strLaserName As String
        Get
            Return m_strLaserName
        End Get
        Set(ByVal value As String)
            m_strLaserName = value
        End Set
    End Property

    Public Property strSerialNumber As String
        Get
            Return m_strSerialNumber
        End Get
        Set(ByVal value As String)
            m_strSerialNumber = value
        End Set
    End Property

    Public Property strMACAddress As String
        Get
            Return m_strMACAddress
        End Get
        Set(ByVal value As String)
            m_strMACAddress = value
        End Set
    End Property

    ''' <summary>
    ''' The serial and TCP/IP watchdogs each have their own enabled parameter and timeout parameter.
    ''' Changing one channel's settings leaves the other's untouched.
    ''' </summary>
    Public Property booSerialWatchdogEnabledState As clsLaserParameter
        Get
            Return m_booSerialWatchdogEnabledState
        End Get
        Set(ByVal value As clsLaserParameter)
            m_booSerialWatchdogEnabledState = value
        End Set
    End Property

    Public Property bySerialWatchdogTimeoutPeriod As clsLaserParameter
        Get
            Return m_bySerialWatchdogTimeoutPeriod
        End Get
        Set(ByVal value As clsLaserParameter)
            m_bySerialWatchdogTimeoutPeriod = value
        End Set
    End Property

    Public Property booTCPIPWatchdogEnabledState As clsLaserParameter
        Get
            Return m_booTCPIPWatchdogEnabledState
        End Get
        Set(ByVal value As clsLaserParameter)
            m_booTCPIPWatchdogEnabledState = value
        End Set
    End Property

    Public Property byTCPIPWatchdogTimeoutPeriod As clsLaserParameter
        Get
            Return m_byTCPIPWatchdogTimeoutPeriod
        End Get
        Set(ByVal value As clsLaserParameter)
            m_byTCPIPWatchdogTimeoutPeriod = value
        End Set
    End Property

    ''' <summary>
    ''' Address mode, fixed address, subnet mask and gateway are separate parameter objects. Nothing
    ''' here checks them against each other or against the mode.
    ''' </summary>
    Public Property intTCPIPAddressMode As clsLaserParameter  'address type
        Get
            Return m_intTCPIPAddressMode
        End Get
        Set(ByVal value As clsLaserParameter)
            m_intTCPIPAddressMode = value
        End Set
    End Property

    Public Property strTCPIPFixedModeAddress As clsLaserParameter 'IP address
        Get
            Return m_strTCPIPFixedModeAddress
        End Get
        Set(ByVal value As clsLaserParameter)
            m_strTCPIPFixedModeAddress = value
        End Set
    End Property

    Public Property strTCPIPSubnetMask As clsLaserParameter   'IP address
        Get
            Return m_strTCPIPSubnetMask
        End Get
        Set(ByVal value As clsLaserParameter)
            m_strTCPIPSubnetMask = value
        End Set
    End Property

    Public Property strTCPIPDefaultGateway As clsLaserParameter   'IP address
        Get
            Return m_strTCPIPDefaultGateway
        End Get
        Set(ByVal value As clsLaserParameter)
            m_strTCPIPDefaultGateway = value
        End Set
    End Property

    Public Property intTCPIPHostPortAddress1 As clsLaserParameter
        Get
            Return m_intTCPIPHostPortAddress1
        End Get
        Set(ByVal value As clsLaserParameter)
            m_intTCPIPHostPortAddress1 = value
        End Set
    End Property

    ''' <summary>
    ''' A raw Byte from 0 to 255, held apart from the PrimaryComsState parameter below.
    ''' </summary>
    Public Property PrimaryCOMSStatus As Byte
        Get
            Return m_PrimaryCOMSStatus
        End Get
        Set(ByVal value As Byte)
            m_PrimaryCOMSStatus = value
        End Set
    End Property
    ''' <summary>
    ''' Each element is a Byte, so a stored value of 256 fails conversion. An index past the array
    ''' end throws IndexOutOfRangeException.
    ''' </summary>
    Public Property LastPrimaryIPAddress(index As Byte) As Byte
        Get
            Return m_LastPrimaryIPAddress(index)
        End Get
        Set(ByVal value As Byte)
            m_LastPrimaryIPAddress(index) = value
        End Set
    End Property

    Public Property PrimaryComsState As clsLaserParameter
        Get
            Return m_PrimaryComsState
        End Get
        Set(ByVal value As clsLaserParameter)
            m_PrimaryComsState = value
        End Set
    End Property

    Public Property PrimaryLockState As clsLaserParameter
        Get
            Return m_PrimaryLockState
        End Get
        Set(ByVal value As clsLaserParameter)
            m_PrimaryLockState = value
        End Set
    End Property

#End Region

    '********* Configuration properties *********'

#Region "Backing Fields (Configuration)"

#End Region

#Region "Generic Configuration Properties"
    ''' <summary>
    ''' A Byte limits the port number to 0 to 255. A value such as 300 fails conversion with
    ''' OverflowException.
    ''' </summary>
    Public Property byLaserCommPort As Byte
        Get
            Return m_byLaserCommPort
        End Get
        Set(ByVal value As Byte)
            m_byLaserCommPort = value
        End Set
    End Property

    Public Property byLaserStyle As Byte
        Get
            Return m_byLaserStyle
        End Get
        Set(ByVal value As Byte)
            m_byLaserStyle = value
        End Set
    End Property

    ''' <summary>
    ''' An Integer, while intLaserPower further down is a Single. Comparing the two converts this
    ''' value to Single.
    ''' </summary>
    Public Property lonMaxOutputPower As Integer
        Get
            Return m_lonMaxOutputPower
        End Get
        Set(ByVal value As Integer)
            m_lonMaxOutputPower = value
        End Set
    End Property

    ''' <summary>
    ''' The maximum, absolute maximum and initial maximum diode currents are stored independently.
    ''' No setter keeps sinMaxDiodeCurrent at or below sinAbsMaxDiodeCurrent.
    ''' </summary>
    Public Property sinMaxDiodeCurrent As Single
        Get
            Return m_sinMaxDiodeCurrent
        End Get
        Set(ByVal value As Single)
            m_sinMaxDiodeCurrent = value
        End Set
    End Property

    Public Property sinAbsMaxDiodeCurrent As Single
        Get
            Return m_sinAbsMaxDiodeCurrent
        End Get
        Set(ByVal value As Single)
            m_sinAbsMaxDiodeCurrent = value
        End Set
    End Property

    Public Property sinInitialMaxDiodeCurrent As Single
        Get
            Return m_sinInitialMaxDiodeCurrent
        End Get
        Set(ByVal value As Single)
            m_sinInitialMaxDiodeCurrent = value
        End Set
    End Property

    Public Property sinMaxModulatorCurrent As Single
        Get
            Return m_sinMaxModulatorCurrent
        End Get
        Set(ByVal value As Single)
            m_sinMaxModulatorCurrent = value
        End Set
    End Property

    ''' <summary>
    ''' A Short, so the headroom ranges from -32768 to 32767. Larger values overflow on conversion.
    ''' </summary>
    Public Property intOutputPowerHeadroom As Short
        Get
            Return m_intOutputPowerHeadroom
        End Get
        Set(ByVal value As Short)
            m_intOutputPowerHeadroom = value
        End Set
    End Property

    Public Property sinOutputThreshold As Single
        Get
            Return m_sinOutputThreshold
        End Get
        Set(ByVal value As Single)
            m_sinOutputThreshold = value
        End Set
    End Property

    ''' <summary>
    ''' The initial and current calibration pairs are four separate fields. Setting the current
    ''' gradient or intercept leaves the initial pair unchanged.
    ''' </summary>
    Public Property sinInitialDiodeCalibrationGraphGradient As Single
        Get
            Return m_sinInitialDiodeCalibrationGraphGradient
        End Get
        Set(ByVal value As Single)
            m_sinInitialDiodeCalibrationGraphGradient = value
        End Set
    End Property

    Public Property sinInitialDiodeCalibrationGraphYAxisIntercept As Single
        Get
            Return m_sinInitialDiodeCalibrationGraphYAxisIntercept
        End Get
        Set(ByVal value As Single)
            m_sinInitialDiodeCalibrationGraphYAxisIntercept = value
        End Set
    End Property

    Public Property sinCurrentDiodeCalibrationGraphGradient As Single
        Get
            Return m_sinCurrentDiodeCalibrationGraphGradient
        End Get
        Set(ByVal value As Single)
            m_sinCurrentDiodeCalibrationGraphGradient = value
        End Set
    End Property

    Public Property sinCurrentDiodeCalibrationGraphYAxisIntercept As Single
        Get
            Return m_sinCurrentDiodeCalibrationGraphYAxisIntercept
        End Get
        Set(ByVal value As Single)
            m_sinCurrentDiodeCalibrationGraphYAxisIntercept = value
        End Set
    End Property

    ''' <summary>
    ''' A stored count only. Nothing here sizes any array or checks modulator values against it.
    ''' </summary>
    Public Property intNumberOfModulators As Short
        Get
            Return m_intNumberOfModulators
        End Get
        Set(ByVal value As Short)
            m_intNumberOfModulators = value
        End Set
    End Property

    ''' <summary>The laser reports 0 or 1; with 0 byte 4 bit 4 of the 0x75 reply is fibre over-temperature, with 1 the decoder reads FFSInt there.</summary>
    Public Enum VHP_CONFIGURATION
        ''' <summary>
        ''' Only the value 0 has a name here. A reported 1 has no member in this enum.
        ''' </summary>
        VHP_SECOND_CONFIGURATION = 0
    End Enum

    ''' <summary>
    ''' Typed Integer, not VHP_CONFIGURATION, so any number within the Short range is accepted. A
    ''' stored 1 compares unequal to VHP_SECOND_CONFIGURATION.
    ''' </summary>
    Public Property vhpConfiguration As Integer
        Get
            Return m_vhpConfiguration
        End Get
        Set(ByVal value As Integer)
            ' CShort throws OverflowException outside -32768 to 32767, so 40000 is rejected rather
            ' than truncated. The getter widens the stored Short back to Integer.
            m_vhpConfiguration = CShort(value)
        End Set
    End Property

    Public Property intBuildConfiguration As Short
        Get
            Return m_intBuildConfiguration
        End Get
        Set(ByVal value As Short)
            m_intBuildConfiguration = value
        End Set
    End Property

    ''' <summary>
    ''' The water-cooled flag and the fan-fitted flag below are stored separately. Nothing here
    ''' links them.
    ''' </summary>
    Public Property booWaterCooled As Boolean
        Get
            Return m_booWaterCooled
        End Get
        Set(ByVal value As Boolean)
            m_booWaterCooled = value
        End Set
    End Property

    ''' <summary>
    ''' Despite the "by" prefix, both fan speed properties are Singles, so a fraction such as 1450.5
    ''' is kept.
    ''' </summary>
    Public Property byFanSpeedActual As Single
        Get
            Return m_byFanSpeedActual
        End Get
        Set(ByVal value As Single)
            m_byFanSpeedActual = value
        End Set
    End Property

    Public Property byFanSpeedRpm As Single
        Get
            Return m_byFanSpeedRpm
        End Get
        Set(ByVal value As Single)
            m_byFanSpeedRpm = value
        End Set
    End Property

    Public Property booFanFitted As Boolean 'True if laser fan speed is regulated
        Get
            Return m_booFanFitted
        End Get
        Set(ByVal value As Boolean)
            m_booFanFitted = value
        End Set
    End Property

    ''' <summary>
    ''' The minimum and maximum fan-speed temperatures are stored as given. Nothing here keeps the
    ''' minimum below the maximum.
    ''' </summary>
    Public Property sinMaxFanSpeedTemperature As Single
        Get
            Return m_sinMaxFanSpeedTemperature
        End Get
        Set(ByVal value As Single)
            m_sinMaxFanSpeedTemperature = value
        End Set
    End Property

    Public Property sinMinFanSpeedTemperature As Single
        Get
            Return m_sinMinFanSpeedTemperature
        End Get
        Set(ByVal value As Single)
            m_sinMinFanSpeedTemperature = value
        End Set
    End Property

    ''' <summary>
    ''' A Short run-on time stored as given, range -32768 to 32767.
    ''' </summary>
    Public Property intFanRunOnTime As Short
        Get
            Return m_intFanRunOnTime
        End Get
        Set(ByVal value As Short)
            m_intFanRunOnTime = value
        End Set
    End Property

    Public Property booFibrePierceEnabled As Boolean
        Get
            Return m_booFibrePierceEnabled
        End Get
        Set(ByVal value As Boolean)
            m_booFibrePierceEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' The scale factor is stored whether or not booFibrePierceEnabled is True. The flag does not
    ''' gate it here.
    ''' </summary>
    Public Property sinFibrePierceScaleFactor As Single
        Get
            Return m_sinFibrePierceScaleFactor
        End Get
        Set(ByVal value As Single)
            m_sinFibrePierceScaleFactor = value
        End Set
    End Property

    Public Property booPointingDiodeFitted As Boolean   'True if PumpDiode option is on (s/w or Hardware h/w)
        Get
            Return m_booPointingDiodeFitted
        End Get
        Set(ByVal value As Boolean)
            m_booPointingDiodeFitted = value
        End Set
    End Property

    ''' <summary>
    ''' The brightness parameter is stored whether or not booPointingDiodeFitted is True.
    ''' </summary>
    Public Property byPointingDiodeBrightness As clsLaserParameter 'diode brightness (s/w pumped only)
        Get
            Return m_byPointingDiodeBrightness
        End Get
        Set(ByVal value As clsLaserParameter)
            m_byPointingDiodeBrightness = value
        End Set
    End Property

    Public Property sinEPCLevel As Single
        Get
            Return m_sinEPCLevel
        End Get
        Set(ByVal value As Single)
            m_sinEPCLevel = value
        End Set
    End Property

    ''' <summary>
    ''' System and laser on-times are separate Doubles. Nothing here keeps the laser on-time at or
    ''' below the system on-time.
    ''' </summary>
    Public Property douSystemOnTime As Double
        Get
            Return m_douSystemOnTime
        End Get
        Set(ByVal value As Double)
            m_douSystemOnTime = value
        End Set
    End Property

    Public Property douLaserOnTime As Double
        Get
            Return m_douLaserOnTime
        End Get
        Set(ByVal value As Double)
            m_douLaserOnTime = value
        End Set
    End Property

    ''' <summary>
    ''' The resolution is a Single held apart from the segment count and the on-time array. Nothing
    ''' here derives one from another.
    ''' </summary>
    Public Property sinDiodeOnTimeSegmentResolution As Single
        Get
            Return m_sinDiodeOnTimeSegmentResolution
        End Get
        Set(ByVal value As Single)
            m_sinDiodeOnTimeSegmentResolution = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the count does not resize the on-time array.
    ''' </summary>
    Public Property intDiodeOnTimeSegmentCount As Short
        Get
            Return m_intDiodeOnTimeSegmentCount
        End Get
        Set(ByVal value As Short)
            m_intDiodeOnTimeSegmentCount = value
        End Set
    End Property

    ''' <summary>
    ''' The segment number is not checked against intDiodeOnTimeSegmentCount; only the array length
    ''' bounds it.
    ''' </summary>
    Public Property douDiodeOnTimes(ByVal intSegmentNumber As Short) As Double
        Get
            ' The index is a Short, so a negative segment number throws IndexOutOfRangeException,
            ' as does one past the end.
            Return m_douDiodeOnTimes(intSegmentNumber)
        End Get
        Set(ByVal value As Double)
            m_douDiodeOnTimes(intSegmentNumber) = value
        End Set
    End Property

#End Region

#Region "Backing fields (Memory Read)"

#End Region

#Region "Memory read properties (standard)"

    ''' <summary>
    ''' A stored number only. Nothing here keeps it equal to the length of the standard read block
    ''' array.
    ''' </summary>
    Public Property intMemoryReadBlockLength As Short
        Get
            Return m_intMemoryReadBlockLength
        End Get
        Set(ByVal value As Short)
            ' Writing this count does not call ResizeMemBlockData. The array keeps its size until
            ' that method runs.
            m_intMemoryReadBlockLength = value
        End Set
    End Property

    ''' <summary>
    ''' A stored number only, not tied to the P1 to P5 array sizes. GetMemoryPxBlockLength reports
    ''' the actual total.
    ''' </summary>
    Public Property intMemoryPxReadBlockLength As Short   'RF LIVO Mod
        Get
            Return m_intMemoryPxReadBlockLength
        End Get
        Set(ByVal value As Short)
            ' Setting this value resizes none of the five blocks. Each block has its own
            ' ResizeMemPn method.
            m_intMemoryPxReadBlockLength = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the P1 to P5 blocks there is no bounds check here. An index outside the array throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Property intMemoryReadBlockData(ByVal intElementNumber As Short) As Short
        Get
            ' A Short index allows -32768 to 32767, but only 0 up to Length - 1 reaches an
            ' element.
            Return m_intMemoryReadBlockData(intElementNumber)
        End Get
        Set(ByVal value As Short)
            m_intMemoryReadBlockData(intElementNumber) = value
        End Set
    End Property

    Public Property intMemoryP1ReadBlockData(ByVal intElementNumber As Short) As Short
        Get
            ' Only the upper bound is checked. An index at or past the end returns 0, the Short
            ' default when no Return runs. A negative index still reaches the array and throws.
            ' ResizeMemP1 must have run first, or reading Length throws NullReferenceException.
            If (m_intMemoryP1ReadBlockData.Length > intElementNumber) Then
                ' Example: after ResizeMemP1(4), indexes 0 to 3 return stored values and index 4
                ' returns 0.
                Return m_intMemoryP1ReadBlockData(intElementNumber)
            End If
        End Get

        Set(ByVal value As Short)
            ' Writes past the current size are dropped without error. Resize the block before
            ' filling it.
            If (m_intMemoryP1ReadBlockData.Length > intElementNumber) Then
                ' Example: after ResizeMemP1(4), writing 7 to index 5 is dropped, and a later read
                ' of index 5 returns 0.
                m_intMemoryP1ReadBlockData(intElementNumber) = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same bounds rule as the P1 block.
    ''' </summary>
    Public Property intMemoryP2ReadBlockData(ByVal intElementNumber As Short) As Short
        Get
            ' After ResizeMemP2(0) this test fails for every index from 0 up, so every
            ' non-negative read returns 0 and every such write is dropped.
            If (m_intMemoryP2ReadBlockData.Length > intElementNumber) Then
                Return m_intMemoryP2ReadBlockData(intElementNumber)
            End If
        End Get
        Set(ByVal value As Short)
            If (m_intMemoryP2ReadBlockData.Length > intElementNumber) Then
                m_intMemoryP2ReadBlockData(intElementNumber) = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same bounds rule as the P1 block.
    ''' </summary>
    Public Property intMemoryP3ReadBlockData(ByVal intElementNumber As Short) As Short
        Get
            ' A read of 0 can mean a stored zero or an index at or past the end. GetMemP3Length
            ' tells the two apart.
            If (m_intMemoryP3ReadBlockData.Length > intElementNumber) Then
                Return m_intMemoryP3ReadBlockData(intElementNumber)
            End If
        End Get
        Set(ByVal value As Short)
            If (m_intMemoryP3ReadBlockData.Length > intElementNumber) Then
                m_intMemoryP3ReadBlockData(intElementNumber) = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same bounds rule as the P1 block.
    ''' </summary>
    Public Property intMemoryP4ReadBlockData(ByVal intElementNumber As Short) As Short
        Get
            ' Each block has its own array, so sizing P1 does not size P4. ResizeMemP4 must run
            ' before this block holds data.
            If (m_intMemoryP4ReadBlockData.Length > intElementNumber) Then
                Return m_intMemoryP4ReadBlockData(intElementNumber)
            End If
        End Get
        Set(ByVal value As Short)
            If (m_intMemoryP4ReadBlockData.Length > intElementNumber) Then
                m_intMemoryP4ReadBlockData(intElementNumber) = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same bounds rule as the P1 block.
    ''' </summary>
    Public Property intMemoryP5ReadBlockData(ByVal intElementNumber As Short) As Short
        Get
            ' The P5 bound comes only from ResizeMemP5, independent of the other four blocks.
            If (m_intMemoryP5ReadBlockData.Length > intElementNumber) Then
                Return m_intMemoryP5ReadBlockData(intElementNumber)
            End If
        End Get

        Set(ByVal value As Short)
            If (m_intMemoryP5ReadBlockData.Length > intElementNumber) Then
                m_intMemoryP5ReadBlockData(intElementNumber) = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Array.Resize keeps elements up to the new size and zero-fills any added ones. It allocates
    ''' when the array is Nothing and throws ArgumentOutOfRangeException for a negative size.
    ''' Growing from 4 to 6 keeps elements 0 to 3 and adds two zeros.
    ''' </summary>
    Public Sub ResizeMemBlockData(ByVal size As Integer)
        ' Array.Resize assigns a new array to the field through its ByRef parameter. A reference
        ' to the old array obtained earlier would not see later writes.
        Array.Resize(m_intMemoryReadBlockData, size)
    End Sub

    ''' <summary>
    ''' The size set here becomes the bound that intMemoryP1ReadBlockData checks against.
    ''' </summary>
    Public Sub ResizeMemP1(ByVal size As Integer)
        ' Shrinking drops the tail: ResizeMemP1(3) on a 5-element block keeps elements 0 to 2 and
        ' discards 3 and 4.
        Array.Resize(m_intMemoryP1ReadBlockData, size)
    End Sub

    Public Sub ResizeMemP2(ByVal size As Integer)
        Array.Resize(m_intMemoryP2ReadBlockData, size)
    End Sub

    Public Sub ResizeMemP3(ByVal size As Integer)
        ' Each resize sets the bound for its own block only. ResizeMemP3 leaves P1, P2, P4 and P5
        ' as they are.
        Array.Resize(m_intMemoryP3ReadBlockData, size)
    End Sub

    Public Sub ResizeMemP4(ByVal size As Integer)
        Array.Resize(m_intMemoryP4ReadBlockData, size)
    End Sub

    Public Sub ResizeMemP5(ByVal size As Integer)
        Array.Resize(m_intMemoryP5ReadBlockData, size)
    End Sub

    ''' <summary>
    ''' Throws NullReferenceException if ResizeMemP1 has never been called.
    ''' </summary>
    Public Function GetMemP1Length() As Integer
        ' Returns the length of the array as last resized, not intMemoryPxReadBlockLength or any
        ' other stored count.
        Return m_intMemoryP1ReadBlockData.Length
    End Function
    Public Function GetMemP2Length() As Integer
        Return m_intMemoryP2ReadBlockData.Length
    End Function
    Public Function GetMemP3Length() As Integer
        Return m_intMemoryP3ReadBlockData.Length
    End Function
    Public Function GetMemP4Length() As Integer
        Return m_intMemoryP4ReadBlockData.Length
    End Function
    Public Function GetMemP5Length() As Integer
        Return m_intMemoryP5ReadBlockData.Length
    End Function

    ''' <summary>
    ''' The sum of the five current array lengths: sizes 10, 10, 10, 10 and 5 give 45. All five
    ''' blocks must have been sized, even to 0, or this throws. It does not read
    ''' intMemoryPxReadBlockLength.
    ''' </summary>
    Public Function GetMemoryPxBlockLength() As Integer
        ' The lengths are read left to right. If P1 and P2 are sized but P3 is not, the exception
        ' comes from GetMemP3Length.
        Return GetMemP1Length() + GetMemP2Length() + GetMemP3Length() + GetMemP4Length() + GetMemP5Length()
    End Function

#End Region

#Region "Serial Properties"

    ''' <summary>
    ''' A raw Byte status, 0 to 255, stored as given.
    ''' </summary>
    Public Property byLaserCommsStatus As Byte
        Get
            Return m_byLaserCommsStatus
        End Get
        Set(ByVal value As Byte)
            m_byLaserCommsStatus = value
        End Set
    End Property

    ''' <summary>
    ''' The counters are Doubles, so adding 1 stays exact up to 9007199254740992, well past
    ''' Integer's 2147483647.
    ''' </summary>
    Public Property dSerialMessageCount As Double
        Get
            Return m_dSerialMessageCount
        End Get
        Set(ByVal value As Double)
            m_dSerialMessageCount = value
        End Set
    End Property

    ''' <summary>
    ''' Timeouts, CRC errors and failures are separate totals. Nothing here adds them into each
    ''' other or into dSerialMessageCount.
    ''' </summary>
    Public Property dSerialMessageTimeouts As Double
        Get
            Return m_dSerialMessageTimeouts
        End Get
        Set(ByVal value As Double)
            m_dSerialMessageTimeouts = value
        End Set
    End Property

    Public Property dSerialMessageCRCErrors As Double
        Get
            Return m_dSerialMessageCRCErrors
        End Get
        Set(ByVal value As Double)
            m_dSerialMessageCRCErrors = value
        End Set
    End Property

    Public Property dSerialMessageFailures As Double
        Get
            Return m_dSerialMessageFailures
        End Get
        Set(ByVal value As Double)
            m_dSerialMessageFailures = value
        End Set
    End Property

    ''' <summary>
    ''' The rate is stored as given. Nothing here computes it from the message counts.
    ''' </summary>
    Public Property dSerialMessageRate As Double
        Get
            Return m_dSerialMessageRate
        End Get
        Set(ByVal value As Double)
            m_dSerialMessageRate = value
        End Set
    End Property

#End Region

#Region "Backing Fields for scheduler task list"
#End Region

#Region "Scheduler task list properties"

    ''' <summary>
    ''' The whole task list is one string, replaced as a unit on each write.
    ''' </summary>
    Public Property strSchedulerTaskList As String
        Get
            Return m_strSchedulerTaskList
        End Get
        Set(ByVal Value As String)
            m_strSchedulerTaskList = Value
        End Set
    End Property

#End Region


    '********* User-operated feature properties *********'

#Region "Backing fields (laser on/off etc.)"
#End Region

#Region "Laser status properties"
    ''' <summary>
    ''' The On, Off and Standby parameters are held independently. Nothing here keeps them mutually
    ''' exclusive.
    ''' </summary>
    Public Property booLaserOn As clsLaserParameter 'state - True=On
        Get
            Return m_booLaserOn
        End Get
        Set(ByVal value As clsLaserParameter)
            m_booLaserOn = value
        End Set
    End Property

    ''' <summary>
    ''' A plain Boolean, set and read directly, unlike the On, Off and Standby states, which are
    ''' clsLaserParameter objects.
    ''' </summary>
    Public Property booLaserStartup As Boolean 'state - True=On
        Get
            Return m_booLaserStartup
        End Get
        Set(ByVal value As Boolean)
            m_booLaserStartup = value
        End Set
    End Property

    Public Property booLaserOff As clsLaserParameter    'state - True=Off
        Get
            Return m_booLaserOff
        End Get
        Set(ByVal value As clsLaserParameter)
            m_booLaserOff = value
        End Set
    End Property

    Public Property booLaserInStandby As clsLaserParameter 'state - True=Standby
        Get
            Return m_booLaserInStandby
        End Get
        Set(ByVal value As clsLaserParameter)
            m_booLaserInStandby = value
        End Set
    End Property

    ''' <summary>
    ''' The pointing-diode on-state parameter is separate from booPointingDiodeFitted. Storing one
    ''' does not change the other.
    ''' </summary>
    Public Property PointingDiodeOn As clsLaserParameter 'state - True=On
        Get
            Return m_PointingDiodeOn
        End Get
        Set(ByVal value As clsLaserParameter)
            m_PointingDiodeOn = value
        End Set
    End Property

    Public Property booRemoteControlOn As clsLaserParameter   'state - True=Remote
        Get
            Return m_booRemoteControlOn
        End Get
        Set(ByVal value As clsLaserParameter)
            m_booRemoteControlOn = value
        End Set
    End Property

    ''' <summary>
    ''' The processing mode parameter is stored as given, with no check against the laser state
    ''' parameters.
    ''' </summary>
    Public Property intProcessingMode As clsLaserParameter
        Get
            Return m_intProcessingMode
        End Get
        Set(ByVal value As clsLaserParameter)
            m_intProcessingMode = value
        End Set
    End Property

    ''' <summary>
    ''' Despite the "int" prefix this is a Single, so a power of 12.75 stays 12.75.
    ''' </summary>
    Public Property intLaserPower As Single
        Get
            intLaserPower = m_intLaserPower
        End Get
        Set(ByVal Value As Single)
            m_intLaserPower = Value
        End Set
    End Property

    ''' <summary>
    ''' Channels 1 and 2 are separate Singles. Setting one leaves the other as it was.
    ''' </summary>
    Public Property sfLaserEnergy1 As Single  'Laser energy channel 1
        Get
            Return m_sfLaserEnergy1
        End Get
        Set(ByVal value As Single)
            m_sfLaserEnergy1 = value
        End Set
    End Property

    Public Property sfLaserEnergy2 As Single  'Laser energy channel 2
        Get
            Return m_sfLaserEnergy2
        End Get
        Set(ByVal value As Single)
            m_sfLaserEnergy2 = value
        End Set
    End Property

    Public Property intAlarmNumber() As String
        Get
            Return m_intAlarmNumber
        End Get
        Set(ByVal Value As String)
            ' Notifies only when the alarm really changes to a non-empty value other than "0", so
            ' re-reading the same code stays silent. The check runs before the store below, so it
            ' compares against the old value. Values compare as text, so going from "5" to "05"
            ' counts as a new alarm. VB compares a Nothing string as equal to "", so the first
            ' alarm after start notifies.
            If Value <> "" And Value <> "0" And m_intAlarmNumber <> Value Then
                ' DoNotify runs before the store below, so code that reads intAlarmNumber during
                ' this call still sees the previous alarm code.
                DoNotify(NotifyEvents.neLaserError, 1, 0, "")
            End If
            ' Stored whether or not a notification fired. Writing "0" or "" clears the alarm, and
            ' the same code arriving later notifies again.
            m_intAlarmNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' Held separately from strWarningNumbers. Setting either one never updates or checks the
    ''' other.
    ''' </summary>
    Public Property intNumberOfWarnings As Short  'number of warning(s) present
        Get
            Return m_intNumberOfWarnings
        End Get
        Set(ByVal value As Short)
            ' Stored as given, with no range check. A negative Short is accepted.
            m_intNumberOfWarnings = value
        End Set
    End Property

    Public Property strWarningNumbers As String   'string containing warnings as e.g. ":10:25:3:"
        Get
            Return m_strWarningNumbers
        End Get
        Set(ByVal Value As String)
            ' Len of Nothing is 0 in VB, so Nothing and "" both clear silently. Any textual change
            ' notifies, including a reorder such as ":10:25:3:" to ":25:10:3:" or dropping one
            ' code.
            If Len(Value) <> 0 And m_strWarningNumbers <> Value Then
                ' Unlike the alarm rule, "0" is not excluded here, so changing the warning text to
                ' "0" notifies. Code that reads strWarningNumbers inside this call still sees the
                ' old text.
                DoNotify(NotifyEvents.neLaserWarning, 1, 0, "")
            End If
            ' Stored after the comparison, for the same reason as the alarm number.
            m_strWarningNumbers = Value
        End Set
    End Property

    Public Property sfCaseTemperature As Single  'laser case temp
        Get
            Return m_sfCaseTemperature
        End Get
        Set(ByVal value As Single)
            ' Case temperature and its alarm limit are stored without comparison. Neither setter
            ' notifies, unlike the alarm and warning numbers, so exceeding the limit raises
            ' nothing here.
            m_sfCaseTemperature = value
        End Set
    End Property

    Public Property sfCaseTemperatureHiAlarmLimit As Single  'laser case temp alarm limit
        Get
            Return m_sfCaseTemperatureHiAlarmLimit
        End Get
        Set(ByVal value As Single)
            m_sfCaseTemperatureHiAlarmLimit = value
        End Set
    End Property
#End Region


End Class
