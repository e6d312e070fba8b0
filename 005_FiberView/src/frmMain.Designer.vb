Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tsMainToolstrip = New System.Windows.Forms.ToolStrip()
        Me.tsmbtnLaserOff = New System.Windows.Forms.ToolStripButton()
        Me.tsmbtnLaserStandby = New System.Windows.Forms.ToolStripButton()
        Me.tsmbtnLaserOn = New System.Windows.Forms.ToolStripButton()
        Me.separator = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmbtnShutterEnable = New System.Windows.Forms.ToolStripButton()
        Me.tsmbtnShutterOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmbtnShutterClose = New System.Windows.Forms.ToolStripButton()
        Me.tsmbtnControlSource = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmbtnDiode = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmbtnScanner = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparatorScanner = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmbtnResetAlarm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmbtnLockout = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmbtnPrimaryUser = New System.Windows.Forms.ToolStripButton()
        Me.tsmBtnInterlockReset = New System.Windows.Forms.ToolStripButton()
        Me.msMainMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.msmFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmFile_Open = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.msmFile_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_DisplayValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_DisplayValue_Power = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_PowerResolution = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_DecimalPlaces = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_NoDecimalPlaces = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_DisplayValue_Energy = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_EnergyResolution = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display2DecimalPlaces = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display3DecimalPlaces = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_ParameterStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_ProcessCycles = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_SystemStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.msmView_Display_LaserStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_SystemOverview = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_AdvancedParameterProgramming = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_ProcessCycleEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_Logs = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmEventLogs = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_ScanHead = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_Maintenance = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_Maintenance_PowerTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_Maintenance_Char = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_Maintenance_Intlk = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_Maintenance_Software = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_Maintenance_Comms = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_Maintenance_MCIF = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_Maintenance_AdvancedDiagnostics = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_Display_LaserModules = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmView_ChangeTextColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmMode_ParameterMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmMode_ParameterMode_ParameterSets = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmMode_ParameterMode_ProcessCycles = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmMode_ControlMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmMode_ControlMode_Local = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmMode_ControlMode_Remote = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmConfiguration = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmConfiguration_AccessLevel = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmConfiguration_AccessLevel_Locked = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmConfiguration_AccessLevel_Operator = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmConfiguration_AccessLevel_Programmer = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmConfiguration_AccessLevel_Maintenance = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmConfiguration_Laser = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmCommunications = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmTools_SafeModeRecovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.msmTools_ScanHeadInterface = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssScanHeadInterface = New System.Windows.Forms.ToolStripSeparator()
        Me.msmTools_ProcessVision = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.msmTools_BackUpLaser = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.msmTools_Options = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.msmTools_SoakAndCycle = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmTools_ProcessMonitoring = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmTools_PierceDetect = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsPowerCalibration = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsPowerCalibrationSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsTempCompConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsDevelopmentTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmAbout_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.msmAbout_Web = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrStateTransition = New System.Windows.Forms.Timer(Me.components)
        Me.tmrOneMinute = New System.Windows.Forms.Timer(Me.components)
        Me.tmrOneSecond = New System.Windows.Forms.Timer(Me.components)
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.panMainView = New System.Windows.Forms.Panel()
        Me.panOverView = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.panStatusView = New System.Windows.Forms.Panel()
        Me.sslabInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sslabProgramMode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sslabAccessLevel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssMainStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.sslabAlarmInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sslabTriggerMode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sslabParameterMode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.panSelectOverView = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panSelectMainView = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tmrUpdateDelay = New System.Windows.Forms.Timer(Me.components)
        Me.ImgeLstInternetImages = New System.Windows.Forms.ImageList(Me.components)
        Me.changeTextColourDial = New System.Windows.Forms.ColorDialog()
        Me.tsMainToolstrip.SuspendLayout()
        Me.msMainMenuStrip.SuspendLayout()
        Me.panOverView.SuspendLayout()
        Me.ssMainStatusStrip.SuspendLayout()
        Me.panSelectOverView.SuspendLayout()
        Me.panSelectMainView.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMainToolstrip
        '
        Me.tsMainToolstrip.BackColor = System.Drawing.SystemColors.Control
        Me.tsMainToolstrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMainToolstrip.ImageScalingSize = New System.Drawing.Size(40, 40)
        Me.tsMainToolstrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmbtnLaserOff, Me.tsmbtnLaserStandby, Me.tsmbtnLaserOn, Me.separator, Me.ToolStripSeparator1, Me.tsmbtnShutterEnable, Me.tsmbtnShutterOpen, Me.ToolStripSeparator5, Me.tsmbtnShutterClose, Me.tsmbtnControlSource, Me.ToolStripSeparator2, Me.tsmbtnDiode, Me.ToolStripSeparator3, Me.tsmbtnScanner, Me.ToolStripSeparatorScanner, Me.tsmbtnResetAlarm, Me.ToolStripSeparator4, Me.tsmbtnLockout, Me.ToolStripSeparator11, Me.tsmbtnPrimaryUser, Me.tsmBtnInterlockReset})
        Me.tsMainToolstrip.Location = New System.Drawing.Point(0, 24)
        Me.tsMainToolstrip.MinimumSize = New System.Drawing.Size(88, 75)
        Me.tsMainToolstrip.Name = "tsMainToolstrip"
        Me.tsMainToolstrip.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.tsMainToolstrip.Size = New System.Drawing.Size(1009, 75)
        Me.tsMainToolstrip.TabIndex = 1
        '
        'tsmbtnLaserOff
        '
        Me.tsmbtnLaserOff.AutoSize = False
        Me.tsmbtnLaserOff.AutoToolTip = False
        Me.tsmbtnLaserOff.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmbtnLaserOff.Image = My.Resources.Resources.LaserOff
        Me.tsmbtnLaserOff.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmbtnLaserOff.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmbtnLaserOff.Name = "tsmbtnLaserOff"
        Me.tsmbtnLaserOff.Size = New System.Drawing.Size(70, 60)
        Me.tsmbtnLaserOff.Text = "Off"
        Me.tsmbtnLaserOff.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmbtnLaserOff.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmbtnLaserOff.ToolTipText = "Turn Laser Off"
        '
        'tsmbtnLaserStandby
        '
        Me.tsmbtnLaserStandby.AutoSize = False
        Me.tsmbtnLaserStandby.AutoToolTip = False
        Me.tsmbtnLaserStandby.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmbtnLaserStandby.Image = My.Resources.Resources.LaserStandby
        Me.tsmbtnLaserStandby.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmbtnLaserStandby.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmbtnLaserStandby.Name = "tsmbtnLaserStandby"
        Me.tsmbtnLaserStandby.Size = New System.Drawing.Size(80, 60)
        Me.tsmbtnLaserStandby.Text = "Standby"
        Me.tsmbtnLaserStandby.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmbtnLaserStandby.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmbtnLaserStandby.ToolTipText = "Laser To Standby"
        '
        'tsmbtnLaserOn
        '
        Me.tsmbtnLaserOn.AutoSize = False
        Me.tsmbtnLaserOn.AutoToolTip = False
        Me.tsmbtnLaserOn.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmbtnLaserOn.Image = My.Resources.Resources.LaserOn
        Me.tsmbtnLaserOn.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmbtnLaserOn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmbtnLaserOn.Name = "tsmbtnLaserOn"
        Me.tsmbtnLaserOn.Size = New System.Drawing.Size(70, 60)
        Me.tsmbtnLaserOn.Text = "On"
        Me.tsmbtnLaserOn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmbtnLaserOn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmbtnLaserOn.ToolTipText = "Turn Laser On"
        '
        'separator
        '
        Me.separator.AutoSize = False
        Me.separator.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.separator.Enabled = False
        Me.separator.Name = "separator"
        Me.separator.Size = New System.Drawing.Size(10, 60)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AutoSize = False
        Me.ToolStripSeparator1.ForeColor = System.Drawing.SystemColors.Control
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Padding = New System.Windows.Forms.Padding(45, 0, 45, 0)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 60)
        Me.ToolStripSeparator1.Visible = False
        '
        'tsmbtnShutterEnable
        '
        Me.tsmbtnShutterEnable.Enabled = False
        Me.tsmbtnShutterEnable.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmbtnShutterEnable.Image = My.Resources.Resources.Enable
        Me.tsmbtnShutterEnable.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmbtnShutterEnable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmbtnShutterEnable.Name = "tsmbtnShutterEnable"
        Me.tsmbtnShutterEnable.Size = New System.Drawing.Size(46, 72)
        Me.tsmbtnShutterEnable.Text = "Enable"
        Me.tsmbtnShutterEnable.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmbtnShutterEnable.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmbtnShutterEnable.ToolTipText = "Enable shutter..."
        '
        'tsmbtnShutterOpen
        '
        Me.tsmbtnShutterOpen.Enabled = False
        Me.tsmbtnShutterOpen.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmbtnShutterOpen.Image = My.Resources.Resources.open
        Me.tsmbtnShutterOpen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmbtnShutterOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmbtnShutterOpen.Name = "tsmbtnShutterOpen"
        Me.tsmbtnShutterOpen.Size = New System.Drawing.Size(40, 72)
        Me.tsmbtnShutterOpen.Text = "Open"
        Me.tsmbtnShutterOpen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmbtnShutterOpen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmbtnShutterOpen.ToolTipText = "Open shutter..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 75)
        '
        'tsmbtnShutterClose
        '
        Me.tsmbtnShutterClose.Enabled = False
        Me.tsmbtnShutterClose.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmbtnShutterClose.Image = My.Resources.Resources.Close
        Me.tsmbtnShutterClose.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmbtnShutterClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmbtnShutterClose.Name = "tsmbtnShutterClose"
        Me.tsmbtnShutterClose.Size = New System.Drawing.Size(73, 72)
        Me.tsmbtnShutterClose.Text = "Close/Reset"
        Me.tsmbtnShutterClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmbtnShutterClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmbtnShutterClose.ToolTipText = "Close shutter..."
        '
        'tsmbtnControlSource
        '
        Me.tsmbtnControlSource.AutoToolTip = False
        Me.tsmbtnControlSource.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmbtnControlSource.Image = My.Resources.Resources.OperatorControl
        Me.tsmbtnControlSource.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmbtnControlSource.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmbtnControlSource.Name = "tsmbtnControlSource"
        Me.tsmbtnControlSource.Size = New System.Drawing.Size(82, 72)
        Me.tsmbtnControlSource.Text = "MCIF Control"
        Me.tsmbtnControlSource.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmbtnControlSource.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.tsmbtnControlSource.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmbtnControlSource.ToolTipText = "Change Control Mode"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AutoSize = False
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 60)
        '
        'tsmbtnDiode
        '
        Me.tsmbtnDiode.AutoToolTip = False
        Me.tsmbtnDiode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmbtnDiode.Image = My.Resources.Resources.DiodeOffBig
        Me.tsmbtnDiode.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmbtnDiode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmbtnDiode.Name = "tsmbtnDiode"
        Me.tsmbtnDiode.Size = New System.Drawing.Size(56, 72)
        Me.tsmbtnDiode.Text = "Pointing"
        Me.tsmbtnDiode.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmbtnDiode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmbtnDiode.ToolTipText = "Alignment Diode"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 75)
        '
        'tsmbtnScanner
        '
        Me.tsmbtnScanner.AutoToolTip = False
        Me.tsmbtnScanner.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmbtnScanner.Image = CType(resources.GetObject("tsmbtnScanner.Image"), System.Drawing.Image)
        Me.tsmbtnScanner.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmbtnScanner.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmbtnScanner.Name = "tsmbtnScanner"
        Me.tsmbtnScanner.Size = New System.Drawing.Size(53, 72)
        Me.tsmbtnScanner.Text = "Scanner"
        Me.tsmbtnScanner.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmbtnScanner.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmbtnScanner.ToolTipText = "Scan Head User Interface"
        '
        'ToolStripSeparatorScanner
        '
        Me.ToolStripSeparatorScanner.Name = "ToolStripSeparatorScanner"
        Me.ToolStripSeparatorScanner.Size = New System.Drawing.Size(6, 75)
        '
        'tsmbtnResetAlarm
        '
        Me.tsmbtnResetAlarm.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmbtnResetAlarm.Image = CType(resources.GetObject("tsmbtnResetAlarm.Image"), System.Drawing.Image)
        Me.tsmbtnResetAlarm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmbtnResetAlarm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmbtnResetAlarm.Name = "tsmbtnResetAlarm"
        Me.tsmbtnResetAlarm.Size = New System.Drawing.Size(39, 72)
        Me.tsmbtnResetAlarm.Text = "Reset"
        Me.tsmbtnResetAlarm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmbtnResetAlarm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 75)
        '
        'tsmbtnLockout
        '
        Me.tsmbtnLockout.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmbtnLockout.Image = My.Resources.Resources.lock_closed
        Me.tsmbtnLockout.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmbtnLockout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmbtnLockout.Name = "tsmbtnLockout"
        Me.tsmbtnLockout.Size = New System.Drawing.Size(52, 72)
        Me.tsmbtnLockout.Text = "Locked"
        Me.tsmbtnLockout.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmbtnLockout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmbtnLockout.ToolTipText = "Lock Out Other Ethernet Users"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 75)
        '
        'tsmbtnPrimaryUser
        '
        Me.tsmbtnPrimaryUser.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmbtnPrimaryUser.Image = My.Resources.Resources.user_check
        Me.tsmbtnPrimaryUser.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmbtnPrimaryUser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmbtnPrimaryUser.Name = "tsmbtnPrimaryUser"
        Me.tsmbtnPrimaryUser.Size = New System.Drawing.Size(78, 72)
        Me.tsmbtnPrimaryUser.Text = "Primary User"
        Me.tsmbtnPrimaryUser.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmbtnPrimaryUser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmbtnPrimaryUser.ToolTipText = "Primary User Has Full Control Of Laser"
        '
        'tsmBtnInterlockReset
        '
        Me.tsmBtnInterlockReset.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsmBtnInterlockReset.Image = My.Resources.Resources.interlockReset_32_32
        Me.tsmBtnInterlockReset.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmBtnInterlockReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmBtnInterlockReset.Name = "tsmBtnInterlockReset"
        Me.tsmBtnInterlockReset.Size = New System.Drawing.Size(88, 72)
        Me.tsmBtnInterlockReset.Text = "Interlock Reset"
        Me.tsmBtnInterlockReset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsmBtnInterlockReset.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsmBtnInterlockReset.ToolTipText = "Interlock Reset"
        '
        'msMainMenuStrip
        '
        Me.msMainMenuStrip.BackColor = System.Drawing.SystemColors.Control
        Me.msMainMenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.msMainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmFile, Me.msmView, Me.msmMode, Me.msmConfiguration, Me.msmCommunications, Me.msmTools, Me.msmAbout})
        Me.msMainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.msMainMenuStrip.Name = "msMainMenuStrip"
        Me.msMainMenuStrip.Padding = New System.Windows.Forms.Padding(8, 1, 0, 1)
        Me.msMainMenuStrip.Size = New System.Drawing.Size(1009, 24)
        Me.msMainMenuStrip.TabIndex = 2
        Me.msMainMenuStrip.Text = "MenuStrip1"
        '
        'msmFile
        '
        Me.msmFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmFile_Open, Me.ToolStripSeparator10, Me.msmFile_Exit})
        Me.msmFile.Name = "msmFile"
        Me.msmFile.Size = New System.Drawing.Size(37, 22)
        Me.msmFile.Text = "File"
        '
        'msmFile_Open
        '
        Me.msmFile_Open.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmFile_Open.Name = "msmFile_Open"
        Me.msmFile_Open.Size = New System.Drawing.Size(224, 22)
        Me.msmFile_Open.Text = "Write Cloned Data To Laser..."
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(221, 6)
        '
        'msmFile_Exit
        '
        Me.msmFile_Exit.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmFile_Exit.Name = "msmFile_Exit"
        Me.msmFile_Exit.Size = New System.Drawing.Size(224, 22)
        Me.msmFile_Exit.Text = "Exit"
        '
        'msmView
        '
        Me.msmView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmView_DisplayValue, Me.msmView_Display, Me.msmView_ChangeTextColor})
        Me.msmView.Name = "msmView"
        Me.msmView.Size = New System.Drawing.Size(44, 22)
        Me.msmView.Text = "View"
        '
        'msmView_DisplayValue
        '
        Me.msmView_DisplayValue.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmView_DisplayValue_Power, Me.msmView_PowerResolution, Me.msmView_DisplayValue_Energy, Me.msmView_EnergyResolution})
        Me.msmView_DisplayValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmView_DisplayValue.Name = "msmView_DisplayValue"
        Me.msmView_DisplayValue.Size = New System.Drawing.Size(180, 22)
        Me.msmView_DisplayValue.Text = "Display Value"
        '
        'msmView_DisplayValue_Power
        '
        Me.msmView_DisplayValue_Power.Name = "msmView_DisplayValue_Power"
        Me.msmView_DisplayValue_Power.Size = New System.Drawing.Size(169, 22)
        Me.msmView_DisplayValue_Power.Text = "Power"
        '
        'msmView_PowerResolution
        '
        Me.msmView_PowerResolution.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmView_DecimalPlaces, Me.msmView_NoDecimalPlaces})
        Me.msmView_PowerResolution.Name = "msmView_PowerResolution"
        Me.msmView_PowerResolution.Size = New System.Drawing.Size(169, 22)
        Me.msmView_PowerResolution.Text = "Power Resolution"
        '
        'msmView_DecimalPlaces
        '
        Me.msmView_DecimalPlaces.Name = "msmView_DecimalPlaces"
        Me.msmView_DecimalPlaces.Size = New System.Drawing.Size(184, 22)
        Me.msmView_DecimalPlaces.Text = "Show decimal places"
        '
        'msmView_NoDecimalPlaces
        '
        Me.msmView_NoDecimalPlaces.Name = "msmView_NoDecimalPlaces"
        Me.msmView_NoDecimalPlaces.Size = New System.Drawing.Size(184, 22)
        Me.msmView_NoDecimalPlaces.Text = "No decimal places"
        '
        'msmView_DisplayValue_Energy
        '
        Me.msmView_DisplayValue_Energy.Name = "msmView_DisplayValue_Energy"
        Me.msmView_DisplayValue_Energy.Size = New System.Drawing.Size(169, 22)
        Me.msmView_DisplayValue_Energy.Text = "Energy"
        '
        'msmView_EnergyResolution
        '
        Me.msmView_EnergyResolution.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmView_Display2DecimalPlaces, Me.msmView_Display3DecimalPlaces})
        Me.msmView_EnergyResolution.Name = "msmView_EnergyResolution"
        Me.msmView_EnergyResolution.Size = New System.Drawing.Size(169, 22)
        Me.msmView_EnergyResolution.Text = "Energy Resolution"
        '
        'msmView_Display2DecimalPlaces
        '
        Me.msmView_Display2DecimalPlaces.Name = "msmView_Display2DecimalPlaces"
        Me.msmView_Display2DecimalPlaces.Size = New System.Drawing.Size(202, 22)
        Me.msmView_Display2DecimalPlaces.Text = "Display 2 decimal places"
        '
        'msmView_Display3DecimalPlaces
        '
        Me.msmView_Display3DecimalPlaces.Name = "msmView_Display3DecimalPlaces"
        Me.msmView_Display3DecimalPlaces.Size = New System.Drawing.Size(202, 22)
        Me.msmView_Display3DecimalPlaces.Text = "Display 3 decimal places"
        '
        'msmView_Display
        '
        Me.msmView_Display.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmView_Display_ParameterStatus, Me.msmView_Display_ProcessCycles, Me.msmView_Display_SystemStatus, Me.MenuStripSeparator1, Me.msmView_Display_LaserStatus, Me.msmView_Display_SystemOverview, Me.msmView_Display_AdvancedParameterProgramming, Me.msmView_Display_ProcessCycleEditor, Me.msmView_Display_Logs, Me.msmEventLogs, Me.msmView_Display_ScanHead, Me.msmView_Display_Maintenance, Me.msmView_Display_LaserModules})
        Me.msmView_Display.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmView_Display.Name = "msmView_Display"
        Me.msmView_Display.Size = New System.Drawing.Size(180, 22)
        Me.msmView_Display.Text = "Windows"
        '
        'msmView_Display_ParameterStatus
        '
        Me.msmView_Display_ParameterStatus.Name = "msmView_Display_ParameterStatus"
        Me.msmView_Display_ParameterStatus.Size = New System.Drawing.Size(224, 22)
        Me.msmView_Display_ParameterStatus.Text = "Parameter Status"
        Me.msmView_Display_ParameterStatus.Visible = False
        '
        'msmView_Display_ProcessCycles
        '
        Me.msmView_Display_ProcessCycles.Name = "msmView_Display_ProcessCycles"
        Me.msmView_Display_ProcessCycles.Size = New System.Drawing.Size(224, 22)
        Me.msmView_Display_ProcessCycles.Text = "Process Cycles"
        Me.msmView_Display_ProcessCycles.Visible = False
        '
        'msmView_Display_SystemStatus
        '
        Me.msmView_Display_SystemStatus.Name = "msmView_Display_SystemStatus"
        Me.msmView_Display_SystemStatus.Size = New System.Drawing.Size(224, 22)
        Me.msmView_Display_SystemStatus.Text = "System Status"
        Me.msmView_Display_SystemStatus.Visible = False
        '
        'MenuStripSeparator1
        '
        Me.MenuStripSeparator1.Name = "MenuStripSeparator1"
        Me.MenuStripSeparator1.Size = New System.Drawing.Size(221, 6)
        Me.MenuStripSeparator1.Visible = False
        '
        'msmView_Display_LaserStatus
        '
        Me.msmView_Display_LaserStatus.Name = "msmView_Display_LaserStatus"
        Me.msmView_Display_LaserStatus.Size = New System.Drawing.Size(224, 22)
        Me.msmView_Display_LaserStatus.Text = "Laser Status"
        Me.msmView_Display_LaserStatus.Visible = False
        '
        'msmView_Display_SystemOverview
        '
        Me.msmView_Display_SystemOverview.Name = "msmView_Display_SystemOverview"
        Me.msmView_Display_SystemOverview.Size = New System.Drawing.Size(224, 22)
        Me.msmView_Display_SystemOverview.Text = "Monitors"
        '
        'msmView_Display_AdvancedParameterProgramming
        '
        Me.msmView_Display_AdvancedParameterProgramming.Name = "msmView_Display_AdvancedParameterProgramming"
        Me.msmView_Display_AdvancedParameterProgramming.Size = New System.Drawing.Size(224, 22)
        Me.msmView_Display_AdvancedParameterProgramming.Text = "Parameter Set Programming"
        '
        'msmView_Display_ProcessCycleEditor
        '
        Me.msmView_Display_ProcessCycleEditor.Name = "msmView_Display_ProcessCycleEditor"
        Me.msmView_Display_ProcessCycleEditor.Size = New System.Drawing.Size(224, 22)
        Me.msmView_Display_ProcessCycleEditor.Text = "Process Cycle Editor"
        '
        'msmView_Display_Logs
        '
        Me.msmView_Display_Logs.Name = "msmView_Display_Logs"
        Me.msmView_Display_Logs.Size = New System.Drawing.Size(224, 22)
        Me.msmView_Display_Logs.Text = "Logs"
        '
        'msmEventLogs
        '
        Me.msmEventLogs.Name = "msmEventLogs"
        Me.msmEventLogs.Size = New System.Drawing.Size(224, 22)
        Me.msmEventLogs.Text = "Controller Event Logs"
        Me.msmEventLogs.Visible = False
        '
        'msmView_Display_ScanHead
        '
        Me.msmView_Display_ScanHead.Enabled = False
        Me.msmView_Display_ScanHead.Name = "msmView_Display_ScanHead"
        Me.msmView_Display_ScanHead.Size = New System.Drawing.Size(224, 22)
        Me.msmView_Display_ScanHead.Text = "Scan Head"
        Me.msmView_Display_ScanHead.Visible = False
        '
        'msmView_Display_Maintenance
        '
        Me.msmView_Display_Maintenance.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmView_Display_Maintenance_PowerTest, Me.msmView_Display_Maintenance_Char, Me.msmView_Display_Maintenance_Intlk, Me.msmView_Display_Maintenance_Software, Me.msmView_Display_Maintenance_Comms, Me.msmView_Display_Maintenance_MCIF, Me.msmView_Display_Maintenance_AdvancedDiagnostics})
        Me.msmView_Display_Maintenance.Name = "msmView_Display_Maintenance"
        Me.msmView_Display_Maintenance.Size = New System.Drawing.Size(224, 22)
        Me.msmView_Display_Maintenance.Text = "Maintenance"
        '
        'msmView_Display_Maintenance_PowerTest
        '
        Me.msmView_Display_Maintenance_PowerTest.Name = "msmView_Display_Maintenance_PowerTest"
        Me.msmView_Display_Maintenance_PowerTest.Size = New System.Drawing.Size(191, 22)
        Me.msmView_Display_Maintenance_PowerTest.Text = "Power Test"
        '
        'msmView_Display_Maintenance_Char
        '
        Me.msmView_Display_Maintenance_Char.Enabled = False
        Me.msmView_Display_Maintenance_Char.Name = "msmView_Display_Maintenance_Char"
        Me.msmView_Display_Maintenance_Char.Size = New System.Drawing.Size(191, 22)
        Me.msmView_Display_Maintenance_Char.Text = "Characterisation"
        Me.msmView_Display_Maintenance_Char.Visible = False
        '
        'msmView_Display_Maintenance_Intlk
        '
        Me.msmView_Display_Maintenance_Intlk.Name = "msmView_Display_Maintenance_Intlk"
        Me.msmView_Display_Maintenance_Intlk.Size = New System.Drawing.Size(191, 22)
        Me.msmView_Display_Maintenance_Intlk.Text = "Interlock Status"
        '
        'msmView_Display_Maintenance_Software
        '
        Me.msmView_Display_Maintenance_Software.Name = "msmView_Display_Maintenance_Software"
        Me.msmView_Display_Maintenance_Software.Size = New System.Drawing.Size(191, 22)
        Me.msmView_Display_Maintenance_Software.Text = "Software Versions"
        '
        'msmView_Display_Maintenance_Comms
        '
        Me.msmView_Display_Maintenance_Comms.Name = "msmView_Display_Maintenance_Comms"
        Me.msmView_Display_Maintenance_Comms.Size = New System.Drawing.Size(191, 22)
        Me.msmView_Display_Maintenance_Comms.Text = "Communications"
        '
        'msmView_Display_Maintenance_MCIF
        '
        Me.msmView_Display_Maintenance_MCIF.Name = "msmView_Display_Maintenance_MCIF"
        Me.msmView_Display_Maintenance_MCIF.Size = New System.Drawing.Size(191, 22)
        Me.msmView_Display_Maintenance_MCIF.Text = "Machine Interface"
        '
        'msmView_Display_Maintenance_AdvancedDiagnostics
        '
        Me.msmView_Display_Maintenance_AdvancedDiagnostics.Name = "msmView_Display_Maintenance_AdvancedDiagnostics"
        Me.msmView_Display_Maintenance_AdvancedDiagnostics.Size = New System.Drawing.Size(191, 22)
        Me.msmView_Display_Maintenance_AdvancedDiagnostics.Text = "Advanced Diagnostics"
        '
        'msmView_Display_LaserModules
        '
        Me.msmView_Display_LaserModules.Name = "msmView_Display_LaserModules"
        Me.msmView_Display_LaserModules.Size = New System.Drawing.Size(224, 22)
        Me.msmView_Display_LaserModules.Text = "Laser Modules"
        '
        'msmView_ChangeTextColor
        '
        Me.msmView_ChangeTextColor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmView_ChangeTextColor.Name = "msmView_ChangeTextColor"
        Me.msmView_ChangeTextColor.Size = New System.Drawing.Size(180, 22)
        Me.msmView_ChangeTextColor.Text = "Change Text Color..."
        '
        'msmMode
        '
        Me.msmMode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmMode_ParameterMode, Me.msmMode_ControlMode})
        Me.msmMode.Name = "msmMode"
        Me.msmMode.Size = New System.Drawing.Size(50, 22)
        Me.msmMode.Text = "Mode"
        '
        'msmMode_ParameterMode
        '
        Me.msmMode_ParameterMode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmMode_ParameterMode_ParameterSets, Me.msmMode_ParameterMode_ProcessCycles})
        Me.msmMode_ParameterMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmMode_ParameterMode.Name = "msmMode_ParameterMode"
        Me.msmMode_ParameterMode.Size = New System.Drawing.Size(162, 22)
        Me.msmMode_ParameterMode.Text = "Parameter Mode"
        '
        'msmMode_ParameterMode_ParameterSets
        '
        Me.msmMode_ParameterMode_ParameterSets.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmMode_ParameterMode_ParameterSets.Name = "msmMode_ParameterMode_ParameterSets"
        Me.msmMode_ParameterMode_ParameterSets.Size = New System.Drawing.Size(152, 22)
        Me.msmMode_ParameterMode_ParameterSets.Text = "Parameter Sets"
        '
        'msmMode_ParameterMode_ProcessCycles
        '
        Me.msmMode_ParameterMode_ProcessCycles.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmMode_ParameterMode_ProcessCycles.Name = "msmMode_ParameterMode_ProcessCycles"
        Me.msmMode_ParameterMode_ProcessCycles.Size = New System.Drawing.Size(152, 22)
        Me.msmMode_ParameterMode_ProcessCycles.Text = "Process Cycles"
        '
        'msmMode_ControlMode
        '
        Me.msmMode_ControlMode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmMode_ControlMode_Local, Me.msmMode_ControlMode_Remote})
        Me.msmMode_ControlMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmMode_ControlMode.Name = "msmMode_ControlMode"
        Me.msmMode_ControlMode.Size = New System.Drawing.Size(162, 22)
        Me.msmMode_ControlMode.Text = "Control Mode"
        '
        'msmMode_ControlMode_Local
        '
        Me.msmMode_ControlMode_Local.Name = "msmMode_ControlMode_Local"
        Me.msmMode_ControlMode_Local.Size = New System.Drawing.Size(115, 22)
        Me.msmMode_ControlMode_Local.Text = "Local"
        '
        'msmMode_ControlMode_Remote
        '
        Me.msmMode_ControlMode_Remote.Name = "msmMode_ControlMode_Remote"
        Me.msmMode_ControlMode_Remote.Size = New System.Drawing.Size(115, 22)
        Me.msmMode_ControlMode_Remote.Text = "Remote"
        '
        'msmConfiguration
        '
        Me.msmConfiguration.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmConfiguration_AccessLevel, Me.msmConfiguration_Laser})
        Me.msmConfiguration.Name = "msmConfiguration"
        Me.msmConfiguration.Size = New System.Drawing.Size(93, 22)
        Me.msmConfiguration.Text = "Configuration"
        '
        'msmConfiguration_AccessLevel
        '
        Me.msmConfiguration_AccessLevel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmConfiguration_AccessLevel_Locked, Me.msmConfiguration_AccessLevel_Operator, Me.msmConfiguration_AccessLevel_Programmer, Me.msmConfiguration_AccessLevel_Maintenance})
        Me.msmConfiguration_AccessLevel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmConfiguration_AccessLevel.Name = "msmConfiguration_AccessLevel"
        Me.msmConfiguration_AccessLevel.Size = New System.Drawing.Size(166, 22)
        Me.msmConfiguration_AccessLevel.Text = "User Access Level"
        '
        'msmConfiguration_AccessLevel_Locked
        '
        Me.msmConfiguration_AccessLevel_Locked.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmConfiguration_AccessLevel_Locked.Image = My.Resources.Resources.KeyLockout
        Me.msmConfiguration_AccessLevel_Locked.Name = "msmConfiguration_AccessLevel_Locked"
        Me.msmConfiguration_AccessLevel_Locked.Size = New System.Drawing.Size(147, 26)
        Me.msmConfiguration_AccessLevel_Locked.Text = "Locked"
        '
        'msmConfiguration_AccessLevel_Operator
        '
        Me.msmConfiguration_AccessLevel_Operator.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmConfiguration_AccessLevel_Operator.Image = My.Resources.Resources.KeyOperator
        Me.msmConfiguration_AccessLevel_Operator.Name = "msmConfiguration_AccessLevel_Operator"
        Me.msmConfiguration_AccessLevel_Operator.Size = New System.Drawing.Size(147, 26)
        Me.msmConfiguration_AccessLevel_Operator.Text = "Operator"
        '
        'msmConfiguration_AccessLevel_Programmer
        '
        Me.msmConfiguration_AccessLevel_Programmer.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmConfiguration_AccessLevel_Programmer.Image = My.Resources.Resources.KeyProgrammer
        Me.msmConfiguration_AccessLevel_Programmer.Name = "msmConfiguration_AccessLevel_Programmer"
        Me.msmConfiguration_AccessLevel_Programmer.Size = New System.Drawing.Size(147, 26)
        Me.msmConfiguration_AccessLevel_Programmer.Text = "Programmer"
        '
        'msmConfiguration_AccessLevel_Maintenance
        '
        Me.msmConfiguration_AccessLevel_Maintenance.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmConfiguration_AccessLevel_Maintenance.Image = My.Resources.Resources.KeyMaintenance
        Me.msmConfiguration_AccessLevel_Maintenance.Name = "msmConfiguration_AccessLevel_Maintenance"
        Me.msmConfiguration_AccessLevel_Maintenance.Size = New System.Drawing.Size(147, 26)
        Me.msmConfiguration_AccessLevel_Maintenance.Text = "Maintenance"
        '
        'msmConfiguration_Laser
        '
        Me.msmConfiguration_Laser.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmConfiguration_Laser.Name = "msmConfiguration_Laser"
        Me.msmConfiguration_Laser.Size = New System.Drawing.Size(166, 22)
        Me.msmConfiguration_Laser.Text = "Laser..."
        '
        'msmCommunications
        '
        Me.msmCommunications.Name = "msmCommunications"
        Me.msmCommunications.Size = New System.Drawing.Size(111, 22)
        Me.msmCommunications.Text = "Communications"
        '
        'msmTools
        '
        Me.msmTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmTools_SafeModeRecovery, Me.ToolStripSeparator7, Me.msmTools_ScanHeadInterface, Me.tssScanHeadInterface, Me.msmTools_ProcessVision, Me.ToolStripSeparator8, Me.msmTools_BackUpLaser, Me.ToolStripSeparator9, Me.msmTools_Options, Me.ToolStripSeparator12, Me.msmTools_SoakAndCycle, Me.msmTools_ProcessMonitoring, Me.tsPowerCalibration, Me.tsPowerCalibrationSettings, Me.tsTempCompConfig, Me.tsDevelopmentTools})
        Me.msmTools.Name = "msmTools"
        Me.msmTools.Size = New System.Drawing.Size(46, 22)
        Me.msmTools.Text = "Tools"
        '
        'msmTools_SafeModeRecovery
        '
        Me.msmTools_SafeModeRecovery.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmTools_SafeModeRecovery.Name = "msmTools_SafeModeRecovery"
        Me.msmTools_SafeModeRecovery.Size = New System.Drawing.Size(298, 22)
        Me.msmTools_SafeModeRecovery.Text = "Safe Mode Recovery..."
        Me.msmTools_SafeModeRecovery.ToolTipText = "To enable safe mode recovery the active parameter set output shape must not be si" &
    "ngle sector pulse"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(295, 6)
        '
        'msmTools_ScanHeadInterface
        '
        Me.msmTools_ScanHeadInterface.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmTools_ScanHeadInterface.Name = "msmTools_ScanHeadInterface"
        Me.msmTools_ScanHeadInterface.Size = New System.Drawing.Size(298, 22)
        Me.msmTools_ScanHeadInterface.Text = "Scan Head Interface..."
        '
        'tssScanHeadInterface
        '
        Me.tssScanHeadInterface.Name = "tssScanHeadInterface"
        Me.tssScanHeadInterface.Size = New System.Drawing.Size(295, 6)
        '
        'msmTools_ProcessVision
        '
        Me.msmTools_ProcessVision.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmTools_ProcessVision.Name = "msmTools_ProcessVision"
        Me.msmTools_ProcessVision.Size = New System.Drawing.Size(298, 22)
        Me.msmTools_ProcessVision.Text = "Process Vision"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(295, 6)
        '
        'msmTools_BackUpLaser
        '
        Me.msmTools_BackUpLaser.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmTools_BackUpLaser.Name = "msmTools_BackUpLaser"
        Me.msmTools_BackUpLaser.Size = New System.Drawing.Size(298, 22)
        Me.msmTools_BackUpLaser.Text = "Clone Laser..."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(295, 6)
        '
        'msmTools_Options
        '
        Me.msmTools_Options.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmTools_Options.Name = "msmTools_Options"
        Me.msmTools_Options.Size = New System.Drawing.Size(298, 22)
        Me.msmTools_Options.Text = "Options..."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(295, 6)
        '
        'msmTools_SoakAndCycle
        '
        Me.msmTools_SoakAndCycle.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmTools_SoakAndCycle.Name = "msmTools_SoakAndCycle"
        Me.msmTools_SoakAndCycle.Size = New System.Drawing.Size(298, 22)
        Me.msmTools_SoakAndCycle.Text = "Soak and Cycle Tests..."
        '
        'msmTools_ProcessMonitoring
        '
        Me.msmTools_ProcessMonitoring.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmTools_PierceDetect})
        Me.msmTools_ProcessMonitoring.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmTools_ProcessMonitoring.Name = "msmTools_ProcessMonitoring"
        Me.msmTools_ProcessMonitoring.Size = New System.Drawing.Size(298, 22)
        Me.msmTools_ProcessMonitoring.Text = "Process Monitoring..."
        '
        'msmTools_PierceDetect
        '
        Me.msmTools_PierceDetect.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmTools_PierceDetect.Name = "msmTools_PierceDetect"
        Me.msmTools_PierceDetect.Size = New System.Drawing.Size(152, 22)
        Me.msmTools_PierceDetect.Text = "Pierce Detect..."
        '
        'tsPowerCalibration
        '
        Me.tsPowerCalibration.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsPowerCalibration.Name = "tsPowerCalibration"
        Me.tsPowerCalibration.Size = New System.Drawing.Size(298, 22)
        Me.tsPowerCalibration.Text = "Power Calibration..."
        '
        'tsPowerCalibrationSettings
        '
        Me.tsPowerCalibrationSettings.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsPowerCalibrationSettings.Name = "tsPowerCalibrationSettings"
        Me.tsPowerCalibrationSettings.Size = New System.Drawing.Size(298, 22)
        Me.tsPowerCalibrationSettings.Text = "Power Calibration Settings..."
        '
        'tsTempCompConfig
        '
        Me.tsTempCompConfig.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsTempCompConfig.Name = "tsTempCompConfig"
        Me.tsTempCompConfig.Size = New System.Drawing.Size(298, 22)
        Me.tsTempCompConfig.Text = "Temperature Compensation Configuration"
        '
        'tsDevelopmentTools
        '
        Me.tsDevelopmentTools.ForeColor = System.Drawing.SystemColors.Highlight
        Me.tsDevelopmentTools.Name = "tsDevelopmentTools"
        Me.tsDevelopmentTools.Size = New System.Drawing.Size(298, 22)
        Me.tsDevelopmentTools.Text = "Development Tools"
        Me.tsDevelopmentTools.Visible = False
        '
        'msmAbout
        '
        Me.msmAbout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msmAbout_About, Me.msmAbout_Web})
        Me.msmAbout.Name = "msmAbout"
        Me.msmAbout.Size = New System.Drawing.Size(52, 22)
        Me.msmAbout.Text = "About"
        '
        'msmAbout_About
        '
        Me.msmAbout_About.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmAbout_About.Name = "msmAbout_About"
        Me.msmAbout_About.Size = New System.Drawing.Size(161, 22)
        Me.msmAbout_About.Text = "About FiberView"
        '
        'msmAbout_Web
        '
        Me.msmAbout_Web.ForeColor = System.Drawing.SystemColors.Highlight
        Me.msmAbout_Web.Name = "msmAbout_Web"
        Me.msmAbout_Web.Size = New System.Drawing.Size(161, 22)
        Me.msmAbout_Web.Text = "Valdano Website"
        '
        'tmrStateTransition
        '
        Me.tmrStateTransition.Interval = 500
        '
        'tmrOneMinute
        '
        Me.tmrOneMinute.Interval = 60000
        '
        'tmrOneSecond
        '
        Me.tmrOneSecond.Interval = 1000
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 250
        '
        'panMainView
        '
        Me.panMainView.BackColor = System.Drawing.SystemColors.Control
        Me.panMainView.Location = New System.Drawing.Point(327, 263)
        Me.panMainView.Margin = New System.Windows.Forms.Padding(0)
        Me.panMainView.Name = "panMainView"
        Me.panMainView.Size = New System.Drawing.Size(679, 389)
        Me.panMainView.TabIndex = 17
        '
        'panOverView
        '
        Me.panOverView.BackColor = System.Drawing.SystemColors.Control
        Me.panOverView.Controls.Add(Me.Label3)
        Me.panOverView.Location = New System.Drawing.Point(0, 263)
        Me.panOverView.Margin = New System.Windows.Forms.Padding(0)
        Me.panOverView.Name = "panOverView"
        Me.panOverView.Size = New System.Drawing.Size(327, 389)
        Me.panOverView.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Location = New System.Drawing.Point(326, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1, 389)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Label3"
        '
        'panStatusView
        '
        Me.panStatusView.BackColor = System.Drawing.SystemColors.Control
        Me.panStatusView.Location = New System.Drawing.Point(0, BasicModeStatusViewPanelTop)
        Me.panStatusView.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.panStatusView.MinimumSize = New System.Drawing.Size(707, 129)
        Me.panStatusView.Name = "panStatusView"
        Me.panStatusView.Size = New System.Drawing.Size(1006, 132)
        Me.panStatusView.TabIndex = 16
        '
        'sslabInfo
        '
        Me.sslabInfo.BackColor = System.Drawing.SystemColors.Control
        Me.sslabInfo.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.sslabInfo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.sslabInfo.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.sslabInfo.Name = "sslabInfo"
        Me.sslabInfo.Size = New System.Drawing.Size(419, 34)
        Me.sslabInfo.Spring = True
        Me.sslabInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sslabProgramMode
        '
        Me.sslabProgramMode.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.sslabProgramMode.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.sslabProgramMode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.sslabProgramMode.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.sslabProgramMode.Name = "sslabProgramMode"
        Me.sslabProgramMode.Size = New System.Drawing.Size(4, 34)
        Me.sslabProgramMode.ToolTipText = "Connection Mode"
        '
        'sslabAccessLevel
        '
        Me.sslabAccessLevel.AutoSize = False
        Me.sslabAccessLevel.BackColor = System.Drawing.SystemColors.Control
        Me.sslabAccessLevel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.sslabAccessLevel.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.sslabAccessLevel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.sslabAccessLevel.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.sslabAccessLevel.Name = "sslabAccessLevel"
        Me.sslabAccessLevel.Size = New System.Drawing.Size(40, 34)
        Me.sslabAccessLevel.ToolTipText = "User Access Level"
        '
        'ssMainStatusStrip
        '
        Me.ssMainStatusStrip.AutoSize = False
        Me.ssMainStatusStrip.BackColor = System.Drawing.SystemColors.Control
        Me.ssMainStatusStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ssMainStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sslabInfo, Me.sslabAlarmInfo, Me.sslabTriggerMode, Me.sslabParameterMode, Me.sslabProgramMode, Me.sslabAccessLevel})
        Me.ssMainStatusStrip.Location = New System.Drawing.Point(0, 652)
        Me.ssMainStatusStrip.Margin = New System.Windows.Forms.Padding(2, 0, 0, 2)
        Me.ssMainStatusStrip.Name = "ssMainStatusStrip"
        Me.ssMainStatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 17, 0)
        Me.ssMainStatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ssMainStatusStrip.ShowItemToolTips = True
        Me.ssMainStatusStrip.Size = New System.Drawing.Size(1009, 37)
        Me.ssMainStatusStrip.SizingGrip = False
        Me.ssMainStatusStrip.Stretch = False
        Me.ssMainStatusStrip.TabIndex = 4
        Me.ssMainStatusStrip.Text = "StatusStrip1"
        '
        'sslabAlarmInfo
        '
        Me.sslabAlarmInfo.AutoSize = False
        Me.sslabAlarmInfo.AutoToolTip = True
        Me.sslabAlarmInfo.Image = CType(resources.GetObject("sslabAlarmInfo.Image"), System.Drawing.Image)
        Me.sslabAlarmInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.sslabAlarmInfo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.sslabAlarmInfo.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.sslabAlarmInfo.Name = "sslabAlarmInfo"
        Me.sslabAlarmInfo.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.sslabAlarmInfo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.sslabAlarmInfo.Size = New System.Drawing.Size(500, 31)
        Me.sslabAlarmInfo.Text = "alarms and warnings"
        Me.sslabAlarmInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.sslabAlarmInfo.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'sslabTriggerMode
        '
        Me.sslabTriggerMode.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.sslabTriggerMode.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.sslabTriggerMode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.sslabTriggerMode.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.sslabTriggerMode.Name = "sslabTriggerMode"
        Me.sslabTriggerMode.Size = New System.Drawing.Size(4, 34)
        '
        'sslabParameterMode
        '
        Me.sslabParameterMode.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.sslabParameterMode.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.sslabParameterMode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.sslabParameterMode.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.sslabParameterMode.Name = "sslabParameterMode"
        Me.sslabParameterMode.Size = New System.Drawing.Size(4, 34)
        '
        'panSelectOverView
        '
        Me.panSelectOverView.BackColor = System.Drawing.SystemColors.Control
        Me.panSelectOverView.Controls.Add(Me.Label4)
        Me.panSelectOverView.Controls.Add(Me.Label1)
        Me.panSelectOverView.ForeColor = System.Drawing.SystemColors.Highlight
        Me.panSelectOverView.Location = New System.Drawing.Point(0, 232)
        Me.panSelectOverView.Margin = New System.Windows.Forms.Padding(4)
        Me.panSelectOverView.Name = "panSelectOverView"
        Me.panSelectOverView.Size = New System.Drawing.Size(327, 31)
        Me.panSelectOverView.TabIndex = 19
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label4.Location = New System.Drawing.Point(326, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1, 30)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Label4"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(0, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(327, 1)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'panSelectMainView
        '
        Me.panSelectMainView.BackColor = System.Drawing.SystemColors.Control
        Me.panSelectMainView.Controls.Add(Me.Label2)
        Me.panSelectMainView.Location = New System.Drawing.Point(327, 232)
        Me.panSelectMainView.Margin = New System.Windows.Forms.Padding(4)
        Me.panSelectMainView.Name = "panSelectMainView"
        Me.panSelectMainView.Size = New System.Drawing.Size(679, 31)
        Me.panSelectMainView.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(679, 1)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Label2"
        '
        'tmrUpdateDelay
        '
        Me.tmrUpdateDelay.Interval = 2000
        '
        'ImgeLstInternetImages
        '
        Me.ImgeLstInternetImages.ImageStream = CType(resources.GetObject("ImgeLstInternetImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgeLstInternetImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgeLstInternetImages.Images.SetKeyName(0, "lock_open.png")
        Me.ImgeLstInternetImages.Images.SetKeyName(1, "lock_closed.png")
        Me.ImgeLstInternetImages.Images.SetKeyName(2, "user_check.png")
        Me.ImgeLstInternetImages.Images.SetKeyName(3, "user_group_alert.png")
        '
        'changeTextColourDial
        '
        Me.changeTextColourDial.Color = System.Drawing.SystemColors.Highlight
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1009, 689)
        Me.Controls.Add(Me.ssMainStatusStrip)
        Me.Controls.Add(Me.panOverView)
        Me.Controls.Add(Me.panSelectMainView)
        Me.Controls.Add(Me.panMainView)
        Me.Controls.Add(Me.panSelectOverView)
        Me.Controls.Add(Me.panStatusView)
        Me.Controls.Add(Me.tsMainToolstrip)
        Me.Controls.Add(Me.msMainMenuStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.msMainMenuStrip
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximumSize = New System.Drawing.Size(1050, 807)
        Me.MinimumSize = New System.Drawing.Size(553, 327)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FiberView DEV Version 1"
        Me.tsMainToolstrip.ResumeLayout(False)
        Me.tsMainToolstrip.PerformLayout()
        Me.msMainMenuStrip.ResumeLayout(False)
        Me.msMainMenuStrip.PerformLayout()
        Me.panOverView.ResumeLayout(False)
        Me.ssMainStatusStrip.ResumeLayout(False)
        Me.ssMainStatusStrip.PerformLayout()
        Me.panSelectOverView.ResumeLayout(False)
        Me.panSelectMainView.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
