Partial Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cooling")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Limits")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Calibration History")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Timers")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Monitors")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Raw Analogue")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Laser", New System.Windows.Forms.TreeNode() {TreeNode8, TreeNode9, TreeNode10, TreeNode11, TreeNode12, TreeNode13})
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Burn Back")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Back Reflection")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Protection Systems", New System.Windows.Forms.TreeNode() {TreeNode15, TreeNode16})
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Diagnostics")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Shutters", New System.Windows.Forms.TreeNode() {TreeNode18, TreeNode19})
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status 1")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status 2")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status 3")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Safety Card 1", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3})
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status 1")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status 2")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status 3")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Safety Card 2", New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode6, TreeNode7})
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status 1")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status 2")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status 3")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Safety Card 3", New System.Windows.Forms.TreeNode() {TreeNode22, TreeNode23, TreeNode24})
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status 1")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status 2")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status 3")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Safety Card 4", New System.Windows.Forms.TreeNode() {TreeNode26, TreeNode27, TreeNode28})
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Safety Card(s)", New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode21, TreeNode25, TreeNode29})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedDiagnostics))
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.trvAdvancedDiagnostics = New System.Windows.Forms.TreeView()
        Me.imagListModulatorEnabledImages = New System.Windows.Forms.ImageList(Me.components)
        Me.panLaserLimits = New System.Windows.Forms.Panel()
        Me.labLaserLimits = New System.Windows.Forms.Label()
        Me.labLaserLimitsSeparator = New System.Windows.Forms.Label()
        Me.dgLaserLimits = New System.Windows.Forms.DataGridView()
        Me.colLimitsName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLimitsValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.labBurnBackProtectionSeparator = New System.Windows.Forms.Label()
        Me.labBurnBackProtection = New System.Windows.Forms.Label()
        Me.panBurnBackProtection = New System.Windows.Forms.Panel()
        Me.labSafeModeRecoveryPulseCountVal = New System.Windows.Forms.Label()
        Me.labSafeModeRecoveryCount = New System.Windows.Forms.Label()
        Me.labBurnBackStateVal = New System.Windows.Forms.Label()
        Me.labWidthVal = New System.Windows.Forms.Label()
        Me.labFrequencyVal = New System.Windows.Forms.Label()
        Me.labBurnBackState = New System.Windows.Forms.Label()
        Me.labWidth = New System.Windows.Forms.Label()
        Me.labFrequency = New System.Windows.Forms.Label()
        Me.labPeakCurrentVal = New System.Windows.Forms.Label()
        Me.labThresholdVal = New System.Windows.Forms.Label()
        Me.labSampleCountVal = New System.Windows.Forms.Label()
        Me.labPeakCurrent = New System.Windows.Forms.Label()
        Me.labThreshold = New System.Windows.Forms.Label()
        Me.labSampleCount = New System.Windows.Forms.Label()
        Me.labBurnBackProtectionEnableVal = New System.Windows.Forms.Label()
        Me.labBurnBackProtectionEnable = New System.Windows.Forms.Label()
        Me.labSamplePeriodVal = New System.Windows.Forms.Label()
        Me.labPhaseDelayVal = New System.Windows.Forms.Label()
        Me.labSamplePeriod = New System.Windows.Forms.Label()
        Me.labPhaseDelay = New System.Windows.Forms.Label()
        Me.panBackReflection = New System.Windows.Forms.Panel()
        Me.labBackstopAlarmTimeVal = New System.Windows.Forms.Label()
        Me.labBackstopAlarmTime = New System.Windows.Forms.Label()
        Me.labBackstopAlarmLevelVal = New System.Windows.Forms.Label()
        Me.labBackstopAlarmLevel = New System.Windows.Forms.Label()
        Me.labAlarmTimeVal = New System.Windows.Forms.Label()
        Me.labAlarmTime = New System.Windows.Forms.Label()
        Me.labAlarmLevelVal = New System.Windows.Forms.Label()
        Me.labAlarmLevel = New System.Windows.Forms.Label()
        Me.labWarningTimeVal = New System.Windows.Forms.Label()
        Me.labWarningTime = New System.Windows.Forms.Label()
        Me.labDiffWarningVal = New System.Windows.Forms.Label()
        Me.labDiffAlarmVal = New System.Windows.Forms.Label()
        Me.labWarningLevelVal = New System.Windows.Forms.Label()
        Me.labDiffWarning = New System.Windows.Forms.Label()
        Me.labDiffAlarm = New System.Windows.Forms.Label()
        Me.labWarningLevel = New System.Windows.Forms.Label()
        Me.labBackReflectionProtectionEnableVal = New System.Windows.Forms.Label()
        Me.labAbsWarningVal = New System.Windows.Forms.Label()
        Me.labAbsAlarmVal = New System.Windows.Forms.Label()
        Me.labAbsWarning = New System.Windows.Forms.Label()
        Me.labAbsAlarm = New System.Windows.Forms.Label()
        Me.labBackReflectionProtectionEnable = New System.Windows.Forms.Label()
        Me.labBackReflectionProtection = New System.Windows.Forms.Label()
        Me.labBackReflectionProtectionSeparator = New System.Windows.Forms.Label()
        Me.panModulatorStatus = New System.Windows.Forms.Panel()
        Me.labModulatorTypeVal = New System.Windows.Forms.Label()
        Me.labModulatorType = New System.Windows.Forms.Label()
        Me.labModulatorAddressVal = New System.Windows.Forms.Label()
        Me.labModulatorAddress = New System.Windows.Forms.Label()
        Me.labDiodeTemperatureVal = New System.Windows.Forms.Label()
        Me.labDiodeTemperature = New System.Windows.Forms.Label()
        Me.labModulatorEnabledStateVal = New System.Windows.Forms.Label()
        Me.labModulatorEnabledState = New System.Windows.Forms.Label()
        Me.labModulatorOverTemperatureVal = New System.Windows.Forms.Label()
        Me.labModulatorOverTemperature = New System.Windows.Forms.Label()
        Me.labModulatorEarthTripVal = New System.Windows.Forms.Label()
        Me.labModulatorEarthTrip = New System.Windows.Forms.Label()
        Me.labModulatorMeanPowerTripVal = New System.Windows.Forms.Label()
        Me.labModulatorMeanPowerTrip = New System.Windows.Forms.Label()
        Me.labDiodeCurrentVal = New System.Windows.Forms.Label()
        Me.labDiodeCurrent = New System.Windows.Forms.Label()
        Me.labModulator = New System.Windows.Forms.Label()
        Me.labModulatorSeparator = New System.Windows.Forms.Label()
        Me.labHiDiodeTempWarningVal = New System.Windows.Forms.Label()
        Me.labHiDiodeTempWarning = New System.Windows.Forms.Label()
        Me.labHiDiodeTempAlarmVal = New System.Windows.Forms.Label()
        Me.labHiDiodeTempAlarm = New System.Windows.Forms.Label()
        Me.panDiodeHistory = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labDiodeHistory = New System.Windows.Forms.Label()
        Me.labDiodeHistorySeparator = New System.Windows.Forms.Label()
        Me.tsLocalToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnPowerTest = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnInterlockStatus = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnSoftwareVersions = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnCommunicationsMonitor = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnMachineInterface = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnAdvancedDiagnostics = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.panCalibrationHistory = New System.Windows.Forms.Panel()
        Me.labLastCalibrationDateVal = New System.Windows.Forms.Label()
        Me.labLastCalibrationDate = New System.Windows.Forms.Label()
        Me.labLastValues = New System.Windows.Forms.Label()
        Me.labInitMaximumDiodeCurrentVal = New System.Windows.Forms.Label()
        Me.labInitMaximumDiodeCurrent = New System.Windows.Forms.Label()
        Me.labInitDiodeCalibrationInterceptVal = New System.Windows.Forms.Label()
        Me.labInitDiodeCalibrationIntercept = New System.Windows.Forms.Label()
        Me.labInitDiodeCalibrationGradientVal = New System.Windows.Forms.Label()
        Me.labInitDiodeCalibrationGradient = New System.Windows.Forms.Label()
        Me.labInitialValues = New System.Windows.Forms.Label()
        Me.labCurrMaximumDiodeCurrentVal = New System.Windows.Forms.Label()
        Me.labCurrMaximumDiodeCurrent = New System.Windows.Forms.Label()
        Me.labCurrDiodeCalibrationInterceptVal = New System.Windows.Forms.Label()
        Me.labCurrDiodeCalibrationIntercept = New System.Windows.Forms.Label()
        Me.labCurrDiodeCalibrationGradientVal = New System.Windows.Forms.Label()
        Me.labCurrDiodeCalibrationGradient = New System.Windows.Forms.Label()
        Me.labLastCalibrationColour = New System.Windows.Forms.Label()
        Me.labLastCalibration = New System.Windows.Forms.Label()
        Me.labInitialCalibrationColour = New System.Windows.Forms.Label()
        Me.labInitialCalibration = New System.Windows.Forms.Label()
        Me.labTargetPowerColour = New System.Windows.Forms.Label()
        Me.labTargetPower = New System.Windows.Forms.Label()
        Me.picOutputDisplay = New System.Windows.Forms.PictureBox()
        Me.labCalibrationHistory = New System.Windows.Forms.Label()
        Me.labCalibrationHistorySeparator = New System.Windows.Forms.Label()
        Me.panTimers = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.labDiodeGraphDescription = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.labTimers = New System.Windows.Forms.Label()
        Me.labTimersSeparator = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.labSystemOnTime = New System.Windows.Forms.Label()
        Me.labSystemOnTimeVal = New System.Windows.Forms.Label()
        Me.labLaserOnTime = New System.Windows.Forms.Label()
        Me.labSegmentSizeVal = New System.Windows.Forms.Label()
        Me.labLaserOnTimeVal = New System.Windows.Forms.Label()
        Me.labDiodeOnTimeTotal = New System.Windows.Forms.Label()
        Me.labSegmentSize = New System.Windows.Forms.Label()
        Me.labDiodeOnTimeTotalVal = New System.Windows.Forms.Label()
        Me.labSegmentCountVal = New System.Windows.Forms.Label()
        Me.labSegmentCount = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.picDiodeRunTimesHistogram = New System.Windows.Forms.PictureBox()
        Me.labNoData = New System.Windows.Forms.Label()
        Me.lvDiodeRunTimes = New System.Windows.Forms.ListView()
        Me.panLaserModuleEnable = New System.Windows.Forms.Panel()
        Me.btnLaserModuleDisable = New System.Windows.Forms.Button()
        Me.btnLaserModuleEnable = New System.Windows.Forms.Button()
        Me.lblLaserModuleState = New System.Windows.Forms.Label()
        Me.labLaserModuleEnable = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.tmrThirtySeconds = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkboxShutter1DiagSelect = New System.Windows.Forms.CheckBox()
        Me.chkboxShutter2DiagSelect = New System.Windows.Forms.CheckBox()
        Me.chkboxShutter3DiagSelect = New System.Windows.Forms.CheckBox()
        Me.chkboxShutter4DiagSelect = New System.Windows.Forms.CheckBox()
        Me.chkboxShutter4StatusSelect = New System.Windows.Forms.CheckBox()
        Me.chkboxShutter3StatusSelect = New System.Windows.Forms.CheckBox()
        Me.chkboxShutter2StatusSelect = New System.Windows.Forms.CheckBox()
        Me.chkboxShutter1StatusSelect = New System.Windows.Forms.CheckBox()
        Me.panLaserCooling = New System.Windows.Forms.Panel()
        Me.labFanSpeedVal = New System.Windows.Forms.Label()
        Me.labRpm = New System.Windows.Forms.Label()
        Me.labFanSpeed = New System.Windows.Forms.Label()
        Me.labFanSpeedDemandVal = New System.Windows.Forms.Label()
        Me.pgFanSpeedDemand = New System.Windows.Forms.ProgressBar()
        Me.labFanSpeedDemand = New System.Windows.Forms.Label()
        Me.labFanSpeedTest = New System.Windows.Forms.Label()
        Me.nudFanSpeedTest = New System.Windows.Forms.NumericUpDown()
        Me.btnManualFanSpeedSet = New System.Windows.Forms.Button()
        Me.labFanRunOnTimeVal = New System.Windows.Forms.Label()
        Me.labFanRunOnTime = New System.Windows.Forms.Label()
        Me.labMinFanSpeedTempVal = New System.Windows.Forms.Label()
        Me.labMinFanSpeedTemp = New System.Windows.Forms.Label()
        Me.labMaxFanSpeedTempVal = New System.Windows.Forms.Label()
        Me.labMaxFanSpeedTemp = New System.Windows.Forms.Label()
        Me.labFanVal = New System.Windows.Forms.Label()
        Me.labFan = New System.Windows.Forms.Label()
        Me.labCoolingTypeVal = New System.Windows.Forms.Label()
        Me.labCoolingType = New System.Windows.Forms.Label()
        Me.labLaserCooling = New System.Windows.Forms.Label()
        Me.labLaserCoolingSeparator = New System.Windows.Forms.Label()
        Me.panMonitors = New System.Windows.Forms.Panel()
        Me.panMonitorsContainer = New System.Windows.Forms.Panel()
        Me.panMonitorChannel12 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel12Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel12Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel12Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel12Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel12Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel12Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel12 = New System.Windows.Forms.PictureBox()
        Me.panMonitorChannel10 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel10Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel10Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel10Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel10Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel10Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel10Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel10 = New System.Windows.Forms.PictureBox()
        Me.panMonitorChannel9 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel9Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel9Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel9Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel9Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel9Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel9Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel9 = New System.Windows.Forms.PictureBox()
        Me.panMonitorChannel8 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel8Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel8Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel8Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel8Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel8Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel8Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel8 = New System.Windows.Forms.PictureBox()
        Me.panMonitorChannel7 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel7Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel7Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel7Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel7Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel7Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel7Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel7 = New System.Windows.Forms.PictureBox()
        Me.panMonitorChannel6 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel6Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel6Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel6Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel6Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel6Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel6Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel6 = New System.Windows.Forms.PictureBox()
        Me.panMonitorChannel5 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel5Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel5Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel5Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel5Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel5Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel5Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel5 = New System.Windows.Forms.PictureBox()
        Me.panMonitorChannel4 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel4Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel4Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel4Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel4Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel4Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel4Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel4 = New System.Windows.Forms.PictureBox()
        Me.panMonitorChannel3 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel3Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel3Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel3Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel3Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel3Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel3Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel3 = New System.Windows.Forms.PictureBox()
        Me.panMonitorChannel2 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel2Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel2Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel2Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel2Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel2Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel2Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel2 = New System.Windows.Forms.PictureBox()
        Me.panMonitorChannel1 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel1Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel1Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel1Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel1Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel1Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel1Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel1 = New System.Windows.Forms.PictureBox()
        Me.panMonitorChannel11 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel11Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel11Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel11Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel11Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel11Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel11Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel11 = New System.Windows.Forms.PictureBox()
        Me.panMonitorChannel13 = New System.Windows.Forms.Panel()
        Me.nudMonitorChannel13Max = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel13Min = New System.Windows.Forms.Label()
        Me.labMonitorChannel13Max = New System.Windows.Forms.Label()
        Me.nudMonitorChannel13Min = New System.Windows.Forms.NumericUpDown()
        Me.labMonitorChannel13Val = New System.Windows.Forms.Label()
        Me.labMonitorChannel13Title = New System.Windows.Forms.Label()
        Me.picMonitorChannel13 = New System.Windows.Forms.PictureBox()
        Me.labMonitors = New System.Windows.Forms.Label()
        Me.labMonitorsSeparator = New System.Windows.Forms.Label()
        Me.panLaserModuleAnalogue = New System.Windows.Forms.Panel()
        Me.lblBdoVoltageVal = New System.Windows.Forms.Label()
        Me.lblColdPlateTemp2 = New System.Windows.Forms.Label()
        Me.lblColdPlateTemp2Val = New System.Windows.Forms.Label()
        Me.lblColdPlateTemp1 = New System.Windows.Forms.Label()
        Me.lblColdPlateTemp1Val = New System.Windows.Forms.Label()
        Me.lblElectronicsTemp = New System.Windows.Forms.Label()
        Me.lblElectronicsTempVal = New System.Windows.Forms.Label()
        Me.lblPilotLaser = New System.Windows.Forms.Label()
        Me.lblPilotLaserVal = New System.Windows.Forms.Label()
        Me.lblSeedPowerMonitor = New System.Windows.Forms.Label()
        Me.lblSeedPowerMonitorVal = New System.Windows.Forms.Label()
        Me.lblBdoVoltage = New System.Windows.Forms.Label()
        Me.lblOutputPowerMonitorVal = New System.Windows.Forms.Label()
        Me.lblOutputPowerMonitor = New System.Windows.Forms.Label()
        Me.lblVoltageVal3 = New System.Windows.Forms.Label()
        Me.lblVoltageVal2 = New System.Windows.Forms.Label()
        Me.lblVoltageVal1 = New System.Windows.Forms.Label()
        Me.lblVoltageVal0 = New System.Windows.Forms.Label()
        Me.lblVoltage3 = New System.Windows.Forms.Label()
        Me.lblVoltage2 = New System.Windows.Forms.Label()
        Me.lblVoltage1 = New System.Windows.Forms.Label()
        Me.lblVoltage0 = New System.Windows.Forms.Label()
        Me.lblCurrentVal3 = New System.Windows.Forms.Label()
        Me.lblCurrentVal2 = New System.Windows.Forms.Label()
        Me.lblCurrentVal1 = New System.Windows.Forms.Label()
        Me.lblCurrentVal0 = New System.Windows.Forms.Label()
        Me.lblCurrent3 = New System.Windows.Forms.Label()
        Me.lblCurrent2 = New System.Windows.Forms.Label()
        Me.lblCurrent1 = New System.Windows.Forms.Label()
        Me.lblCurrent0 = New System.Windows.Forms.Label()
        Me.LabLaserModuleAnalogue = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.panShutterStatus = New System.Windows.Forms.Panel()
        Me.lblShutterCount = New System.Windows.Forms.Label()
        Me.maskTxtBxShutterCount = New System.Windows.Forms.MaskedTextBox()
        Me.btnResetShutterOperations = New System.Windows.Forms.Button()
        Me.lblShutterStatus = New System.Windows.Forms.Label()
        Me.dataGridViewShuttStatus = New System.Windows.Forms.DataGridView()
        Me.labShutterStatus = New System.Windows.Forms.Label()
        Me.labShuttStatusSeparator = New System.Windows.Forms.Label()
        Me.sltpanShutterDiagnostics = New System.Windows.Forms.SplitContainer()
        Me.btnShutterHouseDiag2 = New System.Windows.Forms.Button()
        Me.btnShutterHouseDiag1 = New System.Windows.Forms.Button()
        Me.btnShutterCPLDWarnings = New System.Windows.Forms.Button()
        Me.btnShutterCPLDAlarms = New System.Windows.Forms.Button()
        Me.btnShutterSensorInputs = New System.Windows.Forms.Button()
        Me.btnshutterPICWarnings = New System.Windows.Forms.Button()
        Me.dataGridVwShutterAdvDiagnostics = New System.Windows.Forms.DataGridView()
        Me.Parameter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.labShutterDiagnostics = New System.Windows.Forms.Label()
        Me.labShuttDiagnoSeparator = New System.Windows.Forms.Label()
        Me.panShutterDiagnostics = New System.Windows.Forms.Panel()
        Me.lblShutterDiag = New System.Windows.Forms.Label()
        Me.panHPFLModulatorStatus = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnModulatorEnableState = New System.Windows.Forms.Button()
        Me.DewPointLbl = New System.Windows.Forms.Label()
        Me.LabDewPoint = New System.Windows.Forms.Label()
        Me.LinksLbl = New System.Windows.Forms.Label()
        Me.HumidityLbl = New System.Windows.Forms.Label()
        Me.MPCTempLbl = New System.Windows.Forms.Label()
        Me.combModCurrentLbl = New System.Windows.Forms.Label()
        Me.labLinks = New System.Windows.Forms.Label()
        Me.labHumidity = New System.Windows.Forms.Label()
        Me.labMPCTemp = New System.Windows.Forms.Label()
        Me.labCombModCurrent = New System.Windows.Forms.Label()
        Me.lblModulatorState = New System.Windows.Forms.Label()
        Me.labModLasTrayTemp = New System.Windows.Forms.Label()
        Me.labModDiodeTrayTemp = New System.Windows.Forms.Label()
        Me.labModFaultCode = New System.Windows.Forms.Label()
        Me.labModPwMonA = New System.Windows.Forms.Label()
        Me.labModPwMonB = New System.Windows.Forms.Label()
        Me.labModCMSTemp = New System.Windows.Forms.Label()
        Me.labModAddressSw = New System.Windows.Forms.Label()
        Me.labModFCMSVolt = New System.Windows.Forms.Label()
        Me.labModSupplyMon2Temp = New System.Windows.Forms.Label()
        Me.labModSupplyMon1Temp = New System.Windows.Forms.Label()
        Me.labModCurrentDemTemp = New System.Windows.Forms.Label()
        Me.labModSpareTrayTemp = New System.Windows.Forms.Label()
        Me.labModRunTime = New System.Windows.Forms.Label()
        Me.addressSwitchLbl = New System.Windows.Forms.Label()
        Me.FCMSVoltLbl = New System.Windows.Forms.Label()
        Me.supplyMonitor2Lbl = New System.Windows.Forms.Label()
        Me.runTimeLbl = New System.Windows.Forms.Label()
        Me.supplyMonitor1Lbl = New System.Windows.Forms.Label()
        Me.cmsTempLbl = New System.Windows.Forms.Label()
        Me.laserTrayTemp = New System.Windows.Forms.Label()
        Me.currentDemandLbl = New System.Windows.Forms.Label()
        Me.spareTrayTempLbl = New System.Windows.Forms.Label()
        Me.diodeTrayTemp = New System.Windows.Forms.Label()
        Me.powMonitorBLbl = New System.Windows.Forms.Label()
        Me.labHPFLModulatorStatus = New System.Windows.Forms.Label()
        Me.labHPFLModulatorSeparator = New System.Windows.Forms.Label()
        Me.powMonitorALbl = New System.Windows.Forms.Label()
        Me.faultCodeLbl = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnModulatorDisableState = New System.Windows.Forms.Button()
        Me.panHPFLModulatorDiagnostics = New System.Windows.Forms.Panel()
        Me.dataGridVwModulatorAdvDiag = New System.Windows.Forms.DataGridView()
        Me.labHPFLModulatorDiag = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.tmrModulatorEnabledState = New System.Windows.Forms.Timer(Me.components)
        Me.panSafetyCardDiagnostics = New System.Windows.Forms.Panel()
        Me.dataGridVwSafetyCardAdvDiag = New System.Windows.Forms.DataGridView()
        Me.labSafetyCardDiag = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LabLaserModuleDigital = New System.Windows.Forms.Label()
        Me.panLaserModuleDigital = New System.Windows.Forms.Panel()
        Me.picPumpScatter = New System.Windows.Forms.PictureBox()
        Me.picSpare1 = New System.Windows.Forms.PictureBox()
        Me.picBdoShortCircuit = New System.Windows.Forms.PictureBox()
        Me.picBdoOpenCircuit = New System.Windows.Forms.PictureBox()
        Me.picOutputFailureAlarm = New System.Windows.Forms.PictureBox()
        Me.picOpticalTempAlarm = New System.Windows.Forms.PictureBox()
        Me.picBackReflectionAlarm = New System.Windows.Forms.PictureBox()
        Me.picSpare2 = New System.Windows.Forms.PictureBox()
        Me.picOpticalScatter = New System.Windows.Forms.PictureBox()
        Me.picSupplyUnderVoltage = New System.Windows.Forms.PictureBox()
        Me.picShutdownRelayOpen = New System.Windows.Forms.PictureBox()
        Me.picHeatSinkOverTemp = New System.Windows.Forms.PictureBox()
        Me.picCondensationDriverPCB = New System.Windows.Forms.PictureBox()
        Me.picOverPower = New System.Windows.Forms.PictureBox()
        Me.picDriverPCBOverTemp = New System.Windows.Forms.PictureBox()
        Me.picCurrentInbalanceDriverPCB = New System.Windows.Forms.PictureBox()
        Me.picGroundLeak = New System.Windows.Forms.PictureBox()
        Me.picDriverPCBAlarm = New System.Windows.Forms.PictureBox()
        Me.picCondensationControlPCB = New System.Windows.Forms.PictureBox()
        Me.picHwAlarm = New System.Windows.Forms.PictureBox()
        Me.picOpticalAlarm = New System.Windows.Forms.PictureBox()
        Me.lblDriverPCBOverTemp = New System.Windows.Forms.Label()
        Me.lblBdoOpenCircuit = New System.Windows.Forms.Label()
        Me.lblBdoShortCircuit = New System.Windows.Forms.Label()
        Me.lblOutputFailureAlarm = New System.Windows.Forms.Label()
        Me.picMasterAlarm = New System.Windows.Forms.PictureBox()
        Me.lblBackReflectionAlarm = New System.Windows.Forms.Label()
        Me.lblOpticalTempAlarm = New System.Windows.Forms.Label()
        Me.lblSpare2 = New System.Windows.Forms.Label()
        Me.lblOpticalScatter = New System.Windows.Forms.Label()
        Me.lblPumpScatter = New System.Windows.Forms.Label()
        Me.lblSpare1 = New System.Windows.Forms.Label()
        Me.lblSupplyUnderVoltage = New System.Windows.Forms.Label()
        Me.lblShutdownRelayOpen = New System.Windows.Forms.Label()
        Me.lblMasterAlarm = New System.Windows.Forms.Label()
        Me.lblHeatsinkOverTemp = New System.Windows.Forms.Label()
        Me.lblGroundLeak = New System.Windows.Forms.Label()
        Me.lblCurrentInbalanceDriverPCB = New System.Windows.Forms.Label()
        Me.lblCondensationDriverPCB = New System.Windows.Forms.Label()
        Me.lblOverPower = New System.Windows.Forms.Label()
        Me.lblDriverPCBAlarm = New System.Windows.Forms.Label()
        Me.lblCondensationControlPCB = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblOpticalAlarm = New System.Windows.Forms.Label()
        Me.lblHwAlarm = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.panRedPowerSerialToCAN = New System.Windows.Forms.Panel()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.dgSerialToCan = New System.Windows.Forms.DataGridView()
        Me.fieldName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblserialToCan = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.panAlarmLimits = New System.Windows.Forms.Panel()
        Me.labAlarmLimits = New System.Windows.Forms.Label()
        Me.dgAlarmLimits = New System.Windows.Forms.DataGridView()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHiAlarmVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHiWarnVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLowWarnVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLowAlarmVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.labAlarmLimitsSeparator = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PanRawAnalogues = New System.Windows.Forms.Panel()
        Me.btnStopLogging = New System.Windows.Forms.Button()
        Me.btnAutoLog = New System.Windows.Forms.Button()
        Me.P1EnergyMonA = New System.Windows.Forms.Button()
        Me.btnReadP3SpareAnIn2 = New System.Windows.Forms.Button()
        Me.btnReadExtDemand = New System.Windows.Forms.Button()
        Me.btnReadP2EnergyMonB = New System.Windows.Forms.Button()
        Me.btnReadTherm3 = New System.Windows.Forms.Button()
        Me.btnReadTherm2 = New System.Windows.Forms.Button()
        Me.btnReadTherm1 = New System.Windows.Forms.Button()
        Me.btnRead24V = New System.Windows.Forms.Button()
        Me.btnReadOverflow = New System.Windows.Forms.Button()
        Me.lblP1EnergyMonAVal = New System.Windows.Forms.Label()
        Me.lblP3SpareAnInVal = New System.Windows.Forms.Label()
        Me.lblExtDemandVal = New System.Windows.Forms.Label()
        Me.lblP2EnergyMonVal = New System.Windows.Forms.Label()
        Me.lblTherm3Val = New System.Windows.Forms.Label()
        Me.lblTherm2Val = New System.Windows.Forms.Label()
        Me.lblTherm1Val = New System.Windows.Forms.Label()
        Me.lbl24VVal = New System.Windows.Forms.Label()
        Me.lblOverflowVal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSpareAnIn2 = New System.Windows.Forms.Label()
        Me.lblExtDemand = New System.Windows.Forms.Label()
        Me.lblEnergyMonB = New System.Windows.Forms.Label()
        Me.lblTherm3 = New System.Windows.Forms.Label()
        Me.lblTherm2 = New System.Windows.Forms.Label()
        Me.lblTherm1 = New System.Windows.Forms.Label()
        Me.lbl24v = New System.Windows.Forms.Label()
        Me.lblOverflow = New System.Windows.Forms.Label()
        Me.tmrAnalogueDiags = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.panLaserLimits.SuspendLayout()
        CType(Me.dgLaserLimits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panBurnBackProtection.SuspendLayout()
        Me.panBackReflection.SuspendLayout()
        Me.panModulatorStatus.SuspendLayout()
        Me.panDiodeHistory.SuspendLayout()
        Me.tsLocalToolStrip.SuspendLayout()
        Me.panCalibrationHistory.SuspendLayout()
        CType(Me.picOutputDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTimers.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.picDiodeRunTimesHistogram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panLaserModuleEnable.SuspendLayout()
        Me.panLaserCooling.SuspendLayout()
        CType(Me.nudFanSpeedTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitors.SuspendLayout()
        Me.panMonitorsContainer.SuspendLayout()
        Me.panMonitorChannel12.SuspendLayout()
        CType(Me.nudMonitorChannel12Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel12Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitorChannel10.SuspendLayout()
        CType(Me.nudMonitorChannel10Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel10Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitorChannel9.SuspendLayout()
        CType(Me.nudMonitorChannel9Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel9Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitorChannel8.SuspendLayout()
        CType(Me.nudMonitorChannel8Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel8Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitorChannel7.SuspendLayout()
        CType(Me.nudMonitorChannel7Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel7Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitorChannel6.SuspendLayout()
        CType(Me.nudMonitorChannel6Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel6Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitorChannel5.SuspendLayout()
        CType(Me.nudMonitorChannel5Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel5Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitorChannel4.SuspendLayout()
        CType(Me.nudMonitorChannel4Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel4Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitorChannel3.SuspendLayout()
        CType(Me.nudMonitorChannel3Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel3Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitorChannel2.SuspendLayout()
        CType(Me.nudMonitorChannel2Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel2Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitorChannel1.SuspendLayout()
        CType(Me.nudMonitorChannel1Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel1Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitorChannel11.SuspendLayout()
        CType(Me.nudMonitorChannel11Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel11Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMonitorChannel13.SuspendLayout()
        CType(Me.nudMonitorChannel13Max, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMonitorChannel13Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonitorChannel13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panLaserModuleAnalogue.SuspendLayout()
        Me.panShutterStatus.SuspendLayout()
        CType(Me.dataGridViewShuttStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sltpanShutterDiagnostics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sltpanShutterDiagnostics.Panel1.SuspendLayout()
        Me.sltpanShutterDiagnostics.Panel2.SuspendLayout()
        Me.sltpanShutterDiagnostics.SuspendLayout()
        CType(Me.dataGridVwShutterAdvDiagnostics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panShutterDiagnostics.SuspendLayout()
        Me.panHPFLModulatorStatus.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panHPFLModulatorDiagnostics.SuspendLayout()
        CType(Me.dataGridVwModulatorAdvDiag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSafetyCardDiagnostics.SuspendLayout()
        CType(Me.dataGridVwSafetyCardAdvDiag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panLaserModuleDigital.SuspendLayout()
        CType(Me.picPumpScatter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpare1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBdoShortCircuit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBdoOpenCircuit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutputFailureAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOpticalTempAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBackReflectionAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpare2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOpticalScatter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSupplyUnderVoltage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShutdownRelayOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHeatSinkOverTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCondensationDriverPCB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOverPower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDriverPCBOverTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCurrentInbalanceDriverPCB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGroundLeak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDriverPCBAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCondensationControlPCB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHwAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOpticalAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMasterAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panRedPowerSerialToCAN.SuspendLayout()
        CType(Me.dgSerialToCan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panAlarmLimits.SuspendLayout()
        CType(Me.dgAlarmLimits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanRawAnalogues.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 250
        '
        'trvAdvancedDiagnostics
        '
        Me.trvAdvancedDiagnostics.BackColor = System.Drawing.SystemColors.Control
        Me.trvAdvancedDiagnostics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvAdvancedDiagnostics.ForeColor = System.Drawing.SystemColors.Highlight
        Me.trvAdvancedDiagnostics.FullRowSelect = True
        Me.trvAdvancedDiagnostics.HideSelection = False
        Me.trvAdvancedDiagnostics.Location = New System.Drawing.Point(3, 31)
        Me.trvAdvancedDiagnostics.Name = "trvAdvancedDiagnostics"
        TreeNode8.Name = "tv1LaserCooling"
        TreeNode8.Text = "Cooling"
        TreeNode9.Name = "tv1LaserLimits"
        TreeNode9.Text = "Limits"
        TreeNode10.Name = "tv1CalibrationHistory"
        TreeNode10.Text = "Calibration History"
        TreeNode11.Name = "tv1Timers"
        TreeNode11.Text = "Timers"
        TreeNode12.Name = "tv1Monitors"
        TreeNode12.Text = "Monitors"
        TreeNode13.Name = "tv1RawAnalogue"
        TreeNode13.Text = "Raw Analogue"
        TreeNode14.ImageKey = "(default)"
        TreeNode14.Name = "tv1Laser"
        TreeNode14.SelectedImageIndex = -2
        TreeNode14.Text = "Laser"
        TreeNode15.Name = "tv1BurnBack"
        TreeNode15.Text = "Burn Back"
        TreeNode16.Name = "tv1BackReflection"
        TreeNode16.Text = "Back Reflection"
        TreeNode17.Name = "tv1ProtectionSystems"
        TreeNode17.Text = "Protection Systems"
        TreeNode18.Name = "tv1ShutterStatus"
        TreeNode18.Text = "Status"
        TreeNode19.Name = "tv1ShutterDiagnostics"
        TreeNode19.Text = "Diagnostics"
        TreeNode20.Name = "tv1Shutters"
        TreeNode20.Text = "Shutters"
        TreeNode1.Name = "tv1SafetyCardStatus1"
        TreeNode1.Text = "Status 1"
        TreeNode2.Name = "tv1SafetyCardStatus2"
        TreeNode2.Text = "Status 2"
        TreeNode3.Name = "tv1SafetyCardStatus3"
        TreeNode3.Text = "Status 3"
        TreeNode4.Name = "tv1SafetyCard1"
        TreeNode4.Text = "Safety Card 1"
        TreeNode5.Name = "tv1SafetyCardStatus1"
        TreeNode5.Text = "Status 1"
        TreeNode6.Name = "tv1SafetyCardStatus2"
        TreeNode6.Text = "Status 2"
        TreeNode7.Name = "tv1SafetyCardStatus3"
        TreeNode7.Text = "Status 3"
        TreeNode21.Name = "tv1SafetyCard2"
        TreeNode21.Text = "Safety Card 2"
        TreeNode22.Name = "tv1SafetyCardStatus1"
        TreeNode22.Text = "Status 1"
        TreeNode23.Name = "tv1SafetyCardStatus2"
        TreeNode23.Text = "Status 2"
        TreeNode24.Name = "tv1SafetyCardStatus3"
        TreeNode24.Text = "Status 3"
        TreeNode25.Name = "tv1SafetyCard3"
        TreeNode25.Text = "Safety Card 3"
        TreeNode26.Name = "tv1SafetyCardStatus1"
        TreeNode26.Text = "Status 1"
        TreeNode27.Name = "tv1SafetyCardStatus2"
        TreeNode27.Text = "Status 2"
        TreeNode28.Name = "tv1SafetyCardStatus3"
        TreeNode28.Text = "Status 3"
        TreeNode29.Name = "tv1SafetyCard4"
        TreeNode29.Text = "Safety Card 4"
        TreeNode30.Name = "tv1SafetyCard"
        TreeNode30.Text = "Safety Card(s)"
        Me.trvAdvancedDiagnostics.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode14, TreeNode17, TreeNode20, TreeNode30})
        Me.trvAdvancedDiagnostics.Size = New System.Drawing.Size(165, 390)
        Me.trvAdvancedDiagnostics.StateImageList = Me.imagListModulatorEnabledImages
        Me.trvAdvancedDiagnostics.TabIndex = 267
        '
        'imagListModulatorEnabledImages
        '
        Me.imagListModulatorEnabledImages.ImageStream = CType(resources.GetObject("imagListModulatorEnabledImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imagListModulatorEnabledImages.TransparentColor = System.Drawing.Color.Transparent
        Me.imagListModulatorEnabledImages.Images.SetKeyName(0, "FileDelete.gif")
        Me.imagListModulatorEnabledImages.Images.SetKeyName(1, "bullet_tick.png")
        '
        'panLaserLimits
        '
        Me.panLaserLimits.Controls.Add(Me.labLaserLimits)
        Me.panLaserLimits.Controls.Add(Me.labLaserLimitsSeparator)
        Me.panLaserLimits.Controls.Add(Me.dgLaserLimits)
        Me.panLaserLimits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLaserLimits.Location = New System.Drawing.Point(0, 0)
        Me.panLaserLimits.Name = "panLaserLimits"
        Me.panLaserLimits.Padding = New System.Windows.Forms.Padding(40, 40, 0, 0)
        Me.panLaserLimits.Size = New System.Drawing.Size(544, 390)
        Me.panLaserLimits.TabIndex = 269
        '
        'labLaserLimits
        '
        Me.labLaserLimits.AutoSize = True
        Me.labLaserLimits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLaserLimits.Location = New System.Drawing.Point(27, 2)
        Me.labLaserLimits.Name = "labLaserLimits"
        Me.labLaserLimits.Size = New System.Drawing.Size(74, 13)
        Me.labLaserLimits.TabIndex = 222
        Me.labLaserLimits.Text = "Laser Limits"
        '
        'labLaserLimitsSeparator
        '
        Me.labLaserLimitsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labLaserLimitsSeparator.Location = New System.Drawing.Point(14, 9)
        Me.labLaserLimitsSeparator.Name = "labLaserLimitsSeparator"
        Me.labLaserLimitsSeparator.Size = New System.Drawing.Size(347, 2)
        Me.labLaserLimitsSeparator.TabIndex = 221
        Me.labLaserLimitsSeparator.Text = "Label3"
        '
        'dgLaserLimits
        '
        Me.dgLaserLimits.AllowUserToAddRows = False
        Me.dgLaserLimits.AllowUserToDeleteRows = False
        dataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        dataGridViewCellStyle1.ForeColor = System.Drawing.Color.SteelBlue
        dataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        dataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.SteelBlue
        Me.dgLaserLimits.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        Me.dgLaserLimits.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgLaserLimits.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgLaserLimits.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgLaserLimits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLaserLimits.ColumnHeadersVisible = False
        Me.dgLaserLimits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colLimitsName, Me.colLimitsValue})
        Me.dgLaserLimits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgLaserLimits.Enabled = False
        Me.dgLaserLimits.GridColor = System.Drawing.Color.LightGray
        Me.dgLaserLimits.Location = New System.Drawing.Point(40, 40)
        Me.dgLaserLimits.Margin = New System.Windows.Forms.Padding(40, 40, 3, 3)
        Me.dgLaserLimits.Name = "dgLaserLimits"
        Me.dgLaserLimits.ReadOnly = True
        Me.dgLaserLimits.RowHeadersVisible = False
        Me.dgLaserLimits.RowHeadersWidth = 51
        Me.dgLaserLimits.Size = New System.Drawing.Size(504, 350)
        Me.dgLaserLimits.TabIndex = 318
        '
        'colLimitsName
        '
        Me.colLimitsName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colLimitsName.HeaderText = ""
        Me.colLimitsName.MinimumWidth = 6
        Me.colLimitsName.Name = "colLimitsName"
        Me.colLimitsName.ReadOnly = True
        Me.colLimitsName.Width = 6
        '
        'colLimitsValue
        '
        Me.colLimitsValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colLimitsValue.DefaultCellStyle = dataGridViewCellStyle2
        Me.colLimitsValue.HeaderText = "Alarm Limit"
        Me.colLimitsValue.MinimumWidth = 6
        Me.colLimitsValue.Name = "colLimitsValue"
        Me.colLimitsValue.ReadOnly = True
        Me.colLimitsValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLimitsValue.Width = 6
        '
        'labBurnBackProtectionSeparator
        '
        Me.labBurnBackProtectionSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labBurnBackProtectionSeparator.Location = New System.Drawing.Point(14, 9)
        Me.labBurnBackProtectionSeparator.Name = "labBurnBackProtectionSeparator"
        Me.labBurnBackProtectionSeparator.Size = New System.Drawing.Size(347, 2)
        Me.labBurnBackProtectionSeparator.TabIndex = 223
        Me.labBurnBackProtectionSeparator.Text = "Label3"
        '
        'labBurnBackProtection
        '
        Me.labBurnBackProtection.AutoSize = True
        Me.labBurnBackProtection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBurnBackProtection.Location = New System.Drawing.Point(23, 3)
        Me.labBurnBackProtection.Name = "labBurnBackProtection"
        Me.labBurnBackProtection.Size = New System.Drawing.Size(128, 13)
        Me.labBurnBackProtection.TabIndex = 224
        Me.labBurnBackProtection.Text = "Burn Back Protection"
        '
        'panBurnBackProtection
        '
        Me.panBurnBackProtection.Controls.Add(Me.labSafeModeRecoveryPulseCountVal)
        Me.panBurnBackProtection.Controls.Add(Me.labSafeModeRecoveryCount)
        Me.panBurnBackProtection.Controls.Add(Me.labBurnBackStateVal)
        Me.panBurnBackProtection.Controls.Add(Me.labWidthVal)
        Me.panBurnBackProtection.Controls.Add(Me.labFrequencyVal)
        Me.panBurnBackProtection.Controls.Add(Me.labBurnBackState)
        Me.panBurnBackProtection.Controls.Add(Me.labWidth)
        Me.panBurnBackProtection.Controls.Add(Me.labFrequency)
        Me.panBurnBackProtection.Controls.Add(Me.labPeakCurrentVal)
        Me.panBurnBackProtection.Controls.Add(Me.labThresholdVal)
        Me.panBurnBackProtection.Controls.Add(Me.labSampleCountVal)
        Me.panBurnBackProtection.Controls.Add(Me.labPeakCurrent)
        Me.panBurnBackProtection.Controls.Add(Me.labThreshold)
        Me.panBurnBackProtection.Controls.Add(Me.labSampleCount)
        Me.panBurnBackProtection.Controls.Add(Me.labBurnBackProtectionEnableVal)
        Me.panBurnBackProtection.Controls.Add(Me.labBurnBackProtectionEnable)
        Me.panBurnBackProtection.Controls.Add(Me.labSamplePeriodVal)
        Me.panBurnBackProtection.Controls.Add(Me.labPhaseDelayVal)
        Me.panBurnBackProtection.Controls.Add(Me.labSamplePeriod)
        Me.panBurnBackProtection.Controls.Add(Me.labPhaseDelay)
        Me.panBurnBackProtection.Controls.Add(Me.labBurnBackProtection)
        Me.panBurnBackProtection.Controls.Add(Me.labBurnBackProtectionSeparator)
        Me.panBurnBackProtection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panBurnBackProtection.Location = New System.Drawing.Point(0, 0)
        Me.panBurnBackProtection.Name = "panBurnBackProtection"
        Me.panBurnBackProtection.Size = New System.Drawing.Size(544, 390)
        Me.panBurnBackProtection.TabIndex = 270
        '
        'labSafeModeRecoveryPulseCountVal
        '
        Me.labSafeModeRecoveryPulseCountVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labSafeModeRecoveryPulseCountVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labSafeModeRecoveryPulseCountVal.Location = New System.Drawing.Point(183, 295)
        Me.labSafeModeRecoveryPulseCountVal.Name = "labSafeModeRecoveryPulseCountVal"
        Me.labSafeModeRecoveryPulseCountVal.Size = New System.Drawing.Size(89, 18)
        Me.labSafeModeRecoveryPulseCountVal.TabIndex = 260
        Me.labSafeModeRecoveryPulseCountVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labSafeModeRecoveryCount
        '
        Me.labSafeModeRecoveryCount.AutoSize = True
        Me.labSafeModeRecoveryCount.Location = New System.Drawing.Point(21, 295)
        Me.labSafeModeRecoveryCount.Name = "labSafeModeRecoveryCount"
        Me.labSafeModeRecoveryCount.Size = New System.Drawing.Size(117, 13)
        Me.labSafeModeRecoveryCount.TabIndex = 259
        Me.labSafeModeRecoveryCount.Text = "Recovery Pulse Count"
        '
        'labBurnBackStateVal
        '
        Me.labBurnBackStateVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labBurnBackStateVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labBurnBackStateVal.Location = New System.Drawing.Point(183, 266)
        Me.labBurnBackStateVal.Name = "labBurnBackStateVal"
        Me.labBurnBackStateVal.Size = New System.Drawing.Size(89, 18)
        Me.labBurnBackStateVal.TabIndex = 258
        Me.labBurnBackStateVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labWidthVal
        '
        Me.labWidthVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labWidthVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labWidthVal.Location = New System.Drawing.Point(183, 236)
        Me.labWidthVal.Name = "labWidthVal"
        Me.labWidthVal.Size = New System.Drawing.Size(89, 18)
        Me.labWidthVal.TabIndex = 257
        Me.labWidthVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFrequencyVal
        '
        Me.labFrequencyVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labFrequencyVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labFrequencyVal.Location = New System.Drawing.Point(183, 206)
        Me.labFrequencyVal.Name = "labFrequencyVal"
        Me.labFrequencyVal.Size = New System.Drawing.Size(89, 18)
        Me.labFrequencyVal.TabIndex = 256
        Me.labFrequencyVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labBurnBackState
        '
        Me.labBurnBackState.AutoSize = True
        Me.labBurnBackState.Location = New System.Drawing.Point(21, 266)
        Me.labBurnBackState.Name = "labBurnBackState"
        Me.labBurnBackState.Size = New System.Drawing.Size(86, 13)
        Me.labBurnBackState.TabIndex = 255
        Me.labBurnBackState.Text = "Burn Back State"
        '
        'labWidth
        '
        Me.labWidth.AutoSize = True
        Me.labWidth.Location = New System.Drawing.Point(21, 236)
        Me.labWidth.Name = "labWidth"
        Me.labWidth.Size = New System.Drawing.Size(60, 13)
        Me.labWidth.TabIndex = 254
        Me.labWidth.Text = "Width (us)"
        '
        'labFrequency
        '
        Me.labFrequency.AutoSize = True
        Me.labFrequency.Location = New System.Drawing.Point(21, 206)
        Me.labFrequency.Name = "labFrequency"
        Me.labFrequency.Size = New System.Drawing.Size(88, 13)
        Me.labFrequency.TabIndex = 253
        Me.labFrequency.Text = "Frequency (kHz)"
        '
        'labPeakCurrentVal
        '
        Me.labPeakCurrentVal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labPeakCurrentVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labPeakCurrentVal.Location = New System.Drawing.Point(183, 176)
        Me.labPeakCurrentVal.Name = "labPeakCurrentVal"
        Me.labPeakCurrentVal.Size = New System.Drawing.Size(89, 18)
        Me.labPeakCurrentVal.TabIndex = 252
        Me.labPeakCurrentVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rest of code in other parts...
        '
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub

End Class
