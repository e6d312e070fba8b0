<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatusViewAdvanced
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatusViewAdvanced))
        Me.labSystem = New System.Windows.Forms.Label()
        Me.labControl = New System.Windows.Forms.Label()
        Me.labSystemStatus = New System.Windows.Forms.Label()
        Me.labControlStatus = New System.Windows.Forms.Label()
        Me.labAlarms = New System.Windows.Forms.Label()
        Me.labWarnings = New System.Windows.Forms.Label()
        Me.labInterlocks = New System.Windows.Forms.Label()
        Me.labAlarmStatus = New System.Windows.Forms.Label()
        Me.labWarningStatus = New System.Windows.Forms.Label()
        Me.labInterlockStatus = New System.Windows.Forms.Label()
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrEventTrap = New System.Windows.Forms.Timer(Me.components)
        Me.labEPCStatus = New System.Windows.Forms.Label()
        Me.labEPC = New System.Windows.Forms.Label()
        Me.btnShutter1Select = New System.Windows.Forms.Button()
        Me.btnShutter2Select = New System.Windows.Forms.Button()
        Me.btnShutter4Select = New System.Windows.Forms.Button()
        Me.btnShutter3Select = New System.Windows.Forms.Button()
        Me.labPointingStatus = New System.Windows.Forms.Label()
        Me.labPointing = New System.Windows.Forms.Label()
        Me.labSafeMode = New System.Windows.Forms.Label()
        Me.labDataDisplayUnits = New System.Windows.Forms.Label()
        Me.picPointingStatus = New System.Windows.Forms.PictureBox()
        Me.picEPCStatus = New System.Windows.Forms.PictureBox()
        Me.picControlStatus = New System.Windows.Forms.PictureBox()
        Me.picAlarmStatus = New System.Windows.Forms.PictureBox()
        Me.picWarningStatus = New System.Windows.Forms.PictureBox()
        Me.picInterlockStatus = New System.Windows.Forms.PictureBox()
        Me.picSystemStatus = New System.Windows.Forms.PictureBox()
        Me.pictBxShutterToRemote = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pictSafetyCardStatus = New System.Windows.Forms.PictureBox()
        Me.threeSecondTmrRamp = New System.Windows.Forms.Timer(Me.components)
        Me.openDoorsBtn = New System.Windows.Forms.Button()
        Me.noShutterTxt = New System.Windows.Forms.Label()
        Me.twoSecondTimerDischarge = New System.Windows.Forms.Timer(Me.components)
        Me.labPsuStatus = New System.Windows.Forms.Label()
        Me.labPsu = New System.Windows.Forms.Label()
        Me.picPsuStatus = New System.Windows.Forms.PictureBox()
        Me.lblPowerDisplay = New System.Windows.Forms.Label()
        Me.tlpPowerDisplay = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.picDoorsOpen = New System.Windows.Forms.PictureBox()
        Me.lblDoorsOpen = New System.Windows.Forms.Label()
        Me.lblDoorsOpenState = New System.Windows.Forms.Label()
        Me.picPSUsDischarged = New System.Windows.Forms.PictureBox()
        Me.picPSUsReady = New System.Windows.Forms.PictureBox()
        Me.lblPSUsDischarged = New System.Windows.Forms.Label()
        Me.lblPSUsReady = New System.Windows.Forms.Label()
        Me.lblPSUsDischargedState = New System.Windows.Forms.Label()
        Me.lblPSUsReadyStatus = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tlpPsus = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tlpShutters = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.picPointingStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEPCStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picControlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAlarmStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWarningStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInterlockStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSystemStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictSafetyCardStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPsuStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpPowerDisplay.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        CType(Me.picDoorsOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPSUsDischarged, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPSUsReady, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpPsus.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.tlpShutters.SuspendLayout()
        Me.SuspendLayout()
        '
        'labSystem
        '
        Me.labSystem.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labSystem.AutoSize = True
        Me.labSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSystem.Location = New System.Drawing.Point(23, 4)
        Me.labSystem.Name = "labSystem"
        Me.labSystem.Size = New System.Drawing.Size(74, 13)
        Me.labSystem.TabIndex = 8
        Me.labSystem.Text = "System"
        Me.labSystem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labControl
        '
        Me.labControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labControl.AutoSize = True
        Me.labControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labControl.Location = New System.Drawing.Point(174, 87)
        Me.labControl.Name = "labControl"
        Me.labControl.Size = New System.Drawing.Size(86, 13)
        Me.labControl.TabIndex = 9
        Me.labControl.Text = "MCIF Control"
        Me.labControl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSystemStatus
        '
        Me.labSystemStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labSystemStatus.AutoSize = True
        Me.labSystemStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSystemStatus.Location = New System.Drawing.Point(106, 4)
        Me.labSystemStatus.Name = "labSystemStatus"
        Me.labSystemStatus.Size = New System.Drawing.Size(39, 13)
        Me.labSystemStatus.TabIndex = 11
        Me.labSystemStatus.Text = "OFF"
        Me.labSystemStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labControlStatus
        '
        Me.labControlStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labControlStatus.AutoSize = True
        Me.labControlStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labControlStatus.Location = New System.Drawing.Point(269, 87)
        Me.labControlStatus.Name = "labControlStatus"
        Me.labControlStatus.Size = New System.Drawing.Size(58, 13)
        Me.labControlStatus.TabIndex = 12
        Me.labControlStatus.Text = "LOCAL"
        Me.labControlStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAlarms
        '
        Me.labAlarms.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labAlarms.AutoSize = True
        Me.labAlarms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAlarms.Location = New System.Drawing.Point(23, 66)
        Me.labAlarms.Name = "labAlarms"
        Me.labAlarms.Size = New System.Drawing.Size(74, 13)
        Me.labAlarms.TabIndex = 14
        Me.labAlarms.Text = "Alarms"
        Me.labAlarms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labWarnings
        '
        Me.labWarnings.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labWarnings.AutoSize = True
        Me.labWarnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWarnings.Location = New System.Drawing.Point(23, 109)
        Me.labWarnings.Name = "labWarnings"
        Me.labWarnings.Size = New System.Drawing.Size(74, 13)
        Me.labWarnings.TabIndex = 15
        Me.labWarnings.Text = "Warnings"
        Me.labWarnings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labInterlocks
        '
        Me.labInterlocks.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labInterlocks.AutoSize = True
        Me.labInterlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInterlocks.Location = New System.Drawing.Point(23, 87)
        Me.labInterlocks.Name = "labInterlocks"
        Me.labInterlocks.Size = New System.Drawing.Size(74, 13)
        Me.labInterlocks.TabIndex = 16
        Me.labInterlocks.Text = "Interlocks"
        Me.labInterlocks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAlarmStatus
        '
        Me.labAlarmStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labAlarmStatus.AutoSize = True
        Me.labAlarmStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAlarmStatus.Location = New System.Drawing.Point(106, 66)
        Me.labAlarmStatus.Name = "labAlarmStatus"
        Me.labAlarmStatus.Size = New System.Drawing.Size(39, 13)
        Me.labAlarmStatus.TabIndex = 17
        Me.labAlarmStatus.Text = "OK"
        Me.labAlarmStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labWarningStatus
        '
        Me.labWarningStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labWarningStatus.AutoSize = True
        Me.labWarningStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWarningStatus.Location = New System.Drawing.Point(106, 109)
        Me.labWarningStatus.Name = "labWarningStatus"
        Me.labWarningStatus.Size = New System.Drawing.Size(39, 13)
        Me.labWarningStatus.TabIndex = 18
        Me.labWarningStatus.Text = "OK"
        Me.labWarningStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labInterlockStatus
        '
        Me.labInterlockStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labInterlockStatus.AutoSize = True
        Me.labInterlockStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInterlockStatus.Location = New System.Drawing.Point(106, 87)
        Me.labInterlockStatus.Name = "labInterlockStatus"
        Me.labInterlockStatus.Size = New System.Drawing.Size(39, 13)
        Me.labInterlockStatus.TabIndex = 19
        Me.labInterlockStatus.Text = "OK"
        Me.labInterlockStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 250
        '
        'tmrEventTrap
        '
        Me.tmrEventTrap.Enabled = True
        '
        'labEPCStatus
        '
        Me.labEPCStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labEPCStatus.AutoSize = True
        Me.labEPCStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEPCStatus.Location = New System.Drawing.Point(269, 109)
        Me.labEPCStatus.Name = "labEPCStatus"
        Me.labEPCStatus.Size = New System.Drawing.Size(58, 13)
        Me.labEPCStatus.TabIndex = 34
        Me.labEPCStatus.Text = "OFF"
        Me.labEPCStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labEPC
        '
        Me.labEPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labEPC.AutoSize = True
        Me.labEPC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEPC.Location = New System.Drawing.Point(174, 109)
        Me.labEPC.Name = "labEPC"
        Me.labEPC.Size = New System.Drawing.Size(86, 13)
        Me.labEPC.TabIndex = 33
        Me.labEPC.Text = "EPC"
        Me.labEPC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnShutter1Select
        '
        Me.btnShutter1Select.AutoSize = True
        Me.btnShutter1Select.BackColor = System.Drawing.SystemColors.Control
        Me.btnShutter1Select.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnShutter1Select.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShutter1Select.Enabled = False
        Me.btnShutter1Select.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.btnShutter1Select.FlatAppearance.BorderSize = 0
        Me.btnShutter1Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutter1Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShutter1Select.ForeColor = System.Drawing.SystemColors.Window
        Me.btnShutter1Select.Image = CType(resources.GetObject("btnShutter1Select.Image"), System.Drawing.Image)
        Me.btnShutter1Select.Location = New System.Drawing.Point(3, 3)
        Me.btnShutter1Select.Name = "btnShutter1Select"
        Me.btnShutter1Select.Size = New System.Drawing.Size(128, 38)
        Me.btnShutter1Select.TabIndex = 124
        Me.btnShutter1Select.TabStop = False
        Me.btnShutter1Select.Text = "Shutter 1"
        Me.btnShutter1Select.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnShutter1Select.UseVisualStyleBackColor = False
        '
        'btnShutter2Select
        '
        Me.btnShutter2Select.AutoSize = True
        Me.btnShutter2Select.BackColor = System.Drawing.SystemColors.Control
        Me.btnShutter2Select.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnShutter2Select.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShutter2Select.Enabled = False
        Me.btnShutter2Select.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.btnShutter2Select.FlatAppearance.BorderSize = 0
        Me.btnShutter2Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutter2Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShutter2Select.ForeColor = System.Drawing.SystemColors.Window
        Me.btnShutter2Select.Image = CType(resources.GetObject("btnShutter2Select.Image"), System.Drawing.Image)
        Me.btnShutter2Select.Location = New System.Drawing.Point(137, 3)
        Me.btnShutter2Select.Name = "btnShutter2Select"
        Me.btnShutter2Select.Size = New System.Drawing.Size(129, 38)
        Me.btnShutter2Select.TabIndex = 125
        Me.btnShutter2Select.TabStop = False
        Me.btnShutter2Select.Text = "Shutter 2"
        Me.btnShutter2Select.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnShutter2Select.UseVisualStyleBackColor = False
        '
        'btnShutter4Select
        '
        Me.btnShutter4Select.AutoSize = True
        Me.btnShutter4Select.BackColor = System.Drawing.SystemColors.Control
        Me.btnShutter4Select.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnShutter4Select.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShutter4Select.Enabled = False
        Me.btnShutter4Select.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.btnShutter4Select.FlatAppearance.BorderSize = 0
        Me.btnShutter4Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutter4Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShutter4Select.ForeColor = System.Drawing.SystemColors.Window
        Me.btnShutter4Select.Image = CType(resources.GetObject("btnShutter4Select.Image"), System.Drawing.Image)
        Me.btnShutter4Select.Location = New System.Drawing.Point(137, 47)
        Me.btnShutter4Select.Name = "btnShutter4Select"
        Me.btnShutter4Select.Size = New System.Drawing.Size(129, 38)
        Me.btnShutter4Select.TabIndex = 126
        Me.btnShutter4Select.TabStop = False
        Me.btnShutter4Select.Text = "Shutter 4"
        Me.btnShutter4Select.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnShutter4Select.UseVisualStyleBackColor = False
        '
        'btnShutter3Select
        '
        Me.btnShutter3Select.AutoSize = True
        Me.btnShutter3Select.BackColor = System.Drawing.SystemColors.Control
        Me.btnShutter3Select.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnShutter3Select.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShutter3Select.Enabled = False
        Me.btnShutter3Select.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlLight
        Me.btnShutter3Select.FlatAppearance.BorderSize = 0
        Me.btnShutter3Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutter3Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShutter3Select.ForeColor = System.Drawing.SystemColors.Window
        Me.btnShutter3Select.Image = CType(resources.GetObject("btnShutter3Select.Image"), System.Drawing.Image)
        Me.btnShutter3Select.Location = New System.Drawing.Point(3, 47)
        Me.btnShutter3Select.Name = "btnShutter3Select"
        Me.btnShutter3Select.Size = New System.Drawing.Size(128, 38)
        Me.btnShutter3Select.TabIndex = 127
        Me.btnShutter3Select.TabStop = False
        Me.btnShutter3Select.Text = "Shutter 3"
        Me.btnShutter3Select.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnShutter3Select.UseVisualStyleBackColor = False
        '
        'labPointingStatus
        '
        Me.labPointingStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labPointingStatus.AutoSize = True
        Me.labPointingStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPointingStatus.Location = New System.Drawing.Point(269, 4)
        Me.labPointingStatus.Name = "labPointingStatus"
        Me.labPointingStatus.Size = New System.Drawing.Size(58, 13)
        Me.labPointingStatus.TabIndex = 119
        Me.labPointingStatus.Text = "OFF"
        Me.labPointingStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPointing
        '
        Me.labPointing.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labPointing.AutoSize = True
        Me.labPointing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPointing.Location = New System.Drawing.Point(174, 4)
        Me.labPointing.Name = "labPointing"
        Me.labPointing.Size = New System.Drawing.Size(86, 13)
        Me.labPointing.TabIndex = 118
        Me.labPointing.Text = "Pointing"
        Me.labPointing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSafeMode
        '
        Me.labSafeMode.BackColor = System.Drawing.Color.Transparent
        Me.labSafeMode.Dock = System.Windows.Forms.DockStyle.Left
        Me.labSafeMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSafeMode.ForeColor = System.Drawing.Color.Red
        Me.labSafeMode.Location = New System.Drawing.Point(0, 102)
        Me.labSafeMode.Margin = New System.Windows.Forms.Padding(0)
        Me.labSafeMode.Name = "labSafeMode"
        Me.labSafeMode.Size = New System.Drawing.Size(89, 26)
        Me.labSafeMode.TabIndex = 121
        Me.labSafeMode.Text = "SAFE MODE"
        Me.labSafeMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labDataDisplayUnits
        '
        Me.labDataDisplayUnits.AutoSize = True
        Me.labDataDisplayUnits.BackColor = System.Drawing.SystemColors.Control
        Me.labDataDisplayUnits.Dock = System.Windows.Forms.DockStyle.Right
        Me.labDataDisplayUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.labDataDisplayUnits.ForeColor = System.Drawing.Color.SteelBlue
        Me.labDataDisplayUnits.Location = New System.Drawing.Point(226, 102)
        Me.labDataDisplayUnits.Margin = New System.Windows.Forms.Padding(0)
        Me.labDataDisplayUnits.Name = "labDataDisplayUnits"
        Me.labDataDisplayUnits.Size = New System.Drawing.Size(22, 26)
        Me.labDataDisplayUnits.TabIndex = 45
        Me.labDataDisplayUnits.Text = "W"
        Me.labDataDisplayUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picPointingStatus
        '
        Me.picPointingStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPointingStatus.Image = My.Resources.Resources.LedMidGreen
        Me.picPointingStatus.Location = New System.Drawing.Point(151, 2)
        Me.picPointingStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.picPointingStatus.Name = "picPointingStatus"
        Me.picPointingStatus.Size = New System.Drawing.Size(20, 17)
        Me.picPointingStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPointingStatus.TabIndex = 117
        Me.picPointingStatus.TabStop = False
        '
        'picEPCStatus
        '
        Me.picEPCStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picEPCStatus.Image = My.Resources.Resources.LedMidGreen
        Me.picEPCStatus.Location = New System.Drawing.Point(151, 108)
        Me.picEPCStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.picEPCStatus.Name = "picEPCStatus"
        Me.picEPCStatus.Size = New System.Drawing.Size(20, 16)
        Me.picEPCStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picEPCStatus.TabIndex = 32
        Me.picEPCStatus.TabStop = False
        '
        'picControlStatus
        '
        Me.picControlStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picControlStatus.Image = My.Resources.Resources.LedMidGreen
        Me.picControlStatus.Location = New System.Drawing.Point(151, 85)
        Me.picControlStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.picControlStatus.Name = "picControlStatus"
        Me.picControlStatus.Size = New System.Drawing.Size(20, 16)
        Me.picControlStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picControlStatus.TabIndex = 6
        Me.picControlStatus.TabStop = False
        '
        'picAlarmStatus
        '
        Me.picAlarmStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAlarmStatus.Image = My.Resources.Resources.LedMidGreen
        Me.picAlarmStatus.Location = New System.Drawing.Point(0, 64)
        Me.picAlarmStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.picAlarmStatus.Name = "picAlarmStatus"
        Me.picAlarmStatus.Size = New System.Drawing.Size(20, 16)
        Me.picAlarmStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAlarmStatus.TabIndex = 5
        Me.picAlarmStatus.TabStop = False
        '
        'picWarningStatus
        '
        Me.picWarningStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWarningStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picWarningStatus.Image = My.Resources.Resources.LedMidGreen
        Me.picWarningStatus.Location = New System.Drawing.Point(0, 107)
        Me.picWarningStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.picWarningStatus.Name = "picWarningStatus"
        Me.picWarningStatus.Size = New System.Drawing.Size(20, 17)
        Me.picWarningStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picWarningStatus.TabIndex = 4
        Me.picWarningStatus.TabStop = False
        '
        'picInterlockStatus
        '
        Me.picInterlockStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picInterlockStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picInterlockStatus.Image = My.Resources.Resources.LedMidGreen
        Me.picInterlockStatus.Location = New System.Drawing.Point(0, 85)
        Me.picInterlockStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.picInterlockStatus.Name = "picInterlockStatus"
        Me.picInterlockStatus.Size = New System.Drawing.Size(20, 16)
        Me.picInterlockStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picInterlockStatus.TabIndex = 3
        Me.picInterlockStatus.TabStop = False
        '
        'picSystemStatus
        '
        Me.picSystemStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSystemStatus.Image = My.Resources.Resources.LedMidGreen
        Me.picSystemStatus.Location = New System.Drawing.Point(0, 2)
        Me.picSystemStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.picSystemStatus.Name = "picSystemStatus"
        Me.picSystemStatus.Size = New System.Drawing.Size(20, 16)
        Me.picSystemStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picSystemStatus.TabIndex = 2
        Me.picSystemStatus.TabStop = False
        '
        'pictBxShutterToRemote
        '
        Me.pictBxShutterToRemote.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pictBxShutterToRemote.AutoSize = True
        Me.pictBxShutterToRemote.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.pictBxShutterToRemote.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.pictBxShutterToRemote.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.pictBxShutterToRemote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pictBxShutterToRemote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pictBxShutterToRemote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pictBxShutterToRemote.Image = My.Resources.Resources.RemoteControl
        Me.pictBxShutterToRemote.Location = New System.Drawing.Point(3, 12)
        Me.pictBxShutterToRemote.Name = "pictBxShutterToRemote"
        Me.pictBxShutterToRemote.Size = New System.Drawing.Size(99, 78)
        Me.pictBxShutterToRemote.TabIndex = 132
        Me.pictBxShutterToRemote.Text = "PSU Remote"
        Me.pictBxShutterToRemote.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.pictBxShutterToRemote.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.pictBxShutterToRemote.UseVisualStyleBackColor = True
        Me.pictBxShutterToRemote.Visible = False
        '
        'pictSafetyCardStatus
        '
        Me.pictSafetyCardStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pictSafetyCardStatus.Image = CType(resources.GetObject("pictSafetyCardStatus.Image"), System.Drawing.Image)
        Me.pictSafetyCardStatus.Location = New System.Drawing.Point(11, 10)
        Me.pictSafetyCardStatus.Name = "pictSafetyCardStatus"
        Me.pictSafetyCardStatus.Size = New System.Drawing.Size(78, 81)
        Me.pictSafetyCardStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictSafetyCardStatus.TabIndex = 136
        Me.pictSafetyCardStatus.TabStop = False
        Me.pictSafetyCardStatus.Visible = False
        '
        'threeSecondTmrRamp
        '
        Me.threeSecondTmrRamp.Interval = 3000
        '
        'openDoorsBtn
        '
        Me.openDoorsBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.openDoorsBtn.AutoSize = True
        Me.openDoorsBtn.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.openDoorsBtn.FlatAppearance.BorderSize = 2
        Me.openDoorsBtn.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.openDoorsBtn.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.openDoorsBtn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.openDoorsBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.openDoorsBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.openDoorsBtn.Location = New System.Drawing.Point(95, 25)
        Me.openDoorsBtn.Name = "openDoorsBtn"
        Me.openDoorsBtn.Size = New System.Drawing.Size(144, 51)
        Me.openDoorsBtn.TabIndex = 139
        Me.openDoorsBtn.Text = "Click before opening work chamber doors"
        Me.openDoorsBtn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.openDoorsBtn.UseVisualStyleBackColor = True
        Me.openDoorsBtn.Visible = False
        '
        'noShutterTxt
        '
        Me.noShutterTxt.AutoSize = True
        Me.tlpPsus.SetColumnSpan(Me.noShutterTxt, 2)
        Me.noShutterTxt.Dock = System.Windows.Forms.DockStyle.Left
        Me.noShutterTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.noShutterTxt.Location = New System.Drawing.Point(8, 102)
        Me.noShutterTxt.Margin = New System.Windows.Forms.Padding(0)
        Me.noShutterTxt.Name = "noShutterTxt"
        Me.noShutterTxt.Size = New System.Drawing.Size(78, 26)
        Me.noShutterTxt.TabIndex = 140
        Me.noShutterTxt.Text = "NO SHUTTER"
        Me.noShutterTxt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'twoSecondTimerDischarge
        '
        Me.twoSecondTimerDischarge.Interval = 2000
        '
        'labPsuStatus
        '
        Me.labPsuStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labPsuStatus.AutoSize = True
        Me.labPsuStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPsuStatus.Location = New System.Drawing.Point(269, 66)
        Me.labPsuStatus.Name = "labPsuStatus"
        Me.labPsuStatus.Size = New System.Drawing.Size(58, 13)
        Me.labPsuStatus.TabIndex = 144
        Me.labPsuStatus.Text = "LOCAL"
        Me.labPsuStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPsu
        '
        Me.labPsu.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labPsu.AutoSize = True
        Me.labPsu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPsu.Location = New System.Drawing.Point(174, 66)
        Me.labPsu.Name = "labPsu"
        Me.labPsu.Size = New System.Drawing.Size(86, 13)
        Me.labPsu.TabIndex = 143
        Me.labPsu.Text = "PSU Control"
        Me.labPsu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPsuStatus
        '
        Me.picPsuStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPsuStatus.Image = My.Resources.Resources.LedMidGreen
        Me.picPsuStatus.Location = New System.Drawing.Point(151, 64)
        Me.picPsuStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.picPsuStatus.Name = "picPsuStatus"
        Me.picPsuStatus.Size = New System.Drawing.Size(20, 16)
        Me.picPsuStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPsuStatus.TabIndex = 142
        Me.picPsuStatus.TabStop = False
        '
        'lblPowerDisplay
        '
        Me.lblPowerDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.tlpPowerDisplay.SetColumnSpan(Me.lblPowerDisplay, 2)
        Me.lblPowerDisplay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPowerDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPowerDisplay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPowerDisplay.Font = New System.Drawing.Font("Arial Narrow", 60.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPowerDisplay.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPowerDisplay.Location = New System.Drawing.Point(3, 3)
        Me.lblPowerDisplay.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPowerDisplay.Name = "lblPowerDisplay"
        Me.lblPowerDisplay.Size = New System.Drawing.Size(242, 96)
        Me.lblPowerDisplay.TabIndex = 65
        Me.lblPowerDisplay.Text = "0"
        Me.lblPowerDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tlpPowerDisplay
        '
        Me.tlpPowerDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.tlpPowerDisplay.ColumnCount = 2
        Me.tlpPowerDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 85.0!))
        Me.tlpPowerDisplay.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpPowerDisplay.Controls.Add(Me.lblPowerDisplay, 0, 0)
        Me.tlpPowerDisplay.Controls.Add(Me.labDataDisplayUnits, 1, 1)
        Me.tlpPowerDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPowerDisplay.Location = New System.Drawing.Point(0, 2)
        Me.tlpPowerDisplay.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpPowerDisplay.Name = "tlpPowerDisplay"
        Me.tlpPowerDisplay.RowCount = 2
        Me.tlpPowerDisplay.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.tlpPowerDisplay.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPowerDisplay.Size = New System.Drawing.Size(248, 128)
        Me.tlpPowerDisplay.TabIndex = 64
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel3.ColumnCount = 5
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 248.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.45624!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.33606!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 6.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.2077!))
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel7, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.tlpPowerDisplay, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.tlpPsus, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel4, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(902, 132)
        Me.TableLayoutPanel3.TabIndex = 152
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel7.ColumnCount = 9
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 3.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 3.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 3.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.Controls.Add(Me.picSystemStatus, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.picAlarmStatus, 0, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.picInterlockStatus, 0, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.picWarningStatus, 0, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.labSystem, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.labAlarms, 1, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.labInterlocks, 1, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.labWarnings, 1, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.labSystemStatus, 3, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.labAlarmStatus, 3, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.labInterlockStatus, 3, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.labWarningStatus, 3, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.picPointingStatus, 5, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.labPointing, 6, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.labPointingStatus, 8, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.picDoorsOpen, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.lblDoorsOpen, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.lblDoorsOpenState, 3, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.picPSUsDischarged, 5, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.picPSUsReady, 5, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.picPsuStatus, 5, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.picControlStatus, 5, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.lblPSUsDischarged, 6, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.lblPSUsReady, 6, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.labPsu, 6, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.labControl, 6, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.lblPSUsDischargedState, 8, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.lblPSUsReadyStatus, 8, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.labPsuStatus, 8, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.labControlStatus, 8, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.picEPCStatus, 5, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.labEPC, 6, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.labEPCStatus, 8, 5)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(601, 2)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 6
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(301, 128)
        Me.TableLayoutPanel7.TabIndex = 1
        '
        'picDoorsOpen
        '
        Me.picDoorsOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picDoorsOpen.Image = My.Resources.Resources.LedMidGreen
        Me.picDoorsOpen.Location = New System.Drawing.Point(0, 23)
        Me.picDoorsOpen.Margin = New System.Windows.Forms.Padding(0)
        Me.picDoorsOpen.Name = "picDoorsOpen"
        Me.picDoorsOpen.Size = New System.Drawing.Size(20, 16)
        Me.picDoorsOpen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picDoorsOpen.TabIndex = 149
        Me.picDoorsOpen.TabStop = False
        '
        'lblDoorsOpen
        '
        Me.lblDoorsOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDoorsOpen.AutoSize = True
        Me.lblDoorsOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblDoorsOpen.Location = New System.Drawing.Point(23, 25)
        Me.lblDoorsOpen.Name = "lblDoorsOpen"
        Me.lblDoorsOpen.Size = New System.Drawing.Size(74, 13)
        Me.lblDoorsOpen.TabIndex = 145
        Me.lblDoorsOpen.Text = "Cabinet Doors"
        '
        'lblDoorsOpenState
        '
        Me.lblDoorsOpenState.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDoorsOpenState.AutoSize = True
        Me.lblDoorsOpenState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblDoorsOpenState.Location = New System.Drawing.Point(106, 25)
        Me.lblDoorsOpenState.Name = "lblDoorsOpenState"
        Me.lblDoorsOpenState.Size = New System.Drawing.Size(39, 13)
        Me.lblDoorsOpenState.TabIndex = 146
        Me.lblDoorsOpenState.Text = "Closed"
        '
        'picPSUsDischarged
        '
        Me.picPSUsDischarged.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPSUsDischarged.Image = My.Resources.Resources.LedMidGreen
        Me.picPSUsDischarged.Location = New System.Drawing.Point(151, 23)
        Me.picPSUsDischarged.Margin = New System.Windows.Forms.Padding(0)
        Me.picPSUsDischarged.Name = "picPSUsDischarged"
        Me.picPSUsDischarged.Size = New System.Drawing.Size(20, 16)
        Me.picPSUsDischarged.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPSUsDischarged.TabIndex = 150
        Me.picPSUsDischarged.TabStop = False
        '
        'picPSUsReady
        '
        Me.picPSUsReady.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPSUsReady.Image = My.Resources.Resources.LedMidGreen
        Me.picPSUsReady.Location = New System.Drawing.Point(151, 44)
        Me.picPSUsReady.Margin = New System.Windows.Forms.Padding(0)
        Me.picPSUsReady.Name = "picPSUsReady"
        Me.picPSUsReady.Size = New System.Drawing.Size(20, 16)
        Me.picPSUsReady.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPSUsReady.TabIndex = 151
        Me.picPSUsReady.TabStop = False
        '
        'lblPSUsDischarged
        '
        Me.lblPSUsDischarged.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPSUsDischarged.AutoSize = True
        Me.lblPSUsDischarged.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPSUsDischarged.Location = New System.Drawing.Point(174, 25)
        Me.lblPSUsDischarged.Name = "lblPSUsDischarged"
        Me.lblPSUsDischarged.Size = New System.Drawing.Size(86, 13)
        Me.lblPSUsDischarged.TabIndex = 147
        Me.lblPSUsDischarged.Text = "PSU Discharged"
        '
        'lblPSUsReady
        '
        Me.lblPSUsReady.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPSUsReady.AutoSize = True
        Me.lblPSUsReady.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPSUsReady.Location = New System.Drawing.Point(174, 45)
        Me.lblPSUsReady.Name = "lblPSUsReady"
        Me.lblPSUsReady.Size = New System.Drawing.Size(86, 13)
        Me.lblPSUsReady.TabIndex = 152
        Me.lblPSUsReady.Text = "PSU Ready"
        '
        'lblPSUsDischargedState
        '
        Me.lblPSUsDischargedState.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPSUsDischargedState.AutoSize = True
        Me.lblPSUsDischargedState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPSUsDischargedState.Location = New System.Drawing.Point(269, 25)
        Me.lblPSUsDischargedState.Name = "lblPSUsDischargedState"
        Me.lblPSUsDischargedState.Size = New System.Drawing.Size(58, 13)
        Me.lblPSUsDischargedState.TabIndex = 148
        Me.lblPSUsDischargedState.Text = "Charged"
        '
        'lblPSUsReadyStatus
        '
        Me.lblPSUsReadyStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPSUsReadyStatus.AutoSize = True
        Me.lblPSUsReadyStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPSUsReadyStatus.Location = New System.Drawing.Point(269, 45)
        Me.lblPSUsReadyStatus.Name = "lblPSUsReadyStatus"
        Me.lblPSUsReadyStatus.Size = New System.Drawing.Size(58, 13)
        Me.lblPSUsReadyStatus.TabIndex = 153
        Me.lblPSUsReadyStatus.Text = "Not Ready"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(595, 2)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(2, 128)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Label3"
        '
        'tlpPsus
        '
        Me.tlpPsus.BackColor = System.Drawing.SystemColors.Control
        Me.tlpPsus.ColumnCount = 3
        Me.tlpPsus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tlpPsus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpPsus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPsus.Controls.Add(Me.openDoorsBtn, 2, 0)
        Me.tlpPsus.Controls.Add(Me.pictSafetyCardStatus, 1, 0)
        Me.tlpPsus.Controls.Add(Me.noShutterTxt, 1, 1)
        Me.tlpPsus.Controls.Add(Me.Label4, 0, 0)
        Me.tlpPsus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPsus.Location = New System.Drawing.Point(248, 2)
        Me.tlpPsus.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpPsus.Name = "tlpPsus"
        Me.tlpPsus.RowCount = 2
        Me.tlpPsus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.tlpPsus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpPsus.Size = New System.Drawing.Size(242, 128)
        Me.tlpPsus.TabIndex = 148
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.tlpPsus.SetRowSpan(Me.Label4, 2)
        Me.Label4.Size = New System.Drawing.Size(2, 128)
        Me.Label4.TabIndex = 141
        Me.Label4.Text = "Label4"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.pictBxShutterToRemote, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.labSafeMode, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(490, 2)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(105, 128)
        Me.TableLayoutPanel4.TabIndex = 149
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label1, 5)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(896, 2)
        Me.Label1.TabIndex = 151
        Me.Label1.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label2, 5)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(3, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(896, 2)
        Me.Label2.TabIndex = 152
        Me.Label2.Text = "Label2"
        '
        'tlpShutters
        '
        Me.tlpShutters.BackColor = System.Drawing.SystemColors.Control
        Me.tlpShutters.ColumnCount = 2
        Me.tlpShutters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpShutters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpShutters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpShutters.Controls.Add(Me.btnShutter2Select, 1, 0)
        Me.tlpShutters.Controls.Add(Me.btnShutter3Select, 0, 1)
        Me.tlpShutters.Controls.Add(Me.btnShutter4Select, 1, 1)
        Me.tlpShutters.Controls.Add(Me.btnShutter1Select, 0, 0)
        Me.tlpShutters.Location = New System.Drawing.Point(277, 132)
        Me.tlpShutters.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpShutters.Name = "tlpShutters"
        Me.tlpShutters.RowCount = 3
        Me.tlpShutters.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpShutters.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpShutters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpShutters.Size = New System.Drawing.Size(269, 95)
        Me.tlpShutters.TabIndex = 153
        '
        'frmStatusViewAdvanced
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(902, 132)
        Me.ControlBox = False
        Me.Controls.Add(Me.tlpShutters)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(902, 132)
        Me.Name = "frmStatusViewAdvanced"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.picPointingStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEPCStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picControlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAlarmStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWarningStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInterlockStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSystemStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictSafetyCardStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPsuStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpPowerDisplay.ResumeLayout(False)
        Me.tlpPowerDisplay.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        CType(Me.picDoorsOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPSUsDischarged, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPSUsReady, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpPsus.ResumeLayout(False)
        Me.tlpPsus.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.tlpShutters.ResumeLayout(False)
        Me.tlpShutters.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picSystemStatus As System.Windows.Forms.PictureBox
    Friend WithEvents picInterlockStatus As System.Windows.Forms.PictureBox
    Friend WithEvents picWarningStatus As System.Windows.Forms.PictureBox
    Friend WithEvents picAlarmStatus As System.Windows.Forms.PictureBox
    Friend WithEvents picControlStatus As System.Windows.Forms.PictureBox
    Friend WithEvents labSystem As System.Windows.Forms.Label
    Friend WithEvents labControl As System.Windows.Forms.Label
    Friend WithEvents labSystemStatus As System.Windows.Forms.Label
    Friend WithEvents labControlStatus As System.Windows.Forms.Label
    Friend WithEvents labAlarms As System.Windows.Forms.Label
    Friend WithEvents labWarnings As System.Windows.Forms.Label
    Friend WithEvents labInterlocks As System.Windows.Forms.Label
    Friend WithEvents labAlarmStatus As System.Windows.Forms.Label
    Friend WithEvents labWarningStatus As System.Windows.Forms.Label
    Friend WithEvents labInterlockStatus As System.Windows.Forms.Label
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents tmrEventTrap As System.Windows.Forms.Timer
    Friend WithEvents labEPCStatus As System.Windows.Forms.Label
    Friend WithEvents labEPC As System.Windows.Forms.Label
    Friend WithEvents picEPCStatus As System.Windows.Forms.PictureBox
    Friend WithEvents labPointingStatus As System.Windows.Forms.Label
    Friend WithEvents labPointing As System.Windows.Forms.Label
    Friend WithEvents picPointingStatus As System.Windows.Forms.PictureBox
    Friend WithEvents labSafeMode As System.Windows.Forms.Label
    Friend WithEvents labDataDisplayUnits As System.Windows.Forms.Label
    Friend WithEvents btnShutter1Select As System.Windows.Forms.Button
    Friend WithEvents btnShutter2Select As System.Windows.Forms.Button
    Friend WithEvents btnShutter4Select As System.Windows.Forms.Button
    Friend WithEvents btnShutter3Select As System.Windows.Forms.Button
    Friend WithEvents pictBxShutterToRemote As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pictSafetyCardStatus As System.Windows.Forms.PictureBox
    Friend WithEvents threeSecondTmrRamp As System.Windows.Forms.Timer
    Friend WithEvents openDoorsBtn As System.Windows.Forms.Button
    Friend WithEvents noShutterTxt As System.Windows.Forms.Label
    Friend WithEvents twoSecondTimerDischarge As System.Windows.Forms.Timer
    Friend WithEvents labPsuStatus As System.Windows.Forms.Label
    Friend WithEvents labPsu As System.Windows.Forms.Label
    Friend WithEvents picPsuStatus As System.Windows.Forms.PictureBox
    Friend WithEvents lblPowerDisplay As System.Windows.Forms.Label
    Friend WithEvents tlpPowerDisplay As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpPsus As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpShutters As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDoorsOpen As System.Windows.Forms.Label
    Friend WithEvents lblDoorsOpenState As System.Windows.Forms.Label
    Friend WithEvents lblPSUsDischarged As System.Windows.Forms.Label
    Friend WithEvents lblPSUsDischargedState As System.Windows.Forms.Label
    Friend WithEvents picDoorsOpen As System.Windows.Forms.PictureBox
    Friend WithEvents picPSUsDischarged As System.Windows.Forms.PictureBox
    Friend WithEvents picPSUsReady As System.Windows.Forms.PictureBox
    Friend WithEvents lblPSUsReady As System.Windows.Forms.Label
    Friend WithEvents lblPSUsReadyStatus As System.Windows.Forms.Label
End Class
