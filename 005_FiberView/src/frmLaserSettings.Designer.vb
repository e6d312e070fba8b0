Partial Class frmLaserSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Alignment Laser")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Settings")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Scanner")
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLaserSettings))
        Me.trvLaserSettings = New System.Windows.Forms.TreeView
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSaveShutterConfig = New System.Windows.Forms.Button
        Me.panPDBrightness = New System.Windows.Forms.Panel
        Me.chBxPDTimeout = New System.Windows.Forms.CheckBox
        Me.labNoPDFitted = New System.Windows.Forms.Label
        Me.labPDBrightnessPercent = New System.Windows.Forms.Label
        Me.labPDBrightness = New System.Windows.Forms.Label
        Me.nudPDBrightness = New System.Windows.Forms.NumericUpDown
        Me.labPointingDiode = New System.Windows.Forms.Label
        Me.labPointingDiodeSeparator = New System.Windows.Forms.Label
        Me.panScanner = New System.Windows.Forms.Panel
        Me.btnSaveScannerSettings = New System.Windows.Forms.Button
        Me.chkScannerFitted = New System.Windows.Forms.CheckBox
        Me.labScanner = New System.Windows.Forms.Label
        Me.labScannerSeparator = New System.Windows.Forms.Label
        Me.panParameterSettings = New System.Windows.Forms.Panel
        Me.btnSaveResidues = New System.Windows.Forms.Button
        Me.chkUseMeanCurrentResidues = New System.Windows.Forms.CheckBox
        Me.chkUsePeakCurrentResidues = New System.Windows.Forms.CheckBox
        Me.labParameterSettings = New System.Windows.Forms.Label
        Me.labParamSettingsSeparator = New System.Windows.Forms.Label
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.labshutterConfigSeparator = New System.Windows.Forms.Label
        Me.panShutterConfig = New System.Windows.Forms.Panel
        Me.labShutterLink4 = New System.Windows.Forms.Label
        Me.labShutterLink3 = New System.Windows.Forms.Label
        Me.labShutterLink2 = New System.Windows.Forms.Label
        Me.labShutterLink1 = New System.Windows.Forms.Label
        Me.chkbxShutter4RemLocal = New System.Windows.Forms.CheckBox
        Me.chkbxShutter3RemLocal = New System.Windows.Forms.CheckBox
        Me.chkbxShutter2RemLocal = New System.Windows.Forms.CheckBox
        Me.chkbxShutter1RemLocal = New System.Windows.Forms.CheckBox
        Me.chkBxShutOpenProcCycle = New System.Windows.Forms.CheckBox
        Me.labshutterConfig = New System.Windows.Forms.Label
        Me.combxShutterSharing = New System.Windows.Forms.ComboBox
        Me.chkboxShutter4 = New System.Windows.Forms.CheckBox
        Me.chkboxShutter2 = New System.Windows.Forms.CheckBox
        Me.chkboxShutter3 = New System.Windows.Forms.CheckBox
        Me.chkboxShutter1 = New System.Windows.Forms.CheckBox
        Me.labsolenoidConfigSeparator = New System.Windows.Forms.Label
        Me.labsolenoidSettings = New System.Windows.Forms.Label
        Me.panSolenoidSettings = New System.Windows.Forms.Panel
        Me.btnSaveSolenoidSettings = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnUpdateSetPoint = New System.Windows.Forms.Button
        Me.lblSetPoint = New System.Windows.Forms.Label
        Me.numUpDnSolenoidSetPoint = New System.Windows.Forms.NumericUpDown
        Me.lblCurrentSolenoidState = New System.Windows.Forms.Label
        Me.btnCloseSolenoid = New System.Windows.Forms.Button
        Me.btnOpenSolenoid = New System.Windows.Forms.Button
        Me.panPowerSupply = New System.Windows.Forms.Panel
        Me.btnSaveControlMode = New System.Windows.Forms.Button
        Me.powerSupplyLocalRemoteBtn = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.panLowPowerMode = New System.Windows.Forms.Panel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.labLowPowermode = New System.Windows.Forms.Label
        Me.labLowPowerModeSeparator = New System.Windows.Forms.Label
        Me.lblLowPowerModeEnabled = New System.Windows.Forms.Label
        Me.dgLowPowerMode = New System.Windows.Forms.DataGridView
        Me.modId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.modLpEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.modLpSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.picLowPowerModeEnabled = New System.Windows.Forms.PictureBox
        Me.chkEnableLowPowerMode = New System.Windows.Forms.CheckBox
        Me.btnSetLowPowerModuleIds = New System.Windows.Forms.Button
        Me.panTimelock = New System.Windows.Forms.Panel
        Me.prgBarTimeout = New System.Windows.Forms.ProgressBar
        Me.btnResetAlarmsWarnings = New System.Windows.Forms.Button
        Me.panTimeoutStatus = New System.Windows.Forms.Panel
        Me.lblAlarmsWarningsTitle = New System.Windows.Forms.Label
        Me.lblAlarmsWarnings = New System.Windows.Forms.Label
        Me.btnDownloadBinFile = New System.Windows.Forms.Button
        Me.lblCurrentTime = New System.Windows.Forms.Label
        Me.lblCurrentTimeDate = New System.Windows.Forms.Label
        Me.lblEndTimeDay = New System.Windows.Forms.Label
        Me.lblWarningTimeDay = New System.Windows.Forms.Label
        Me.lblCurrentTimeDay = New System.Windows.Forms.Label
        Me.lblCurrentTimeTime = New System.Windows.Forms.Label
        Me.picBatteryLed = New System.Windows.Forms.PictureBox
        Me.lblTimelock = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblEndTimeDate = New System.Windows.Forms.Label
        Me.lblEndTime = New System.Windows.Forms.Label
        Me.lblWarningTimeDate = New System.Windows.Forms.Label
        Me.lblWarningTime = New System.Windows.Forms.Label
        Me.lblBatteryState = New System.Windows.Forms.Label
        Me.lblWarningTimeTime = New System.Windows.Forms.Label
        Me.lblEndTimeTime = New System.Windows.Forms.Label
        Me.tmrTimelockRequest = New System.Windows.Forms.Timer(Me.components)
        Me.panAlignmentLaser = New System.Windows.Forms.Panel
        Me.chBxPDTimeout2 = New System.Windows.Forms.CheckBox
        Me.lblEnableRal = New System.Windows.Forms.Label
        Me.btnTurnOnRal = New System.Windows.Forms.Button
        Me.lblMsgSent = New System.Windows.Forms.Label
        Me.btnDec = New System.Windows.Forms.Button
        Me.btnInc = New System.Windows.Forms.Button
        Me.lblIncAmount = New System.Windows.Forms.Label
        Me.lblAlignmentLaser = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrRalState = New System.Windows.Forms.Timer(Me.components)
        Me.panSimmer = New System.Windows.Forms.Panel
        Me.lblSimmer = New System.Windows.Forms.Label
        Me.tblOutPowerOffset = New System.Windows.Forms.TableLayoutPanel
        Me.lblSimmerLevelVal = New System.Windows.Forms.Label
        Me.lblSimmerLevel = New System.Windows.Forms.Label
        Me.cbxTempCompDemand = New System.Windows.Forms.ComboBox
        Me.lblTempComp = New System.Windows.Forms.Label
        Me.lblTempCompVal = New System.Windows.Forms.Label
        Me.lblSimmerLevelOnLaser = New System.Windows.Forms.Label
        Me.lblPCOVal = New System.Windows.Forms.Label
        Me.lblPcal = New System.Windows.Forms.Label
        Me.udPcal = New System.Windows.Forms.NumericUpDown
        Me.btnSetPcal = New System.Windows.Forms.Button
        Me.lblPcalVal = New System.Windows.Forms.Label
        Me.udSimmerLevel = New System.Windows.Forms.NumericUpDown
        Me.btnSetTempComp = New System.Windows.Forms.Button
        Me.BtnSimmerLevel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.panPDBrightness.SuspendLayout()
        CType(Me.nudPDBrightness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panScanner.SuspendLayout()
        Me.panParameterSettings.SuspendLayout()
        Me.panShutterConfig.SuspendLayout()
        Me.panSolenoidSettings.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numUpDnSolenoidSetPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPowerSupply.SuspendLayout()
        Me.panLowPowerMode.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgLowPowerMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLowPowerModeEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTimelock.SuspendLayout()
        Me.panTimeoutStatus.SuspendLayout()
        CType(Me.picBatteryLed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panAlignmentLaser.SuspendLayout()
        Me.panSimmer.SuspendLayout()
        Me.tblOutPowerOffset.SuspendLayout()
        CType(Me.udPcal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udSimmerLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'trvLaserSettings
        '
        Me.trvLaserSettings.BackColor = System.Drawing.SystemColors.Control
        Me.trvLaserSettings.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trvLaserSettings.ForeColor = System.Drawing.SystemColors.Highlight
        Me.trvLaserSettings.ItemHeight = 20
        Me.trvLaserSettings.Location = New System.Drawing.Point(3, 10)
        Me.trvLaserSettings.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.trvLaserSettings.Name = "trvLaserSettings"
        TreeNode1.Name = "tv1PointingDiode"
        TreeNode1.Text = "Alignment Laser"
        TreeNode2.Name = "tv1ParameterSettings"
        TreeNode2.Text = "Settings"
        TreeNode3.Name = "tv1BeamDelivery_Scanner"
        TreeNode3.Text = "Scanner"
        Me.trvLaserSettings.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3})
        Me.trvLaserSettings.Size = New System.Drawing.Size(236, 342)
        Me.trvLaserSettings.TabIndex = 269
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnCancel.Location = New System.Drawing.Point(144, 131)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(63, 30)
        Me.btnCancel.TabIndex = 272
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSaveShutterConfig
        '
        Me.btnSaveShutterConfig.AutoSize = True
        Me.btnSaveShutterConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveShutterConfig.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnSaveShutterConfig.Location = New System.Drawing.Point(162, 195)
        Me.btnSaveShutterConfig.Name = "btnSaveShutterConfig"
        Me.btnSaveShutterConfig.Size = New System.Drawing.Size(60, 30)
        Me.btnSaveShutterConfig.TabIndex = 271
        Me.btnSaveShutterConfig.Text = "Save"
        Me.btnSaveShutterConfig.UseVisualStyleBackColor = True
        '
        'panPDBrightness
        '
        Me.panPDBrightness.Controls.Add(Me.chBxPDTimeout)
        Me.panPDBrightness.Controls.Add(Me.labNoPDFitted)
        Me.panPDBrightness.Controls.Add(Me.labPDBrightnessPercent)
        Me.panPDBrightness.Controls.Add(Me.labPDBrightness)
        Me.panPDBrightness.Controls.Add(Me.nudPDBrightness)
        Me.panPDBrightness.Controls.Add(Me.labPointingDiode)
        Me.panPDBrightness.Controls.Add(Me.labPointingDiodeSeparator)
        Me.panPDBrightness.Controls.Add(Me.btnCancel)
        Me.panPDBrightness.ForeColor = System.Drawing.SystemColors.Highlight
        Me.panPDBrightness.Location = New System.Drawing.Point(74, 200)
        Me.panPDBrightness.Name = "panPDBrightness"
        Me.panPDBrightness.Size = New System.Drawing.Size(275, 25)
        Me.panPDBrightness.TabIndex = 279
        '
        'chBxPDTimeout
        '
        Me.chBxPDTimeout.AutoSize = True
        Me.chBxPDTimeout.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chBxPDTimeout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chBxPDTimeout.Location = New System.Drawing.Point(12, 55)
        Me.chBxPDTimeout.Name = "chBxPDTimeout"
        Me.chBxPDTimeout.Size = New System.Drawing.Size(110, 17)
        Me.chBxPDTimeout.TabIndex = 281
        Me.chBxPDTimeout.Text = "Time Out Disabled"
        Me.chBxPDTimeout.UseVisualStyleBackColor = True
        Me.chBxPDTimeout.Visible = False
        '
        'labNoPDFitted
        '
        Me.labNoPDFitted.AutoSize = True
        Me.labNoPDFitted.Location = New System.Drawing.Point(13, 57)
        Me.labNoPDFitted.Name = "labNoPDFitted"
        Me.labNoPDFitted.Size = New System.Drawing.Size(119, 13)
        Me.labNoPDFitted.TabIndex = 268
        Me.labNoPDFitted.Text = "No pointing diode fitted."
        '
        'labPDBrightnessPercent
        '
        Me.labPDBrightnessPercent.AutoSize = True
        Me.labPDBrightnessPercent.Location = New System.Drawing.Point(162, 29)
        Me.labPDBrightnessPercent.Name = "labPDBrightnessPercent"
        Me.labPDBrightnessPercent.Size = New System.Drawing.Size(15, 13)
        Me.labPDBrightnessPercent.TabIndex = 267
        Me.labPDBrightnessPercent.Text = "%"
        '
        'labPDBrightness
        '
        Me.labPDBrightness.AutoSize = True
        Me.labPDBrightness.Location = New System.Drawing.Point(13, 29)
        Me.labPDBrightness.Name = "labPDBrightness"
        Me.labPDBrightness.Size = New System.Drawing.Size(56, 13)
        Me.labPDBrightness.TabIndex = 266
        Me.labPDBrightness.Text = "Brightness"
        '
        'nudPDBrightness
        '
        Me.nudPDBrightness.Location = New System.Drawing.Point(106, 27)
        Me.nudPDBrightness.Name = "nudPDBrightness"
        Me.nudPDBrightness.Size = New System.Drawing.Size(52, 20)
        Me.nudPDBrightness.TabIndex = 265
        '
        'labPointingDiode
        '
        Me.labPointingDiode.AutoSize = True
        Me.labPointingDiode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPointingDiode.Location = New System.Drawing.Point(13, 3)
        Me.labPointingDiode.Name = "labPointingDiode"
        Me.labPointingDiode.Size = New System.Drawing.Size(90, 13)
        Me.labPointingDiode.TabIndex = 264
        Me.labPointingDiode.Text = "Pointing Diode"
        '
        'labPointingDiodeSeparator
        '
        Me.labPointingDiodeSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labPointingDiodeSeparator.Location = New System.Drawing.Point(4, 9)
        Me.labPointingDiodeSeparator.Name = "labPointingDiodeSeparator"
        Me.labPointingDiodeSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labPointingDiodeSeparator.TabIndex = 263
        Me.labPointingDiodeSeparator.Text = "none"
        '
        'panScanner
        '
        Me.panScanner.Controls.Add(Me.btnSaveScannerSettings)
        Me.panScanner.Controls.Add(Me.chkScannerFitted)
        Me.panScanner.Controls.Add(Me.labScanner)
        Me.panScanner.Controls.Add(Me.labScannerSeparator)
        Me.panScanner.ForeColor = System.Drawing.SystemColors.Highlight
        Me.panScanner.Location = New System.Drawing.Point(16, 77)
        Me.panScanner.Name = "panScanner"
        Me.panScanner.Size = New System.Drawing.Size(275, 23)
        Me.panScanner.TabIndex = 281
        '
        'btnSaveScannerSettings
        '
        Me.btnSaveScannerSettings.Location = New System.Drawing.Point(145, 93)
        Me.btnSaveScannerSettings.Name = "btnSaveScannerSettings"
        Me.btnSaveScannerSettings.Size = New System.Drawing.Size(60, 30)
        Me.btnSaveScannerSettings.TabIndex = 269
        Me.btnSaveScannerSettings.Text = "save"
        Me.btnSaveScannerSettings.UseVisualStyleBackColor = True
        '
        'chkScannerFitted
        '
        Me.chkScannerFitted.AutoSize = True
        Me.chkScannerFitted.Location = New System.Drawing.Point(14, 30)
        Me.chkScannerFitted.Name = "chkScannerFitted"
        Me.chkScannerFitted.Size = New System.Drawing.Size(109, 17)
        Me.chkScannerFitted.TabIndex = 268
        Me.chkScannerFitted.Text = "Scan Head Fitted"
        Me.chkScannerFitted.UseVisualStyleBackColor = True
        '
        'labScanner
        '
        Me.labScanner.AutoSize = True
        Me.labScanner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScanner.Location = New System.Drawing.Point(14, 3)
        Me.labScanner.Name = "labScanner"
        Me.labScanner.Size = New System.Drawing.Size(54, 13)
        Me.labScanner.TabIndex = 264
        Me.labScanner.Text = "Scanner"
        '
        'labScannerSeparator
        '
        Me.labScannerSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labScannerSeparator.Location = New System.Drawing.Point(5, 9)
        Me.labScannerSeparator.Name = "labScannerSeparator"
        Me.labScannerSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labScannerSeparator.TabIndex = 263
        Me.labScannerSeparator.Text = "labParameterSettingsSeparator"
        '
        'panParameterSettings
        '
        Me.panParameterSettings.Controls.Add(Me.btnSaveResidues)
        Me.panParameterSettings.Controls.Add(Me.chkUseMeanCurrentResidues)
        Me.panParameterSettings.Controls.Add(Me.chkUsePeakCurrentResidues)
        Me.panParameterSettings.Controls.Add(Me.labParameterSettings)
        Me.panParameterSettings.Controls.Add(Me.labParamSettingsSeparator)
        Me.panParameterSettings.ForeColor = System.Drawing.SystemColors.Highlight
        Me.panParameterSettings.Location = New System.Drawing.Point(73, 106)
        Me.panParameterSettings.Name = "panParameterSettings"
        Me.panParameterSettings.Size = New System.Drawing.Size(275, 20)
        Me.panParameterSettings.TabIndex = 280
        '
        'btnSaveResidues
        '
        Me.btnSaveResidues.Location = New System.Drawing.Point(146, 94)
        Me.btnSaveResidues.Name = "btnSaveResidues"
        Me.btnSaveResidues.Size = New System.Drawing.Size(60, 30)
        Me.btnSaveResidues.TabIndex = 270
        Me.btnSaveResidues.Text = "save"
        Me.btnSaveResidues.UseVisualStyleBackColor = True
        '
        'chkUseMeanCurrentResidues
        '
        Me.chkUseMeanCurrentResidues.AutoSize = True
        Me.chkUseMeanCurrentResidues.Location = New System.Drawing.Point(14, 30)
        Me.chkUseMeanCurrentResidues.Name = "chkUseMeanCurrentResidues"
        Me.chkUseMeanCurrentResidues.Size = New System.Drawing.Size(159, 17)
        Me.chkUseMeanCurrentResidues.TabIndex = 268
        Me.chkUseMeanCurrentResidues.Text = "Use Mean Current Residues"
        Me.chkUseMeanCurrentResidues.UseVisualStyleBackColor = True
        '
        'chkUsePeakCurrentResidues
        '
        Me.chkUsePeakCurrentResidues.AutoSize = True
        Me.chkUsePeakCurrentResidues.Location = New System.Drawing.Point(14, 61)
        Me.chkUsePeakCurrentResidues.Name = "chkUsePeakCurrentResidues"
        Me.chkUsePeakCurrentResidues.Size = New System.Drawing.Size(157, 17)
        Me.chkUsePeakCurrentResidues.TabIndex = 267
        Me.chkUsePeakCurrentResidues.Text = "Use Peak Current Residues"
        Me.chkUsePeakCurrentResidues.UseVisualStyleBackColor = True
        '
        'labParameterSettings
        '
        Me.labParameterSettings.AutoSize = True
        Me.labParameterSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labParameterSettings.Location = New System.Drawing.Point(14, 3)
        Me.labParameterSettings.Name = "labParameterSettings"
        Me.labParameterSettings.Size = New System.Drawing.Size(114, 13)
        Me.labParameterSettings.TabIndex = 264
        Me.labParameterSettings.Text = "Parameter Settings"
        '
        'labParamSettingsSeparator
        '
        Me.labParamSettingsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labParamSettingsSeparator.Location = New System.Drawing.Point(7, 10)
        Me.labParamSettingsSeparator.Name = "labParamSettingsSeparator"
        Me.labParamSettingsSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labParamSettingsSeparator.TabIndex = 269
        Me.labParamSettingsSeparator.Text = "labParameterSettingsSeparator"
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 500
        '
        'labshutterConfigSeparator
        '
        Me.labshutterConfigSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labshutterConfigSeparator.Location = New System.Drawing.Point(6, 7)
        Me.labshutterConfigSeparator.Name = "labshutterConfigSeparator"
        Me.labshutterConfigSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labshutterConfigSeparator.TabIndex = 263
        Me.labshutterConfigSeparator.Text = "labParameterSettingsSeparator"
        '
        'panShutterConfig
        '
        Me.panShutterConfig.Controls.Add(Me.labShutterLink4)
        Me.panShutterConfig.Controls.Add(Me.labShutterLink3)
        Me.panShutterConfig.Controls.Add(Me.labShutterLink2)
        Me.panShutterConfig.Controls.Add(Me.labShutterLink1)
        Me.panShutterConfig.Controls.Add(Me.chkbxShutter4RemLocal)
        Me.panShutterConfig.Controls.Add(Me.chkbxShutter3RemLocal)
        Me.panShutterConfig.Controls.Add(Me.chkbxShutter2RemLocal)
        Me.panShutterConfig.Controls.Add(Me.chkbxShutter1RemLocal)
        Me.panShutterConfig.Controls.Add(Me.chkBxShutOpenProcCycle)
        Me.panShutterConfig.Controls.Add(Me.labshutterConfig)
        Me.panShutterConfig.Controls.Add(Me.combxShutterSharing)
        Me.panShutterConfig.Controls.Add(Me.btnSaveShutterConfig)
        Me.panShutterConfig.Controls.Add(Me.chkboxShutter4)
        Me.panShutterConfig.Controls.Add(Me.chkboxShutter2)
        Me.panShutterConfig.Controls.Add(Me.chkboxShutter3)
        Me.panShutterConfig.Controls.Add(Me.chkboxShutter1)
        Me.panShutterConfig.Controls.Add(Me.labshutterConfigSeparator)
        Me.panShutterConfig.ForeColor = System.Drawing.SystemColors.Highlight
        Me.panShutterConfig.Location = New System.Drawing.Point(73, 19)
        Me.panShutterConfig.Name = "panShutterConfig"
        Me.panShutterConfig.Size = New System.Drawing.Size(375, 20)
        Me.panShutterConfig.TabIndex = 282
        '
        'labShutterLink4
        '
        Me.labShutterLink4.AutoSize = True
        Me.labShutterLink4.Enabled = False
        Me.labShutterLink4.Location = New System.Drawing.Point(100, 108)
        Me.labShutterLink4.Name = "labShutterLink4"
        Me.labShutterLink4.Size = New System.Drawing.Size(55, 13)
        Me.labShutterLink4.TabIndex = 277
        Me.labShutterLink4.Text = "________"
        '
        'labShutterLink3
        '
        Me.labShutterLink3.AutoSize = True
        Me.labShutterLink3.Enabled = False
        Me.labShutterLink3.Location = New System.Drawing.Point(100, 79)
        Me.labShutterLink3.Name = "labShutterLink3"
        Me.labShutterLink3.Size = New System.Drawing.Size(55, 13)
        Me.labShutterLink3.TabIndex = 276
        Me.labShutterLink3.Text = "________"
        '
        'labShutterLink2
        '
        Me.labShutterLink2.AutoSize = True
        Me.labShutterLink2.Enabled = False
        Me.labShutterLink2.Location = New System.Drawing.Point(100, 50)
        Me.labShutterLink2.Name = "labShutterLink2"
        Me.labShutterLink2.Size = New System.Drawing.Size(55, 13)
        Me.labShutterLink2.TabIndex = 275
        Me.labShutterLink2.Text = "________"
        '
        'labShutterLink1
        '
        Me.labShutterLink1.AutoSize = True
        Me.labShutterLink1.Enabled = False
        Me.labShutterLink1.Location = New System.Drawing.Point(100, 21)
        Me.labShutterLink1.Name = "labShutterLink1"
        Me.labShutterLink1.Size = New System.Drawing.Size(55, 13)
        Me.labShutterLink1.TabIndex = 274
        Me.labShutterLink1.Text = "________"
        '
        'chkbxShutter4RemLocal
        '
        Me.chkbxShutter4RemLocal.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkbxShutter4RemLocal.AutoSize = True
        Me.chkbxShutter4RemLocal.Enabled = False
        Me.chkbxShutter4RemLocal.Location = New System.Drawing.Point(162, 108)
        Me.chkbxShutter4RemLocal.Name = "chkbxShutter4RemLocal"
        Me.chkbxShutter4RemLocal.Size = New System.Drawing.Size(43, 23)
        Me.chkbxShutter4RemLocal.TabIndex = 273
        Me.chkbxShutter4RemLocal.Text = "Local"
        Me.chkbxShutter4RemLocal.UseVisualStyleBackColor = True
        '
        'chkbxShutter3RemLocal
        '
        Me.chkbxShutter3RemLocal.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkbxShutter3RemLocal.AutoSize = True
        Me.chkbxShutter3RemLocal.Enabled = False
        Me.chkbxShutter3RemLocal.Location = New System.Drawing.Point(162, 79)
        Me.chkbxShutter3RemLocal.Name = "chkbxShutter3RemLocal"
        Me.chkbxShutter3RemLocal.Size = New System.Drawing.Size(43, 23)
        Me.chkbxShutter3RemLocal.TabIndex = 272
        Me.chkbxShutter3RemLocal.Text = "Local"
        Me.chkbxShutter3RemLocal.UseVisualStyleBackColor = True
        '
        'chkbxShutter2RemLocal
        '
        Me.chkbxShutter2RemLocal.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkbxShutter2RemLocal.AutoSize = True
        Me.chkbxShutter2RemLocal.Enabled = False
        Me.chkbxShutter2RemLocal.Location = New System.Drawing.Point(162, 50)
        Me.chkbxShutter2RemLocal.Name = "chkbxShutter2RemLocal"
        Me.chkbxShutter2RemLocal.Size = New System.Drawing.Size(43, 23)
        Me.chkbxShutter2RemLocal.TabIndex = 271
        Me.chkbxShutter2RemLocal.Text = "Local"
        Me.chkbxShutter2RemLocal.UseVisualStyleBackColor = True
        '
        'chkbxShutter1RemLocal
        '
        Me.chkbxShutter1RemLocal.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkbxShutter1RemLocal.AutoSize = True
        Me.chkbxShutter1RemLocal.Enabled = False
        Me.chkbxShutter1RemLocal.Location = New System.Drawing.Point(162, 20)
        Me.chkbxShutter1RemLocal.Name = "chkbxShutter1RemLocal"
        Me.chkbxShutter1RemLocal.Size = New System.Drawing.Size(43, 23)
        Me.chkbxShutter1RemLocal.TabIndex = 270
        Me.chkbxShutter1RemLocal.Text = "Local"
        Me.chkbxShutter1RemLocal.UseVisualStyleBackColor = True
        '
        'chkBxShutOpenProcCycle
        '
        Me.chkBxShutOpenProcCycle.AutoSize = True
        Me.chkBxShutOpenProcCycle.Location = New System.Drawing.Point(17, 172)
        Me.chkBxShutOpenProcCycle.Name = "chkBxShutOpenProcCycle"
        Me.chkBxShutOpenProcCycle.Size = New System.Drawing.Size(258, 17)
        Me.chkBxShutOpenProcCycle.TabIndex = 269
        Me.chkBxShutOpenProcCycle.Text = "Keep shutter open after Process Cycle completes"
        Me.chkBxShutOpenProcCycle.UseVisualStyleBackColor = True
        Me.chkBxShutOpenProcCycle.Visible = False
        '
        'labshutterConfig
        '
        Me.labshutterConfig.AutoSize = True
        Me.labshutterConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labshutterConfig.Location = New System.Drawing.Point(17, 1)
        Me.labshutterConfig.Name = "labshutterConfig"
        Me.labshutterConfig.Size = New System.Drawing.Size(127, 13)
        Me.labshutterConfig.TabIndex = 268
        Me.labshutterConfig.Text = "Shutter Configuration"
        '
        'combxShutterSharing
        '
        Me.combxShutterSharing.AutoCompleteCustomSource.AddRange(New String() {"Timeshare", "Single Two-Way Energy Share", "Single Three-Way Energy Share"})
        Me.combxShutterSharing.Enabled = False
        Me.combxShutterSharing.FormattingEnabled = True
        Me.combxShutterSharing.Location = New System.Drawing.Point(17, 144)
        Me.combxShutterSharing.Name = "combxShutterSharing"
        Me.combxShutterSharing.Size = New System.Drawing.Size(170, 21)
        Me.combxShutterSharing.TabIndex = 267
        Me.combxShutterSharing.Text = "Timeshare"
        Me.combxShutterSharing.Visible = False
        '
        'chkboxShutter4
        '
        Me.chkboxShutter4.AutoSize = True
        Me.chkboxShutter4.Location = New System.Drawing.Point(20, 113)
        Me.chkboxShutter4.Name = "chkboxShutter4"
        Me.chkboxShutter4.Size = New System.Drawing.Size(69, 17)
        Me.chkboxShutter4.TabIndex = 3
        Me.chkboxShutter4.Text = "Shutter 4"
        Me.chkboxShutter4.UseVisualStyleBackColor = True
        '
        'chkboxShutter2
        '
        Me.chkboxShutter2.AutoSize = True
        Me.chkboxShutter2.Location = New System.Drawing.Point(20, 55)
        Me.chkboxShutter2.Name = "chkboxShutter2"
        Me.chkboxShutter2.Size = New System.Drawing.Size(69, 17)
        Me.chkboxShutter2.TabIndex = 1
        Me.chkboxShutter2.Text = "Shutter 2"
        Me.chkboxShutter2.UseVisualStyleBackColor = True
        '
        'chkboxShutter3
        '
        Me.chkboxShutter3.AutoSize = True
        Me.chkboxShutter3.Location = New System.Drawing.Point(20, 84)
        Me.chkboxShutter3.Name = "chkboxShutter3"
        Me.chkboxShutter3.Size = New System.Drawing.Size(69, 17)
        Me.chkboxShutter3.TabIndex = 2
        Me.chkboxShutter3.Text = "Shutter 3"
        Me.chkboxShutter3.UseVisualStyleBackColor = True
        '
        'chkboxShutter1
        '
        Me.chkboxShutter1.AutoSize = True
        Me.chkboxShutter1.Location = New System.Drawing.Point(20, 26)
        Me.chkboxShutter1.Name = "chkboxShutter1"
        Me.chkboxShutter1.Size = New System.Drawing.Size(69, 17)
        Me.chkboxShutter1.TabIndex = 0
        Me.chkboxShutter1.Text = "Shutter 1"
        Me.chkboxShutter1.UseVisualStyleBackColor = True
        '
        'labsolenoidConfigSeparator
        '
        Me.labsolenoidConfigSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labsolenoidConfigSeparator.Location = New System.Drawing.Point(6, 7)
        Me.labsolenoidConfigSeparator.Name = "labsolenoidConfigSeparator"
        Me.labsolenoidConfigSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labsolenoidConfigSeparator.TabIndex = 263
        Me.labsolenoidConfigSeparator.Text = "labParameterSettingsSeparator"
        '
        'labsolenoidSettings
        '
        Me.labsolenoidSettings.AutoSize = True
        Me.labsolenoidSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labsolenoidSettings.Location = New System.Drawing.Point(17, 1)
        Me.labsolenoidSettings.Name = "labsolenoidSettings"
        Me.labsolenoidSettings.Size = New System.Drawing.Size(106, 13)
        Me.labsolenoidSettings.TabIndex = 268
        Me.labsolenoidSettings.Text = "Solenoid Settings"
        '
        'panSolenoidSettings
        '
        Me.panSolenoidSettings.Controls.Add(Me.btnSaveSolenoidSettings)
        Me.panSolenoidSettings.Controls.Add(Me.GroupBox2)
        Me.panSolenoidSettings.Controls.Add(Me.lblCurrentSolenoidState)
        Me.panSolenoidSettings.Controls.Add(Me.btnCloseSolenoid)
        Me.panSolenoidSettings.Controls.Add(Me.btnOpenSolenoid)
        Me.panSolenoidSettings.Controls.Add(Me.labsolenoidSettings)
        Me.panSolenoidSettings.Controls.Add(Me.labsolenoidConfigSeparator)
        Me.panSolenoidSettings.ForeColor = System.Drawing.SystemColors.Highlight
        Me.panSolenoidSettings.Location = New System.Drawing.Point(17, 41)
        Me.panSolenoidSettings.Name = "panSolenoidSettings"
        Me.panSolenoidSettings.Size = New System.Drawing.Size(363, 21)
        Me.panSolenoidSettings.TabIndex = 283
        '
        'btnSaveSolenoidSettings
        '
        Me.btnSaveSolenoidSettings.AutoSize = True
        Me.btnSaveSolenoidSettings.Location = New System.Drawing.Point(263, 203)
        Me.btnSaveSolenoidSettings.Name = "btnSaveSolenoidSettings"
        Me.btnSaveSolenoidSettings.Size = New System.Drawing.Size(60, 30)
        Me.btnSaveSolenoidSettings.TabIndex = 279
        Me.btnSaveSolenoidSettings.Text = "save"
        Me.btnSaveSolenoidSettings.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnUpdateSetPoint)
        Me.GroupBox2.Controls.Add(Me.lblSetPoint)
        Me.GroupBox2.Controls.Add(Me.numUpDnSolenoidSetPoint)
        Me.GroupBox2.Location = New System.Drawing.Point(47, 30)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(268, 83)
        Me.GroupBox2.TabIndex = 278
        Me.GroupBox2.TabStop = False
        '
        'btnUpdateSetPoint
        '
        Me.btnUpdateSetPoint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateSetPoint.Location = New System.Drawing.Point(31, 43)
        Me.btnUpdateSetPoint.Name = "btnUpdateSetPoint"
        Me.btnUpdateSetPoint.Size = New System.Drawing.Size(208, 32)
        Me.btnUpdateSetPoint.TabIndex = 277
        Me.btnUpdateSetPoint.Text = "Update Set Point Now..."
        Me.btnUpdateSetPoint.UseVisualStyleBackColor = True
        '
        'lblSetPoint
        '
        Me.lblSetPoint.AutoSize = True
        Me.lblSetPoint.Location = New System.Drawing.Point(61, 21)
        Me.lblSetPoint.Name = "lblSetPoint"
        Me.lblSetPoint.Size = New System.Drawing.Size(53, 13)
        Me.lblSetPoint.TabIndex = 271
        Me.lblSetPoint.Text = "Set Point:"
        '
        'numUpDnSolenoidSetPoint
        '
        Me.numUpDnSolenoidSetPoint.DecimalPlaces = 1
        Me.numUpDnSolenoidSetPoint.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numUpDnSolenoidSetPoint.Location = New System.Drawing.Point(147, 16)
        Me.numUpDnSolenoidSetPoint.Maximum = New Decimal(New Integer() {28, 0, 0, 0})
        Me.numUpDnSolenoidSetPoint.Minimum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.numUpDnSolenoidSetPoint.Name = "numUpDnSolenoidSetPoint"
        Me.numUpDnSolenoidSetPoint.Size = New System.Drawing.Size(59, 20)
        Me.numUpDnSolenoidSetPoint.TabIndex = 270
        Me.numUpDnSolenoidSetPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numUpDnSolenoidSetPoint.Value = New Decimal(New Integer() {200, 0, 0, 65536})
        '
        'lblCurrentSolenoidState
        '
        Me.lblCurrentSolenoidState.AutoSize = True
        Me.lblCurrentSolenoidState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentSolenoidState.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblCurrentSolenoidState.Location = New System.Drawing.Point(11, 178)
        Me.lblCurrentSolenoidState.Name = "lblCurrentSolenoidState"
        Me.lblCurrentSolenoidState.Size = New System.Drawing.Size(0, 13)
        Me.lblCurrentSolenoidState.TabIndex = 276
        Me.lblCurrentSolenoidState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCloseSolenoid
        '
        Me.btnCloseSolenoid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseSolenoid.Location = New System.Drawing.Point(39, 125)
        Me.btnCloseSolenoid.Name = "btnCloseSolenoid"
        Me.btnCloseSolenoid.Size = New System.Drawing.Size(139, 37)
        Me.btnCloseSolenoid.TabIndex = 273
        Me.btnCloseSolenoid.Text = "Solenoid Close "
        Me.btnCloseSolenoid.UseVisualStyleBackColor = True
        '
        'btnOpenSolenoid
        '
        Me.btnOpenSolenoid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenSolenoid.Location = New System.Drawing.Point(184, 125)
        Me.btnOpenSolenoid.Name = "btnOpenSolenoid"
        Me.btnOpenSolenoid.Size = New System.Drawing.Size(139, 37)
        Me.btnOpenSolenoid.TabIndex = 272
        Me.btnOpenSolenoid.Text = "Solenoid Open"
        Me.btnOpenSolenoid.UseVisualStyleBackColor = True
        '
        'panPowerSupply
        '
        Me.panPowerSupply.Controls.Add(Me.btnSaveControlMode)
        Me.panPowerSupply.Controls.Add(Me.powerSupplyLocalRemoteBtn)
        Me.panPowerSupply.Controls.Add(Me.Label5)
        Me.panPowerSupply.Controls.Add(Me.Label6)
        Me.panPowerSupply.Location = New System.Drawing.Point(73, 49)
        Me.panPowerSupply.Name = "panPowerSupply"
        Me.panPowerSupply.Size = New System.Drawing.Size(391, 23)
        Me.panPowerSupply.TabIndex = 284
        '
        'btnSaveControlMode
        '
        Me.btnSaveControlMode.Location = New System.Drawing.Point(165, 124)
        Me.btnSaveControlMode.Name = "btnSaveControlMode"
        Me.btnSaveControlMode.Size = New System.Drawing.Size(60, 30)
        Me.btnSaveControlMode.TabIndex = 270
        Me.btnSaveControlMode.Text = "save"
        Me.btnSaveControlMode.UseVisualStyleBackColor = True
        '
        'powerSupplyLocalRemoteBtn
        '
        Me.powerSupplyLocalRemoteBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.powerSupplyLocalRemoteBtn.Image = My.Resources.Resources.OperatorControl
        Me.powerSupplyLocalRemoteBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.powerSupplyLocalRemoteBtn.Location = New System.Drawing.Point(42, 44)
        Me.powerSupplyLocalRemoteBtn.Name = "powerSupplyLocalRemoteBtn"
        Me.powerSupplyLocalRemoteBtn.Size = New System.Drawing.Size(183, 41)
        Me.powerSupplyLocalRemoteBtn.TabIndex = 269
        Me.powerSupplyLocalRemoteBtn.Text = "Local Operation"
        Me.powerSupplyLocalRemoteBtn.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label5.Location = New System.Drawing.Point(17, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(232, 13)
        Me.Label5.TabIndex = 268
        Me.Label5.Text = "Power Supply Configuration (no shutter)"
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(6, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 2)
        Me.Label6.TabIndex = 263
        Me.Label6.Text = "labParameterSettingsSeparator"
        '
        'panLowPowerMode
        '
        Me.panLowPowerMode.AutoScroll = True
        Me.panLowPowerMode.AutoSize = True
        Me.panLowPowerMode.Controls.Add(Me.TableLayoutPanel2)
        Me.panLowPowerMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.panLowPowerMode.Location = New System.Drawing.Point(3, 9)
        Me.panLowPowerMode.Name = "panLowPowerMode"
        Me.panLowPowerMode.Size = New System.Drawing.Size(458, 330)
        Me.panLowPowerMode.TabIndex = 285
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblLowPowerModeEnabled, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.dgLowPowerMode, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.picLowPowerModeEnabled, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.chkEnableLowPowerMode, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.btnSetLowPowerModuleIds, 1, 6)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 7
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(425, 259)
        Me.TableLayoutPanel2.TabIndex = 275
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Panel2, 2)
        Me.Panel2.Controls.Add(Me.labLowPowermode)
        Me.Panel2.Controls.Add(Me.labLowPowerModeSeparator)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(240, 13)
        Me.Panel2.TabIndex = 275
        '
        'labLowPowermode
        '
        Me.labLowPowermode.AutoSize = True
        Me.labLowPowermode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLowPowermode.Location = New System.Drawing.Point(7, 0)
        Me.labLowPowermode.Name = "labLowPowermode"
        Me.labLowPowermode.Size = New System.Drawing.Size(104, 13)
        Me.labLowPowermode.TabIndex = 269
        Me.labLowPowermode.Text = "Low Power Mode"
        '
        'labLowPowerModeSeparator
        '
        Me.labLowPowerModeSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labLowPowerModeSeparator.Location = New System.Drawing.Point(-3, 6)
        Me.labLowPowerModeSeparator.Name = "labLowPowerModeSeparator"
        Me.labLowPowerModeSeparator.Size = New System.Drawing.Size(240, 1)
        Me.labLowPowerModeSeparator.TabIndex = 264
        Me.labLowPowerModeSeparator.Text = "labParameterSettingsSeparator"
        '
        'lblLowPowerModeEnabled
        '
        Me.lblLowPowerModeEnabled.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLowPowerModeEnabled.AutoSize = True
        Me.lblLowPowerModeEnabled.Location = New System.Drawing.Point(12, 47)
        Me.lblLowPowerModeEnabled.Margin = New System.Windows.Forms.Padding(12, 0, 3, 0)
        Me.lblLowPowerModeEnabled.Name = "lblLowPowerModeEnabled"
        Me.lblLowPowerModeEnabled.Size = New System.Drawing.Size(46, 13)
        Me.lblLowPowerModeEnabled.TabIndex = 270
        Me.lblLowPowerModeEnabled.Text = "Enabled"
        '
        'dgLowPowerMode
        '
        Me.dgLowPowerMode.AllowUserToAddRows = False
        Me.dgLowPowerMode.AllowUserToDeleteRows = False
        Me.dgLowPowerMode.AllowUserToResizeColumns = False
        Me.dgLowPowerMode.AllowUserToResizeRows = False
        Me.dgLowPowerMode.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dgLowPowerMode.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgLowPowerMode.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgLowPowerMode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgLowPowerMode.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLowPowerMode.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.modId, Me.modLpEnabled, Me.modLpSelect})
        Me.TableLayoutPanel2.SetColumnSpan(Me.dgLowPowerMode, 2)
        Me.dgLowPowerMode.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dgLowPowerMode.Location = New System.Drawing.Point(12, 114)
        Me.dgLowPowerMode.Margin = New System.Windows.Forms.Padding(12, 3, 3, 3)
        Me.dgLowPowerMode.MultiSelect = False
        Me.dgLowPowerMode.Name = "dgLowPowerMode"
        Me.dgLowPowerMode.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgLowPowerMode.RowHeadersVisible = False
        Me.dgLowPowerMode.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgLowPowerMode.Size = New System.Drawing.Size(410, 99)
        Me.dgLowPowerMode.TabIndex = 274
        '
        'modId
        '
        Me.modId.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.modId.DefaultCellStyle = DataGridViewCellStyle1
        Me.modId.HeaderText = "Module ID"
        Me.modId.MinimumWidth = 100
        Me.modId.Name = "modId"
        Me.modId.ReadOnly = True
        Me.modId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'modLpEnabled
        '
        Me.modLpEnabled.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle2.NullValue = False
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.modLpEnabled.DefaultCellStyle = DataGridViewCellStyle2
        Me.modLpEnabled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.modLpEnabled.HeaderText = "Low Power Enabled"
        Me.modLpEnabled.MinimumWidth = 160
        Me.modLpEnabled.Name = "modLpEnabled"
        Me.modLpEnabled.ReadOnly = True
        Me.modLpEnabled.Width = 160
        '
        'modLpSelect
        '
        Me.modLpSelect.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.NullValue = False
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.modLpSelect.DefaultCellStyle = DataGridViewCellStyle3
        Try : Me.modLpSelect.FlatStyle = System.Windows.Forms.FlatStyle.Popup : Catch ex As Exception : End Try ' Mono's check box cell refuses Popup
        Me.modLpSelect.HeaderText = "Select Low Power Module"
        Me.modLpSelect.MinimumWidth = 160
        Me.modLpSelect.Name = "modLpSelect"
        Me.modLpSelect.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.modLpSelect.Width = 160
        '
        'picLowPowerModeEnabled
        '
        Me.picLowPowerModeEnabled.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.picLowPowerModeEnabled.Image = My.Resources.Resources.led_red
        Me.picLowPowerModeEnabled.Location = New System.Drawing.Point(64, 42)
        Me.picLowPowerModeEnabled.Name = "picLowPowerModeEnabled"
        Me.picLowPowerModeEnabled.Size = New System.Drawing.Size(20, 23)
        Me.picLowPowerModeEnabled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLowPowerModeEnabled.TabIndex = 271
        Me.picLowPowerModeEnabled.TabStop = False
        '
        'chkEnableLowPowerMode
        '
        Me.chkEnableLowPowerMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkEnableLowPowerMode.AutoSize = True
        Me.chkEnableLowPowerMode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TableLayoutPanel2.SetColumnSpan(Me.chkEnableLowPowerMode, 2)
        Me.chkEnableLowPowerMode.Location = New System.Drawing.Point(12, 91)
        Me.chkEnableLowPowerMode.Margin = New System.Windows.Forms.Padding(12, 3, 3, 3)
        Me.chkEnableLowPowerMode.Name = "chkEnableLowPowerMode"
        Me.chkEnableLowPowerMode.Size = New System.Drawing.Size(138, 17)
        Me.chkEnableLowPowerMode.TabIndex = 273
        Me.chkEnableLowPowerMode.Text = "enable low power mode"
        Me.chkEnableLowPowerMode.UseVisualStyleBackColor = True
        '
        'btnSetLowPowerModuleIds
        '
        Me.btnSetLowPowerModuleIds.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetLowPowerModuleIds.AutoSize = True
        Me.btnSetLowPowerModuleIds.Location = New System.Drawing.Point(382, 226)
        Me.btnSetLowPowerModuleIds.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.btnSetLowPowerModuleIds.Name = "btnSetLowPowerModuleIds"
        Me.btnSetLowPowerModuleIds.Size = New System.Drawing.Size(40, 30)
        Me.btnSetLowPowerModuleIds.TabIndex = 7
        Me.btnSetLowPowerModuleIds.Text = "save"
        Me.btnSetLowPowerModuleIds.UseVisualStyleBackColor = True
        '
        'panTimelock
        '
        Me.panTimelock.BackColor = System.Drawing.SystemColors.Control
        Me.panTimelock.Controls.Add(Me.prgBarTimeout)
        Me.panTimelock.Controls.Add(Me.btnResetAlarmsWarnings)
        Me.panTimelock.Controls.Add(Me.panTimeoutStatus)
        Me.panTimelock.Controls.Add(Me.btnDownloadBinFile)
        Me.panTimelock.Controls.Add(Me.lblCurrentTime)
        Me.panTimelock.Controls.Add(Me.lblCurrentTimeDate)
        Me.panTimelock.Controls.Add(Me.lblEndTimeDay)
        Me.panTimelock.Controls.Add(Me.lblWarningTimeDay)
        Me.panTimelock.Controls.Add(Me.lblCurrentTimeDay)
        Me.panTimelock.Controls.Add(Me.lblCurrentTimeTime)
        Me.panTimelock.Controls.Add(Me.picBatteryLed)
        Me.panTimelock.Controls.Add(Me.lblTimelock)
        Me.panTimelock.Controls.Add(Me.Label32)
        Me.panTimelock.Controls.Add(Me.lblEndTimeDate)
        Me.panTimelock.Controls.Add(Me.lblEndTime)
        Me.panTimelock.Controls.Add(Me.lblWarningTimeDate)
        Me.panTimelock.Controls.Add(Me.lblWarningTime)
        Me.panTimelock.Controls.Add(Me.lblBatteryState)
        Me.panTimelock.Controls.Add(Me.lblWarningTimeTime)
        Me.panTimelock.Controls.Add(Me.lblEndTimeTime)
        Me.panTimelock.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.panTimelock.Location = New System.Drawing.Point(57, 26)
        Me.panTimelock.Name = "panTimelock"
        Me.panTimelock.Size = New System.Drawing.Size(350, 21)
        Me.panTimelock.TabIndex = 295
        '
        'prgBarTimeout
        '
        Me.prgBarTimeout.Location = New System.Drawing.Point(185, 30)
        Me.prgBarTimeout.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.prgBarTimeout.MarqueeAnimationSpeed = 10
        Me.prgBarTimeout.Name = "prgBarTimeout"
        Me.prgBarTimeout.Size = New System.Drawing.Size(153, 19)
        Me.prgBarTimeout.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.prgBarTimeout.TabIndex = 285
        Me.prgBarTimeout.Visible = False
        '
        'btnResetAlarmsWarnings
        '
        Me.btnResetAlarmsWarnings.AutoSize = True
        Me.btnResetAlarmsWarnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetAlarmsWarnings.Location = New System.Drawing.Point(10, 302)
        Me.btnResetAlarmsWarnings.Name = "btnResetAlarmsWarnings"
        Me.btnResetAlarmsWarnings.Size = New System.Drawing.Size(328, 27)
        Me.btnResetAlarmsWarnings.TabIndex = 286
        Me.btnResetAlarmsWarnings.Text = "Reset alarms and warnings"
        Me.btnResetAlarmsWarnings.UseVisualStyleBackColor = True
        '
        'panTimeoutStatus
        '
        Me.panTimeoutStatus.BackColor = System.Drawing.Color.White
        Me.panTimeoutStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panTimeoutStatus.Controls.Add(Me.lblAlarmsWarningsTitle)
        Me.panTimeoutStatus.Controls.Add(Me.lblAlarmsWarnings)
        Me.panTimeoutStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panTimeoutStatus.Location = New System.Drawing.Point(10, 226)
        Me.panTimeoutStatus.Name = "panTimeoutStatus"
        Me.panTimeoutStatus.Size = New System.Drawing.Size(328, 70)
        Me.panTimeoutStatus.TabIndex = 285
        '
        'lblAlarmsWarningsTitle
        '
        Me.lblAlarmsWarningsTitle.AutoSize = True
        Me.lblAlarmsWarningsTitle.Location = New System.Drawing.Point(76, 1)
        Me.lblAlarmsWarningsTitle.Name = "lblAlarmsWarningsTitle"
        Me.lblAlarmsWarningsTitle.Size = New System.Drawing.Size(114, 13)
        Me.lblAlarmsWarningsTitle.TabIndex = 284
        Me.lblAlarmsWarningsTitle.Text = "Laser time out enabled"
        '
        'lblAlarmsWarnings
        '
        Me.lblAlarmsWarnings.AutoSize = True
        Me.lblAlarmsWarnings.Location = New System.Drawing.Point(2, 1)
        Me.lblAlarmsWarnings.Name = "lblAlarmsWarnings"
        Me.lblAlarmsWarnings.Size = New System.Drawing.Size(56, 13)
        Me.lblAlarmsWarnings.TabIndex = 283
        Me.lblAlarmsWarnings.Text = "Warning : "
        '
        'btnDownloadBinFile
        '
        Me.btnDownloadBinFile.AutoSize = True
        Me.btnDownloadBinFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownloadBinFile.Location = New System.Drawing.Point(10, 26)
        Me.btnDownloadBinFile.Name = "btnDownloadBinFile"
        Me.btnDownloadBinFile.Size = New System.Drawing.Size(151, 27)
        Me.btnDownloadBinFile.TabIndex = 281
        Me.btnDownloadBinFile.Text = "Download Bin File"
        Me.btnDownloadBinFile.UseVisualStyleBackColor = True
        '
        'lblCurrentTime
        '
        Me.lblCurrentTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTime.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCurrentTime.Location = New System.Drawing.Point(13, 57)
        Me.lblCurrentTime.Name = "lblCurrentTime"
        Me.lblCurrentTime.Size = New System.Drawing.Size(100, 28)
        Me.lblCurrentTime.TabIndex = 5
        Me.lblCurrentTime.Text = "Current Time"
        Me.lblCurrentTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrentTimeDate
        '
        Me.lblCurrentTimeDate.AutoSize = True
        Me.lblCurrentTimeDate.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblCurrentTimeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTimeDate.ForeColor = System.Drawing.Color.White
        Me.lblCurrentTimeDate.Location = New System.Drawing.Point(28, 87)
        Me.lblCurrentTimeDate.Name = "lblCurrentTimeDate"
        Me.lblCurrentTimeDate.Size = New System.Drawing.Size(67, 13)
        Me.lblCurrentTimeDate.TabIndex = 6
        Me.lblCurrentTimeDate.Text = "1st Feb 17"
        '
        'lblEndTimeDay
        '
        Me.lblEndTimeDay.AutoSize = True
        Me.lblEndTimeDay.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblEndTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndTimeDay.ForeColor = System.Drawing.Color.White
        Me.lblEndTimeDay.Location = New System.Drawing.Point(259, 162)
        Me.lblEndTimeDay.Name = "lblEndTimeDay"
        Me.lblEndTimeDay.Size = New System.Drawing.Size(55, 13)
        Me.lblEndTimeDay.TabIndex = 271
        Me.lblEndTimeDay.Text = "Tuesday"
        '
        'lblWarningTimeDay
        '
        Me.lblWarningTimeDay.AutoSize = True
        Me.lblWarningTimeDay.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblWarningTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningTimeDay.ForeColor = System.Drawing.Color.White
        Me.lblWarningTimeDay.Location = New System.Drawing.Point(145, 162)
        Me.lblWarningTimeDay.Name = "lblWarningTimeDay"
        Me.lblWarningTimeDay.Size = New System.Drawing.Size(57, 13)
        Me.lblWarningTimeDay.TabIndex = 270
        Me.lblWarningTimeDay.Text = "Saturday"
        '
        'lblCurrentTimeDay
        '
        Me.lblCurrentTimeDay.AutoSize = True
        Me.lblCurrentTimeDay.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblCurrentTimeDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTimeDay.ForeColor = System.Drawing.Color.White
        Me.lblCurrentTimeDay.Location = New System.Drawing.Point(24, 161)
        Me.lblCurrentTimeDay.Name = "lblCurrentTimeDay"
        Me.lblCurrentTimeDay.Size = New System.Drawing.Size(73, 13)
        Me.lblCurrentTimeDay.TabIndex = 269
        Me.lblCurrentTimeDay.Text = "Wednesday"
        '
        'lblCurrentTimeTime
        '
        Me.lblCurrentTimeTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTimeTime.ForeColor = System.Drawing.Color.Black
        Me.lblCurrentTimeTime.Image = My.Resources.Resources.square_icon
        Me.lblCurrentTimeTime.Location = New System.Drawing.Point(13, 82)
        Me.lblCurrentTimeTime.Name = "lblCurrentTimeTime"
        Me.lblCurrentTimeTime.Size = New System.Drawing.Size(100, 100)
        Me.lblCurrentTimeTime.TabIndex = 266
        Me.lblCurrentTimeTime.Text = "22:35"
        Me.lblCurrentTimeTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picBatteryLed
        '
        Me.picBatteryLed.Image = My.Resources.Resources.led_green
        Me.picBatteryLed.Location = New System.Drawing.Point(318, 193)
        Me.picBatteryLed.Name = "picBatteryLed"
        Me.picBatteryLed.Size = New System.Drawing.Size(20, 20)
        Me.picBatteryLed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picBatteryLed.TabIndex = 265
        Me.picBatteryLed.TabStop = False
        '
        'lblTimelock
        '
        Me.lblTimelock.AutoSize = True
        Me.lblTimelock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimelock.Location = New System.Drawing.Point(14, 3)
        Me.lblTimelock.Name = "lblTimelock"
        Me.lblTimelock.Size = New System.Drawing.Size(58, 13)
        Me.lblTimelock.TabIndex = 0
        Me.lblTimelock.Text = "Timelock"
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Location = New System.Drawing.Point(6, 13)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(300, 2)
        Me.Label32.TabIndex = 262
        Me.Label32.Text = "Label3"
        '
        'lblEndTimeDate
        '
        Me.lblEndTimeDate.AutoSize = True
        Me.lblEndTimeDate.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblEndTimeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndTimeDate.ForeColor = System.Drawing.Color.White
        Me.lblEndTimeDate.Location = New System.Drawing.Point(249, 86)
        Me.lblEndTimeDate.Name = "lblEndTimeDate"
        Me.lblEndTimeDate.Size = New System.Drawing.Size(74, 13)
        Me.lblEndTimeDate.TabIndex = 10
        Me.lblEndTimeDate.Text = "12th Jan 17"
        '
        'lblEndTime
        '
        Me.lblEndTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndTime.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblEndTime.Location = New System.Drawing.Point(234, 57)
        Me.lblEndTime.Name = "lblEndTime"
        Me.lblEndTime.Size = New System.Drawing.Size(100, 28)
        Me.lblEndTime.TabIndex = 9
        Me.lblEndTime.Text = "End Time"
        Me.lblEndTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWarningTimeDate
        '
        Me.lblWarningTimeDate.AutoSize = True
        Me.lblWarningTimeDate.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblWarningTimeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningTimeDate.ForeColor = System.Drawing.Color.White
        Me.lblWarningTimeDate.Location = New System.Drawing.Point(136, 88)
        Me.lblWarningTimeDate.Name = "lblWarningTimeDate"
        Me.lblWarningTimeDate.Size = New System.Drawing.Size(75, 13)
        Me.lblWarningTimeDate.TabIndex = 8
        Me.lblWarningTimeDate.Text = "23rd Mar 17"
        '
        'lblWarningTime
        '
        Me.lblWarningTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningTime.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblWarningTime.Location = New System.Drawing.Point(128, 57)
        Me.lblWarningTime.Name = "lblWarningTime"
        Me.lblWarningTime.Size = New System.Drawing.Size(100, 28)
        Me.lblWarningTime.TabIndex = 7
        Me.lblWarningTime.Text = "Warning Time"
        Me.lblWarningTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBatteryState
        '
        Me.lblBatteryState.AutoSize = True
        Me.lblBatteryState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatteryState.Location = New System.Drawing.Point(203, 197)
        Me.lblBatteryState.Name = "lblBatteryState"
        Me.lblBatteryState.Size = New System.Drawing.Size(68, 13)
        Me.lblBatteryState.TabIndex = 3
        Me.lblBatteryState.Text = "Battery State"
        '
        'lblWarningTimeTime
        '
        Me.lblWarningTimeTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarningTimeTime.ForeColor = System.Drawing.Color.Black
        Me.lblWarningTimeTime.Image = My.Resources.Resources.square_icon
        Me.lblWarningTimeTime.Location = New System.Drawing.Point(128, 82)
        Me.lblWarningTimeTime.Name = "lblWarningTimeTime"
        Me.lblWarningTimeTime.Size = New System.Drawing.Size(100, 100)
        Me.lblWarningTimeTime.TabIndex = 267
        Me.lblWarningTimeTime.Text = "00:00"
        Me.lblWarningTimeTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEndTimeTime
        '
        Me.lblEndTimeTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndTimeTime.ForeColor = System.Drawing.Color.Black
        Me.lblEndTimeTime.Image = My.Resources.Resources.square_icon
        Me.lblEndTimeTime.Location = New System.Drawing.Point(234, 82)
        Me.lblEndTimeTime.Name = "lblEndTimeTime"
        Me.lblEndTimeTime.Size = New System.Drawing.Size(100, 100)
        Me.lblEndTimeTime.TabIndex = 268
        Me.lblEndTimeTime.Text = "00:00"
        Me.lblEndTimeTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrTimelockRequest
        '
        Me.tmrTimelockRequest.Interval = 1000
        '
        'panAlignmentLaser
        '
        Me.panAlignmentLaser.Controls.Add(Me.chBxPDTimeout2)
        Me.panAlignmentLaser.Controls.Add(Me.lblEnableRal)
        Me.panAlignmentLaser.Controls.Add(Me.btnTurnOnRal)
        Me.panAlignmentLaser.Controls.Add(Me.lblMsgSent)
        Me.panAlignmentLaser.Controls.Add(Me.btnDec)
        Me.panAlignmentLaser.Controls.Add(Me.btnInc)
        Me.panAlignmentLaser.Controls.Add(Me.lblIncAmount)
        Me.panAlignmentLaser.Controls.Add(Me.lblAlignmentLaser)
        Me.panAlignmentLaser.Controls.Add(Me.Label1)
        Me.panAlignmentLaser.ForeColor = System.Drawing.SystemColors.Highlight
        Me.panAlignmentLaser.Location = New System.Drawing.Point(73, 168)
        Me.panAlignmentLaser.Name = "panAlignmentLaser"
        Me.panAlignmentLaser.Size = New System.Drawing.Size(342, 24)
        Me.panAlignmentLaser.TabIndex = 282
        '
        'chBxPDTimeout2
        '
        Me.chBxPDTimeout2.AutoCheck = False
        Me.chBxPDTimeout2.AutoSize = True
        Me.chBxPDTimeout2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chBxPDTimeout2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chBxPDTimeout2.Location = New System.Drawing.Point(15, 106)
        Me.chBxPDTimeout2.Name = "chBxPDTimeout2"
        Me.chBxPDTimeout2.Size = New System.Drawing.Size(110, 17)
        Me.chBxPDTimeout2.TabIndex = 282
        Me.chBxPDTimeout2.Text = "Time Out Disabled"
        Me.chBxPDTimeout2.UseVisualStyleBackColor = True
        '
        'lblEnableRal
        '
        Me.lblEnableRal.AutoSize = True
        Me.lblEnableRal.Location = New System.Drawing.Point(13, 60)
        Me.lblEnableRal.Name = "lblEnableRal"
        Me.lblEnableRal.Size = New System.Drawing.Size(117, 13)
        Me.lblEnableRal.TabIndex = 267
        Me.lblEnableRal.Text = "Turn on alignment laser"
        '
        'btnTurnOnRal
        '
        Me.btnTurnOnRal.Location = New System.Drawing.Point(238, 44)
        Me.btnTurnOnRal.Name = "btnTurnOnRal"
        Me.btnTurnOnRal.Size = New System.Drawing.Size(60, 30)
        Me.btnTurnOnRal.TabIndex = 266
        Me.btnTurnOnRal.UseVisualStyleBackColor = True
        '
        'lblMsgSent
        '
        Me.lblMsgSent.AutoSize = True
        Me.lblMsgSent.Location = New System.Drawing.Point(40, 198)
        Me.lblMsgSent.Name = "lblMsgSent"
        Me.lblMsgSent.Size = New System.Drawing.Size(0, 13)
        Me.lblMsgSent.TabIndex = 265
        '
        'btnDec
        '
        Me.btnDec.Image = My.Resources.Resources.down_arrow2
        Me.btnDec.Location = New System.Drawing.Point(245, 178)
        Me.btnDec.Name = "btnDec"
        Me.btnDec.Size = New System.Drawing.Size(30, 25)
        Me.btnDec.TabIndex = 4
        Me.btnDec.UseVisualStyleBackColor = True
        '
        'btnInc
        '
        Me.btnInc.Image = My.Resources.Resources.up_arrow2
        Me.btnInc.Location = New System.Drawing.Point(246, 133)
        Me.btnInc.Name = "btnInc"
        Me.btnInc.Size = New System.Drawing.Size(30, 25)
        Me.btnInc.TabIndex = 3
        Me.btnInc.UseVisualStyleBackColor = True
        '
        'lblIncAmount
        '
        Me.lblIncAmount.AutoSize = True
        Me.lblIncAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncAmount.Location = New System.Drawing.Point(13, 120)
        Me.lblIncAmount.Name = "lblIncAmount"
        Me.lblIncAmount.Size = New System.Drawing.Size(98, 13)
        Me.lblIncAmount.TabIndex = 2
        Me.lblIncAmount.Text = "Adjustment Amount"
        '
        'lblAlignmentLaser
        '
        Me.lblAlignmentLaser.AutoSize = True
        Me.lblAlignmentLaser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAlignmentLaser.Location = New System.Drawing.Point(13, 3)
        Me.lblAlignmentLaser.Name = "lblAlignmentLaser"
        Me.lblAlignmentLaser.Size = New System.Drawing.Size(97, 13)
        Me.lblAlignmentLaser.TabIndex = 0
        Me.lblAlignmentLaser.Text = "Alignment Laser"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(7, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 2)
        Me.Label1.TabIndex = 264
        Me.Label1.Text = "none"
        '
        'tmrRalState
        '
        Me.tmrRalState.Interval = 500
        '
        'panSimmer
        '
        Me.panSimmer.AutoSize = True
        Me.panSimmer.Controls.Add(Me.lblSimmer)
        Me.panSimmer.Controls.Add(Me.tblOutPowerOffset)
        Me.panSimmer.Controls.Add(Me.Label3)
        Me.panSimmer.ForeColor = System.Drawing.SystemColors.Highlight
        Me.panSimmer.Location = New System.Drawing.Point(3, 41)
        Me.panSimmer.Name = "panSimmer"
        Me.panSimmer.Size = New System.Drawing.Size(468, 308)
        Me.panSimmer.TabIndex = 296
        '
        'lblSimmer
        '
        Me.lblSimmer.AutoSize = True
        Me.lblSimmer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSimmer.Location = New System.Drawing.Point(16, 3)
        Me.lblSimmer.Name = "lblSimmer"
        Me.lblSimmer.Size = New System.Drawing.Size(47, 13)
        Me.lblSimmer.TabIndex = 270
        Me.lblSimmer.Text = "Simmer"
        '
        'tblOutPowerOffset
        '
        Me.tblOutPowerOffset.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblOutPowerOffset.AutoSize = True
        Me.tblOutPowerOffset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblOutPowerOffset.ColumnCount = 4
        Me.tblOutPowerOffset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblOutPowerOffset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblOutPowerOffset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblOutPowerOffset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblOutPowerOffset.Controls.Add(Me.lblSimmerLevelVal, 1, 0)
        Me.tblOutPowerOffset.Controls.Add(Me.lblSimmerLevel, 0, 0)
        Me.tblOutPowerOffset.Controls.Add(Me.cbxTempCompDemand, 1, 5)
        Me.tblOutPowerOffset.Controls.Add(Me.lblTempComp, 0, 4)
        Me.tblOutPowerOffset.Controls.Add(Me.lblTempCompVal, 1, 4)
        Me.tblOutPowerOffset.Controls.Add(Me.lblSimmerLevelOnLaser, 2, 0)
        Me.tblOutPowerOffset.Controls.Add(Me.lblPCOVal, 3, 0)
        Me.tblOutPowerOffset.Controls.Add(Me.lblPcal, 0, 7)
        Me.tblOutPowerOffset.Controls.Add(Me.udPcal, 1, 8)
        Me.tblOutPowerOffset.Controls.Add(Me.btnSetPcal, 2, 8)
        Me.tblOutPowerOffset.Controls.Add(Me.lblPcalVal, 1, 7)
        Me.tblOutPowerOffset.Controls.Add(Me.udSimmerLevel, 1, 2)
        Me.tblOutPowerOffset.Controls.Add(Me.btnSetTempComp, 2, 5)
        Me.tblOutPowerOffset.Controls.Add(Me.BtnSimmerLevel, 2, 2)
        Me.tblOutPowerOffset.Enabled = False
        Me.tblOutPowerOffset.Location = New System.Drawing.Point(7, 22)
        Me.tblOutPowerOffset.Name = "tblOutPowerOffset"
        Me.tblOutPowerOffset.RowCount = 9
        Me.tblOutPowerOffset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblOutPowerOffset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblOutPowerOffset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblOutPowerOffset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblOutPowerOffset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblOutPowerOffset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblOutPowerOffset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblOutPowerOffset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblOutPowerOffset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblOutPowerOffset.Size = New System.Drawing.Size(346, 270)
        Me.tblOutPowerOffset.TabIndex = 278
        '
        'lblSimmerLevelVal
        '
        Me.lblSimmerLevelVal.AutoSize = True
        Me.lblSimmerLevelVal.BackColor = System.Drawing.SystemColors.Control
        Me.lblSimmerLevelVal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSimmerLevelVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSimmerLevelVal.Location = New System.Drawing.Point(170, 14)
        Me.lblSimmerLevelVal.Name = "lblSimmerLevelVal"
        Me.lblSimmerLevelVal.Padding = New System.Windows.Forms.Padding(0, 0, 7, 0)
        Me.lblSimmerLevelVal.Size = New System.Drawing.Size(55, 16)
        Me.lblSimmerLevelVal.TabIndex = 279
        Me.lblSimmerLevelVal.Text = "0"
        Me.lblSimmerLevelVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSimmerLevel
        '
        Me.lblSimmerLevel.AutoSize = True
        Me.lblSimmerLevel.BackColor = System.Drawing.SystemColors.Control
        Me.lblSimmerLevel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSimmerLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSimmerLevel.Location = New System.Drawing.Point(3, 15)
        Me.lblSimmerLevel.Name = "lblSimmerLevel"
        Me.lblSimmerLevel.Size = New System.Drawing.Size(161, 15)
        Me.lblSimmerLevel.TabIndex = 272
        Me.lblSimmerLevel.Text = "Simmer Level Adjustment"
        Me.lblSimmerLevel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxTempCompDemand
        '
        Me.cbxTempCompDemand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbxTempCompDemand.FormattingEnabled = True
        Me.cbxTempCompDemand.Items.AddRange(New Object() {"OFF", "ON"})
        Me.cbxTempCompDemand.Location = New System.Drawing.Point(170, 154)
        Me.cbxTempCompDemand.Name = "cbxTempCompDemand"
        Me.cbxTempCompDemand.Size = New System.Drawing.Size(55, 21)
        Me.cbxTempCompDemand.TabIndex = 285
        '
        'lblTempComp
        '
        Me.lblTempComp.AutoSize = True
        Me.lblTempComp.BackColor = System.Drawing.SystemColors.Control
        Me.lblTempComp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTempComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblTempComp.Location = New System.Drawing.Point(3, 135)
        Me.lblTempComp.Name = "lblTempComp"
        Me.lblTempComp.Size = New System.Drawing.Size(161, 15)
        Me.lblTempComp.TabIndex = 281
        Me.lblTempComp.Text = "Temperature Compensation"
        Me.lblTempComp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTempCompVal
        '
        Me.lblTempCompVal.AutoSize = True
        Me.lblTempCompVal.BackColor = System.Drawing.SystemColors.Control
        Me.lblTempCompVal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTempCompVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTempCompVal.Location = New System.Drawing.Point(170, 134)
        Me.lblTempCompVal.Name = "lblTempCompVal"
        Me.lblTempCompVal.Size = New System.Drawing.Size(55, 16)
        Me.lblTempCompVal.TabIndex = 282
        Me.lblTempCompVal.Text = "OFF"
        Me.lblTempCompVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSimmerLevelOnLaser
        '
        Me.lblSimmerLevelOnLaser.AutoSize = True
        Me.lblSimmerLevelOnLaser.BackColor = System.Drawing.SystemColors.Control
        Me.lblSimmerLevelOnLaser.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSimmerLevelOnLaser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblSimmerLevelOnLaser.Location = New System.Drawing.Point(231, 15)
        Me.lblSimmerLevelOnLaser.Name = "lblSimmerLevelOnLaser"
        Me.lblSimmerLevelOnLaser.Size = New System.Drawing.Size(83, 15)
        Me.lblSimmerLevelOnLaser.TabIndex = 287
        Me.lblSimmerLevelOnLaser.Text = "Simmer Level"
        Me.lblSimmerLevelOnLaser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPCOVal
        '
        Me.lblPCOVal.AutoSize = True
        Me.lblPCOVal.BackColor = System.Drawing.SystemColors.Control
        Me.lblPCOVal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPCOVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblPCOVal.Location = New System.Drawing.Point(320, 14)
        Me.lblPCOVal.Name = "lblPCOVal"
        Me.lblPCOVal.Padding = New System.Windows.Forms.Padding(0, 0, 7, 0)
        Me.lblPCOVal.Size = New System.Drawing.Size(23, 16)
        Me.lblPCOVal.TabIndex = 286
        Me.lblPCOVal.Text = "0"
        Me.lblPCOVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPcal
        '
        Me.lblPcal.AutoSize = True
        Me.lblPcal.BackColor = System.Drawing.SystemColors.Control
        Me.lblPcal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPcal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblPcal.Location = New System.Drawing.Point(3, 225)
        Me.lblPcal.Name = "lblPcal"
        Me.lblPcal.Size = New System.Drawing.Size(161, 15)
        Me.lblPcal.TabIndex = 288
        Me.lblPcal.Text = "Power Calibration Offset"
        Me.lblPcal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'udPcal
        '
        Me.udPcal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.udPcal.DecimalPlaces = 1
        Me.udPcal.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udPcal.Location = New System.Drawing.Point(170, 245)
        Me.udPcal.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udPcal.Name = "udPcal"
        Me.udPcal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.udPcal.Size = New System.Drawing.Size(55, 20)
        Me.udPcal.TabIndex = 289
        Me.udPcal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSetPcal
        '
        Me.btnSetPcal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSetPcal.Location = New System.Drawing.Point(231, 243)
        Me.btnSetPcal.Name = "btnSetPcal"
        Me.btnSetPcal.Size = New System.Drawing.Size(60, 24)
        Me.btnSetPcal.TabIndex = 290
        Me.btnSetPcal.Text = "Set"
        Me.btnSetPcal.UseVisualStyleBackColor = True
        '
        'lblPcalVal
        '
        Me.lblPcalVal.AutoSize = True
        Me.lblPcalVal.BackColor = System.Drawing.SystemColors.Control
        Me.lblPcalVal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPcalVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPcalVal.Location = New System.Drawing.Point(170, 224)
        Me.lblPcalVal.Name = "lblPcalVal"
        Me.lblPcalVal.Padding = New System.Windows.Forms.Padding(0, 0, 7, 0)
        Me.lblPcalVal.Size = New System.Drawing.Size(55, 16)
        Me.lblPcalVal.TabIndex = 291
        Me.lblPcalVal.Text = "0"
        Me.lblPcalVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'udSimmerLevel
        '
        Me.udSimmerLevel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.udSimmerLevel.DecimalPlaces = 1
        Me.udSimmerLevel.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udSimmerLevel.Location = New System.Drawing.Point(170, 65)
        Me.udSimmerLevel.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udSimmerLevel.Name = "udSimmerLevel"
        Me.udSimmerLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.udSimmerLevel.Size = New System.Drawing.Size(55, 20)
        Me.udSimmerLevel.TabIndex = 274
        Me.udSimmerLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSetTempComp
        '
        Me.btnSetTempComp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSetTempComp.Location = New System.Drawing.Point(231, 153)
        Me.btnSetTempComp.Name = "btnSetTempComp"
        Me.btnSetTempComp.Size = New System.Drawing.Size(60, 24)
        Me.btnSetTempComp.TabIndex = 280
        Me.btnSetTempComp.Text = "Set"
        Me.btnSetTempComp.UseVisualStyleBackColor = True
        '
        'BtnSimmerLevel
        '
        Me.BtnSimmerLevel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.BtnSimmerLevel.Location = New System.Drawing.Point(231, 63)
        Me.BtnSimmerLevel.Name = "BtnSimmerLevel"
        Me.BtnSimmerLevel.Size = New System.Drawing.Size(62, 24)
        Me.BtnSimmerLevel.TabIndex = 275
        Me.BtnSimmerLevel.Text = "Set"
        Me.BtnSimmerLevel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(6, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 1)
        Me.Label3.TabIndex = 271
        Me.Label3.Text = "labParameterSettingsSeparator"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.panLowPowerMode)
        Me.Panel1.Controls.Add(Me.panSolenoidSettings)
        Me.Panel1.Controls.Add(Me.panSimmer)
        Me.Panel1.Controls.Add(Me.panShutterConfig)
        Me.Panel1.Controls.Add(Me.panScanner)
        Me.Panel1.Controls.Add(Me.panAlignmentLaser)
        Me.Panel1.Controls.Add(Me.panPDBrightness)
        Me.Panel1.Controls.Add(Me.panTimelock)
        Me.Panel1.Controls.Add(Me.panParameterSettings)
        Me.Panel1.Controls.Add(Me.panPowerSupply)
        Me.Panel1.Location = New System.Drawing.Point(245, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(489, 358)
        Me.Panel1.TabIndex = 297
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.trvLaserSettings, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(741, 364)
        Me.TableLayoutPanel1.TabIndex = 298
        '
        'frmLaserSettings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(741, 364)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLaserSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Laser Settings"
        Me.panPDBrightness.ResumeLayout(False)
        Me.panPDBrightness.PerformLayout()
        CType(Me.nudPDBrightness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panScanner.ResumeLayout(False)
        Me.panScanner.PerformLayout()
        Me.panParameterSettings.ResumeLayout(False)
        Me.panParameterSettings.PerformLayout()
        Me.panShutterConfig.ResumeLayout(False)
        Me.panShutterConfig.PerformLayout()
        Me.panSolenoidSettings.ResumeLayout(False)
        Me.panSolenoidSettings.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.numUpDnSolenoidSetPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPowerSupply.ResumeLayout(False)
        Me.panPowerSupply.PerformLayout()
        Me.panLowPowerMode.ResumeLayout(False)
        Me.panLowPowerMode.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgLowPowerMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLowPowerModeEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTimelock.ResumeLayout(False)
        Me.panTimelock.PerformLayout()
        Me.panTimeoutStatus.ResumeLayout(False)
        Me.panTimeoutStatus.PerformLayout()
        CType(Me.picBatteryLed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panAlignmentLaser.ResumeLayout(False)
        Me.panAlignmentLaser.PerformLayout()
        Me.panSimmer.ResumeLayout(False)
        Me.panSimmer.PerformLayout()
        Me.tblOutPowerOffset.ResumeLayout(False)
        Me.tblOutPowerOffset.PerformLayout()
        CType(Me.udPcal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udSimmerLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
