Namespace My.Resources

    Partial Public Class FiberViewResource

        Public Shared ReadOnly Property rs_GreenLedRunning() As String
            Get
                Return ResourceManager.GetString("rs_GreenLedRunning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HasTheCorrectWriteAccess() As String
            Get
                Return ResourceManager.GetString("rs_HasTheCorrectWriteAccess", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_heartbeat() As String
            Get
                Return ResourceManager.GetString("rs_heartbeat", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HeatsinkTemp1() As String
            Get
                Return ResourceManager.GetString("rs_HeatsinkTemp1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HeatsinkTemp2() As String
            Get
                Return ResourceManager.GetString("rs_HeatsinkTemp2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HeatsinkTemp3() As String
            Get
                Return ResourceManager.GetString("rs_HeatsinkTemp3", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HeatsinkTemp4() As String
            Get
                Return ResourceManager.GetString("rs_HeatsinkTemp4", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HeatsinkTempAlarm() As String
            Get
                Return ResourceManager.GetString("rs_HeatsinkTempAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HeatsinkTempWarning() As String
            Get
                Return ResourceManager.GetString("rs_HeatsinkTempWarning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Help() As String
            Get
                Return ResourceManager.GetString("rs_Help", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Hide() As String
            Get
                Return ResourceManager.GetString("rs_Hide", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_High() As String
            Get
                Return ResourceManager.GetString("rs_High", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_high_power_laser() As String
            Get
                Return ResourceManager.GetString("rs_high_power_laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HighAlarm() As String
            Get
                Return ResourceManager.GetString("rs_HighAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HighBpp() As String
            Get
                Return ResourceManager.GetString("rs_HighBpp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HighestTemperature() As String
            Get
                Return ResourceManager.GetString("rs_HighestTemperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HighPowerEnable() As String
            Get
                Return ResourceManager.GetString("rs_HighPowerEnable", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HighSideDriversOK() As String
            Get
                Return ResourceManager.GetString("rs_HighSideDriversOK", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HighWarning() As String
            Get
                Return ResourceManager.GetString("rs_HighWarning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Hours() As String
            Get
                Return ResourceManager.GetString("rs_Hours", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HPFL_Modulator_Number() As String
            Get
                Return ResourceManager.GetString("rs_HPFL_Modulator_Number", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HPFL_Modulator_Status() As String
            Get
                Return ResourceManager.GetString("rs_HPFL_Modulator_Status", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HPFL_Modulators() As String
            Get
                Return ResourceManager.GetString("rs_HPFL_Modulators", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HPFLCoolingRequest() As String
            Get
                Return ResourceManager.GetString("rs_HPFLCoolingRequest", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Humidity() As String
            Get
                Return ResourceManager.GetString("rs_Humidity", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HumidityMonitoring() As String
            Get
                Return ResourceManager.GetString("rs_HumidityMonitoring", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HumidityMonitoringEnabledOrDisabled() As String
            Get
                Return ResourceManager.GetString("rs_HumidityMonitoringEnabledOrDisabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_HumiditySensor() As String
            Get
                Return ResourceManager.GetString("rs_HumiditySensor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Hw() As String
            Get
                Return ResourceManager.GetString("rs_Hw", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_I2CDevices() As String
            Get
                Return ResourceManager.GetString("rs_I2CDevices", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_IAgree() As String
            Get
                Return ResourceManager.GetString("rs_IAgree", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ID() As String
            Get
                Return ResourceManager.GetString("rs_ID", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_IDisagree() As String
            Get
                Return ResourceManager.GetString("rs_IDisagree", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Idle() As String
            Get
                Return ResourceManager.GetString("rs_Idle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_IForInfoOnly() As String
            Get
                Return ResourceManager.GetString("rs_IForInfoOnly", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_IgnoreCommunicationErrors() As String
            Get
                Return ResourceManager.GetString("rs_IgnoreCommunicationErrors", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_In() As String
            Get
                Return ResourceManager.GetString("rs_In", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_In_Use() As String
            Get
                Return ResourceManager.GetString("rs_In_Use", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InadequateAccessLevel() As String
            Get
                Return ResourceManager.GetString("rs_InadequateAccessLevel", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_IncorrectLaserId() As String
            Get
                Return ResourceManager.GetString("rs_IncorrectLaserId", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Increase() As String
            Get
                Return ResourceManager.GetString("rs_Increase", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Index() As String
            Get
                Return ResourceManager.GetString("rs_Index", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Information() As String
            Get
                Return ResourceManager.GetString("rs_Information", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Initialise() As String
            Get
                Return ResourceManager.GetString("rs_Initialise", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InletWaterTemp() As String
            Get
                Return ResourceManager.GetString("rs_InletWaterTemp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InletWaterTemperature() As String
            Get
                Return ResourceManager.GetString("rs_InletWaterTemperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InletWaterTemperatureHigh() As String
            Get
                Return ResourceManager.GetString("rs_InletWaterTemperatureHigh", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InletWaterTemperatureLow() As String
            Get
                Return ResourceManager.GetString("rs_InletWaterTemperatureLow", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Interlock_Reset() As String
            Get
                Return ResourceManager.GetString("rs_Interlock_Reset", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Interlocks() As String
            Get
                Return ResourceManager.GetString("rs_Interlocks", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_internal() As String
            Get
                Return ResourceManager.GetString("rs_internal", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InternalBDOMonitoringEnabled() As String
            Get
                Return ResourceManager.GetString("rs_InternalBDOMonitoringEnabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InternalCalibrationOffset() As String
            Get
                Return ResourceManager.GetString("rs_InternalCalibrationOffset", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InternalCalibrationValueAltered() As String
            Get
                Return ResourceManager.GetString("rs_InternalCalibrationValueAltered", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InternalCommsError() As String
            Get
                Return ResourceManager.GetString("rs_InternalCommsError", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InternalCommsFailure() As String
            Get
                Return ResourceManager.GetString("rs_InternalCommsFailure", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InternalExternalSetpointSelect() As String
            Get
                Return ResourceManager.GetString("rs_InternalExternalSetpointSelect", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InternalSetpoint() As String
            Get
                Return ResourceManager.GetString("rs_InternalSetpoint", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_IntOnRequest() As String
            Get
                Return ResourceManager.GetString("rs_IntOnRequest", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InvalidMemoryDevice() As String
            Get
                Return ResourceManager.GetString("rs_InvalidMemoryDevice", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_InvalidMessage() As String
            Get
                Return ResourceManager.GetString("rs_InvalidMessage", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_IO() As String
            Get
                Return ResourceManager.GetString("rs_IO", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_IoPin() As String
            Get
                Return ResourceManager.GetString("rs_IoPin", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_IP_Address() As String
            Get
                Return ResourceManager.GetString("rs_IP_Address", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_IpConfigWarning1() As String
            Get
                Return ResourceManager.GetString("rs_IpConfigWarning1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_IpConfigWarning2() As String
            Get
                Return ResourceManager.GetString("rs_IpConfigWarning2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Japanese() As String
            Get
                Return ResourceManager.GetString("rs_Japanese", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_JitPumping() As String
            Get
                Return ResourceManager.GetString("rs_JitPumping", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labAlarms() As String
            Get
                Return ResourceManager.GetString("rs_labAlarms", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labBackReflectionProtection() As String
            Get
                Return ResourceManager.GetString("rs_labBackReflectionProtection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labBurnBackProtection() As String
            Get
                Return ResourceManager.GetString("rs_labBurnBackProtection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labCaseTemperature() As String
            Get
                Return ResourceManager.GetString("rs_labCaseTemperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labCaseTemperature_Overview() As String
            Get
                Return ResourceManager.GetString("rs_labCaseTemperature_Overview", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labCMSTemperature_Overview() As String
            Get
                Return ResourceManager.GetString("rs_labCMSTemperature_Overview", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labControl() As String
            Get
                Return ResourceManager.GetString("rs_labControl", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labDiodeLife() As String
            Get
                Return ResourceManager.GetString("rs_labDiodeLife", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labDiodeOnTime() As String
            Get
                Return ResourceManager.GetString("rs_labDiodeOnTime", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labEnergyMonitor() As String
            Get
                Return ResourceManager.GetString("rs_labEnergyMonitor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labEnergyMonitor_Overview() As String
            Get
                Return ResourceManager.GetString("rs_labEnergyMonitor_Overview", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labFanSpeed() As String
            Get
                Return ResourceManager.GetString("rs_labFanSpeed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labLaserComms() As String
            Get
                Return ResourceManager.GetString("rs_labLaserComms", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labLaserOnTime() As String
            Get
                Return ResourceManager.GetString("rs_labLaserOnTime", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labOutputPower() As String
            Get
                Return ResourceManager.GetString("rs_labOutputPower", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labOutputPower_Overview() As String
            Get
                Return ResourceManager.GetString("rs_labOutputPower_Overview", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labSpareTemperature() As String
            Get
                Return ResourceManager.GetString("rs_labSpareTemperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labSpareTemperature_Overview() As String
            Get
                Return ResourceManager.GetString("rs_labSpareTemperature_Overview", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labSystemOnTime() As String
            Get
                Return ResourceManager.GetString("rs_labSystemOnTime", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labWarnings() As String
            Get
                Return ResourceManager.GetString("rs_labWarnings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_labWarnings_Warnings() As String
            Get
                Return ResourceManager.GetString("rs_labWarnings_Warnings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Laser() As String
            Get
                Return ResourceManager.GetString("rs_Laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Laser_Communications_Problem() As String
            Get
                Return ResourceManager.GetString("rs_Laser_Communications_Problem", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Laser_Configuration_Error() As String
            Get
                Return ResourceManager.GetString("rs_Laser_Configuration_Error", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_laser_in_remote_waiting_for_power_supply() As String
            Get
                Return ResourceManager.GetString("rs_laser_in_remote_waiting_for_power_supply", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_laser_in_standby_ramping_power_supplies() As String
            Get
                Return ResourceManager.GetString("rs_laser_in_standby_ramping_power_supplies", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_laser_information() As String
            Get
                Return ResourceManager.GetString("rs_laser_information", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Laser_Module() As String
            Get
                Return ResourceManager.GetString("rs_Laser_Module", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Laser_Number() As String
            Get
                Return ResourceManager.GetString("rs_Laser_Number", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_laser_on() As String
            Get
                Return ResourceManager.GetString("rs_laser_on", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_laser_ready() As String
            Get
                Return ResourceManager.GetString("rs_laser_ready", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Laser_Selected() As String
            Get
                Return ResourceManager.GetString("rs_Laser_Selected", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_laser_status() As String
            Get
                Return ResourceManager.GetString("rs_laser_status", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Laser_Tray_Temperature() As String
            Get
                Return ResourceManager.GetString("rs_Laser_Tray_Temperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Laser_Type() As String
            Get
                Return ResourceManager.GetString("rs_Laser_Type", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserBodyTemp() As String
            Get
                Return ResourceManager.GetString("rs_LaserBodyTemp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserConfigurationSoftware() As String
            Get
                Return ResourceManager.GetString("rs_LaserConfigurationSoftware", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserConnector() As String
            Get
                Return ResourceManager.GetString("rs_LaserConnector", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserControl() As String
            Get
                Return ResourceManager.GetString("rs_LaserControl", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserData() As String
            Get
                Return ResourceManager.GetString("rs_LaserData", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserDeactivated() As String
            Get
                Return ResourceManager.GetString("rs_LaserDeactivated", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserDisableH() As String
            Get
                Return ResourceManager.GetString("rs_LaserDisableH", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserDisableL() As String
            Get
                Return ResourceManager.GetString("rs_LaserDisableL", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserEmission() As String
            Get
                Return ResourceManager.GetString("rs_LaserEmission", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserEmissionGate() As String
            Get
                Return ResourceManager.GetString("rs_LaserEmissionGate", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserEmissionGateH() As String
            Get
                Return ResourceManager.GetString("rs_LaserEmissionGateH", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserEmissionGateL() As String
            Get
                Return ResourceManager.GetString("rs_LaserEmissionGateL", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserEmissionWarning() As String
            Get
                Return ResourceManager.GetString("rs_LaserEmissionWarning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserEnable() As String
            Get
                Return ResourceManager.GetString("rs_LaserEnable", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserEnableH() As String
            Get
                Return ResourceManager.GetString("rs_LaserEnableH", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserEnableL() As String
            Get
                Return ResourceManager.GetString("rs_LaserEnableL", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserError() As String
            Get
                Return ResourceManager.GetString("rs_LaserError", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserHasPulsed() As String
            Get
                Return ResourceManager.GetString("rs_LaserHasPulsed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserIsOn() As String
            Get
                Return ResourceManager.GetString("rs_LaserIsOn", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserModuleConnection() As String
            Get
                Return ResourceManager.GetString("rs_LaserModuleConnection", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserModuleConnectionSettings() As String
            Get
                Return ResourceManager.GetString("rs_LaserModuleConnectionSettings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserModuleDetails() As String
            Get
                Return ResourceManager.GetString("rs_LaserModuleDetails", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserModuleEmitTime() As String
            Get
                Return ResourceManager.GetString("rs_LaserModuleEmitTime", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserModuleEmitting() As String
            Get
                Return ResourceManager.GetString("rs_LaserModuleEmitting", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserModuleIDCAN() As String
            Get
                Return ResourceManager.GetString("rs_LaserModuleIDCAN", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserModuleIDSerial() As String
            Get
                Return ResourceManager.GetString("rs_LaserModuleIDSerial", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserModuleNotResponding() As String
            Get
                Return ResourceManager.GetString("rs_LaserModuleNotResponding", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserModuleOnTime() As String
            Get
                Return ResourceManager.GetString("rs_LaserModuleOnTime", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserModulesReady() As String
            Get
                Return ResourceManager.GetString("rs_LaserModulesReady", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserNotConnected() As String
            Get
                Return ResourceManager.GetString("rs_LaserNotConnected", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserNotRecognised() As String
            Get
                Return ResourceManager.GetString("rs_LaserNotRecognised", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserNotSupported() As String
            Get
                Return ResourceManager.GetString("rs_LaserNotSupported", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserOffCAPS() As String
            Get
                Return ResourceManager.GetString("rs_LaserOffCAPS", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserOnCycleActive() As String
            Get
                Return ResourceManager.GetString("rs_LaserOnCycleActive", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserOnCycleStart() As String
            Get
                Return ResourceManager.GetString("rs_LaserOnCycleStart", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserOnWarning() As String
            Get
                Return ResourceManager.GetString("rs_LaserOnWarning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserOverTemperature() As String
            Get
                Return ResourceManager.GetString("rs_LaserOverTemperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserPoweredOnTimeRegardlessOfEmissionState() As String
            Get
                Return ResourceManager.GetString("rs_LaserPoweredOnTimeRegardlessOfEmissionState", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserPowerType() As String
            Get
                Return ResourceManager.GetString("rs_LaserPowerType", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserPulseCwH() As String
            Get
                Return ResourceManager.GetString("rs_LaserPulseCwH", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserPulseCwL() As String
            Get
                Return ResourceManager.GetString("rs_LaserPulseCwL", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserReadyToPulse() As String
            Get
                Return ResourceManager.GetString("rs_LaserReadyToPulse", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserSearchSettings() As String
            Get
                Return ResourceManager.GetString("rs_LaserSearchSettings", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserSelected() As String
            Get
                Return ResourceManager.GetString("rs_LaserSelected", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserStandby() As String
            Get
                Return ResourceManager.GetString("rs_LaserStandby", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserTemperature() As String
            Get
                Return ResourceManager.GetString("rs_LaserTemperature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LaserToStandby() As String
            Get
                Return ResourceManager.GetString("rs_LaserToStandby", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LengthOfFile() As String
            Get
                Return ResourceManager.GetString("rs_LengthOfFile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Level() As String
            Get
                Return ResourceManager.GetString("rs_Level", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_labMaxX_T() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_labMaxX_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_labMaxY_T() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_labMaxY_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_labName_T() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_labName_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_labSegments_T() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_labSegments_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_labShape_T() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_labShape_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_labUsedIn_T() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_labUsedIn_T", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_Max_X___() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_Max_X___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_Max_Y___() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_Max_Y___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_Name___() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_Name___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_Not_Used() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_Not_Used", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_Segments___() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_Segments___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_Shape___() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_Shape___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LibraryShapeDisplayPanel1_Used_In___() As String
            Get
                Return ResourceManager.GetString("rs_LibraryShapeDisplayPanel1_Used_In___", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LicenseValidationFailed() As String
            Get
                Return ResourceManager.GetString("rs_LicenseValidationFailed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Limits() As String
            Get
                Return ResourceManager.GetString("rs_Limits", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Links() As String
            Get
                Return ResourceManager.GetString("rs_Links", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LOCAL() As String
            Get
                Return ResourceManager.GetString("rs_LOCAL", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_local_operation() As String
            Get
                Return ResourceManager.GetString("rs_local_operation", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_lock_out_other_ethernet_users() As String
            Get
                Return ResourceManager.GetString("rs_lock_out_other_ethernet_users", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Locked() As String
            Get
                Return ResourceManager.GetString("rs_Locked", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Log() As String
            Get
                Return ResourceManager.GetString("rs_Log", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LogDateTime() As String
            Get
                Return ResourceManager.GetString("rs_LogDateTime", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LogEndTime() As String
            Get
                Return ResourceManager.GetString("rs_LogEndTime", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LoggingDuration() As String
            Get
                Return ResourceManager.GetString("rs_LoggingDuration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LoggingEnds() As String
            Get
                Return ResourceManager.GetString("rs_LoggingEnds", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LoggingStarts() As String
            Get
                Return ResourceManager.GetString("rs_LoggingStarts", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LogicSupplyVoltages() As String
            Get
                Return ResourceManager.GetString("rs_LogicSupplyVoltages", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Logs() As String
            Get
                Return ResourceManager.GetString("rs_Logs", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LogStartTime() As String
            Get
                Return ResourceManager.GetString("rs_LogStartTime", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LogWarning1() As String
            Get
                Return ResourceManager.GetString("rs_LogWarning1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LogWarning2() As String
            Get
                Return ResourceManager.GetString("rs_LogWarning2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LogWarning3() As String
            Get
                Return ResourceManager.GetString("rs_LogWarning3", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LossofCommsWarningIpConfigChanged() As String
            Get
                Return ResourceManager.GetString("rs_LossofCommsWarningIpConfigChanged", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LossOfCommsWarningIpConfigChangedTitle() As String
            Get
                Return ResourceManager.GetString("rs_LossOfCommsWarningIpConfigChangedTitle", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Low() As String
            Get
                Return ResourceManager.GetString("rs_Low", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_low_power_laser() As String
            Get
                Return ResourceManager.GetString("rs_low_power_laser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LowAlarm() As String
            Get
                Return ResourceManager.GetString("rs_LowAlarm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LowBpp() As String
            Get
                Return ResourceManager.GetString("rs_LowBpp", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LowPowerMode() As String
            Get
                Return ResourceManager.GetString("rs_LowPowerMode", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LowPowerModeEnable() As String
            Get
                Return ResourceManager.GetString("rs_LowPowerModeEnable", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LowPowerModeEnabled() As String
            Get
                Return ResourceManager.GetString("rs_LowPowerModeEnabled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_LowWarning() As String
            Get
                Return ResourceManager.GetString("rs_LowWarning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MainAmpCurrent() As String
            Get
                Return ResourceManager.GetString("rs_MainAmpCurrent", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Manual_Calibration() As String
            Get
                Return ResourceManager.GetString("rs_Manual_Calibration", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_ManualControl() As String
            Get
                Return ResourceManager.GetString("rs_ManualControl", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Max() As String
            Get
                Return ResourceManager.GetString("rs_Max", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MAX_100() As String
            Get
                Return ResourceManager.GetString("rs_MAX_100", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MAX_255() As String
            Get
                Return ResourceManager.GetString("rs_MAX_255", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MAX_32767() As String
            Get
                Return ResourceManager.GetString("rs_MAX_32767", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MaxExternalCalibrationValue() As String
            Get
                Return ResourceManager.GetString("rs_MaxExternalCalibrationValue", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MaximumCurrent() As String
            Get
                Return ResourceManager.GetString("rs_MaximumCurrent", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MaximumValue() As String
            Get
                Return ResourceManager.GetString("rs_MaximumValue", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MaxInternalCalibrationValue() As String
            Get
                Return ResourceManager.GetString("rs_MaxInternalCalibrationValue", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MaxPowerWatts() As String
            Get
                Return ResourceManager.GetString("rs_MaxPowerWatts", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MaxPulseRate() As String
            Get
                Return ResourceManager.GetString("rs_MaxPulseRate", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_Mean_Power_Trip() As String
            Get
                Return ResourceManager.GetString("rs_Mean_Power_Trip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MemoryBlockWrite() As String
            Get
                Return ResourceManager.GetString("rs_MemoryBlockWrite", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MemoryByteRead() As String
            Get
                Return ResourceManager.GetString("rs_MemoryByteRead", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MemoryCorruption() As String
            Get
                Return ResourceManager.GetString("rs_MemoryCorruption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MemoryErase() As String
            Get
                Return ResourceManager.GetString("rs_MemoryErase", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MemoryPageErase() As String
            Get
                Return ResourceManager.GetString("rs_MemoryPageErase", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property rs_MemoryRead() As String
            Get
                Return ResourceManager.GetString("rs_MemoryRead", resourceCulture)
            End Get
        End Property

    End Class

End Namespace
