''' <summary>
''' Every member returns a fixed value and the class holds no state, so any instance gives the same
''' settings.
''' </summary>
Public Class redPOWERRackDefinitions

    'This class contains the definitions for the redPOWERRack

    'flccCodeType - What type is used by this laser
    Public Function byLaserStyle() As Byte


        ' &H81 is 129; returned as a Byte, so the value must stay within 0 to 255.
        Return (&H81)
    End Function

    '----------------------------------------
    ' This section of declarations describe the laser settings
    'Serial number
    Public Function strSerialNumber() As String
        ' Returns the same string on every call; no per-unit value is generated.
        strSerialNumber = "123456"
    End Function

    'MPU MAC address
    Public Function strMACAddress() As String
        ' Twelve hex digits with no separators, giving six bytes.
        strMACAddress = "0A0B0C0D0E0F"
    End Function

    'Maximum possible output power
    Public Function lonMaxOutputPower() As Integer
        lonMaxOutputPower = 4500
    End Function

    'Maximum possible diode drive current multiplied by 10
    Public Function sinMaxDiodeCurrent() As Single
        ' Kept times ten: 150 is returned as 1500. The other current members below carry no such
        ' factor.
        sinMaxDiodeCurrent = 150 * 10
    End Function

    'Absolute maximum diode drive current. Must not be exceeded even by the calibration routines
    Public Function sinAbsMaxDiodeCurrent() As Single
        sinAbsMaxDiodeCurrent = 25
    End Function

    'Initial or fallback max diode current
    Public Function sinInitialMaxDiodeCurrent() As Single
        ' Kept below the absolute limit of 25 returned by sinAbsMaxDiodeCurrent.
        sinInitialMaxDiodeCurrent = 6
    End Function

    'Maximum modulator current
    Public Function sinMaxModulatorCurrent() As Single
        sinMaxModulatorCurrent = 15
    End Function

    'The percentage margin at the low end where the diode current is controlled in its constant current mode
    Public Function intOutputPowerHeadroom() As Short
        intOutputPowerHeadroom = 5
    End Function

    'The percentage margin at the low end where the diode current should not exceed
    Public Function sinOutputThreshold() As Single
        sinOutputThreshold = 0
    End Function

    'Laser 10W/Amp diode calibration gradient
    Public Function sinDiodeCalibrationGraphGradient() As Single
        sinDiodeCalibrationGraphGradient = 5.0
    End Function

    'Laser Y-axis (10W current) intercept diode calibration
    Public Function sinDiodeCalibrationGraphYAxisIntercept() As Single
        sinDiodeCalibrationGraphYAxisIntercept = -0.01
    End Function

    'Number of modulators in the laser
    Public Function intNumberOfModulators() As Short
        ' Separate from numberOfExtModulators: this returns 0 while that one returns 6.
        intNumberOfModulators = 0
    End Function

    'Number of laser modules
    Public Function numberOfLaserModules() As Byte()
        ' A new nine-element array is built on each call, so a caller changing it does not affect
        ' later calls.
        numberOfLaserModules = New Byte() {255, 255, 255, 255, 255, 255, 255, 255, 255}
    End Function

    'Build configuration
    Public Function intBuildConfiguration() As Short
        intBuildConfiguration = 0
    End Function

    'Is this laser water cooled?
    Public Function booWaterCooled() As Boolean
        booWaterCooled = True
    End Function

    'Is the fibre piercing function available?
    Public Function booFibrePierceEnabled() As Boolean
        booFibrePierceEnabled = False
    End Function

    'Scale factor for fibre piercing laser power value, as displayed on the HMI 
    ' and as stored in the database
    Public Function sinFibrePierceScaleFactor() As Short
        ' Returns a Short despite the sin prefix, so callers get the whole number 2.
        sinFibrePierceScaleFactor = 2
    End Function

    'Is there a pointing diode which can be turned off by the PLC?
    Public Function booPointingDiodeFitted() As Boolean
        booPointingDiodeFitted = True
    End Function

    'Is there a fan fitted for the laser?
    Public Function booFanFitted() As Boolean
        booFanFitted = False
    End Function

    'Are there shutters fitted?
    Public Function shuttersFitted() As Boolean
        shuttersFitted = False
    End Function

    'Is there an external modulator fitted?
    Public Function externalModulatorFitted() As Boolean
        externalModulatorFitted = True
    End Function

    'Number of external modulators
    Public Function numberOfExtModulators() As Short
        numberOfExtModulators = 6
    End Function

    'Is solenoid fitted?
    Public Function solenoidFitted() As Boolean
        solenoidFitted = False
    End Function

    'This section declares firmware versions
    'DSP firmware version
    Public Function dspVersion() As String
        dspVersion = "HDSP 8A9"
    End Function

    'FPGA firmware version
    Public Function fpgaVersion() As String
        fpgaVersion = "HFPGA8A4"
    End Function

    'Control card version
    Public Function controlCardVersion() As String
        controlCardVersion = "E"
    End Function

    'Interlock PLD 1
    Public Function flccInterlockPLD1Version() As String
        flccInterlockPLD1Version = "I1PLD8A3"
    End Function

    'Interlock PLD 2
    Public Function flccInterlockPLD2Version() As String
        flccInterlockPLD2Version = "I2PLD8A3"
    End Function

    'Decode PLD 
    Public Function flccDecodePLDVersion() As String
        flccDecodePLDVersion = "DPLD4A1"
    End Function

End Class
