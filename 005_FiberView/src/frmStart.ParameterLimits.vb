Option Strict Off
Option Explicit On

Imports LaserData
Imports FiberView.modLaserDefs
Imports FiberView.modES640LowCoherenceDefs
Imports FiberView.modFRDDefs
Imports FiberView.modErrorLogs
Imports FLCONST2.LaserConstants

Partial Public Class frmStart
    Inherits System.Windows.Forms.Form


#Region "Laser Settings"

    ''' <summary>
    ''' Fills the shared limit records for every editable laser setting from one report that the
    ''' laser server returns for the laser identified by bytLaserNetworkIDNumber. Each setting gets
    ''' the same eleven fields: default, scaled max and min, unscaled max and min, big and small
    ''' increments, scale factor, update delay, decimal places and units. The editing screens read
    ''' their ranges, steps and display format from these records.
    ''' </summary>
    Private Sub ReadParameterLimits()
        ' Declared as Object, so the report is indexed by late binding, which Option Strict Off at
        ' the top of the file allows. The type of each element is only checked when its CSng, CInt
        ' or CStr conversion runs. An element that cannot be converted throws InvalidCastException
        ' at that line.
        Dim ParameterLimitsReport As Object = Nothing

        ' Only the server read is inside the Try. The conversions below are outside it, so a
        ' conversion error is not routed to HandleLostServerConnection.
        Try
            ' The report is positional. Every value is found through a
            ' ParameterLimitsReportArrayIndexes constant, so the server's layout and that
            ' enumeration must agree index for index. A shifted index would silently put one
            ' setting's value into another field.
            ParameterLimitsReport = LaserServerConnection.LaserData.ReadParameterLimitsReport(bytLaserNetworkIDNumber)

        Catch ex As Exception
            ' Any exception from the read is treated as a lost server connection, not only a
            ' network failure.
            HandleLostServerConnection()
            ' Leaving here means no record below has been written yet, so every limit keeps the
            ' value it held before the call. Without this exit the report would still be Nothing.
            ' The first late-bound lookup would then throw a NullReferenceException outside the
            ' Try, where nothing catches it.
            Exit Sub
        End Try


        ' MeanPowerTarget
        clsParameterLimits.clsMeanPowerTarget.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPowerTargetUnscaledDefaultIndex))
        ' Scaled limits are kept as Single so they can hold fractions. Single carries about seven
        ' significant digits, so a value such as 16777217 is stored as 16777216.
        clsParameterLimits.clsMeanPowerTarget.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPowerTargetScaledMaxValIndex))
        ' The scaled min is stored as sent, with no check against the scaled max read on the line
        ' above. If the server sends 10 as the max and 20 as the min, the record keeps exactly 10
        ' and 20.
        clsParameterLimits.clsMeanPowerTarget.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPowerTargetScaledMinValIndex))
        ' Unscaled limits, increments, scale factor, update delay and decimal places all go
        ' through CInt. CInt rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4. A value
        ' outside the Int32 range throws OverflowException.
        clsParameterLimits.clsMeanPowerTarget.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPowerTargetUnscaledMaxValIndex))
        ' Unscaled max and min come from two separate index constants. If those two constants were
        ' swapped in the enumeration, the range would be stored reversed and no error would be
        ' raised here.
        clsParameterLimits.clsMeanPowerTarget.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPowerTargetUnscaledMinValIndex))
        ' The big increment is taken from the report, not worked out from the range or from the
        ' small increment. A report holding a range of 0 to 1000 with steps of 100 and 10 is
        ' stored as those four numbers, unchanged.
        clsParameterLimits.clsMeanPowerTarget.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPowerTargetUnscaledBigIncrementIndex))
        ' CInt rounds a fractional step as well, so a small increment sent as 0.4 is stored as 0
        ' and one sent as 1.5 is stored as 2.
        clsParameterLimits.clsMeanPowerTarget.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPowerTargetUnscaledSmallIncrementIndex))
        ' The scale factor is read as a whole number, so any fractional part the server sends is
        ' rounded away by CInt.
        clsParameterLimits.clsMeanPowerTarget.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPowerTargetScaleFactorIndex))
        ' When the element is a string rather than a number, CInt parses it with the current
        ' culture's number format. The same text can therefore convert differently under different
        ' regional settings.
        clsParameterLimits.clsMeanPowerTarget.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPowerTargetUpdateDelayIndex))
        ' Decimal places are not checked for sign or size here. A value of -1 or 40 from the
        ' server is stored just as it arrives.
        clsParameterLimits.clsMeanPowerTarget.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPowerTargetDecimalPlacesIndex))
        ' Units are taken as the text the server sends and are not checked here.
        clsParameterLimits.clsMeanPowerTarget.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPowerTargetUnitsIndex))

        'PeakPowerTarget
        clsParameterLimits.clsPeakPowerTarget.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPowerTargetUnscaledDefaultIndex))
        ' This block reads the same eleven fields as MeanPowerTarget, only from its own indexes. A
        ' setting added to the report needs a block like this one, or its record keeps whatever it
        ' held before.
        clsParameterLimits.clsPeakPowerTarget.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPowerTargetScaledMaxValIndex))
        ' From here on, a conversion that throws leaves the records mixed. MeanPowerTarget already
        ' holds its new values, while this record and every later one keep what they held before.
        ' No step in the method undoes earlier assignments.
        clsParameterLimits.clsPeakPowerTarget.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPowerTargetScaledMinValIndex))
        ' CInt throws OverflowException for 2147483648. It also throws for 2147483647.5, because
        ' rounding half to even lifts that value to 2147483648 first. 2147483647.4 rounds down and
        ' is stored as 2147483647.
        clsParameterLimits.clsPeakPowerTarget.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPowerTargetUnscaledMaxValIndex))
        clsParameterLimits.clsPeakPowerTarget.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPowerTargetUnscaledMinValIndex))
        clsParameterLimits.clsPeakPowerTarget.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPowerTargetUnscaledBigIncrementIndex))
        clsParameterLimits.clsPeakPowerTarget.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPowerTargetUnscaledSmallIncrementIndex))
        ' The scale factor is only stored. This method does not use it to relate scaled and
        ' unscaled values. The scaled limits above come straight from their own report entries,
        ' not from the unscaled limits divided by this factor.
        clsParameterLimits.clsPeakPowerTarget.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPowerTargetScaleFactorIndex))
        clsParameterLimits.clsPeakPowerTarget.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPowerTargetUpdateDelayIndex))
        clsParameterLimits.clsPeakPowerTarget.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPowerTargetDecimalPlacesIndex))
        ' CStr turns a numeric element into its text, so a units entry that arrives as the number
        ' 5 is stored as the string 5 instead of throwing.
        clsParameterLimits.clsPeakPowerTarget.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPowerTargetUnitsIndex))

        'EnergyTarget
        clsParameterLimits.clsEnergyTarget.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.EnergyTargetUnscaledDefaultIndex))
        ' EnergyTarget has no conversion of its own. It uses the same Single and Int32 conversions
        ' as the power targets.
        clsParameterLimits.clsEnergyTarget.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.EnergyTargetScaledMaxValIndex))
        ' CSng and CInt both give 0 for an element that is Nothing. A report entry holding Nothing
        ' is therefore stored as 0 without any error.
        clsParameterLimits.clsEnergyTarget.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.EnergyTargetScaledMinValIndex))
        clsParameterLimits.clsEnergyTarget.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.EnergyTargetUnscaledMaxValIndex))
        clsParameterLimits.clsEnergyTarget.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.EnergyTargetUnscaledMinValIndex))
        ' Negative values go through CInt with the same half-to-even rounding, so -2.5 becomes -2
        ' and -1.5 also becomes -2.
        clsParameterLimits.clsEnergyTarget.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.EnergyTargetUnscaledBigIncrementIndex))
        clsParameterLimits.clsEnergyTarget.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.EnergyTargetUnscaledSmallIncrementIndex))
        ' A scale factor sent as 0.5 is stored as 0, since 0.5 rounds to the even neighbour 0. The
        ' record then holds a zero factor, and nothing in this method rejects it.
        clsParameterLimits.clsEnergyTarget.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.EnergyTargetScaleFactorIndex))
        clsParameterLimits.clsEnergyTarget.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.EnergyTargetUpdateDelayIndex))
        ' If the element is a Boolean, CInt gives -1 for True and 0 for False. A Boolean in this
        ' slot is stored as a decimal-places count of -1 or 0 without an exception.
        clsParameterLimits.clsEnergyTarget.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.EnergyTargetDecimalPlacesIndex))
        ' The units line is last in each block. A failure on any earlier field of this record
        ' leaves its units text from the previous read.
        clsParameterLimits.clsEnergyTarget.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.EnergyTargetUnitsIndex))

        'MeanCurrentDemand
        clsParameterLimits.clsMeanCurrentDemand.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanCurrentDemandUnscaledDefaultIndex))
        ' The current demands follow the same pattern. Their units and decimal places come from
        ' the server like every other setting.
        clsParameterLimits.clsMeanCurrentDemand.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanCurrentDemandScaledMaxValIndex))
        ' Each field is written as soon as its line runs. The record is not built aside and
        ' swapped in, so its eleven fields change one at a time.
        clsParameterLimits.clsMeanCurrentDemand.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanCurrentDemandScaledMinValIndex))
        clsParameterLimits.clsMeanCurrentDemand.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanCurrentDemandUnscaledMaxValIndex))
        clsParameterLimits.clsMeanCurrentDemand.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanCurrentDemandUnscaledMinValIndex))
        ' The big increment is stored whether or not it is larger than the small one read next.
        ' Values of 5 and 50 would be kept in that order.
        clsParameterLimits.clsMeanCurrentDemand.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanCurrentDemandUnscaledBigIncrementIndex))
        clsParameterLimits.clsMeanCurrentDemand.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanCurrentDemandUnscaledSmallIncrementIndex))
        clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanCurrentDemandScaleFactorIndex))
        ' An update delay sent as 0 is stored as 0, because nothing here enforces a minimum.
        clsParameterLimits.clsMeanCurrentDemand.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanCurrentDemandUpdateDelayIndex))
        clsParameterLimits.clsMeanCurrentDemand.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanCurrentDemandDecimalPlacesIndex))
        ' Units for the mean current demand come only from MeanCurrentDemandUnitsIndex. They are
        ' not copied from any other record, even one with the same kind of quantity.
        clsParameterLimits.clsMeanCurrentDemand.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanCurrentDemandUnitsIndex))

        'PeakCurrentDemand
        clsParameterLimits.clsPeakCurrentDemand.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakCurrentDemandUnscaledDefaultIndex))
        ' The Peak and Mean current demand blocks differ only in their index constants. A Mean
        ' line copied here without renaming its constant would give both records the same value,
        ' and no error would show it.
        clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakCurrentDemandScaledMaxValIndex))
        clsParameterLimits.clsPeakCurrentDemand.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakCurrentDemandScaledMinValIndex))
        clsParameterLimits.clsPeakCurrentDemand.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakCurrentDemandUnscaledMaxValIndex))
        ' An unscaled min above the unscaled max is kept as it is. For example, a min of 500 and a
        ' max of 100 are stored as sent.
        clsParameterLimits.clsPeakCurrentDemand.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakCurrentDemandUnscaledMinValIndex))
        clsParameterLimits.clsPeakCurrentDemand.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakCurrentDemandUnscaledBigIncrementIndex))
        clsParameterLimits.clsPeakCurrentDemand.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakCurrentDemandUnscaledSmallIncrementIndex))
        ' A scale factor that arrives as the string 1000 is parsed and stored as 1000. A string
        ' that is not a number throws InvalidCastException at this line.
        clsParameterLimits.clsPeakCurrentDemand.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakCurrentDemandScaleFactorIndex))
        clsParameterLimits.clsPeakCurrentDemand.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakCurrentDemandUpdateDelayIndex))
        ' Decimal places sent as 1.5 become 2, while 0.5 becomes 0, both by rounding half to even.
        clsParameterLimits.clsPeakCurrentDemand.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakCurrentDemandDecimalPlacesIndex))
        clsParameterLimits.clsPeakCurrentDemand.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakCurrentDemandUnitsIndex))

        'ModulationWidth
        clsParameterLimits.clsModulationWidth.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseWidthUnscaledDefaultIndex))
        ' ModulationWidth is filled from the PulseWidth entries of the report. The names differ,
        ' so this pairing must be kept if either side is renamed.
        clsParameterLimits.clsModulationWidth.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseWidthScaledMaxValIndex))
        ' CSng keeps only the nearest Single. A scaled min of 0.1 is stored as about 0.100000001,
        ' not exactly one tenth.
        clsParameterLimits.clsModulationWidth.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseWidthScaledMinValIndex))
        clsParameterLimits.clsModulationWidth.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseWidthUnscaledMaxValIndex))
        clsParameterLimits.clsModulationWidth.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseWidthUnscaledMinValIndex))
        ' ModulationWidth has no index constants of its own in this method. Each PulseWidth
        ' constant must match the pulse width slot in the server's layout for this record to be
        ' right.
        clsParameterLimits.clsModulationWidth.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseWidthUnscaledBigIncrementIndex))
        clsParameterLimits.clsModulationWidth.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseWidthUnscaledSmallIncrementIndex))
        clsParameterLimits.clsModulationWidth.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseWidthScaleFactorIndex))
        ' An update delay sent as 4.5 is stored as 4, the even neighbour, and one sent as 5.5 is
        ' stored as 6.
        clsParameterLimits.clsModulationWidth.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseWidthUpdateDelayIndex))
        clsParameterLimits.clsModulationWidth.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseWidthDecimalPlacesIndex))
        ' The width record shows whatever units text the server gives at PulseWidthUnitsIndex,
        ' whatever name the record carries here.
        clsParameterLimits.clsModulationWidth.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseWidthUnitsIndex))

        'ModulationFrequency
        clsParameterLimits.clsModulationFrequency.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseFrequencyUnscaledDefaultIndex))
        ' ModulationFrequency is filled from the PulseFrequency entries of the report. The same
        ' pairing rule applies as for ModulationWidth.
        clsParameterLimits.clsModulationFrequency.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseFrequencyScaledMaxValIndex))
        ' Large scaled values lose their fine digits. A scaled max of 1234567.89 is stored as
        ' 1234567.875, the nearest Single.
        clsParameterLimits.clsModulationFrequency.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseFrequencyScaledMinValIndex))
        clsParameterLimits.clsModulationFrequency.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseFrequencyUnscaledMaxValIndex))
        ' A fractional unscaled min such as -0.5 rounds to 0, so a range meant to start just below
        ' zero can start at zero instead.
        clsParameterLimits.clsModulationFrequency.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseFrequencyUnscaledMinValIndex))
        clsParameterLimits.clsModulationFrequency.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseFrequencyUnscaledBigIncrementIndex))
        clsParameterLimits.clsModulationFrequency.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseFrequencyUnscaledSmallIncrementIndex))
        ' A frequency scale factor that is not a whole number cannot be kept here. A factor sent
        ' as 2.5 is stored as 2.
        clsParameterLimits.clsModulationFrequency.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseFrequencyScaleFactorIndex))
        clsParameterLimits.clsModulationFrequency.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseFrequencyUpdateDelayIndex))
        clsParameterLimits.clsModulationFrequency.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseFrequencyDecimalPlacesIndex))
        ' The frequency units are read from PulseFrequencyUnitsIndex and stored without any check
        ' that they match the width units above.
        clsParameterLimits.clsModulationFrequency.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PulseFrequencyUnitsIndex))

        ' RampUpTime
        clsParameterLimits.clsRampUpTime.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampUpUnscaledDefaultIndex))
        ' RampUpTime reads the RampUp entries. The index names drop the word Time.
        clsParameterLimits.clsRampUpTime.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampUpScaledMaxValIndex))
        ' A ramp range whose scaled min and max are both 0 is accepted and stored like any other
        ' pair.
        clsParameterLimits.clsRampUpTime.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampUpScaledMinValIndex))
        clsParameterLimits.clsRampUpTime.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampUpUnscaledMaxValIndex))
        clsParameterLimits.clsRampUpTime.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampUpUnscaledMinValIndex))
        ' Big and small ramp increments are rounded separately. A big step of 2.5 and a small step
        ' of 1.5 are both stored as 2.
        clsParameterLimits.clsRampUpTime.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampUpUnscaledBigIncrementIndex))
        clsParameterLimits.clsRampUpTime.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampUpUnscaledSmallIncrementIndex))
        clsParameterLimits.clsRampUpTime.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampUpScaleFactorIndex))
        ' An update delay sent as -0.5 becomes 0 through half-to-even rounding. A negative delay
        ' of -3 is stored as -3.
        clsParameterLimits.clsRampUpTime.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampUpUpdateDelayIndex))
        clsParameterLimits.clsRampUpTime.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampUpDecimalPlacesIndex))
        ' The ramp-up units text is stored exactly as CStr returns it. No unit conversion happens
        ' for time values here.
        clsParameterLimits.clsRampUpTime.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampUpUnitsIndex))

        'RampDownTime
        clsParameterLimits.clsRampDownTime.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampDownUnscaledDefaultIndex))
        ' RampDownTime reads the RampDown entries. The index names drop the word Time.
        clsParameterLimits.clsRampDownTime.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampDownScaledMaxValIndex))
        ' RampDown and RampUp blocks match line for line but read distinct constants. Keeping the
        ' Up and Down prefixes paired with the right record matters, because a mix-up would raise
        ' no error.
        clsParameterLimits.clsRampDownTime.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampDownScaledMinValIndex))
        clsParameterLimits.clsRampDownTime.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampDownUnscaledMaxValIndex))
        clsParameterLimits.clsRampDownTime.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampDownUnscaledMinValIndex))
        ' An increment that rounds to 0, for example one sent as 0.3, is stored as 0 like any
        ' other value.
        clsParameterLimits.clsRampDownTime.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampDownUnscaledBigIncrementIndex))
        clsParameterLimits.clsRampDownTime.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampDownUnscaledSmallIncrementIndex))
        clsParameterLimits.clsRampDownTime.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampDownScaleFactorIndex))
        ' The update delay is held as a whole count with no unit conversion. Whatever the server
        ' counts in, the record holds the same count.
        clsParameterLimits.clsRampDownTime.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampDownUpdateDelayIndex))
        clsParameterLimits.clsRampDownTime.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampDownDecimalPlacesIndex))
        ' Units for ramp down are read even if they equal the ramp up units. Each record gets its
        ' own copy of the text from its own slot.
        clsParameterLimits.clsRampDownTime.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.RampDownUnitsIndex))

        'PeakPropGain
        clsParameterLimits.clsPeakPropGain.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPropGainUnscaledDefaultIndex))
        ' The gain limits use the same conversions as the power settings. Of their limits, only
        ' the scaled min and max keep a fractional part here.
        clsParameterLimits.clsPeakPropGain.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPropGainScaledMaxValIndex))
        ' A gain range such as 0.05 to 2.5 keeps its fractions in the scaled fields. The unscaled
        ' fields below hold only what CInt leaves, which is whole numbers.
        clsParameterLimits.clsPeakPropGain.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPropGainScaledMinValIndex))
        clsParameterLimits.clsPeakPropGain.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPropGainUnscaledMaxValIndex))
        ' An unscaled gain min sent as 2.5 is stored as 2, and one sent as 3.5 is stored as 4.
        ' Adjacent fractional inputs can therefore end two apart.
        clsParameterLimits.clsPeakPropGain.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPropGainUnscaledMinValIndex))
        clsParameterLimits.clsPeakPropGain.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPropGainUnscaledBigIncrementIndex))
        clsParameterLimits.clsPeakPropGain.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPropGainUnscaledSmallIncrementIndex))
        ' A gain scale factor sent as 999.5 becomes 1000 and one sent as 998.5 becomes 998, each
        ' rounded to its even neighbour.
        clsParameterLimits.clsPeakPropGain.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPropGainScaleFactorIndex))
        clsParameterLimits.clsPeakPropGain.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPropGainUpdateDelayIndex))
        clsParameterLimits.clsPeakPropGain.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPropGainDecimalPlacesIndex))
        ' CStr of a string returns it unchanged, so any spaces around the units text sent by the
        ' server stay in the record.
        clsParameterLimits.clsPeakPropGain.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakPropGainUnitsIndex))

        'PeakIntegGain
        clsParameterLimits.clsPeakIntegGain.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakIntegGainUnscaledDefaultIndex))
        ' Any report entry without a matching constant is never read. The report only has to be
        ' long enough for the largest index used, or the first lookup past its end throws.
        clsParameterLimits.clsPeakIntegGain.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakIntegGainScaledMaxValIndex))
        clsParameterLimits.clsPeakIntegGain.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakIntegGainScaledMinValIndex))
        clsParameterLimits.clsPeakIntegGain.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakIntegGainUnscaledMaxValIndex))
        ' The integral gain min is stored independently of the proportional gain min above. Equal
        ' or overlapping ranges for the two gains are accepted.
        clsParameterLimits.clsPeakIntegGain.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakIntegGainUnscaledMinValIndex))
        clsParameterLimits.clsPeakIntegGain.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakIntegGainUnscaledBigIncrementIndex))
        clsParameterLimits.clsPeakIntegGain.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakIntegGainUnscaledSmallIncrementIndex))
        ' A scale factor of 0 for the integral gain is stored as 0. Nothing in this method checks
        ' for it before storing.
        clsParameterLimits.clsPeakIntegGain.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakIntegGainScaleFactorIndex))
        clsParameterLimits.clsPeakIntegGain.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakIntegGainUpdateDelayIndex))
        clsParameterLimits.clsPeakIntegGain.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakIntegGainDecimalPlacesIndex))
        ' The integral gain units come from PeakIntegGainUnitsIndex only. The proportional gain's
        ' units text is not reused.
        clsParameterLimits.clsPeakIntegGain.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakIntegGainUnitsIndex))


        'PeakDerivGain
        clsParameterLimits.clsPeakDerivGain.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakDerivGainUnscaledDefaultIndex))
        ' The peak gains are proportional, integral and derivative in that order. Each reads only
        ' its own indexes, so reordering these blocks does not change any stored value.
        clsParameterLimits.clsPeakDerivGain.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakDerivGainScaledMaxValIndex))
        ' A derivative gain range of 0 to 0 is stored as sent. This method accepts an empty range
        ' just as it accepts any other.
        clsParameterLimits.clsPeakDerivGain.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakDerivGainScaledMinValIndex))
        clsParameterLimits.clsPeakDerivGain.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakDerivGainUnscaledMaxValIndex))
        clsParameterLimits.clsPeakDerivGain.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakDerivGainUnscaledMinValIndex))
        ' A big increment sent as 7.5 becomes 8, the even neighbour, while 6.5 becomes 6.
        clsParameterLimits.clsPeakDerivGain.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakDerivGainUnscaledBigIncrementIndex))
        clsParameterLimits.clsPeakDerivGain.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakDerivGainUnscaledSmallIncrementIndex))
        clsParameterLimits.clsPeakDerivGain.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakDerivGainScaleFactorIndex))
        ' An update delay above 2147483647 after rounding throws OverflowException here. The later
        ' records, from MeanPropGain onward, then keep their old values.
        clsParameterLimits.clsPeakDerivGain.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakDerivGainUpdateDelayIndex))
        clsParameterLimits.clsPeakDerivGain.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakDerivGainDecimalPlacesIndex))
        ' The units line ends the peak gain blocks. Once it runs, all three peak gain records hold
        ' values from this one report.
        clsParameterLimits.clsPeakDerivGain.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.PeakDerivGainUnitsIndex))

        ' MeanPropGain
        clsParameterLimits.clsMeanPropGain.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPropGainUnscaledDefaultIndex))
        ' The mean gains mirror the peak gains field for field. They read their own MeanPropGain,
        ' MeanIntegGain and MeanDerivGain indexes.
        clsParameterLimits.clsMeanPropGain.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPropGainScaledMaxValIndex))
        ' The mean gain limits are stored in records apart from the peak gain ones. Reading new
        ' limits for a mean gain leaves the matching peak gain record untouched.
        clsParameterLimits.clsMeanPropGain.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPropGainScaledMinValIndex))
        clsParameterLimits.clsMeanPropGain.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPropGainUnscaledMaxValIndex))
        clsParameterLimits.clsMeanPropGain.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPropGainUnscaledMinValIndex))
        ' A big increment that arrives as the string 10 is parsed by CInt and stored as 10.
        clsParameterLimits.clsMeanPropGain.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPropGainUnscaledBigIncrementIndex))
        clsParameterLimits.clsMeanPropGain.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPropGainUnscaledSmallIncrementIndex))
        clsParameterLimits.clsMeanPropGain.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPropGainScaleFactorIndex))
        ' An update delay as large as 100000 fits in Int32 and is stored unchanged. Only values
        ' beyond the Int32 range fail.
        clsParameterLimits.clsMeanPropGain.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPropGainUpdateDelayIndex))
        clsParameterLimits.clsMeanPropGain.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPropGainDecimalPlacesIndex))
        ' The mean proportional gain units are kept as text and are not compared with the peak
        ' proportional gain units.
        clsParameterLimits.clsMeanPropGain.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanPropGainUnitsIndex))

        'MeanIntegGain
        clsParameterLimits.clsMeanIntegGain.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanIntegGainUnscaledDefaultIndex))
        ' Scaled limits very close together, such as 1.0000001 and 1.00000012, round to the same
        ' Single. They are then stored as equal values.
        clsParameterLimits.clsMeanIntegGain.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanIntegGainScaledMaxValIndex))
        clsParameterLimits.clsMeanIntegGain.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanIntegGainScaledMinValIndex))
        clsParameterLimits.clsMeanIntegGain.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanIntegGainUnscaledMaxValIndex))
        ' An unscaled min that arrives as a Decimal such as 7.5 goes through the same CInt
        ' rounding and becomes 8.
        clsParameterLimits.clsMeanIntegGain.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanIntegGainUnscaledMinValIndex))
        clsParameterLimits.clsMeanIntegGain.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanIntegGainUnscaledBigIncrementIndex))
        clsParameterLimits.clsMeanIntegGain.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanIntegGainUnscaledSmallIncrementIndex))
        ' A negative scale factor such as -10 is stored as -10, because its sign is not checked
        ' here.
        clsParameterLimits.clsMeanIntegGain.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanIntegGainScaleFactorIndex))
        clsParameterLimits.clsMeanIntegGain.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanIntegGainUpdateDelayIndex))
        clsParameterLimits.clsMeanIntegGain.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanIntegGainDecimalPlacesIndex))
        ' The units of the mean integral gain come from their own slot, even when they match the
        ' text of the other gains.
        clsParameterLimits.clsMeanIntegGain.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanIntegGainUnitsIndex))

        'MeanDerivGain
        clsParameterLimits.clsMeanDerivGain.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanDerivGainUnscaledDefaultIndex))
        ' The scaled min of the mean derivative gain is taken as the server sends it, including a
        ' negative value such as -1.5.
        clsParameterLimits.clsMeanDerivGain.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanDerivGainScaledMaxValIndex))
        clsParameterLimits.clsMeanDerivGain.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanDerivGainScaledMinValIndex))
        clsParameterLimits.clsMeanDerivGain.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanDerivGainUnscaledMaxValIndex))
        ' A min that arrives as a string with a fraction, such as 2.5, is parsed and then rounded
        ' to 2 like a numeric 2.5.
        clsParameterLimits.clsMeanDerivGain.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanDerivGainUnscaledMinValIndex))
        clsParameterLimits.clsMeanDerivGain.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanDerivGainUnscaledBigIncrementIndex))
        clsParameterLimits.clsMeanDerivGain.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanDerivGainUnscaledSmallIncrementIndex))
        ' The scale factor read here is stored only for this record. No other gain record shares
        ' or copies it.
        clsParameterLimits.clsMeanDerivGain.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanDerivGainScaleFactorIndex))
        clsParameterLimits.clsMeanDerivGain.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanDerivGainUpdateDelayIndex))
        clsParameterLimits.clsMeanDerivGain.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanDerivGainDecimalPlacesIndex))
        ' This is the last gain field. A failure on any line after it leaves all six gain records
        ' already updated.
        clsParameterLimits.clsMeanDerivGain.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.MeanDerivGainUnitsIndex))

        'HighPowerTrip
        clsParameterLimits.clsHighPowerTrip.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.HighPowerTripUnscaledDefaultIndex))
        ' Both trip levels come from the same report call as every other setting. They always
        ' describe the same server reply.
        clsParameterLimits.clsHighPowerTrip.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.HighPowerTripScaledMaxValIndex))
        ' The high trip's scaled min is not compared with anything in the LowPowerTrip record. The
        ' two trips are stored independently even if their ranges overlap.
        clsParameterLimits.clsHighPowerTrip.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.HighPowerTripScaledMinValIndex))
        clsParameterLimits.clsHighPowerTrip.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.HighPowerTripUnscaledMaxValIndex))
        clsParameterLimits.clsHighPowerTrip.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.HighPowerTripUnscaledMinValIndex))
        ' Trip increments go through CInt like any other step, so a big trip step of 0.5 is stored
        ' as 0.
        clsParameterLimits.clsHighPowerTrip.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.HighPowerTripUnscaledBigIncrementIndex))
        clsParameterLimits.clsHighPowerTrip.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.HighPowerTripUnscaledSmallIncrementIndex))
        clsParameterLimits.clsHighPowerTrip.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.HighPowerTripScaleFactorIndex))
        ' An update delay of 1.5 for the high trip becomes 2, while 2.5 becomes 2, so both inputs
        ' store the same delay.
        clsParameterLimits.clsHighPowerTrip.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.HighPowerTripUpdateDelayIndex))
        clsParameterLimits.clsHighPowerTrip.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.HighPowerTripDecimalPlacesIndex))
        ' The high trip units are read from HighPowerTripUnitsIndex and are not checked against
        ' the power target units above.
        clsParameterLimits.clsHighPowerTrip.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.HighPowerTripUnitsIndex))

        'LowPowerTrip
        clsParameterLimits.clsLowPowerTrip.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.LowPowerTripUnscaledDefaultIndex))
        ' A low trip max above the high trip min, such as 80 against 50, is stored unchanged. This
        ' method does not order the two trips.
        clsParameterLimits.clsLowPowerTrip.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.LowPowerTripScaledMaxValIndex))
        clsParameterLimits.clsLowPowerTrip.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.LowPowerTripScaledMinValIndex))
        clsParameterLimits.clsLowPowerTrip.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.LowPowerTripUnscaledMaxValIndex))
        ' The low trip's unscaled min is read from its own constant and may equal the high trip's
        ' min without any error.
        clsParameterLimits.clsLowPowerTrip.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.LowPowerTripUnscaledMinValIndex))
        clsParameterLimits.clsLowPowerTrip.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.LowPowerTripUnscaledBigIncrementIndex))
        clsParameterLimits.clsLowPowerTrip.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.LowPowerTripUnscaledSmallIncrementIndex))
        ' The low trip scale factor is stored whether or not it equals the high trip factor.
        clsParameterLimits.clsLowPowerTrip.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.LowPowerTripScaleFactorIndex))
        clsParameterLimits.clsLowPowerTrip.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.LowPowerTripUpdateDelayIndex))
        clsParameterLimits.clsLowPowerTrip.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.LowPowerTripDecimalPlacesIndex))
        ' Once this line runs, both trip records hold new values. Only the pulse segment and
        ' set-change ramp records remain to be read.
        clsParameterLimits.clsLowPowerTrip.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.LowPowerTripUnitsIndex))

        'SegmentEndPoint
        clsPulseSegmentLimits.SegmentEndPoint.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentEndPointUnscaledDefaultIndex))
        ' SegmentEndPoint and SegmentDuration are stored in clsPulseSegmentLimits, not
        ' clsParameterLimits. Code looking for pulse segment limits must read them there.
        clsPulseSegmentLimits.SegmentEndPoint.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentEndPointScaledMaxValIndex))
        ' The segment records are reached through clsPulseSegmentLimits by the plain names
        ' SegmentEndPoint and SegmentDuration. They still go through the same CSng and CInt steps.
        clsPulseSegmentLimits.SegmentEndPoint.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentEndPointScaledMinValIndex))
        clsPulseSegmentLimits.SegmentEndPoint.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentEndPointUnscaledMaxValIndex))
        clsPulseSegmentLimits.SegmentEndPoint.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentEndPointUnscaledMinValIndex))
        ' A segment big increment sent as 3.5 becomes 4 and one sent as 4.5 becomes 4, both by
        ' rounding half to even.
        clsPulseSegmentLimits.SegmentEndPoint.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentEndPointUnscaledBigIncrementIndex))
        clsPulseSegmentLimits.SegmentEndPoint.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentEndPointUnscaledSmallIncrementIndex))
        clsPulseSegmentLimits.SegmentEndPoint.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentEndPointScaleFactorIndex))
        ' A segment update delay that cannot be converted throws here. SegmentDuration and the
        ' set-change ramp then keep their old values.
        clsPulseSegmentLimits.SegmentEndPoint.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentEndPointUpdateDelayIndex))
        clsPulseSegmentLimits.SegmentEndPoint.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentEndPointDecimalPlacesIndex))
        ' The end point units text is stored separately from the duration units read in the next
        ' block.
        clsPulseSegmentLimits.SegmentEndPoint.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentEndPointUnitsIndex))

        'SegmentDuration
        clsPulseSegmentLimits.SegmentDuration.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentDurationUnscaledDefaultIndex))
        ' SegmentDuration uses the same eleven fields and conversions as SegmentEndPoint.
        clsPulseSegmentLimits.SegmentDuration.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentDurationScaledMaxValIndex))
        ' The duration's scaled min is not compared with the end point's scaled limits. Each
        ' record keeps its own range as sent.
        clsPulseSegmentLimits.SegmentDuration.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentDurationScaledMinValIndex))
        clsPulseSegmentLimits.SegmentDuration.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentDurationUnscaledMaxValIndex))
        clsPulseSegmentLimits.SegmentDuration.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentDurationUnscaledMinValIndex))
        ' A duration big increment that is Nothing in the report is stored as 0, the value CInt
        ' gives for Nothing.
        clsPulseSegmentLimits.SegmentDuration.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentDurationUnscaledBigIncrementIndex))
        clsPulseSegmentLimits.SegmentDuration.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentDurationUnscaledSmallIncrementIndex))
        clsPulseSegmentLimits.SegmentDuration.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentDurationScaleFactorIndex))
        ' The duration update delay is stored as a whole number. A delay sent as 10.5 becomes 10.
        clsPulseSegmentLimits.SegmentDuration.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentDurationUpdateDelayIndex))
        clsPulseSegmentLimits.SegmentDuration.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentDurationDecimalPlacesIndex))
        ' After this line both segment records in clsPulseSegmentLimits hold new values. Only the
        ' set-change ramp record in clsParameterLimits is left.
        clsPulseSegmentLimits.SegmentDuration.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.SegmentDurationUnitsIndex))

        'ParameterSetChangeRampTime
        clsParameterLimits.clsParameterSetChangeRampTime.intUnscaledDefault = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.ParameterSetChangeRampUnscaledDefaultIndex))
        ' clsParameterSetChangeRampTime is filled from the ParameterSetChangeRamp entries. The
        ' index names drop the word Time.
        clsParameterLimits.clsParameterSetChangeRampTime.sinScaledMaxVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.ParameterSetChangeRampScaledMaxValIndex))
        ' The set-change ramp's scaled min is stored without any check against the RampUpTime or
        ' RampDownTime ranges read earlier.
        clsParameterLimits.clsParameterSetChangeRampTime.sinScaledMinVal = CSng(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.ParameterSetChangeRampScaledMinValIndex))
        clsParameterLimits.clsParameterSetChangeRampTime.lonUnscaledMaxVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.ParameterSetChangeRampUnscaledMaxValIndex))
        clsParameterLimits.clsParameterSetChangeRampTime.intUnscaledMinVal = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.ParameterSetChangeRampUnscaledMinValIndex))
        ' The big increment for the set-change ramp is read from its own constant and is not
        ' shared with the other ramp records.
        clsParameterLimits.clsParameterSetChangeRampTime.intUnscaledBigIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.ParameterSetChangeRampUnscaledBigIncrementIndex))
        clsParameterLimits.clsParameterSetChangeRampTime.intUnscaledSmallIncrement = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.ParameterSetChangeRampUnscaledSmallIncrementIndex))
        clsParameterLimits.clsParameterSetChangeRampTime.lonScaleFactor = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.ParameterSetChangeRampScaleFactorIndex))
        ' An update delay of 0.5 for this ramp is stored as 0, the even neighbour.
        clsParameterLimits.clsParameterSetChangeRampTime.intUpdateDelay = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.ParameterSetChangeRampUpdateDelayIndex))
        clsParameterLimits.clsParameterSetChangeRampTime.intDecimalPlaces = CInt(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.ParameterSetChangeRampDecimalPlacesIndex))
        ' This is the last assignment. Once it runs without an exception, every record named in
        ' this method has been overwritten from the one report, and the method returns with no
        ' further step.
        clsParameterLimits.clsParameterSetChangeRampTime.strUnits = CStr(
            ParameterLimitsReport(ParameterLimitsReportArrayIndexes.ParameterSetChangeRampUnitsIndex))
    End Sub


#End Region

End Class
