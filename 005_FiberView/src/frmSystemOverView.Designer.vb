<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemOverView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSystemOverView))
        Me.labOutputPower = New System.Windows.Forms.Label()
        Me.labAlarmCMSTemperatureVal = New System.Windows.Forms.Label()
        Me.labAlarmCMSTemperature = New System.Windows.Forms.Label()
        Me.picCMSTemperature = New System.Windows.Forms.PictureBox()
        Me.labCMSTemperature = New System.Windows.Forms.Label()
        Me.labCMSTemperatureVal = New System.Windows.Forms.Label()
        Me.labWarnCMSTemperatureVal = New System.Windows.Forms.Label()
        Me.labWarnCMSTemperature = New System.Windows.Forms.Label()
        Me.labLowWarnDiodeTrayTemperatureVal = New System.Windows.Forms.Label()
        Me.labAlarmDiodeTrayTemperatureVal = New System.Windows.Forms.Label()
        Me.labAlarmDiodeTrayTemperature = New System.Windows.Forms.Label()
        Me.picSpareTemperature = New System.Windows.Forms.PictureBox()
        Me.labSpareTemperature = New System.Windows.Forms.Label()
        Me.labSpareTemperatureVal = New System.Windows.Forms.Label()
        Me.labWarnDiodeTrayTemperatureVal = New System.Windows.Forms.Label()
        Me.labWarnDiodeTrayTemperature = New System.Windows.Forms.Label()
        Me.picEnergyMonitor = New System.Windows.Forms.PictureBox()
        Me.labEnergyMonitorVal = New System.Windows.Forms.Label()
        Me.labMaxOutputPowerVal = New System.Windows.Forms.Label()
        Me.labMaxOutputPower = New System.Windows.Forms.Label()
        Me.picOutputPower = New System.Windows.Forms.PictureBox()
        Me.labOutputPowerVal = New System.Windows.Forms.Label()
        Me.labLowWarnLaserTrayTemp = New System.Windows.Forms.Label()
        Me.labLowWarnLaserTrayTempValue = New System.Windows.Forms.Label()
        Me.labAlarmLaserTrayTemperatureVal = New System.Windows.Forms.Label()
        Me.labAlarmLaserTrayTemperature = New System.Windows.Forms.Label()
        Me.picCaseTemperature = New System.Windows.Forms.PictureBox()
        Me.labCaseTemperature = New System.Windows.Forms.Label()
        Me.labCaseTemperatureVal = New System.Windows.Forms.Label()
        Me.labWarnLaserTrayTemperatureVal = New System.Windows.Forms.Label()
        Me.labWarnLaserTrayTemperature = New System.Windows.Forms.Label()
        Me.labAlarmTemp4Val = New System.Windows.Forms.Label()
        Me.labAlarmTemp4 = New System.Windows.Forms.Label()
        Me.picTemp4Graph = New System.Windows.Forms.PictureBox()
        Me.labTemp4Name = New System.Windows.Forms.Label()
        Me.labLowAlarmTemp4 = New System.Windows.Forms.Label()
        Me.labLowWarnTemp4 = New System.Windows.Forms.Label()
        Me.labLowWarnTemp4Val = New System.Windows.Forms.Label()
        Me.labLowAlarmTemp4Val = New System.Windows.Forms.Label()
        Me.labWarnTemp4Val = New System.Windows.Forms.Label()
        Me.labWarnTemp4 = New System.Windows.Forms.Label()
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.tblContainer = New System.Windows.Forms.TableLayoutPanel()
        Me.tblOutputPower = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.labEnergyMonitor = New System.Windows.Forms.Label()
        Me.tblEnergyMonitor = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.tblCaseTemperature = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.labLowAlarmLaserTrayTemp = New System.Windows.Forms.Label()
        Me.labLowAlarmLaserTrayTempValue = New System.Windows.Forms.Label()
        Me.tblSpaerTemperature = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.labLowWarnSpare = New System.Windows.Forms.Label()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.labLowAlarmSpare = New System.Windows.Forms.Label()
        Me.labLowAlarmDiodeTrayTemperatureVal = New System.Windows.Forms.Label()
        Me.tblCMSTemperature = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel()
        Me.tblTemp4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel()
        Me.labTemp4Val = New System.Windows.Forms.Label()
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.picCMSTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpareTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEnergyMonitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutputPower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCaseTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTemp4Graph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tblContainer.SuspendLayout()
        Me.tblOutputPower.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tblEnergyMonitor.SuspendLayout()
        Me.tblCaseTemperature.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.tblSpaerTemperature.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.tblCMSTemperature.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.tblTemp4.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.SuspendLayout()
        '
        'labOutputPower
        '
        Me.labOutputPower.AutoSize = True
        Me.tblContainer.SetColumnSpan(Me.labOutputPower, 2)
        Me.labOutputPower.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutputPower.Location = New System.Drawing.Point(3, 3)
        Me.labOutputPower.Margin = New System.Windows.Forms.Padding(3)
        Me.labOutputPower.Name = "labOutputPower"
        Me.labOutputPower.Size = New System.Drawing.Size(84, 13)
        Me.labOutputPower.TabIndex = 153
        Me.labOutputPower.Text = "Output Power"
        Me.labOutputPower.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labAlarmCMSTemperatureVal
        '
        Me.labAlarmCMSTemperatureVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labAlarmCMSTemperatureVal.AutoSize = True
        Me.labAlarmCMSTemperatureVal.Location = New System.Drawing.Point(22, 3)
        Me.labAlarmCMSTemperatureVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labAlarmCMSTemperatureVal.Name = "labAlarmCMSTemperatureVal"
        Me.labAlarmCMSTemperatureVal.Size = New System.Drawing.Size(10, 13)
        Me.labAlarmCMSTemperatureVal.TabIndex = 248
        Me.labAlarmCMSTemperatureVal.Text = "-"
        '
        'labAlarmCMSTemperature
        '
        Me.labAlarmCMSTemperature.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labAlarmCMSTemperature.BackColor = System.Drawing.Color.Red
        Me.labAlarmCMSTemperature.Location = New System.Drawing.Point(3, 8)
        Me.labAlarmCMSTemperature.Name = "labAlarmCMSTemperature"
        Me.labAlarmCMSTemperature.Size = New System.Drawing.Size(16, 3)
        Me.labAlarmCMSTemperature.TabIndex = 247
        '
        'picCMSTemperature
        '
        Me.picCMSTemperature.BackColor = System.Drawing.SystemColors.Control
        Me.picCMSTemperature.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCMSTemperature.Dock = System.Windows.Forms.DockStyle.Top
        Me.picCMSTemperature.Location = New System.Drawing.Point(97, 516)
        Me.picCMSTemperature.Name = "picCMSTemperature"
        Me.picCMSTemperature.Size = New System.Drawing.Size(528, 100)
        Me.picCMSTemperature.TabIndex = 246
        Me.picCMSTemperature.TabStop = False
        '
        'labCMSTemperature
        '
        Me.labCMSTemperature.AutoSize = True
        Me.tblContainer.SetColumnSpan(Me.labCMSTemperature, 2)
        Me.labCMSTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCMSTemperature.Location = New System.Drawing.Point(3, 497)
        Me.labCMSTemperature.Margin = New System.Windows.Forms.Padding(3)
        Me.labCMSTemperature.Name = "labCMSTemperature"
        Me.labCMSTemperature.Size = New System.Drawing.Size(119, 13)
        Me.labCMSTemperature.TabIndex = 245
        Me.labCMSTemperature.Text = "Fiber Protect Temp."
        Me.labCMSTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labCMSTemperatureVal
        '
        Me.labCMSTemperatureVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labCMSTemperatureVal.AutoSize = True
        Me.labCMSTemperatureVal.BackColor = System.Drawing.Color.White
        Me.labCMSTemperatureVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labCMSTemperatureVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCMSTemperatureVal.Location = New System.Drawing.Point(0, 40)
        Me.labCMSTemperatureVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labCMSTemperatureVal.MinimumSize = New System.Drawing.Size(60, 20)
        Me.labCMSTemperatureVal.Name = "labCMSTemperatureVal"
        Me.labCMSTemperatureVal.Size = New System.Drawing.Size(60, 20)
        Me.labCMSTemperatureVal.TabIndex = 244
        Me.labCMSTemperatureVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labWarnCMSTemperatureVal
        '
        Me.labWarnCMSTemperatureVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWarnCMSTemperatureVal.AutoSize = True
        Me.labWarnCMSTemperatureVal.Location = New System.Drawing.Point(22, 3)
        Me.labWarnCMSTemperatureVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labWarnCMSTemperatureVal.Name = "labWarnCMSTemperatureVal"
        Me.labWarnCMSTemperatureVal.Size = New System.Drawing.Size(10, 13)
        Me.labWarnCMSTemperatureVal.TabIndex = 243
        Me.labWarnCMSTemperatureVal.Text = "-"
        '
        'labWarnCMSTemperature
        '
        Me.labWarnCMSTemperature.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWarnCMSTemperature.BackColor = System.Drawing.Color.Gold
        Me.labWarnCMSTemperature.Location = New System.Drawing.Point(3, 8)
        Me.labWarnCMSTemperature.Name = "labWarnCMSTemperature"
        Me.labWarnCMSTemperature.Size = New System.Drawing.Size(16, 3)
        Me.labWarnCMSTemperature.TabIndex = 242
        '
        'labLowWarnDiodeTrayTemperatureVal
        '
        Me.labLowWarnDiodeTrayTemperatureVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLowWarnDiodeTrayTemperatureVal.AutoSize = True
        Me.labLowWarnDiodeTrayTemperatureVal.Location = New System.Drawing.Point(22, 3)
        Me.labLowWarnDiodeTrayTemperatureVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labLowWarnDiodeTrayTemperatureVal.Name = "labLowWarnDiodeTrayTemperatureVal"
        Me.labLowWarnDiodeTrayTemperatureVal.Size = New System.Drawing.Size(10, 13)
        Me.labLowWarnDiodeTrayTemperatureVal.TabIndex = 249
        Me.labLowWarnDiodeTrayTemperatureVal.Text = "-"
        '
        'labAlarmDiodeTrayTemperatureVal
        '
        Me.labAlarmDiodeTrayTemperatureVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labAlarmDiodeTrayTemperatureVal.AutoSize = True
        Me.labAlarmDiodeTrayTemperatureVal.Location = New System.Drawing.Point(22, 3)
        Me.labAlarmDiodeTrayTemperatureVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labAlarmDiodeTrayTemperatureVal.Name = "labAlarmDiodeTrayTemperatureVal"
        Me.labAlarmDiodeTrayTemperatureVal.Size = New System.Drawing.Size(10, 13)
        Me.labAlarmDiodeTrayTemperatureVal.TabIndex = 244
        Me.labAlarmDiodeTrayTemperatureVal.Text = "-"
        '
        'labAlarmDiodeTrayTemperature
        '
        Me.labAlarmDiodeTrayTemperature.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labAlarmDiodeTrayTemperature.BackColor = System.Drawing.Color.Red
        Me.labAlarmDiodeTrayTemperature.Location = New System.Drawing.Point(3, 8)
        Me.labAlarmDiodeTrayTemperature.Name = "labAlarmDiodeTrayTemperature"
        Me.labAlarmDiodeTrayTemperature.Size = New System.Drawing.Size(16, 3)
        Me.labAlarmDiodeTrayTemperature.TabIndex = 243
        '
        'picSpareTemperature
        '
        Me.picSpareTemperature.BackColor = System.Drawing.SystemColors.Control
        Me.picSpareTemperature.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picSpareTemperature.Dock = System.Windows.Forms.DockStyle.Top
        Me.picSpareTemperature.Location = New System.Drawing.Point(97, 391)
        Me.picSpareTemperature.Name = "picSpareTemperature"
        Me.picSpareTemperature.Size = New System.Drawing.Size(528, 100)
        Me.picSpareTemperature.TabIndex = 242
        Me.picSpareTemperature.TabStop = False
        '
        'labSpareTemperature
        '
        Me.labSpareTemperature.AutoSize = True
        Me.tblContainer.SetColumnSpan(Me.labSpareTemperature, 2)
        Me.labSpareTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSpareTemperature.Location = New System.Drawing.Point(3, 372)
        Me.labSpareTemperature.Margin = New System.Windows.Forms.Padding(3)
        Me.labSpareTemperature.Name = "labSpareTemperature"
        Me.labSpareTemperature.Size = New System.Drawing.Size(102, 13)
        Me.labSpareTemperature.TabIndex = 241
        Me.labSpareTemperature.Text = "Enclosure Temp."
        Me.labSpareTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSpareTemperatureVal
        '
        Me.labSpareTemperatureVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labSpareTemperatureVal.AutoSize = True
        Me.labSpareTemperatureVal.BackColor = System.Drawing.Color.White
        Me.labSpareTemperatureVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labSpareTemperatureVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSpareTemperatureVal.Location = New System.Drawing.Point(0, 40)
        Me.labSpareTemperatureVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labSpareTemperatureVal.MinimumSize = New System.Drawing.Size(60, 20)
        Me.labSpareTemperatureVal.Name = "labSpareTemperatureVal"
        Me.labSpareTemperatureVal.Size = New System.Drawing.Size(60, 20)
        Me.labSpareTemperatureVal.TabIndex = 240
        Me.labSpareTemperatureVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labWarnDiodeTrayTemperatureVal
        '
        Me.labWarnDiodeTrayTemperatureVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWarnDiodeTrayTemperatureVal.AutoSize = True
        Me.labWarnDiodeTrayTemperatureVal.Location = New System.Drawing.Point(22, 3)
        Me.labWarnDiodeTrayTemperatureVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labWarnDiodeTrayTemperatureVal.Name = "labWarnDiodeTrayTemperatureVal"
        Me.labWarnDiodeTrayTemperatureVal.Size = New System.Drawing.Size(10, 13)
        Me.labWarnDiodeTrayTemperatureVal.TabIndex = 239
        Me.labWarnDiodeTrayTemperatureVal.Text = "-"
        '
        'labWarnDiodeTrayTemperature
        '
        Me.labWarnDiodeTrayTemperature.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWarnDiodeTrayTemperature.BackColor = System.Drawing.Color.Gold
        Me.labWarnDiodeTrayTemperature.Location = New System.Drawing.Point(3, 8)
        Me.labWarnDiodeTrayTemperature.Name = "labWarnDiodeTrayTemperature"
        Me.labWarnDiodeTrayTemperature.Size = New System.Drawing.Size(16, 3)
        Me.labWarnDiodeTrayTemperature.TabIndex = 238
        '
        'picEnergyMonitor
        '
        Me.picEnergyMonitor.BackColor = System.Drawing.SystemColors.Control
        Me.picEnergyMonitor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picEnergyMonitor.Dock = System.Windows.Forms.DockStyle.Top
        Me.picEnergyMonitor.Location = New System.Drawing.Point(97, 144)
        Me.picEnergyMonitor.Name = "picEnergyMonitor"
        Me.picEnergyMonitor.Size = New System.Drawing.Size(528, 97)
        Me.picEnergyMonitor.TabIndex = 62
        Me.picEnergyMonitor.TabStop = False
        '
        'labEnergyMonitorVal
        '
        Me.labEnergyMonitorVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labEnergyMonitorVal.AutoSize = True
        Me.labEnergyMonitorVal.BackColor = System.Drawing.Color.White
        Me.labEnergyMonitorVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labEnergyMonitorVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEnergyMonitorVal.Location = New System.Drawing.Point(0, 20)
        Me.labEnergyMonitorVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labEnergyMonitorVal.MinimumSize = New System.Drawing.Size(60, 20)
        Me.labEnergyMonitorVal.Name = "labEnergyMonitorVal"
        Me.labEnergyMonitorVal.Size = New System.Drawing.Size(60, 20)
        Me.labEnergyMonitorVal.TabIndex = 61
        Me.labEnergyMonitorVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labMaxOutputPowerVal
        '
        Me.labMaxOutputPowerVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labMaxOutputPowerVal.AutoSize = True
        Me.labMaxOutputPowerVal.Location = New System.Drawing.Point(22, 3)
        Me.labMaxOutputPowerVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labMaxOutputPowerVal.Name = "labMaxOutputPowerVal"
        Me.labMaxOutputPowerVal.Size = New System.Drawing.Size(10, 13)
        Me.labMaxOutputPowerVal.TabIndex = 233
        Me.labMaxOutputPowerVal.Text = "-"
        '
        'labMaxOutputPower
        '
        Me.labMaxOutputPower.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labMaxOutputPower.BackColor = System.Drawing.Color.Red
        Me.labMaxOutputPower.Location = New System.Drawing.Point(3, 8)
        Me.labMaxOutputPower.Name = "labMaxOutputPower"
        Me.labMaxOutputPower.Size = New System.Drawing.Size(16, 3)
        Me.labMaxOutputPower.TabIndex = 232
        '
        'picOutputPower
        '
        Me.picOutputPower.BackColor = System.Drawing.SystemColors.Control
        Me.picOutputPower.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picOutputPower.Dock = System.Windows.Forms.DockStyle.Top
        Me.picOutputPower.Location = New System.Drawing.Point(97, 22)
        Me.picOutputPower.MinimumSize = New System.Drawing.Size(300, 80)
        Me.picOutputPower.Name = "picOutputPower"
        Me.picOutputPower.Size = New System.Drawing.Size(528, 97)
        Me.picOutputPower.TabIndex = 58
        Me.picOutputPower.TabStop = False
        '
        'labOutputPowerVal
        '
        Me.labOutputPowerVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labOutputPowerVal.AutoSize = True
        Me.labOutputPowerVal.BackColor = System.Drawing.Color.White
        Me.labOutputPowerVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labOutputPowerVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutputPowerVal.Location = New System.Drawing.Point(0, 20)
        Me.labOutputPowerVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labOutputPowerVal.MinimumSize = New System.Drawing.Size(60, 20)
        Me.labOutputPowerVal.Name = "labOutputPowerVal"
        Me.labOutputPowerVal.Size = New System.Drawing.Size(60, 20)
        Me.labOutputPowerVal.TabIndex = 60
        Me.labOutputPowerVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labLowWarnLaserTrayTemp
        '
        Me.labLowWarnLaserTrayTemp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLowWarnLaserTrayTemp.BackColor = System.Drawing.Color.Gold
        Me.labLowWarnLaserTrayTemp.Location = New System.Drawing.Point(3, 8)
        Me.labLowWarnLaserTrayTemp.Name = "labLowWarnLaserTrayTemp"
        Me.labLowWarnLaserTrayTemp.Size = New System.Drawing.Size(14, 3)
        Me.labLowWarnLaserTrayTemp.TabIndex = 250
        '
        'labLowWarnLaserTrayTempValue
        '
        Me.labLowWarnLaserTrayTempValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLowWarnLaserTrayTempValue.AutoSize = True
        Me.labLowWarnLaserTrayTempValue.Location = New System.Drawing.Point(20, 3)
        Me.labLowWarnLaserTrayTempValue.Margin = New System.Windows.Forms.Padding(0)
        Me.labLowWarnLaserTrayTempValue.Name = "labLowWarnLaserTrayTempValue"
        Me.labLowWarnLaserTrayTempValue.Size = New System.Drawing.Size(10, 13)
        Me.labLowWarnLaserTrayTempValue.TabIndex = 249
        Me.labLowWarnLaserTrayTempValue.Text = "-"
        '
        'labAlarmLaserTrayTemperatureVal
        '
        Me.labAlarmLaserTrayTemperatureVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labAlarmLaserTrayTemperatureVal.AutoSize = True
        Me.labAlarmLaserTrayTemperatureVal.Location = New System.Drawing.Point(20, 3)
        Me.labAlarmLaserTrayTemperatureVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labAlarmLaserTrayTemperatureVal.Name = "labAlarmLaserTrayTemperatureVal"
        Me.labAlarmLaserTrayTemperatureVal.Size = New System.Drawing.Size(10, 13)
        Me.labAlarmLaserTrayTemperatureVal.TabIndex = 242
        Me.labAlarmLaserTrayTemperatureVal.Text = "-"
        '
        'labAlarmLaserTrayTemperature
        '
        Me.labAlarmLaserTrayTemperature.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labAlarmLaserTrayTemperature.BackColor = System.Drawing.Color.Red
        Me.labAlarmLaserTrayTemperature.Location = New System.Drawing.Point(3, 8)
        Me.labAlarmLaserTrayTemperature.Name = "labAlarmLaserTrayTemperature"
        Me.labAlarmLaserTrayTemperature.Size = New System.Drawing.Size(14, 3)
        Me.labAlarmLaserTrayTemperature.TabIndex = 241
        '
        'picCaseTemperature
        '
        Me.picCaseTemperature.BackColor = System.Drawing.SystemColors.Control
        Me.picCaseTemperature.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCaseTemperature.Dock = System.Windows.Forms.DockStyle.Top
        Me.picCaseTemperature.Location = New System.Drawing.Point(97, 266)
        Me.picCaseTemperature.Name = "picCaseTemperature"
        Me.picCaseTemperature.Size = New System.Drawing.Size(528, 100)
        Me.picCaseTemperature.TabIndex = 240
        Me.picCaseTemperature.TabStop = False
        '
        'labCaseTemperature
        '
        Me.labCaseTemperature.AutoSize = True
        Me.tblContainer.SetColumnSpan(Me.labCaseTemperature, 2)
        Me.labCaseTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCaseTemperature.Location = New System.Drawing.Point(3, 247)
        Me.labCaseTemperature.Margin = New System.Windows.Forms.Padding(3)
        Me.labCaseTemperature.Name = "labCaseTemperature"
        Me.labCaseTemperature.Size = New System.Drawing.Size(106, 13)
        Me.labCaseTemperature.TabIndex = 239
        Me.labCaseTemperature.Text = "Laser Tray Temp."
        Me.labCaseTemperature.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labCaseTemperatureVal
        '
        Me.labCaseTemperatureVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labCaseTemperatureVal.AutoSize = True
        Me.labCaseTemperatureVal.BackColor = System.Drawing.Color.White
        Me.labCaseTemperatureVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labCaseTemperatureVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCaseTemperatureVal.Location = New System.Drawing.Point(0, 40)
        Me.labCaseTemperatureVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labCaseTemperatureVal.MinimumSize = New System.Drawing.Size(60, 20)
        Me.labCaseTemperatureVal.Name = "labCaseTemperatureVal"
        Me.labCaseTemperatureVal.Size = New System.Drawing.Size(60, 20)
        Me.labCaseTemperatureVal.TabIndex = 238
        Me.labCaseTemperatureVal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labWarnLaserTrayTemperatureVal
        '
        Me.labWarnLaserTrayTemperatureVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWarnLaserTrayTemperatureVal.AutoSize = True
        Me.labWarnLaserTrayTemperatureVal.Location = New System.Drawing.Point(20, 3)
        Me.labWarnLaserTrayTemperatureVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labWarnLaserTrayTemperatureVal.Name = "labWarnLaserTrayTemperatureVal"
        Me.labWarnLaserTrayTemperatureVal.Size = New System.Drawing.Size(10, 13)
        Me.labWarnLaserTrayTemperatureVal.TabIndex = 237
        Me.labWarnLaserTrayTemperatureVal.Text = "-"
        '
        'labWarnLaserTrayTemperature
        '
        Me.labWarnLaserTrayTemperature.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWarnLaserTrayTemperature.BackColor = System.Drawing.Color.Gold
        Me.labWarnLaserTrayTemperature.Location = New System.Drawing.Point(3, 8)
        Me.labWarnLaserTrayTemperature.Name = "labWarnLaserTrayTemperature"
        Me.labWarnLaserTrayTemperature.Size = New System.Drawing.Size(14, 3)
        Me.labWarnLaserTrayTemperature.TabIndex = 236
        '
        'labAlarmTemp4Val
        '
        Me.labAlarmTemp4Val.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labAlarmTemp4Val.AutoSize = True
        Me.labAlarmTemp4Val.Location = New System.Drawing.Point(22, 3)
        Me.labAlarmTemp4Val.Margin = New System.Windows.Forms.Padding(0)
        Me.labAlarmTemp4Val.Name = "labAlarmTemp4Val"
        Me.labAlarmTemp4Val.Size = New System.Drawing.Size(10, 13)
        Me.labAlarmTemp4Val.TabIndex = 252
        Me.labAlarmTemp4Val.Text = "-"
        '
        'labAlarmTemp4
        '
        Me.labAlarmTemp4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labAlarmTemp4.BackColor = System.Drawing.Color.Red
        Me.labAlarmTemp4.Location = New System.Drawing.Point(3, 8)
        Me.labAlarmTemp4.Name = "labAlarmTemp4"
        Me.labAlarmTemp4.Size = New System.Drawing.Size(16, 3)
        Me.labAlarmTemp4.TabIndex = 251
        '
        'picTemp4Graph
        '
        Me.picTemp4Graph.BackColor = System.Drawing.SystemColors.Control
        Me.picTemp4Graph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picTemp4Graph.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTemp4Graph.Location = New System.Drawing.Point(97, 641)
        Me.picTemp4Graph.Name = "picTemp4Graph"
        Me.picTemp4Graph.Size = New System.Drawing.Size(528, 100)
        Me.picTemp4Graph.TabIndex = 250
        Me.picTemp4Graph.TabStop = False
        '
        'labTemp4Name
        '
        Me.labTemp4Name.AutoSize = True
        Me.tblContainer.SetColumnSpan(Me.labTemp4Name, 2)
        Me.labTemp4Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTemp4Name.Location = New System.Drawing.Point(3, 622)
        Me.labTemp4Name.Margin = New System.Windows.Forms.Padding(3)
        Me.labTemp4Name.Name = "labTemp4Name"
        Me.labTemp4Name.Size = New System.Drawing.Size(53, 13)
        Me.labTemp4Name.TabIndex = 249
        Me.labTemp4Name.Text = "Temp. 4"
        Me.labTemp4Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labLowAlarmTemp4
        '
        Me.labLowAlarmTemp4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLowAlarmTemp4.BackColor = System.Drawing.Color.Red
        Me.labLowAlarmTemp4.Location = New System.Drawing.Point(3, 8)
        Me.labLowAlarmTemp4.Name = "labLowAlarmTemp4"
        Me.labLowAlarmTemp4.Size = New System.Drawing.Size(16, 3)
        Me.labLowAlarmTemp4.TabIndex = 247
        '
        'labLowWarnTemp4
        '
        Me.labLowWarnTemp4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLowWarnTemp4.BackColor = System.Drawing.Color.Gold
        Me.labLowWarnTemp4.Location = New System.Drawing.Point(3, 8)
        Me.labLowWarnTemp4.Name = "labLowWarnTemp4"
        Me.labLowWarnTemp4.Size = New System.Drawing.Size(16, 3)
        Me.labLowWarnTemp4.TabIndex = 246
        '
        'labLowWarnTemp4Val
        '
        Me.labLowWarnTemp4Val.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLowWarnTemp4Val.AutoSize = True
        Me.labLowWarnTemp4Val.Location = New System.Drawing.Point(22, 3)
        Me.labLowWarnTemp4Val.Margin = New System.Windows.Forms.Padding(0)
        Me.labLowWarnTemp4Val.Name = "labLowWarnTemp4Val"
        Me.labLowWarnTemp4Val.Size = New System.Drawing.Size(10, 13)
        Me.labLowWarnTemp4Val.TabIndex = 245
        Me.labLowWarnTemp4Val.Text = "-"
        '
        'labLowAlarmTemp4Val
        '
        Me.labLowAlarmTemp4Val.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLowAlarmTemp4Val.AutoSize = True
        Me.labLowAlarmTemp4Val.Location = New System.Drawing.Point(22, 3)
        Me.labLowAlarmTemp4Val.Margin = New System.Windows.Forms.Padding(0)
        Me.labLowAlarmTemp4Val.Name = "labLowAlarmTemp4Val"
        Me.labLowAlarmTemp4Val.Size = New System.Drawing.Size(10, 13)
        Me.labLowAlarmTemp4Val.TabIndex = 244
        Me.labLowAlarmTemp4Val.Text = "-"
        '
        'labWarnTemp4Val
        '
        Me.labWarnTemp4Val.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWarnTemp4Val.AutoSize = True
        Me.labWarnTemp4Val.Location = New System.Drawing.Point(22, 3)
        Me.labWarnTemp4Val.Margin = New System.Windows.Forms.Padding(0)
        Me.labWarnTemp4Val.Name = "labWarnTemp4Val"
        Me.labWarnTemp4Val.Size = New System.Drawing.Size(10, 13)
        Me.labWarnTemp4Val.TabIndex = 243
        Me.labWarnTemp4Val.Text = "-"
        '
        'labWarnTemp4
        '
        Me.labWarnTemp4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWarnTemp4.BackColor = System.Drawing.Color.Gold
        Me.labWarnTemp4.Location = New System.Drawing.Point(3, 8)
        Me.labWarnTemp4.Name = "labWarnTemp4"
        Me.labWarnTemp4.Size = New System.Drawing.Size(16, 3)
        Me.labWarnTemp4.TabIndex = 242
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 250
        '
        'tblContainer
        '
        Me.tblContainer.AutoScroll = True
        Me.tblContainer.AutoSize = True
        Me.tblContainer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblContainer.BackColor = System.Drawing.SystemColors.Control
        Me.tblContainer.ColumnCount = 2
        Me.tblContainer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tblContainer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 85.0!))
        Me.tblContainer.Controls.Add(Me.labOutputPower, 0, 0)
        Me.tblContainer.Controls.Add(Me.tblOutputPower, 0, 1)
        Me.tblContainer.Controls.Add(Me.picOutputPower, 1, 1)
        Me.tblContainer.Controls.Add(Me.labEnergyMonitor, 0, 2)
        Me.tblContainer.Controls.Add(Me.tblEnergyMonitor, 0, 3)
        Me.tblContainer.Controls.Add(Me.picEnergyMonitor, 1, 3)
        Me.tblContainer.Controls.Add(Me.labCaseTemperature, 0, 4)
        Me.tblContainer.Controls.Add(Me.tblCaseTemperature, 0, 5)
        Me.tblContainer.Controls.Add(Me.picCaseTemperature, 1, 5)
        Me.tblContainer.Controls.Add(Me.labSpareTemperature, 0, 6)
        Me.tblContainer.Controls.Add(Me.tblSpaerTemperature, 0, 7)
        Me.tblContainer.Controls.Add(Me.picSpareTemperature, 1, 7)
        Me.tblContainer.Controls.Add(Me.labCMSTemperature, 0, 8)
        Me.tblContainer.Controls.Add(Me.tblCMSTemperature, 0, 9)
        Me.tblContainer.Controls.Add(Me.picCMSTemperature, 1, 9)
        Me.tblContainer.Controls.Add(Me.labTemp4Name, 0, 10)
        Me.tblContainer.Controls.Add(Me.tblTemp4, 0, 11)
        Me.tblContainer.Controls.Add(Me.picTemp4Graph, 1, 11)
        Me.tblContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblContainer.Location = New System.Drawing.Point(0, 0)
        Me.tblContainer.Margin = New System.Windows.Forms.Padding(6, 3, 3, 3)
        Me.tblContainer.Name = "tblContainer"
        Me.tblContainer.RowCount = 11
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContainer.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblContainer.Size = New System.Drawing.Size(628, 486)
        Me.tblContainer.TabIndex = 1
        '
        'tblOutputPower
        '
        Me.tblOutputPower.AutoSize = True
        Me.tblOutputPower.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblOutputPower.ColumnCount = 1
        Me.tblOutputPower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblOutputPower.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.tblOutputPower.Controls.Add(Me.labOutputPowerVal, 0, 2)
        Me.tblOutputPower.Location = New System.Drawing.Point(0, 19)
        Me.tblOutputPower.Margin = New System.Windows.Forms.Padding(0)
        Me.tblOutputPower.Name = "tblOutputPower"
        Me.tblOutputPower.RowCount = 5
        Me.tblOutputPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tblOutputPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tblOutputPower.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblOutputPower.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblOutputPower.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblOutputPower.Size = New System.Drawing.Size(60, 40)
        Me.tblOutputPower.TabIndex = 234
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.labMaxOutputPower, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.labMaxOutputPowerVal, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel2.TabIndex = 154
        '
        'labEnergyMonitor
        '
        Me.labEnergyMonitor.AutoSize = True
        Me.tblContainer.SetColumnSpan(Me.labEnergyMonitor, 2)
        Me.labEnergyMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEnergyMonitor.Location = New System.Drawing.Point(3, 125)
        Me.labEnergyMonitor.Margin = New System.Windows.Forms.Padding(3)
        Me.labEnergyMonitor.Name = "labEnergyMonitor"
        Me.labEnergyMonitor.Size = New System.Drawing.Size(88, 13)
        Me.labEnergyMonitor.TabIndex = 59
        Me.labEnergyMonitor.Text = "Output Energy"
        Me.labEnergyMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tblEnergyMonitor
        '
        Me.tblEnergyMonitor.AutoSize = True
        Me.tblEnergyMonitor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblEnergyMonitor.ColumnCount = 1
        Me.tblEnergyMonitor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblEnergyMonitor.Controls.Add(Me.TableLayoutPanel4, 0, 0)
        Me.tblEnergyMonitor.Controls.Add(Me.labEnergyMonitorVal, 0, 2)
        Me.tblEnergyMonitor.Location = New System.Drawing.Point(0, 141)
        Me.tblEnergyMonitor.Margin = New System.Windows.Forms.Padding(0)
        Me.tblEnergyMonitor.Name = "tblEnergyMonitor"
        Me.tblEnergyMonitor.RowCount = 5
        Me.tblEnergyMonitor.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblEnergyMonitor.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblEnergyMonitor.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblEnergyMonitor.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblEnergyMonitor.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblEnergyMonitor.Size = New System.Drawing.Size(60, 40)
        Me.tblEnergyMonitor.TabIndex = 235
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel4.TabIndex = 154
        '
        'tblCaseTemperature
        '
        Me.tblCaseTemperature.AutoSize = True
        Me.tblCaseTemperature.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblCaseTemperature.ColumnCount = 1
        Me.tblCaseTemperature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblCaseTemperature.Controls.Add(Me.TableLayoutPanel6, 0, 0)
        Me.tblCaseTemperature.Controls.Add(Me.TableLayoutPanel7, 0, 1)
        Me.tblCaseTemperature.Controls.Add(Me.TableLayoutPanel8, 0, 3)
        Me.tblCaseTemperature.Controls.Add(Me.TableLayoutPanel9, 0, 4)
        Me.tblCaseTemperature.Controls.Add(Me.labCaseTemperatureVal, 0, 2)
        Me.tblCaseTemperature.Location = New System.Drawing.Point(0, 263)
        Me.tblCaseTemperature.Margin = New System.Windows.Forms.Padding(0)
        Me.tblCaseTemperature.Name = "tblCaseTemperature"
        Me.tblCaseTemperature.RowCount = 5
        Me.tblCaseTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCaseTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCaseTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCaseTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCaseTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCaseTemperature.Size = New System.Drawing.Size(60, 100)
        Me.tblCaseTemperature.TabIndex = 250
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.labAlarmLaserTrayTemperature, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.labAlarmLaserTrayTemperatureVal, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel6.TabIndex = 154
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.labWarnLaserTrayTemperature, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.labWarnLaserTrayTemperatureVal, 1, 0)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 20)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel7.TabIndex = 155
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel8.AutoSize = True
        Me.TableLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.labLowWarnLaserTrayTemp, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.labLowWarnLaserTrayTempValue, 1, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 60)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel8.TabIndex = 155
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel9.AutoSize = True
        Me.TableLayoutPanel9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.labLowAlarmLaserTrayTemp, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.labLowAlarmLaserTrayTempValue, 1, 0)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(0, 80)
        Me.TableLayoutPanel9.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel9.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel9.TabIndex = 155
        '
        'labLowAlarmLaserTrayTemp
        '
        Me.labLowAlarmLaserTrayTemp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLowAlarmLaserTrayTemp.BackColor = System.Drawing.Color.Red
        Me.labLowAlarmLaserTrayTemp.Location = New System.Drawing.Point(3, 8)
        Me.labLowAlarmLaserTrayTemp.Name = "labLowAlarmLaserTrayTemp"
        Me.labLowAlarmLaserTrayTemp.Size = New System.Drawing.Size(14, 3)
        Me.labLowAlarmLaserTrayTemp.TabIndex = 248
        '
        'labLowAlarmLaserTrayTempValue
        '
        Me.labLowAlarmLaserTrayTempValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLowAlarmLaserTrayTempValue.AutoSize = True
        Me.labLowAlarmLaserTrayTempValue.Location = New System.Drawing.Point(20, 3)
        Me.labLowAlarmLaserTrayTempValue.Margin = New System.Windows.Forms.Padding(0)
        Me.labLowAlarmLaserTrayTempValue.Name = "labLowAlarmLaserTrayTempValue"
        Me.labLowAlarmLaserTrayTempValue.Size = New System.Drawing.Size(10, 13)
        Me.labLowAlarmLaserTrayTempValue.TabIndex = 249
        Me.labLowAlarmLaserTrayTempValue.Text = "-"
        '
        'tblSpaerTemperature
        '
        Me.tblSpaerTemperature.AutoSize = True
        Me.tblSpaerTemperature.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblSpaerTemperature.ColumnCount = 1
        Me.tblSpaerTemperature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblSpaerTemperature.Controls.Add(Me.TableLayoutPanel11, 0, 0)
        Me.tblSpaerTemperature.Controls.Add(Me.TableLayoutPanel14, 0, 1)
        Me.tblSpaerTemperature.Controls.Add(Me.TableLayoutPanel13, 0, 3)
        Me.tblSpaerTemperature.Controls.Add(Me.TableLayoutPanel12, 0, 4)
        Me.tblSpaerTemperature.Controls.Add(Me.labSpareTemperatureVal, 0, 2)
        Me.tblSpaerTemperature.Location = New System.Drawing.Point(0, 388)
        Me.tblSpaerTemperature.Margin = New System.Windows.Forms.Padding(0)
        Me.tblSpaerTemperature.Name = "tblSpaerTemperature"
        Me.tblSpaerTemperature.RowCount = 5
        Me.tblSpaerTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblSpaerTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblSpaerTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblSpaerTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblSpaerTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblSpaerTemperature.Size = New System.Drawing.Size(60, 100)
        Me.tblSpaerTemperature.TabIndex = 251
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel11.AutoSize = True
        Me.TableLayoutPanel11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.labAlarmDiodeTrayTemperature, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.labAlarmDiodeTrayTemperatureVal, 1, 0)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel11.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel11.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel11.TabIndex = 154
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel14.AutoSize = True
        Me.TableLayoutPanel14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel14.ColumnCount = 2
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.labWarnDiodeTrayTemperature, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.labWarnDiodeTrayTemperatureVal, 1, 0)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(0, 20)
        Me.TableLayoutPanel14.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel14.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel14.TabIndex = 155
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel13.AutoSize = True
        Me.TableLayoutPanel13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel13.ColumnCount = 2
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.labLowWarnSpare, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.labLowWarnDiodeTrayTemperatureVal, 1, 0)
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(0, 60)
        Me.TableLayoutPanel13.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel13.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel13.TabIndex = 155
        '
        'labLowWarnSpare
        '
        Me.labLowWarnSpare.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLowWarnSpare.BackColor = System.Drawing.Color.Gold
        Me.labLowWarnSpare.Location = New System.Drawing.Point(3, 8)
        Me.labLowWarnSpare.Name = "labLowWarnSpare"
        Me.labLowWarnSpare.Size = New System.Drawing.Size(16, 3)
        Me.labLowWarnSpare.TabIndex = 250
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel12.AutoSize = True
        Me.TableLayoutPanel12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel12.ColumnCount = 2
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel12.Controls.Add(Me.labLowAlarmSpare, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.labLowAlarmDiodeTrayTemperatureVal, 1, 0)
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(0, 80)
        Me.TableLayoutPanel12.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel12.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 1
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel12.TabIndex = 155
        '
        'labLowAlarmSpare
        '
        Me.labLowAlarmSpare.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLowAlarmSpare.BackColor = System.Drawing.Color.Red
        Me.labLowAlarmSpare.Location = New System.Drawing.Point(3, 8)
        Me.labLowAlarmSpare.Name = "labLowAlarmSpare"
        Me.labLowAlarmSpare.Size = New System.Drawing.Size(14, 3)
        Me.labLowAlarmSpare.TabIndex = 248
        '
        'labLowAlarmDiodeTrayTemperatureVal
        '
        Me.labLowAlarmDiodeTrayTemperatureVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLowAlarmDiodeTrayTemperatureVal.AutoSize = True
        Me.labLowAlarmDiodeTrayTemperatureVal.Location = New System.Drawing.Point(20, 3)
        Me.labLowAlarmDiodeTrayTemperatureVal.Margin = New System.Windows.Forms.Padding(0)
        Me.labLowAlarmDiodeTrayTemperatureVal.Name = "labLowAlarmDiodeTrayTemperatureVal"
        Me.labLowAlarmDiodeTrayTemperatureVal.Size = New System.Drawing.Size(10, 13)
        Me.labLowAlarmDiodeTrayTemperatureVal.TabIndex = 249
        Me.labLowAlarmDiodeTrayTemperatureVal.Text = "-"
        '
        'tblCMSTemperature
        '
        Me.tblCMSTemperature.AutoSize = True
        Me.tblCMSTemperature.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblCMSTemperature.ColumnCount = 1
        Me.tblCMSTemperature.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblCMSTemperature.Controls.Add(Me.TableLayoutPanel16, 0, 0)
        Me.tblCMSTemperature.Controls.Add(Me.TableLayoutPanel19, 0, 1)
        Me.tblCMSTemperature.Controls.Add(Me.labCMSTemperatureVal, 0, 2)
        Me.tblCMSTemperature.Location = New System.Drawing.Point(0, 513)
        Me.tblCMSTemperature.Margin = New System.Windows.Forms.Padding(0)
        Me.tblCMSTemperature.Name = "tblCMSTemperature"
        Me.tblCMSTemperature.RowCount = 5
        Me.tblCMSTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCMSTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCMSTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCMSTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCMSTemperature.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblCMSTemperature.Size = New System.Drawing.Size(60, 60)
        Me.tblCMSTemperature.TabIndex = 252
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel16.AutoSize = True
        Me.TableLayoutPanel16.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel16.ColumnCount = 2
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.labAlarmCMSTemperature, 0, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.labAlarmCMSTemperatureVal, 1, 0)
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel16.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel16.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel16.TabIndex = 154
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel19.AutoSize = True
        Me.TableLayoutPanel19.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel19.ColumnCount = 2
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel19.Controls.Add(Me.labWarnCMSTemperature, 0, 0)
        Me.TableLayoutPanel19.Controls.Add(Me.labWarnCMSTemperatureVal, 1, 0)
        Me.TableLayoutPanel19.Location = New System.Drawing.Point(0, 20)
        Me.TableLayoutPanel19.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel19.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 1
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel19.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel19.TabIndex = 245
        '
        'tblTemp4
        '
        Me.tblTemp4.AutoSize = True
        Me.tblTemp4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblTemp4.ColumnCount = 1
        Me.tblTemp4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblTemp4.Controls.Add(Me.TableLayoutPanel24, 0, 4)
        Me.tblTemp4.Controls.Add(Me.labTemp4Val, 0, 2)
        Me.tblTemp4.Controls.Add(Me.TableLayoutPanel23, 0, 3)
        Me.tblTemp4.Controls.Add(Me.TableLayoutPanel22, 0, 1)
        Me.tblTemp4.Controls.Add(Me.TableLayoutPanel18, 0, 0)
        Me.tblTemp4.Location = New System.Drawing.Point(0, 638)
        Me.tblTemp4.Margin = New System.Windows.Forms.Padding(0)
        Me.tblTemp4.Name = "tblTemp4"
        Me.tblTemp4.RowCount = 5
        Me.tblTemp4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblTemp4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblTemp4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblTemp4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblTemp4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblTemp4.Size = New System.Drawing.Size(60, 100)
        Me.tblTemp4.TabIndex = 253
        '
        'TableLayoutPanel24
        '
        Me.TableLayoutPanel24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel24.AutoSize = True
        Me.TableLayoutPanel24.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel24.ColumnCount = 2
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel24.Controls.Add(Me.labLowAlarmTemp4Val, 1, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.labLowAlarmTemp4, 0, 0)
        Me.TableLayoutPanel24.Location = New System.Drawing.Point(0, 80)
        Me.TableLayoutPanel24.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel24.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        Me.TableLayoutPanel24.RowCount = 1
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel24.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel24.TabIndex = 251
        '
        'labTemp4Val
        '
        Me.labTemp4Val.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labTemp4Val.BackColor = System.Drawing.Color.White
        Me.labTemp4Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labTemp4Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTemp4Val.Location = New System.Drawing.Point(0, 40)
        Me.labTemp4Val.Margin = New System.Windows.Forms.Padding(0)
        Me.labTemp4Val.MinimumSize = New System.Drawing.Size(50, 20)
        Me.labTemp4Val.Name = "labTemp4Val"
        Me.labTemp4Val.Size = New System.Drawing.Size(50, 20)
        Me.labTemp4Val.TabIndex = 248
        Me.labTemp4Val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel23.AutoSize = True
        Me.TableLayoutPanel23.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel23.ColumnCount = 2
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel23.Controls.Add(Me.labLowWarnTemp4, 0, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.labLowWarnTemp4Val, 1, 0)
        Me.TableLayoutPanel23.Location = New System.Drawing.Point(0, 60)
        Me.TableLayoutPanel23.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel23.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.TableLayoutPanel23.RowCount = 1
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel23.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel23.TabIndex = 250
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel22.AutoSize = True
        Me.TableLayoutPanel22.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel22.ColumnCount = 2
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel22.Controls.Add(Me.labWarnTemp4, 0, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.labWarnTemp4Val, 1, 0)
        Me.TableLayoutPanel22.Location = New System.Drawing.Point(0, 20)
        Me.TableLayoutPanel22.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel22.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.RowCount = 1
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel22.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel22.TabIndex = 249
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel18.AutoSize = True
        Me.TableLayoutPanel18.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel18.ColumnCount = 2
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.labAlarmTemp4Val, 1, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.labAlarmTemp4, 0, 0)
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel18.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel18.MinimumSize = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 1
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(60, 20)
        Me.TableLayoutPanel18.TabIndex = 154
        '
        'frmSystemOverView
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(628, 486)
        Me.ControlBox = False
        Me.Controls.Add(Me.tblContainer)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSystemOverView"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.picCMSTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpareTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEnergyMonitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutputPower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCaseTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTemp4Graph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tblContainer.ResumeLayout(False)
        Me.tblContainer.PerformLayout()
        Me.tblOutputPower.ResumeLayout(False)
        Me.tblOutputPower.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.tblEnergyMonitor.ResumeLayout(False)
        Me.tblEnergyMonitor.PerformLayout()
        Me.tblCaseTemperature.ResumeLayout(False)
        Me.tblCaseTemperature.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.tblSpaerTemperature.ResumeLayout(False)
        Me.tblSpaerTemperature.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.tblCMSTemperature.ResumeLayout(False)
        Me.tblCMSTemperature.PerformLayout()
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel19.PerformLayout()
        Me.tblTemp4.ResumeLayout(False)
        Me.tblTemp4.PerformLayout()
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.TableLayoutPanel23.PerformLayout()
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel22.PerformLayout()
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel18.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labOutputPowerVal As System.Windows.Forms.Label
    Friend WithEvents picOutputPower As System.Windows.Forms.PictureBox
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents labMaxOutputPower As System.Windows.Forms.Label
    Friend WithEvents labMaxOutputPowerVal As System.Windows.Forms.Label
    Friend WithEvents labWarnDiodeTrayTemperatureVal As System.Windows.Forms.Label
    Friend WithEvents labWarnDiodeTrayTemperature As System.Windows.Forms.Label
    Friend WithEvents labWarnLaserTrayTemperatureVal As System.Windows.Forms.Label
    Friend WithEvents labWarnLaserTrayTemperature As System.Windows.Forms.Label
    Friend WithEvents labWarnCMSTemperatureVal As System.Windows.Forms.Label
    Friend WithEvents labWarnCMSTemperature As System.Windows.Forms.Label
    Friend WithEvents labWarnTemp4Val As System.Windows.Forms.Label
    Friend WithEvents labWarnTemp4 As System.Windows.Forms.Label
    Friend WithEvents labLowWarnTemp4Val As System.Windows.Forms.Label
    Friend WithEvents labLowAlarmTemp4Val As System.Windows.Forms.Label
    Friend WithEvents labOutputPower As System.Windows.Forms.Label
    Friend WithEvents labLowAlarmTemp4 As System.Windows.Forms.Label
    Friend WithEvents labLowWarnTemp4 As System.Windows.Forms.Label
    Friend WithEvents labCMSTemperature As System.Windows.Forms.Label
    Friend WithEvents labCMSTemperatureVal As System.Windows.Forms.Label
    Friend WithEvents labSpareTemperature As System.Windows.Forms.Label
    Friend WithEvents labSpareTemperatureVal As System.Windows.Forms.Label
    Friend WithEvents picEnergyMonitor As System.Windows.Forms.PictureBox
    Friend WithEvents labEnergyMonitorVal As System.Windows.Forms.Label
    Friend WithEvents labCaseTemperature As System.Windows.Forms.Label
    Friend WithEvents labCaseTemperatureVal As System.Windows.Forms.Label
    Friend WithEvents labTemp4Name As System.Windows.Forms.Label
    Friend WithEvents labAlarmCMSTemperatureVal As System.Windows.Forms.Label
    Friend WithEvents labAlarmCMSTemperature As System.Windows.Forms.Label
    Friend WithEvents picCMSTemperature As System.Windows.Forms.PictureBox
    Friend WithEvents labAlarmDiodeTrayTemperatureVal As System.Windows.Forms.Label
    Friend WithEvents labAlarmDiodeTrayTemperature As System.Windows.Forms.Label
    Friend WithEvents picSpareTemperature As System.Windows.Forms.PictureBox
    Friend WithEvents labAlarmLaserTrayTemperatureVal As System.Windows.Forms.Label
    Friend WithEvents labAlarmLaserTrayTemperature As System.Windows.Forms.Label
    Friend WithEvents picCaseTemperature As System.Windows.Forms.PictureBox
    Friend WithEvents labAlarmTemp4Val As System.Windows.Forms.Label
    Friend WithEvents labAlarmTemp4 As System.Windows.Forms.Label
    Friend WithEvents picTemp4Graph As System.Windows.Forms.PictureBox
    Friend WithEvents labLowWarnDiodeTrayTemperatureVal As System.Windows.Forms.Label
    Friend WithEvents labLowWarnLaserTrayTemp As System.Windows.Forms.Label
    Friend WithEvents labLowWarnLaserTrayTempValue As System.Windows.Forms.Label
    Friend WithEvents tblContainer As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblOutputPower As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblTemp4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel24 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel23 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel22 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel18 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblCMSTemperature As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel19 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel16 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblSpaerTemperature As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblCaseTemperature As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tblEnergyMonitor As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents labLowAlarmDiodeTrayTemperatureVal As System.Windows.Forms.Label
    Friend WithEvents labLowAlarmSpare As System.Windows.Forms.Label
    Friend WithEvents labLowAlarmLaserTrayTempValue As System.Windows.Forms.Label
    Friend WithEvents labLowAlarmLaserTrayTemp As System.Windows.Forms.Label
    Friend WithEvents labLowWarnSpare As System.Windows.Forms.Label
    Friend WithEvents labEnergyMonitor As System.Windows.Forms.Label
    Friend WithEvents labTemp4Val As System.Windows.Forms.Label
End Class
