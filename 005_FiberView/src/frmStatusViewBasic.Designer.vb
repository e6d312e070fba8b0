Partial Class frmStatusViewBasic
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatusViewBasic))
        Me.rtbAlarmHistory = New System.Windows.Forms.RichTextBox()
        Me.tmrFreezeHistoryUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrEventTrap = New System.Windows.Forms.Timer(Me.components)
        Me.labPsuStatus = New System.Windows.Forms.Label()
        Me.labPsu = New System.Windows.Forms.Label()
        Me.picPsuStatus = New System.Windows.Forms.PictureBox()
        Me.labPointingStatus = New System.Windows.Forms.Label()
        Me.labPointing = New System.Windows.Forms.Label()
        Me.picPointingStatus = New System.Windows.Forms.PictureBox()
        Me.labEPCStatus = New System.Windows.Forms.Label()
        Me.labEPC = New System.Windows.Forms.Label()
        Me.picEPCStatus = New System.Windows.Forms.PictureBox()
        Me.labLaserType = New System.Windows.Forms.Label()
        Me.labSafeMode = New System.Windows.Forms.Label()
        Me.labInterlockStatus = New System.Windows.Forms.Label()
        Me.labWarningStatus = New System.Windows.Forms.Label()
        Me.labAlarmStatus = New System.Windows.Forms.Label()
        Me.labInterlocks = New System.Windows.Forms.Label()
        Me.labWarnings = New System.Windows.Forms.Label()
        Me.labAlarms = New System.Windows.Forms.Label()
        Me.labControlStatus = New System.Windows.Forms.Label()
        Me.labSystemStatus = New System.Windows.Forms.Label()
        Me.labControl = New System.Windows.Forms.Label()
        Me.labSystem = New System.Windows.Forms.Label()
        Me.picControlStatus = New System.Windows.Forms.PictureBox()
        Me.picAlarmStatus = New System.Windows.Forms.PictureBox()
        Me.picWarningStatus = New System.Windows.Forms.PictureBox()
        Me.picInterlockStatus = New System.Windows.Forms.PictureBox()
        Me.picSystemStatus = New System.Windows.Forms.PictureBox()
        Me.tlpPowerDisplay = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPowerDisplay = New System.Windows.Forms.Label()
        Me.labDataDisplayUnits = New System.Windows.Forms.Label()
        Me.primaryUserLbl = New System.Windows.Forms.Label()
        Me.pictBxShutterToRemote = New System.Windows.Forms.Button()
        Me.btnShutter4Select = New System.Windows.Forms.Button()
        Me.noShutterTxt = New System.Windows.Forms.TextBox()
        Me.labShutters = New System.Windows.Forms.Label()
        Me.pictSafetyCardStatus = New System.Windows.Forms.PictureBox()
        Me.btnShutter1Select = New System.Windows.Forms.Button()
        Me.btnShutter2Select = New System.Windows.Forms.Button()
        Me.openDoorsBtn = New System.Windows.Forms.Button()
        Me.btnShutter3Select = New System.Windows.Forms.Button()
        Me.pbDiodeLife = New Framework.Controls.XpProgressBar()
        Me.labLaserOnTimeUnits = New System.Windows.Forms.Label()
        Me.labProductVal = New System.Windows.Forms.Label()
        Me.labProduct = New System.Windows.Forms.Label()
        Me.labDiodeLife = New System.Windows.Forms.Label()
        Me.labLaserOnTimeVal = New System.Windows.Forms.Label()
        Me.labLaserOnTime = New System.Windows.Forms.Label()
        Me.labParameterSetVal = New System.Windows.Forms.Label()
        Me.labParameterSet = New System.Windows.Forms.Label()
        Me.labEnergyUnits = New System.Windows.Forms.Label()
        Me.labEnergyVal = New System.Windows.Forms.Label()
        Me.labEnergy = New System.Windows.Forms.Label()
        Me.labPowerUnits = New System.Windows.Forms.Label()
        Me.labPowerVal = New System.Windows.Forms.Label()
        Me.labPower = New System.Windows.Forms.Label()
        Me.labTemperatureVal = New System.Windows.Forms.Label()
        Me.labTemperature = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrThirtySeconds = New System.Windows.Forms.Timer(Me.components)
        Me.threeSecondWaitTmr = New System.Windows.Forms.Timer(Me.components)
        Me.twoSecondTimerDischarge = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPSUsReadyStatus = New System.Windows.Forms.Label()
        Me.picPSUsReady = New System.Windows.Forms.PictureBox()
        Me.lblCabinetDoorsOpenStatus = New System.Windows.Forms.Label()
        Me.lblPSUsDischargedStatus = New System.Windows.Forms.Label()
        Me.lblPSUsDischarged = New System.Windows.Forms.Label()
        Me.lblCabinetDoorsOpen = New System.Windows.Forms.Label()
        Me.picCabinetDoorsOpen = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picPSUsDischarged = New System.Windows.Forms.PictureBox()
        Me.lblPSUsReady = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.picPsuStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPointingStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEPCStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picControlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAlarmStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWarningStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInterlockStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSystemStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpPowerDisplay.SuspendLayout()
        CType(Me.pictSafetyCardStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.picPSUsReady, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCabinetDoorsOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPSUsDischarged, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rtbAlarmHistory
        '
        Me.rtbAlarmHistory.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.SetColumnSpan(Me.rtbAlarmHistory, 2)
        Me.rtbAlarmHistory.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtbAlarmHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbAlarmHistory.Location = New System.Drawing.Point(3, 337)
        Me.rtbAlarmHistory.MaxLength = 0
        Me.rtbAlarmHistory.Name = "rtbAlarmHistory"
        Me.rtbAlarmHistory.Size = New System.Drawing.Size(675, 44)
        Me.rtbAlarmHistory.TabIndex = 21
        Me.rtbAlarmHistory.Text = ""
        '
        'tmrFreezeHistoryUpdate
        '
        Me.tmrFreezeHistoryUpdate.Interval = 10000
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 250
        '
        'tmrEventTrap
        '
        Me.tmrEventTrap.Enabled = True
        '
        'labPsuStatus
        '
        Me.labPsuStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labPsuStatus.AutoSize = True
        Me.labPsuStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.labPsuStatus.Location = New System.Drawing.Point(132, 78)
        Me.labPsuStatus.Name = "labPsuStatus"
        Me.labPsuStatus.Size = New System.Drawing.Size(41, 13)
        Me.labPsuStatus.TabIndex = 147
        Me.labPsuStatus.Text = "LOCAL"
        Me.labPsuStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPsu
        '
        Me.labPsu.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labPsu.AutoSize = True
        Me.labPsu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.labPsu.Location = New System.Drawing.Point(28, 78)
        Me.labPsu.Name = "labPsu"
        Me.labPsu.Size = New System.Drawing.Size(62, 13)
        Me.labPsu.TabIndex = 146
        Me.labPsu.Text = "PSU Status"
        Me.labPsu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPsuStatus
        '
        Me.picPsuStatus.Image = My.Resources.Resources.LedMidGreen
        Me.picPsuStatus.Location = New System.Drawing.Point(3, 76)
        Me.picPsuStatus.Name = "picPsuStatus"
        Me.picPsuStatus.Size = New System.Drawing.Size(17, 17)
        Me.picPsuStatus.TabIndex = 145
        Me.picPsuStatus.TabStop = False
        '
        'labPointingStatus
        '
        Me.labPointingStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labPointingStatus.AutoSize = True
        Me.labPointingStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPointingStatus.Location = New System.Drawing.Point(132, 260)
        Me.labPointingStatus.Name = "labPointingStatus"
        Me.labPointingStatus.Size = New System.Drawing.Size(27, 13)
        Me.labPointingStatus.TabIndex = 117
        Me.labPointingStatus.Text = "OFF"
        Me.labPointingStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPointing
        '
        Me.labPointing.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labPointing.AutoSize = True
        Me.labPointing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPointing.Location = New System.Drawing.Point(28, 260)
        Me.labPointing.Name = "labPointing"
        Me.labPointing.Size = New System.Drawing.Size(45, 13)
        Me.labPointing.TabIndex = 116
        Me.labPointing.Text = "Pointing"
        Me.labPointing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPointingStatus
        '
        Me.picPointingStatus.Image = CType(resources.GetObject("picPointingStatus.Image"), System.Drawing.Image)
        Me.picPointingStatus.Location = New System.Drawing.Point(3, 258)
        Me.picPointingStatus.Name = "picPointingStatus"
        Me.picPointingStatus.Size = New System.Drawing.Size(17, 17)
        Me.picPointingStatus.TabIndex = 115
        Me.picPointingStatus.TabStop = False
        '
        'labEPCStatus
        '
        Me.labEPCStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labEPCStatus.AutoSize = True
        Me.labEPCStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEPCStatus.Location = New System.Drawing.Point(132, 237)
        Me.labEPCStatus.Name = "labEPCStatus"
        Me.labEPCStatus.Size = New System.Drawing.Size(27, 13)
        Me.labEPCStatus.TabIndex = 111
        Me.labEPCStatus.Text = "OFF"
        Me.labEPCStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labEPC
        '
        Me.labEPC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labEPC.AutoSize = True
        Me.labEPC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEPC.Location = New System.Drawing.Point(28, 237)
        Me.labEPC.Name = "labEPC"
        Me.labEPC.Size = New System.Drawing.Size(28, 13)
        Me.labEPC.TabIndex = 110
        Me.labEPC.Text = "EPC"
        Me.labEPC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picEPCStatus
        '
        Me.picEPCStatus.Image = CType(resources.GetObject("picEPCStatus.Image"), System.Drawing.Image)
        Me.picEPCStatus.Location = New System.Drawing.Point(3, 235)
        Me.picEPCStatus.Name = "picEPCStatus"
        Me.picEPCStatus.Size = New System.Drawing.Size(17, 17)
        Me.picEPCStatus.TabIndex = 109
        Me.picEPCStatus.TabStop = False
        '
        'labLaserType
        '
        Me.labLaserType.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.labLaserType, 3)
        Me.labLaserType.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLaserType.Location = New System.Drawing.Point(3, 0)
        Me.labLaserType.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.labLaserType.Name = "labLaserType"
        Me.labLaserType.Size = New System.Drawing.Size(56, 24)
        Me.labLaserType.TabIndex = 90
        Me.labLaserType.Text = "FL50"
        '
        'labSafeMode
        '
        Me.labSafeMode.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel2.SetColumnSpan(Me.labSafeMode, 3)
        Me.labSafeMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSafeMode.ForeColor = System.Drawing.Color.Red
        Me.labSafeMode.Location = New System.Drawing.Point(3, 278)
        Me.labSafeMode.Name = "labSafeMode"
        Me.labSafeMode.Size = New System.Drawing.Size(177, 20)
        Me.labSafeMode.TabIndex = 116
        Me.labSafeMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labInterlockStatus
        '
        Me.labInterlockStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labInterlockStatus.AutoSize = True
        Me.labInterlockStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInterlockStatus.Location = New System.Drawing.Point(132, 168)
        Me.labInterlockStatus.Name = "labInterlockStatus"
        Me.labInterlockStatus.Size = New System.Drawing.Size(22, 13)
        Me.labInterlockStatus.TabIndex = 108
        Me.labInterlockStatus.Text = "OK"
        Me.labInterlockStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labWarningStatus
        '
        Me.labWarningStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWarningStatus.AutoSize = True
        Me.labWarningStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWarningStatus.Location = New System.Drawing.Point(132, 214)
        Me.labWarningStatus.Name = "labWarningStatus"
        Me.labWarningStatus.Size = New System.Drawing.Size(22, 13)
        Me.labWarningStatus.TabIndex = 107
        Me.labWarningStatus.Text = "OK"
        Me.labWarningStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAlarmStatus
        '
        Me.labAlarmStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labAlarmStatus.AutoSize = True
        Me.labAlarmStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAlarmStatus.Location = New System.Drawing.Point(132, 191)
        Me.labAlarmStatus.Name = "labAlarmStatus"
        Me.labAlarmStatus.Size = New System.Drawing.Size(22, 13)
        Me.labAlarmStatus.TabIndex = 106
        Me.labAlarmStatus.Text = "OK"
        Me.labAlarmStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labInterlocks
        '
        Me.labInterlocks.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labInterlocks.AutoSize = True
        Me.labInterlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInterlocks.Location = New System.Drawing.Point(28, 168)
        Me.labInterlocks.Name = "labInterlocks"
        Me.labInterlocks.Size = New System.Drawing.Size(53, 13)
        Me.labInterlocks.TabIndex = 105
        Me.labInterlocks.Text = "Interlocks"
        Me.labInterlocks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labWarnings
        '
        Me.labWarnings.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWarnings.AutoSize = True
        Me.labWarnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWarnings.Location = New System.Drawing.Point(28, 214)
        Me.labWarnings.Name = "labWarnings"
        Me.labWarnings.Size = New System.Drawing.Size(52, 13)
        Me.labWarnings.TabIndex = 104
        Me.labWarnings.Text = "Warnings"
        Me.labWarnings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAlarms
        '
        Me.labAlarms.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labAlarms.AutoSize = True
        Me.labAlarms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAlarms.Location = New System.Drawing.Point(28, 191)
        Me.labAlarms.Name = "labAlarms"
        Me.labAlarms.Size = New System.Drawing.Size(38, 13)
        Me.labAlarms.TabIndex = 103
        Me.labAlarms.Text = "Alarms"
        Me.labAlarms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labControlStatus
        '
        Me.labControlStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labControlStatus.AutoSize = True
        Me.labControlStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labControlStatus.Location = New System.Drawing.Point(132, 55)
        Me.labControlStatus.Name = "labControlStatus"
        Me.labControlStatus.Size = New System.Drawing.Size(53, 13)
        Me.labControlStatus.TabIndex = 101
        Me.labControlStatus.Text = "REMOTE"
        Me.labControlStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSystemStatus
        '
        Me.labSystemStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labSystemStatus.AutoSize = True
        Me.labSystemStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSystemStatus.Location = New System.Drawing.Point(132, 32)
        Me.labSystemStatus.Name = "labSystemStatus"
        Me.labSystemStatus.Size = New System.Drawing.Size(58, 13)
        Me.labSystemStatus.TabIndex = 100
        Me.labSystemStatus.Text = "STANDBY"
        Me.labSystemStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labControl
        '
        Me.labControl.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labControl.AutoSize = True
        Me.labControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labControl.Location = New System.Drawing.Point(28, 55)
        Me.labControl.Name = "labControl"
        Me.labControl.Size = New System.Drawing.Size(68, 13)
        Me.labControl.TabIndex = 98
        Me.labControl.Text = "MCIF Control"
        Me.labControl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSystem
        '
        Me.labSystem.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labSystem.AutoSize = True
        Me.labSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSystem.Location = New System.Drawing.Point(28, 32)
        Me.labSystem.Name = "labSystem"
        Me.labSystem.Size = New System.Drawing.Size(41, 13)
        Me.labSystem.TabIndex = 97
        Me.labSystem.Text = "System"
        Me.labSystem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picControlStatus
        '
        Me.picControlStatus.Image = CType(resources.GetObject("picControlStatus.Image"), System.Drawing.Image)
        Me.picControlStatus.Location = New System.Drawing.Point(3, 53)
        Me.picControlStatus.Name = "picControlStatus"
        Me.picControlStatus.Size = New System.Drawing.Size(17, 17)
        Me.picControlStatus.TabIndex = 95
        Me.picControlStatus.TabStop = False
        '
        'picAlarmStatus
        '
        Me.picAlarmStatus.Image = CType(resources.GetObject("picAlarmStatus.Image"), System.Drawing.Image)
        Me.picAlarmStatus.Location = New System.Drawing.Point(3, 189)
        Me.picAlarmStatus.Name = "picAlarmStatus"
        Me.picAlarmStatus.Size = New System.Drawing.Size(17, 17)
        Me.picAlarmStatus.TabIndex = 94
        Me.picAlarmStatus.TabStop = False
        '
        'picWarningStatus
        '
        Me.picWarningStatus.Image = CType(resources.GetObject("picWarningStatus.Image"), System.Drawing.Image)
        Me.picWarningStatus.Location = New System.Drawing.Point(3, 212)
        Me.picWarningStatus.Name = "picWarningStatus"
        Me.picWarningStatus.Size = New System.Drawing.Size(17, 17)
        Me.picWarningStatus.TabIndex = 93
        Me.picWarningStatus.TabStop = False
        '
        'picInterlockStatus
        '
        Me.picInterlockStatus.Image = CType(resources.GetObject("picInterlockStatus.Image"), System.Drawing.Image)
        Me.picInterlockStatus.Location = New System.Drawing.Point(3, 166)
        Me.picInterlockStatus.Name = "picInterlockStatus"
        Me.picInterlockStatus.Size = New System.Drawing.Size(17, 17)
        Me.picInterlockStatus.TabIndex = 92
        Me.picInterlockStatus.TabStop = False
        '
        'picSystemStatus
        '
        Me.picSystemStatus.Image = CType(resources.GetObject("picSystemStatus.Image"), System.Drawing.Image)
        Me.picSystemStatus.Location = New System.Drawing.Point(3, 30)
        Me.picSystemStatus.Name = "picSystemStatus"
        Me.picSystemStatus.Size = New System.Drawing.Size(17, 17)
        Me.picSystemStatus.TabIndex = 91
        Me.picSystemStatus.TabStop = False
        '
        'tlpPowerDisplay
        '
        Me.tlpPowerDisplay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpPowerDisplay.AutoSize = True
        Me.tlpPowerDisplay.ColumnCount = 2
        Me.TableLayoutPanel5.SetColumnSpan(Me.tlpPowerDisplay, 5)
        Me.tlpPowerDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 85.0!))
        Me.tlpPowerDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpPowerDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPowerDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPowerDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPowerDisplay.Controls.Add(Me.lblPowerDisplay, 0, 0)
        Me.tlpPowerDisplay.Controls.Add(Me.labDataDisplayUnits, 1, 1)
        Me.tlpPowerDisplay.Location = New System.Drawing.Point(3, 3)
        Me.tlpPowerDisplay.Name = "tlpPowerDisplay"
        Me.tlpPowerDisplay.RowCount = 2
        Me.tlpPowerDisplay.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.tlpPowerDisplay.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPowerDisplay.Size = New System.Drawing.Size(185, 100)
        Me.tlpPowerDisplay.TabIndex = 144
        '
        'lblPowerDisplay
        '
        Me.lblPowerDisplay.AutoSize = True
        Me.tlpPowerDisplay.SetColumnSpan(Me.lblPowerDisplay, 2)
        Me.lblPowerDisplay.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblPowerDisplay.Font = New System.Drawing.Font("Arial Narrow", 48.0!, System.Drawing.FontStyle.Bold)
        Me.lblPowerDisplay.Location = New System.Drawing.Point(5, 0)
        Me.lblPowerDisplay.Name = "lblPowerDisplay"
        Me.lblPowerDisplay.Size = New System.Drawing.Size(177, 80)
        Me.lblPowerDisplay.TabIndex = 0
        Me.lblPowerDisplay.Text = "10000"
        Me.lblPowerDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labDataDisplayUnits
        '
        Me.labDataDisplayUnits.AutoSize = True
        Me.labDataDisplayUnits.Dock = System.Windows.Forms.DockStyle.Right
        Me.labDataDisplayUnits.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDataDisplayUnits.Location = New System.Drawing.Point(162, 80)
        Me.labDataDisplayUnits.Name = "labDataDisplayUnits"
        Me.labDataDisplayUnits.Size = New System.Drawing.Size(20, 20)
        Me.labDataDisplayUnits.TabIndex = 1
        Me.labDataDisplayUnits.Text = "W"
        Me.labDataDisplayUnits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'primaryUserLbl
        '
        Me.primaryUserLbl.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.SetColumnSpan(Me.primaryUserLbl, 2)
        Me.primaryUserLbl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.primaryUserLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.primaryUserLbl.Location = New System.Drawing.Point(3, 311)
        Me.primaryUserLbl.Margin = New System.Windows.Forms.Padding(3)
        Me.primaryUserLbl.Name = "primaryUserLbl"
        Me.primaryUserLbl.Size = New System.Drawing.Size(675, 20)
        Me.primaryUserLbl.TabIndex = 130
        Me.primaryUserLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pictBxShutterToRemote
        '
        Me.pictBxShutterToRemote.AutoSize = True
        Me.pictBxShutterToRemote.BackColor = System.Drawing.SystemColors.Control
        Me.pictBxShutterToRemote.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.pictBxShutterToRemote.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.pictBxShutterToRemote.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pictBxShutterToRemote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pictBxShutterToRemote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pictBxShutterToRemote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pictBxShutterToRemote.Image = My.Resources.Resources.RemoteControl
        Me.pictBxShutterToRemote.Location = New System.Drawing.Point(109, 3)
        Me.pictBxShutterToRemote.Name = "pictBxShutterToRemote"
        Me.pictBxShutterToRemote.Size = New System.Drawing.Size(97, 80)
        Me.pictBxShutterToRemote.TabIndex = 140
        Me.pictBxShutterToRemote.Text = "PSU Remote"
        Me.pictBxShutterToRemote.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.pictBxShutterToRemote.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.pictBxShutterToRemote.UseVisualStyleBackColor = False
        Me.pictBxShutterToRemote.Visible = False
        '
        'btnShutter4Select
        '
        Me.btnShutter4Select.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnShutter4Select.AutoSize = True
        Me.btnShutter4Select.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.btnShutter4Select.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnShutter4Select.Enabled = False
        Me.btnShutter4Select.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.btnShutter4Select.FlatAppearance.BorderSize = 0
        Me.btnShutter4Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutter4Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShutter4Select.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShutter4Select.Location = New System.Drawing.Point(143, 4)
        Me.btnShutter4Select.Name = "btnShutter4Select"
        Me.btnShutter4Select.Size = New System.Drawing.Size(25, 26)
        Me.btnShutter4Select.TabIndex = 126
        Me.btnShutter4Select.TabStop = False
        Me.btnShutter4Select.Text = "4"
        Me.btnShutter4Select.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnShutter4Select, "Select shutter...")
        Me.btnShutter4Select.UseVisualStyleBackColor = False
        '
        'noShutterTxt
        '
        Me.noShutterTxt.BackColor = System.Drawing.SystemColors.Control
        Me.noShutterTxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.noShutterTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.noShutterTxt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.noShutterTxt.Location = New System.Drawing.Point(250, 143)
        Me.noShutterTxt.Name = "noShutterTxt"
        Me.noShutterTxt.ReadOnly = True
        Me.noShutterTxt.Size = New System.Drawing.Size(200, 13)
        Me.noShutterTxt.TabIndex = 143
        '
        'labShutters
        '
        Me.labShutters.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labShutters.AutoSize = True
        Me.labShutters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labShutters.Location = New System.Drawing.Point(3, 10)
        Me.labShutters.Name = "labShutters"
        Me.labShutters.Size = New System.Drawing.Size(41, 13)
        Me.labShutters.TabIndex = 123
        Me.labShutters.Text = "Shutter"
        '
        'pictSafetyCardStatus
        '
        Me.pictSafetyCardStatus.Image = CType(resources.GetObject("pictSafetyCardStatus.Image"), System.Drawing.Image)
        Me.pictSafetyCardStatus.Location = New System.Drawing.Point(3, 3)
        Me.pictSafetyCardStatus.Name = "pictSafetyCardStatus"
        Me.pictSafetyCardStatus.Size = New System.Drawing.Size(100, 80)
        Me.pictSafetyCardStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictSafetyCardStatus.TabIndex = 141
        Me.pictSafetyCardStatus.TabStop = False
        Me.pictSafetyCardStatus.Visible = False
        '
        'btnShutter1Select
        '
        Me.btnShutter1Select.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnShutter1Select.AutoSize = True
        Me.btnShutter1Select.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.btnShutter1Select.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnShutter1Select.Enabled = False
        Me.btnShutter1Select.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.btnShutter1Select.FlatAppearance.BorderSize = 0
        Me.btnShutter1Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutter1Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShutter1Select.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShutter1Select.Location = New System.Drawing.Point(50, 4)
        Me.btnShutter1Select.Name = "btnShutter1Select"
        Me.btnShutter1Select.Size = New System.Drawing.Size(25, 26)
        Me.btnShutter1Select.TabIndex = 124
        Me.btnShutter1Select.TabStop = False
        Me.btnShutter1Select.Text = "1"
        Me.btnShutter1Select.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.btnShutter1Select, "Select shutter...")
        Me.btnShutter1Select.UseVisualStyleBackColor = False
        '
        'btnShutter2Select
        '
        Me.btnShutter2Select.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnShutter2Select.AutoSize = True
        Me.btnShutter2Select.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.btnShutter2Select.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnShutter2Select.Enabled = False
        Me.btnShutter2Select.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.btnShutter2Select.FlatAppearance.BorderSize = 0
        Me.btnShutter2Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutter2Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShutter2Select.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShutter2Select.Location = New System.Drawing.Point(81, 4)
        Me.btnShutter2Select.Name = "btnShutter2Select"
        Me.btnShutter2Select.Size = New System.Drawing.Size(25, 26)
        Me.btnShutter2Select.TabIndex = 125
        Me.btnShutter2Select.TabStop = False
        Me.btnShutter2Select.Text = "2"
        Me.ToolTip1.SetToolTip(Me.btnShutter2Select, "Select shutter...")
        Me.btnShutter2Select.UseVisualStyleBackColor = False
        '
        'openDoorsBtn
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.openDoorsBtn, 2)
        Me.openDoorsBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.openDoorsBtn.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.openDoorsBtn.FlatAppearance.BorderSize = 2
        Me.openDoorsBtn.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.openDoorsBtn.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.openDoorsBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.openDoorsBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.openDoorsBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.openDoorsBtn.Location = New System.Drawing.Point(3, 89)
        Me.openDoorsBtn.Name = "openDoorsBtn"
        Me.openDoorsBtn.Size = New System.Drawing.Size(206, 42)
        Me.openDoorsBtn.TabIndex = 142
        Me.openDoorsBtn.Text = "Click before opening work chamber doors"
        Me.openDoorsBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.openDoorsBtn.UseVisualStyleBackColor = True
        Me.openDoorsBtn.Visible = False
        '
        'btnShutter3Select
        '
        Me.btnShutter3Select.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnShutter3Select.AutoSize = True
        Me.btnShutter3Select.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.btnShutter3Select.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnShutter3Select.Enabled = False
        Me.btnShutter3Select.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.btnShutter3Select.FlatAppearance.BorderSize = 0
        Me.btnShutter3Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutter3Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShutter3Select.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShutter3Select.Location = New System.Drawing.Point(112, 4)
        Me.btnShutter3Select.Name = "btnShutter3Select"
        Me.btnShutter3Select.Size = New System.Drawing.Size(25, 26)
        Me.btnShutter3Select.TabIndex = 127
        Me.btnShutter3Select.TabStop = False
        Me.btnShutter3Select.Text = "3"
        Me.ToolTip1.SetToolTip(Me.btnShutter3Select, "Select shutter...")
        Me.btnShutter3Select.UseVisualStyleBackColor = False
        '
        'pbDiodeLife
        '
        Me.pbDiodeLife.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.pbDiodeLife.ColorBackGround = System.Drawing.Color.White
        Me.pbDiodeLife.ColorBarBorder = System.Drawing.Color.DarkBlue
        Me.pbDiodeLife.ColorBarCenter = System.Drawing.Color.DarkBlue
        Me.pbDiodeLife.ColorText = System.Drawing.Color.White
        Me.pbDiodeLife.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pbDiodeLife.Location = New System.Drawing.Point(92, 81)
        Me.pbDiodeLife.Name = "pbDiodeLife"
        Me.pbDiodeLife.Position = 50
        Me.pbDiodeLife.PositionMax = 100
        Me.pbDiodeLife.PositionMin = 0
        Me.pbDiodeLife.Size = New System.Drawing.Size(90, 20)
        Me.pbDiodeLife.SteepDistance = CType(0, Byte)
        Me.pbDiodeLife.TabIndex = 112
        '
        'labLaserOnTimeUnits
        '
        Me.labLaserOnTimeUnits.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLaserOnTimeUnits.AutoSize = True
        Me.labLaserOnTimeUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLaserOnTimeUnits.Location = New System.Drawing.Point(185, 79)
        Me.labLaserOnTimeUnits.Name = "labLaserOnTimeUnits"
        Me.labLaserOnTimeUnits.Size = New System.Drawing.Size(53, 13)
        Me.labLaserOnTimeUnits.TabIndex = 111
        Me.labLaserOnTimeUnits.Text = "dd:hh:mm"
        Me.labLaserOnTimeUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labProductVal
        '
        Me.labProductVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labProductVal.BackColor = System.Drawing.Color.White
        Me.labProductVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labProductVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProductVal.Location = New System.Drawing.Point(92, 4)
        Me.labProductVal.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.labProductVal.Name = "labProductVal"
        Me.labProductVal.Size = New System.Drawing.Size(90, 20)
        Me.labProductVal.TabIndex = 110
        Me.labProductVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labProduct
        '
        Me.labProduct.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labProduct.AutoSize = True
        Me.labProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProduct.Location = New System.Drawing.Point(3, 6)
        Me.labProduct.Name = "labProduct"
        Me.labProduct.Size = New System.Drawing.Size(44, 13)
        Me.labProduct.TabIndex = 109
        Me.labProduct.Text = "Product"
        Me.labProduct.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labDiodeLife
        '
        Me.labDiodeLife.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labDiodeLife.AutoSize = True
        Me.labDiodeLife.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDiodeLife.Location = New System.Drawing.Point(3, 84)
        Me.labDiodeLife.Name = "labDiodeLife"
        Me.labDiodeLife.Size = New System.Drawing.Size(55, 13)
        Me.labDiodeLife.TabIndex = 104
        Me.labDiodeLife.Text = "Diode Life"
        Me.labDiodeLife.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labLaserOnTimeVal
        '
        Me.labLaserOnTimeVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLaserOnTimeVal.BackColor = System.Drawing.Color.White
        Me.labLaserOnTimeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labLaserOnTimeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLaserOnTimeVal.Location = New System.Drawing.Point(85, 74)
        Me.labLaserOnTimeVal.Name = "labLaserOnTimeVal"
        Me.labLaserOnTimeVal.Size = New System.Drawing.Size(94, 23)
        Me.labLaserOnTimeVal.TabIndex = 103
        Me.labLaserOnTimeVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labLaserOnTime
        '
        Me.labLaserOnTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLaserOnTime.AutoSize = True
        Me.labLaserOnTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLaserOnTime.Location = New System.Drawing.Point(3, 79)
        Me.labLaserOnTime.Name = "labLaserOnTime"
        Me.labLaserOnTime.Size = New System.Drawing.Size(76, 13)
        Me.labLaserOnTime.TabIndex = 102
        Me.labLaserOnTime.Text = "Laser On Time"
        Me.labLaserOnTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labParameterSetVal
        '
        Me.labParameterSetVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labParameterSetVal.BackColor = System.Drawing.Color.White
        Me.labParameterSetVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labParameterSetVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labParameterSetVal.Location = New System.Drawing.Point(92, 56)
        Me.labParameterSetVal.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.labParameterSetVal.Name = "labParameterSetVal"
        Me.labParameterSetVal.Size = New System.Drawing.Size(90, 20)
        Me.labParameterSetVal.TabIndex = 101
        Me.labParameterSetVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labParameterSet
        '
        Me.labParameterSet.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labParameterSet.AutoSize = True
        Me.labParameterSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labParameterSet.Location = New System.Drawing.Point(3, 58)
        Me.labParameterSet.Name = "labParameterSet"
        Me.labParameterSet.Size = New System.Drawing.Size(74, 13)
        Me.labParameterSet.TabIndex = 100
        Me.labParameterSet.Text = "Parameter Set"
        Me.labParameterSet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labEnergyUnits
        '
        Me.labEnergyUnits.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labEnergyUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEnergyUnits.Location = New System.Drawing.Point(185, 43)
        Me.labEnergyUnits.Name = "labEnergyUnits"
        Me.labEnergyUnits.Size = New System.Drawing.Size(25, 16)
        Me.labEnergyUnits.TabIndex = 99
        Me.labEnergyUnits.Text = "J"
        Me.labEnergyUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labEnergyVal
        '
        Me.labEnergyVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labEnergyVal.BackColor = System.Drawing.Color.White
        Me.labEnergyVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labEnergyVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEnergyVal.Location = New System.Drawing.Point(85, 39)
        Me.labEnergyVal.Name = "labEnergyVal"
        Me.labEnergyVal.Size = New System.Drawing.Size(94, 23)
        Me.labEnergyVal.TabIndex = 98
        Me.labEnergyVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labEnergy
        '
        Me.labEnergy.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labEnergy.AutoSize = True
        Me.labEnergy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEnergy.Location = New System.Drawing.Point(3, 44)
        Me.labEnergy.Name = "labEnergy"
        Me.labEnergy.Size = New System.Drawing.Size(40, 13)
        Me.labEnergy.TabIndex = 97
        Me.labEnergy.Text = "Energy"
        Me.labEnergy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPowerUnits
        '
        Me.labPowerUnits.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labPowerUnits.AutoSize = True
        Me.labPowerUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPowerUnits.Location = New System.Drawing.Point(185, 10)
        Me.labPowerUnits.Name = "labPowerUnits"
        Me.labPowerUnits.Size = New System.Drawing.Size(18, 13)
        Me.labPowerUnits.TabIndex = 96
        Me.labPowerUnits.Text = "W"
        Me.labPowerUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPowerVal
        '
        Me.labPowerVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labPowerVal.BackColor = System.Drawing.Color.White
        Me.labPowerVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labPowerVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPowerVal.Location = New System.Drawing.Point(85, 5)
        Me.labPowerVal.Name = "labPowerVal"
        Me.labPowerVal.Size = New System.Drawing.Size(94, 23)
        Me.labPowerVal.TabIndex = 95
        Me.labPowerVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labPower
        '
        Me.labPower.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labPower.AutoSize = True
        Me.labPower.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPower.Location = New System.Drawing.Point(3, 10)
        Me.labPower.Name = "labPower"
        Me.labPower.Size = New System.Drawing.Size(37, 13)
        Me.labPower.TabIndex = 94
        Me.labPower.Text = "Power"
        Me.labPower.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labTemperatureVal
        '
        Me.labTemperatureVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labTemperatureVal.BackColor = System.Drawing.Color.White
        Me.labTemperatureVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labTemperatureVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTemperatureVal.Location = New System.Drawing.Point(92, 30)
        Me.labTemperatureVal.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.labTemperatureVal.Name = "labTemperatureVal"
        Me.labTemperatureVal.Size = New System.Drawing.Size(90, 20)
        Me.labTemperatureVal.TabIndex = 92
        Me.labTemperatureVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labTemperature
        '
        Me.labTemperature.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labTemperature.AutoSize = True
        Me.labTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTemperature.Location = New System.Drawing.Point(3, 32)
        Me.labTemperature.Name = "labTemperature"
        Me.labTemperature.Size = New System.Drawing.Size(83, 13)
        Me.labTemperature.TabIndex = 91
        Me.labTemperature.Text = "Temperature (C)"
        Me.labTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrThirtySeconds
        '
        Me.tmrThirtySeconds.Interval = 30000
        '
        'threeSecondWaitTmr
        '
        Me.threeSecondWaitTmr.Interval = 3000
        '
        'twoSecondTimerDischarge
        '
        Me.twoSecondTimerDischarge.Interval = 2000
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.primaryUserLbl, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbAlarmHistory, 0, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(17, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(681, 384)
        Me.TableLayoutPanel1.TabIndex = 92
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel4, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.noShutterTxt, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel5, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel6, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel7, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel8, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(213, 5)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(465, 300)
        Me.TableLayoutPanel3.TabIndex = 22
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.pictSafetyCardStatus, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.openDoorsBtn, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.pictBxShutterToRemote, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(250, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(212, 134)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel5.ColumnCount = 5
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.Controls.Add(Me.tlpPowerDisplay, 0, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(53, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(191, 106)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel6.ColumnCount = 5
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.Controls.Add(Me.btnShutter4Select, 4, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.btnShutter1Select, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.btnShutter3Select, 3, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.btnShutter2Select, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.labShutters, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 143)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(241, 34)
        Me.TableLayoutPanel6.TabIndex = 144
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.Controls.Add(Me.labPower, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.labPowerVal, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.labLaserOnTimeUnits, 2, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.labPowerUnits, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.labEnergy, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.labEnergyVal, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.labEnergyUnits, 2, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.labLaserOnTimeVal, 1, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.labLaserOnTime, 0, 2)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 193)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 3
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(241, 104)
        Me.TableLayoutPanel7.TabIndex = 145
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.AutoSize = True
        Me.TableLayoutPanel8.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel8.Controls.Add(Me.labProduct, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.pbDiodeLife, 1, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.labTemperature, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.labParameterSetVal, 1, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.labProductVal, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.labTemperatureVal, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.labParameterSet, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.labDiodeLife, 0, 3)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(250, 193)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 4
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(212, 104)
        Me.TableLayoutPanel8.TabIndex = 146
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.lblPSUsReadyStatus, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.picPSUsReady, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCabinetDoorsOpenStatus, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPSUsDischargedStatus, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPSUsDischarged, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCabinetDoorsOpen, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.picCabinetDoorsOpen, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.labPointingStatus, 2, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.picSystemStatus, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.labEPCStatus, 2, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.labPsu, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.labPointing, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.picControlStatus, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.labWarningStatus, 2, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.labInterlockStatus, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.labAlarmStatus, 2, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.picPsuStatus, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.labEPC, 1, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.picInterlockStatus, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.picPointingStatus, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.labControlStatus, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.picAlarmStatus, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.labSystemStatus, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.picWarningStatus, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.picEPCStatus, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.labSystem, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.labWarnings, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.labInterlocks, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.labAlarms, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.labControl, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.labPsuStatus, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.labLaserType, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.labSafeMode, 0, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.picPSUsDischarged, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPSUsReady, 1, 5)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 5)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 13
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(204, 298)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'lblPSUsReadyStatus
        '
        Me.lblPSUsReadyStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPSUsReadyStatus.AutoSize = True
        Me.lblPSUsReadyStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPSUsReadyStatus.Location = New System.Drawing.Point(132, 123)
        Me.lblPSUsReadyStatus.Name = "lblPSUsReadyStatus"
        Me.lblPSUsReadyStatus.Size = New System.Drawing.Size(58, 13)
        Me.lblPSUsReadyStatus.TabIndex = 158
        Me.lblPSUsReadyStatus.Text = "Not Ready"
        Me.lblPSUsReadyStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPSUsReady
        '
        Me.picPSUsReady.Image = My.Resources.Resources.LedMidGreen
        Me.picPSUsReady.Location = New System.Drawing.Point(3, 122)
        Me.picPSUsReady.Name = "picPSUsReady"
        Me.picPSUsReady.Size = New System.Drawing.Size(17, 15)
        Me.picPSUsReady.TabIndex = 156
        Me.picPSUsReady.TabStop = False
        '
        'lblCabinetDoorsOpenStatus
        '
        Me.lblCabinetDoorsOpenStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCabinetDoorsOpenStatus.AutoSize = True
        Me.lblCabinetDoorsOpenStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblCabinetDoorsOpenStatus.Location = New System.Drawing.Point(132, 145)
        Me.lblCabinetDoorsOpenStatus.Name = "lblCabinetDoorsOpenStatus"
        Me.lblCabinetDoorsOpenStatus.Size = New System.Drawing.Size(33, 13)
        Me.lblCabinetDoorsOpenStatus.TabIndex = 154
        Me.lblCabinetDoorsOpenStatus.Text = "Open"
        Me.lblCabinetDoorsOpenStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPSUsDischargedStatus
        '
        Me.lblPSUsDischargedStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPSUsDischargedStatus.AutoSize = True
        Me.lblPSUsDischargedStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPSUsDischargedStatus.Location = New System.Drawing.Point(132, 101)
        Me.lblPSUsDischargedStatus.Name = "lblPSUsDischargedStatus"
        Me.lblPSUsDischargedStatus.Size = New System.Drawing.Size(61, 13)
        Me.lblPSUsDischargedStatus.TabIndex = 153
        Me.lblPSUsDischargedStatus.Text = "Discharged"
        Me.lblPSUsDischargedStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPSUsDischarged
        '
        Me.lblPSUsDischarged.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPSUsDischarged.AutoSize = True
        Me.lblPSUsDischarged.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPSUsDischarged.Location = New System.Drawing.Point(28, 101)
        Me.lblPSUsDischarged.Name = "lblPSUsDischarged"
        Me.lblPSUsDischarged.Size = New System.Drawing.Size(77, 13)
        Me.lblPSUsDischarged.TabIndex = 152
        Me.lblPSUsDischarged.Text = "PSUs Charged"
        Me.lblPSUsDischarged.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCabinetDoorsOpen
        '
        Me.lblCabinetDoorsOpen.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCabinetDoorsOpen.AutoSize = True
        Me.lblCabinetDoorsOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblCabinetDoorsOpen.Location = New System.Drawing.Point(28, 145)
        Me.lblCabinetDoorsOpen.Name = "lblCabinetDoorsOpen"
        Me.lblCabinetDoorsOpen.Size = New System.Drawing.Size(98, 13)
        Me.lblCabinetDoorsOpen.TabIndex = 151
        Me.lblCabinetDoorsOpen.Text = "Cabinet Door Open"
        Me.lblCabinetDoorsOpen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picCabinetDoorsOpen
        '
        Me.picCabinetDoorsOpen.Image = CType(resources.GetObject("picCabinetDoorsOpen.Image"), System.Drawing.Image)
        Me.picCabinetDoorsOpen.Location = New System.Drawing.Point(3, 143)
        Me.picCabinetDoorsOpen.Name = "picCabinetDoorsOpen"
        Me.picCabinetDoorsOpen.Size = New System.Drawing.Size(17, 17)
        Me.picCabinetDoorsOpen.TabIndex = 150
        Me.picCabinetDoorsOpen.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Location = New System.Drawing.Point(199, 0)
        Me.Label1.Name = "Label1"
        Me.TableLayoutPanel2.SetRowSpan(Me.Label1, 13)
        Me.Label1.Size = New System.Drawing.Size(2, 298)
        Me.Label1.TabIndex = 148
        '
        'picPSUsDischarged
        '
        Me.picPSUsDischarged.Image = My.Resources.Resources.LedMidGreen
        Me.picPSUsDischarged.Location = New System.Drawing.Point(3, 99)
        Me.picPSUsDischarged.Name = "picPSUsDischarged"
        Me.picPSUsDischarged.Size = New System.Drawing.Size(17, 17)
        Me.picPSUsDischarged.TabIndex = 149
        Me.picPSUsDischarged.TabStop = False
        '
        'lblPSUsReady
        '
        Me.lblPSUsReady.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPSUsReady.AutoSize = True
        Me.lblPSUsReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPSUsReady.Location = New System.Drawing.Point(28, 123)
        Me.lblPSUsReady.Name = "lblPSUsReady"
        Me.lblPSUsReady.Size = New System.Drawing.Size(68, 13)
        Me.lblPSUsReady.TabIndex = 157
        Me.lblPSUsReady.Text = "PSUs Ready"
        Me.lblPSUsReady.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(675, 2)
        Me.Label2.TabIndex = 131
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label3, 2)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(3, 180)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(459, 2)
        Me.Label3.TabIndex = 147
        '
        'frmStatusViewBasic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(711, 393)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStatusViewBasic"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.picPsuStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPointingStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEPCStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picControlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAlarmStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWarningStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInterlockStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSystemStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpPowerDisplay.ResumeLayout(False)
        Me.tlpPowerDisplay.PerformLayout()
        CType(Me.pictSafetyCardStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.picPSUsReady, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCabinetDoorsOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPSUsDischarged, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region
End Class
