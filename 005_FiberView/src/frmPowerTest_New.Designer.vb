<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPowerTest_New
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPowerTest_New))
        Me.tsLocalToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tslbtnPowerTest = New System.Windows.Forms.ToolStripButton
        Me.tslbtnInterlockStatus = New System.Windows.Forms.ToolStripButton
        Me.tslbtnSoftwareVersions = New System.Windows.Forms.ToolStripButton
        Me.tslbtnCommunicationsMonitor = New System.Windows.Forms.ToolStripButton
        Me.tslbtnMachineInterface = New System.Windows.Forms.ToolStripButton
        Me.tslbtnAdvancedDiagnostics = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tslbtnStartTest = New System.Windows.Forms.ToolStripButton
        Me.tslbtnPauseTest = New System.Windows.Forms.ToolStripButton
        Me.tslbtnStopTest = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tmrPowerTest = New System.Windows.Forms.Timer(Me.components)
        Me.picOutputDisplay = New System.Windows.Forms.PictureBox
        Me.ssMain = New System.Windows.Forms.StatusStrip
        Me.sslabStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.sspbProgress = New System.Windows.Forms.ToolStripProgressBar
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.labThisCalibrationColour = New System.Windows.Forms.Label
        Me.labThisCalibration = New System.Windows.Forms.Label
        Me.labInitialCalibrationColour = New System.Windows.Forms.Label
        Me.labInitialCalibration = New System.Windows.Forms.Label
        Me.labTargetPowerColour = New System.Windows.Forms.Label
        Me.labTargetPower = New System.Windows.Forms.Label
        Me.tabTestType = New System.Windows.Forms.TabControl
        Me.tabTestType_AutoCalibration = New System.Windows.Forms.TabPage
        Me.labLastCalibrated = New System.Windows.Forms.Label
        Me.labNew = New System.Windows.Forms.Label
        Me.labOld = New System.Windows.Forms.Label
        Me.labNewMaxDiodeCurrentVal = New System.Windows.Forms.Label
        Me.labNewGradientVal = New System.Windows.Forms.Label
        Me.labNewYInterceptVal = New System.Windows.Forms.Label
        Me.labOldMaxDiodeCurrentVal = New System.Windows.Forms.Label
        Me.labMaxDiodeCurrent = New System.Windows.Forms.Label
        Me.labOldGradientVal = New System.Windows.Forms.Label
        Me.labGradient = New System.Windows.Forms.Label
        Me.labOldYInterceptVal = New System.Windows.Forms.Label
        Me.labYAxisIntercept = New System.Windows.Forms.Label
        Me.btnSaveCalibrationResults = New System.Windows.Forms.Button
        Me.lvPowerTestResults = New System.Windows.Forms.ListView
        Me.tabTestType_ManualCalibration = New System.Windows.Forms.TabPage
        Me.btnManSaveCalibrationResults = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.lvManualPowerTestResults = New System.Windows.Forms.ListView
        Me.labManNewTestResults = New System.Windows.Forms.Label
        Me.labManNewMaxDiodeCurrent = New System.Windows.Forms.Label
        Me.labManNewGradient = New System.Windows.Forms.Label
        Me.labManNewYAxisIntercept = New System.Windows.Forms.Label
        Me.labManOldTestResults = New System.Windows.Forms.Label
        Me.labManOldMaxDiodeCurrent = New System.Windows.Forms.Label
        Me.labManMaxDiodeCurrent = New System.Windows.Forms.Label
        Me.labManOldGradient = New System.Windows.Forms.Label
        Me.labManGradient = New System.Windows.Forms.Label
        Me.labManOldYAxisIntercept = New System.Windows.Forms.Label
        Me.labManYAxisIntercept = New System.Windows.Forms.Label
        Me.txtManOutputPowerVal = New System.Windows.Forms.TextBox
        Me.cboManPowerMeterType = New System.Windows.Forms.ComboBox
        Me.labManPowerMeterType = New System.Windows.Forms.Label
        Me.labManOutputPower = New System.Windows.Forms.Label
        Me.nudManMeanDemand = New System.Windows.Forms.NumericUpDown
        Me.labManMeanDemand = New System.Windows.Forms.Label
        Me.btnManResetPlot = New System.Windows.Forms.Button
        Me.btnManPlotData = New System.Windows.Forms.Button
        Me.btnManSetDemand = New System.Windows.Forms.Button
        Me.tabTestType_ManualTest = New System.Windows.Forms.TabPage
        Me.nudMeanDemand = New System.Windows.Forms.NumericUpDown
        Me.labMeanDemand = New System.Windows.Forms.Label
        Me.btnResetManualPlot = New System.Windows.Forms.Button
        Me.btnPlotManualDataPoint = New System.Windows.Forms.Button
        Me.btnSetManualDemand = New System.Windows.Forms.Button
        Me.labBestFitColour = New System.Windows.Forms.Label
        Me.labBestFit = New System.Windows.Forms.Label
        Me.tmrManualDiodeCalibration = New System.Windows.Forms.Timer(Me.components)
        Me.tsLocalToolStrip.SuspendLayout()
        CType(Me.picOutputDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssMain.SuspendLayout()
        Me.tabTestType.SuspendLayout()
        Me.tabTestType_AutoCalibration.SuspendLayout()
        Me.tabTestType_ManualCalibration.SuspendLayout()
        CType(Me.nudManMeanDemand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTestType_ManualTest.SuspendLayout()
        CType(Me.nudMeanDemand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsLocalToolStrip
        '
        Me.tsLocalToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLocalToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.tslbtnPowerTest, Me.tslbtnInterlockStatus, Me.tslbtnSoftwareVersions, Me.tslbtnCommunicationsMonitor, Me.tslbtnMachineInterface, Me.tslbtnAdvancedDiagnostics, Me.ToolStripSeparator3, Me.tslbtnStartTest, Me.tslbtnPauseTest, Me.tslbtnStopTest, Me.ToolStripSeparator1})
        Me.tsLocalToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.tsLocalToolStrip.MinimumSize = New System.Drawing.Size(40, 40)
        Me.tsLocalToolStrip.Name = "tsLocalToolStrip"
        Me.tsLocalToolStrip.Size = New System.Drawing.Size(688, 40)
        Me.tsLocalToolStrip.TabIndex = 21
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnPowerTest
        '
        Me.tslbtnPowerTest.AutoSize = False
        Me.tslbtnPowerTest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnPowerTest.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnPowerTest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnPowerTest.Name = "tslbtnPowerTest"
        Me.tslbtnPowerTest.Size = New System.Drawing.Size(40, 32)
        Me.tslbtnPowerTest.Text = "Pow"
        Me.tslbtnPowerTest.ToolTipText = "Power Test"
        '
        'tslbtnInterlockStatus
        '
        Me.tslbtnInterlockStatus.AutoSize = False
        Me.tslbtnInterlockStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnInterlockStatus.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnInterlockStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnInterlockStatus.Name = "tslbtnInterlockStatus"
        Me.tslbtnInterlockStatus.Size = New System.Drawing.Size(40, 32)
        Me.tslbtnInterlockStatus.Text = "Intlk"
        Me.tslbtnInterlockStatus.ToolTipText = "Interlock Status"
        '
        'tslbtnSoftwareVersions
        '
        Me.tslbtnSoftwareVersions.AutoSize = False
        Me.tslbtnSoftwareVersions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnSoftwareVersions.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnSoftwareVersions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnSoftwareVersions.Name = "tslbtnSoftwareVersions"
        Me.tslbtnSoftwareVersions.Size = New System.Drawing.Size(40, 32)
        Me.tslbtnSoftwareVersions.Text = "Soft"
        Me.tslbtnSoftwareVersions.ToolTipText = "Software Versions"
        '
        'tslbtnCommunicationsMonitor
        '
        Me.tslbtnCommunicationsMonitor.AutoSize = False
        Me.tslbtnCommunicationsMonitor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnCommunicationsMonitor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnCommunicationsMonitor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnCommunicationsMonitor.Name = "tslbtnCommunicationsMonitor"
        Me.tslbtnCommunicationsMonitor.Size = New System.Drawing.Size(40, 32)
        Me.tslbtnCommunicationsMonitor.Text = "Com"
        Me.tslbtnCommunicationsMonitor.ToolTipText = "Communications Monitor"
        '
        'tslbtnMachineInterface
        '
        Me.tslbtnMachineInterface.AutoSize = False
        Me.tslbtnMachineInterface.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnMachineInterface.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnMachineInterface.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnMachineInterface.Name = "tslbtnMachineInterface"
        Me.tslbtnMachineInterface.Size = New System.Drawing.Size(40, 32)
        Me.tslbtnMachineInterface.Text = "MCIF"
        Me.tslbtnMachineInterface.ToolTipText = "Machine Interface"
        '
        'tslbtnAdvancedDiagnostics
        '
        Me.tslbtnAdvancedDiagnostics.AutoSize = False
        Me.tslbtnAdvancedDiagnostics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnAdvancedDiagnostics.Image = CType(resources.GetObject("tslbtnAdvancedDiagnostics.Image"), System.Drawing.Image)
        Me.tslbtnAdvancedDiagnostics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnAdvancedDiagnostics.Name = "tslbtnAdvancedDiagnostics"
        Me.tslbtnAdvancedDiagnostics.Size = New System.Drawing.Size(40, 32)
        Me.tslbtnAdvancedDiagnostics.Text = "Diags"
        Me.tslbtnAdvancedDiagnostics.ToolTipText = "Advanced Diagnostics"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnStartTest
        '
        Me.tslbtnStartTest.AutoSize = False
        Me.tslbtnStartTest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnStartTest.Image = My.Resources.Resources.RunProcess
        Me.tslbtnStartTest.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnStartTest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnStartTest.Name = "tslbtnStartTest"
        Me.tslbtnStartTest.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnStartTest.ToolTipText = "Start Test"
        '
        'tslbtnPauseTest
        '
        Me.tslbtnPauseTest.AutoSize = False
        Me.tslbtnPauseTest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnPauseTest.Image = My.Resources.Resources.PauseProcess
        Me.tslbtnPauseTest.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnPauseTest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnPauseTest.Name = "tslbtnPauseTest"
        Me.tslbtnPauseTest.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnPauseTest.ToolTipText = "Pause Test"
        '
        'tslbtnStopTest
        '
        Me.tslbtnStopTest.AutoSize = False
        Me.tslbtnStopTest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnStopTest.Image = My.Resources.Resources.StopProcess
        Me.tslbtnStopTest.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnStopTest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnStopTest.Name = "tslbtnStopTest"
        Me.tslbtnStopTest.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnStopTest.ToolTipText = "Stop Test"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'tmrPowerTest
        '
        Me.tmrPowerTest.Interval = 1500
        '
        'picOutputDisplay
        '
        Me.picOutputDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.picOutputDisplay.Location = New System.Drawing.Point(4, 67)
        Me.picOutputDisplay.Name = "picOutputDisplay"
        Me.picOutputDisplay.Size = New System.Drawing.Size(396, 255)
        Me.picOutputDisplay.TabIndex = 136
        Me.picOutputDisplay.TabStop = False
        '
        'ssMain
        '
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sslabStatus, Me.sspbProgress})
        Me.ssMain.Location = New System.Drawing.Point(0, 402)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(688, 22)
        Me.ssMain.TabIndex = 148
        Me.ssMain.Text = "StatusStrip1"
        '
        'sslabStatus
        '
        Me.sslabStatus.AutoSize = False
        Me.sslabStatus.Name = "sslabStatus"
        Me.sslabStatus.Size = New System.Drawing.Size(400, 17)
        Me.sslabStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sspbProgress
        '
        Me.sspbProgress.AutoSize = False
        Me.sspbProgress.Name = "sspbProgress"
        Me.sspbProgress.Size = New System.Drawing.Size(250, 16)
        Me.sspbProgress.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 250
        '
        'labThisCalibrationColour
        '
        Me.labThisCalibrationColour.BackColor = System.Drawing.Color.Green
        Me.labThisCalibrationColour.Location = New System.Drawing.Point(272, 350)
        Me.labThisCalibrationColour.Name = "labThisCalibrationColour"
        Me.labThisCalibrationColour.Size = New System.Drawing.Size(16, 10)
        Me.labThisCalibrationColour.TabIndex = 235
        '
        'labThisCalibration
        '
        Me.labThisCalibration.Location = New System.Drawing.Point(220, 346)
        Me.labThisCalibration.Name = "labThisCalibration"
        Me.labThisCalibration.Size = New System.Drawing.Size(52, 17)
        Me.labThisCalibration.TabIndex = 234
        Me.labThisCalibration.Text = "This Cal :"
        '
        'labInitialCalibrationColour
        '
        Me.labInitialCalibrationColour.BackColor = System.Drawing.Color.Blue
        Me.labInitialCalibrationColour.Location = New System.Drawing.Point(184, 350)
        Me.labInitialCalibrationColour.Name = "labInitialCalibrationColour"
        Me.labInitialCalibrationColour.Size = New System.Drawing.Size(16, 10)
        Me.labInitialCalibrationColour.TabIndex = 233
        '
        'labInitialCalibration
        '
        Me.labInitialCalibration.Location = New System.Drawing.Point(131, 346)
        Me.labInitialCalibration.Name = "labInitialCalibration"
        Me.labInitialCalibration.Size = New System.Drawing.Size(53, 17)
        Me.labInitialCalibration.TabIndex = 232
        Me.labInitialCalibration.Text = "Last Cal :"
        '
        'labTargetPowerColour
        '
        Me.labTargetPowerColour.BackColor = System.Drawing.Color.Red
        Me.labTargetPowerColour.Location = New System.Drawing.Point(93, 350)
        Me.labTargetPowerColour.Name = "labTargetPowerColour"
        Me.labTargetPowerColour.Size = New System.Drawing.Size(16, 10)
        Me.labTargetPowerColour.TabIndex = 231
        '
        'labTargetPower
        '
        Me.labTargetPower.Location = New System.Drawing.Point(14, 346)
        Me.labTargetPower.Name = "labTargetPower"
        Me.labTargetPower.Size = New System.Drawing.Size(77, 17)
        Me.labTargetPower.TabIndex = 230
        Me.labTargetPower.Text = "Target Power :"
        '
        'tabTestType
        '
        Me.tabTestType.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabTestType.Controls.Add(Me.tabTestType_AutoCalibration)
        Me.tabTestType.Controls.Add(Me.tabTestType_ManualCalibration)
        Me.tabTestType.Controls.Add(Me.tabTestType_ManualTest)
        Me.tabTestType.Location = New System.Drawing.Point(403, 65)
        Me.tabTestType.Name = "tabTestType"
        Me.tabTestType.SelectedIndex = 0
        Me.tabTestType.Size = New System.Drawing.Size(281, 335)
        Me.tabTestType.TabIndex = 236
        '
        'tabTestType_AutoCalibration
        '
        Me.tabTestType_AutoCalibration.Controls.Add(Me.labLastCalibrated)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.labNew)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.labOld)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.labNewMaxDiodeCurrentVal)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.labNewGradientVal)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.labNewYInterceptVal)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.labOldMaxDiodeCurrentVal)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.labMaxDiodeCurrent)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.labOldGradientVal)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.labGradient)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.labOldYInterceptVal)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.labYAxisIntercept)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.btnSaveCalibrationResults)
        Me.tabTestType_AutoCalibration.Controls.Add(Me.lvPowerTestResults)
        Me.tabTestType_AutoCalibration.Location = New System.Drawing.Point(4, 25)
        Me.tabTestType_AutoCalibration.Name = "tabTestType_AutoCalibration"
        Me.tabTestType_AutoCalibration.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTestType_AutoCalibration.Size = New System.Drawing.Size(273, 306)
        Me.tabTestType_AutoCalibration.TabIndex = 0
        Me.tabTestType_AutoCalibration.Text = "Auto Cal"
        Me.tabTestType_AutoCalibration.UseVisualStyleBackColor = True
        '
        'labLastCalibrated
        '
        Me.labLastCalibrated.AutoSize = True
        Me.labLastCalibrated.Location = New System.Drawing.Point(0, 6)
        Me.labLastCalibrated.Name = "labLastCalibrated"
        Me.labLastCalibrated.Size = New System.Drawing.Size(83, 13)
        Me.labLastCalibrated.TabIndex = 173
        Me.labLastCalibrated.Text = "Last Calibrated -"
        '
        'labNew
        '
        Me.labNew.AutoSize = True
        Me.labNew.Location = New System.Drawing.Point(194, 198)
        Me.labNew.Name = "labNew"
        Me.labNew.Size = New System.Drawing.Size(35, 13)
        Me.labNew.TabIndex = 172
        Me.labNew.Text = "New :"
        '
        'labOld
        '
        Me.labOld.AutoSize = True
        Me.labOld.Location = New System.Drawing.Point(107, 198)
        Me.labOld.Name = "labOld"
        Me.labOld.Size = New System.Drawing.Size(29, 13)
        Me.labOld.TabIndex = 171
        Me.labOld.Text = "Old :"
        '
        'labNewMaxDiodeCurrentVal
        '
        Me.labNewMaxDiodeCurrentVal.BackColor = System.Drawing.Color.White
        Me.labNewMaxDiodeCurrentVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labNewMaxDiodeCurrentVal.Location = New System.Drawing.Point(187, 257)
        Me.labNewMaxDiodeCurrentVal.Name = "labNewMaxDiodeCurrentVal"
        Me.labNewMaxDiodeCurrentVal.Size = New System.Drawing.Size(70, 18)
        Me.labNewMaxDiodeCurrentVal.TabIndex = 170
        Me.labNewMaxDiodeCurrentVal.Text = "-"
        Me.labNewMaxDiodeCurrentVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labNewGradientVal
        '
        Me.labNewGradientVal.BackColor = System.Drawing.Color.White
        Me.labNewGradientVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labNewGradientVal.Location = New System.Drawing.Point(187, 235)
        Me.labNewGradientVal.Name = "labNewGradientVal"
        Me.labNewGradientVal.Size = New System.Drawing.Size(70, 18)
        Me.labNewGradientVal.TabIndex = 169
        Me.labNewGradientVal.Text = "-"
        Me.labNewGradientVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labNewYInterceptVal
        '
        Me.labNewYInterceptVal.BackColor = System.Drawing.Color.White
        Me.labNewYInterceptVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labNewYInterceptVal.Location = New System.Drawing.Point(187, 214)
        Me.labNewYInterceptVal.Name = "labNewYInterceptVal"
        Me.labNewYInterceptVal.Size = New System.Drawing.Size(70, 18)
        Me.labNewYInterceptVal.TabIndex = 168
        Me.labNewYInterceptVal.Text = "-"
        Me.labNewYInterceptVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labOldMaxDiodeCurrentVal
        '
        Me.labOldMaxDiodeCurrentVal.BackColor = System.Drawing.Color.White
        Me.labOldMaxDiodeCurrentVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labOldMaxDiodeCurrentVal.Location = New System.Drawing.Point(110, 257)
        Me.labOldMaxDiodeCurrentVal.Name = "labOldMaxDiodeCurrentVal"
        Me.labOldMaxDiodeCurrentVal.Size = New System.Drawing.Size(70, 18)
        Me.labOldMaxDiodeCurrentVal.TabIndex = 167
        Me.labOldMaxDiodeCurrentVal.Text = "-"
        Me.labOldMaxDiodeCurrentVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMaxDiodeCurrent
        '
        Me.labMaxDiodeCurrent.AutoSize = True
        Me.labMaxDiodeCurrent.Location = New System.Drawing.Point(5, 258)
        Me.labMaxDiodeCurrent.Name = "labMaxDiodeCurrent"
        Me.labMaxDiodeCurrent.Size = New System.Drawing.Size(101, 13)
        Me.labMaxDiodeCurrent.TabIndex = 166
        Me.labMaxDiodeCurrent.Text = "Max Diode Current :"
        '
        'labOldGradientVal
        '
        Me.labOldGradientVal.BackColor = System.Drawing.Color.White
        Me.labOldGradientVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labOldGradientVal.Location = New System.Drawing.Point(110, 235)
        Me.labOldGradientVal.Name = "labOldGradientVal"
        Me.labOldGradientVal.Size = New System.Drawing.Size(70, 18)
        Me.labOldGradientVal.TabIndex = 165
        Me.labOldGradientVal.Text = "-"
        Me.labOldGradientVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labGradient
        '
        Me.labGradient.AutoSize = True
        Me.labGradient.Location = New System.Drawing.Point(6, 240)
        Me.labGradient.Name = "labGradient"
        Me.labGradient.Size = New System.Drawing.Size(53, 13)
        Me.labGradient.TabIndex = 164
        Me.labGradient.Text = "Gradient :"
        '
        'labOldYInterceptVal
        '
        Me.labOldYInterceptVal.BackColor = System.Drawing.Color.White
        Me.labOldYInterceptVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labOldYInterceptVal.Location = New System.Drawing.Point(110, 214)
        Me.labOldYInterceptVal.Name = "labOldYInterceptVal"
        Me.labOldYInterceptVal.Size = New System.Drawing.Size(70, 18)
        Me.labOldYInterceptVal.TabIndex = 163
        Me.labOldYInterceptVal.Text = "-"
        Me.labOldYInterceptVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labYAxisIntercept
        '
        Me.labYAxisIntercept.AutoSize = True
        Me.labYAxisIntercept.Location = New System.Drawing.Point(6, 215)
        Me.labYAxisIntercept.Name = "labYAxisIntercept"
        Me.labYAxisIntercept.Size = New System.Drawing.Size(87, 13)
        Me.labYAxisIntercept.TabIndex = 162
        Me.labYAxisIntercept.Text = "Y Axis Intercept :"
        '
        'btnSaveCalibrationResults
        '
        Me.btnSaveCalibrationResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveCalibrationResults.Location = New System.Drawing.Point(187, 280)
        Me.btnSaveCalibrationResults.Name = "btnSaveCalibrationResults"
        Me.btnSaveCalibrationResults.Size = New System.Drawing.Size(70, 23)
        Me.btnSaveCalibrationResults.TabIndex = 161
        Me.btnSaveCalibrationResults.Text = "Save Cal"
        Me.btnSaveCalibrationResults.UseVisualStyleBackColor = True
        '
        'lvPowerTestResults
        '
        Me.lvPowerTestResults.GridLines = True
        Me.lvPowerTestResults.Location = New System.Drawing.Point(0, 22)
        Me.lvPowerTestResults.Name = "lvPowerTestResults"
        Me.lvPowerTestResults.Size = New System.Drawing.Size(270, 163)
        Me.lvPowerTestResults.TabIndex = 160
        Me.lvPowerTestResults.UseCompatibleStateImageBehavior = False
        '
        'tabTestType_ManualCalibration
        '
        Me.tabTestType_ManualCalibration.Controls.Add(Me.btnManSaveCalibrationResults)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.Label6)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.lvManualPowerTestResults)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManNewTestResults)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManNewMaxDiodeCurrent)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManNewGradient)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManNewYAxisIntercept)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManOldTestResults)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManOldMaxDiodeCurrent)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManMaxDiodeCurrent)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManOldGradient)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManGradient)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManOldYAxisIntercept)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManYAxisIntercept)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.txtManOutputPowerVal)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.cboManPowerMeterType)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManPowerMeterType)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManOutputPower)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.nudManMeanDemand)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.labManMeanDemand)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.btnManResetPlot)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.btnManPlotData)
        Me.tabTestType_ManualCalibration.Controls.Add(Me.btnManSetDemand)
        Me.tabTestType_ManualCalibration.Location = New System.Drawing.Point(4, 25)
        Me.tabTestType_ManualCalibration.Name = "tabTestType_ManualCalibration"
        Me.tabTestType_ManualCalibration.Size = New System.Drawing.Size(273, 306)
        Me.tabTestType_ManualCalibration.TabIndex = 2
        Me.tabTestType_ManualCalibration.Text = "Manual Cal"
        Me.tabTestType_ManualCalibration.UseVisualStyleBackColor = True
        '
        'btnManSaveCalibrationResults
        '
        Me.btnManSaveCalibrationResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManSaveCalibrationResults.Location = New System.Drawing.Point(183, 116)
        Me.btnManSaveCalibrationResults.Name = "btnManSaveCalibrationResults"
        Me.btnManSaveCalibrationResults.Size = New System.Drawing.Size(63, 30)
        Me.btnManSaveCalibrationResults.TabIndex = 194
        Me.btnManSaveCalibrationResults.Text = "Apply"
        Me.btnManSaveCalibrationResults.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 193
        Me.Label6.Text = "Last Calibrated -"
        '
        'lvManualPowerTestResults
        '
        Me.lvManualPowerTestResults.GridLines = True
        Me.lvManualPowerTestResults.Location = New System.Drawing.Point(1, 19)
        Me.lvManualPowerTestResults.Name = "lvManualPowerTestResults"
        Me.lvManualPowerTestResults.Size = New System.Drawing.Size(270, 94)
        Me.lvManualPowerTestResults.TabIndex = 192
        Me.lvManualPowerTestResults.UseCompatibleStateImageBehavior = False
        '
        'labManNewTestResults
        '
        Me.labManNewTestResults.AutoSize = True
        Me.labManNewTestResults.Location = New System.Drawing.Point(193, 219)
        Me.labManNewTestResults.Name = "labManNewTestResults"
        Me.labManNewTestResults.Size = New System.Drawing.Size(35, 13)
        Me.labManNewTestResults.TabIndex = 191
        Me.labManNewTestResults.Text = "New :"
        '
        'labManNewMaxDiodeCurrent
        '
        Me.labManNewMaxDiodeCurrent.BackColor = System.Drawing.Color.White
        Me.labManNewMaxDiodeCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labManNewMaxDiodeCurrent.Location = New System.Drawing.Point(196, 282)
        Me.labManNewMaxDiodeCurrent.Name = "labManNewMaxDiodeCurrent"
        Me.labManNewMaxDiodeCurrent.Size = New System.Drawing.Size(74, 19)
        Me.labManNewMaxDiodeCurrent.TabIndex = 190
        Me.labManNewMaxDiodeCurrent.Text = "-"
        Me.labManNewMaxDiodeCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labManNewGradient
        '
        Me.labManNewGradient.BackColor = System.Drawing.Color.White
        Me.labManNewGradient.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labManNewGradient.Location = New System.Drawing.Point(196, 259)
        Me.labManNewGradient.Name = "labManNewGradient"
        Me.labManNewGradient.Size = New System.Drawing.Size(74, 19)
        Me.labManNewGradient.TabIndex = 189
        Me.labManNewGradient.Text = "-"
        Me.labManNewGradient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labManNewYAxisIntercept
        '
        Me.labManNewYAxisIntercept.BackColor = System.Drawing.Color.White
        Me.labManNewYAxisIntercept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labManNewYAxisIntercept.Location = New System.Drawing.Point(196, 237)
        Me.labManNewYAxisIntercept.Name = "labManNewYAxisIntercept"
        Me.labManNewYAxisIntercept.Size = New System.Drawing.Size(74, 19)
        Me.labManNewYAxisIntercept.TabIndex = 188
        Me.labManNewYAxisIntercept.Text = "-"
        Me.labManNewYAxisIntercept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labManOldTestResults
        '
        Me.labManOldTestResults.AutoSize = True
        Me.labManOldTestResults.Location = New System.Drawing.Point(111, 218)
        Me.labManOldTestResults.Name = "labManOldTestResults"
        Me.labManOldTestResults.Size = New System.Drawing.Size(29, 13)
        Me.labManOldTestResults.TabIndex = 187
        Me.labManOldTestResults.Text = "Old :"
        '
        'labManOldMaxDiodeCurrent
        '
        Me.labManOldMaxDiodeCurrent.BackColor = System.Drawing.Color.White
        Me.labManOldMaxDiodeCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labManOldMaxDiodeCurrent.Location = New System.Drawing.Point(114, 282)
        Me.labManOldMaxDiodeCurrent.Name = "labManOldMaxDiodeCurrent"
        Me.labManOldMaxDiodeCurrent.Size = New System.Drawing.Size(74, 19)
        Me.labManOldMaxDiodeCurrent.TabIndex = 186
        Me.labManOldMaxDiodeCurrent.Text = "-"
        Me.labManOldMaxDiodeCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labManMaxDiodeCurrent
        '
        Me.labManMaxDiodeCurrent.AutoSize = True
        Me.labManMaxDiodeCurrent.Location = New System.Drawing.Point(2, 286)
        Me.labManMaxDiodeCurrent.Name = "labManMaxDiodeCurrent"
        Me.labManMaxDiodeCurrent.Size = New System.Drawing.Size(101, 13)
        Me.labManMaxDiodeCurrent.TabIndex = 185
        Me.labManMaxDiodeCurrent.Text = "Max Diode Current :"
        '
        'labManOldGradient
        '
        Me.labManOldGradient.BackColor = System.Drawing.Color.White
        Me.labManOldGradient.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labManOldGradient.Location = New System.Drawing.Point(114, 260)
        Me.labManOldGradient.Name = "labManOldGradient"
        Me.labManOldGradient.Size = New System.Drawing.Size(74, 19)
        Me.labManOldGradient.TabIndex = 184
        Me.labManOldGradient.Text = "-"
        Me.labManOldGradient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labManGradient
        '
        Me.labManGradient.AutoSize = True
        Me.labManGradient.Location = New System.Drawing.Point(2, 262)
        Me.labManGradient.Name = "labManGradient"
        Me.labManGradient.Size = New System.Drawing.Size(53, 13)
        Me.labManGradient.TabIndex = 183
        Me.labManGradient.Text = "Gradient :"
        '
        'labManOldYAxisIntercept
        '
        Me.labManOldYAxisIntercept.BackColor = System.Drawing.Color.White
        Me.labManOldYAxisIntercept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labManOldYAxisIntercept.Location = New System.Drawing.Point(114, 237)
        Me.labManOldYAxisIntercept.Name = "labManOldYAxisIntercept"
        Me.labManOldYAxisIntercept.Size = New System.Drawing.Size(74, 19)
        Me.labManOldYAxisIntercept.TabIndex = 182
        Me.labManOldYAxisIntercept.Text = "-"
        Me.labManOldYAxisIntercept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labManYAxisIntercept
        '
        Me.labManYAxisIntercept.AutoSize = True
        Me.labManYAxisIntercept.Location = New System.Drawing.Point(2, 243)
        Me.labManYAxisIntercept.Name = "labManYAxisIntercept"
        Me.labManYAxisIntercept.Size = New System.Drawing.Size(87, 13)
        Me.labManYAxisIntercept.TabIndex = 181
        Me.labManYAxisIntercept.Text = "Y Axis Intercept :"
        '
        'txtManOutputPowerVal
        '
        Me.txtManOutputPowerVal.Location = New System.Drawing.Point(77, 181)
        Me.txtManOutputPowerVal.Name = "txtManOutputPowerVal"
        Me.txtManOutputPowerVal.Size = New System.Drawing.Size(73, 20)
        Me.txtManOutputPowerVal.TabIndex = 180
        '
        'cboManPowerMeterType
        '
        Me.cboManPowerMeterType.Enabled = False
        Me.cboManPowerMeterType.FormattingEnabled = True
        Me.cboManPowerMeterType.Location = New System.Drawing.Point(104, 120)
        Me.cboManPowerMeterType.Name = "cboManPowerMeterType"
        Me.cboManPowerMeterType.Size = New System.Drawing.Size(73, 21)
        Me.cboManPowerMeterType.TabIndex = 179
        Me.cboManPowerMeterType.Text = "External"
        '
        'labManPowerMeterType
        '
        Me.labManPowerMeterType.AutoSize = True
        Me.labManPowerMeterType.Location = New System.Drawing.Point(3, 121)
        Me.labManPowerMeterType.Name = "labManPowerMeterType"
        Me.labManPowerMeterType.Size = New System.Drawing.Size(73, 13)
        Me.labManPowerMeterType.TabIndex = 178
        Me.labManPowerMeterType.Text = "Power Meter :"
        '
        'labManOutputPower
        '
        Me.labManOutputPower.AutoSize = True
        Me.labManOutputPower.Location = New System.Drawing.Point(3, 184)
        Me.labManOutputPower.Name = "labManOutputPower"
        Me.labManOutputPower.Size = New System.Drawing.Size(63, 13)
        Me.labManOutputPower.TabIndex = 177
        Me.labManOutputPower.Text = "Power (W) :"
        '
        'nudManMeanDemand
        '
        Me.nudManMeanDemand.DecimalPlaces = 2
        Me.nudManMeanDemand.Location = New System.Drawing.Point(104, 152)
        Me.nudManMeanDemand.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudManMeanDemand.Name = "nudManMeanDemand"
        Me.nudManMeanDemand.Size = New System.Drawing.Size(73, 20)
        Me.nudManMeanDemand.TabIndex = 176
        Me.nudManMeanDemand.ThousandsSeparator = True
        '
        'labManMeanDemand
        '
        Me.labManMeanDemand.AutoSize = True
        Me.labManMeanDemand.Location = New System.Drawing.Point(3, 152)
        Me.labManMeanDemand.Name = "labManMeanDemand"
        Me.labManMeanDemand.Size = New System.Drawing.Size(69, 13)
        Me.labManMeanDemand.TabIndex = 175
        Me.labManMeanDemand.Text = "Demand (A) :"
        '
        'btnManResetPlot
        '
        Me.btnManResetPlot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManResetPlot.Location = New System.Drawing.Point(215, 181)
        Me.btnManResetPlot.Name = "btnManResetPlot"
        Me.btnManResetPlot.Size = New System.Drawing.Size(53, 30)
        Me.btnManResetPlot.TabIndex = 174
        Me.btnManResetPlot.Text = "Reset"
        Me.btnManResetPlot.UseVisualStyleBackColor = True
        '
        'btnManPlotData
        '
        Me.btnManPlotData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManPlotData.Location = New System.Drawing.Point(158, 181)
        Me.btnManPlotData.Name = "btnManPlotData"
        Me.btnManPlotData.Size = New System.Drawing.Size(51, 30)
        Me.btnManPlotData.TabIndex = 173
        Me.btnManPlotData.Text = "Plot"
        Me.btnManPlotData.UseVisualStyleBackColor = True
        '
        'btnManSetDemand
        '
        Me.btnManSetDemand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnManSetDemand.Location = New System.Drawing.Point(183, 147)
        Me.btnManSetDemand.Name = "btnManSetDemand"
        Me.btnManSetDemand.Size = New System.Drawing.Size(63, 30)
        Me.btnManSetDemand.TabIndex = 172
        Me.btnManSetDemand.Text = "Set"
        Me.btnManSetDemand.UseVisualStyleBackColor = True
        '
        'tabTestType_ManualTest
        '
        Me.tabTestType_ManualTest.Controls.Add(Me.nudMeanDemand)
        Me.tabTestType_ManualTest.Controls.Add(Me.labMeanDemand)
        Me.tabTestType_ManualTest.Controls.Add(Me.btnResetManualPlot)
        Me.tabTestType_ManualTest.Controls.Add(Me.btnPlotManualDataPoint)
        Me.tabTestType_ManualTest.Controls.Add(Me.btnSetManualDemand)
        Me.tabTestType_ManualTest.Location = New System.Drawing.Point(4, 25)
        Me.tabTestType_ManualTest.Name = "tabTestType_ManualTest"
        Me.tabTestType_ManualTest.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTestType_ManualTest.Size = New System.Drawing.Size(273, 306)
        Me.tabTestType_ManualTest.TabIndex = 1
        Me.tabTestType_ManualTest.Text = "Manual Test"
        Me.tabTestType_ManualTest.UseVisualStyleBackColor = True
        '
        'nudMeanDemand
        '
        Me.nudMeanDemand.DecimalPlaces = 2
        Me.nudMeanDemand.Location = New System.Drawing.Point(135, 19)
        Me.nudMeanDemand.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudMeanDemand.Name = "nudMeanDemand"
        Me.nudMeanDemand.Size = New System.Drawing.Size(70, 20)
        Me.nudMeanDemand.TabIndex = 154
        Me.nudMeanDemand.ThousandsSeparator = True
        '
        'labMeanDemand
        '
        Me.labMeanDemand.AutoSize = True
        Me.labMeanDemand.Location = New System.Drawing.Point(6, 21)
        Me.labMeanDemand.Name = "labMeanDemand"
        Me.labMeanDemand.Size = New System.Drawing.Size(93, 13)
        Me.labMeanDemand.TabIndex = 153
        Me.labMeanDemand.Text = "Mean Demand (A)"
        '
        'btnResetManualPlot
        '
        Me.btnResetManualPlot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResetManualPlot.Location = New System.Drawing.Point(191, 61)
        Me.btnResetManualPlot.Name = "btnResetManualPlot"
        Me.btnResetManualPlot.Size = New System.Drawing.Size(75, 30)
        Me.btnResetManualPlot.TabIndex = 2
        Me.btnResetManualPlot.Text = "Reset Plot"
        Me.btnResetManualPlot.UseVisualStyleBackColor = True
        '
        'btnPlotManualDataPoint
        '
        Me.btnPlotManualDataPoint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlotManualDataPoint.Location = New System.Drawing.Point(99, 61)
        Me.btnPlotManualDataPoint.Name = "btnPlotManualDataPoint"
        Me.btnPlotManualDataPoint.Size = New System.Drawing.Size(75, 30)
        Me.btnPlotManualDataPoint.TabIndex = 1
        Me.btnPlotManualDataPoint.Text = "Plot Data"
        Me.btnPlotManualDataPoint.UseVisualStyleBackColor = True
        '
        'btnSetManualDemand
        '
        Me.btnSetManualDemand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetManualDemand.Location = New System.Drawing.Point(9, 61)
        Me.btnSetManualDemand.Name = "btnSetManualDemand"
        Me.btnSetManualDemand.Size = New System.Drawing.Size(75, 30)
        Me.btnSetManualDemand.TabIndex = 0
        Me.btnSetManualDemand.Text = "Set Demand"
        Me.btnSetManualDemand.UseVisualStyleBackColor = True
        '
        'labBestFitColour
        '
        Me.labBestFitColour.BackColor = System.Drawing.Color.Yellow
        Me.labBestFitColour.Location = New System.Drawing.Point(367, 350)
        Me.labBestFitColour.Name = "labBestFitColour"
        Me.labBestFitColour.Size = New System.Drawing.Size(16, 10)
        Me.labBestFitColour.TabIndex = 238
        '
        'labBestFit
        '
        Me.labBestFit.Location = New System.Drawing.Point(310, 346)
        Me.labBestFit.Name = "labBestFit"
        Me.labBestFit.Size = New System.Drawing.Size(52, 17)
        Me.labBestFit.TabIndex = 237
        Me.labBestFit.Text = "Best Fit :"
        '
        'tmrManualDiodeCalibration
        '
        Me.tmrManualDiodeCalibration.Interval = 1000
        '
        'frmPowerTest_New
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(688, 424)
        Me.ControlBox = False
        Me.Controls.Add(Me.labBestFitColour)
        Me.Controls.Add(Me.labBestFit)
        Me.Controls.Add(Me.tabTestType)
        Me.Controls.Add(Me.labThisCalibrationColour)
        Me.Controls.Add(Me.labThisCalibration)
        Me.Controls.Add(Me.labInitialCalibrationColour)
        Me.Controls.Add(Me.labInitialCalibration)
        Me.Controls.Add(Me.labTargetPowerColour)
        Me.Controls.Add(Me.labTargetPower)
        Me.Controls.Add(Me.ssMain)
        Me.Controls.Add(Me.picOutputDisplay)
        Me.Controls.Add(Me.tsLocalToolStrip)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPowerTest_New"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Maintenance - Power Test"
        Me.tsLocalToolStrip.ResumeLayout(False)
        Me.tsLocalToolStrip.PerformLayout()
        CType(Me.picOutputDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.tabTestType.ResumeLayout(False)
        Me.tabTestType_AutoCalibration.ResumeLayout(False)
        Me.tabTestType_AutoCalibration.PerformLayout()
        Me.tabTestType_ManualCalibration.ResumeLayout(False)
        Me.tabTestType_ManualCalibration.PerformLayout()
        CType(Me.nudManMeanDemand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTestType_ManualTest.ResumeLayout(False)
        Me.tabTestType_ManualTest.PerformLayout()
        CType(Me.nudMeanDemand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsLocalToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tslbtnStartTest As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnPauseTest As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnStopTest As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnPowerTest As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnInterlockStatus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnSoftwareVersions As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnCommunicationsMonitor As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnMachineInterface As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnAdvancedDiagnostics As System.Windows.Forms.ToolStripButton
    Friend WithEvents tmrPowerTest As System.Windows.Forms.Timer
    Friend WithEvents picOutputDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents ssMain As System.Windows.Forms.StatusStrip
    Friend WithEvents sslabStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sspbProgress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents labThisCalibrationColour As System.Windows.Forms.Label
    Friend WithEvents labThisCalibration As System.Windows.Forms.Label
    Friend WithEvents labInitialCalibrationColour As System.Windows.Forms.Label
    Friend WithEvents labInitialCalibration As System.Windows.Forms.Label
    Friend WithEvents labTargetPowerColour As System.Windows.Forms.Label
    Friend WithEvents labTargetPower As System.Windows.Forms.Label
    Friend WithEvents tabTestType As System.Windows.Forms.TabControl
    Friend WithEvents tabTestType_AutoCalibration As System.Windows.Forms.TabPage
    Friend WithEvents tabTestType_ManualTest As System.Windows.Forms.TabPage
    Friend WithEvents labNewMaxDiodeCurrentVal As System.Windows.Forms.Label
    Friend WithEvents labNewGradientVal As System.Windows.Forms.Label
    Friend WithEvents labNewYInterceptVal As System.Windows.Forms.Label
    Friend WithEvents labOldMaxDiodeCurrentVal As System.Windows.Forms.Label
    Friend WithEvents labMaxDiodeCurrent As System.Windows.Forms.Label
    Friend WithEvents labOldGradientVal As System.Windows.Forms.Label
    Friend WithEvents labGradient As System.Windows.Forms.Label
    Friend WithEvents labOldYInterceptVal As System.Windows.Forms.Label
    Friend WithEvents labYAxisIntercept As System.Windows.Forms.Label
    Friend WithEvents btnSaveCalibrationResults As System.Windows.Forms.Button
    Friend WithEvents lvPowerTestResults As System.Windows.Forms.ListView
    Friend WithEvents btnResetManualPlot As System.Windows.Forms.Button
    Friend WithEvents btnPlotManualDataPoint As System.Windows.Forms.Button
    Friend WithEvents btnSetManualDemand As System.Windows.Forms.Button
    Friend WithEvents nudMeanDemand As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMeanDemand As System.Windows.Forms.Label
    Friend WithEvents labLastCalibrated As System.Windows.Forms.Label
    Friend WithEvents labBestFitColour As System.Windows.Forms.Label
    Friend WithEvents labBestFit As System.Windows.Forms.Label
    Friend WithEvents tabTestType_ManualCalibration As System.Windows.Forms.TabPage
    Friend WithEvents labManOldTestResults As System.Windows.Forms.Label
    Friend WithEvents labManOldMaxDiodeCurrent As System.Windows.Forms.Label
    Friend WithEvents labManMaxDiodeCurrent As System.Windows.Forms.Label
    Friend WithEvents labManOldGradient As System.Windows.Forms.Label
    Friend WithEvents labManGradient As System.Windows.Forms.Label
    Friend WithEvents labManOldYAxisIntercept As System.Windows.Forms.Label
    Friend WithEvents labManYAxisIntercept As System.Windows.Forms.Label
    Friend WithEvents txtManOutputPowerVal As System.Windows.Forms.TextBox
    Friend WithEvents cboManPowerMeterType As System.Windows.Forms.ComboBox
    Friend WithEvents labManPowerMeterType As System.Windows.Forms.Label
    Friend WithEvents labManOutputPower As System.Windows.Forms.Label
    Friend WithEvents nudManMeanDemand As System.Windows.Forms.NumericUpDown
    Friend WithEvents labManMeanDemand As System.Windows.Forms.Label
    Friend WithEvents btnManResetPlot As System.Windows.Forms.Button
    Friend WithEvents btnManPlotData As System.Windows.Forms.Button
    Friend WithEvents btnManSetDemand As System.Windows.Forms.Button
    Friend WithEvents labManNewTestResults As System.Windows.Forms.Label
    Friend WithEvents labManNewMaxDiodeCurrent As System.Windows.Forms.Label
    Friend WithEvents labManNewGradient As System.Windows.Forms.Label
    Friend WithEvents labManNewYAxisIntercept As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lvManualPowerTestResults As System.Windows.Forms.ListView
    Friend WithEvents btnManSaveCalibrationResults As System.Windows.Forms.Button
    Friend WithEvents tmrManualDiodeCalibration As System.Windows.Forms.Timer
    Friend WithEvents labNew As System.Windows.Forms.Label
    Friend WithEvents labOld As System.Windows.Forms.Label
End Class
