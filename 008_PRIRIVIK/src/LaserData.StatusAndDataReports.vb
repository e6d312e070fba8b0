' Builds the report arrays that hand this laser's cached status, parameter sets, process cycles,
' library shapes, card versions, comms settings and memory reads to a caller as Object values.
' Most functions copy fields that are filled elsewhere in the class into a member array, at
' positions from the FLCONST2 index enums or at fixed offsets, and return that same array. A
' report therefore shows whatever was last stored, and each call overwrites the contents a
' previous caller still holds. Settings held as demand/actual objects are reported through
' varActual, and reading a library shape also copies each actual value into its demand.
' Card-number arguments are clamped in place, and because they are ByRef the caller sees the
' clamped value.
Option Explicit On

Imports FLCONST2.LaserConstants
Imports FLSCTL2
Imports System.Math

Partial Public Class LaserData

#Region " Private Data Structures "

    ' Private data structures for storing the results of the LaserStatus Report and
    ' other reports.

    'Status Report Variables

    'Laser Communications status


    'Laser state variables




    'Active Parameter Set Variables
    'Process cycle variables

    'COMMS WATCHDOG

    'TCPIP settings


    'End Burst Mode vars

    'Fan speed

    'VERSION data
    'FLCC items

    'FLCM items
    'Laser module items

    'Laser Report Arrays
    '******************************************************************
    'Read Status Report


    'Read Parameter Set Report
    'Read Process Cycle Report
    'Read FLCC Control Card Report
    'Read FLCM Control Card Report
    'Read Laser Module Card Report
    'Read Library Shape Report
    'Read Communications Configuration Report

    'Read Memory Block Report


#End Region

