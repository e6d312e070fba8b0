' Holds the laser module's status, fault flags, measurements and limit settings as read/write
' properties over backing fields of the partial LaserData class. Most properties are indexed by a
' Byte that selects one element of the matching backing store, either a modulator ID or a device
' index, so each index keeps its own value; the rest are single values for the whole object. Each
' setter stores the value as given, with no range check, clamping or change notification, so
' writers and readers share the state directly and the last write wins. Each getter returns the
' stored value, and two of them pass it through CInt first.
Partial Public Class LaserData

    ''' <summary>
    ''' Keyed by modulator ID rather than device index. The Byte is stored and returned unchanged,
    ''' with no masking, so whatever a caller writes is exactly what the next reader sees. Writing
    ''' one ID leaves every other ID's entry untouched. Because the index is a Byte, only 0 to 255
    ''' can be passed, and nothing here checks that the ID lies inside the backing store.
    ''' </summary>
    Public Property ModulatorWarnings2(ByVal byModulatorID As Byte) As Byte
        Get
            Return m_ModulatorWarnings2(byModulatorID)
        End Get
        Set(ByVal Value As Byte)
            m_ModulatorWarnings2(byModulatorID) = Value
        End Set
    End Property

    ''' <summary>
    ''' One value for the whole object, not one per modulator. The setter accepts any Short,
    ''' including negative values, because nothing here restricts the range.
    ''' </summary>
    Public Property ModulatorsEnabled() As Short
        Get
            Return m_ModulatorsEnabled
        End Get
        Set(ByVal Value As Short)
            m_ModulatorsEnabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same modulator-ID indexing as ModulatorWarnings2, so one ID selects an entry in
    ''' both, but the two stores are written separately. The value is a Single, which keeps about
    ''' seven significant digits. A Double such as 12.3456789 written here therefore reads back as
    ''' about 12.345679.
    ''' </summary>
    Public Property ModulatorDewPoint(ByVal byModulatorID As Byte) As Single
        Get
            Return m_ModulatorDewPoint(byModulatorID)
        End Get
        Set(ByVal Value As Single)
            m_ModulatorDewPoint(byModulatorID) = Value
        End Set
    End Property

    ''' <summary>
    ''' Each device index holds its own string. Nothing can be stored, and it is then returned as
    ''' Nothing, so readers that format or compare the version must handle that case.
    ''' </summary>
    Public Property MELRADEX_SwVersion(ByVal byDeviceIndex As Byte) As String
        Get
            Return m_MELRADEX_SwVersion(byDeviceIndex)
        End Get
        Set(ByVal Value As String)
            m_MELRADEX_SwVersion(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from MELRADEX_SwVersion even though both use the same device index. Writing a
    ''' serial number never changes the stored version, and the reverse is also true.
    ''' </summary>
    Public Property MELRADEX_SerialNum(ByVal byDeviceIndex As Byte) As String
        Get
            Return m_MELRADEX_SerialNum(byDeviceIndex)
        End Get
        Set(ByVal Value As String)
            m_MELRADEX_SerialNum(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' A single Short for the whole object. None of the indexed properties in this class read it,
    ''' so they accept reads and writes whatever value it holds.
    ''' </summary>
    Public Property LaserModuleType() As Short
        Get
            Return m_LaserModuleType
        End Get
        Set(ByVal Value As Short)
            m_LaserModuleType = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts a run of per-device Boolean flags that share one pattern: the getter returns the flag
    ''' stored for byDeviceIndex and the setter overwrites it. No flag latches, and none is combined
    ''' with the others here. A flag is cleared simply by writing False.
    ''' </summary>
    Public Property MELRADEX_OpticalFault(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_OpticalFault(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_OpticalFault(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' A separate store from MELRADEX_OpticalFault. Setting this flag for a device leaves that
    ''' device's other flags as they were.
    ''' </summary>
    Public Property MELRADEX_HardwareFault(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_HardwareFault(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_HardwareFault(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' An independent flag with the same per-device indexing as the flags around it.
    ''' </summary>
    Public Property MELRADEX_OEMFault(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_OEMFault(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_OEMFault(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Relay A and relay B each have their own store. Writing one relay's state never changes the
    ''' other's, so a reader comparing the two sees whatever each writer last stored.
    ''' </summary>
    Public Property MELRADEX_ShutdownRelayAState(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_ShutdownRelayAState(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_ShutdownRelayAState(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The partner of MELRADEX_ShutdownRelayAState, indexed the same way and kept in a separate
    ''' store.
    ''' </summary>
    Public Property MELRADEX_ShutdownRelayBState(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_ShutdownRelayBState(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_ShutdownRelayBState(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores the flag as given. Nothing here derives it from, or ties it to,
    ''' MELRADEX_UnbalancedDriverFault or MELRADEX_DriverCondenseFault.
    ''' </summary>
    Public Property MELRADEX_DriverFaultState(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_DriverFaultState(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_DriverFaultState(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' An independent per-device flag, like the other fault properties.
    ''' </summary>
    Public Property MELRADEX_BackReflectionFault(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_BackReflectionFault(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_BackReflectionFault(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored per device, separately from MELRADEX_OverPowerFault, even though both are output-side
    ''' faults by name.
    ''' </summary>
    Public Property MELRADEX_OutputFault(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_OutputFault(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_OutputFault(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' An independent per-device flag.
    ''' </summary>
    Public Property MELRADEX_GroundFault(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_GroundFault(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_GroundFault(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Appears before its numbered partner 1, but the order of declaration has no effect. Each of
    ''' the two scattered-light flags has its own store.
    ''' </summary>
    Public Property MELRADEX_ScatteredLightFault2(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_ScatteredLightFault2(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_ScatteredLightFault2(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The counterpart of MELRADEX_ScatteredLightFault2, indexed and stored the same way.
    ''' </summary>
    Public Property MELRADEX_ScatteredLightFault1(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_ScatteredLightFault1(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_ScatteredLightFault1(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' BDOFault1 and BDOFault2 are separate flags. Neither is derived from the Integer
    ''' MELRADEX_BDOVoltage stored further down.
    ''' </summary>
    Public Property MELRADEX_BDOFault1(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_BDOFault1(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_BDOFault1(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The second BDO flag, written and read independently of MELRADEX_BDOFault1.
    ''' </summary>
    Public Property MELRADEX_BDOFault2(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_BDOFault2(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_BDOFault2(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' An independent per-device flag. Nothing here compares it against the heat-sink or PCB
    ''' temperature readings.
    ''' </summary>
    Public Property MELRADEX_ColdPlateTempFault(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_ColdPlateTempFault(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_ColdPlateTempFault(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' An independent per-device flag.
    ''' </summary>
    Public Property MELRADEX_PumpFault(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_PumpFault(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_PumpFault(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. No check against the Current0 to Current3 values is made here.
    ''' </summary>
    Public Property MELRADEX_UnbalancedDriverFault(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_UnbalancedDriverFault(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_UnbalancedDriverFault(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The LT_ flags are used under their names as they stand. Each of the three has its own
    ''' per-device store.
    ''' </summary>
    Public Property MELRADEX_LT_OVER_T(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_LT_OVER_T(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_LT_OVER_T(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' An independent LT_ flag for the same device index.
    ''' </summary>
    Public Property MELRADEX_LT_OSD_FB(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_LT_OSD_FB(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_LT_OSD_FB(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The third LT_ flag, indexed and stored the same way.
    ''' </summary>
    Public Property MELRADEX_LT_OSD_WL(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_LT_OSD_WL(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_LT_OSD_WL(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' An independent flag. Nothing here checks it against MELRADEX_OutputPowerMonitor.
    ''' </summary>
    Public Property MELRADEX_OverPowerFault(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_OverPowerFault(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_OverPowerFault(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The driver and OEM condense flags are separate stores. Setting one for a device does not set
    ''' the other.
    ''' </summary>
    Public Property MELRADEX_DriverCondenseFault(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_DriverCondenseFault(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_DriverCondenseFault(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The OEM counterpart of MELRADEX_DriverCondenseFault, kept in its own store.
    ''' </summary>
    Public Property MELRADEX_OEMCondenseFault(ByVal byDeviceIndex As Byte) As Boolean
        Get
            Return m_MELRADEX_OEMCondenseFault(byDeviceIndex)
        End Get
        Set(ByVal Value As Boolean)
            m_MELRADEX_OEMCondenseFault(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts the per-device Integer readings. These accessors apply no scaling or unit conversion,
    ''' so the Integer written is the Integer read. HeatSinkTemp1 and HeatSinkTemp2 are separate
    ''' stores for the same device index.
    ''' </summary>
    Public Property MELRADEX_HeatSinkTemp1(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_HeatSinkTemp1(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_HeatSinkTemp1(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The second heat-sink reading, independent of the first.
    ''' </summary>
    Public Property MELRADEX_HeatSinkTemp2(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_HeatSinkTemp2(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_HeatSinkTemp2(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Held as a raw Integer. Neither BDO fault flag is updated when this value changes.
    ''' </summary>
    Public Property MELRADEX_BDOVoltage(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_BDOVoltage(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_BDOVoltage(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Current0 to Current3 are four separate per-device stores numbered from 0. No accessor takes
    ''' a channel number, so code that loops over channels must name each property.
    ''' </summary>
    Public Property MELRADEX_Current0(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_Current0(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_Current0(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The second current channel, following the pattern of MELRADEX_Current0.
    ''' </summary>
    Public Property MELRADEX_Current1(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_Current1(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_Current1(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The third current channel.
    ''' </summary>
    Public Property MELRADEX_Current2(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_Current2(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_Current2(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The fourth and last current channel. No Current4 exists, so a loop over channels stops at 3.
    ''' </summary>
    Public Property MELRADEX_Current3(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_Current3(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_Current3(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Voltage0 to Voltage3 match Current0 to Current3 by suffix. Nothing makes a current and its
    ''' voltage get written together, so a reader can see one updated while the other is still
    ''' stale.
    ''' </summary>
    Public Property MELRADEX_Voltage0(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_Voltage0(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_Voltage0(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The second voltage channel.
    ''' </summary>
    Public Property MELRADEX_Voltage1(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_Voltage1(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_Voltage1(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The third voltage channel.
    ''' </summary>
    Public Property MELRADEX_Voltage2(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_Voltage2(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_Voltage2(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The fourth voltage channel, the partner of MELRADEX_Current3.
    ''' </summary>
    Public Property MELRADEX_Voltage3(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_Voltage3(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_Voltage3(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Output and seed power are separate per-device Integer stores, and neither one updates the
    ''' other.
    ''' </summary>
    Public Property MELRADEX_OutputPowerMonitor(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_OutputPowerMonitor(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_OutputPowerMonitor(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The seed counterpart of MELRADEX_OutputPowerMonitor.
    ''' </summary>
    Public Property MELRADEX_SeedPowerMonitor(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_SeedPowerMonitor(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_SeedPowerMonitor(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' A further independent Integer power value, indexed by device.
    ''' </summary>
    Public Property MELRADEX_RALPower(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_RALPower(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_RALPower(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' A per-device Integer reading with no link to MELRADEX_ColdPlateTempFault or to the heat-sink
    ''' values.
    ''' </summary>
    Public Property MELRADEX_DriverPCBTemp(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_MELRADEX_DriverPCBTemp(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_MELRADEX_DriverPCBTemp(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The RedPower_ settings are stored as Double per device index, with no rounding or range
    ''' limit applied on write.
    ''' </summary>
    Public Property RedPower_BiasSetting(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_BiasSetting(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_BiasSetting(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Thermistor limits come as high alarm limits for Therm1 to Therm6, with low alarm limits only
    ''' for Therm5 and Therm6. Each limit is its own per-device store.
    ''' </summary>
    Public Property RedPower_Therm1HighAlarmLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm1HighAlarmLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm1HighAlarmLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' An independent high alarm limit, indexed the same way.
    ''' </summary>
    Public Property RedPower_Therm2HighAlarmLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm2HighAlarmLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm2HighAlarmLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' An independent high alarm limit.
    ''' </summary>
    Public Property RedPower_Therm3HighAlarmLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm3HighAlarmLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm3HighAlarmLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The last thermistor that has only a high alarm limit.
    ''' </summary>
    Public Property RedPower_Therm4HighAlarmLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm4HighAlarmLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm4HighAlarmLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The high alarm limit for Therm5, whose low alarm limit follows.
    ''' </summary>
    Public Property RedPower_Therm5HighAlarmLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm5HighAlarmLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm5HighAlarmLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing enforces an order between limits. A low limit above the matching high limit, or a
    ''' warning limit beyond its alarm limit, is stored as given, so any check must happen before
    ''' the write.
    ''' </summary>
    Public Property RedPower_Therm5LowAlarmLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm5LowAlarmLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm5LowAlarmLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The high alarm limit for Therm6, whose low alarm limit follows.
    ''' </summary>
    Public Property RedPower_Therm6HighAlarmLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm6HighAlarmLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm6HighAlarmLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The low alarm limit for Therm6, stored separately from its high limit.
    ''' </summary>
    Public Property RedPower_Therm6LowAlarmLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm6LowAlarmLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm6LowAlarmLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Warning limits mirror the alarm limits: high for Therm1 to Therm6, and low for Therm5 and
    ''' Therm6 only. They are separate stores from the alarm limits.
    ''' </summary>
    Public Property RedPower_Therm1HighWarningLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm1HighWarningLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm1HighWarningLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' An independent high warning limit.
    ''' </summary>
    Public Property RedPower_Therm2HighWarningLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm2HighWarningLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm2HighWarningLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' An independent high warning limit.
    ''' </summary>
    Public Property RedPower_Therm3HighWarningLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm3HighWarningLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm3HighWarningLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' An independent high warning limit.
    ''' </summary>
    Public Property RedPower_Therm4HighWarningLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm4HighWarningLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm4HighWarningLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The high warning limit for Therm5.
    ''' </summary>
    Public Property RedPower_Therm5HighWarningLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm5HighWarningLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm5HighWarningLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The low warning limit for Therm5. No check keeps it above the Therm5 low alarm limit.
    ''' </summary>
    Public Property RedPower_Therm5LowWarningLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm5LowWarningLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm5LowWarningLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The high warning limit for Therm6.
    ''' </summary>
    Public Property RedPower_Therm6HighWarningLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm6HighWarningLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm6HighWarningLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The low warning limit for Therm6.
    ''' </summary>
    Public Property RedPower_Therm6LowWarningLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_Therm6LowWarningLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_Therm6LowWarningLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The dew-point alarm and warning limits are stored per device and are not compared with each
    ''' other. ModulatorDewPoint is indexed by modulator ID instead, so matching a reading to a
    ''' limit depends on how the caller relates the two indexes.
    ''' </summary>
    Public Property RedPower_DewPointAlarmLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_DewPointAlarmLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_DewPointAlarmLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The dew-point warning limit, independent of the alarm limit.
    ''' </summary>
    Public Property RedPower_DewPointWarningLimit(ByVal byDeviceIndex As Byte) As Double
        Get
            Return m_RedPower_DewPointWarningLimit(byDeviceIndex)
        End Get
        Set(ByVal Value As Double)
            m_RedPower_DewPointWarningLimit(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter passes the stored element through CInt, so it always returns an Integer whatever
    ''' the element type. If that type holds fractions, CInt rounds half to even, turning 2.5 into 2
    ''' and 3.5 into 4. If it is Boolean, True becomes -1.
    ''' </summary>
    Public Property RedPower_DewPointEnabledStatus(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return CInt(m_RedPower_DewPointEnabledStatus(byDeviceIndex))
        End Get
        Set(ByVal Value As Integer)
            m_RedPower_DewPointEnabledStatus(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The pierce settings are single values for the whole object, not per device, so one write
    ''' affects every device index.
    ''' </summary>
    Public Property RedPower_PierceDetectThresh() As Double
        Get
            Return m_RedPower_PierceDetectThresh
        End Get
        Set(ByVal Value As Double)
            m_RedPower_PierceDetectThresh = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain Integer with no unit conversion or lower bound. Zero or negative values are stored
    ''' as given.
    ''' </summary>
    Public Property RedPower_PierceSampleTime() As Integer
        Get
            Return m_RedPower_PierceSampleTime
        End Get
        Set(ByVal Value As Integer)
            m_RedPower_PierceSampleTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, and not compared with RedPower_PierceSampleTime.
    ''' </summary>
    Public Property RedPower_PierceTimeoutPeriod() As Integer
        Get
            Return m_RedPower_PierceTimeoutPeriod
        End Get
        Set(ByVal Value As Integer)
            m_RedPower_PierceTimeoutPeriod = Value
        End Set
    End Property

    ''' <summary>
    ''' A Byte rather than a Boolean, so any value from 0 to 255 can be stored. Nothing here turns
    ''' it into a true/false state.
    ''' </summary>
    Public Property LowPowerModeEnabled() As Byte
        Get
            Return m_LowPowerModeEnabled
        End Get
        Set(ByVal Value As Byte)
            m_LowPowerModeEnabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Hands out the stored array reference itself, not a copy, so changes a caller makes to the
    ''' returned array's elements change this object's state. The setter keeps the caller's
    ''' reference, which may be Nothing, and does no copying or length check.
    ''' </summary>
    Public Property LowPowerModeModuleIds() As Byte()
        Get
            Return m_LowPowerModeModuleIds
        End Get
        Set(ByVal Value() As Byte)
            m_LowPowerModeModuleIds = Value
        End Set
    End Property

    ''' <summary>
    ''' A Byte flag for the whole object, stored as given and not tied to LowPowerModeEnabled.
    ''' </summary>
    Public Property TempCompEnabled() As Byte
        Get
            Return m_TempCompEnabled
        End Get
        Set(ByVal Value As Byte)
            m_TempCompEnabled = Value
        End Set
    End Property

    ''' <summary>
    ''' SimmerLevel and SimmerLevelMem are stored separately, and setting either one never updates
    ''' the other. Code that needs them consistent must write both.
    ''' </summary>
    Public Property SimmerLevel() As Byte
        Get
            Return m_SimmerLevel
        End Get
        Set(ByVal Value As Byte)
            m_SimmerLevel = Value
        End Set
    End Property

    ''' <summary>
    ''' A String value that may be Nothing and is returned exactly as stored.
    ''' </summary>
    Public Property SimmerLevelMem() As String
        Get
            Return m_SimmerLevelMem
        End Get
        Set(ByVal Value As String)
            m_SimmerLevelMem = Value
        End Set
    End Property

    ''' <summary>
    ''' Like RedPower_DewPointEnabledStatus, the getter converts the stored element with CInt, so
    ''' the same rounding and Boolean rules apply to what is read back.
    ''' </summary>
    Public Property RedPower_Enabled(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return CInt(m_RedPower_Enabled(byDeviceIndex))
        End Get
        Set(ByVal Value As Integer)
            m_RedPower_Enabled(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Despite the names, StatusByte0 and StatusByte1 are Integer. Values outside 0 to 255 are
    ''' accepted, and nothing here masks them to a byte.
    ''' </summary>
    Public Property RedPower_StatusByte0(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_RedPower_StatusByte0(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_RedPower_StatusByte0(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The second status value, stored independently of RedPower_StatusByte0.
    ''' </summary>
    Public Property RedPower_StatusByte1(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_RedPower_StatusByte1(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_RedPower_StatusByte1(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' DigitalIo0 to DigitalIo2 are three separate per-device Integer stores. Nothing splits them
    ''' into individual bits here.
    ''' </summary>
    Public Property RedPower_DigitalIo0(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_RedPower_DigitalIo0(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_RedPower_DigitalIo0(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The second digital I/O value, indexed by device.
    ''' </summary>
    Public Property RedPower_DigitalIo1(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_RedPower_DigitalIo1(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_RedPower_DigitalIo1(byDeviceIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' The third and last digital I/O value. Like the rest, its setter overwrites only this device
    ''' index.
    ''' </summary>
    Public Property RedPower_DigitalIo2(ByVal byDeviceIndex As Byte) As Integer
        Get
            Return m_RedPower_DigitalIo2(byDeviceIndex)
        End Get
        Set(ByVal Value As Integer)
            m_RedPower_DigitalIo2(byDeviceIndex) = Value
        End Set
    End Property

End Class
