Partial Friend Class frmSerialComms
    Inherits Form

    'Handles for the laser data granted by the main application and for the Comms library

    ''' <summary>
    ''' Fills every limit record with fixed defaults. Each record follows the rule scaled value =
    ''' unscaled value / lonScaleFactor, and intDecimalPlaces matches the digits of that factor (1
    ''' -&gt; 0, 10 -&gt; 1, 100 -&gt; 2, 10000 -&gt; 4, 1000000 -&gt; 6). Keep both in step when
    ''' changing a factor.
    ''' </summary>
    Private Sub GetBaseParameterLimits()

        ' Parameter Limits for mean target power
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.intUnscaledDefault = 0
        ' 50 W * 10 = 500 unscaled. The small step of 1 is 0.1 W and the big step of 10 is 1 W.
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.sinScaledMaxVal = 50
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.sinScaledMinVal = 0
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.lonUnscaledMaxVal = 500
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.lonScaleFactor = 10
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.intDecimalPlaces = 1
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.strUnits = "W"

        ' Parameter Limits for peak target power
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.intUnscaledDefault = 0
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.sinScaledMaxVal = 50
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.sinScaledMinVal = 0  ' Watts
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.lonUnscaledMaxVal = 500
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.lonScaleFactor = 10
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.intDecimalPlaces = 1
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.strUnits = "W"

        'Parameter Limits for target Energy
        g_LaserData.clsParameterLimits.clsEnergyTarget.intUnscaledDefault = 0
        ' Energy gets zero for both its minimum and maximum, and ModifyBaseParameterLimits leaves
        ' them unchanged. With a factor of 10000, one unscaled step is 0.0001 J.
        g_LaserData.clsParameterLimits.clsEnergyTarget.sinScaledMaxVal = 0
        g_LaserData.clsParameterLimits.clsEnergyTarget.sinScaledMinVal = 0
        g_LaserData.clsParameterLimits.clsEnergyTarget.lonUnscaledMaxVal = 0
        g_LaserData.clsParameterLimits.clsEnergyTarget.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsEnergyTarget.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsEnergyTarget.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsEnergyTarget.lonScaleFactor = 10000
        g_LaserData.clsParameterLimits.clsEnergyTarget.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsEnergyTarget.intDecimalPlaces = 4
        g_LaserData.clsParameterLimits.clsEnergyTarget.strUnits = "J"

        ' Parameter Limits for mean current demand for computer control or current feedback
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.intUnscaledDefault = 0
        ' 9.5 A * 100 = 950 unscaled, so one small step is 0.01 A.
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.sinScaledMaxVal = 9.5
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.sinScaledMinVal = 0  ' Amps
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.lonUnscaledMaxVal = 950
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor = 100
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.intDecimalPlaces = 2
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.strUnits = "A"

        ' Parameter Limits for peak current demand for computer control or current feedback
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.intUnscaledDefault = 0
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal = 9.5
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.sinScaledMinVal = 0  ' Amps
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.lonUnscaledMaxVal = 950
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.lonScaleFactor = 100
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.intDecimalPlaces = 2
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.strUnits = "A"

        ' Parameter Limits for Modulation Pulse Width for computer control
        g_LaserData.clsParameterLimits.clsModulationWidth.intUnscaledDefault = 10
        ' 1 S * 1000000 = 1000000 unscaled, so one unscaled step is 0.000001 S. The default of 10
        ' unscaled is 0.000010 S.
        g_LaserData.clsParameterLimits.clsModulationWidth.sinScaledMaxVal = 1         ' 1 second
        g_LaserData.clsParameterLimits.clsModulationWidth.sinScaledMinVal = 0
        g_LaserData.clsParameterLimits.clsModulationWidth.lonUnscaledMaxVal = 1000000
        ' The unscaled minimum here is 1 while the scaled minimum is 0.
        g_LaserData.clsParameterLimits.clsModulationWidth.intUnscaledMinVal = 1
        g_LaserData.clsParameterLimits.clsModulationWidth.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsModulationWidth.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsModulationWidth.lonScaleFactor = 1000000
        g_LaserData.clsParameterLimits.clsModulationWidth.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsModulationWidth.intDecimalPlaces = 6
        g_LaserData.clsParameterLimits.clsModulationWidth.strUnits = "S"


        ' Parameter Limits for Modulation Frequency for computer control
        g_LaserData.clsParameterLimits.clsModulationFrequency.intUnscaledDefault = 0
        ' 50000 Hz * 100 = 5000000 unscaled, so one small step is 0.01 Hz.
        g_LaserData.clsParameterLimits.clsModulationFrequency.sinScaledMaxVal = 50000  ' 50 kHz
        g_LaserData.clsParameterLimits.clsModulationFrequency.sinScaledMinVal = 0
        g_LaserData.clsParameterLimits.clsModulationFrequency.lonUnscaledMaxVal = 5000000
        g_LaserData.clsParameterLimits.clsModulationFrequency.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsModulationFrequency.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsModulationFrequency.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsModulationFrequency.lonScaleFactor = 100
        g_LaserData.clsParameterLimits.clsModulationFrequency.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsModulationFrequency.intDecimalPlaces = 2
        g_LaserData.clsParameterLimits.clsModulationFrequency.strUnits = "Hz"

        ' Parameter Limits for Ramp Up Time
        g_LaserData.clsParameterLimits.clsRampUpTime.intUnscaledDefault = 0
        ' 10 S * 100 = 1000 unscaled, so one small step is 0.01 S.
        g_LaserData.clsParameterLimits.clsRampUpTime.sinScaledMaxVal = 10  ' 10 second ramp time max
        g_LaserData.clsParameterLimits.clsRampUpTime.sinScaledMinVal = 0
        g_LaserData.clsParameterLimits.clsRampUpTime.lonUnscaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsRampUpTime.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsRampUpTime.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsRampUpTime.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsRampUpTime.lonScaleFactor = 100
        g_LaserData.clsParameterLimits.clsRampUpTime.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsRampUpTime.intDecimalPlaces = 2
        g_LaserData.clsParameterLimits.clsRampUpTime.strUnits = "S"

        ' Parameter Limits for Ramp Down Time
        g_LaserData.clsParameterLimits.clsRampDownTime.intUnscaledDefault = 0
        ' Same range and resolution as the ramp up time.
        g_LaserData.clsParameterLimits.clsRampDownTime.sinScaledMaxVal = 10  ' 10 second ramp time max
        g_LaserData.clsParameterLimits.clsRampDownTime.sinScaledMinVal = 0
        g_LaserData.clsParameterLimits.clsRampDownTime.lonUnscaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsRampDownTime.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsRampDownTime.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsRampDownTime.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsRampDownTime.lonScaleFactor = 100
        g_LaserData.clsParameterLimits.clsRampDownTime.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsRampDownTime.intDecimalPlaces = 2
        g_LaserData.clsParameterLimits.clsRampDownTime.strUnits = "S"

        ' Parameter Limits for Peak Mode Control PI Proportional Gain
        g_LaserData.clsParameterLimits.clsPeakPropGain.intUnscaledDefault = 0
        ' With a scale factor of 1 and no decimal places, the scaled and unscaled gains are the
        ' same integer, 0 to 1000.
        g_LaserData.clsParameterLimits.clsPeakPropGain.sinScaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsPeakPropGain.sinScaledMinVal = 0
        g_LaserData.clsParameterLimits.clsPeakPropGain.lonUnscaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsPeakPropGain.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsPeakPropGain.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsPeakPropGain.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsPeakPropGain.lonScaleFactor = 1
        g_LaserData.clsParameterLimits.clsPeakPropGain.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsPeakPropGain.intDecimalPlaces = 0
        g_LaserData.clsParameterLimits.clsPeakPropGain.strUnits = ""

        ' Parameter Limits for Peak Mode Control PI Integral Gain
        g_LaserData.clsParameterLimits.clsPeakIntegGain.intUnscaledDefault = 0
        g_LaserData.clsParameterLimits.clsPeakIntegGain.sinScaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsPeakIntegGain.sinScaledMinVal = 0
        g_LaserData.clsParameterLimits.clsPeakIntegGain.lonUnscaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsPeakIntegGain.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsPeakIntegGain.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsPeakIntegGain.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsPeakIntegGain.lonScaleFactor = 1
        g_LaserData.clsParameterLimits.clsPeakIntegGain.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsPeakIntegGain.intDecimalPlaces = 0
        g_LaserData.clsParameterLimits.clsPeakIntegGain.strUnits = ""

        ' Parameter Limits for Peak Mode Control PI Derivative Gain
        g_LaserData.clsParameterLimits.clsPeakDerivGain.intUnscaledDefault = 0
        g_LaserData.clsParameterLimits.clsPeakDerivGain.sinScaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsPeakDerivGain.sinScaledMinVal = 0
        g_LaserData.clsParameterLimits.clsPeakDerivGain.lonUnscaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsPeakDerivGain.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsPeakDerivGain.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsPeakDerivGain.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsPeakDerivGain.lonScaleFactor = 1
        g_LaserData.clsParameterLimits.clsPeakDerivGain.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsPeakDerivGain.intDecimalPlaces = 0
        g_LaserData.clsParameterLimits.clsPeakDerivGain.strUnits = ""

        ' Parameter Limits for Mean Control Power Mode Control PI Proportional Gain
        g_LaserData.clsParameterLimits.clsMeanPropGain.intUnscaledDefault = 0
        g_LaserData.clsParameterLimits.clsMeanPropGain.sinScaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsMeanPropGain.sinScaledMinVal = 0
        g_LaserData.clsParameterLimits.clsMeanPropGain.lonUnscaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsMeanPropGain.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsMeanPropGain.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsMeanPropGain.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsMeanPropGain.lonScaleFactor = 1
        g_LaserData.clsParameterLimits.clsMeanPropGain.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsMeanPropGain.intDecimalPlaces = 0
        g_LaserData.clsParameterLimits.clsMeanPropGain.strUnits = ""

        ' Parameter Limits for Mean Mode Control PI Integral Gain
        g_LaserData.clsParameterLimits.clsMeanIntegGain.intUnscaledDefault = 0
        g_LaserData.clsParameterLimits.clsMeanIntegGain.sinScaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsMeanIntegGain.sinScaledMinVal = 0
        g_LaserData.clsParameterLimits.clsMeanIntegGain.lonUnscaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsMeanIntegGain.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsMeanIntegGain.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsMeanIntegGain.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsMeanIntegGain.lonScaleFactor = 1
        g_LaserData.clsParameterLimits.clsMeanIntegGain.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsMeanIntegGain.intDecimalPlaces = 0
        g_LaserData.clsParameterLimits.clsMeanIntegGain.strUnits = ""

        ' Parameter Limits for Mean Mode Control PI Derivative Gain
        g_LaserData.clsParameterLimits.clsMeanDerivGain.intUnscaledDefault = 0
        g_LaserData.clsParameterLimits.clsMeanDerivGain.sinScaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsMeanDerivGain.sinScaledMinVal = 0
        g_LaserData.clsParameterLimits.clsMeanDerivGain.lonUnscaledMaxVal = 1000
        g_LaserData.clsParameterLimits.clsMeanDerivGain.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsMeanDerivGain.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsMeanDerivGain.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsMeanDerivGain.lonScaleFactor = 1
        g_LaserData.clsParameterLimits.clsMeanDerivGain.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsMeanDerivGain.intDecimalPlaces = 0
        g_LaserData.clsParameterLimits.clsMeanDerivGain.strUnits = ""

        ' Parameter Limits for High Power Trip Level
        g_LaserData.clsParameterLimits.clsHighPowerTrip.intUnscaledDefault = 0
        ' The 55 W default allows a trip setting above the 50 W power target maximum.
        ' ModifyBaseParameterLimits lowers this maximum to the rated power.
        g_LaserData.clsParameterLimits.clsHighPowerTrip.sinScaledMaxVal = 55
        g_LaserData.clsParameterLimits.clsHighPowerTrip.sinScaledMinVal = 0  ' Watts
        g_LaserData.clsParameterLimits.clsHighPowerTrip.lonUnscaledMaxVal = 550
        g_LaserData.clsParameterLimits.clsHighPowerTrip.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsHighPowerTrip.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsHighPowerTrip.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsHighPowerTrip.lonScaleFactor = 10
        g_LaserData.clsParameterLimits.clsHighPowerTrip.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsHighPowerTrip.intDecimalPlaces = 1
        g_LaserData.clsParameterLimits.clsHighPowerTrip.strUnits = "W"

        ' Parameter Limits for Low Power Trip Level
        g_LaserData.clsParameterLimits.clsLowPowerTrip.intUnscaledDefault = 0
        g_LaserData.clsParameterLimits.clsLowPowerTrip.sinScaledMaxVal = 55
        g_LaserData.clsParameterLimits.clsLowPowerTrip.sinScaledMinVal = 0 ' Watts
        g_LaserData.clsParameterLimits.clsLowPowerTrip.lonUnscaledMaxVal = 550
        g_LaserData.clsParameterLimits.clsLowPowerTrip.intUnscaledMinVal = 0
        g_LaserData.clsParameterLimits.clsLowPowerTrip.intUnscaledBigIncrement = 10
        g_LaserData.clsParameterLimits.clsLowPowerTrip.intUnscaledSmallIncrement = 1
        g_LaserData.clsParameterLimits.clsLowPowerTrip.lonScaleFactor = 10
        g_LaserData.clsParameterLimits.clsLowPowerTrip.intUpdateDelay = 2
        g_LaserData.clsParameterLimits.clsLowPowerTrip.intDecimalPlaces = 1
        g_LaserData.clsParameterLimits.clsLowPowerTrip.strUnits = "W"

        '-----------------------------------------------------------------------------------------------------------
        ' Limits for a single pulse segment endpoint in an optical output pulse composed of multiple segments

        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.intUnscaledDefault = 0
        ' 100 % * 10 = 1000 unscaled, so one small step is 0.1 %.
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.sinScaledMaxVal = 100
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.sinScaledMinVal = 0
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.lonUnscaledMaxVal = 1000
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.intUnscaledMinVal = 0
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.intUnscaledBigIncrement = 10
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.intUnscaledSmallIncrement = 1
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.lonScaleFactor = 10
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.intUpdateDelay = 2
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.intDecimalPlaces = 1
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.strUnits = "%"

        ' Limits for a single pulse segment duration in an optical output pulse composed of multiple segments
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.intUnscaledDefault = 0
        ' 65535 is the largest unsigned 16-bit value. With a factor of 1, the scaled and unscaled
        ' values are equal.
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.sinScaledMaxVal = 65535
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.sinScaledMinVal = 0
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.lonUnscaledMaxVal = 65535
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.intUnscaledMinVal = 0
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.intUnscaledBigIncrement = 10
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.intUnscaledSmallIncrement = 1
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.lonScaleFactor = 1
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.intUpdateDelay = 2
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.intDecimalPlaces = 0
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.strUnits = ""

    End Sub

    ''' <summary>
    ''' Must run after GetBaseParameterLimits, because it reads the scale factors set there and
    ''' overwrites some of the maxima that were set there. Run in the other order, the rated values
    ''' would be replaced by the fixed defaults.
    ''' </summary>
    Private Sub ModifyBaseParameterLimits()

        ' If the type of laser controller is known from the clsLaserController.OPI or .PTI fields
        ' then the unscaled maximum values for some of the parameters set from the power supply
        ' configuration fields clsLaserController.MaxOutputPower and clsLaserController.MaxDiodeCurrent
        ' can now be over-ridden by different values. These values can be tightened up from the ideal maximum so that the maxima are
        ' different for the 25W and 50W FLS 1 systems. However, they will be the same as that set in
        ' GetBaseParameterLimits for a FLS 2 system

        g_LaserData.clsParameterLimits.clsMeanPowerTarget.sinScaledMaxVal = g_LaserData.lonMaxOutputPower
        ' The unscaled maximum follows the rated power. For example, a 25 W unit gives 25 * 10 =
        ' 250 unscaled steps of 0.1 W, in place of the default 500.
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.lonUnscaledMaxVal = g_LaserData.lonMaxOutputPower * g_LaserData.clsParameterLimits.clsMeanPowerTarget.lonScaleFactor
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.sinScaledMaxVal = g_LaserData.lonMaxOutputPower
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.lonUnscaledMaxVal = g_LaserData.lonMaxOutputPower * g_LaserData.clsParameterLimits.clsPeakPowerTarget.lonScaleFactor

        ' Mean and peak current share the same rated maximum, so both ranges are set from the same
        ' diode current.
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.sinScaledMaxVal = g_LaserData.sinMaxDiodeCurrent
        ' CInt rounds to the nearest integer instead of truncating, so a single-precision product
        ' such as 9.5 * 100 comes out as 950 and not 949.
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.lonUnscaledMaxVal = CInt(g_LaserData.sinMaxDiodeCurrent * g_LaserData.clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor)
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal = g_LaserData.sinMaxDiodeCurrent
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.lonUnscaledMaxVal = CInt(g_LaserData.sinMaxDiodeCurrent * g_LaserData.clsParameterLimits.clsPeakCurrentDemand.lonScaleFactor)

        ' Parameter Limits for High Power Trip Level
        g_LaserData.clsParameterLimits.clsHighPowerTrip.sinScaledMaxVal = g_LaserData.lonMaxOutputPower
        ' The trip maxima are scaled with the mean power target's scale factor, not the trip's
        ' own. This gives the same result only while both factors stay at 10, so change them
        ' together.
        g_LaserData.clsParameterLimits.clsHighPowerTrip.lonUnscaledMaxVal = g_LaserData.lonMaxOutputPower * g_LaserData.clsParameterLimits.clsMeanPowerTarget.lonScaleFactor

        ' Parameter Limits for Low Power Trip Level
        g_LaserData.clsParameterLimits.clsLowPowerTrip.sinScaledMaxVal = g_LaserData.lonMaxOutputPower
        ' As with the high trip, the low trip maximum drops from the 55 W default to the rated
        ' power. It is scaled with the mean power target's factor.
        g_LaserData.clsParameterLimits.clsLowPowerTrip.lonUnscaledMaxVal = g_LaserData.lonMaxOutputPower * g_LaserData.clsParameterLimits.clsMeanPowerTarget.lonScaleFactor

    End Sub

    ' ********************************************************************************
    ' Public Event Log Functions
    ' These are exposed public functions to bridge the Power Supply library in the UI
    ' component of the serial comms. This will remain architecturally as is 
    ' until a common button interface is applied to all aspects of the Front End UI
    ' ********************************************************************************

    Public Function ReadControllerEventLogPointer() As Integer
        ' CInt rounds a fractional value to the nearest integer and throws if varValue cannot be
        ' converted to an Integer.
        Return CInt(FLSCTL2DLL.LaserStatus.EventLogPointer.varValue)
    End Function


    ''' <summary>
    ''' Refreshes g_LaserData.EventLogs from the controller library before returning the library's
    ''' log.
    ''' </summary>
    Public Function ReadControllerEventLogs() As List(Of List(Of String))
        Dim x As Integer

        ' Copies a fixed 60 entries, indexes 0 to 59. Both the library's EventLogs and
        ' g_LaserData.EventLogs must hold at least 60 entries, or the indexing throws.
        For x = 0 To 59
            g_LaserData.EventLogs(x) = FLSCTL2DLL.LaserStatus.EventLogs(x)
        Next
        ' The caller receives the library's own EventLogs collection, not g_LaserData.EventLogs.
        Return FLSCTL2DLL.LaserStatus.EventLogs
    End Function

    Public Sub New(ByVal lData As LaserData)

        ' This call is required by the designer.
        InitializeComponent()

        ' Assigning to a WithEvents field attaches any Handles-clause handlers for FLSCTL2DLL to
        ' this new instance.
        FLSCTL2DLL = New FLSCTL2.CommsController
        g_LaserData = lData


        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
