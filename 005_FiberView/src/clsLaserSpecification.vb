' Holds one laser's specification as a flat set of private fields. Each field is exposed through a
' read/write property that stores and returns the value unchanged. Nothing here validates,
' converts, relates or derives values, so range checks and calculations on the diode currents,
' calibration gradients and intercepts, or capability flags happen in the callers that fill and
' read the object. With no constructor, numeric fields start at zero, Booleans at False and the
' two strings at Nothing. The setters can be called in any order.
Option Strict Off
Option Explicit On
''' <summary>
''' Friend limits the class to its own assembly. It is a reference type, so every holder of one
''' instance sees the same field values after any property write.
''' </summary>
Friend Class clsLaserSpecification

    ' Styles of laser families that no supported laser reports.
    Public Enum enumLaserStyle
        hprRegenAmp = 210
        hprSuperContinuumSC52V = 211
        hprFs1030 = 212
        hprFanSweep = 213
    End Enum

    ''' <summary>
    ''' Byte holds 0 to 255. Under Option Strict Off, an Integer or enum value assigned through
    ''' byLaserStyle is narrowed implicitly and raises OverflowException at run time if it is out of
    ''' range.
    ''' </summary>
    Private m_byLaserStyle As Byte
    ''' <summary>
    ''' Both string fields are Nothing until set, so a caller reading them first gets Nothing rather
    ''' than text.
    ''' </summary>
    Private m_strSerialNumber As String
    Private m_strMACAddress As String

    ''' <summary>
    ''' Short limits both power values to -32768 through 32767. The class keeps no relation between
    ''' the maximum power and the headroom, so either can be set without regard to the other.
    ''' </summary>
    Private m_shoMaximumLaserPower As Short
    Private m_shoOutputPowerHeadroom As Short
    Private m_sinOutputThreshold As Single
    ''' <summary>
    ''' The three diode current limits are independent fields. Nothing here keeps the running
    ''' maximum at or below the absolute maximum, or ties it to the initial value.
    ''' </summary>
    Private m_sinMaxDiodeCurrent As Single
    Private m_sinInitialMaxDiodeCurrent As Single
    Private m_sinAbsoluteMaxDiodeCurrent As Single
    ''' <summary>
    ''' Initial and current calibration values are kept as separate gradient and intercept pairs, so
    ''' the current pair can be overwritten while the initial pair stays as set. The class never
    ''' copies one pair into the other.
    ''' </summary>
    Private m_sinInitialDiodeCalibrationGraphGradient As Single
    Private m_sinInitialDiodeCalibrationGraphYAxisIntercept As Single
    Private m_sinCurrentDiodeCalibrationGraphGradient As Single
    Private m_sinCurrentDiodeCalibrationGraphYAxisIntercept As Single
    ''' <summary>
    ''' Counts and configuration codes are stored exactly as given; zero or a negative number of
    ''' modulators is accepted.
    ''' </summary>
    Private m_intNumberOfModulators As Integer
    Private m_vhpConfiguration As Integer
    Private m_intBuildConfiguration As Integer
    Private m_sinMaxModulatorCurrent As Single
    ''' <summary>
    ''' Each capability Boolean is independent. A combination such as booFanFitted True with
    ''' booFanCoolingSupported False is stored without any check.
    ''' </summary>
    Private m_booWaterCooled As Boolean
    Private m_booFibrePierceEnabled As Boolean
    ''' <summary>
    ''' The scale factor is kept whether or not booFibrePierceEnabled is set. The class does not
    ''' clear or ignore it when piercing is disabled.
    ''' </summary>
    Private m_sinFibrePierceScaleFactor As Single
    Private m_booPointingDiodeFitted As Boolean
    Private m_booFanCoolingSupported As Boolean
    Private m_booFanFitted As Boolean
    Private m_booEPCLevelReportingSupported As Boolean
    Private m_booProcessCyclesSupported As Boolean
    Private m_booLibraryShapesSupported As Boolean
    Private m_booBurstModeSupported As Boolean
    Private m_booExtendedZoneStatusMessagingSupported As Boolean
    Private m_booRunTimersSupported As Boolean
    Private m_booMCIFPowerOnStatusReportingSupported As Boolean
    Private m_booCommunicationsWatchdogsSupported As Boolean
    Private m_booTCPIPSupported As Boolean
    Private m_booIPv6Supported As Boolean
    Private m_booVariableBaudRatesSupported As Boolean
    Private m_booPowerInPercentage As Boolean
    Private m_booLowPowerModeAvailable As Boolean
    Private m_booSimmerModeAvailable As Boolean
    Private m_booPulseToSimmer As Boolean
    Private m_booHighSpecPierceDetectAvailable As Boolean
    Private m_booPsetPierceDetectAvailable As Boolean
    Private m_booControlLogsAvailable As Boolean

    ''' <summary>
    ''' The first three properties use Return while the later ones assign to the property name; both
    ''' forms hand the caller the field's current value.
    ''' </summary>
    Public Property byLaserStyle() As Byte
        Get
            Return m_byLaserStyle
        End Get
        Set(ByVal Value As Byte)
            m_byLaserStyle = Value
        End Set
    End Property

    Public Property strSerialNumber() As String
        Get
            Return m_strSerialNumber
        End Get
        Set(ByVal Value As String)
            m_strSerialNumber = Value
        End Set
    End Property

    Public Property strMACAddress() As String
        Get
            Return m_strMACAddress
        End Get
        Set(ByVal Value As String)
            m_strMACAddress = Value
        End Set
    End Property

    Public Property shoMaximumLaserPower() As Short
        Get
            ' Assigning to the property name inside Get sets the return value, which is returned
            ' when the getter reaches End Get.
            shoMaximumLaserPower = m_shoMaximumLaserPower
        End Get
        Set(ByVal Value As Short)
            m_shoMaximumLaserPower = Value
        End Set
    End Property

    Public Property shoOutputPowerHeadroom() As Short
        Get
            shoOutputPowerHeadroom = m_shoOutputPowerHeadroom
        End Get
        Set(ByVal Value As Short)
            m_shoOutputPowerHeadroom = Value
        End Set
    End Property

    Public Property sinOutputThreshold() As Single
        Get
            sinOutputThreshold = m_sinOutputThreshold
        End Get
        Set(ByVal Value As Single)
            m_sinOutputThreshold = Value
        End Set
    End Property

    ''' <summary>
    ''' Single holds about seven significant decimal digits. A current read back is the stored value
    ''' after rounding to Single, not necessarily the exact Double a caller assigned.
    ''' </summary>
    Public Property sinMaxDiodeCurrent() As Single
        Get
            sinMaxDiodeCurrent = m_sinMaxDiodeCurrent
        End Get
        Set(ByVal Value As Single)
            m_sinMaxDiodeCurrent = Value
        End Set
    End Property
    Public Property sinInitialMaxDiodeCurrent() As Single
        Get
            sinInitialMaxDiodeCurrent = m_sinInitialMaxDiodeCurrent
        End Get
        Set(ByVal Value As Single)
            m_sinInitialMaxDiodeCurrent = Value
        End Set
    End Property
    Public Property sinAbsoluteMaxDiodeCurrent() As Single
        Get
            sinAbsoluteMaxDiodeCurrent = m_sinAbsoluteMaxDiodeCurrent
        End Get
        Set(ByVal Value As Single)
            m_sinAbsoluteMaxDiodeCurrent = Value
        End Set
    End Property
    Public Property sinInitialDiodeCalibrationGraphGradient() As Single
        Get
            sinInitialDiodeCalibrationGraphGradient = m_sinInitialDiodeCalibrationGraphGradient
        End Get
        Set(ByVal Value As Single)
            m_sinInitialDiodeCalibrationGraphGradient = Value
        End Set
    End Property
    Public Property sinInitialDiodeCalibrationGraphYAxisIntercept() As Single
        Get
            sinInitialDiodeCalibrationGraphYAxisIntercept = m_sinInitialDiodeCalibrationGraphYAxisIntercept
        End Get
        Set(ByVal Value As Single)
            m_sinInitialDiodeCalibrationGraphYAxisIntercept = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting the current calibration pair takes two separate setter calls. A reader between those
    ''' calls sees the new gradient with the old intercept.
    ''' </summary>
    Public Property sinCurrentDiodeCalibrationGraphGradient() As Single
        Get
            sinCurrentDiodeCalibrationGraphGradient = m_sinCurrentDiodeCalibrationGraphGradient
        End Get
        Set(ByVal Value As Single)
            m_sinCurrentDiodeCalibrationGraphGradient = Value
        End Set
    End Property

    Public Property sinCurrentDiodeCalibrationGraphYAxisIntercept() As Single
        Get
            sinCurrentDiodeCalibrationGraphYAxisIntercept = m_sinCurrentDiodeCalibrationGraphYAxisIntercept
        End Get
        Set(ByVal Value As Single)
            m_sinCurrentDiodeCalibrationGraphYAxisIntercept = Value
        End Set
    End Property

    Public Property intNumberOfModulators() As Integer
        Get
            intNumberOfModulators = m_intNumberOfModulators
        End Get
        Set(ByVal Value As Integer)
            m_intNumberOfModulators = Value
        End Set
    End Property
    ''' <summary>
    ''' vhpConfiguration and intBuildConfiguration both store Integer codes with no check against
    ''' any enumeration or range.
    ''' </summary>
    Public Property vhpConfiguration() As Integer
        Get
            vhpConfiguration = m_vhpConfiguration
        End Get
        Set(ByVal Value As Integer)
            m_vhpConfiguration = Value
        End Set
    End Property
    Public Property intBuildConfiguration() As Integer
        Get
            intBuildConfiguration = m_intBuildConfiguration
        End Get
        Set(ByVal Value As Integer)
            m_intBuildConfiguration = Value
        End Set
    End Property
    Public Property sinMaxModulatorCurrent() As Single
        Get
            sinMaxModulatorCurrent = m_sinMaxModulatorCurrent
        End Get
        Set(ByVal Value As Single)
            m_sinMaxModulatorCurrent = Value
        End Set
    End Property

    Public Property booWaterCooled() As Boolean
        Get
            booWaterCooled = m_booWaterCooled
        End Get
        Set(ByVal Value As Boolean)
            m_booWaterCooled = Value
        End Set
    End Property

    Public Property booFibrePierceEnabled() As Boolean
        Get
            booFibrePierceEnabled = m_booFibrePierceEnabled
        End Get
        Set(ByVal Value As Boolean)
            m_booFibrePierceEnabled = Value
        End Set
    End Property

    Public Property sinFibrePierceScaleFactor() As Single
        Get
            sinFibrePierceScaleFactor = m_sinFibrePierceScaleFactor
        End Get
        Set(ByVal Value As Single)
            m_sinFibrePierceScaleFactor = Value
        End Set
    End Property

    Public Property booPointingDiodeFitted() As Boolean
        Get
            booPointingDiodeFitted = m_booPointingDiodeFitted
        End Get
        Set(ByVal Value As Boolean)
            m_booPointingDiodeFitted = Value
        End Set
    End Property
    Public Property booFanCoolingSupported() As Boolean
        Get
            booFanCoolingSupported = m_booFanCoolingSupported
        End Get
        Set(ByVal Value As Boolean)
            m_booFanCoolingSupported = Value
        End Set
    End Property
    Public Property booFanFitted() As Boolean
        Get
            booFanFitted = m_booFanFitted
        End Get
        Set(ByVal Value As Boolean)
            m_booFanFitted = Value
        End Set
    End Property
    Public Property booEPCLevelReportingSupported() As Boolean
        Get
            booEPCLevelReportingSupported = m_booEPCLevelReportingSupported
        End Get
        Set(ByVal Value As Boolean)
            m_booEPCLevelReportingSupported = Value
        End Set
    End Property
    Public Property booProcessCyclesSupported() As Boolean
        Get
            booProcessCyclesSupported = m_booProcessCyclesSupported
        End Get
        Set(ByVal Value As Boolean)
            m_booProcessCyclesSupported = Value
        End Set
    End Property
    Public Property booLibraryShapesSupported() As Boolean
        Get
            booLibraryShapesSupported = m_booLibraryShapesSupported
        End Get
        Set(ByVal Value As Boolean)
            m_booLibraryShapesSupported = Value
        End Set
    End Property
    Public Property booBurstModeSupported() As Boolean
        Get
            booBurstModeSupported = m_booBurstModeSupported
        End Get
        Set(ByVal Value As Boolean)
            m_booBurstModeSupported = Value
        End Set
    End Property
    Public Property booExtendedZoneStatusMessagingSupported() As Boolean
        Get
            booExtendedZoneStatusMessagingSupported = m_booExtendedZoneStatusMessagingSupported
        End Get
        Set(ByVal Value As Boolean)
            m_booExtendedZoneStatusMessagingSupported = Value
        End Set
    End Property
    Public Property booRunTimersSupported() As Boolean
        Get
            booRunTimersSupported = m_booRunTimersSupported
        End Get
        Set(ByVal Value As Boolean)
            m_booRunTimersSupported = Value
        End Set
    End Property
    Public Property booMCIFPowerOnStatusReportingSupported() As Boolean
        Get
            booMCIFPowerOnStatusReportingSupported = m_booMCIFPowerOnStatusReportingSupported
        End Get
        Set(ByVal Value As Boolean)
            m_booMCIFPowerOnStatusReportingSupported = Value
        End Set
    End Property
    Public Property booCommunicationsWatchdogsSupported() As Boolean
        Get
            booCommunicationsWatchdogsSupported = m_booCommunicationsWatchdogsSupported
        End Get
        Set(ByVal Value As Boolean)
            m_booCommunicationsWatchdogsSupported = Value
        End Set
    End Property
    Public Property booTCPIPSupported() As Boolean
        Get
            booTCPIPSupported = m_booTCPIPSupported
        End Get
        Set(ByVal Value As Boolean)
            m_booTCPIPSupported = Value
        End Set
    End Property
    ''' <summary>
    ''' booIPv6Supported is stored apart from booTCPIPSupported, so the class allows it to be True
    ''' while TCP/IP support is False.
    ''' </summary>
    Public Property booIPv6Supported() As Boolean
        Get
            booIPv6Supported = m_booIPv6Supported
        End Get
        Set(ByVal Value As Boolean)
            m_booIPv6Supported = Value
        End Set
    End Property

    Public Property booVariableBaudRatesSupported() As Boolean
        Get
            booVariableBaudRatesSupported = m_booVariableBaudRatesSupported
        End Get
        Set(ByVal Value As Boolean)
            m_booVariableBaudRatesSupported = Value
        End Set
    End Property

    ''' <summary>
    ''' booPowerInPercentage is only a stored flag. The power fields keep their raw Short values
    ''' whatever it says, so any percentage conversion is left to callers.
    ''' </summary>
    Public Property booPowerInPercentage() As Boolean
        Get
            booPowerInPercentage = m_booPowerInPercentage
        End Get
        Set(ByVal Value As Boolean)
            m_booPowerInPercentage = Value
        End Set
    End Property

    Public Property booLowPowerModeAvailable() As Boolean
        Get
            booLowPowerModeAvailable = m_booLowPowerModeAvailable
        End Get
        Set(ByVal Value As Boolean)
            m_booLowPowerModeAvailable = Value
        End Set
    End Property

    Public Property booSimmerModeAvailable() As Boolean
        Get
            booSimmerModeAvailable = m_booSimmerModeAvailable
        End Get
        Set(ByVal Value As Boolean)
            m_booSimmerModeAvailable = Value
        End Set
    End Property

    ''' <summary>
    ''' booPulseToSimmer does not depend on booSimmerModeAvailable here; each flag is set separately
    ''' and read back as stored.
    ''' </summary>
    Public Property booPulseToSimmer() As Boolean
        Get
            booPulseToSimmer = m_booPulseToSimmer
        End Get
        Set(ByVal Value As Boolean)
            m_booPulseToSimmer = Value
        End Set
    End Property
    Public Property booHighSpecPierceDetectAvailable() As Boolean
        Get
            booHighSpecPierceDetectAvailable = m_booHighSpecPierceDetectAvailable
        End Get
        Set(ByVal Value As Boolean)
            m_booHighSpecPierceDetectAvailable = Value
        End Set
    End Property

    Public Property booPsetPierceDetectAvailable() As Boolean
        Get
            booPsetPierceDetectAvailable = m_booPsetPierceDetectAvailable
        End Get
        Set(ByVal Value As Boolean)
            m_booPsetPierceDetectAvailable = Value
        End Set
    End Property

    ''' <summary>
    ''' The last property follows the same pattern as the rest: a straight read and write of its
    ''' field, which is False until a caller sets it.
    ''' </summary>
    Public Property booControlLogsAvailable() As Boolean
        Get
            booControlLogsAvailable = m_booControlLogsAvailable
        End Get
        Set(ByVal Value As Boolean)
            m_booControlLogsAvailable = Value
        End Set
    End Property
End Class