#Region "Public Read Laser Data Functions"
    ''' <summary>
    ''' Fills m_varStatusReport slot by slot from the status fields and returns it; the slot for
    ''' each value comes from StatusReportArrayIndexes, so the array must be dimensioned to cover
    ''' the highest index in that enum.
    ''' </summary>
    Public Function ReadStatusReport(ByRef bytLaserNetworkIDNumber As Byte) As Object
        'This function builds the Status Report


        'Status Report Variables
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.LaserCommPortArrayIndex) = m_byLaserCommPort
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.LaserCommsStatusArrayIndex) = m_byLaserCommsStatus
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.SerialMessageCountArrayIndex) = m_dSerialMessageCount
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.SerialMessageTimeoutsArrayIndex) = m_dSerialMessageTimeouts
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.SerialMessageCRCErrorsArrayIndex) = m_dSerialMessageCRCErrors
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.SerialMessageFailuresArrayIndex) = m_dSerialMessageFailures
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.SerialMessageRateArrayIndex) = m_dSerialMessageRate
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.SchedulerTaskListArrayIndex) = m_strSchedulerTaskList
        ' Values held as demand/actual objects, such as the laser on/off and standby states,
        ' contribute only varActual, while counters, temperatures and calibration values are
        ' copied straight from their fields.
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.LaserOnArrayIndex) = m_booLaserOn.varActual
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.LaserStartupArrayIndex) = m_booLaserStartup
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.LaserOffArrayIndex) = m_booLaserOff.varActual
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.LaserReadyArrayIndex) = m_booLaserInStandby.varActual
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.PointingDiodeOnArrayIndex) = m_PointingDiodeOn.varActual
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.RemoteControlOnArrayIndex) = m_booRemoteControlOn.varActual

        ' if these are short, must be converted to object
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.ProcessingModeArrayIndex) = m_intProcessingMode.varActual

        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.LaserPowerArrayIndex) = m_intLaserPower
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.LaserEnergy1ArrayIndex) = m_sfLaserEnergy1
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.LaserEnergy2ArrayIndex) = m_sfLaserEnergy2
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.AlarmNumberArrayIndex) = m_intAlarmNumber
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.NumberOfWarningsArrayIndex) = m_intNumberOfWarnings
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.WarningNumbersArrayIndex) = m_strWarningNumbers
        'Active Parameter Set Variables
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.ActiveParameterSetNumberArrayIndex) = m_intActiveParameterSetNumber.varActual
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.ActiveParameterSetChangedArrayIndex) = m_booActiveParameterSetChanged
        'Process cycle variables
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.ActiveProcessCycleNumberArrayIndex) = m_intActiveProcessCycleNumber.varActual
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.ProcessCycleActiveStateArrayIndex) = m_booProcessCycleActiveState.varActual
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.ProcessCycleWaitStateArrayIndex) = m_booProcessCycleWaitState.varActual
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.ProcessCycleActiveStepNumberArrayIndex) = m_intProcessCycleActiveStepNumber
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.CaseTemperatureArrayIndex) = m_sfCaseTemperature
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.CMSTemperatureArrayIndex) = m_sfCMSTemperature
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.SpareTemperatureArrayIndex) = m_sfSpareTemperature
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.LaserRunSecondsArrayIndex) = m_douLaserRunSeconds
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.DiodeLifeRemainingArrayIndex) = m_sfDiodeLifeRemaining
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.BurstModeSettingArrayIndex) = m_intBurstModeSetting.varActual
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.BurstModeElapsedDurationArrayIndex) = m_intBurstModeElapsedDuration
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.BurstModeRequiredDurationArrayIndex) = m_intBurstModeRequiredDuration.varActual
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.FanSpeedActualArrayIndex) = m_byFanSpeedActual
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.FanSpeedRpmArrayIndex) = m_byFanSpeedRpm
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.ReservedVariableParamValueArrayIndex) = m_ReservedVariableParamValue
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.PowerCalibrationFactorArrayIndex) = m_PowerCalibrationFactor
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.PowerCalibrationOffsetArrayIndex) = m_PowerCalibrationOffset
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.PowerMonitorGainArrayIndex) = m_PowerMonitorGain
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.PowerMonitorOffsetArrayIndex) = m_PowerMonitorOffset
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.TemperatureCompensationGainArrayIndex) = m_TemperatureCompensationGain
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.TemperatureCompensationSetpointArrayIndex) = m_TemperatureCompensationSetpoint
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.TemperatureCompensationFourTempsArrayIndex) = m_TemperatureCompensationFourTemps
        m_varStatusReport(FLCONST2.LaserConstants.StatusReportArrayIndexes.HighestTempArrayIndex) = m_HighestTemp
        ' The member array itself is returned, not a copy, so a caller that keeps the result will
        ' see it change on the next call.
        Return (m_varStatusReport)

    End Function

    ''' <summary>
    ''' bytSetNumber indexes m_clsParameterSetData directly with no range test here, so the caller
    ''' must pass a number inside that array's bounds; every slot but the last takes varActual, and
    ''' the last takes the set's datLastUpdated.
    ''' </summary>
    Public Function ReadParameterSetReport(ByRef bytLaserNetworkIDNumber As Byte, ByRef bytSetNumber As Byte) As Object


        m_varParameterSetReport(ParameterSetReportArrayIndexes.SaveNameArrayIndex) = m_clsParameterSetData(bytSetNumber).clsSaveName.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.ShapeLibraryIDArrayIndex) = m_clsParameterSetData(bytSetNumber).clsShapeLibraryID.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.MeanPowerTargetArrayIndex) = m_clsParameterSetData(bytSetNumber).clsMeanPowerTarget.varActual   ''MeanPowerTarget
        m_varParameterSetReport(ParameterSetReportArrayIndexes.PeakPowerTargetArrayIndex) = m_clsParameterSetData(bytSetNumber).clsPeakPowerTarget.varActual ''PeakPowerTarget
        m_varParameterSetReport(ParameterSetReportArrayIndexes.EnergyTargetArrayIndex) = m_clsParameterSetData(bytSetNumber).clsEnergyTarget.varActual    ''EnergyTarget
        m_varParameterSetReport(ParameterSetReportArrayIndexes.MeanCurrentDemandArrayIndex) = m_clsParameterSetData(bytSetNumber).clsMeanCurrentDemand.varActual ''MeanDC
        m_varParameterSetReport(ParameterSetReportArrayIndexes.PeakCurrentDemandArrayIndex) = m_clsParameterSetData(bytSetNumber).clsPeakCurrentDemand.varActual ''PeakDC
        m_varParameterSetReport(ParameterSetReportArrayIndexes.ModulationWidthArrayIndex) = m_clsParameterSetData(bytSetNumber).clsModulationWidth.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.ModulationFrequencyArrayIndex) = m_clsParameterSetData(bytSetNumber).clsModulationFrequency.varActual ''FrequencyTarget
        m_varParameterSetReport(ParameterSetReportArrayIndexes.RampUpTimeArrayIndex) = m_clsParameterSetData(bytSetNumber).clsRampUpTime.varActual      ''RampUpPeriod
        m_varParameterSetReport(ParameterSetReportArrayIndexes.RampDownTimeArrayIndex) = m_clsParameterSetData(bytSetNumber).clsRampDownTime.varActual    ''RampDownPeriod
        m_varParameterSetReport(ParameterSetReportArrayIndexes.PeakPropGainArrayIndex) = m_clsParameterSetData(bytSetNumber).clsPeakPropGain.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.PeakIntegGainArrayIndex) = m_clsParameterSetData(bytSetNumber).clsPeakIntegGain.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.PeakDerivGainArrayIndex) = m_clsParameterSetData(bytSetNumber).clsPeakDerivGain.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.MeanPropGainArrayIndex) = m_clsParameterSetData(bytSetNumber).clsMeanPropGain.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.MeanIntegGainArrayIndex) = m_clsParameterSetData(bytSetNumber).clsMeanIntegGain.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.MeanDerivGainArrayIndex) = m_clsParameterSetData(bytSetNumber).clsMeanDerivGain.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.HighPowerTripArrayIndex) = m_clsParameterSetData(bytSetNumber).clsHighPowerTrip.varActual ''HighPowerTripLevel
        m_varParameterSetReport(ParameterSetReportArrayIndexes.LowPowerTripArrayIndex) = m_clsParameterSetData(bytSetNumber).clsLowPowerTrip.varActual  ''LowPowerTripLevel
        m_varParameterSetReport(ParameterSetReportArrayIndexes.ExternalVariModeArrayIndex) = m_clsParameterSetData(bytSetNumber).clsExternalVariMode.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.ExternalPowerControlEnabledArrayIndex) = m_clsParameterSetData(bytSetNumber).clsExternalPowerControlEnabled.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.ExternalTriggerEnabledArrayIndex) = m_clsParameterSetData(bytSetNumber).clsExternalTriggerEnabled.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.VariModeArrayIndex) = m_clsParameterSetData(bytSetNumber).clsVariMode.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.ExternalPowerControlModeArrayIndex) = m_clsParameterSetData(bytSetNumber).clsExternalPowerControlMode.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.ExternalTriggerModeArrayIndex) = m_clsParameterSetData(bytSetNumber).clsExternalTriggerMode.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.FibrePierceEnabledArrayIndex) = m_clsParameterSetData(bytSetNumber).clsFibrePierceEnabled.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.ExternalSimmerModeArrayIndex) = m_clsParameterSetData(bytSetNumber).clsExternalSimmerMode.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.SimmerModeArrayIndex) = m_clsParameterSetData(bytSetNumber).clsSimmerMode.varActual
        m_varParameterSetReport(ParameterSetReportArrayIndexes.ParameterSetChangeRampTimeArrayIndex) = m_clsParameterSetData(bytSetNumber).clsParameterSetChangeRampTime.varActual
        'this column is not associated with a function...no command to actual so not being used
        m_varParameterSetReport(ParameterSetReportArrayIndexes.ParameterSetLastUpdateTimeArrayIndex) = m_clsParameterSetData(bytSetNumber).datLastUpdated

        ' As with the status report, the shared member array is returned and is refilled by the
        ' next call for any set number.
        Return (m_varParameterSetReport)


    End Function

    ''' <summary>
    ''' Fills the process cycle report only when the network ID is at most 1 and the cycle number is
    ''' at most 50; otherwise nothing is written and the array is returned holding whatever the
    ''' previous call left in it.
    ''' </summary>
    Public Function ReadProcessCycleReport(ByRef bytLaserNetworkIDNumber As Byte, ByRef bytCycleNumber As Byte) As Object
        'This function reads and returns the specified process cycle report
        Dim intStep As Short
        'Bounds Test
        If bytLaserNetworkIDNumber <= 1 And bytCycleNumber <= 50 Then
            ' Slots 0 to 3 hold the cycle header: name, step count, in-use flag and last update
            ' time.
            m_varProcessCycleReport(0) = m_clsProcessCycleData(bytCycleNumber).CycleName.varActual
            m_varProcessCycleReport(1) = m_clsProcessCycleData(bytCycleNumber).NumberOfSteps.varActual
            m_varProcessCycleReport(2) = m_clsProcessCycleData(bytCycleNumber).InUse.varActual
            m_varProcessCycleReport(3) = m_clsProcessCycleData(bytCycleNumber).datLastUpdated

            ' The step count is converted from varActual to Short, so a count of zero or less
            ' skips the loop and leaves only the header filled.
            For intStep = 1 To CType(m_clsProcessCycleData(bytCycleNumber).NumberOfSteps.varActual, Short)
                ' Each step takes four consecutive slots starting at 4 times the step number minus
                ' 1; for example step 2 fills slots 7 to 10 with parameter set number, output
                ' mode, auto-step flag and output data.
                m_varProcessCycleReport((intStep * 4) - 1) = m_clsProcessCycleData(bytCycleNumber)(intStep).ParameterSetNumber.varActual
                m_varProcessCycleReport(intStep * 4) = m_clsProcessCycleData(bytCycleNumber)(intStep).OutputMode.varActual
                m_varProcessCycleReport((intStep * 4) + 1) = m_clsProcessCycleData(bytCycleNumber)(intStep).AutoStep.varActual
                m_varProcessCycleReport((intStep * 4) + 2) = m_clsProcessCycleData(bytCycleNumber)(intStep).OutputData.varActual
            Next intStep
        End If
        'Return the process cycle report
        Return m_varProcessCycleReport
    End Function

    ''' <summary>
    ''' The shape number must lie from 0 to 59 and the network ID must be at most 1; because a Byte
    ''' is never negative, only the upper limit can fail, and a failing test returns Nothing instead
    ''' of the array.
    ''' </summary>
    Public Function ReadLibraryShapeReport(ByRef bytLaserNetworkIDNumber As Byte, ByRef bytShapeNumber As Byte) As Object()
        'This function reads and returns the specified library shape report
        Dim intSegment As Short

        'Bounds Test
        If bytLaserNetworkIDNumber <= 1 And bytShapeNumber >= 0 And bytShapeNumber <= 59 Then
            'Write Values to report array
            m_varLibraryShapeReport(0) = m_clsLibraryShape(bytShapeNumber).ShapeName.varActual

            'set demand value equal to actual
            m_clsLibraryShape(bytShapeNumber).ShapeName.varDemand = m_clsLibraryShape(bytShapeNumber).ShapeName.varActual

            ' Each value read into the report also has its varDemand overwritten with varActual,
            ' so reading a shape replaces any demand value that was set on it earlier.
            m_varLibraryShapeReport(1) = m_clsLibraryShape(bytShapeNumber).NumberOfSegments.varActual

            'set demand value equal to actual
            m_clsLibraryShape(bytShapeNumber).NumberOfSegments.varDemand = m_clsLibraryShape(bytShapeNumber).NumberOfSegments.varActual

            m_varLibraryShapeReport(2) = m_clsLibraryShape(bytShapeNumber).InUse.varActual

            'set demand value equal to actual
            m_clsLibraryShape(bytShapeNumber).InUse.varDemand = m_clsLibraryShape(bytShapeNumber).InUse.varActual

            m_varLibraryShapeReport(3) = m_clsLibraryShape(bytShapeNumber).datLastUpdated

            m_clsLibraryShape(bytShapeNumber).datLastUpdated = m_clsLibraryShape(bytShapeNumber).datLastUpdated

            'loop through the shape segments

            For intSegment = 1 To CType(m_clsLibraryShape(bytShapeNumber).NumberOfSegments.varActual, Short)

                ' Segment n fills slots 2n+1 and 2n+2 with end point and duration; for example
                ' segment 2 fills slots 5 and 6, and segment 3 fills 7 and 8.
                m_varLibraryShapeReport((intSegment * 2) + 1) = m_clsLibraryShape(bytShapeNumber)(intSegment).SegmentEndPoint.varActual
                'Assisgn Value to demand.
                m_clsLibraryShape(bytShapeNumber)(intSegment).SegmentEndPoint.varDemand = m_clsLibraryShape(bytShapeNumber)(intSegment).SegmentEndPoint.varActual
                m_varLibraryShapeReport((intSegment * 2) + 2) = m_clsLibraryShape(bytShapeNumber)(intSegment).SegmentDuration.varActual
                'Assisgn Value to demand.
                m_clsLibraryShape(bytShapeNumber)(intSegment).SegmentDuration.varDemand = m_clsLibraryShape(bytShapeNumber)(intSegment).SegmentDuration.varActual

            Next intSegment
            ' Returns the shared member array, so the next shape read overwrites these contents.
            Return (m_varLibraryShapeReport)
        Else
            ' Callers must test for Nothing before indexing the result, since out-of-range
            ' arguments produce no array.
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Any card number above 1 becomes 1 and is written back to the caller through ByRef, while 0
    ''' and 1 pass through; for example 3 is read as card 1.
    ''' </summary>
    Public Function ReadFLCCControlCardReport(ByRef bytLaserNetworkIDNumber As Byte, ByRef bytCardNumber As Byte) As Object
        'This routine builds the FLCC Control Card Report
        'The FLCM card number is added to the message if other than card 1
        'so that the host can automatically reconise that more chan  one
        'FLCM card is installed.
        If bytCardNumber > 1 Then bytCardNumber = 1
        'Copy the FLCC version information into the FLCC versions Report Variable
        m_varFLCCControlCardReport(FLCONST2.LaserConstants.FLCCControlCardReportArrayIndexes.FLCCHardwareRevArrayIndex) = m_FLCC_Hardware_Rev(bytCardNumber)
        ' The firmware entries are objects whose strVersion text is reported, while the hardware
        ' revision is stored and copied as a plain value.
        m_varFLCCControlCardReport(FLCONST2.LaserConstants.FLCCControlCardReportArrayIndexes.FLCCDSPSoftwareArrayIndex) = m_FLCC_DSP_Software(bytCardNumber).strVersion
        m_varFLCCControlCardReport(FLCONST2.LaserConstants.FLCCControlCardReportArrayIndexes.FLCCFPGASoftwareArrayIndex) = m_FLCC_FPGA_Software(bytCardNumber).strVersion
        m_varFLCCControlCardReport(FLCONST2.LaserConstants.FLCCControlCardReportArrayIndexes.FLCCInterlockPLD1SoftwareArrayIndex) = m_FLCC_InterlockPLD1_Software(bytCardNumber).strVersion
        m_varFLCCControlCardReport(FLCONST2.LaserConstants.FLCCControlCardReportArrayIndexes.FLCCInterlockPLD2SoftwareArrayIndex) = m_FLCC_InterlockPLD2_Software(bytCardNumber).strVersion
        m_varFLCCControlCardReport(FLCONST2.LaserConstants.FLCCControlCardReportArrayIndexes.FLCCDecodePLDSoftwareArrayIndex) = m_FLCC_DecodePLD_Software(bytCardNumber).strVersion
        m_varFLCCControlCardReport(FLCONST2.LaserConstants.FLCCControlCardReportArrayIndexes.FLCCFlashMemoryDeviceArrayIndex) = m_FLCC_FlashMemory(bytCardNumber).strVersion
        'Return the report
        Return m_varFLCCControlCardReport
    End Function

    ''' <summary>
    ''' Card numbers above 6 are reset to 1 and written back through ByRef, so 7 becomes 1 while 6
    ''' is kept; the FLCM arrays therefore need an element at index 6.
    ''' </summary>
    Public Function ReadFLCMControlCardReport(ByRef bytLaserNetworkIDNumber As Byte, ByRef bytCardNumber As Byte) As Object
        'This routine builds the FLCM Control Card Report
        'The FLCM card number is added to the message if other than card 1
        'so that the host can automatically reconise that more chan  one

        'FLCM card is installed.
        If bytCardNumber > 6 Then bytCardNumber = 1
        'Copy the FLCM version information into the FLCM versions Report Variable
        m_varFLCMControlCardReport(FLCONST2.LaserConstants.FLCMControlCardReportArrayIndexes.FLCMHardwareRevArrayIndex) = m_FLCM_Hardware_Rev(bytCardNumber)
        m_varFLCMControlCardReport(FLCONST2.LaserConstants.FLCMControlCardReportArrayIndexes.FLCMPICSoftwareArrayIndex) = m_FLCM_PIC_Software(bytCardNumber).strVersion
        'Return the report
        Return m_varFLCMControlCardReport
    End Function

    ''' <summary>
    ''' Card numbers above 31 are clamped to 1, and this is also written back through ByRef. Both
    ''' MELRADEX arrays are read at indices 0 to 31, so they need at least 32 elements.
    ''' </summary>
    Public Function ReadLaserModuleCardReport(ByRef bytLaserNetworkIDNumber As Byte, ByRef bytCardNumber As Byte) As Object
        'This routine builds the Laser Module Card Report
        'The card number is added to the message if other than card 1
        'so that the host can automatically reconise that more chan  one
        'laser module is installed.
        If bytCardNumber > 31 Then bytCardNumber = 1
        'Copy the MELRADEX Sw/HW version information into the versions message
        m_varLaserModuleCardReport(FLCONST2.LaserConstants.LaserModuleReportArrayIndex.LaserModuleSwArrayIndex) = m_MELRADEX_SwVersion(bytCardNumber)
        ' The serial number is placed in the hardware slot of the report, beside the software
        ' version.
        m_varLaserModuleCardReport(FLCONST2.LaserConstants.LaserModuleReportArrayIndex.LaserModuleHwArrayIndex) = m_MELRADEX_SerialNum(bytCardNumber)
        'Return the report
        Return m_varLaserModuleCardReport
    End Function


    ''' <summary>
    ''' Reads through the ReservedVariableParamValue property, while the status report copies the
    ''' m_ReservedVariableParamValue field directly.
    ''' </summary>
    Public Function ReadReservedVariableZoneParameter() As Double
        'Return the report
        Return ReservedVariableParamValue
    End Function

    ''' <summary>
    ''' Each comms setting is held as a demand/actual object and only its varActual value enters the
    ''' report, in the positions given by CommsConfigReportArrayIndexes.
    ''' </summary>
    Public Function ReadCommunicationsConfigurationReport(ByRef bytLaserNetworkIDNumber As Byte) As Object
        'This function build the Communications Configuration Status Report
        'Comms Watchdog Variables

        m_varCommunicationsConfigurationReport(FLCONST2.LaserConstants.CommsConfigReportArrayIndexes.SerialWatchdogEnabledStateArrayIndex) = m_booSerialWatchdogEnabledState.varActual
        m_varCommunicationsConfigurationReport(FLCONST2.LaserConstants.CommsConfigReportArrayIndexes.SerialWatchdogTimeoutPeriodArrayIndex) = m_bySerialWatchdogTimeoutPeriod.varActual
        m_varCommunicationsConfigurationReport(FLCONST2.LaserConstants.CommsConfigReportArrayIndexes.TCPIPWatchdogEnabledStateArrayIndex) = m_booTCPIPWatchdogEnabledState.varActual
        m_varCommunicationsConfigurationReport(FLCONST2.LaserConstants.CommsConfigReportArrayIndexes.TCPIPWatchdogTimeoutPeriodArrayIndex) = m_byTCPIPWatchdogTimeoutPeriod.varActual
        m_varCommunicationsConfigurationReport(FLCONST2.LaserConstants.CommsConfigReportArrayIndexes.TCPIPAddressModeArrayIndex) = m_intTCPIPAddressMode.varActual
        m_varCommunicationsConfigurationReport(FLCONST2.LaserConstants.CommsConfigReportArrayIndexes.TCPIPFixedModeAddressArrayIndex) = m_strTCPIPFixedModeAddress.varActual
        m_varCommunicationsConfigurationReport(FLCONST2.LaserConstants.CommsConfigReportArrayIndexes.TCPIPSubnetMaskArrayIndex) = m_strTCPIPSubnetMask.varActual
        m_varCommunicationsConfigurationReport(FLCONST2.LaserConstants.CommsConfigReportArrayIndexes.TCPIPDefaultGatewayArrayIndex) = m_strTCPIPDefaultGateway.varActual
        m_varCommunicationsConfigurationReport(FLCONST2.LaserConstants.CommsConfigReportArrayIndexes.TCPIPHostPortAddress1ArrayIndex) = m_intTCPIPHostPortAddress1.varActual
        'Return the report
        Return m_varCommunicationsConfigurationReport
    End Function

    ''' <summary>
    ''' Copies the first m_intMemoryReadBlockLength words of the last memory read into the shared
    ''' report array; slots beyond that length keep values from earlier, longer reads.
    ''' </summary>
    Public Function ReadMemoryBlockReport(ByRef bytLaserNetworkIDNumber As Byte) As Object
        'This function builds the Read Memeory Block report.
        Dim i As Short

        ' A length of zero skips the loop, and because the counter is a Short the length must stay
        ' within Short's range; the report array must hold at least that many slots.
        For i = 0 To (m_intMemoryReadBlockLength - 1)
            m_varReadMemoryBlockReport(i) = m_intMemoryReadBlockData(i)
        Next i

        'Send Report...Get the Hell outta here!
        Return (m_varReadMemoryBlockReport)
    End Function

    ''' <summary>
    ''' Unlike the other reports, a new array is built on each call, so results from earlier calls
    ''' are not overwritten.
    ''' </summary>
    Public Function ReadPxMemoryBlockReport(ByRef bytLaserNetworkIDNumber As Byte) As Object
        'This function builds the Read Memeory Block report.

        'returns 5 arrays at once in one object.
        Dim i As Short
        Dim intP1Length As Integer = Me.GetMemP1Length()
        Dim intP2Length As Integer = Me.GetMemP2Length()
        Dim intP3Length As Integer = Me.GetMemP3Length()
        Dim intP4Length As Integer = Me.GetMemP4Length()
        Dim intP5Length As Integer = Me.GetMemP5Length()
        ' The array is sized to the total of the five lengths; if all five are zero the bound is
        ' -1, which gives an empty array.
        Dim varReport(intP1Length + intP2Length + intP3Length + intP4Length + intP5Length - 1) As Object

        ' A combined length below 5 returns Nothing instead of a partial report.
        If intP1Length + intP2Length + intP3Length + intP4Length + intP5Length >= 5 Then

            For i = 0 To (intP1Length - 1)
                varReport(i) = m_intMemoryP1ReadBlockData(i)
            Next i

            ' Each block starts where the previous one ends; for lengths 2, 3, 1, 0 and 4, P1
            ' fills 0 to 1, P2 fills 2 to 4, P3 fills 5, P4 adds nothing and P5 fills 6 to 9.
            For i = intP1Length To (intP1Length + intP2Length - 1)
                varReport(i) = m_intMemoryP2ReadBlockData(i - intP1Length)
            Next i

            For i = (intP1Length + intP2Length) To (intP1Length + intP2Length + intP3Length - 1)
                varReport(i) = m_intMemoryP3ReadBlockData(i - (intP1Length + intP2Length))
            Next i

            For i = (intP1Length + intP2Length + intP3Length) To (intP1Length + intP2Length + intP3Length + intP4Length - 1)
                varReport(i) = m_intMemoryP4ReadBlockData(i - (intP1Length + intP2Length + intP3Length))
            Next i

            For i = (intP1Length + intP2Length + intP3Length + intP4Length) To (intP1Length + intP2Length + intP3Length + intP4Length + intP5Length - 1)
                varReport(i) = m_intMemoryP5ReadBlockData(i - (intP1Length + intP2Length + intP3Length + intP4Length))
            Next i
        Else
            ' Callers must check for Nothing, since a short total gives no array at all.
            varReport = Nothing
        End If

        Return varReport
    End Function


#End Region

End Class
