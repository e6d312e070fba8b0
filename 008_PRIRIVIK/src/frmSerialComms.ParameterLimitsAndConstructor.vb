' Loads limit records for each adjustable laser parameter into the shared LaserData object, lowers
' the power and current ceilings to the lonMaxOutputPower and sinMaxDiodeCurrent values held
' there, and passes the controller's event log on to callers. The constructor stores the LaserData
' object passed in as g_LaserData and creates the CommsController held in FLSCTL2DLL, and every
' other method here reads or writes through those two. GetBaseParameterLimits fills each record
' from the matching FLCONST2.LaserConstants values. ModifyBaseParameterLimits then overwrites only
' the maxima of six records: mean and peak power, mean and peak current, and the high and low
' power trips. The two must run in that order: the override multiplies by scale factors that the
' base load writes, and a later base load would put the constant ceilings back.
Partial Friend Class frmSerialComms
    Inherits Form

    'Handles for the laser data granted by the main application and for the Comms library

    Private Sub GetBaseParameterLimits()

        ' Parameter Limits for mean target power
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.intUnscaledDefault = FLCONST2.LaserConstants.MeanPowerTarget_intUnscaledDefault
        ' This scaled maximum, and the unscaled maximum two lines down, are only provisional for
        ' mean power. ModifyBaseParameterLimits overwrites both from lonMaxOutputPower, so
        ' whichever of the two methods runs last decides the ceiling.
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.sinScaledMaxVal = FLCONST2.LaserConstants.MeanPowerTarget_sinScaledMaxVal
        ' Unlike the maximum, the minimum is never overridden in this class, so this constant
        ' stays the mean power floor whatever lonMaxOutputPower is.
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.sinScaledMinVal = FLCONST2.LaserConstants.MeanPowerTarget_sinScaledMinVal
        ' Scaled and unscaled values are linked through lonScaleFactor. ModifyBaseParameterLimits
        ' recomputes this field as lonMaxOutputPower times that factor, so the constants loaded
        ' here should keep the same ratio for the ceiling to agree before and after the override.
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.lonUnscaledMaxVal = FLCONST2.LaserConstants.MeanPowerTarget_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.intUnscaledMinVal = FLCONST2.LaserConstants.MeanPowerTarget_intUnscaledMinVal
        ' Step sizes are held in unscaled units. Using the scaled-times-lonScaleFactor relation
        ' applied in ModifyBaseParameterLimits, a step of 5 with a factor of 10 would move the
        ' scaled value by 0.5.
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.intUnscaledBigIncrement = FLCONST2.LaserConstants.MeanPowerTarget_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.intUnscaledSmallIncrement = FLCONST2.LaserConstants.MeanPowerTarget_intUnscaledSmallIncrement
        ' This factor must already be set when ModifyBaseParameterLimits runs. That method
        ' multiplies lonMaxOutputPower by it for the mean power target and also for both power
        ' trip levels. If it were still zero at that point, all three unscaled ceilings would come
        ' out as zero.
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.lonScaleFactor = FLCONST2.LaserConstants.MeanPowerTarget_lonScaleFactor
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.intUpdateDelay = FLCONST2.LaserConstants.MeanPowerTarget_intUpdateDelay
        ' Decimal places and scale factor come from separate constants. Neither method here
        ' derives one from the other, so each must be changed in the constants table on its own.
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.intDecimalPlaces = FLCONST2.LaserConstants.MeanPowerTarget_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.strUnits = "W"

        ' Parameter Limits for peak target power
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.intUnscaledDefault = FLCONST2.LaserConstants.PeakPowerTarget_intUnscaledDefault
        ' As with mean power, this ceiling and the unscaled one below are replaced by
        ' ModifyBaseParameterLimits with lonMaxOutputPower. After the override, peak and mean
        ' power share the same scaled maximum.
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.sinScaledMaxVal = FLCONST2.LaserConstants.PeakPowerTarget_sinScaledMaxVal
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.sinScaledMinVal = FLCONST2.LaserConstants.PeakPowerTarget_sinScaledMinVal  ' Watts
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.lonUnscaledMaxVal = FLCONST2.LaserConstants.PeakPowerTarget_lonUnscaledMaxVal
        ' The peak power minimum and both increments are left as loaded by the override, so only
        ' the constants table sets them.
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.intUnscaledMinVal = FLCONST2.LaserConstants.PeakPowerTarget_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.intUnscaledBigIncrement = FLCONST2.LaserConstants.PeakPowerTarget_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.intUnscaledSmallIncrement = FLCONST2.LaserConstants.PeakPowerTarget_intUnscaledSmallIncrement
        ' Peak power keeps its own factor. ModifyBaseParameterLimits uses this one, not the mean
        ' power factor, when it recomputes the peak power unscaled maximum.
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.lonScaleFactor = FLCONST2.LaserConstants.PeakPowerTarget_lonScaleFactor
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.intUpdateDelay = FLCONST2.LaserConstants.PeakPowerTarget_intUpdateDelay
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.intDecimalPlaces = FLCONST2.LaserConstants.PeakPowerTarget_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.strUnits = "W"

        'Parameter Limits for target Energy
        g_LaserData.clsParameterLimits.clsEnergyTarget.intUnscaledDefault = FLCONST2.LaserConstants.EnergyTarget_intUnscaledDefault
        ' The energy target is not touched by ModifyBaseParameterLimits, so every value set in
        ' this block is final and comes straight from the constants table.
        g_LaserData.clsParameterLimits.clsEnergyTarget.sinScaledMaxVal = FLCONST2.LaserConstants.EnergyTarget_sinScaledMaxVal
        g_LaserData.clsParameterLimits.clsEnergyTarget.sinScaledMinVal = FLCONST2.LaserConstants.EnergyTarget_sinScaledMinVal
        g_LaserData.clsParameterLimits.clsEnergyTarget.lonUnscaledMaxVal = FLCONST2.LaserConstants.EnergyTarget_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsEnergyTarget.intUnscaledMinVal = FLCONST2.LaserConstants.EnergyTarget_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsEnergyTarget.intUnscaledBigIncrement = FLCONST2.LaserConstants.EnergyTarget_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsEnergyTarget.intUnscaledSmallIncrement = FLCONST2.LaserConstants.EnergyTarget_intUnscaledSmallIncrement
        ' Energy scaling stands alone: no other record reads this factor, unlike the mean power
        ' factor, which the trip levels also use.
        g_LaserData.clsParameterLimits.clsEnergyTarget.lonScaleFactor = FLCONST2.LaserConstants.EnergyTarget_lonScaleFactor
        g_LaserData.clsParameterLimits.clsEnergyTarget.intUpdateDelay = FLCONST2.LaserConstants.EnergyTarget_intUpdateDelay
        g_LaserData.clsParameterLimits.clsEnergyTarget.intDecimalPlaces = FLCONST2.LaserConstants.EnergyTarget_intDecimalPlaces
        ' Units are stored per record as display text, and this is the only record given joules.
        g_LaserData.clsParameterLimits.clsEnergyTarget.strUnits = "J"

        ' Parameter Limits for mean current demand for computer control or current feedback
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.intUnscaledDefault = FLCONST2.LaserConstants.MeanCurrentDemand_intUnscaledDefault
        ' Both current maxima in this block are overridden by ModifyBaseParameterLimits from
        ' sinMaxDiodeCurrent. The minimum, the increments and the other fields stay as loaded.
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.sinScaledMaxVal = FLCONST2.LaserConstants.MeanCurrentDemand_sinScaledMaxVal
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.sinScaledMinVal = FLCONST2.LaserConstants.MeanCurrentDemand_sinScaledMinVal  ' Amps
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.lonUnscaledMaxVal = FLCONST2.LaserConstants.MeanCurrentDemand_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.intUnscaledMinVal = FLCONST2.LaserConstants.MeanCurrentDemand_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.intUnscaledBigIncrement = FLCONST2.LaserConstants.MeanCurrentDemand_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.intUnscaledSmallIncrement = FLCONST2.LaserConstants.MeanCurrentDemand_intUnscaledSmallIncrement
        ' ModifyBaseParameterLimits multiplies this factor by the fractional sinMaxDiodeCurrent
        ' and rounds the product with CInt. The factor therefore sets how finely the current
        ' ceiling is resolved in unscaled units.
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor = FLCONST2.LaserConstants.MeanCurrentDemand_lonScaleFactor
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.intUpdateDelay = FLCONST2.LaserConstants.MeanCurrentDemand_intUpdateDelay
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.intDecimalPlaces = FLCONST2.LaserConstants.MeanCurrentDemand_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.strUnits = "A"

        ' Parameter Limits for peak current demand for computer control or current feedback
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.intUnscaledDefault = FLCONST2.LaserConstants.PeakCurrentDemand_intUnscaledDefault
        ' Peak current follows the same pattern as mean current: its maxima are provisional until
        ' ModifyBaseParameterLimits replaces them from sinMaxDiodeCurrent.
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal = FLCONST2.LaserConstants.PeakCurrentDemand_sinScaledMaxVal
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.sinScaledMinVal = FLCONST2.LaserConstants.PeakCurrentDemand_sinScaledMinVal  ' Amps
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.lonUnscaledMaxVal = FLCONST2.LaserConstants.PeakCurrentDemand_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.intUnscaledMinVal = FLCONST2.LaserConstants.PeakCurrentDemand_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.intUnscaledBigIncrement = FLCONST2.LaserConstants.PeakCurrentDemand_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.intUnscaledSmallIncrement = FLCONST2.LaserConstants.PeakCurrentDemand_intUnscaledSmallIncrement
        ' Peak current has its own factor, so the mean and peak unscaled ceilings can differ even
        ' though both share the same scaled maximum after the override.
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.lonScaleFactor = FLCONST2.LaserConstants.PeakCurrentDemand_lonScaleFactor
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.intUpdateDelay = FLCONST2.LaserConstants.PeakCurrentDemand_intUpdateDelay
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.intDecimalPlaces = FLCONST2.LaserConstants.PeakCurrentDemand_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.strUnits = "A"

        ' Parameter Limits for Modulation Pulse Width for computer control
        g_LaserData.clsParameterLimits.clsModulationWidth.intUnscaledDefault = FLCONST2.LaserConstants.ModulationWidth_intUnscaledDefault
        g_LaserData.clsParameterLimits.clsModulationWidth.sinScaledMaxVal = FLCONST2.LaserConstants.ModulationWidth_sinScaledMaxVal         ' 1 second
        ' Modulation width, modulation frequency and both ramp times are never overridden in this
        ' class, so these constants alone fix their ranges.
        g_LaserData.clsParameterLimits.clsModulationWidth.sinScaledMinVal = FLCONST2.LaserConstants.ModulationWidth_sinScaledMinVal
        g_LaserData.clsParameterLimits.clsModulationWidth.lonUnscaledMaxVal = FLCONST2.LaserConstants.ModulationWidth_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsModulationWidth.intUnscaledMinVal = FLCONST2.LaserConstants.ModulationWidth_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsModulationWidth.intUnscaledBigIncrement = FLCONST2.LaserConstants.ModulationWidth_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsModulationWidth.intUnscaledSmallIncrement = FLCONST2.LaserConstants.ModulationWidth_intUnscaledSmallIncrement
        ' No other record reads the modulation width factor, so changing it affects only this
        ' record's scaled-to-unscaled relation.
        g_LaserData.clsParameterLimits.clsModulationWidth.lonScaleFactor = FLCONST2.LaserConstants.ModulationWidth_lonScaleFactor
        g_LaserData.clsParameterLimits.clsModulationWidth.intUpdateDelay = FLCONST2.LaserConstants.ModulationWidth_intUpdateDelay
        g_LaserData.clsParameterLimits.clsModulationWidth.intDecimalPlaces = FLCONST2.LaserConstants.ModulationWidth_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsModulationWidth.strUnits = "S"


        ' Parameter Limits for Modulation Frequency for computer control
        g_LaserData.clsParameterLimits.clsModulationFrequency.intUnscaledDefault = FLCONST2.LaserConstants.ModulationFrequency_intUnscaledDefault
        g_LaserData.clsParameterLimits.clsModulationFrequency.sinScaledMaxVal = FLCONST2.LaserConstants.ModulationFrequency_sinScaledMaxVal  ' 50 kHz
        g_LaserData.clsParameterLimits.clsModulationFrequency.sinScaledMinVal = FLCONST2.LaserConstants.ModulationFrequency_sinScaledMinVal
        ' The modulation frequency ceiling is taken from the constants without adjustment for
        ' lonMaxOutputPower or any other LaserData value.
        g_LaserData.clsParameterLimits.clsModulationFrequency.lonUnscaledMaxVal = FLCONST2.LaserConstants.ModulationFrequency_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsModulationFrequency.intUnscaledMinVal = FLCONST2.LaserConstants.ModulationFrequency_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsModulationFrequency.intUnscaledBigIncrement = FLCONST2.LaserConstants.ModulationFrequency_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsModulationFrequency.intUnscaledSmallIncrement = FLCONST2.LaserConstants.ModulationFrequency_intUnscaledSmallIncrement
        ' Frequency has its own scale factor, independent of the width factor above, so the two
        ' modulation records can be resolved differently.
        g_LaserData.clsParameterLimits.clsModulationFrequency.lonScaleFactor = FLCONST2.LaserConstants.ModulationFrequency_lonScaleFactor
        g_LaserData.clsParameterLimits.clsModulationFrequency.intUpdateDelay = FLCONST2.LaserConstants.ModulationFrequency_intUpdateDelay
        g_LaserData.clsParameterLimits.clsModulationFrequency.intDecimalPlaces = FLCONST2.LaserConstants.ModulationFrequency_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsModulationFrequency.strUnits = "Hz"

        ' Parameter Limits for Ramp Up Time
        g_LaserData.clsParameterLimits.clsRampUpTime.intUnscaledDefault = FLCONST2.LaserConstants.RampUpTime_intUnscaledDefault
        g_LaserData.clsParameterLimits.clsRampUpTime.sinScaledMaxVal = FLCONST2.LaserConstants.RampUpTime_sinScaledMaxVal  ' 10 second ramp time max
        ' Ramp-up and ramp-down are filled from separate constants, so the two ranges can be set
        ' apart even though they share the same field layout and units.
        g_LaserData.clsParameterLimits.clsRampUpTime.sinScaledMinVal = FLCONST2.LaserConstants.RampUpTime_sinScaledMinVal
        g_LaserData.clsParameterLimits.clsRampUpTime.lonUnscaledMaxVal = FLCONST2.LaserConstants.RampUpTime_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsRampUpTime.intUnscaledMinVal = FLCONST2.LaserConstants.RampUpTime_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsRampUpTime.intUnscaledBigIncrement = FLCONST2.LaserConstants.RampUpTime_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsRampUpTime.intUnscaledSmallIncrement = FLCONST2.LaserConstants.RampUpTime_intUnscaledSmallIncrement
        ' The ramp-up factor is used only by this record, and neither ramp record is revisited
        ' after this method returns.
        g_LaserData.clsParameterLimits.clsRampUpTime.lonScaleFactor = FLCONST2.LaserConstants.RampUpTime_lonScaleFactor
        g_LaserData.clsParameterLimits.clsRampUpTime.intUpdateDelay = FLCONST2.LaserConstants.RampUpTime_intUpdateDelay
        g_LaserData.clsParameterLimits.clsRampUpTime.intDecimalPlaces = FLCONST2.LaserConstants.RampUpTime_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsRampUpTime.strUnits = "S"

        ' Parameter Limits for Ramp Down Time
        g_LaserData.clsParameterLimits.clsRampDownTime.intUnscaledDefault = FLCONST2.LaserConstants.RampDownTime_intUnscaledDefault
        g_LaserData.clsParameterLimits.clsRampDownTime.sinScaledMaxVal = FLCONST2.LaserConstants.RampDownTime_sinScaledMaxVal  ' 10 second ramp time max
        g_LaserData.clsParameterLimits.clsRampDownTime.sinScaledMinVal = FLCONST2.LaserConstants.RampDownTime_sinScaledMinVal
        g_LaserData.clsParameterLimits.clsRampDownTime.lonUnscaledMaxVal = FLCONST2.LaserConstants.RampDownTime_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsRampDownTime.intUnscaledMinVal = FLCONST2.LaserConstants.RampDownTime_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsRampDownTime.intUnscaledBigIncrement = FLCONST2.LaserConstants.RampDownTime_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsRampDownTime.intUnscaledSmallIncrement = FLCONST2.LaserConstants.RampDownTime_intUnscaledSmallIncrement
        ' As with ramp-up, nothing in this class rescales this record, so the constants table is
        ' the only place to change the ramp-down range.
        g_LaserData.clsParameterLimits.clsRampDownTime.lonScaleFactor = FLCONST2.LaserConstants.RampDownTime_lonScaleFactor
        g_LaserData.clsParameterLimits.clsRampDownTime.intUpdateDelay = FLCONST2.LaserConstants.RampDownTime_intUpdateDelay
        g_LaserData.clsParameterLimits.clsRampDownTime.intDecimalPlaces = FLCONST2.LaserConstants.RampDownTime_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsRampDownTime.strUnits = "S"

        ' Parameter Limits for Peak Mode Control PI Proportional Gain
        g_LaserData.clsParameterLimits.clsPeakPropGain.intUnscaledDefault = FLCONST2.LaserConstants.PeakPropGain_intUnscaledDefault
        ' The six gain records that follow (peak and mean, each with proportional, integral and
        ' derivative) keep their constants unchanged, because no override applies to them.
        g_LaserData.clsParameterLimits.clsPeakPropGain.sinScaledMaxVal = FLCONST2.LaserConstants.PeakPropGain_sinScaledMaxVal
        g_LaserData.clsParameterLimits.clsPeakPropGain.sinScaledMinVal = FLCONST2.LaserConstants.PeakPropGain_sinScaledMinVal
        g_LaserData.clsParameterLimits.clsPeakPropGain.lonUnscaledMaxVal = FLCONST2.LaserConstants.PeakPropGain_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsPeakPropGain.intUnscaledMinVal = FLCONST2.LaserConstants.PeakPropGain_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsPeakPropGain.intUnscaledBigIncrement = FLCONST2.LaserConstants.PeakPropGain_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsPeakPropGain.intUnscaledSmallIncrement = FLCONST2.LaserConstants.PeakPropGain_intUnscaledSmallIncrement
        ' Each gain has its own scale factor, so peak and mean gains of the same kind can be
        ' scaled differently.
        g_LaserData.clsParameterLimits.clsPeakPropGain.lonScaleFactor = FLCONST2.LaserConstants.PeakPropGain_lonScaleFactor
        g_LaserData.clsParameterLimits.clsPeakPropGain.intUpdateDelay = FLCONST2.LaserConstants.PeakPropGain_intUpdateDelay
        g_LaserData.clsParameterLimits.clsPeakPropGain.intDecimalPlaces = FLCONST2.LaserConstants.PeakPropGain_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsPeakPropGain.strUnits = ""

        ' Parameter Limits for Peak Mode Control PI Integral Gain
        g_LaserData.clsParameterLimits.clsPeakIntegGain.intUnscaledDefault = FLCONST2.LaserConstants.PeakIntegGain_intUnscaledDefault
        g_LaserData.clsParameterLimits.clsPeakIntegGain.sinScaledMaxVal = FLCONST2.LaserConstants.PeakIntegGain_sinScaledMaxVal
        g_LaserData.clsParameterLimits.clsPeakIntegGain.sinScaledMinVal = FLCONST2.LaserConstants.PeakIntegGain_sinScaledMinVal
        g_LaserData.clsParameterLimits.clsPeakIntegGain.lonUnscaledMaxVal = FLCONST2.LaserConstants.PeakIntegGain_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsPeakIntegGain.intUnscaledMinVal = FLCONST2.LaserConstants.PeakIntegGain_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsPeakIntegGain.intUnscaledBigIncrement = FLCONST2.LaserConstants.PeakIntegGain_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsPeakIntegGain.intUnscaledSmallIncrement = FLCONST2.LaserConstants.PeakIntegGain_intUnscaledSmallIncrement
        ' The peak integral gain draws on its own constants only; a change to the mean integral
        ' constants further down does not reach it.
        g_LaserData.clsParameterLimits.clsPeakIntegGain.lonScaleFactor = FLCONST2.LaserConstants.PeakIntegGain_lonScaleFactor
        g_LaserData.clsParameterLimits.clsPeakIntegGain.intUpdateDelay = FLCONST2.LaserConstants.PeakIntegGain_intUpdateDelay
        g_LaserData.clsParameterLimits.clsPeakIntegGain.intDecimalPlaces = FLCONST2.LaserConstants.PeakIntegGain_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsPeakIntegGain.strUnits = ""

        ' Parameter Limits for Peak Mode Control PI Derivative Gain
        g_LaserData.clsParameterLimits.clsPeakDerivGain.intUnscaledDefault = FLCONST2.LaserConstants.PeakDerivGain_intUnscaledDefault
        g_LaserData.clsParameterLimits.clsPeakDerivGain.sinScaledMaxVal = FLCONST2.LaserConstants.PeakDerivGain_sinScaledMaxVal
        g_LaserData.clsParameterLimits.clsPeakDerivGain.sinScaledMinVal = FLCONST2.LaserConstants.PeakDerivGain_sinScaledMinVal
        g_LaserData.clsParameterLimits.clsPeakDerivGain.lonUnscaledMaxVal = FLCONST2.LaserConstants.PeakDerivGain_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsPeakDerivGain.intUnscaledMinVal = FLCONST2.LaserConstants.PeakDerivGain_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsPeakDerivGain.intUnscaledBigIncrement = FLCONST2.LaserConstants.PeakDerivGain_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsPeakDerivGain.intUnscaledSmallIncrement = FLCONST2.LaserConstants.PeakDerivGain_intUnscaledSmallIncrement
        ' The peak derivative factor is read only for this record, like every gain factor in this
        ' method.
        g_LaserData.clsParameterLimits.clsPeakDerivGain.lonScaleFactor = FLCONST2.LaserConstants.PeakDerivGain_lonScaleFactor
        g_LaserData.clsParameterLimits.clsPeakDerivGain.intUpdateDelay = FLCONST2.LaserConstants.PeakDerivGain_intUpdateDelay
        g_LaserData.clsParameterLimits.clsPeakDerivGain.intDecimalPlaces = FLCONST2.LaserConstants.PeakDerivGain_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsPeakDerivGain.strUnits = ""

        ' Parameter Limits for Mean Control Power Mode Control PI Proportional Gain
        g_LaserData.clsParameterLimits.clsMeanPropGain.intUnscaledDefault = FLCONST2.LaserConstants.MeanPropGain_intUnscaledDefault
        g_LaserData.clsParameterLimits.clsMeanPropGain.sinScaledMaxVal = FLCONST2.LaserConstants.MeanPropGain_sinScaledMaxVal
        g_LaserData.clsParameterLimits.clsMeanPropGain.sinScaledMinVal = FLCONST2.LaserConstants.MeanPropGain_sinScaledMinVal
        g_LaserData.clsParameterLimits.clsMeanPropGain.lonUnscaledMaxVal = FLCONST2.LaserConstants.MeanPropGain_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsMeanPropGain.intUnscaledMinVal = FLCONST2.LaserConstants.MeanPropGain_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsMeanPropGain.intUnscaledBigIncrement = FLCONST2.LaserConstants.MeanPropGain_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsMeanPropGain.intUnscaledSmallIncrement = FLCONST2.LaserConstants.MeanPropGain_intUnscaledSmallIncrement
        ' The mean proportional gain is loaded after all three peak gains, but no record depends
        ' on another, so the order of these blocks does not matter.
        g_LaserData.clsParameterLimits.clsMeanPropGain.lonScaleFactor = FLCONST2.LaserConstants.MeanPropGain_lonScaleFactor
        g_LaserData.clsParameterLimits.clsMeanPropGain.intUpdateDelay = FLCONST2.LaserConstants.MeanPropGain_intUpdateDelay
        g_LaserData.clsParameterLimits.clsMeanPropGain.intDecimalPlaces = FLCONST2.LaserConstants.MeanPropGain_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsMeanPropGain.strUnits = ""

        ' Parameter Limits for Mean Mode Control PI Integral Gain
        g_LaserData.clsParameterLimits.clsMeanIntegGain.intUnscaledDefault = FLCONST2.LaserConstants.MeanIntegGain_intUnscaledDefault
        g_LaserData.clsParameterLimits.clsMeanIntegGain.sinScaledMaxVal = FLCONST2.LaserConstants.MeanIntegGain_sinScaledMaxVal
        g_LaserData.clsParameterLimits.clsMeanIntegGain.sinScaledMinVal = FLCONST2.LaserConstants.MeanIntegGain_sinScaledMinVal
        g_LaserData.clsParameterLimits.clsMeanIntegGain.lonUnscaledMaxVal = FLCONST2.LaserConstants.MeanIntegGain_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsMeanIntegGain.intUnscaledMinVal = FLCONST2.LaserConstants.MeanIntegGain_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsMeanIntegGain.intUnscaledBigIncrement = FLCONST2.LaserConstants.MeanIntegGain_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsMeanIntegGain.intUnscaledSmallIncrement = FLCONST2.LaserConstants.MeanIntegGain_intUnscaledSmallIncrement
        ' This factor is specific to the mean integral gain and is not read by
        ' ModifyBaseParameterLimits.
        g_LaserData.clsParameterLimits.clsMeanIntegGain.lonScaleFactor = FLCONST2.LaserConstants.MeanIntegGain_lonScaleFactor
        g_LaserData.clsParameterLimits.clsMeanIntegGain.intUpdateDelay = FLCONST2.LaserConstants.MeanIntegGain_intUpdateDelay
        g_LaserData.clsParameterLimits.clsMeanIntegGain.intDecimalPlaces = FLCONST2.LaserConstants.MeanIntegGain_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsMeanIntegGain.strUnits = ""

        ' Parameter Limits for Mean Mode Control PI Derivative Gain
        g_LaserData.clsParameterLimits.clsMeanDerivGain.intUnscaledDefault = FLCONST2.LaserConstants.MeanDerivGain_intUnscaledDefault
        g_LaserData.clsParameterLimits.clsMeanDerivGain.sinScaledMaxVal = FLCONST2.LaserConstants.MeanDerivGain_sinScaledMaxVal
        g_LaserData.clsParameterLimits.clsMeanDerivGain.sinScaledMinVal = FLCONST2.LaserConstants.MeanDerivGain_sinScaledMinVal
        g_LaserData.clsParameterLimits.clsMeanDerivGain.lonUnscaledMaxVal = FLCONST2.LaserConstants.MeanDerivGain_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsMeanDerivGain.intUnscaledMinVal = FLCONST2.LaserConstants.MeanDerivGain_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsMeanDerivGain.intUnscaledBigIncrement = FLCONST2.LaserConstants.MeanDerivGain_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsMeanDerivGain.intUnscaledSmallIncrement = FLCONST2.LaserConstants.MeanDerivGain_intUnscaledSmallIncrement
        ' The mean derivative gain completes the six gain records, all of which are final once
        ' this method returns.
        g_LaserData.clsParameterLimits.clsMeanDerivGain.lonScaleFactor = FLCONST2.LaserConstants.MeanDerivGain_lonScaleFactor
        g_LaserData.clsParameterLimits.clsMeanDerivGain.intUpdateDelay = FLCONST2.LaserConstants.MeanDerivGain_intUpdateDelay
        g_LaserData.clsParameterLimits.clsMeanDerivGain.intDecimalPlaces = FLCONST2.LaserConstants.MeanDerivGain_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsMeanDerivGain.strUnits = ""

        ' Parameter Limits for High Power Trip Level
        g_LaserData.clsParameterLimits.clsHighPowerTrip.intUnscaledDefault = FLCONST2.LaserConstants.HighPowerTrip_intUnscaledDefault
        ' ModifyBaseParameterLimits changes only the two maxima of both trip records. The default
        ' and minimum loaded here stay as they are, whatever lonMaxOutputPower turns out to be.
        g_LaserData.clsParameterLimits.clsHighPowerTrip.sinScaledMaxVal = FLCONST2.LaserConstants.HighPowerTrip_sinScaledMaxVal
        g_LaserData.clsParameterLimits.clsHighPowerTrip.sinScaledMinVal = FLCONST2.LaserConstants.HighPowerTrip_sinScaledMinVal  ' Watts
        g_LaserData.clsParameterLimits.clsHighPowerTrip.lonUnscaledMaxVal = FLCONST2.LaserConstants.HighPowerTrip_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsHighPowerTrip.intUnscaledMinVal = FLCONST2.LaserConstants.HighPowerTrip_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsHighPowerTrip.intUnscaledBigIncrement = FLCONST2.LaserConstants.HighPowerTrip_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsHighPowerTrip.intUnscaledSmallIncrement = FLCONST2.LaserConstants.HighPowerTrip_intUnscaledSmallIncrement
        ' The trip record gets its own factor here, but ModifyBaseParameterLimits uses the mean
        ' power target's factor when it recomputes this record's unscaled maximum.
        g_LaserData.clsParameterLimits.clsHighPowerTrip.lonScaleFactor = FLCONST2.LaserConstants.HighPowerTrip_lonScaleFactor
        g_LaserData.clsParameterLimits.clsHighPowerTrip.intUpdateDelay = FLCONST2.LaserConstants.HighPowerTrip_intUpdateDelay
        g_LaserData.clsParameterLimits.clsHighPowerTrip.intDecimalPlaces = FLCONST2.LaserConstants.HighPowerTrip_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsHighPowerTrip.strUnits = "W"

        ' Parameter Limits for Low Power Trip Level
        g_LaserData.clsParameterLimits.clsLowPowerTrip.intUnscaledDefault = FLCONST2.LaserConstants.LowPowerTrip_intUnscaledDefault
        ' The low power trip is handled exactly like the high power trip: its maxima are replaced
        ' from lonMaxOutputPower, and its default and minimum are kept.
        g_LaserData.clsParameterLimits.clsLowPowerTrip.sinScaledMaxVal = FLCONST2.LaserConstants.LowPowerTrip_sinScaledMaxVal
        g_LaserData.clsParameterLimits.clsLowPowerTrip.sinScaledMinVal = FLCONST2.LaserConstants.LowPowerTrip_sinScaledMinVal ' Watts
        g_LaserData.clsParameterLimits.clsLowPowerTrip.lonUnscaledMaxVal = FLCONST2.LaserConstants.LowPowerTrip_lonUnscaledMaxVal
        g_LaserData.clsParameterLimits.clsLowPowerTrip.intUnscaledMinVal = FLCONST2.LaserConstants.LowPowerTrip_intUnscaledMinVal
        g_LaserData.clsParameterLimits.clsLowPowerTrip.intUnscaledBigIncrement = FLCONST2.LaserConstants.LowPowerTrip_intUnscaledBigIncrement
        g_LaserData.clsParameterLimits.clsLowPowerTrip.intUnscaledSmallIncrement = FLCONST2.LaserConstants.LowPowerTrip_intUnscaledSmallIncrement
        ' As with the high trip, this factor is set here, while the unscaled ceiling computed
        ' later uses the mean power target's factor.
        g_LaserData.clsParameterLimits.clsLowPowerTrip.lonScaleFactor = FLCONST2.LaserConstants.LowPowerTrip_lonScaleFactor
        g_LaserData.clsParameterLimits.clsLowPowerTrip.intUpdateDelay = FLCONST2.LaserConstants.LowPowerTrip_intUpdateDelay
        g_LaserData.clsParameterLimits.clsLowPowerTrip.intDecimalPlaces = FLCONST2.LaserConstants.LowPowerTrip_intDecimalPlaces
        g_LaserData.clsParameterLimits.clsLowPowerTrip.strUnits = "W"

        '-----------------------------------------------------------------------------------------------------------
        ' Limits for a single pulse segment endpoint in an optical output pulse composed of multiple segments

        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.intUnscaledDefault = FLCONST2.LaserConstants.SegmentEndPoint_intUnscaledDefault
        ' Segment limits go into clsPulseSegmentLimits rather than clsParameterLimits and are not
        ' overridden, so these values are final.
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.sinScaledMaxVal = FLCONST2.LaserConstants.SegmentEndPoint_sinScaledMaxVal
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.sinScaledMinVal = FLCONST2.LaserConstants.SegmentEndPoint_sinScaledMinVal
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.lonUnscaledMaxVal = FLCONST2.LaserConstants.SegmentEndPoint_lonUnscaledMaxVal
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.intUnscaledMinVal = FLCONST2.LaserConstants.SegmentEndPoint_intUnscaledMinVal
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.intUnscaledBigIncrement = FLCONST2.LaserConstants.SegmentEndPoint_intUnscaledBigIncrement
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.intUnscaledSmallIncrement = FLCONST2.LaserConstants.SegmentEndPoint_intUnscaledSmallIncrement
        ' The segment end point factor is read by no other method here; it relates this record's
        ' scaled and unscaled values alone.
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.lonScaleFactor = FLCONST2.LaserConstants.SegmentEndPoint_lonScaleFactor
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.intUpdateDelay = FLCONST2.LaserConstants.SegmentEndPoint_intUpdateDelay
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.intDecimalPlaces = FLCONST2.LaserConstants.SegmentEndPoint_intDecimalPlaces
        ' The end point is the only record expressed as a percentage, unlike the physical units
        ' used elsewhere.
        g_LaserData.clsPulseSegmentLimits.SegmentEndPoint.strUnits = "%"

        ' Limits for a single pulse segment duration in an optical output pulse composed of multiple segments
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.intUnscaledDefault = FLCONST2.LaserConstants.SegmentDuration_intUnscaledDefault
        ' Segment duration limits likewise come only from the constants table, with no adjustment
        ' from LaserData values.
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.sinScaledMaxVal = FLCONST2.LaserConstants.SegmentDuration_sinScaledMaxVal
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.sinScaledMinVal = FLCONST2.LaserConstants.SegmentDuration_sinScaledMinVal
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.lonUnscaledMaxVal = FLCONST2.LaserConstants.SegmentDuration_lonUnscaledMaxVal
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.intUnscaledMinVal = FLCONST2.LaserConstants.SegmentDuration_intUnscaledMinVal
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.intUnscaledBigIncrement = FLCONST2.LaserConstants.SegmentDuration_intUnscaledBigIncrement
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.intUnscaledSmallIncrement = FLCONST2.LaserConstants.SegmentDuration_intUnscaledSmallIncrement
        ' The duration has a factor separate from the end point factor, so the two segment fields
        ' can be resolved differently.
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.lonScaleFactor = FLCONST2.LaserConstants.SegmentDuration_lonScaleFactor
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.intUpdateDelay = FLCONST2.LaserConstants.SegmentDuration_intUpdateDelay
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.intDecimalPlaces = FLCONST2.LaserConstants.SegmentDuration_intDecimalPlaces
        g_LaserData.clsPulseSegmentLimits.SegmentDuration.strUnits = ""

    End Sub

    ''' <summary>
    ''' Must run after GetBaseParameterLimits. It reads the lonScaleFactor values that method
    ''' writes, and running it first would let the constants overwrite its ceilings. It changes only
    ''' the scaled and unscaled maxima of six records, leaving defaults, minima, increments and
    ''' scale factors as loaded.
    ''' </summary>
    Private Sub ModifyBaseParameterLimits()

        ' If the type of laser controller is known from the clsLaserController.OPI or .PTI fields
        ' then the unscaled maximum values for some of the parameters set from the power supply
        ' configuration fields clsLaserController.MaxOutputPower and clsLaserController.MaxDiodeCurrent
        ' can now be over-ridden by different values. These values can be tightened up from the ideal maximum so that the maxima are
        ' different for the 25W and 50W FLS 1 systems. However, they will be the same as that set in
        ' GetBaseParameterLimits for a FLS 2 system

        g_LaserData.clsParameterLimits.clsMeanPowerTarget.sinScaledMaxVal = g_LaserData.lonMaxOutputPower
        ' For example, with lonMaxOutputPower at 50 and a mean power factor of 100, the scaled
        ' maximum becomes 50 and the unscaled maximum 5000. Both values come from the same source,
        ' so they stay consistent.
        g_LaserData.clsParameterLimits.clsMeanPowerTarget.lonUnscaledMaxVal = g_LaserData.lonMaxOutputPower * g_LaserData.clsParameterLimits.clsMeanPowerTarget.lonScaleFactor
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.sinScaledMaxVal = g_LaserData.lonMaxOutputPower
        ' Peak power gets the same scaled ceiling but uses its own factor. With lonMaxOutputPower
        ' at 50 and a peak factor of 10, its unscaled maximum would be 500, even while the mean
        ' one is 5000.
        g_LaserData.clsParameterLimits.clsPeakPowerTarget.lonUnscaledMaxVal = g_LaserData.lonMaxOutputPower * g_LaserData.clsParameterLimits.clsPeakPowerTarget.lonScaleFactor

        ' Current ceilings come from sinMaxDiodeCurrent, which can be fractional, so the unscaled
        ' values below are converted with CInt.
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.sinScaledMaxVal = g_LaserData.sinMaxDiodeCurrent
        ' CInt rounds half to even, so a current of 2.25 with a factor of 10 gives 22.5, which
        ' becomes 22, while 2.26 gives 22.6, which becomes 23. A product outside the Integer range
        ' raises an overflow exception instead.
        g_LaserData.clsParameterLimits.clsMeanCurrentDemand.lonUnscaledMaxVal = CInt(g_LaserData.sinMaxDiodeCurrent * g_LaserData.clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor)
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal = g_LaserData.sinMaxDiodeCurrent
        ' Peak current mirrors mean current with its own factor. Both records receive the same
        ' scaled ceiling, but they may have different unscaled ceilings.
        g_LaserData.clsParameterLimits.clsPeakCurrentDemand.lonUnscaledMaxVal = CInt(g_LaserData.sinMaxDiodeCurrent * g_LaserData.clsParameterLimits.clsPeakCurrentDemand.lonScaleFactor)

        ' Parameter Limits for High Power Trip Level
        g_LaserData.clsParameterLimits.clsHighPowerTrip.sinScaledMaxVal = g_LaserData.lonMaxOutputPower
        ' This uses the mean power target's factor rather than clsHighPowerTrip's own, so the
        ' trip's unscaled ceiling equals the mean power target's unscaled maximum set above.
        g_LaserData.clsParameterLimits.clsHighPowerTrip.lonUnscaledMaxVal = g_LaserData.lonMaxOutputPower * g_LaserData.clsParameterLimits.clsMeanPowerTarget.lonScaleFactor

        ' Parameter Limits for Low Power Trip Level
        g_LaserData.clsParameterLimits.clsLowPowerTrip.sinScaledMaxVal = g_LaserData.lonMaxOutputPower
        ' This uses the same mean power factor, so both trip levels and the mean power target end
        ' up with identical scaled and unscaled maxima.
        g_LaserData.clsParameterLimits.clsLowPowerTrip.lonUnscaledMaxVal = g_LaserData.lonMaxOutputPower * g_LaserData.clsParameterLimits.clsMeanPowerTarget.lonScaleFactor

    End Sub

    ' ********************************************************************************
    ' Public Event Log Functions
    ' These are exposed public functions to bridge the Power Supply library in the UI
    ' component of the serial comms. This will remain architecturally as is 
    ' until a common button interface is applied to all aspects of the Front End UI
    ' ********************************************************************************

    Public Function ReadControllerEventLogPointer() As Integer
        ' CInt converts whatever varValue holds to Integer. It rounds a fractional number half to
        ' even and throws if the value cannot be converted. Unlike the logs, the pointer is not
        ' stored in g_LaserData.
        Return CInt(FLSCTL2DLL.LaserStatus.EventLogPointer.varValue)
    End Function


    ''' <summary>
    ''' Copies the controller's event log entries into g_LaserData.EventLogs, then returns
    ''' FLSCTL2DLL.LaserStatus.EventLogs itself. The caller receives the controller's collection,
    ''' and filling g_LaserData is a side effect.
    ''' </summary>
    Public Function ReadControllerEventLogs() As List(Of List(Of String))
        ' x indexes both collections together, so the same position in each receives the same
        ' entry.
        Dim x As Integer

        ' The range is fixed at 60 entries, indices 0 through 59. Both collections need at least
        ' that many slots; otherwise the indexer throws partway through, leaving only the earlier
        ' entries copied.
        For x = 0 To 59
            ' Entries are assigned into existing slots rather than added, so g_LaserData.EventLogs
            ' must already be sized. Entries past index 59 are not copied.
            g_LaserData.EventLogs(x) = FLSCTL2DLL.LaserStatus.EventLogs(x)
        Next
        ' The returned collection is the controller's, not the one just filled, so callers that
        ' need g_LaserData's copy must read it from there.
        Return FLSCTL2DLL.LaserStatus.EventLogs
    End Function

    ''' <summary>
    ''' Everything else in the form depends on the two assignments made here: the limit methods and
    ''' the event log copy write into g_LaserData, and the event log functions read from FLSCTL2DLL.
    ''' </summary>
    Public Sub New(ByVal lData As LaserData)

        ' This call is required by the designer.
        InitializeComponent()

        ' Each form instance creates its own CommsController. The event log functions read this
        ' instance's LaserStatus, so they report only this controller's data.
        FLSCTL2DLL = New FLSCTL2.CommsController
        ' Keeps the LaserData passed in as g_LaserData, the object that both limit methods and
        ' ReadControllerEventLogs write into.
        g_LaserData = lData


        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
