Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDiodeOnTimeTotal_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDiodeOnTimeTotal_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDiodeRunTimes_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDiodeRunTimes_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDiodeTemperature_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDiodeTemperature_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Label1_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Label1_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labFan_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labFan_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labFan_T_Not_Fitted() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labFan_T_Not_Fitted", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labFanRunOnTime_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labFanRunOnTime_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labFanSpeedTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labFanSpeedTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labFanVal_T_Fitted() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labFanVal_T_Fitted", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labFibrePierceSF_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labFibrePierceSF_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labFibrePierceSFVal_T_Disabled() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labFibrePierceSFVal_T_Disabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labFrequency_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labFrequency_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labHiCaseTempAlarm_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labHiCaseTempAlarm_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labHiCaseTempWarning_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labHiCaseTempWarning_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labHiDiodeTempAlarm_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labHiDiodeTempAlarm_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labHiDiodeTempWarning_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labHiDiodeTempWarning_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labHiSpareTempAlarm_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labHiSpareTempAlarm_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labHiSpareTempWarning_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labHiSpareTempWarning_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labInitDiodeCalibrationGradient_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labInitDiodeCalibrationGradient_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labInitDiodeCalibrationIntercept_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labInitDiodeCalibrationIntercept_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labInitialCalibration_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labInitialCalibration_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labInitialValues_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labInitialValues_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labInitMaximumDiodeCurrent_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labInitMaximumDiodeCurrent_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLaserCooling_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLaserCooling_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLaserCoolingSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLaserCoolingSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLaserDefinition_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLaserDefinition_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLaserDefinitionSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLaserDefinitionSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLaserLimits_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLaserLimits_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLaserLimitsSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLaserLimitsSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLaserName_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLaserName_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLaserOnTime_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLaserOnTime_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLaserStyle_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLaserStyle_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLastCalibration_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLastCalibration_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLastCalibrationDate_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLastCalibrationDate_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLastCalibrationDateVal_T_Not_Logged() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLastCalibrationDateVal_T_Not_Logged", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labLastValues_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labLastValues_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMACAddress_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMACAddress_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMaxFanSpeedTemp_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMaxFanSpeedTemp_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMaxPower_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMaxPower_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMinFanSpeedTemp_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMinFanSpeedTemp_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulator_T_Modulator_1() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulator_T_Modulator_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulator_T_Modulator_2() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulator_T_Modulator_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulatorAddress_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulatorAddress_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulatorEarthTrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulatorEarthTrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulatorEarthTripVal_T_Tripped() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulatorEarthTripVal_T_Tripped", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulatorEnabledState_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulatorEnabledState_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulatorEnabledStateVal_T_Disabled() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulatorEnabledStateVal_T_Disabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulatorEnabledStateVal_T_Enabled() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulatorEnabledStateVal_T_Enabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulatorMeanPowerTrip_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulatorMeanPowerTrip_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulatorMeanPowerTripVal_T_Tripped() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulatorMeanPowerTripVal_T_Tripped", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulatorOverTemperature_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulatorOverTemperature_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulatorOverTemperatureVal_T_Tripped() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulatorOverTemperatureVal_T_Tripped", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulatorSeparator_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulatorSeparator_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labModulatorType_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labModulatorType_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel10Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel10Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel11Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel11Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel12Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel12Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel13Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel13Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel1Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel1Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel2Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel2Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel3Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel3Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel4Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel4Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel5Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel5Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel6Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel6Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel7Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel7Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel8Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel8Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitorChannel9Title_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitorChannel9Title_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labMonitors_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labMonitors_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labNoData_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labNoData_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labNumberModulators_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labNumberModulators_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labOutputPowerHeadroom_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labOutputPowerHeadroom_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labOutputThreshold_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labOutputThreshold_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labPeakCurrent_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labPeakCurrent_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labPhaseDelay_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labPhaseDelay_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labrMaxCurrent_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labrMaxCurrent_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labSafeModeRecoveryCount_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labSafeModeRecoveryCount_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labSampleCount_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labSampleCount_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labSamplePeriod_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labSamplePeriod_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labSegmentCount_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labSegmentCount_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labSegmentSize_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labSegmentSize_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labSerialNumber_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labSerialNumber_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labSystemOnTime_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labSystemOnTime_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labTargetPower_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labTargetPower_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labThreshold_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labThreshold_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labTimers_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labTimers_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labTotals_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labTotals_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labWarningLevel_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labWarningLevel_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labWarningTime_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labWarningTime_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labWidth_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_labWidth_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Laser() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_LaserCooling() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_LaserCooling", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_LaserDefinition() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_LaserDefinition", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_LaserLimits() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_LaserLimits", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Limits() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Limits", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_MCIF() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_MCIF", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Modulator() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Modulator", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Modulator1() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Modulator1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Modulator2() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Modulator2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Modulators() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Modulators", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslAction_PauseTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslAction_PauseTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslAction_StartTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslAction_StartTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslAction_StopTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslAction_StopTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslAction_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslAction_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslFile_Print_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslFile_Print_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslFile_Save_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslFile_Save_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslFile_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslFile_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslView_AdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslView_AdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslView_CharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslView_CharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslView_CommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslView_CommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslView_CycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslView_CycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslView_InterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslView_InterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslView_MachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslView_MachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslView_PowerTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslView_PowerTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslView_SoakTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslView_SoakTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslView_SoftwareVersions_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslView_SoftwareVersions_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_mslView_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_mslView_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Pow() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Pow", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Print() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Print", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_PrintData() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_PrintData", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_ProtectionSystems() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_ProtectionSystems", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Run_Time___() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Run_Time___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Seconds() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Seconds", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Segment() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Segment", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Segment___() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Segment___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Soak() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Soak", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Soft() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_Soft", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_StopTest() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_StopTest", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnAdvancedDiagnostics_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnAdvancedDiagnostics_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnAdvancedDiagnostics_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnAdvancedDiagnostics_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnCharacterisationTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnCharacterisationTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnCharacterisationTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnCharacterisationTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnCommunicationsMonitor_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnCommunicationsMonitor_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnCommunicationsMonitor_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnCommunicationsMonitor_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnCycleTest_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnCycleTest_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnCycleTest_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnCycleTest_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnInterlockStatus_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnInterlockStatus_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnInterlockStatus_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnInterlockStatus_TTT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnMachineInterface_T() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnMachineInterface_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_tslbtnMachineInterface_TTT() As String
            Get
                Return ResourceManager.GetString("rs_frmAdvancedDiagnostics_tslbtnMachineInterface_TTT", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
