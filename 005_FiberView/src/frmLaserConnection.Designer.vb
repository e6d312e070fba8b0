<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLaserConnection
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLaserConnection))
        Me.labConnection = New System.Windows.Forms.Label()
        Me.labConnectionSeparator = New System.Windows.Forms.Label()
        Me.labStatus = New System.Windows.Forms.Label()
        Me.labStatusVal = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.panTCPIPSettings = New System.Windows.Forms.Panel()
        Me.txtTCPIPDefaultGatewayVal = New System.Windows.Forms.TextBox()
        Me.txtTCPIPSubnetMaskVal = New System.Windows.Forms.TextBox()
        Me.txtTCPIPFixedAddressVal = New System.Windows.Forms.TextBox()
        Me.nudTCPIPWatchdogTimeoutPeriod = New System.Windows.Forms.NumericUpDown()
        Me.labTCPIPWatchdogTimeoutPeriod = New System.Windows.Forms.Label()
        Me.cboTCPIPWatchdog = New System.Windows.Forms.ComboBox()
        Me.labTCPIPWatchdog = New System.Windows.Forms.Label()
        Me.cboTCPIPAddressMode = New System.Windows.Forms.ComboBox()
        Me.labTCPIPDefaultGateway = New System.Windows.Forms.Label()
        Me.labTCPIPSubnetMask = New System.Windows.Forms.Label()
        Me.labTCPIPFixedAddress = New System.Windows.Forms.Label()
        Me.labTCPIPAddressMode = New System.Windows.Forms.Label()
        Me.labConnectionMethod = New System.Windows.Forms.Label()
        Me.labLaserIdentification = New System.Windows.Forms.Label()
        Me.labLaserIdentificationSeparator = New System.Windows.Forms.Label()
        Me.panSerialPortSettings = New System.Windows.Forms.Panel()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.lblSerialPort = New System.Windows.Forms.Label()
        Me.nudRS232WatchdogTimeoutPeriod = New System.Windows.Forms.NumericUpDown()
        Me.labRS232WatchdogTimeoutPeriod = New System.Windows.Forms.Label()
        Me.cboRS232Watchdog = New System.Windows.Forms.ComboBox()
        Me.labRS232Watchdog = New System.Windows.Forms.Label()
        Me.labBaudRate = New System.Windows.Forms.Label()
        Me.labSerialPortNumber = New System.Windows.Forms.Label()
        Me.labLaserNetworkIDNumber = New System.Windows.Forms.Label()
        Me.labSettings = New System.Windows.Forms.Label()
        Me.labSettingsSeparator = New System.Windows.Forms.Label()
        Me.tabCommsSettings = New System.Windows.Forms.TabControl()
        Me.tabCommsSettings_TCPIP = New System.Windows.Forms.TabPage()
        Me.tabCommsSettings_RS232 = New System.Windows.Forms.TabPage()
        Me.UpdateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblLaserNumber = New System.Windows.Forms.Label()
        Me.lblConnectionMethod = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.panTCPIPSettings.SuspendLayout()
        CType(Me.nudTCPIPWatchdogTimeoutPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSerialPortSettings.SuspendLayout()
        CType(Me.nudRS232WatchdogTimeoutPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCommsSettings.SuspendLayout()
        Me.tabCommsSettings_TCPIP.SuspendLayout()
        Me.tabCommsSettings_RS232.SuspendLayout()
        Me.SuspendLayout()
        '
        'labConnection
        '
        Me.labConnection.AutoSize = True
        Me.labConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConnection.Location = New System.Drawing.Point(13, 63)
        Me.labConnection.Name = "labConnection"
        Me.labConnection.Size = New System.Drawing.Size(71, 13)
        Me.labConnection.TabIndex = 23
        Me.labConnection.Text = "Connection"
        '
        'labConnectionSeparator
        '
        Me.labConnectionSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labConnectionSeparator.Location = New System.Drawing.Point(6, 70)
        Me.labConnectionSeparator.Name = "labConnectionSeparator"
        Me.labConnectionSeparator.Size = New System.Drawing.Size(231, 2)
        Me.labConnectionSeparator.TabIndex = 24
        '
        'labStatus
        '
        Me.labStatus.AutoSize = True
        Me.labStatus.Location = New System.Drawing.Point(13, 87)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(43, 13)
        Me.labStatus.TabIndex = 27
        Me.labStatus.Text = "Status :"
        '
        'labStatusVal
        '
        Me.labStatusVal.BackColor = System.Drawing.SystemColors.Control
        Me.labStatusVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labStatusVal.Location = New System.Drawing.Point(144, 82)
        Me.labStatusVal.Name = "labStatusVal"
        Me.labStatusVal.Size = New System.Drawing.Size(129, 22)
        Me.labStatusVal.TabIndex = 28
        Me.labStatusVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnClose.Location = New System.Drawing.Point(209, 389)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 29)
        Me.btnClose.TabIndex = 30
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'panTCPIPSettings
        '
        Me.panTCPIPSettings.Controls.Add(Me.txtTCPIPDefaultGatewayVal)
        Me.panTCPIPSettings.Controls.Add(Me.txtTCPIPSubnetMaskVal)
        Me.panTCPIPSettings.Controls.Add(Me.txtTCPIPFixedAddressVal)
        Me.panTCPIPSettings.Controls.Add(Me.nudTCPIPWatchdogTimeoutPeriod)
        Me.panTCPIPSettings.Controls.Add(Me.labTCPIPWatchdogTimeoutPeriod)
        Me.panTCPIPSettings.Controls.Add(Me.cboTCPIPWatchdog)
        Me.panTCPIPSettings.Controls.Add(Me.labTCPIPWatchdog)
        Me.panTCPIPSettings.Controls.Add(Me.cboTCPIPAddressMode)
        Me.panTCPIPSettings.Controls.Add(Me.labTCPIPDefaultGateway)
        Me.panTCPIPSettings.Controls.Add(Me.labTCPIPSubnetMask)
        Me.panTCPIPSettings.Controls.Add(Me.labTCPIPFixedAddress)
        Me.panTCPIPSettings.Controls.Add(Me.labTCPIPAddressMode)
        Me.panTCPIPSettings.Location = New System.Drawing.Point(3, 3)
        Me.panTCPIPSettings.Name = "panTCPIPSettings"
        Me.panTCPIPSettings.Size = New System.Drawing.Size(271, 190)
        Me.panTCPIPSettings.TabIndex = 41
        '
        'txtTCPIPDefaultGatewayVal
        '
        Me.txtTCPIPDefaultGatewayVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.txtTCPIPDefaultGatewayVal.Location = New System.Drawing.Point(137, 78)
        Me.txtTCPIPDefaultGatewayVal.Name = "txtTCPIPDefaultGatewayVal"
        Me.txtTCPIPDefaultGatewayVal.Size = New System.Drawing.Size(129, 20)
        Me.txtTCPIPDefaultGatewayVal.TabIndex = 118
        '
        'txtTCPIPSubnetMaskVal
        '
        Me.txtTCPIPSubnetMaskVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.txtTCPIPSubnetMaskVal.Location = New System.Drawing.Point(137, 54)
        Me.txtTCPIPSubnetMaskVal.Name = "txtTCPIPSubnetMaskVal"
        Me.txtTCPIPSubnetMaskVal.Size = New System.Drawing.Size(129, 20)
        Me.txtTCPIPSubnetMaskVal.TabIndex = 117
        '
        'txtTCPIPFixedAddressVal
        '
        Me.txtTCPIPFixedAddressVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.txtTCPIPFixedAddressVal.Location = New System.Drawing.Point(137, 30)
        Me.txtTCPIPFixedAddressVal.Name = "txtTCPIPFixedAddressVal"
        Me.txtTCPIPFixedAddressVal.Size = New System.Drawing.Size(129, 20)
        Me.txtTCPIPFixedAddressVal.TabIndex = 116
        '
        'nudTCPIPWatchdogTimeoutPeriod
        '
        Me.nudTCPIPWatchdogTimeoutPeriod.ForeColor = System.Drawing.SystemColors.Highlight
        Me.nudTCPIPWatchdogTimeoutPeriod.Location = New System.Drawing.Point(137, 147)
        Me.nudTCPIPWatchdogTimeoutPeriod.Name = "nudTCPIPWatchdogTimeoutPeriod"
        Me.nudTCPIPWatchdogTimeoutPeriod.Size = New System.Drawing.Size(129, 20)
        Me.nudTCPIPWatchdogTimeoutPeriod.TabIndex = 211
        '
        'labTCPIPWatchdogTimeoutPeriod
        '
        Me.labTCPIPWatchdogTimeoutPeriod.AutoSize = True
        Me.labTCPIPWatchdogTimeoutPeriod.BackColor = System.Drawing.SystemColors.Control
        Me.labTCPIPWatchdogTimeoutPeriod.Cursor = System.Windows.Forms.Cursors.Default
        Me.labTCPIPWatchdogTimeoutPeriod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTCPIPWatchdogTimeoutPeriod.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labTCPIPWatchdogTimeoutPeriod.Location = New System.Drawing.Point(5, 151)
        Me.labTCPIPWatchdogTimeoutPeriod.Name = "labTCPIPWatchdogTimeoutPeriod"
        Me.labTCPIPWatchdogTimeoutPeriod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labTCPIPWatchdogTimeoutPeriod.Size = New System.Drawing.Size(83, 14)
        Me.labTCPIPWatchdogTimeoutPeriod.TabIndex = 210
        Me.labTCPIPWatchdogTimeoutPeriod.Text = "Timeout Period :"
        '
        'cboTCPIPWatchdog
        '
        Me.cboTCPIPWatchdog.BackColor = System.Drawing.SystemColors.Window
        Me.cboTCPIPWatchdog.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTCPIPWatchdog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboTCPIPWatchdog.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTCPIPWatchdog.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cboTCPIPWatchdog.Location = New System.Drawing.Point(137, 117)
        Me.cboTCPIPWatchdog.Name = "cboTCPIPWatchdog"
        Me.cboTCPIPWatchdog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTCPIPWatchdog.Size = New System.Drawing.Size(129, 22)
        Me.cboTCPIPWatchdog.TabIndex = 208
        '
        'labTCPIPWatchdog
        '
        Me.labTCPIPWatchdog.AutoSize = True
        Me.labTCPIPWatchdog.BackColor = System.Drawing.SystemColors.Control
        Me.labTCPIPWatchdog.Cursor = System.Windows.Forms.Cursors.Default
        Me.labTCPIPWatchdog.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTCPIPWatchdog.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labTCPIPWatchdog.Location = New System.Drawing.Point(5, 122)
        Me.labTCPIPWatchdog.Name = "labTCPIPWatchdog"
        Me.labTCPIPWatchdog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labTCPIPWatchdog.Size = New System.Drawing.Size(62, 14)
        Me.labTCPIPWatchdog.TabIndex = 209
        Me.labTCPIPWatchdog.Text = "Watchdog :"
        '
        'cboTCPIPAddressMode
        '
        Me.cboTCPIPAddressMode.BackColor = System.Drawing.SystemColors.Window
        Me.cboTCPIPAddressMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTCPIPAddressMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboTCPIPAddressMode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTCPIPAddressMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cboTCPIPAddressMode.Location = New System.Drawing.Point(137, 3)
        Me.cboTCPIPAddressMode.Name = "cboTCPIPAddressMode"
        Me.cboTCPIPAddressMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTCPIPAddressMode.Size = New System.Drawing.Size(129, 22)
        Me.cboTCPIPAddressMode.TabIndex = 207
        '
        'labTCPIPDefaultGateway
        '
        Me.labTCPIPDefaultGateway.AutoSize = True
        Me.labTCPIPDefaultGateway.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTCPIPDefaultGateway.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labTCPIPDefaultGateway.Location = New System.Drawing.Point(4, 83)
        Me.labTCPIPDefaultGateway.Name = "labTCPIPDefaultGateway"
        Me.labTCPIPDefaultGateway.Size = New System.Drawing.Size(86, 13)
        Me.labTCPIPDefaultGateway.TabIndex = 203
        Me.labTCPIPDefaultGateway.Text = "Default Gateway"
        '
        'labTCPIPSubnetMask
        '
        Me.labTCPIPSubnetMask.AutoSize = True
        Me.labTCPIPSubnetMask.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTCPIPSubnetMask.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labTCPIPSubnetMask.Location = New System.Drawing.Point(4, 59)
        Me.labTCPIPSubnetMask.Name = "labTCPIPSubnetMask"
        Me.labTCPIPSubnetMask.Size = New System.Drawing.Size(70, 13)
        Me.labTCPIPSubnetMask.TabIndex = 201
        Me.labTCPIPSubnetMask.Text = "Subnet Mask"
        '
        'labTCPIPFixedAddress
        '
        Me.labTCPIPFixedAddress.AutoSize = True
        Me.labTCPIPFixedAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTCPIPFixedAddress.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labTCPIPFixedAddress.Location = New System.Drawing.Point(4, 35)
        Me.labTCPIPFixedAddress.Name = "labTCPIPFixedAddress"
        Me.labTCPIPFixedAddress.Size = New System.Drawing.Size(58, 13)
        Me.labTCPIPFixedAddress.TabIndex = 199
        Me.labTCPIPFixedAddress.Text = "IP Address"
        '
        'labTCPIPAddressMode
        '
        Me.labTCPIPAddressMode.AutoSize = True
        Me.labTCPIPAddressMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTCPIPAddressMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labTCPIPAddressMode.Location = New System.Drawing.Point(4, 8)
        Me.labTCPIPAddressMode.Name = "labTCPIPAddressMode"
        Me.labTCPIPAddressMode.Size = New System.Drawing.Size(75, 13)
        Me.labTCPIPAddressMode.TabIndex = 197
        Me.labTCPIPAddressMode.Text = "Address Mode"
        '
        'labConnectionMethod
        '
        Me.labConnectionMethod.AutoSize = True
        Me.labConnectionMethod.BackColor = System.Drawing.SystemColors.Control
        Me.labConnectionMethod.Cursor = System.Windows.Forms.Cursors.Default
        Me.labConnectionMethod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConnectionMethod.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labConnectionMethod.Location = New System.Drawing.Point(13, 110)
        Me.labConnectionMethod.Name = "labConnectionMethod"
        Me.labConnectionMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labConnectionMethod.Size = New System.Drawing.Size(48, 14)
        Me.labConnectionMethod.TabIndex = 39
        Me.labConnectionMethod.Text = "Method :"
        '
        'labLaserIdentification
        '
        Me.labLaserIdentification.AutoSize = True
        Me.labLaserIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLaserIdentification.Location = New System.Drawing.Point(13, 9)
        Me.labLaserIdentification.Name = "labLaserIdentification"
        Me.labLaserIdentification.Size = New System.Drawing.Size(116, 13)
        Me.labLaserIdentification.TabIndex = 36
        Me.labLaserIdentification.Text = "Laser Identification"
        '
        'labLaserIdentificationSeparator
        '
        Me.labLaserIdentificationSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labLaserIdentificationSeparator.Location = New System.Drawing.Point(6, 16)
        Me.labLaserIdentificationSeparator.Name = "labLaserIdentificationSeparator"
        Me.labLaserIdentificationSeparator.Size = New System.Drawing.Size(231, 2)
        Me.labLaserIdentificationSeparator.TabIndex = 35
        Me.labLaserIdentificationSeparator.Text = "Label1"
        '
        'panSerialPortSettings
        '
        Me.panSerialPortSettings.BackColor = System.Drawing.SystemColors.Control
        Me.panSerialPortSettings.Controls.Add(Me.lblBaudRate)
        Me.panSerialPortSettings.Controls.Add(Me.lblSerialPort)
        Me.panSerialPortSettings.Controls.Add(Me.nudRS232WatchdogTimeoutPeriod)
        Me.panSerialPortSettings.Controls.Add(Me.labRS232WatchdogTimeoutPeriod)
        Me.panSerialPortSettings.Controls.Add(Me.cboRS232Watchdog)
        Me.panSerialPortSettings.Controls.Add(Me.labRS232Watchdog)
        Me.panSerialPortSettings.Controls.Add(Me.labBaudRate)
        Me.panSerialPortSettings.Controls.Add(Me.labSerialPortNumber)
        Me.panSerialPortSettings.ForeColor = System.Drawing.SystemColors.Highlight
        Me.panSerialPortSettings.Location = New System.Drawing.Point(3, 6)
        Me.panSerialPortSettings.Name = "panSerialPortSettings"
        Me.panSerialPortSettings.Size = New System.Drawing.Size(271, 180)
        Me.panSerialPortSettings.TabIndex = 34
        '
        'lblBaudRate
        '
        Me.lblBaudRate.BackColor = System.Drawing.SystemColors.Control
        Me.lblBaudRate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblBaudRate.Location = New System.Drawing.Point(137, 41)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(129, 22)
        Me.lblBaudRate.TabIndex = 124
        Me.lblBaudRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSerialPort
        '
        Me.lblSerialPort.BackColor = System.Drawing.SystemColors.Control
        Me.lblSerialPort.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSerialPort.Location = New System.Drawing.Point(137, 4)
        Me.lblSerialPort.Name = "lblSerialPort"
        Me.lblSerialPort.Size = New System.Drawing.Size(129, 22)
        Me.lblSerialPort.TabIndex = 121
        Me.lblSerialPort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudRS232WatchdogTimeoutPeriod
        '
        Me.nudRS232WatchdogTimeoutPeriod.ForeColor = System.Drawing.SystemColors.Highlight
        Me.nudRS232WatchdogTimeoutPeriod.Location = New System.Drawing.Point(140, 114)
        Me.nudRS232WatchdogTimeoutPeriod.Name = "nudRS232WatchdogTimeoutPeriod"
        Me.nudRS232WatchdogTimeoutPeriod.Size = New System.Drawing.Size(126, 20)
        Me.nudRS232WatchdogTimeoutPeriod.TabIndex = 123
        '
        'labRS232WatchdogTimeoutPeriod
        '
        Me.labRS232WatchdogTimeoutPeriod.AutoSize = True
        Me.labRS232WatchdogTimeoutPeriod.BackColor = System.Drawing.SystemColors.Control
        Me.labRS232WatchdogTimeoutPeriod.Cursor = System.Windows.Forms.Cursors.Default
        Me.labRS232WatchdogTimeoutPeriod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRS232WatchdogTimeoutPeriod.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labRS232WatchdogTimeoutPeriod.Location = New System.Drawing.Point(4, 116)
        Me.labRS232WatchdogTimeoutPeriod.Name = "labRS232WatchdogTimeoutPeriod"
        Me.labRS232WatchdogTimeoutPeriod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labRS232WatchdogTimeoutPeriod.Size = New System.Drawing.Size(83, 14)
        Me.labRS232WatchdogTimeoutPeriod.TabIndex = 122
        Me.labRS232WatchdogTimeoutPeriod.Text = "Timeout Period :"
        '
        'cboRS232Watchdog
        '
        Me.cboRS232Watchdog.BackColor = System.Drawing.SystemColors.Window
        Me.cboRS232Watchdog.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRS232Watchdog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboRS232Watchdog.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRS232Watchdog.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cboRS232Watchdog.Location = New System.Drawing.Point(140, 80)
        Me.cboRS232Watchdog.Name = "cboRS232Watchdog"
        Me.cboRS232Watchdog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRS232Watchdog.Size = New System.Drawing.Size(126, 22)
        Me.cboRS232Watchdog.TabIndex = 120
        '
        'labRS232Watchdog
        '
        Me.labRS232Watchdog.AutoSize = True
        Me.labRS232Watchdog.BackColor = System.Drawing.SystemColors.Control
        Me.labRS232Watchdog.Cursor = System.Windows.Forms.Cursors.Default
        Me.labRS232Watchdog.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRS232Watchdog.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labRS232Watchdog.Location = New System.Drawing.Point(4, 83)
        Me.labRS232Watchdog.Name = "labRS232Watchdog"
        Me.labRS232Watchdog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labRS232Watchdog.Size = New System.Drawing.Size(62, 14)
        Me.labRS232Watchdog.TabIndex = 121
        Me.labRS232Watchdog.Text = "Watchdog :"
        '
        'labBaudRate
        '
        Me.labBaudRate.AutoSize = True
        Me.labBaudRate.BackColor = System.Drawing.SystemColors.Control
        Me.labBaudRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.labBaudRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBaudRate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labBaudRate.Location = New System.Drawing.Point(4, 45)
        Me.labBaudRate.Name = "labBaudRate"
        Me.labBaudRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labBaudRate.Size = New System.Drawing.Size(63, 14)
        Me.labBaudRate.TabIndex = 21
        Me.labBaudRate.Text = "Baud Rate :"
        '
        'labSerialPortNumber
        '
        Me.labSerialPortNumber.AutoSize = True
        Me.labSerialPortNumber.BackColor = System.Drawing.SystemColors.Control
        Me.labSerialPortNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.labSerialPortNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSerialPortNumber.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labSerialPortNumber.Location = New System.Drawing.Point(4, 8)
        Me.labSerialPortNumber.Name = "labSerialPortNumber"
        Me.labSerialPortNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labSerialPortNumber.Size = New System.Drawing.Size(72, 14)
        Me.labSerialPortNumber.TabIndex = 19
        Me.labSerialPortNumber.Text = "Port Number :"
        '
        'labLaserNetworkIDNumber
        '
        Me.labLaserNetworkIDNumber.AutoSize = True
        Me.labLaserNetworkIDNumber.BackColor = System.Drawing.SystemColors.Control
        Me.labLaserNetworkIDNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.labLaserNetworkIDNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLaserNetworkIDNumber.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labLaserNetworkIDNumber.Location = New System.Drawing.Point(13, 36)
        Me.labLaserNetworkIDNumber.Name = "labLaserNetworkIDNumber"
        Me.labLaserNetworkIDNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labLaserNetworkIDNumber.Size = New System.Drawing.Size(81, 14)
        Me.labLaserNetworkIDNumber.TabIndex = 32
        Me.labLaserNetworkIDNumber.Text = "Laser Number :"
        '
        'labSettings
        '
        Me.labSettings.AutoSize = True
        Me.labSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSettings.Location = New System.Drawing.Point(13, 137)
        Me.labSettings.Name = "labSettings"
        Me.labSettings.Size = New System.Drawing.Size(53, 13)
        Me.labSettings.TabIndex = 116
        Me.labSettings.Text = "Settings"
        '
        'labSettingsSeparator
        '
        Me.labSettingsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labSettingsSeparator.Location = New System.Drawing.Point(6, 144)
        Me.labSettingsSeparator.Name = "labSettingsSeparator"
        Me.labSettingsSeparator.Size = New System.Drawing.Size(231, 2)
        Me.labSettingsSeparator.TabIndex = 117
        '
        'tabCommsSettings
        '
        Me.tabCommsSettings.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabCommsSettings.Controls.Add(Me.tabCommsSettings_TCPIP)
        Me.tabCommsSettings.Controls.Add(Me.tabCommsSettings_RS232)
        Me.tabCommsSettings.Location = New System.Drawing.Point(0, 158)
        Me.tabCommsSettings.Name = "tabCommsSettings"
        Me.tabCommsSettings.SelectedIndex = 0
        Me.tabCommsSettings.Size = New System.Drawing.Size(288, 229)
        Me.tabCommsSettings.TabIndex = 118
        '
        'tabCommsSettings_TCPIP
        '
        Me.tabCommsSettings_TCPIP.Controls.Add(Me.panTCPIPSettings)
        Me.tabCommsSettings_TCPIP.Location = New System.Drawing.Point(4, 25)
        Me.tabCommsSettings_TCPIP.Name = "tabCommsSettings_TCPIP"
        Me.tabCommsSettings_TCPIP.Size = New System.Drawing.Size(280, 200)
        Me.tabCommsSettings_TCPIP.TabIndex = 2
        Me.tabCommsSettings_TCPIP.Text = "Ethernet"
        Me.tabCommsSettings_TCPIP.UseVisualStyleBackColor = True
        '
        'tabCommsSettings_RS232
        '
        Me.tabCommsSettings_RS232.Controls.Add(Me.panSerialPortSettings)
        Me.tabCommsSettings_RS232.Location = New System.Drawing.Point(4, 25)
        Me.tabCommsSettings_RS232.Name = "tabCommsSettings_RS232"
        Me.tabCommsSettings_RS232.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCommsSettings_RS232.Size = New System.Drawing.Size(280, 200)
        Me.tabCommsSettings_RS232.TabIndex = 0
        Me.tabCommsSettings_RS232.Text = "RS232"
        Me.tabCommsSettings_RS232.UseVisualStyleBackColor = True
        '
        'UpdateTimer
        '
        Me.UpdateTimer.Interval = 2000
        '
        'lblLaserNumber
        '
        Me.lblLaserNumber.Location = New System.Drawing.Point(144, 31)
        Me.lblLaserNumber.Name = "lblLaserNumber"
        Me.lblLaserNumber.Size = New System.Drawing.Size(129, 23)
        Me.lblLaserNumber.TabIndex = 119
        Me.lblLaserNumber.Text = "1"
        Me.lblLaserNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConnectionMethod
        '
        Me.lblConnectionMethod.BackColor = System.Drawing.SystemColors.Control
        Me.lblConnectionMethod.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblConnectionMethod.Location = New System.Drawing.Point(144, 106)
        Me.lblConnectionMethod.Name = "lblConnectionMethod"
        Me.lblConnectionMethod.Size = New System.Drawing.Size(129, 22)
        Me.lblConnectionMethod.TabIndex = 120
        Me.lblConnectionMethod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRefresh
        '
        Me.btnRefresh.AutoSize = True
        Me.btnRefresh.Image = My.Resources.Resources.reload_22_222
        Me.btnRefresh.Location = New System.Drawing.Point(256, 1)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(28, 28)
        Me.btnRefresh.TabIndex = 121
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'frmLaserConnection
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(290, 434)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.lblConnectionMethod)
        Me.Controls.Add(Me.lblLaserNumber)
        Me.Controls.Add(Me.tabCommsSettings)
        Me.Controls.Add(Me.labSettings)
        Me.Controls.Add(Me.labSettingsSeparator)
        Me.Controls.Add(Me.labConnectionMethod)
        Me.Controls.Add(Me.labLaserIdentification)
        Me.Controls.Add(Me.labLaserIdentificationSeparator)
        Me.Controls.Add(Me.labLaserNetworkIDNumber)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.labStatusVal)
        Me.Controls.Add(Me.labStatus)
        Me.Controls.Add(Me.labConnection)
        Me.Controls.Add(Me.labConnectionSeparator)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLaserConnection"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Laser Connection"
        Me.panTCPIPSettings.ResumeLayout(False)
        Me.panTCPIPSettings.PerformLayout()
        CType(Me.nudTCPIPWatchdogTimeoutPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSerialPortSettings.ResumeLayout(False)
        Me.panSerialPortSettings.PerformLayout()
        CType(Me.nudRS232WatchdogTimeoutPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCommsSettings.ResumeLayout(False)
        Me.tabCommsSettings_TCPIP.ResumeLayout(False)
        Me.tabCommsSettings_RS232.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labConnection As System.Windows.Forms.Label
    Friend WithEvents labConnectionSeparator As System.Windows.Forms.Label
    Friend WithEvents labStatus As System.Windows.Forms.Label
    Friend WithEvents labStatusVal As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents panTCPIPSettings As System.Windows.Forms.Panel
    Public WithEvents labConnectionMethod As System.Windows.Forms.Label
    Friend WithEvents labLaserIdentification As System.Windows.Forms.Label
    Friend WithEvents labLaserIdentificationSeparator As System.Windows.Forms.Label
    Friend WithEvents panSerialPortSettings As System.Windows.Forms.Panel
    Public WithEvents labBaudRate As System.Windows.Forms.Label
    Public WithEvents labSerialPortNumber As System.Windows.Forms.Label
    Public WithEvents labLaserNetworkIDNumber As System.Windows.Forms.Label
    Friend WithEvents nudRS232WatchdogTimeoutPeriod As System.Windows.Forms.NumericUpDown
    Public WithEvents labRS232WatchdogTimeoutPeriod As System.Windows.Forms.Label
    Public WithEvents cboRS232Watchdog As System.Windows.Forms.ComboBox
    Public WithEvents labRS232Watchdog As System.Windows.Forms.Label
    Friend WithEvents labTCPIPDefaultGateway As System.Windows.Forms.Label
    Friend WithEvents labTCPIPSubnetMask As System.Windows.Forms.Label
    Friend WithEvents labTCPIPFixedAddress As System.Windows.Forms.Label
    Friend WithEvents labTCPIPAddressMode As System.Windows.Forms.Label
    Public WithEvents cboTCPIPAddressMode As System.Windows.Forms.ComboBox
    Friend WithEvents nudTCPIPWatchdogTimeoutPeriod As System.Windows.Forms.NumericUpDown
    Public WithEvents labTCPIPWatchdogTimeoutPeriod As System.Windows.Forms.Label
    Public WithEvents cboTCPIPWatchdog As System.Windows.Forms.ComboBox
    Public WithEvents labTCPIPWatchdog As System.Windows.Forms.Label
    Friend WithEvents txtTCPIPDefaultGatewayVal As System.Windows.Forms.TextBox
    Friend WithEvents txtTCPIPSubnetMaskVal As System.Windows.Forms.TextBox
    Friend WithEvents txtTCPIPFixedAddressVal As System.Windows.Forms.TextBox
    Friend WithEvents labSettings As System.Windows.Forms.Label
    Friend WithEvents labSettingsSeparator As System.Windows.Forms.Label
    Friend WithEvents tabCommsSettings As System.Windows.Forms.TabControl
    Friend WithEvents tabCommsSettings_RS232 As System.Windows.Forms.TabPage
    Friend WithEvents tabCommsSettings_TCPIP As System.Windows.Forms.TabPage
    Friend WithEvents UpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents lblLaserNumber As System.Windows.Forms.Label
    Friend WithEvents lblConnectionMethod As System.Windows.Forms.Label
    Friend WithEvents lblSerialPort As System.Windows.Forms.Label
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
End Class
