' Moves laser data between positional report arrays and the LaserData fields that hold it. Three
' write-only indexed properties unpack an incoming array into the demand values of a parameter
' set, a process cycle or a library shape. The parameter set uses enum positions. The cycle and
' the shape use fixed offsets after a name and a count. Each Read function goes the other way: it
' copies current fields into a member report array, at positions given by a
' FLCONST2.LaserConstants enum, and returns that array. Report arrays are refilled in place, so
' any slot a call does not write keeps whatever an earlier call left there.
Imports System.IO.Ports
Imports FLCONST2.LaserConstants

Partial Public Class LaserData


#Region "READ/WRITE/EDIT METHODS for Parameter Sets, Process Cycles, Library Shapes"

    'Write Parameter Set reports
    Public WriteOnly Property WriteParameterSetReport(ByVal bytSetNumber As Byte)
        Set(ByVal value)
            ' A Byte cannot be negative, so this admits sets 0 through 50. Any larger set number
            ' is ignored with no error and no field changed.
            If bytSetNumber <= 50 Then
                ' Each field's position in value comes from ParameterSetReportArrayIndexes, so
                ' whoever builds the array must lay it out by that same enum. Only the demand side
                ' of each field is written here.
                m_clsParameterSetData(bytSetNumber).clsSaveName.varDemand = value(ParameterSetReportArrayIndexes.SaveNameArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsShapeLibraryID.varDemand = value(ParameterSetReportArrayIndexes.ShapeLibraryIDArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsMeanPowerTarget.varDemand = value(ParameterSetReportArrayIndexes.MeanPowerTargetArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsPeakPowerTarget.varDemand = value(ParameterSetReportArrayIndexes.PeakPowerTargetArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsEnergyTarget.varDemand = value(ParameterSetReportArrayIndexes.EnergyTargetArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsMeanCurrentDemand.varDemand = value(ParameterSetReportArrayIndexes.MeanCurrentDemandArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsPeakCurrentDemand.varDemand = value(ParameterSetReportArrayIndexes.PeakCurrentDemandArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsModulationWidth.varDemand = value(ParameterSetReportArrayIndexes.ModulationWidthArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsModulationFrequency.varDemand = value(ParameterSetReportArrayIndexes.ModulationFrequencyArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsRampUpTime.varDemand = value(ParameterSetReportArrayIndexes.RampUpTimeArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsRampDownTime.varDemand = value(ParameterSetReportArrayIndexes.RampDownTimeArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsPeakPropGain.varDemand = value(ParameterSetReportArrayIndexes.PeakPropGainArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsPeakIntegGain.varDemand = value(ParameterSetReportArrayIndexes.PeakIntegGainArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsPeakDerivGain.varDemand = value(ParameterSetReportArrayIndexes.PeakDerivGainArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsMeanPropGain.varDemand = value(ParameterSetReportArrayIndexes.MeanPropGainArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsMeanIntegGain.varDemand = value(ParameterSetReportArrayIndexes.MeanIntegGainArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsMeanDerivGain.varDemand = value(ParameterSetReportArrayIndexes.MeanDerivGainArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsHighPowerTrip.varDemand = value(ParameterSetReportArrayIndexes.HighPowerTripArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsLowPowerTrip.varDemand = value(ParameterSetReportArrayIndexes.LowPowerTripArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsExternalVariMode.varDemand = value(ParameterSetReportArrayIndexes.ExternalVariModeArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsExternalPowerControlEnabled.varDemand = value(ParameterSetReportArrayIndexes.ExternalPowerControlEnabledArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsExternalTriggerEnabled.varDemand = value(ParameterSetReportArrayIndexes.ExternalTriggerEnabledArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsVariMode.varDemand = value(ParameterSetReportArrayIndexes.VariModeArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsExternalPowerControlMode.varDemand = value(ParameterSetReportArrayIndexes.ExternalPowerControlModeArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsExternalTriggerMode.varDemand = value(ParameterSetReportArrayIndexes.ExternalTriggerModeArrayIndex)
                m_clsParameterSetData(bytSetNumber).clsFibrePierceEnabled.varDemand = value(ParameterSetReportArrayIndexes.FibrePierceEnabledArrayIndex)
                ' This field is the last of the set. Every field above is copied unconditionally,
                ' so value must hold an element at each enum position used, or indexing it fails
                ' partway through with the earlier fields already changed.
                m_clsParameterSetData(bytSetNumber).clsParameterSetChangeRampTime.varDemand = value(ParameterSetReportArrayIndexes.ParameterSetChangeRampTimeArrayIndex)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Layout of value: slot 0 is the cycle name, slot 1 the step count, and step n takes the four
    ''' slots 4n-2 to 4n+1. A cycle of N steps therefore needs an array reaching index 4N+1; for
    ''' example, 3 steps need indices 0 to 13.
    ''' </summary>
    Public WriteOnly Property WriteProcessCycleReport(ByVal bytCycleNumber As Byte)
        Set(ByVal value)
            ' Short is wide enough for both loops, which run as high as 1000.
            Dim intStepNumber As Short
            ' Cycles 0 to 50 are accepted; a higher cycle number leaves all cycle data untouched.
            If bytCycleNumber <= 50 Then
                m_clsProcessCycleData(bytCycleNumber).CycleName.varDemand = value(0)
                ' The count is stored before the loop, and the loop reads its upper bound back
                ' from varDemand, so this assignment has to come first.
                m_clsProcessCycleData(bytCycleNumber).NumberOfSteps.varDemand = value(1)

                ' Steps are numbered from 1. Tracing the offsets: step 1 reads slots 2, 3, 4 and
                ' 5; step 2 reads 6 to 9; step 3 reads 10 to 13. A count of 0 skips this loop
                ' entirely.
                For intStepNumber = 1 To m_clsProcessCycleData(bytCycleNumber).NumberOfSteps.varDemand
                    ' The parameter set number sits at 4n-2, so step 3 takes value(10).
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).ParameterSetNumber.varDemand = value((intStepNumber * 4) - 2)
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).OutputMode.varDemand = value((intStepNumber * 4) - 1)
                    ' AutoStep is the third of the four slots, 4n, so step 3 takes value(12).
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).AutoStep.varDemand = value(intStepNumber * 4)
                    ' OutputData closes each group at 4n+1. The next step's group starts right
                    ' after it, at 4(n+1)-2.
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).OutputData.varDemand = value((intStepNumber * 4) + 1)
                Next

                ' Use this facility to blank off all the unused commands (should not be needed, but can be useful
                ' when testing new data etc.

                For intStepNumber = m_clsProcessCycleData(bytCycleNumber).NumberOfSteps.varDemand + 1 To 1000
                    ' Every step from the one after the count up to 1000 is zeroed. A shorter
                    ' cycle written over a longer one therefore leaves no stale steps. With a
                    ' count of 0 all of steps 1 to 1000 are cleared; with a count of 1000 or more
                    ' this range is empty. Item must accept indices up to 1000.
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).ParameterSetNumber.varDemand = 0
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).OutputMode.varDemand = 0
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).AutoStep.varDemand = 0
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).OutputData.varDemand = 0
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' Layout of value: slot 0 is the shape name, slot 1 the segment count, and segment n uses slot
    ''' 2n for its end point and slot 2n+1 for its duration. N segments therefore need indices up to
    ''' 2N+1.
    ''' </summary>
    Public WriteOnly Property WriteLibraryShapeReport(ByVal bytShapeNumber As Byte)
        Set(ByVal value)
            ' Short covers the segment loops, which reach 1000.
            Dim intSegmentNumber As Short
            ' The >= 0 test always holds for a Byte, so the real range is shapes 0 to 59. Other
            ' shape numbers are ignored.
            If (bytShapeNumber >= 0 And bytShapeNumber <= 59) Then
                m_clsLibraryShape(bytShapeNumber).ShapeName.varDemand = value(0)
                ' As with cycles, the count is stored before the loop because the loop bound is
                ' read back from it.
                m_clsLibraryShape(bytShapeNumber).NumberOfSegments.varDemand = value(1)

                For intSegmentNumber = 1 To m_clsLibraryShape(bytShapeNumber).NumberOfSegments.varDemand
                    ' Segment 1 reads value(2) and value(3); segment 3 reads value(6) and
                    ' value(7).
                    m_clsLibraryShape(bytShapeNumber).Item(intSegmentNumber).SegmentEndPoint.varDemand = value(intSegmentNumber * 2)
                    m_clsLibraryShape(bytShapeNumber).Item(intSegmentNumber).SegmentDuration.varDemand = value((intSegmentNumber * 2) + 1)
                Next

                ' Use this facility to blank off all the unused commands (should not be needed, but can be useful
                ' when testing new data etc.

                For intSegmentNumber = m_clsLibraryShape(bytShapeNumber).NumberOfSegments.varDemand + 1 To 1000
                    ' Segments after the count up to 1000 are cleared, so a shape rewritten with
                    ' fewer segments keeps no leftover points. A count of 0 clears all 1000.
                    m_clsLibraryShape(bytShapeNumber).Item(intSegmentNumber).SegmentEndPoint.varDemand = 0
                    m_clsLibraryShape(bytShapeNumber).Item(intSegmentNumber).SegmentDuration.varDemand = 0
                Next
            End If
        End Set
    End Property

#End Region

#Region "READ METHODS for the Housekeeping Reports"

    'Read the Housekeeping reports
    Public Function ReadConfigurationReport(ByRef bytLaserNetworkIDNumber As Byte)
        ' The report array is a member and is refilled in place on each call. Its slot layout is
        ' ConfigurationReportArrayIndexes, so anything reading the returned array must use that
        ' enum to find a field.
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.LaserNameArrayIndex) = m_strLaserName
        ' The laser style stored here is the same field that ReadInterlockStatusReport tests to
        ' choose its layout.
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.LaserStyleArrayIndex) = m_byLaserStyle
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.SerialNumberArrayIndex) = m_strSerialNumber
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.MACAddressArrayIndex) = m_strMACAddress
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.MaxOutputPowerArrayIndex) = m_lonMaxOutputPower
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.CurrentMaxDiodeCurrentArrayIndex) = m_sinMaxDiodeCurrent
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.AbsoluteMaxDiodeCurrentArrayIndex) = m_sinAbsMaxDiodeCurrent
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.InitialMaxDiodeCurrentArrayIndex) = m_sinInitialMaxDiodeCurrent
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.MaxModulatorCurrentArrayIndex) = m_sinMaxModulatorCurrent
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.OutputPowerHeadroomArrayIndex) = m_intOutputPowerHeadroom
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.OutputThresholdArrayIndex) = m_sinOutputThreshold
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.InitialDiodeCalibrationGraphGradientArrayIndex) = m_sinInitialDiodeCalibrationGraphGradient
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.InitialDiodeCalibrationGraphYAxisInterceptArrayIndex) = m_sinInitialDiodeCalibrationGraphYAxisIntercept
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.CurrentDiodeCalibrationGraphGradientArrayIndex) = m_sinCurrentDiodeCalibrationGraphGradient
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.CurrentDiodeCalibrationGraphYAxisInterceptArrayIndex) = m_sinCurrentDiodeCalibrationGraphYAxisIntercept
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.NumberOfModulatorsArrayIndex) = m_intNumberOfModulators
        ' The vhp configuration field is copied as it stands, with no conversion.
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.vhpConfigurationArrayIndex) = m_vhpConfiguration
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.BuildConfigurationArrayIndex) = m_intBuildConfiguration
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.WaterCooledArrayIndex) = m_booWaterCooled
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.FibrePierceEnabledArrayIndex) = m_booFibrePierceEnabled
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.FibrePierceScaleFactorArrayIndex) = m_sinFibrePierceScaleFactor
        ' Case and spare temperature limits come in alarm/warning pairs, and each limit gets its
        ' own slot.
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.HiCaseTempAlarmArrayIndex) = m_sfCaseTemperatureHiAlarmLimit
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.HiCaseTempWarningArrayIndex) = m_sfCaseTemperatureHiWarningLimit
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.SpareTempAlarmArrayIndex) = m_sfSpareTemperatureHiAlarmLimit
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.SpareTempWarningArrayIndex) = m_sfSpareTemperatureHiWarningLimit
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.PointingDiodeFittedArrayIndex) = m_booPointingDiodeFitted
        m_varConfigurationReport(FLCONST2.LaserConstants.ConfigurationReportArrayIndexes.FanFittedArrayIndex) = m_booFanFitted

        ' The member array itself is returned after filling, so its slots hold the values of the
        ' most recent call.
        Return m_varConfigurationReport
    End Function

    Public Function ReadRunTimersReport(ByRef bytLaserNetworkIDNumber As Byte)
        ' Short counter for the diode on-time segments.
        Dim intDiodeOnTimeSegment As Short

        ' The four fixed run-timer fields go to their RunTimersReportArrayIndexes slots. The
        ' per-segment times that follow start at index 4, so these fixed slots must lie below 4 or
        ' a segment entry would overwrite one.
        m_varRunTimersReport(FLCONST2.LaserConstants.RunTimersReportArrayIndexes.SystemOnTimeArrayIndex) = m_douSystemOnTime
        m_varRunTimersReport(FLCONST2.LaserConstants.RunTimersReportArrayIndexes.LaserOnTimeArrayIndex) = m_douLaserOnTime
        m_varRunTimersReport(FLCONST2.LaserConstants.RunTimersReportArrayIndexes.DiodeOnTimeSegmentResolutionArrayIndex) = m_sinDiodeOnTimeSegmentResolution
        m_varRunTimersReport(FLCONST2.LaserConstants.RunTimersReportArrayIndexes.DiodeOnTimeSegmentCountArrayIndex) = m_intDiodeOnTimeSegmentCount
        ' Segment n lands at slot 3+n. For example, a count of 3 copies m_douDiodeOnTimes(1), (2)
        ' and (3) into slots 4, 5 and 6. If the count is 0 or negative the loop does not run. A
        ' count lower than on an earlier call leaves that call's higher slots in place.
        For intDiodeOnTimeSegment = 1 To m_intDiodeOnTimeSegmentCount
            ' m_douDiodeOnTimes is read from index 1, so it must hold at least
            ' m_intDiodeOnTimeSegmentCount + 1 elements.
            m_varRunTimersReport(3 + intDiodeOnTimeSegment) = m_douDiodeOnTimes(intDiodeOnTimeSegment)
        Next
        Return m_varRunTimersReport
    End Function

    Public Function ReadProcessMonitoringConfig(ByRef bytLaserNetworkIDNumber As Byte)
        ' The three pierce-detection settings fill the slots named by
        ' ProcessMonitoringConfigReportArrayIndexes.
        m_varProcessMonitoringConfigReport(FLCONST2.LaserConstants.ProcessMonitoringConfigReportArrayIndexes.PierceDetectThreshold) = m_RedPower_PierceDetectThresh
        m_varProcessMonitoringConfigReport(FLCONST2.LaserConstants.ProcessMonitoringConfigReportArrayIndexes.PierceSampleTime) = m_RedPower_PierceSampleTime
        m_varProcessMonitoringConfigReport(FLCONST2.LaserConstants.ProcessMonitoringConfigReportArrayIndexes.PierceTimeout) = m_RedPower_PierceTimeoutPeriod
        Return m_varProcessMonitoringConfigReport
    End Function

    Public Function ReadAdvancedLaserMode(ByRef bytLaserNetworkIDNumber As Byte)
        ' The five low-power, temperature-compensation and simmer values go to their
        ' AdvancedLaserModeReportArrayIndexes slots. The simmer level and its memory value get
        ' separate slots.
        m_varAdvancedLaserModeReport(FLCONST2.LaserConstants.AdvancedLaserModeReportArrayIndexes.LowPowerModeEnabled) = m_LowPowerModeEnabled
        m_varAdvancedLaserModeReport(FLCONST2.LaserConstants.AdvancedLaserModeReportArrayIndexes.LowPowerModeModuleIds) = m_LowPowerModeModuleIds
        m_varAdvancedLaserModeReport(FLCONST2.LaserConstants.AdvancedLaserModeReportArrayIndexes.TempCompEnabled) = m_TempCompEnabled
        m_varAdvancedLaserModeReport(FLCONST2.LaserConstants.AdvancedLaserModeReportArrayIndexes.SimmerLevel) = m_SimmerLevel
        m_varAdvancedLaserModeReport(FLCONST2.LaserConstants.AdvancedLaserModeReportArrayIndexes.SimmerLevelMem) = m_SimmerLevelMem
        Return m_varAdvancedLaserModeReport
    End Function

    ''' <summary>
    ''' Copies each field of the m_shutterDiagnostics structure into
    ''' m_varShutterConfigurationReport, which then holds the state of whichever shutter that
    ''' structure currently describes.
    ''' </summary>
    Public Function ReadShutterDiagnostics(ByRef bytLaserNetworkIDNumber As Byte)

        ' Slots are placed by ShutterDiagnosticParameters, so the reader must use the same enum.
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticParameters.ShutterNumber) = m_shutterDiagnostics.bytShutterDiagNumber
        ' The operations count is copied from a Double field, unlike the Byte fields around it.
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticParameters.ShutterDiagOperationsCount) = m_shutterDiagnostics.doubShutterDiagOperationsCount
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticParameters.ShutterDiagFaultCode) = m_shutterDiagnostics.bytShutterDiagFaultCode
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticParameters.ShutterDiagAddressSwitchVal) = m_shutterDiagnostics.bytShutterDiagAddressSwitchVal
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticParameters.ShutterDiagControlStat) = m_shutterDiagnostics.bytShutterDiagControlStat
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticParameters.ShutterDiagPicWarn) = m_shutterDiagnostics.bytShutterDiagPicWarn
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticParameters.ShutterDiagSensInput) = m_shutterDiagnostics.bytShutterDiagSensInput
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticParameters.ShutterDiagCPLDAlarms) = m_shutterDiagnostics.bytShutterDiagCPLDAlarms
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticParameters.ShutterDiagCPLDWarnings) = m_shutterDiagnostics.bytShutterDiagCPLDWarnings
        ' The two in-house diagnostic slots are named with an m_ prefix in the enum, and they are
        ' used as spelled there.
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticParameters.m_ShutterDiagInHouseDiagnostics1) = m_shutterDiagnostics.bytShutterDiagInHouseDiagnostics1
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticParameters.m_ShutterDiagInHouseDiagnostics2) = m_shutterDiagnostics.bytShutterDiagInHouseDiagnostics2

        Return m_varShutterConfigurationReport

    End Function

    ''' <summary>
    ''' Reports the actual value of each machine interface input function, not its demand.
    ''' </summary>
    Public Function ReadMachineInterfaceInputFunctionReport(ByRef bytLaserNetworkIDNumber As Byte)
        Dim intInputFunctionNumber As Short
        ' Functions 1 to 7 map one-to-one onto report slots 1 to 7. Slot 0 is never written here.
        For intInputFunctionNumber = 1 To 7
            ' m_intMachineInterfaceInputFunctions must have entries at indices 1 through 7, each
            ' with a varActual value.
            m_varMachineInterfaceInputFunctionReport(intInputFunctionNumber) = m_intMachineInterfaceInputFunctions(intInputFunctionNumber).varActual
        Next
        Return m_varMachineInterfaceInputFunctionReport
    End Function

    ''' <summary>
    ''' Mirrors the input report: the actual value of each output function is copied.
    ''' </summary>
    Public Function ReadMachineInterfaceOutputFunctionReport(ByRef bytLaserNetworkIDNumber As Byte)
        Dim intOutputFunctionNumber As Short
        ' Output functions 1 to 7 go to slots 1 to 7 in the same way, and slot 0 is again left
        ' alone.
        For intOutputFunctionNumber = 1 To 7
            m_varMachineInterfaceOutputFunctionReport(intOutputFunctionNumber) = m_intMachineInterfaceOutputFunctions(intOutputFunctionNumber).varActual
        Next
        Return m_varMachineInterfaceOutputFunctionReport
    End Function

    Public Function ReadMachineInterfaceIOReport(ByRef bytLaserNetworkIDNumber As Byte)
        ' The inputs and the outputs are each copied as a single whole value into one slot, not
        ' split into bits.
        m_varMachineInterfaceIOReport(FLCONST2.LaserConstants.MachineInterfaceIOStatusReportIndexes.Inputs) = m_bytMachineInterfaceInputs
        m_varMachineInterfaceIOReport(FLCONST2.LaserConstants.MachineInterfaceIOStatusReportIndexes.Outputs) = m_bytMachineInterfaceOutputs
        Return m_varMachineInterfaceIOReport
    End Function

    ''' <summary>
    ''' bytModulatorID selects the element of every per-modulator array below. There is no range
    ''' check here, so an ID past the end of any of those arrays raises IndexOutOfRangeException
    ''' partway through filling the report.
    ''' </summary>
    Public Function ReadModulatorStatusReport(ByRef bytLaserNetworkIDNumber As Byte, ByRef bytModulatorID As Byte)

        ' Slots are placed by ModulatorStatusReportArrayIndexes. The report array is shared between
        ' modulators, so each call overwrites the previous modulator's values.
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStatusReportArrayIndexes.DiodeTemperatureHiAlarmLimitArrayIndex) = m_sfDiodeTemperatureHiAlarmLimit(bytModulatorID)
        ' Each modulator has its own warning and alarm limit, set alongside its live diode current
        ' and temperature.
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStatusReportArrayIndexes.DiodeTemperatureHiWarningLimitArrayIndex) = m_sfDiodeTemperatureHiWarningLimit(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStatusReportArrayIndexes.DiodeCurrentArrayIndex) = m_sfDiodeCurrent(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStatusReportArrayIndexes.DiodeTemperatureArrayIndex) = m_sfDiodeTemperature(bytModulatorID)
        ' The enabled state and the three trip/over-temperature flags are Boolean fields per
        ' modulator.
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStatusReportArrayIndexes.ModulatorEnabledStateArrayIndex) = m_booModulatorEnabledState(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStatusReportArrayIndexes.ModulatorMeanPowerTripArrayIndex) = m_booModulatorMeanPowerTrip(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStatusReportArrayIndexes.ModulatorEarthTripArrayIndex) = m_booModulatorEarthTrip(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStatusReportArrayIndexes.ModulatorOverTemperatureArrayIndex) = m_booModulatorOverTemperature(bytModulatorID)
        ' The modulator's address is reported last, in the ModulatorAddressArrayIndex slot.
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStatusReportArrayIndexes.ModulatorAddressArrayIndex) = m_intModulatorAddress(bytModulatorID)

        Return m_varModulatorStatusReport
    End Function

    Public Function ReadInterlockStatusReport(ByRef bytLaserNetworkIDNumber As Byte)
        ' Style 130 takes a nine-field layout keyed by TracerInterlockIndexes. Every other style
        ' takes the larger InterlockStatsReportArrayIndexes layout. Both branches write the same
        ' array, so after the style changes, slots written only by the other branch keep their
        ' earlier values.
        If m_byLaserStyle = 130 Then
            'Return the generation 3 interlock registers
            m_varInterlockStatusReport(TracerInterlockIndexes.External_Interlock_1) = m_booExternalInterlockChannel1
            ' Channel 2 of the external interlock is reported alongside channel 1, each in its own
            ' slot.
            m_varInterlockStatusReport(TracerInterlockIndexes.External_Interlock_2) = m_booExternalInterlockChannel2
            m_varInterlockStatusReport(TracerInterlockIndexes.Cooler_Interlock) = m_booCoolerInterlock
            m_varInterlockStatusReport(TracerInterlockIndexes.FIBRE_OVER_TEMP) = m_booFiberOverTemp
            m_varInterlockStatusReport(TracerInterlockIndexes.FCMS_Interlock) = m_booFCMSInterlock
            m_varInterlockStatusReport(TracerInterlockIndexes.Safety_Relay_Error) = m_booSafetyRelayError
            ' The safety relay error and the safety relay state are reported separately, followed
            ' by the power relay state.
            m_varInterlockStatusReport(TracerInterlockIndexes.Safety_Relay_State) = m_booSafetyRelayState
            m_varInterlockStatusReport(TracerInterlockIndexes.Power_Relay_State) = m_booPowerRelayState
            ' The external interlock reset state is the last of the nine fields in this layout.
            m_varInterlockStatusReport(TracerInterlockIndexes.EXT_INT_RESET_STATE) = m_booExternalInterlockResetState

            ' The style 130 branch returns here without touching any of the PLD slots.
            Return m_varInterlockStatusReport
        Else
            'PLD1 Status
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1EmergencyStopStateStatusArrayIndex) = m_booPLD1_EmergencyStopState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1ExternalInterlockStateStatusArrayIndex) = m_booPLD1_ExternalInterlockState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1WorkChamberDoorsStateStatusArrayIndex) = m_booPLD1_WorkChamberDoorsState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1FiberContinuityStatusArrayIndex) = m_booPLD1_FiberContinuity
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1FiberOverTemperatureStatusArrayIndex) = m_booPLD1_FiberOverTemperature
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1KeySwitchStatusArrayIndex) = m_booPLD1_KeySwitch
            ' The contact warning and contactor fault flags come in triples, for emergency stop,
            ' external interlock and work chamber doors, each with its own slot.
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1EmergencyStopContactWarningStatusArrayIndex) = m_booPLD1_EmergencyStopContactWarning
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1ExternalInterlockWarningStatusArrayIndex) = m_booPLD1_ExternalInterlockContactWarning
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1WorkChamberDoorsContactWarningStatusArrayIndex) = m_booPLD1_WorkchamberDoorsContactWarning
            ' Fault and over-temperature flags exist only for modulators 1 and 2 in this layout,
            ' whatever the modulator count in the configuration report.
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1Modulator1FaultStatusArrayIndex) = m_booPLD1_Modulator1Fault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1Modulator2FaultStatusArrayIndex) = m_booPLD1_Modulator2Fault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1Modulator1OverTemperatureStatusArrayIndex) = m_booPLD1_Modulator1OverTemperature
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1Modulator2OverTemperatureStatusArrayIndex) = m_booPLD1_Modulator2OverTemperature
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1EmergencyStopContactorFaultStatusArrayIndex) = m_booPLD1_EmergencyStopContactFault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1ExternalInterlockContactorFaultStatusArrayIndex) = m_booPLD1_ExternalInterlockContactFault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1WorkChamberDoorContactorFaultStatusArrayIndex) = m_booPLD1_WorkchamberDoorsContactFault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1ContactorFaultStatusArrayIndex) = m_booPLD1_ContactorFault
            ' The bulk PSU flags cover dump fault, external disable, discharged and all-on, one
            ' slot each.
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1BulkPSUDumpFaultStatusArrayIndex) = m_booPLD1_BulkPSUDumpFault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1ExternalPSUDisableStatusArrayIndex) = m_booPLD1_ExternalPSUDisable
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1BulkPSUDischargedStatusArrayIndex) = m_booPLD1_BulkPSUDischarged
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1BulkPSUsAllOnStatusArrayIndex) = m_booPLD1_BulkPSUsAllOn
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1CoolerInterlockStateStatusArrayIndex) = m_booPLD1_CoolerInterlockState
            'FEMTO (Ultrafast) latest
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1BulkPSUDumpOverTemperatureStatusArrayIndex) = m_booPLD1_BulkPSUDumpOverTemperature
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1EstopResetStateStatusArrayIndex) = m_booPLD1_EstopResetState
            'Tracer3 specific statuses

            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1EstopResetStatusStatusArrayIndex) = m_booPLD1_EstopResetStatus
            ' Contactor drive 1 and the two contact monitors come from PLD1, while contactor drive
            ' 2 is reported under PLD2 below.
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1ContactorDrive1StatusArrayIndex) = m_booPLD1_ContactorDrive1
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1ContactMonitor1StatusArrayIndex) = m_booPLD1_ContactMonitor1
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1ContactMonitor2StatusArrayIndex) = m_booPLD1_ContactMonitor2
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD1WorkChamberDoorsOutAlarmStatusArrayIndex) = m_booPLD1_WorkChamberDoorsOutAlarm

            'PLD2 Status
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD2BulkPSUEnableStatusArrayIndex) = m_booPLD2_BulkPSUEnable
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PLD2ContactorDrive2StatusArrayIndex) = m_booPLD2_ContactorDrive2

            'Overall Interlock States
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.EstopChannel1StatusArrayIndex) = m_booEstopChannel1
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.EstopChannel2StatusArrayIndex) = m_booEstopChannel2
            ' The external interlock, cooler and fibre over-temperature values also appear in the
            ' style 130 branch. Here they go to the InterlockStatsReportArrayIndexes positions, the
            ' same slots that TracerInterlockIndexes gives them there.
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.ExternalInterlockChannel1StatusArrayIndex) = m_booExternalInterlockChannel1
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.ExternalInterlockChannel2StatusArrayIndex) = m_booExternalInterlockChannel2
            ' The BDI interlock is reported per channel, like the external interlock above it.
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.BDIInterlockChannel1StatusArrayIndex) = m_booBDIInterlockChannel1
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.BDIInterlockChannel2StatusArrayIndex) = m_booBDIInterlockChannel2
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.KeyswitchStatusArrayIndex) = m_booKeyswitch
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.CoolerInterlockStatusArrayIndex) = m_booCoolerInterlock
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.ModulatorStateStatusArrayIndex) = m_booModulatorState
            ' m_booEstopResetState is a separate field from m_booPLD1_EstopResetState, and each
            ' has its own slot.
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.EstopResetStateStatusArrayIndex) = m_booEstopResetState
            ' The Piltz state and the Piltz error are separate flags, reported in adjacent enum
            ' slots.
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PiltzStateStatusArrayIndex) = m_booPiltzState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PiltzErrorStatusArrayIndex) = m_booPiltzError
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.FCMSStateStatusArrayIndex) = m_booFCMSState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.SafetyRelay2StateStatusArrayIndex) = m_booSafetyRelay2State
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.AirconInterlockStateStatusArrayIndex) = m_booAirconInterlockState
            ' Work chamber interlock channels 1 and 2 are distinct from the PLD1 work chamber door
            ' flags written earlier.
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.WorkChamberIntChan1StatusArrayIndex) = m_booWorkChamberIntChan1
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.WorkChamberIntChan2StatusArrayIndex) = m_booWorkChamberIntChan2
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.FiberOverTempStatusArrayIndex) = m_booFiberOverTemp
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.FFSStatusArrayIndex) = m_booFFS
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.CabinetDoorsOpenStatusArrayIndex) = m_booCabinetDoorsOpen
            ' The PSU discharged and PSUs-ready status fields are separate from the PLD1 bulk PSU
            ' flags set above.
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PSUDischargedStatusArrayIndex) = m_booPSUDischargedStatus
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.PSUsReadyStatusArrayIndex) = m_booPSUsReadyStatus
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes.NeutralLossInterlockStateStatusArrayIndex) = m_booNeutralLossInterlockState
            ' This branch returns the same member array as the style 130 branch, filled with the
            ' larger layout.
            Return m_varInterlockStatusReport
        End If

    End Function


    ''' <summary>
    ''' Fills m_varProtectionReport from the burn-back and back-reflection protection fields and
    ''' returns it.
    ''' </summary>
    Public Function ReadProtectionReport(ByRef bytLaserNetworkIDNumber As Byte)

        ' Slots are placed by ProtectionReportArrayIndexes. Burn-back settings and
        ' back-reflection settings share this one report array.
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BurnBackProtectionEnabledArrayIndex) = m_booBurnBackProtectionEnabled
        ' The burn-back sample time is an integer field, while the phase delay and the threshold
        ' are Single values.
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BurnBackProtectionSampleTimeArrayIndex) = m_intBurnBackProtectionSampleTime
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BurnBackProtectionPhaseDelayTimeArrayIndex) = m_sinBurnBackProtectionPhaseDelayTime
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BurnBackProtectionThresholdArrayIndex) = m_sinBurnBackProtectionThreshold
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BurnBackProtectionFailureCountArrayIndex) = m_intBurnBackProtectionFailureCount
        ' The safe-mode recovery pulse count sits between the burn-back group and the
        ' back-reflection group.
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.SafeModeRecoveryPulseCountArrayIndex) = m_intSafeModeRecoveryPulseCount
        ' Core and CMS back-reflection protection are enabled independently, one flag each.
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.CoreBackReflectionProtectionEnabledArrayIndex) = m_booCoreBackReflectionProtectionEnabled
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.CmsBackReflectionProtectionEnabledArrayIndex) = m_booCmsBackReflectionProtectionEnabled
        ' Absolute and differential temperature limits each have an alarm slot and a warning slot.
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BackReflectionProtectionAbsTempAlarmArrayIndex) = m_sinBackReflectionProtectionAbsTempAlarm
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BackReflectionProtectionAbsTempWarningArrayIndex) = m_sinBackReflectionProtectionAbsTempWarning
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BackReflectionProtectionDiffTempAlarmArrayIndex) = m_sinBackReflectionProtectionDiffTempAlarm
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BackReflectionProtectionDiffTempWarningArrayIndex) = m_sinBackReflectionProtectionDiffTempWarning
        ' The warning, alarm and backstop alarm stages each report a level and a time. The levels
        ' are Single and the times are integer fields.
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BackReflectionProtectionWarningLevelArrayIndex) = m_sinBackReflectionProtectionWarningLevel
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BackReflectionProtectionWarningTimeArrayIndex) = m_intBackReflectionProtectionWarningTime
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BackReflectionProtectionAlarmLevelArrayIndex) = m_sinBackReflectionProtectionAlarmLevel
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BackReflectionProtectionAlarmTimeArrayIndex) = m_intBackReflectionProtectionAlarmTime
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BackReflectionProtectionBackstopAlarmLevelArrayIndex) = m_sinBackReflectionProtectionBackstopAlarmLevel
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionReportArrayIndexes.BackReflectionProtectionBackstopAlarmTimeArrayIndex) = m_intBackReflectionProtectionBackstopAlarmTime

        ' The filled member array is returned; its layout is ProtectionReportArrayIndexes.
        Return m_varProtectionReport
    End Function

#End Region

End Class
