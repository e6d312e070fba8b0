Option Strict On
Option Explicit On

Namespace My.Resources
    
    Partial Public Class FiberViewResource
        
        Public Shared ReadOnly Property rs_Edit() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Edit", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EditingSet() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EditingSet", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EmergencyStopFault() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EmergencyStopFault", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EmergencyStopPressed() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EmergencyStopPressed", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EmissionIndicator() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EmissionIndicator", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EmitTime() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EmitTime", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Emitting() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Emitting", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Enable() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Enable", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Enable_Input_State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Enable_Input_State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Enable_Modulator() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Enable_Modulator", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Enable_State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Enable_State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Enabled() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Enabled", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnabledDriverVoltagePresentNoAlarms() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnabledDriverVoltagePresentNoAlarms", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnableDriversNeg() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnableDriversNeg", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnableDriversPos() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnableDriversPos", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnableLineCycleRequired() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnableLineCycleRequired", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnableRack1() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnableRack1", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnableRack2() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnableRack2", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnableRack3() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnableRack3", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnableReducedPowerMode() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnableReducedPowerMode", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnableSignalNotPresent() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnableSignalNotPresent", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EndTime() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EndTime", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnergyInJoulesSymbol() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnergyInJoulesSymbol", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnergyResolution() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnergyResolution", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnergyWarning() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnergyWarning", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EngineeringFunctions() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EngineeringFunctions", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_English() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_English", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnterAccessLevelPasscode() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnterAccessLevelPasscode", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnterModuleAddress() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnterModuleAddress", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnterPasscode() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnterPasscode", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EntryType() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EntryType", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EnvironmentalAnalogueMonitors() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EnvironmentalAnalogueMonitors", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EPC() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EPC", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ErasingMemory() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ErasingMemory", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Error() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Error", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ErrorCode() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ErrorCode", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ErrorCount() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ErrorCount", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ErrorCreatingTheLogFile() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ErrorCreatingTheLogFile", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ErrorString() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ErrorString", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_EthernetSearchEnabled() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_EthernetSearchEnabled", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_1() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_1", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_100() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_100", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_101() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_101", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_102() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_102", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_103() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_103", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_105() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_105", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_106() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_106", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_107() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_107", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_108() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_108", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_111() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_111", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_112() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_112", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_2() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_2", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_200() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_200", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_3() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_3", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_300() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_300", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_301() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_301", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_310() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_310", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_311() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_311", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_4() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_4", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_402() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_402", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_403() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_403", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_404() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_404", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_405() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_405", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_5() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_5", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Event_6() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Event_6", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExceptionError() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExceptionError", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Exit() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Exit", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExpiredTime() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExpiredTime", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Export() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Export", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExtendedPerformanceRange() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExtendedPerformanceRange", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_external() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_external", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExternalCalibrationDigiPot() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExternalCalibrationDigiPot", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExternalCalibrationOffset() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExternalCalibrationOffset", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExternalCalibrationValueAltered() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExternalCalibrationValueAltered", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExternalInterlockResetState() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExternalInterlockResetState", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExternalModulatorsFitted() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExternalModulatorsFitted", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExternalPulseSetPoint() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExternalPulseSetPoint", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExternalSetpoint() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExternalSetpoint", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExtOnRequest() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExtOnRequest", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExtSupplyEnable() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExtSupplyEnable", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExtSwitch1State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExtSwitch1State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExtSwitch2State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExtSwitch2State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExtSwitchAlarm() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExtSwitchAlarm", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExtSwitchSequenceWarning() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExtSwitchSequenceWarning", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExtSwitchSupplyAlarm() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExtSwitchSupplyAlarm", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ExtSwitchWarning() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ExtSwitchWarning", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FactoryConfig() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FactoryConfig", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FailedToOpenSerialPort() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FailedToOpenSerialPort", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Fan1State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Fan1State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Fan2State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Fan2State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Fan3State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Fan3State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Fan4State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Fan4State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Fan5State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Fan5State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Fan6State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Fan6State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Fan7State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Fan7State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Fan8State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Fan8State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Fan9State() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Fan9State", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_fanDemand() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_fanDemand", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FanFailed() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FanFailed", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FanFault() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FanFault", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FanFitted() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FanFitted", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FanMonitor() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FanMonitor", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FanPWMValue() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FanPWMValue", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FanSpeed() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FanSpeed", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Fault() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Fault", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_fault_code() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_fault_code", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Fault_Output() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Fault_Output", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FaultStatusToolTip() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FaultStatusToolTip", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FCMS_Voltage() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FCMS_Voltage", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FCMSAlarm() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FCMSAlarm", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FCMSInterlock() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FCMSInterlock", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FCMSState() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FCMSState", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FCMSWarning() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FCMSWarning", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FeatureNotAvailable() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FeatureNotAvailable", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FFSInterlock() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FFSInterlock", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FibreFailure() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FibreFailure", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FibreTempState() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FibreTempState", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FibreTempWarning() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FibreTempWarning", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_File() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_File", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_File_Name_Click_To_Open() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_File_Name_Click_To_Open", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Filename() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Filename", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FileSelection() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FileSelection", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FilesSelected() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FilesSelected", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Filter() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Filter", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FirmwareVersion() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FirmwareVersion", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FirstPulseEqualisation() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FirstPulseEqualisation", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Flash() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Flash", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FloatWindow() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FloatWindow", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_ForFasterSearchCriteria() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_ForFasterSearchCriteria", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_Fpe() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_Fpe", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FpeEqualisationControl() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FpeEqualisationControl", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_FpeMethod() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_FpeMethod", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAbout_frmAbout_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAbout_frmAbout_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAbout_LabelCopyright_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAbout_LabelCopyright_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAbout_LabelProductName_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAbout_LabelProductName_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAbout_LabelVersion_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAbout_LabelVersion_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics__sec() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics__sec", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Action() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_Action", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_btnManualFanSpeedSet_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_btnManualFanSpeedSet_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_BurnBack() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_BurnBack", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_BurnBackProtection() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_BurnBackProtection", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Char() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_Char", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Com() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_Com", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Cooling() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_Cooling", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Cycle() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_Cycle", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Definition() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_Definition", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Diags() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_Diags", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_File() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_File", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_frmAdvancedDiagnostics_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_frmAdvancedDiagnostics_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_frmAdvancedDiagnostics_T_Advanced_Diagnostics() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_frmAdvancedDiagnostics_T_Advanced_Diagnostics", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_frmAdvancedDiagnostics_T_FiberView___Advanced_Diagnostics() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_frmAdvancedDiagnostics_T_FiberView___Advanced_Diagnostics", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_Intlk() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_Intlk", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labAbsAlarm_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labAbsAlarm_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labAbsoluteMaximumDiodeCurrent_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labAbsoluteMaximumDiodeCurrent_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labAbsWarning_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labAbsWarning_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labAlarmLevel_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labAlarmLevel_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labAlarmTime_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labAlarmTime_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labAmps_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labAmps_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBackReflectionProtection_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBackReflectionProtection_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBackReflectionProtectionEnable_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBackReflectionProtectionEnable_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBackReflectionProtectionEnableVal_T_Disabled() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBackReflectionProtectionEnableVal_T_Disabled", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBackReflectionProtectionEnableVal_T_Enabled() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBackReflectionProtectionEnableVal_T_Enabled", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBackReflectionProtectionSeparator_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBackReflectionProtectionSeparator_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBackstopAlarmLevel_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBackstopAlarmLevel_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBackstopAlarmTime_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBackstopAlarmTime_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBurnBackProtection_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBurnBackProtection_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBurnBackProtectionEnable_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBurnBackProtectionEnable_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBurnBackProtectionEnableVal_T_Disabled() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBurnBackProtectionEnableVal_T_Disabled", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBurnBackProtectionEnableVal_T_Enabled() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBurnBackProtectionEnableVal_T_Enabled", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBurnBackProtectionSeparator_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBurnBackProtectionSeparator_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBurnBackState_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBurnBackState_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labBurnBackStateVal_T_Tripped() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labBurnBackStateVal_T_Tripped", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labCalibrationHistory_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labCalibrationHistory_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labCalibrationHistorySeparator_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labCalibrationHistorySeparator_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labCoolingType_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labCoolingType_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labCurrDiodeCalibrationGradient_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labCurrDiodeCalibrationGradient_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labCurrDiodeCalibrationIntercept_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labCurrDiodeCalibrationIntercept_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labCurrMaximumDiodeCurrent_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labCurrMaximumDiodeCurrent_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDHM1_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDHM1_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDHM2_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDHM2_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDHM3_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDHM3_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDiffAlarm_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDiffAlarm_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDiffWarning_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDiffWarning_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDiodeCurrent_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDiodeCurrent_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDiodeGraphDescription_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDiodeGraphDescription_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDiodeHistory_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDiodeHistory_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDiodeHistory_T_Diode_History_1() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDiodeHistory_T_Diode_History_1", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDiodeHistory_T_Diode_History_2() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDiodeHistory_T_Diode_History_2", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDiodeHistorySeparator_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDiodeHistorySeparator_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rs_frmAdvancedDiagnostics_labDiodeMonitoring_T() As String
            Get
                Return Global.My.Resources.FiberViewResource.ResourceManager.GetString("rs_frmAdvancedDiagnostics_labDiodeMonitoring_T", Global.My.Resources.FiberViewResource.resourceCulture)
            End Get
        End Property
        
    End Class
End Namespace
