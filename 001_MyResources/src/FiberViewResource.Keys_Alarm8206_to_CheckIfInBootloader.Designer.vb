Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_Alarm_8206() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8206", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8207() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8207", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8208() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8208", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8209() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8209", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8210() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8210", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8211() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8211", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8212() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8212", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8213() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8213", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8214() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8214", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8215() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8215", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8216() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8216", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8217() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8217", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8218() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8218", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8219() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8219", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8301() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8301", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8302() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8302", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8303() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8303", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8304() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8304", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8305() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8305", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8306() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8306", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8307() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8307", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8308() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8308", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8309() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8309", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8310() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8310", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8311() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8311", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8312() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8312", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8313() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8313", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8314() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8314", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8315() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8315", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8316() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8316", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8317() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8317", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8318() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8318", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8319() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8319", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8401() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8401", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8402() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8402", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8403() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8403", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8404() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8404", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8405() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8405", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8406() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8406", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8407() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8407", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8408() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8408", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8409() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8409", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8410() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8410", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8411() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8411", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8412() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8412", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8413() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8413", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8414() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8414", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8415() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8415", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8416() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8416", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8417() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8417", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8418() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8418", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8419() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8419", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8501() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8501", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8502() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8502", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8503() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8503", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8504() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8504", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8505() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8505", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8506() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8506", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8507() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8507", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8508() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8508", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8509() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8509", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8510() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8510", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8511() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8511", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8512() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8512", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8513() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8513", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8514() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8514", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8515() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8515", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8516() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8516", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8517() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8517", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8518() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8518", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8519() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8519", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8601() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8601", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8602() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8602", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8603() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8603", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8604() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8604", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8605() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8605", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8606() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8606", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8607() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8607", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8608() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8608", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8609() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8609", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8610() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8610", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8611() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8611", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8612() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8612", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8613() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8613", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8614() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8614", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8615() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8615", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8616() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8616", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8617() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8617", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8618() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8618", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarm_8619() As String
            Get
                Return ResourceManager.GetString("rs_Alarm_8619", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmAuxPowerSupplyVoltageLow() As String
            Get
                Return ResourceManager.GetString("rs_AlarmAuxPowerSupplyVoltageLow", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmBDOOpenorBDOSnapSwitchTriggered() As String
            Get
                Return ResourceManager.GetString("rs_AlarmBDOOpenorBDOSnapSwitchTriggered", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmBDOShortCircuit() As String
            Get
                Return ResourceManager.GetString("rs_AlarmBDOShortCircuit", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmConditionPersists() As String
            Get
                Return ResourceManager.GetString("rs_AlarmConditionPersists", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmDescription() As String
            Get
                Return ResourceManager.GetString("rs_AlarmDescription", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmDriverNegativePowerSupplyFailure() As String
            Get
                Return ResourceManager.GetString("rs_AlarmDriverNegativePowerSupplyFailure", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmDriverPowerDisconnectedDuringEmission() As String
            Get
                Return ResourceManager.GetString("rs_AlarmDriverPowerDisconnectedDuringEmission", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmFibreFailure() As String
            Get
                Return ResourceManager.GetString("rs_AlarmFibreFailure", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmHumidity() As String
            Get
                Return ResourceManager.GetString("rs_AlarmHumidity", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmInternalCommunicationFailure() As String
            Get
                Return ResourceManager.GetString("rs_AlarmInternalCommunicationFailure", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmLimits() As String
            Get
                Return ResourceManager.GetString("rs_AlarmLimits", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmMemoryCorruption() As String
            Get
                Return ResourceManager.GetString("rs_AlarmMemoryCorruption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmPLCPortOutputDriverFault() As String
            Get
                Return ResourceManager.GetString("rs_AlarmPLCPortOutputDriverFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmReset() As String
            Get
                Return ResourceManager.GetString("rs_AlarmReset", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alarms() As String
            Get
                Return ResourceManager.GetString("rs_Alarms", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmsAndWarnings() As String
            Get
                Return ResourceManager.GetString("rs_AlarmsAndWarnings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmSnapSwitch() As String
            Get
                Return ResourceManager.GetString("rs_AlarmSnapSwitch", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmStatePresent() As String
            Get
                Return ResourceManager.GetString("rs_AlarmStatePresent", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmThermistor() As String
            Get
                Return ResourceManager.GetString("rs_AlarmThermistor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmThermistor1() As String
            Get
                Return ResourceManager.GetString("rs_AlarmThermistor1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmThermistor2() As String
            Get
                Return ResourceManager.GetString("rs_AlarmThermistor2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmThermistor3() As String
            Get
                Return ResourceManager.GetString("rs_AlarmThermistor3", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmThermistor4() As String
            Get
                Return ResourceManager.GetString("rs_AlarmThermistor4", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmThermistor5() As String
            Get
                Return ResourceManager.GetString("rs_AlarmThermistor5", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmThermistor6() As String
            Get
                Return ResourceManager.GetString("rs_AlarmThermistor6", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlarmUnexpectedEmissionDetected() As String
            Get
                Return ResourceManager.GetString("rs_AlarmUnexpectedEmissionDetected", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ALERT() As String
            Get
                Return ResourceManager.GetString("rs_ALERT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Alignment() As String
            Get
                Return ResourceManager.GetString("rs_Alignment", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlignmentLaser() As String
            Get
                Return ResourceManager.GetString("rs_AlignmentLaser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlignmentLaserBrightnessAdjusted() As String
            Get
                Return ResourceManager.GetString("rs_AlignmentLaserBrightnessAdjusted", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AlignmentLaserFitted() As String
            Get
                Return ResourceManager.GetString("rs_AlignmentLaserFitted", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_All() As String
            Get
                Return ResourceManager.GetString("rs_All", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Allow_Enable_State() As String
            Get
                Return ResourceManager.GetString("rs_Allow_Enable_State", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AmberLedEmission() As String
            Get
                Return ResourceManager.GetString("rs_AmberLedEmission", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AmbientTemp() As String
            Get
                Return ResourceManager.GetString("rs_AmbientTemp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AmbientTemperature() As String
            Get
                Return ResourceManager.GetString("rs_AmbientTemperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AmbientTemperatureHigh() As String
            Get
                Return ResourceManager.GetString("rs_AmbientTemperatureHigh", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AmbientTemperatureLow() As String
            Get
                Return ResourceManager.GetString("rs_AmbientTemperatureLow", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AmpSupplyVoltages() As String
            Get
                Return ResourceManager.GetString("rs_AmpSupplyVoltages", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Analogue() As String
            Get
                Return ResourceManager.GetString("rs_Analogue", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AnalogueIn() As String
            Get
                Return ResourceManager.GetString("rs_AnalogueIn", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AnalogueMonitors() As String
            Get
                Return ResourceManager.GetString("rs_AnalogueMonitors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Analogues() As String
            Get
                Return ResourceManager.GetString("rs_Analogues", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AnalogueValue() As String
            Get
                Return ResourceManager.GetString("rs_AnalogueValue", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_And() As String
            Get
                Return ResourceManager.GetString("rs_And", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ApplicationEvents_The_application_is_already_running_() As String
            Get
                Return ResourceManager.GetString("rs_ApplicationEvents_The_application_is_already_running_", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AppliesAnOffsetToTheRequestedPowerSignal() As String
            Get
                Return ResourceManager.GetString("rs_AppliesAnOffsetToTheRequestedPowerSignal", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Attempting_recovery_from_safe_mode() As String
            Get
                Return ResourceManager.GetString("rs_Attempting_recovery_from_safe_mode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AttemptSafeModeRecovery() As String
            Get
                Return ResourceManager.GetString("rs_AttemptSafeModeRecovery", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AttemptsToResetAFibreFailureAlarm() As String
            Get
                Return ResourceManager.GetString("rs_AttemptsToResetAFibreFailureAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Auto_Search() As String
            Get
                Return ResourceManager.GetString("rs_Auto_Search", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AutoConnectLastLaser() As String
            Get
                Return ResourceManager.GetString("rs_AutoConnectLastLaser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AutoConnectOneLaser() As String
            Get
                Return ResourceManager.GetString("rs_AutoConnectOneLaser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AutoSearchForModules() As String
            Get
                Return ResourceManager.GetString("rs_AutoSearchForModules", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AuxPowerGood() As String
            Get
                Return ResourceManager.GetString("rs_AuxPowerGood", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_AuxPowerSupplyVoltageLow() As String
            Get
                Return ResourceManager.GetString("rs_AuxPowerSupplyVoltageLow", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Back_Reflection_Fault() As String
            Get
                Return ResourceManager.GetString("rs_Back_Reflection_Fault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BackReflectedPowerMonitor() As String
            Get
                Return ResourceManager.GetString("rs_BackReflectedPowerMonitor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BackReflectionAlarm() As String
            Get
                Return ResourceManager.GetString("rs_BackReflectionAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BackReflectionWarning() As String
            Get
                Return ResourceManager.GetString("rs_BackReflectionWarning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BackToSWDownload() As String
            Get
                Return ResourceManager.GetString("rs_BackToSWDownload", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Base_High_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_Base_High_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Base_Low_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_Base_Low_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BaseTempAlarm() As String
            Get
                Return ResourceManager.GetString("rs_BaseTempAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BaseTempFault() As String
            Get
                Return ResourceManager.GetString("rs_BaseTempFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BatteryState() As String
            Get
                Return ResourceManager.GetString("rs_BatteryState", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BaudRate() As String
            Get
                Return ResourceManager.GetString("rs_BaudRate", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BaudRateSearchEnabled() As String
            Get
                Return ResourceManager.GetString("rs_BaudRateSearchEnabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BbConnector() As String
            Get
                Return ResourceManager.GetString("rs_BbConnector", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BbPin() As String
            Get
                Return ResourceManager.GetString("rs_BbPin", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BDICardEnabled() As String
            Get
                Return ResourceManager.GetString("rs_BDICardEnabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BDOOpenorBDOSnapSwitchTriggered() As String
            Get
                Return ResourceManager.GetString("rs_BDOOpenorBDOSnapSwitchTriggered", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BDOShortCircuit() As String
            Get
                Return ResourceManager.GetString("rs_BDOShortCircuit", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BdoTemperature() As String
            Get
                Return ResourceManager.GetString("rs_BdoTemperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BDOVoltage() As String
            Get
                Return ResourceManager.GetString("rs_BDOVoltage", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BeamDelivery() As String
            Get
                Return ResourceManager.GetString("rs_BeamDelivery", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BeamDeliveryTemp() As String
            Get
                Return ResourceManager.GetString("rs_BeamDeliveryTemp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BeamDeliveryTempAlarm() As String
            Get
                Return ResourceManager.GetString("rs_BeamDeliveryTempAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BeamDeliveryTempFault() As String
            Get
                Return ResourceManager.GetString("rs_BeamDeliveryTempFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Bias() As String
            Get
                Return ResourceManager.GetString("rs_Bias", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BiasLevel() As String
            Get
                Return ResourceManager.GetString("rs_BiasLevel", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BiasLevelForPumpDiodes() As String
            Get
                Return ResourceManager.GetString("rs_BiasLevelForPumpDiodes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Bit() As String
            Get
                Return ResourceManager.GetString("rs_Bit", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_bitrate() As String
            Get
                Return ResourceManager.GetString("rs_bitrate", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BoardRevison() As String
            Get
                Return ResourceManager.GetString("rs_BoardRevison", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BoardVersion1() As String
            Get
                Return ResourceManager.GetString("rs_BoardVersion1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BoardVersion2() As String
            Get
                Return ResourceManager.GetString("rs_BoardVersion2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Bootloader() As String
            Get
                Return ResourceManager.GetString("rs_Bootloader", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BootloaderStateUnknown() As String
            Get
                Return ResourceManager.GetString("rs_BootloaderStateUnknown", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BreakoutBoard() As String
            Get
                Return ResourceManager.GetString("rs_BreakoutBoard", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Brightness() As String
            Get
                Return ResourceManager.GetString("rs_Brightness", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BuildConfiguration() As String
            Get
                Return ResourceManager.GetString("rs_BuildConfiguration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BulkPsuChargeFault() As String
            Get
                Return ResourceManager.GetString("rs_BulkPsuChargeFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BulkPsuDisable() As String
            Get
                Return ResourceManager.GetString("rs_BulkPsuDisable", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BulkPsuDisabled() As String
            Get
                Return ResourceManager.GetString("rs_BulkPsuDisabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BulkPsuDischargeFault() As String
            Get
                Return ResourceManager.GetString("rs_BulkPsuDischargeFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BulkPsuReady() As String
            Get
                Return ResourceManager.GetString("rs_BulkPsuReady", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BulkPsuSafe() As String
            Get
                Return ResourceManager.GetString("rs_BulkPsuSafe", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Burn_Back_Fault() As String
            Get
                Return ResourceManager.GetString("rs_Burn_Back_Fault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Burn_Back_Protection() As String
            Get
                Return ResourceManager.GetString("rs_Burn_Back_Protection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BurstLength() As String
            Get
                Return ResourceManager.GetString("rs_BurstLength", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_BurstModeOutputSetting() As String
            Get
                Return ResourceManager.GetString("rs_BurstModeOutputSetting", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Byte() As String
            Get
                Return ResourceManager.GetString("rs_Byte", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Cabinet() As String
            Get
                Return ResourceManager.GetString("rs_Cabinet", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CabinetCoolingFault() As String
            Get
                Return ResourceManager.GetString("rs_CabinetCoolingFault", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CabinetDoors() As String
            Get
                Return ResourceManager.GetString("rs_CabinetDoors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CabinetDoorsOpen() As String
            Get
                Return ResourceManager.GetString("rs_CabinetDoorsOpen", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CabinetNotReadyForStart() As String
            Get
                Return ResourceManager.GetString("rs_CabinetNotReadyForStart", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CalculateMemoryBlocksToErase() As String
            Get
                Return ResourceManager.GetString("rs_CalculateMemoryBlocksToErase", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Calibration() As String
            Get
                Return ResourceManager.GetString("rs_Calibration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CalibrationFailed() As String
            Get
                Return ResourceManager.GetString("rs_CalibrationFailed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CalibrationRequired() As String
            Get
                Return ResourceManager.GetString("rs_CalibrationRequired", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Cancel() As String
            Get
                Return ResourceManager.GetString("rs_Cancel", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_cancel_and_continue_using_fiberview() As String
            Get
                Return ResourceManager.GetString("rs_cancel_and_continue_using_fiberview", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Cancel_Connection() As String
            Get
                Return ResourceManager.GetString("rs_Cancel_Connection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CancelUpdate() As String
            Get
                Return ResourceManager.GetString("rs_CancelUpdate", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CannotAccessFile() As String
            Get
                Return ResourceManager.GetString("rs_CannotAccessFile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Cased() As String
            Get
                Return ResourceManager.GetString("rs_Cased", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CautionMultiLaserEnv() As String
            Get
                Return ResourceManager.GetString("rs_CautionMultiLaserEnv", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ChangeHistory() As String
            Get
                Return ResourceManager.GetString("rs_ChangeHistory", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ChangeLanguage() As String
            Get
                Return ResourceManager.GetString("rs_ChangeLanguage", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ChannelSafe() As String
            Get
                Return ResourceManager.GetString("rs_ChannelSafe", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_charged() As String
            Get
                Return ResourceManager.GetString("rs_charged", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_CheckIfInBootloader() As String
            Get
                Return ResourceManager.GetString("rs_CheckIfInBootloader", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
