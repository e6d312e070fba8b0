Imports System.IO.Ports
Imports FLCONST2.LaserConstants

Partial Public Class LaserData


#Region "READ/WRITE/EDIT METHODS for Parameter Sets, Process Cycles, Library Shapes"

    'Write Parameter Set reports
    Public WriteOnly Property WriteParameterSetReport(ByVal bytSetNumber As Byte)
        Set(ByVal value)
            ' Stores one parameter set received from the laser into the demand side of slot
            ' bytSetNumber. Byte is unsigned, so sets 0 through 50 are accepted and any other
            ' number is ignored without error. The value has no declared type, so its indexing is
            ' resolved at run time.
            If bytSetNumber <= 50 Then
                ' Each field is read by its ParameterSetReportArrayIndexes position, not by
                ' assignment order, so the incoming array must follow that enum's layout.
                m_clsParameterSetData(bytSetNumber).clsSaveName.varDemand = value(ParameterSetReportArrayIndexes.Saved_Parameter_Set_Name)
                m_clsParameterSetData(bytSetNumber).clsShapeLibraryID.varDemand = value(ParameterSetReportArrayIndexes.Shape_Library_ID)
                m_clsParameterSetData(bytSetNumber).clsMeanPowerTarget.varDemand = value(ParameterSetReportArrayIndexes.Mean_Power_Target)
                m_clsParameterSetData(bytSetNumber).clsPeakPowerTarget.varDemand = value(ParameterSetReportArrayIndexes.Peak_Power_Target)
                m_clsParameterSetData(bytSetNumber).clsEnergyTarget.varDemand = value(ParameterSetReportArrayIndexes.Energy_Target)
                m_clsParameterSetData(bytSetNumber).clsMeanCurrentDemand.varDemand = value(ParameterSetReportArrayIndexes.Mean_Current_Demand)
                m_clsParameterSetData(bytSetNumber).clsPeakCurrentDemand.varDemand = value(ParameterSetReportArrayIndexes.Peak_Current_Demand)
                m_clsParameterSetData(bytSetNumber).clsModulationWidth.varDemand = value(ParameterSetReportArrayIndexes.Modulation_Width)
                m_clsParameterSetData(bytSetNumber).clsModulationFrequency.varDemand = value(ParameterSetReportArrayIndexes.Modulation_Frequency)
                m_clsParameterSetData(bytSetNumber).clsRampUpTime.varDemand = value(ParameterSetReportArrayIndexes.Ramp_Up_Time)
                m_clsParameterSetData(bytSetNumber).clsRampDownTime.varDemand = value(ParameterSetReportArrayIndexes.Ramp_Down_Time)
                m_clsParameterSetData(bytSetNumber).clsPeakPropGain.varDemand = value(ParameterSetReportArrayIndexes.Peak_Prop_Diode_Gain)
                m_clsParameterSetData(bytSetNumber).clsPeakIntegGain.varDemand = value(ParameterSetReportArrayIndexes.Peak_Integ_Diode_Gain)
                m_clsParameterSetData(bytSetNumber).clsPeakDerivGain.varDemand = value(ParameterSetReportArrayIndexes.Peak_Deriv_Diode_Gain)
                m_clsParameterSetData(bytSetNumber).clsMeanPropGain.varDemand = value(ParameterSetReportArrayIndexes.Mean_Prop_Diode_Gain)
                m_clsParameterSetData(bytSetNumber).clsMeanIntegGain.varDemand = value(ParameterSetReportArrayIndexes.Mean_Integ_Diode_Gain)
                m_clsParameterSetData(bytSetNumber).clsMeanDerivGain.varDemand = value(ParameterSetReportArrayIndexes.Mean_Deriv_Diode_Gain)
                m_clsParameterSetData(bytSetNumber).clsHighPowerTrip.varDemand = value(ParameterSetReportArrayIndexes.High_Power_Trip_Level)
                m_clsParameterSetData(bytSetNumber).clsLowPowerTrip.varDemand = value(ParameterSetReportArrayIndexes.Low_Power_Trip_Level)
                m_clsParameterSetData(bytSetNumber).clsExternalVariMode.varDemand = value(ParameterSetReportArrayIndexes.External_Variation_Mode)
                m_clsParameterSetData(bytSetNumber).clsExternalPowerControlEnabled.varDemand = value(ParameterSetReportArrayIndexes.External_Power_Control_Enabled)
                m_clsParameterSetData(bytSetNumber).clsExternalTriggerEnabled.varDemand = value(ParameterSetReportArrayIndexes.External_Trigger_Enabled)
                m_clsParameterSetData(bytSetNumber).clsVariMode.varDemand = value(ParameterSetReportArrayIndexes.Varimode)
                m_clsParameterSetData(bytSetNumber).clsExternalPowerControlMode.varDemand = value(ParameterSetReportArrayIndexes.External_Power_Control_Mode)
                m_clsParameterSetData(bytSetNumber).clsExternalTriggerMode.varDemand = value(ParameterSetReportArrayIndexes.External_Trigger_Mode)
                m_clsParameterSetData(bytSetNumber).clsFibrePierceEnabled.varDemand = value(ParameterSetReportArrayIndexes.Fibre_Pierce_Enabled)
                m_clsParameterSetData(bytSetNumber).clsParameterSetChangeRampTime.varDemand = value(ParameterSetReportArrayIndexes.Resonator_Ramp_Time)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores one process cycle into slot bytCycleNumber. Slot 0 of value holds the cycle name,
    ''' slot 1 the step count, and each step after that takes four slots.
    ''' </summary>
    Public WriteOnly Property WriteProcessCycleReport(ByVal bytCycleNumber As Byte)
        Set(ByVal value)
            Dim intStepNumber As Short
            ' Byte is unsigned, so cycles 0 through 50 are accepted and any other number leaves
            ' all stored cycles unchanged.
            If bytCycleNumber <= 50 Then
                m_clsProcessCycleData(bytCycleNumber).CycleName.varDemand = value(0)
                ' The step count must be stored before the loops below, because both loops take
                ' their bounds from it.
                m_clsProcessCycleData(bytCycleNumber).NumberOfSteps.varDemand = value(1)

                ' Step n reads slots 4n-2 through 4n+1. For example, step 1 uses slots 2 to 5 and
                ' step 3 uses slots 10 to 13, so a 3-step cycle needs at least 14 slots in value.
                For intStepNumber = 1 To m_clsProcessCycleData(bytCycleNumber).NumberOfSteps.varDemand
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).ParameterSetNumber.varDemand = value((intStepNumber * 4) - 2)
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).OutputMode.varDemand = value((intStepNumber * 4) - 1)
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).AutoStep.varDemand = value(intStepNumber * 4)
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).OutputData.varDemand = value((intStepNumber * 4) + 1)
                Next

                ' Use this facility to blank off all the unused commands (should not be needed, but can be useful
                ' when testing new data etc.

                For intStepNumber = m_clsProcessCycleData(bytCycleNumber).NumberOfSteps.varDemand + 1 To 1000
                    ' This runs for steps count+1 through 1000. A count of 0 clears all 1000
                    ' steps, and a count above 1000 makes this loop run zero times.
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).ParameterSetNumber.varDemand = 0
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).OutputMode.varDemand = 0
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).AutoStep.varDemand = 0
                    m_clsProcessCycleData(bytCycleNumber).Item(intStepNumber).OutputData.varDemand = 0
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores one shape library entry into slot bytShapeNumber. Slot 0 of value holds the shape
    ''' name, slot 1 the segment count, and each segment takes two slots.
    ''' </summary>
    Public WriteOnly Property WriteLibraryShapeReport(ByVal bytShapeNumber As Byte)
        Set(ByVal value)
            Dim intSegmentNumber As Short
            ' Byte is unsigned, so only the upper bound has any effect here: shapes 0 through 59
            ' are stored and any other number is ignored.
            If (bytShapeNumber >= 0 And bytShapeNumber <= 59) Then
                m_clsLibraryShape(bytShapeNumber).ShapeName.varDemand = value(0)
                ' The segment count must be stored before the loops below, because both loops take
                ' their bounds from it.
                m_clsLibraryShape(bytShapeNumber).NumberOfSegments.varDemand = value(1)

                ' Segment n reads slots 2n and 2n+1. For example, segment 1 uses slots 2 and 3 and
                ' segment 4 uses slots 8 and 9, so a 4-segment shape needs at least 10 slots in
                ' value.
                For intSegmentNumber = 1 To m_clsLibraryShape(bytShapeNumber).NumberOfSegments.varDemand
                    m_clsLibraryShape(bytShapeNumber).Item(intSegmentNumber).SegmentEndPoint.varDemand = value(intSegmentNumber * 2)
                    m_clsLibraryShape(bytShapeNumber).Item(intSegmentNumber).SegmentDuration.varDemand = value((intSegmentNumber * 2) + 1)
                Next

                ' Use this facility to blank off all the unused commands (should not be needed, but can be useful
                ' when testing new data etc.

                For intSegmentNumber = m_clsLibraryShape(bytShapeNumber).NumberOfSegments.varDemand + 1 To 1000
                    ' This runs for segments count+1 through 1000. A count of 0 clears all 1000
                    ' segments, and a count above 1000 makes this loop run zero times.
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
        ' Slots are fixed positions and are assigned out of order on purpose. Every slot from 0
        ' through 26 is filled on each call, so adding a value means choosing a new index, not
        ' appending a line.
        m_varConfigurationReport(0) = m_strLaserName
        m_varConfigurationReport(1) = m_byLaserStyle
        m_varConfigurationReport(2) = m_strSerialNumber
        m_varConfigurationReport(3) = m_strMACAddress
        m_varConfigurationReport(4) = m_lonMaxOutputPower
        m_varConfigurationReport(7) = m_sinMaxDiodeCurrent
        m_varConfigurationReport(13) = m_sinAbsMaxDiodeCurrent
        m_varConfigurationReport(10) = m_sinInitialMaxDiodeCurrent
        m_varConfigurationReport(14) = m_sinMaxModulatorCurrent
        m_varConfigurationReport(5) = m_intOutputPowerHeadroom
        m_varConfigurationReport(6) = m_sinOutputThreshold
        m_varConfigurationReport(11) = m_sinInitialDiodeCalibrationGraphGradient
        m_varConfigurationReport(12) = m_sinInitialDiodeCalibrationGraphYAxisIntercept
        m_varConfigurationReport(8) = m_sinCurrentDiodeCalibrationGraphGradient
        m_varConfigurationReport(9) = m_sinCurrentDiodeCalibrationGraphYAxisIntercept
        m_varConfigurationReport(15) = m_intNumberOfModulators
        m_varConfigurationReport(16) = m_vhpConfiguration
        m_varConfigurationReport(17) = m_intBuildConfiguration
        m_varConfigurationReport(18) = m_booWaterCooled
        m_varConfigurationReport(19) = m_booFibrePierceEnabled
        m_varConfigurationReport(20) = m_sinFibrePierceScaleFactor
        m_varConfigurationReport(21) = m_sfCaseTemperatureHiAlarmLimit
        m_varConfigurationReport(22) = m_sfCaseTemperatureHiWarningLimit
        m_varConfigurationReport(23) = m_sfSpareTemperatureHiAlarmLimit
        m_varConfigurationReport(24) = m_sfSpareTemperatureHiWarningLimit
        m_varConfigurationReport(25) = m_booPointingDiodeFitted
        m_varConfigurationReport(26) = m_booFanFitted

        ' Every call refills the same member report before returning it.
        Return m_varConfigurationReport
    End Function

    Public Function ReadRunTimersReport(ByRef bytLaserNetworkIDNumber As Byte)
        Dim intDiodeOnTimeSegment As Short

        ' Slots 0 to 3 are a fixed header, and slot 3 carries the segment count that the reader
        ' needs to find the per-segment times.
        m_varRunTimersReport(0) = m_douSystemOnTime
        m_varRunTimersReport(1) = m_douLaserOnTime
        m_varRunTimersReport(2) = m_sinDiodeOnTimeSegmentResolution
        m_varRunTimersReport(3) = m_intDiodeOnTimeSegmentCount
        ' Segment n goes to slot 3+n, so a count of 5 fills slots 4 through 8. A count of zero or
        ' less writes only the header, and slots past 3+count are not written by this call.
        For intDiodeOnTimeSegment = 1 To m_intDiodeOnTimeSegmentCount
            m_varRunTimersReport(3 + intDiodeOnTimeSegment) = m_douDiodeOnTimes(intDiodeOnTimeSegment)
        Next
        Return m_varRunTimersReport
    End Function

    Public Function ReadProcessMonitoringConfig(ByRef bytLaserNetworkIDNumber As Byte)
        ' Fixed order: the detect threshold goes in slot 0, the sample time in slot 1 and the
        ' timeout period in slot 2.
        m_varProcessMonitoringConfigReport(0) = m_RedPower_PierceDetectThresh
        m_varProcessMonitoringConfigReport(1) = m_RedPower_PierceSampleTime
        m_varProcessMonitoringConfigReport(2) = m_RedPower_PierceTimeoutPeriod
        Return m_varProcessMonitoringConfigReport
    End Function

    Public Function ReadAdvancedLaserMode(ByRef bytLaserNetworkIDNumber As Byte)
        ' Fixed order for slots 0 to 4. The simmer level and its stored copy go in separate slots,
        ' 3 and 4.
        m_varAdvancedLaserModeReport(0) = m_LowPowerModeEnabled
        m_varAdvancedLaserModeReport(1) = m_LowPowerModeModuleIds
        m_varAdvancedLaserModeReport(2) = m_TempCompEnabled
        m_varAdvancedLaserModeReport(3) = m_SimmerLevel
        m_varAdvancedLaserModeReport(4) = m_SimmerLevelMem
        Return m_varAdvancedLaserModeReport
    End Function

    Public Function ReadShutterDiagnostics(ByRef bytLaserNetworkIDNumber As Byte)

        ' Slots are placed by ShutterDiagnosticsIndexes, so the reader must use the same enum.
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticsIndexes.Shutter_Diagnostic_Number) = m_shutterDiagnostics.bytShutterDiagNumber
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticsIndexes.Shutter_Diagnostic_Operations_Count) = m_shutterDiagnostics.doubShutterDiagOperationsCount
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticsIndexes.Shutter_Diagnostic_Fault_Code) = m_shutterDiagnostics.bytShutterDiagFaultCode
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticsIndexes.Shutter_Diagnostic_Address_Switch_Value) = m_shutterDiagnostics.bytShutterDiagAddressSwitchVal
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticsIndexes.Shutter_Diagnostic_Control_Status) = m_shutterDiagnostics.bytShutterDiagControlStat
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticsIndexes.Shutter_Diagnostic_Pic_Warning) = m_shutterDiagnostics.bytShutterDiagPicWarn
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticsIndexes.Shutter_Diagnostic_Sensor_Input) = m_shutterDiagnostics.bytShutterDiagSensInput
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticsIndexes.Shutter_Diagnostic_CPLD_Alarms) = m_shutterDiagnostics.bytShutterDiagCPLDAlarms
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticsIndexes.Shutter_Diagnostic_CPLD_Warnings) = m_shutterDiagnostics.bytShutterDiagCPLDWarnings
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticsIndexes.Shutter_In_House_Diagnostics_1) = m_shutterDiagnostics.bytShutterDiagInHouseDiagnostics1
        m_varShutterConfigurationReport(FLCONST2.LaserConstants.ShutterDiagnosticsIndexes.Shutter_In_House_Diagnostics_2) = m_shutterDiagnostics.bytShutterDiagInHouseDiagnostics2

        Return m_varShutterConfigurationReport

    End Function

    Public Function ReadMachineInterfaceInputFunctionReport(ByRef bytLaserNetworkIDNumber As Byte)
        Dim intInputFunctionNumber As Short
        ' Functions 1 through 7 map to slots 1 through 7, and slot 0 is not written here. Only the
        ' actual side of each function is reported.
        For intInputFunctionNumber = 1 To 7
            m_varMachineInterfaceInputFunctionReport(intInputFunctionNumber) = m_intMachineInterfaceInputFunctions(intInputFunctionNumber).varActual
        Next
        Return m_varMachineInterfaceInputFunctionReport
    End Function

    Public Function ReadMachineInterfaceOutputFunctionReport(ByRef bytLaserNetworkIDNumber As Byte)
        Dim intInputFunctionNumber As Short
        ' Same layout as the input report: slots 1 through 7 hold the actual output functions, and
        ' slot 0 is not written.
        For intInputFunctionNumber = 1 To 7
            m_varMachineInterfaceOutputFunctionReport(intInputFunctionNumber) = m_intMachineInterfaceOutputFunctions(intInputFunctionNumber).varActual
        Next
        Return m_varMachineInterfaceOutputFunctionReport
    End Function

    Public Function ReadMachineInterfaceIOReport(ByRef bytLaserNetworkIDNumber As Byte)
        ' Slot 0 holds the input byte and slot 1 the output byte. Both are passed through as they
        ' are, without splitting them into bits.
        m_varMachineInterfaceIOReport(0) = m_bytMachineInterfaceInputs
        m_varMachineInterfaceIOReport(1) = m_bytMachineInterfaceOutputs
        Return m_varMachineInterfaceIOReport
    End Function

    ''' <summary>
    ''' Reports one modulator. bytModulatorID indexes every per-modulator array with the same value,
    ''' so it must be valid for all of them.
    ''' </summary>
    Public Function ReadModulatorStatusReport(ByRef bytLaserNetworkIDNumber As Byte, ByRef bytModulatorID As Byte)

        ' Slots are placed by ModulatorStateIndexes. The report array is shared between
        ' modulators, so each call overwrites the previous modulator's values.
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStateIndexes.Diode_Temperature_High_Alarm_Limit) = m_sfDiodeTemperatureHiAlarmLimit(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStateIndexes.Diode_Temperature_High_Warning_Limit) = m_sfDiodeTemperatureHiWarningLimit(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStateIndexes.Diode_Current) = m_sfDiodeCurrent(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStateIndexes.Diode_Temperature) = m_sfDiodeTemperature(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStateIndexes.Diode_On) = m_booModulatorEnabledState(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStateIndexes.Mean_Power_Trip) = m_booModulatorMeanPowerTrip(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStateIndexes.Earth_Trip) = m_booModulatorEarthTrip(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStateIndexes.High_Temperature_Trip) = m_booModulatorOverTemperature(bytModulatorID)
        m_varModulatorStatusReport(FLCONST2.LaserConstants.ModulatorStateIndexes.Modulator_Address) = m_intModulatorAddress(bytModulatorID)

        Return m_varModulatorStatusReport
    End Function

    Public Function ReadInterlockStatusReport(ByRef bytLaserNetworkIDNumber As Byte)
        ' Both branches write into the same report array using different index enums. Which slot
        ' means what therefore depends on m_byLaserStyle, and the caller must read the result with
        ' the matching enum.
        If m_byLaserStyle = 130 Then
            'Return the generation 3 interlock registers
            m_varInterlockStatusReport(TracerInterlockIndexes.External_Interlock_1) = m_booExternalInterlockChannel1
            m_varInterlockStatusReport(TracerInterlockIndexes.External_Interlock_2) = m_booExternalInterlockChannel2
            m_varInterlockStatusReport(TracerInterlockIndexes.Cooler_Interlock) = m_booCoolerInterlock
            m_varInterlockStatusReport(TracerInterlockIndexes.FIBRE_OVER_TEMP) = m_booFiberOverTemp
            m_varInterlockStatusReport(TracerInterlockIndexes.FCMS_Interlock) = m_booFCMSInterlock
            m_varInterlockStatusReport(TracerInterlockIndexes.Safety_Relay_Error) = m_booSafetyRelayError
            m_varInterlockStatusReport(TracerInterlockIndexes.Safety_Relay_State) = m_booSafetyRelayState
            m_varInterlockStatusReport(TracerInterlockIndexes.Power_Relay_State) = m_booPowerRelayState
            m_varInterlockStatusReport(TracerInterlockIndexes.EXT_INT_RESET_STATE) = m_booExternalInterlockResetState

            Return m_varInterlockStatusReport
        Else
            'PLD1 Status
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Emergency_Stop_State) = m_booPLD1_EmergencyStopState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_External_Interlock_State) = m_booPLD1_ExternalInterlockState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_WorkChamber_Doors_State) = m_booPLD1_WorkChamberDoorsState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Fiber_Continuity) = m_booPLD1_FiberContinuity
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Fiber_Over_Temperature) = m_booPLD1_FiberOverTemperature
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_KeySwitch) = m_booPLD1_KeySwitch
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_EStop_Contact_Warning) = m_booPLD1_EmergencyStopContactWarning
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Ext_Ilk_Contact_Warning) = m_booPLD1_ExternalInterlockContactWarning
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_WorkChamber_Doors_Contact_Warning) = m_booPLD1_WorkchamberDoorsContactWarning
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Modulator_1_Fault) = m_booPLD1_Modulator1Fault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Modulator_2_Fault) = m_booPLD1_Modulator2Fault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Modulator_1_Over_Temperature) = m_booPLD1_Modulator1OverTemperature
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Modulator_2_Over_Temperature) = m_booPLD1_Modulator2OverTemperature
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_EStop_Contact_Fault) = m_booPLD1_EmergencyStopContactFault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Ext_Ilk_Contact_Fault) = m_booPLD1_ExternalInterlockContactFault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_WorkChamber_Doors_Contact_Fault) = m_booPLD1_WorkchamberDoorsContactFault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Contactor_Fault) = m_booPLD1_ContactorFault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Bulk_PSU_Dump_Fault) = m_booPLD1_BulkPSUDumpFault
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Ext_PSU_Disable) = m_booPLD1_ExternalPSUDisable
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Bulk_PSU_Discharged) = m_booPLD1_BulkPSUDischarged
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Bulk_PSU_All_On) = m_booPLD1_BulkPSUsAllOn
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Cooler_Interlock_State) = m_booPLD1_CoolerInterlockState
            'FEMTO (Ultrafast) latest
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Bulk_PSU_Dump_Over_Temperature) = m_booPLD1_BulkPSUDumpOverTemperature
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_EStop_Reset_State) = m_booPLD1_EstopResetState
            'Tracer3 specific statuses

            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_EStop_Reset_Status) = m_booPLD1_EstopResetStatus
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Contactor_Drive_Status1) = m_booPLD1_ContactorDrive1
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Contact_Mon_Status1) = m_booPLD1_ContactMonitor1
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Contact_Mon_Status2) = m_booPLD1_ContactMonitor2
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD1_Door_Out_Alarm_Status1) = m_booPLD1_WorkChamberDoorsOutAlarm

            'PLD2 Status
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD2_BulkPSU_Enable_Status2) = m_booPLD2_BulkPSUEnable
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.PLD2_Contactor_Drive_Status2) = m_booPLD2_ContactorDrive2

            'Overall Interlock States
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.Estop_Channel_1) = m_booEstopChannel1
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.Estop_Channel_2) = m_booEstopChannel2
            ' The external interlock, cooler and fibre over-temperature values also appear in the
            ' style 130 branch. Here they go to the InterlockPLD1StatusIndexes positions, so they
            ' are not guaranteed to land in the same slots.
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.External_Interlock_1) = m_booExternalInterlockChannel1
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.External_Interlock_2) = m_booExternalInterlockChannel2
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.BDI_Interlock_Channel_1) = m_booBDIInterlockChannel1
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.BDI_Interlock_Channel_2) = m_booBDIInterlockChannel2
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.Keyswtich) = m_booKeyswitch
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.Cooler_Interlock) = m_booCoolerInterlock
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.Modulator_Interlock) = m_booModulatorState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.ESTOP_RESET_STATE) = m_booEstopResetState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.FEMTO_PLI_STATUS) = m_booPiltzState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.FEMTO_PLI_ERROR) = m_booPiltzError
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.FCMS_Interlock) = m_booFCMSState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.Safety_Relay_2_State) = m_booSafetyRelay2State
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.AIRCON_INT_STATUS) = m_booAirconInterlockState
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.INT_CHAN_1) = m_booWorkChamberIntChan1
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.INT_CHAN_2) = m_booWorkChamberIntChan2
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.FIBRE_OVER_TEMP) = m_booFiberOverTemp
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.FFS) = m_booFFS
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.CABINET_DOORS_OPEN) = m_booCabinetDoorsOpen
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.CABINET_DISCHARGED_STATUS) = m_booPSUDischargedStatus
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.CABINET_PSUs_READY_STATUS) = m_booPSUsReadyStatus
            m_varInterlockStatusReport(FLCONST2.LaserConstants.InterlockPLD1StatusIndexes.NEUTRAL_LOSS_STATUS) = m_booNeutralLossInterlockState
            Return m_varInterlockStatusReport
        End If

    End Function


    Public Function ReadProtectionReport(ByRef bytLaserNetworkIDNumber As Byte)

        ' Slots are placed by ProtectionConfigurationIndexes. Burn-back settings and
        ' back-reflection settings share this one report array.
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.BurnBack_Enabled) = m_booBurnBackProtectionEnabled
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.BurnBack_Sample_Time) = m_intBurnBackProtectionSampleTime
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.BurnBack_Phase_Delay) = m_sinBurnBackProtectionPhaseDelayTime
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.BurnBack_Threshold) = m_sinBurnBackProtectionThreshold
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.BurnBack_Count) = m_intBurnBackProtectionFailureCount
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.Safe_Mode_Recovery_Pulses_Count) = m_intSafeModeRecoveryPulseCount
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.Core_Back_Reflection) = m_booCoreBackReflectionProtectionEnabled
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.CMS_Back_Reflection) = m_booCmsBackReflectionProtectionEnabled
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.Absolute_Temperature_Alarm_Level) = m_sinBackReflectionProtectionAbsTempAlarm
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.Absolute_Temperature_Warning_Level) = m_sinBackReflectionProtectionAbsTempWarning
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.Difference_Temperature_Alarm_Level) = m_sinBackReflectionProtectionDiffTempAlarm
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.Difference_Temperature_Warning_Level) = m_sinBackReflectionProtectionDiffTempWarning
        ' Each power level is paired with its own duration: warning, alarm and backstop each have
        ' a threshold slot and a time slot.
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.Power_Warning_Threshold) = m_sinBackReflectionProtectionWarningLevel
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.Power_Warning_Duration) = m_intBackReflectionProtectionWarningTime
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.Power_Alarm_Threshold) = m_sinBackReflectionProtectionAlarmLevel
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.Power_Alarm_Duration) = m_intBackReflectionProtectionAlarmTime
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.Power_Backstop_Threshold) = m_sinBackReflectionProtectionBackstopAlarmLevel
        m_varProtectionReport(FLCONST2.LaserConstants.ProtectionConfigurationIndexes.Power_Backstop_Duration) = m_intBackReflectionProtectionBackstopAlarmTime

        Return m_varProtectionReport
    End Function

#End Region

End Class
