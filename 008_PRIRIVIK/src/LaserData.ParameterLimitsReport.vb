' Flattens the limit records of twenty laser parameters into one fixed-layout report for the
' server. Each parameter fills an eleven-slot block in the same field order, so any value sits at
' eleven times the parameter's block position plus the field's offset, covering slots 0 through
' 219. Blocks 0 to 16 and block 19 are read from the parameter limits object, while blocks 17 and
' 18 are read from the pulse segment limits object. The report array is a class member that the
' function overwrites slot by slot and then returns, so it must already be sized to reach index
' 219 before the call.
Option Strict Off
Option Explicit On

Imports FLCONST2.CONSTANTS
Imports FLSCTL2.CONSTANTS
Imports VB = Microsoft.VisualBasic

Partial Public Class LaserData

    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    '  Declarations
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~

#Region "Declarations"
    'Declares the following global variables to hold all possible acceptable settings for
    'each of the parameters within a parameter set.

    'These are the limits for a pulse segment; all pulse segments use the same limits.

#End Region

    '---------------------------------------------------------------------
    '----------ROUTINES THAT ARE CALLED FROM THE SERVER CLASS-------------
    '---------------------------------------------------------------------

#Region "Routines Called By the Server"

    ''' <summary>
    ''' Each slot is a direct copy of one limit field, with no scaling, checking or conversion done
    ''' here. Both limits objects held by this instance must therefore be populated before the
    ''' server asks for the report, or the first property read on a missing object fails. Adding or
    ''' reordering a field means shifting every later index by hand, and any reader on the server
    ''' side has to follow the same layout.
    ''' </summary>
    Public Function ReadParameterLimitsReport(ByRef bytLaserNetworkIDNumber As Byte) As Object

        'This function encapsulates the limits for all the laser parameters into a single
        'variant array, which is returned to the server.


        'Mean Power Target parameter:
        m_varParameterLimitsReport(0) = m_clsParameterLimits.clsMeanPowerTarget.intUnscaledDefault
        ' Offset 1 holds the scaled maximum and offset 2 the scaled minimum, so the maximum comes
        ' first. The unscaled pair at offsets 3 and 4 follows the same max-then-min order, and a
        ' reader that assumes min-then-max would swap the range.
        m_varParameterLimitsReport(1) = m_clsParameterLimits.clsMeanPowerTarget.sinScaledMaxVal
        m_varParameterLimitsReport(2) = m_clsParameterLimits.clsMeanPowerTarget.sinScaledMinVal
        ' The unscaled range at offsets 3 and 4 is read from differently prefixed fields, one long
        ' and one int by their names. Each is stored as it stands, so the two ends of a range may
        ' reach the server as different numeric types.
        m_varParameterLimitsReport(3) = m_clsParameterLimits.clsMeanPowerTarget.lonUnscaledMaxVal
        m_varParameterLimitsReport(4) = m_clsParameterLimits.clsMeanPowerTarget.intUnscaledMinVal
        ' Offsets 5 and 6 hold the big and small unscaled step sizes, the coarse step before the
        ' fine one.
        m_varParameterLimitsReport(5) = m_clsParameterLimits.clsMeanPowerTarget.intUnscaledBigIncrement
        m_varParameterLimitsReport(6) = m_clsParameterLimits.clsMeanPowerTarget.intUnscaledSmallIncrement
        ' The scale factor sits at offset 7 in every block. It is copied through unchanged, so any
        ' conversion between the scaled and unscaled values above happens outside this function.
        m_varParameterLimitsReport(7) = m_clsParameterLimits.clsMeanPowerTarget.lonScaleFactor
        ' Offsets 8 and 9 hold the update delay and the number of decimal places.
        m_varParameterLimitsReport(8) = m_clsParameterLimits.clsMeanPowerTarget.intUpdateDelay
        m_varParameterLimitsReport(9) = m_clsParameterLimits.clsMeanPowerTarget.intDecimalPlaces
        ' The units value closes each block at offset 10, so the next parameter's block starts at
        ' the following multiple of eleven.
        m_varParameterLimitsReport(10) = m_clsParameterLimits.clsMeanPowerTarget.strUnits

        'Peak Power Target parameter:
        m_varParameterLimitsReport(11) = m_clsParameterLimits.clsPeakPowerTarget.intUnscaledDefault
        ' Peak Power Target is block 1, covering slots 11 to 21. Its scaled maximum lands at 11 +
        ' 1 = 12.
        m_varParameterLimitsReport(12) = m_clsParameterLimits.clsPeakPowerTarget.sinScaledMaxVal
        m_varParameterLimitsReport(13) = m_clsParameterLimits.clsPeakPowerTarget.sinScaledMinVal
        m_varParameterLimitsReport(14) = m_clsParameterLimits.clsPeakPowerTarget.lonUnscaledMaxVal
        m_varParameterLimitsReport(15) = m_clsParameterLimits.clsPeakPowerTarget.intUnscaledMinVal
        m_varParameterLimitsReport(16) = m_clsParameterLimits.clsPeakPowerTarget.intUnscaledBigIncrement
        m_varParameterLimitsReport(17) = m_clsParameterLimits.clsPeakPowerTarget.intUnscaledSmallIncrement
        m_varParameterLimitsReport(18) = m_clsParameterLimits.clsPeakPowerTarget.lonScaleFactor
        m_varParameterLimitsReport(19) = m_clsParameterLimits.clsPeakPowerTarget.intUpdateDelay
        m_varParameterLimitsReport(20) = m_clsParameterLimits.clsPeakPowerTarget.intDecimalPlaces
        m_varParameterLimitsReport(21) = m_clsParameterLimits.clsPeakPowerTarget.strUnits

        'Energy Target parameter:
        m_varParameterLimitsReport(22) = m_clsParameterLimits.clsEnergyTarget.intUnscaledDefault
        ' Energy Target is block 2, covering slots 22 to 32. Its scale factor, for example, lands
        ' at 22 + 7 = 29.
        m_varParameterLimitsReport(23) = m_clsParameterLimits.clsEnergyTarget.sinScaledMaxVal
        m_varParameterLimitsReport(24) = m_clsParameterLimits.clsEnergyTarget.sinScaledMinVal
        m_varParameterLimitsReport(25) = m_clsParameterLimits.clsEnergyTarget.lonUnscaledMaxVal
        m_varParameterLimitsReport(26) = m_clsParameterLimits.clsEnergyTarget.intUnscaledMinVal
        m_varParameterLimitsReport(27) = m_clsParameterLimits.clsEnergyTarget.intUnscaledBigIncrement
        m_varParameterLimitsReport(28) = m_clsParameterLimits.clsEnergyTarget.intUnscaledSmallIncrement
        m_varParameterLimitsReport(29) = m_clsParameterLimits.clsEnergyTarget.lonScaleFactor
        m_varParameterLimitsReport(30) = m_clsParameterLimits.clsEnergyTarget.intUpdateDelay
        m_varParameterLimitsReport(31) = m_clsParameterLimits.clsEnergyTarget.intDecimalPlaces
        m_varParameterLimitsReport(32) = m_clsParameterLimits.clsEnergyTarget.strUnits

        'Mean Current Demand parameter:
        m_varParameterLimitsReport(33) = m_clsParameterLimits.clsMeanCurrentDemand.intUnscaledDefault
        ' Mean Current Demand is block 3, covering slots 33 to 43. Its units land at 33 + 10 = 43.
        m_varParameterLimitsReport(34) = m_clsParameterLimits.clsMeanCurrentDemand.sinScaledMaxVal
        m_varParameterLimitsReport(35) = m_clsParameterLimits.clsMeanCurrentDemand.sinScaledMinVal
        m_varParameterLimitsReport(36) = m_clsParameterLimits.clsMeanCurrentDemand.lonUnscaledMaxVal
        m_varParameterLimitsReport(37) = m_clsParameterLimits.clsMeanCurrentDemand.intUnscaledMinVal
        m_varParameterLimitsReport(38) = m_clsParameterLimits.clsMeanCurrentDemand.intUnscaledBigIncrement
        m_varParameterLimitsReport(39) = m_clsParameterLimits.clsMeanCurrentDemand.intUnscaledSmallIncrement
        m_varParameterLimitsReport(40) = m_clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor
        m_varParameterLimitsReport(41) = m_clsParameterLimits.clsMeanCurrentDemand.intUpdateDelay
        m_varParameterLimitsReport(42) = m_clsParameterLimits.clsMeanCurrentDemand.intDecimalPlaces
        m_varParameterLimitsReport(43) = m_clsParameterLimits.clsMeanCurrentDemand.strUnits

        'Peak Current Demand parameter:
        m_varParameterLimitsReport(44) = m_clsParameterLimits.clsPeakCurrentDemand.intUnscaledDefault
        ' Peak Current Demand is block 4, covering slots 44 to 54, with the same eleven-field
        ' order as the mean current block before it.
        m_varParameterLimitsReport(45) = m_clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal
        m_varParameterLimitsReport(46) = m_clsParameterLimits.clsPeakCurrentDemand.sinScaledMinVal
        m_varParameterLimitsReport(47) = m_clsParameterLimits.clsPeakCurrentDemand.lonUnscaledMaxVal
        m_varParameterLimitsReport(48) = m_clsParameterLimits.clsPeakCurrentDemand.intUnscaledMinVal
        m_varParameterLimitsReport(49) = m_clsParameterLimits.clsPeakCurrentDemand.intUnscaledBigIncrement
        m_varParameterLimitsReport(50) = m_clsParameterLimits.clsPeakCurrentDemand.intUnscaledSmallIncrement
        m_varParameterLimitsReport(51) = m_clsParameterLimits.clsPeakCurrentDemand.lonScaleFactor
        m_varParameterLimitsReport(52) = m_clsParameterLimits.clsPeakCurrentDemand.intUpdateDelay
        m_varParameterLimitsReport(53) = m_clsParameterLimits.clsPeakCurrentDemand.intDecimalPlaces
        m_varParameterLimitsReport(54) = m_clsParameterLimits.clsPeakCurrentDemand.strUnits

        'Modulation Width parameter:
        m_varParameterLimitsReport(55) = m_clsParameterLimits.clsModulationWidth.intUnscaledDefault
        ' Modulation Width is block 5, covering slots 55 to 65. Its big increment lands at 55 + 5
        ' = 60.
        m_varParameterLimitsReport(56) = m_clsParameterLimits.clsModulationWidth.sinScaledMaxVal
        m_varParameterLimitsReport(57) = m_clsParameterLimits.clsModulationWidth.sinScaledMinVal
        m_varParameterLimitsReport(58) = m_clsParameterLimits.clsModulationWidth.lonUnscaledMaxVal
        m_varParameterLimitsReport(59) = m_clsParameterLimits.clsModulationWidth.intUnscaledMinVal
        m_varParameterLimitsReport(60) = m_clsParameterLimits.clsModulationWidth.intUnscaledBigIncrement
        m_varParameterLimitsReport(61) = m_clsParameterLimits.clsModulationWidth.intUnscaledSmallIncrement
        m_varParameterLimitsReport(62) = m_clsParameterLimits.clsModulationWidth.lonScaleFactor
        m_varParameterLimitsReport(63) = m_clsParameterLimits.clsModulationWidth.intUpdateDelay
        m_varParameterLimitsReport(64) = m_clsParameterLimits.clsModulationWidth.intDecimalPlaces
        m_varParameterLimitsReport(65) = m_clsParameterLimits.clsModulationWidth.strUnits

        'Modulation Frequency parameter:
        m_varParameterLimitsReport(66) = m_clsParameterLimits.clsModulationFrequency.intUnscaledDefault
        ' Modulation Frequency is block 6, covering slots 66 to 76. Its update delay lands at 66 +
        ' 8 = 74.
        m_varParameterLimitsReport(67) = m_clsParameterLimits.clsModulationFrequency.sinScaledMaxVal
        m_varParameterLimitsReport(68) = m_clsParameterLimits.clsModulationFrequency.sinScaledMinVal
        m_varParameterLimitsReport(69) = m_clsParameterLimits.clsModulationFrequency.lonUnscaledMaxVal
        m_varParameterLimitsReport(70) = m_clsParameterLimits.clsModulationFrequency.intUnscaledMinVal
        m_varParameterLimitsReport(71) = m_clsParameterLimits.clsModulationFrequency.intUnscaledBigIncrement
        m_varParameterLimitsReport(72) = m_clsParameterLimits.clsModulationFrequency.intUnscaledSmallIncrement
        m_varParameterLimitsReport(73) = m_clsParameterLimits.clsModulationFrequency.lonScaleFactor
        m_varParameterLimitsReport(74) = m_clsParameterLimits.clsModulationFrequency.intUpdateDelay
        m_varParameterLimitsReport(75) = m_clsParameterLimits.clsModulationFrequency.intDecimalPlaces
        m_varParameterLimitsReport(76) = m_clsParameterLimits.clsModulationFrequency.strUnits

        'Ramp Up Time parameter:
        m_varParameterLimitsReport(77) = m_clsParameterLimits.clsRampUpTime.intUnscaledDefault
        ' Ramp Up Time is block 7, covering slots 77 to 87.
        m_varParameterLimitsReport(78) = m_clsParameterLimits.clsRampUpTime.sinScaledMaxVal
        m_varParameterLimitsReport(79) = m_clsParameterLimits.clsRampUpTime.sinScaledMinVal
        m_varParameterLimitsReport(80) = m_clsParameterLimits.clsRampUpTime.lonUnscaledMaxVal
        m_varParameterLimitsReport(81) = m_clsParameterLimits.clsRampUpTime.intUnscaledMinVal
        m_varParameterLimitsReport(82) = m_clsParameterLimits.clsRampUpTime.intUnscaledBigIncrement
        m_varParameterLimitsReport(83) = m_clsParameterLimits.clsRampUpTime.intUnscaledSmallIncrement
        m_varParameterLimitsReport(84) = m_clsParameterLimits.clsRampUpTime.lonScaleFactor
        m_varParameterLimitsReport(85) = m_clsParameterLimits.clsRampUpTime.intUpdateDelay
        m_varParameterLimitsReport(86) = m_clsParameterLimits.clsRampUpTime.intDecimalPlaces
        m_varParameterLimitsReport(87) = m_clsParameterLimits.clsRampUpTime.strUnits

        'Ramp Down Time parameter:
        m_varParameterLimitsReport(88) = m_clsParameterLimits.clsRampDownTime.intUnscaledDefault
        ' Ramp Down Time is block 8, covering slots 88 to 98. It comes straight after the ramp up
        ' block, so the two ramp records are adjacent in the report.
        m_varParameterLimitsReport(89) = m_clsParameterLimits.clsRampDownTime.sinScaledMaxVal
        m_varParameterLimitsReport(90) = m_clsParameterLimits.clsRampDownTime.sinScaledMinVal
        m_varParameterLimitsReport(91) = m_clsParameterLimits.clsRampDownTime.lonUnscaledMaxVal
        m_varParameterLimitsReport(92) = m_clsParameterLimits.clsRampDownTime.intUnscaledMinVal
        m_varParameterLimitsReport(93) = m_clsParameterLimits.clsRampDownTime.intUnscaledBigIncrement
        m_varParameterLimitsReport(94) = m_clsParameterLimits.clsRampDownTime.intUnscaledSmallIncrement
        m_varParameterLimitsReport(95) = m_clsParameterLimits.clsRampDownTime.lonScaleFactor
        m_varParameterLimitsReport(96) = m_clsParameterLimits.clsRampDownTime.intUpdateDelay
        m_varParameterLimitsReport(97) = m_clsParameterLimits.clsRampDownTime.intDecimalPlaces
        m_varParameterLimitsReport(98) = m_clsParameterLimits.clsRampDownTime.strUnits

        'Peak Prop Gain parameter:
        m_varParameterLimitsReport(99) = m_clsParameterLimits.clsPeakPropGain.intUnscaledDefault
        ' Peak Prop Gain is block 9, covering slots 99 to 109, and the indices pass 100 inside
        ' this block. It opens the run of six gain blocks: the three peak gains and then the three
        ' mean gains.
        m_varParameterLimitsReport(100) = m_clsParameterLimits.clsPeakPropGain.sinScaledMaxVal
        m_varParameterLimitsReport(101) = m_clsParameterLimits.clsPeakPropGain.sinScaledMinVal
        m_varParameterLimitsReport(102) = m_clsParameterLimits.clsPeakPropGain.lonUnscaledMaxVal
        m_varParameterLimitsReport(103) = m_clsParameterLimits.clsPeakPropGain.intUnscaledMinVal
        m_varParameterLimitsReport(104) = m_clsParameterLimits.clsPeakPropGain.intUnscaledBigIncrement
        m_varParameterLimitsReport(105) = m_clsParameterLimits.clsPeakPropGain.intUnscaledSmallIncrement
        m_varParameterLimitsReport(106) = m_clsParameterLimits.clsPeakPropGain.lonScaleFactor
        m_varParameterLimitsReport(107) = m_clsParameterLimits.clsPeakPropGain.intUpdateDelay
        m_varParameterLimitsReport(108) = m_clsParameterLimits.clsPeakPropGain.intDecimalPlaces
        m_varParameterLimitsReport(109) = m_clsParameterLimits.clsPeakPropGain.strUnits

        'Peak Integ Gain parameter:
        m_varParameterLimitsReport(110) = m_clsParameterLimits.clsPeakIntegGain.intUnscaledDefault
        ' Peak Integ Gain is block 10, covering slots 110 to 120.
        m_varParameterLimitsReport(111) = m_clsParameterLimits.clsPeakIntegGain.sinScaledMaxVal
        m_varParameterLimitsReport(112) = m_clsParameterLimits.clsPeakIntegGain.sinScaledMinVal
        m_varParameterLimitsReport(113) = m_clsParameterLimits.clsPeakIntegGain.lonUnscaledMaxVal
        m_varParameterLimitsReport(114) = m_clsParameterLimits.clsPeakIntegGain.intUnscaledMinVal
        m_varParameterLimitsReport(115) = m_clsParameterLimits.clsPeakIntegGain.intUnscaledBigIncrement
        m_varParameterLimitsReport(116) = m_clsParameterLimits.clsPeakIntegGain.intUnscaledSmallIncrement
        m_varParameterLimitsReport(117) = m_clsParameterLimits.clsPeakIntegGain.lonScaleFactor
        m_varParameterLimitsReport(118) = m_clsParameterLimits.clsPeakIntegGain.intUpdateDelay
        m_varParameterLimitsReport(119) = m_clsParameterLimits.clsPeakIntegGain.intDecimalPlaces
        m_varParameterLimitsReport(120) = m_clsParameterLimits.clsPeakIntegGain.strUnits

        'Peak Deriv Gain parameter:
        m_varParameterLimitsReport(121) = m_clsParameterLimits.clsPeakDerivGain.intUnscaledDefault
        ' Peak Deriv Gain is block 11, covering slots 121 to 131. Its decimal places land at 121 +
        ' 9 = 130.
        m_varParameterLimitsReport(122) = m_clsParameterLimits.clsPeakDerivGain.sinScaledMaxVal
        m_varParameterLimitsReport(123) = m_clsParameterLimits.clsPeakDerivGain.sinScaledMinVal
        m_varParameterLimitsReport(124) = m_clsParameterLimits.clsPeakDerivGain.lonUnscaledMaxVal
        m_varParameterLimitsReport(125) = m_clsParameterLimits.clsPeakDerivGain.intUnscaledMinVal
        m_varParameterLimitsReport(126) = m_clsParameterLimits.clsPeakDerivGain.intUnscaledBigIncrement
        m_varParameterLimitsReport(127) = m_clsParameterLimits.clsPeakDerivGain.intUnscaledSmallIncrement
        m_varParameterLimitsReport(128) = m_clsParameterLimits.clsPeakDerivGain.lonScaleFactor
        m_varParameterLimitsReport(129) = m_clsParameterLimits.clsPeakDerivGain.intUpdateDelay
        m_varParameterLimitsReport(130) = m_clsParameterLimits.clsPeakDerivGain.intDecimalPlaces
        m_varParameterLimitsReport(131) = m_clsParameterLimits.clsPeakDerivGain.strUnits

        'Mean Prop Gain parameter:
        m_varParameterLimitsReport(132) = m_clsParameterLimits.clsMeanPropGain.intUnscaledDefault
        ' Mean Prop Gain is block 12, covering slots 132 to 142. The mean gains follow the same
        ' prop, integ, deriv order as the peak gains, so each mean gain block sits exactly three
        ' blocks (33 slots) after its peak counterpart.
        m_varParameterLimitsReport(133) = m_clsParameterLimits.clsMeanPropGain.sinScaledMaxVal
        m_varParameterLimitsReport(134) = m_clsParameterLimits.clsMeanPropGain.sinScaledMinVal
        m_varParameterLimitsReport(135) = m_clsParameterLimits.clsMeanPropGain.lonUnscaledMaxVal
        m_varParameterLimitsReport(136) = m_clsParameterLimits.clsMeanPropGain.intUnscaledMinVal
        m_varParameterLimitsReport(137) = m_clsParameterLimits.clsMeanPropGain.intUnscaledBigIncrement
        m_varParameterLimitsReport(138) = m_clsParameterLimits.clsMeanPropGain.intUnscaledSmallIncrement
        m_varParameterLimitsReport(139) = m_clsParameterLimits.clsMeanPropGain.lonScaleFactor
        m_varParameterLimitsReport(140) = m_clsParameterLimits.clsMeanPropGain.intUpdateDelay
        m_varParameterLimitsReport(141) = m_clsParameterLimits.clsMeanPropGain.intDecimalPlaces
        m_varParameterLimitsReport(142) = m_clsParameterLimits.clsMeanPropGain.strUnits

        'Mean Integ Gain parameter:
        m_varParameterLimitsReport(143) = m_clsParameterLimits.clsMeanIntegGain.intUnscaledDefault
        ' Mean Integ Gain is block 13, covering slots 143 to 153.
        m_varParameterLimitsReport(144) = m_clsParameterLimits.clsMeanIntegGain.sinScaledMaxVal
        m_varParameterLimitsReport(145) = m_clsParameterLimits.clsMeanIntegGain.sinScaledMinVal
        m_varParameterLimitsReport(146) = m_clsParameterLimits.clsMeanIntegGain.lonUnscaledMaxVal
        m_varParameterLimitsReport(147) = m_clsParameterLimits.clsMeanIntegGain.intUnscaledMinVal
        m_varParameterLimitsReport(148) = m_clsParameterLimits.clsMeanIntegGain.intUnscaledBigIncrement
        m_varParameterLimitsReport(149) = m_clsParameterLimits.clsMeanIntegGain.intUnscaledSmallIncrement
        m_varParameterLimitsReport(150) = m_clsParameterLimits.clsMeanIntegGain.lonScaleFactor
        m_varParameterLimitsReport(151) = m_clsParameterLimits.clsMeanIntegGain.intUpdateDelay
        m_varParameterLimitsReport(152) = m_clsParameterLimits.clsMeanIntegGain.intDecimalPlaces
        m_varParameterLimitsReport(153) = m_clsParameterLimits.clsMeanIntegGain.strUnits

        'Mean Deriv Gain parameter:
        m_varParameterLimitsReport(154) = m_clsParameterLimits.clsMeanDerivGain.intUnscaledDefault
        ' Mean Deriv Gain is block 14, covering slots 154 to 164.
        m_varParameterLimitsReport(155) = m_clsParameterLimits.clsMeanDerivGain.sinScaledMaxVal
        m_varParameterLimitsReport(156) = m_clsParameterLimits.clsMeanDerivGain.sinScaledMinVal
        m_varParameterLimitsReport(157) = m_clsParameterLimits.clsMeanDerivGain.lonUnscaledMaxVal
        m_varParameterLimitsReport(158) = m_clsParameterLimits.clsMeanDerivGain.intUnscaledMinVal
        m_varParameterLimitsReport(159) = m_clsParameterLimits.clsMeanDerivGain.intUnscaledBigIncrement
        m_varParameterLimitsReport(160) = m_clsParameterLimits.clsMeanDerivGain.intUnscaledSmallIncrement
        m_varParameterLimitsReport(161) = m_clsParameterLimits.clsMeanDerivGain.lonScaleFactor
        m_varParameterLimitsReport(162) = m_clsParameterLimits.clsMeanDerivGain.intUpdateDelay
        m_varParameterLimitsReport(163) = m_clsParameterLimits.clsMeanDerivGain.intDecimalPlaces
        m_varParameterLimitsReport(164) = m_clsParameterLimits.clsMeanDerivGain.strUnits

        'High Power Trip parameter:
        m_varParameterLimitsReport(165) = m_clsParameterLimits.clsHighPowerTrip.intUnscaledDefault
        ' High Power Trip is block 15, covering slots 165 to 175. Its scaled minimum lands at 165
        ' + 2 = 167.
        m_varParameterLimitsReport(166) = m_clsParameterLimits.clsHighPowerTrip.sinScaledMaxVal
        m_varParameterLimitsReport(167) = m_clsParameterLimits.clsHighPowerTrip.sinScaledMinVal
        m_varParameterLimitsReport(168) = m_clsParameterLimits.clsHighPowerTrip.lonUnscaledMaxVal
        m_varParameterLimitsReport(169) = m_clsParameterLimits.clsHighPowerTrip.intUnscaledMinVal
        m_varParameterLimitsReport(170) = m_clsParameterLimits.clsHighPowerTrip.intUnscaledBigIncrement
        m_varParameterLimitsReport(171) = m_clsParameterLimits.clsHighPowerTrip.intUnscaledSmallIncrement
        m_varParameterLimitsReport(172) = m_clsParameterLimits.clsHighPowerTrip.lonScaleFactor
        m_varParameterLimitsReport(173) = m_clsParameterLimits.clsHighPowerTrip.intUpdateDelay
        m_varParameterLimitsReport(174) = m_clsParameterLimits.clsHighPowerTrip.intDecimalPlaces
        m_varParameterLimitsReport(175) = m_clsParameterLimits.clsHighPowerTrip.strUnits

        'Low Power Trip parameter:
        m_varParameterLimitsReport(176) = m_clsParameterLimits.clsLowPowerTrip.intUnscaledDefault
        ' Low Power Trip is block 16, covering slots 176 to 186. It is the last block taken from
        ' the parameter limits object before the source changes.
        m_varParameterLimitsReport(177) = m_clsParameterLimits.clsLowPowerTrip.sinScaledMaxVal
        m_varParameterLimitsReport(178) = m_clsParameterLimits.clsLowPowerTrip.sinScaledMinVal
        m_varParameterLimitsReport(179) = m_clsParameterLimits.clsLowPowerTrip.lonUnscaledMaxVal
        m_varParameterLimitsReport(180) = m_clsParameterLimits.clsLowPowerTrip.intUnscaledMinVal
        m_varParameterLimitsReport(181) = m_clsParameterLimits.clsLowPowerTrip.intUnscaledBigIncrement
        m_varParameterLimitsReport(182) = m_clsParameterLimits.clsLowPowerTrip.intUnscaledSmallIncrement
        m_varParameterLimitsReport(183) = m_clsParameterLimits.clsLowPowerTrip.lonScaleFactor
        m_varParameterLimitsReport(184) = m_clsParameterLimits.clsLowPowerTrip.intUpdateDelay
        m_varParameterLimitsReport(185) = m_clsParameterLimits.clsLowPowerTrip.intDecimalPlaces
        m_varParameterLimitsReport(186) = m_clsParameterLimits.clsLowPowerTrip.strUnits

        'Segment End Point parameter:
        m_varParameterLimitsReport(187) = m_clsPulseSegmentLimits.SegmentEndPoint.intUnscaledDefault
        ' Segment End Point is block 17, covering slots 187 to 197. From here the values come from
        ' the pulse segment limits object, whose properties are named without the cls prefix, so
        ' one record stands for every segment.
        m_varParameterLimitsReport(188) = m_clsPulseSegmentLimits.SegmentEndPoint.sinScaledMaxVal
        m_varParameterLimitsReport(189) = m_clsPulseSegmentLimits.SegmentEndPoint.sinScaledMinVal
        m_varParameterLimitsReport(190) = m_clsPulseSegmentLimits.SegmentEndPoint.lonUnscaledMaxVal
        m_varParameterLimitsReport(191) = m_clsPulseSegmentLimits.SegmentEndPoint.intUnscaledMinVal
        m_varParameterLimitsReport(192) = m_clsPulseSegmentLimits.SegmentEndPoint.intUnscaledBigIncrement
        m_varParameterLimitsReport(193) = m_clsPulseSegmentLimits.SegmentEndPoint.intUnscaledSmallIncrement
        m_varParameterLimitsReport(194) = m_clsPulseSegmentLimits.SegmentEndPoint.lonScaleFactor
        m_varParameterLimitsReport(195) = m_clsPulseSegmentLimits.SegmentEndPoint.intUpdateDelay
        m_varParameterLimitsReport(196) = m_clsPulseSegmentLimits.SegmentEndPoint.intDecimalPlaces
        m_varParameterLimitsReport(197) = m_clsPulseSegmentLimits.SegmentEndPoint.strUnits

        'Segment Duration parameter:
        m_varParameterLimitsReport(198) = m_clsPulseSegmentLimits.SegmentDuration.intUnscaledDefault
        ' Segment Duration is block 18, covering slots 198 to 208. It is also read from the shared
        ' pulse segment limits.
        m_varParameterLimitsReport(199) = m_clsPulseSegmentLimits.SegmentDuration.sinScaledMaxVal
        m_varParameterLimitsReport(200) = m_clsPulseSegmentLimits.SegmentDuration.sinScaledMinVal
        m_varParameterLimitsReport(201) = m_clsPulseSegmentLimits.SegmentDuration.lonUnscaledMaxVal
        m_varParameterLimitsReport(202) = m_clsPulseSegmentLimits.SegmentDuration.intUnscaledMinVal
        m_varParameterLimitsReport(203) = m_clsPulseSegmentLimits.SegmentDuration.intUnscaledBigIncrement
        m_varParameterLimitsReport(204) = m_clsPulseSegmentLimits.SegmentDuration.intUnscaledSmallIncrement
        m_varParameterLimitsReport(205) = m_clsPulseSegmentLimits.SegmentDuration.lonScaleFactor
        m_varParameterLimitsReport(206) = m_clsPulseSegmentLimits.SegmentDuration.intUpdateDelay
        m_varParameterLimitsReport(207) = m_clsPulseSegmentLimits.SegmentDuration.intDecimalPlaces
        m_varParameterLimitsReport(208) = m_clsPulseSegmentLimits.SegmentDuration.strUnits

        'Ramp Time parameter:
        m_varParameterLimitsReport(209) = m_clsParameterLimits.clsParameterSetChangeRampTime.intUnscaledDefault
        ' The parameter set change ramp time is block 19, covering slots 209 to 219. The source
        ' switches back to the parameter limits object, and this block fills the highest index the
        ' report uses.
        m_varParameterLimitsReport(210) = m_clsParameterLimits.clsParameterSetChangeRampTime.sinScaledMaxVal
        m_varParameterLimitsReport(211) = m_clsParameterLimits.clsParameterSetChangeRampTime.sinScaledMinVal
        m_varParameterLimitsReport(212) = m_clsParameterLimits.clsParameterSetChangeRampTime.lonUnscaledMaxVal
        m_varParameterLimitsReport(213) = m_clsParameterLimits.clsParameterSetChangeRampTime.intUnscaledMinVal
        m_varParameterLimitsReport(214) = m_clsParameterLimits.clsParameterSetChangeRampTime.intUnscaledBigIncrement
        m_varParameterLimitsReport(215) = m_clsParameterLimits.clsParameterSetChangeRampTime.intUnscaledSmallIncrement
        m_varParameterLimitsReport(216) = m_clsParameterLimits.clsParameterSetChangeRampTime.lonScaleFactor
        m_varParameterLimitsReport(217) = m_clsParameterLimits.clsParameterSetChangeRampTime.intUpdateDelay
        m_varParameterLimitsReport(218) = m_clsParameterLimits.clsParameterSetChangeRampTime.intDecimalPlaces
        ' Slot 219 is the last one written. It is the highest index the array must be able to hold
        ' for this function to finish.
        m_varParameterLimitsReport(219) = m_clsParameterLimits.clsParameterSetChangeRampTime.strUnits

        ' The member array is handed back as an Object after all 220 slots have been refreshed. A
        ' later call writes into the same member again, so earlier contents are replaced with the
        ' current limits.
        ReadParameterLimitsReport = m_varParameterLimitsReport

    End Function

#End Region

End Class
