<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommunicationsSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommunicationsSettings))
        Me.cboLaserNetworkIDNumber = New System.Windows.Forms.ComboBox()
        Me.labLaserNetworkIDNumber = New System.Windows.Forms.Label()
        Me.cboLaserConnectionMethod = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.panSerialPortSettings = New System.Windows.Forms.Panel()
        Me.nudRS232WatchdogTimeoutPeriod = New System.Windows.Forms.NumericUpDown()
        Me.labRS232WatchdogTimeoutPeriod = New System.Windows.Forms.Label()
        Me.cboRS232Watchdog = New System.Windows.Forms.ComboBox()
        Me.labRS232Watchdog = New System.Windows.Forms.Label()
        Me.cboBaudRate = New System.Windows.Forms.ComboBox()
        Me.labBaudRate = New System.Windows.Forms.Label()
        Me.cboSerialPortNumber = New System.Windows.Forms.ComboBox()
        Me.labSerialPortNumber = New System.Windows.Forms.Label()
        Me.labLaserIdentificationSeparator = New System.Windows.Forms.Label()
        Me.labLaserIdentification = New System.Windows.Forms.Label()
        Me.labConnection = New System.Windows.Forms.Label()
        Me.labConnectionSeparator = New System.Windows.Forms.Label()
        Me.labConnectionMethod = New System.Windows.Forms.Label()
        Me.panTCPIPSettings = New System.Windows.Forms.Panel()
        Me.nudTCPIPWatchdogTimeoutPeriod = New System.Windows.Forms.NumericUpDown()
        Me.labTCPIPWatchdogTimeoutPeriod = New System.Windows.Forms.Label()
        Me.cboTCPIPWatchdog = New System.Windows.Forms.ComboBox()
        Me.labTCPIPWatchdog = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.mxTextBxIPDefault4 = New System.Windows.Forms.MaskedTextBox()
        Me.mxTextBxIPDefault3 = New System.Windows.Forms.MaskedTextBox()
        Me.mxTextBxIPDefault2 = New System.Windows.Forms.MaskedTextBox()
        Me.mxTextBxIPDefault1 = New System.Windows.Forms.MaskedTextBox()
        Me.labTCPIPAddressMode = New System.Windows.Forms.Label()
        Me.cboTCPIPAddressMode = New System.Windows.Forms.ComboBox()
        Me.btnSetEthernetValues = New System.Windows.Forms.Button()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.mxTextBxPortNumber = New System.Windows.Forms.MaskedTextBox()
        Me.lblMask = New System.Windows.Forms.Label()
        Me.lbdot6 = New System.Windows.Forms.Label()
        Me.lbdot5 = New System.Windows.Forms.Label()
        Me.lbdot4 = New System.Windows.Forms.Label()
        Me.mxTextBxMask4 = New System.Windows.Forms.MaskedTextBox()
        Me.mxTextBxMask3 = New System.Windows.Forms.MaskedTextBox()
        Me.mxTextBxMask2 = New System.Windows.Forms.MaskedTextBox()
        Me.mxTextBxMask1 = New System.Windows.Forms.MaskedTextBox()
        Me.lblIPAddress = New System.Windows.Forms.Label()
        Me.lbdot3 = New System.Windows.Forms.Label()
        Me.lbdot2 = New System.Windows.Forms.Label()
        Me.lbdot1 = New System.Windows.Forms.Label()
        Me.mxTextBxIPAddress4 = New System.Windows.Forms.MaskedTextBox()
        Me.mxTextBxIPAddress3 = New System.Windows.Forms.MaskedTextBox()
        Me.mxTextBxIPAddress2 = New System.Windows.Forms.MaskedTextBox()
        Me.mxTextBxIPAddress1 = New System.Windows.Forms.MaskedTextBox()
        Me.tmrSetEthernetConfig = New System.Windows.Forms.Timer(Me.components)
        Me.panSerialPortSettings.SuspendLayout()
        CType(Me.nudRS232WatchdogTimeoutPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTCPIPSettings.SuspendLayout()
        CType(Me.nudTCPIPWatchdogTimeoutPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboLaserNetworkIDNumber
        '
        Me.cboLaserNetworkIDNumber.BackColor = System.Drawing.SystemColors.Window
        Me.cboLaserNetworkIDNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLaserNetworkIDNumber.DropDownHeight = 72
        Me.cboLaserNetworkIDNumber.Enabled = False
        Me.cboLaserNetworkIDNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLaserNetworkIDNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLaserNetworkIDNumber.IntegralHeight = False
        Me.cboLaserNetworkIDNumber.Location = New System.Drawing.Point(206, 36)
        Me.cboLaserNetworkIDNumber.MaxDropDownItems = 5
        Me.cboLaserNetworkIDNumber.Name = "cboLaserNetworkIDNumber"
        Me.cboLaserNetworkIDNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLaserNetworkIDNumber.Size = New System.Drawing.Size(64, 24)
        Me.cboLaserNetworkIDNumber.TabIndex = 9
        '
        'labLaserNetworkIDNumber
        '
        Me.labLaserNetworkIDNumber.AutoSize = True
        Me.labLaserNetworkIDNumber.BackColor = System.Drawing.SystemColors.Control
        Me.labLaserNetworkIDNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.labLaserNetworkIDNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLaserNetworkIDNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labLaserNetworkIDNumber.Location = New System.Drawing.Point(15, 36)
        Me.labLaserNetworkIDNumber.Name = "labLaserNetworkIDNumber"
        Me.labLaserNetworkIDNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labLaserNetworkIDNumber.Size = New System.Drawing.Size(99, 16)
        Me.labLaserNetworkIDNumber.TabIndex = 10
        Me.labLaserNetworkIDNumber.Text = "Laser Number :"
        '
        'cboLaserConnectionMethod
        '
        Me.cboLaserConnectionMethod.BackColor = System.Drawing.SystemColors.Window
        Me.cboLaserConnectionMethod.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLaserConnectionMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLaserConnectionMethod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLaserConnectionMethod.Location = New System.Drawing.Point(102, 93)
        Me.cboLaserConnectionMethod.Name = "cboLaserConnectionMethod"
        Me.cboLaserConnectionMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLaserConnectionMethod.Size = New System.Drawing.Size(168, 24)
        Me.cboLaserConnectionMethod.TabIndex = 15
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(96, 487)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 27)
        Me.btnOK.TabIndex = 18
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'panSerialPortSettings
        '
        Me.panSerialPortSettings.Controls.Add(Me.nudRS232WatchdogTimeoutPeriod)
        Me.panSerialPortSettings.Controls.Add(Me.labRS232WatchdogTimeoutPeriod)
        Me.panSerialPortSettings.Controls.Add(Me.cboRS232Watchdog)
        Me.panSerialPortSettings.Controls.Add(Me.labRS232Watchdog)
        Me.panSerialPortSettings.Controls.Add(Me.cboBaudRate)
        Me.panSerialPortSettings.Controls.Add(Me.labBaudRate)
        Me.panSerialPortSettings.Controls.Add(Me.cboSerialPortNumber)
        Me.panSerialPortSettings.Controls.Add(Me.labSerialPortNumber)
        Me.panSerialPortSettings.Location = New System.Drawing.Point(14, 140)
        Me.panSerialPortSettings.Name = "panSerialPortSettings"
        Me.panSerialPortSettings.Size = New System.Drawing.Size(269, 196)
        Me.panSerialPortSettings.TabIndex = 20
        '
        'nudRS232WatchdogTimeoutPeriod
        '
        Me.nudRS232WatchdogTimeoutPeriod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudRS232WatchdogTimeoutPeriod.Location = New System.Drawing.Point(144, 121)
        Me.nudRS232WatchdogTimeoutPeriod.Name = "nudRS232WatchdogTimeoutPeriod"
        Me.nudRS232WatchdogTimeoutPeriod.Size = New System.Drawing.Size(112, 22)
        Me.nudRS232WatchdogTimeoutPeriod.TabIndex = 127
        Me.nudRS232WatchdogTimeoutPeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labRS232WatchdogTimeoutPeriod
        '
        Me.labRS232WatchdogTimeoutPeriod.AutoSize = True
        Me.labRS232WatchdogTimeoutPeriod.BackColor = System.Drawing.SystemColors.Control
        Me.labRS232WatchdogTimeoutPeriod.Cursor = System.Windows.Forms.Cursors.Default
        Me.labRS232WatchdogTimeoutPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.labRS232WatchdogTimeoutPeriod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labRS232WatchdogTimeoutPeriod.Location = New System.Drawing.Point(2, 123)
        Me.labRS232WatchdogTimeoutPeriod.Name = "labRS232WatchdogTimeoutPeriod"
        Me.labRS232WatchdogTimeoutPeriod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labRS232WatchdogTimeoutPeriod.Size = New System.Drawing.Size(106, 16)
        Me.labRS232WatchdogTimeoutPeriod.TabIndex = 126
        Me.labRS232WatchdogTimeoutPeriod.Text = "Timeout Period :"
        '
        'cboRS232Watchdog
        '
        Me.cboRS232Watchdog.BackColor = System.Drawing.SystemColors.Window
        Me.cboRS232Watchdog.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRS232Watchdog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboRS232Watchdog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRS232Watchdog.Location = New System.Drawing.Point(144, 84)
        Me.cboRS232Watchdog.Name = "cboRS232Watchdog"
        Me.cboRS232Watchdog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRS232Watchdog.Size = New System.Drawing.Size(112, 24)
        Me.cboRS232Watchdog.TabIndex = 124
        '
        'labRS232Watchdog
        '
        Me.labRS232Watchdog.AutoSize = True
        Me.labRS232Watchdog.BackColor = System.Drawing.SystemColors.Control
        Me.labRS232Watchdog.Cursor = System.Windows.Forms.Cursors.Default
        Me.labRS232Watchdog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.labRS232Watchdog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labRS232Watchdog.Location = New System.Drawing.Point(2, 87)
        Me.labRS232Watchdog.Name = "labRS232Watchdog"
        Me.labRS232Watchdog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labRS232Watchdog.Size = New System.Drawing.Size(76, 16)
        Me.labRS232Watchdog.TabIndex = 125
        Me.labRS232Watchdog.Text = "Watchdog :"
        '
        'cboBaudRate
        '
        Me.cboBaudRate.BackColor = System.Drawing.SystemColors.Window
        Me.cboBaudRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBaudRate.Enabled = False
        Me.cboBaudRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBaudRate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBaudRate.Location = New System.Drawing.Point(144, 47)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBaudRate.Size = New System.Drawing.Size(112, 24)
        Me.cboBaudRate.TabIndex = 20
        '
        'labBaudRate
        '
        Me.labBaudRate.AutoSize = True
        Me.labBaudRate.BackColor = System.Drawing.SystemColors.Control
        Me.labBaudRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.labBaudRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBaudRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labBaudRate.Location = New System.Drawing.Point(2, 50)
        Me.labBaudRate.Name = "labBaudRate"
        Me.labBaudRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labBaudRate.Size = New System.Drawing.Size(78, 16)
        Me.labBaudRate.TabIndex = 21
        Me.labBaudRate.Text = "Baud Rate :"
        '
        'cboSerialPortNumber
        '
        Me.cboSerialPortNumber.BackColor = System.Drawing.SystemColors.Window
        Me.cboSerialPortNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSerialPortNumber.DropDownHeight = 75
        Me.cboSerialPortNumber.Enabled = False
        Me.cboSerialPortNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSerialPortNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSerialPortNumber.IntegralHeight = False
        Me.cboSerialPortNumber.ItemHeight = 16
        Me.cboSerialPortNumber.Location = New System.Drawing.Point(144, 9)
        Me.cboSerialPortNumber.MaxDropDownItems = 5
        Me.cboSerialPortNumber.Name = "cboSerialPortNumber"
        Me.cboSerialPortNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSerialPortNumber.Size = New System.Drawing.Size(112, 24)
        Me.cboSerialPortNumber.TabIndex = 18
        '
        'labSerialPortNumber
        '
        Me.labSerialPortNumber.AutoSize = True
        Me.labSerialPortNumber.BackColor = System.Drawing.SystemColors.Control
        Me.labSerialPortNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.labSerialPortNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSerialPortNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labSerialPortNumber.Location = New System.Drawing.Point(2, 13)
        Me.labSerialPortNumber.Name = "labSerialPortNumber"
        Me.labSerialPortNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labSerialPortNumber.Size = New System.Drawing.Size(89, 16)
        Me.labSerialPortNumber.TabIndex = 19
        Me.labSerialPortNumber.Text = "Port Number :"
        '
        'labLaserIdentificationSeparator
        '
        Me.labLaserIdentificationSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labLaserIdentificationSeparator.Location = New System.Drawing.Point(8, 17)
        Me.labLaserIdentificationSeparator.Name = "labLaserIdentificationSeparator"
        Me.labLaserIdentificationSeparator.Size = New System.Drawing.Size(225, 2)
        Me.labLaserIdentificationSeparator.TabIndex = 21
        Me.labLaserIdentificationSeparator.Text = "Label1"
        '
        'labLaserIdentification
        '
        Me.labLaserIdentification.AutoSize = True
        Me.labLaserIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLaserIdentification.Location = New System.Drawing.Point(15, 10)
        Me.labLaserIdentification.Name = "labLaserIdentification"
        Me.labLaserIdentification.Size = New System.Drawing.Size(139, 16)
        Me.labLaserIdentification.TabIndex = 22
        Me.labLaserIdentification.Text = "Laser Identification"
        '
        'labConnection
        '
        Me.labConnection.AutoSize = True
        Me.labConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConnection.Location = New System.Drawing.Point(15, 68)
        Me.labConnection.Name = "labConnection"
        Me.labConnection.Size = New System.Drawing.Size(85, 16)
        Me.labConnection.TabIndex = 24
        Me.labConnection.Text = "Connection"
        '
        'labConnectionSeparator
        '
        Me.labConnectionSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labConnectionSeparator.Location = New System.Drawing.Point(9, 75)
        Me.labConnectionSeparator.Name = "labConnectionSeparator"
        Me.labConnectionSeparator.Size = New System.Drawing.Size(225, 2)
        Me.labConnectionSeparator.TabIndex = 23
        Me.labConnectionSeparator.Text = "Label1"
        '
        'labConnectionMethod
        '
        Me.labConnectionMethod.AutoSize = True
        Me.labConnectionMethod.BackColor = System.Drawing.SystemColors.Control
        Me.labConnectionMethod.Cursor = System.Windows.Forms.Cursors.Default
        Me.labConnectionMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConnectionMethod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labConnectionMethod.Location = New System.Drawing.Point(16, 96)
        Me.labConnectionMethod.Name = "labConnectionMethod"
        Me.labConnectionMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labConnectionMethod.Size = New System.Drawing.Size(59, 16)
        Me.labConnectionMethod.TabIndex = 25
        Me.labConnectionMethod.Text = "Method :"
        '
        'panTCPIPSettings
        '
        Me.panTCPIPSettings.Controls.Add(Me.nudTCPIPWatchdogTimeoutPeriod)
        Me.panTCPIPSettings.Controls.Add(Me.labTCPIPWatchdogTimeoutPeriod)
        Me.panTCPIPSettings.Controls.Add(Me.cboTCPIPWatchdog)
        Me.panTCPIPSettings.Controls.Add(Me.labTCPIPWatchdog)
        Me.panTCPIPSettings.Controls.Add(Me.Label2)
        Me.panTCPIPSettings.Controls.Add(Me.Label5)
        Me.panTCPIPSettings.Controls.Add(Me.Label6)
        Me.panTCPIPSettings.Controls.Add(Me.Label7)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxIPDefault4)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxIPDefault3)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxIPDefault2)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxIPDefault1)
        Me.panTCPIPSettings.Controls.Add(Me.labTCPIPAddressMode)
        Me.panTCPIPSettings.Controls.Add(Me.cboTCPIPAddressMode)
        Me.panTCPIPSettings.Controls.Add(Me.btnSetEthernetValues)
        Me.panTCPIPSettings.Controls.Add(Me.lblPort)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxPortNumber)
        Me.panTCPIPSettings.Controls.Add(Me.lblMask)
        Me.panTCPIPSettings.Controls.Add(Me.lbdot6)
        Me.panTCPIPSettings.Controls.Add(Me.lbdot5)
        Me.panTCPIPSettings.Controls.Add(Me.lbdot4)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxMask4)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxMask3)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxMask2)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxMask1)
        Me.panTCPIPSettings.Controls.Add(Me.lblIPAddress)
        Me.panTCPIPSettings.Controls.Add(Me.lbdot3)
        Me.panTCPIPSettings.Controls.Add(Me.lbdot2)
        Me.panTCPIPSettings.Controls.Add(Me.lbdot1)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxIPAddress4)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxIPAddress3)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxIPAddress2)
        Me.panTCPIPSettings.Controls.Add(Me.mxTextBxIPAddress1)
        Me.panTCPIPSettings.Location = New System.Drawing.Point(12, 133)
        Me.panTCPIPSettings.Name = "panTCPIPSettings"
        Me.panTCPIPSettings.Size = New System.Drawing.Size(271, 348)
        Me.panTCPIPSettings.TabIndex = 27
        '
        'nudTCPIPWatchdogTimeoutPeriod
        '
        Me.nudTCPIPWatchdogTimeoutPeriod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudTCPIPWatchdogTimeoutPeriod.Location = New System.Drawing.Point(183, 307)
        Me.nudTCPIPWatchdogTimeoutPeriod.Name = "nudTCPIPWatchdogTimeoutPeriod"
        Me.nudTCPIPWatchdogTimeoutPeriod.Size = New System.Drawing.Size(75, 22)
        Me.nudTCPIPWatchdogTimeoutPeriod.TabIndex = 220
        Me.nudTCPIPWatchdogTimeoutPeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labTCPIPWatchdogTimeoutPeriod
        '
        Me.labTCPIPWatchdogTimeoutPeriod.AutoSize = True
        Me.labTCPIPWatchdogTimeoutPeriod.BackColor = System.Drawing.SystemColors.Control
        Me.labTCPIPWatchdogTimeoutPeriod.Cursor = System.Windows.Forms.Cursors.Default
        Me.labTCPIPWatchdogTimeoutPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.labTCPIPWatchdogTimeoutPeriod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labTCPIPWatchdogTimeoutPeriod.Location = New System.Drawing.Point(4, 310)
        Me.labTCPIPWatchdogTimeoutPeriod.Name = "labTCPIPWatchdogTimeoutPeriod"
        Me.labTCPIPWatchdogTimeoutPeriod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labTCPIPWatchdogTimeoutPeriod.Size = New System.Drawing.Size(100, 16)
        Me.labTCPIPWatchdogTimeoutPeriod.TabIndex = 219
        Me.labTCPIPWatchdogTimeoutPeriod.Text = "Timeout Period"
        '
        'cboTCPIPWatchdog
        '
        Me.cboTCPIPWatchdog.BackColor = System.Drawing.SystemColors.Window
        Me.cboTCPIPWatchdog.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTCPIPWatchdog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboTCPIPWatchdog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTCPIPWatchdog.Location = New System.Drawing.Point(114, 272)
        Me.cboTCPIPWatchdog.Name = "cboTCPIPWatchdog"
        Me.cboTCPIPWatchdog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTCPIPWatchdog.Size = New System.Drawing.Size(144, 24)
        Me.cboTCPIPWatchdog.TabIndex = 217
        '
        'labTCPIPWatchdog
        '
        Me.labTCPIPWatchdog.AutoSize = True
        Me.labTCPIPWatchdog.BackColor = System.Drawing.SystemColors.Control
        Me.labTCPIPWatchdog.Cursor = System.Windows.Forms.Cursors.Default
        Me.labTCPIPWatchdog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.labTCPIPWatchdog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labTCPIPWatchdog.Location = New System.Drawing.Point(4, 275)
        Me.labTCPIPWatchdog.Name = "labTCPIPWatchdog"
        Me.labTCPIPWatchdog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labTCPIPWatchdog.Size = New System.Drawing.Size(70, 16)
        Me.labTCPIPWatchdog.TabIndex = 218
        Me.labTCPIPWatchdog.Text = "Watchdog"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 16)
        Me.Label2.TabIndex = 216
        Me.Label2.Text = "Default Gateway"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(199, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 24)
        Me.Label5.TabIndex = 215
        Me.Label5.Text = "."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(139, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 24)
        Me.Label6.TabIndex = 214
        Me.Label6.Text = "."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(73, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 24)
        Me.Label7.TabIndex = 213
        Me.Label7.Text = "."
        '
        'mxTextBxIPDefault4
        '
        Me.mxTextBxIPDefault4.AllowPromptAsInput = False
        Me.mxTextBxIPDefault4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxIPDefault4.HidePromptOnLeave = True
        Me.mxTextBxIPDefault4.HideSelection = False
        Me.mxTextBxIPDefault4.Location = New System.Drawing.Point(218, 77)
        Me.mxTextBxIPDefault4.Mask = "000"
        Me.mxTextBxIPDefault4.Name = "mxTextBxIPDefault4"
        Me.mxTextBxIPDefault4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxIPDefault4.ResetOnPrompt = False
        Me.mxTextBxIPDefault4.Size = New System.Drawing.Size(40, 22)
        Me.mxTextBxIPDefault4.TabIndex = 212
        Me.mxTextBxIPDefault4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxIPDefault4.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mxTextBxIPDefault3
        '
        Me.mxTextBxIPDefault3.AllowPromptAsInput = False
        Me.mxTextBxIPDefault3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxIPDefault3.HidePromptOnLeave = True
        Me.mxTextBxIPDefault3.HideSelection = False
        Me.mxTextBxIPDefault3.Location = New System.Drawing.Point(159, 78)
        Me.mxTextBxIPDefault3.Mask = "000"
        Me.mxTextBxIPDefault3.Name = "mxTextBxIPDefault3"
        Me.mxTextBxIPDefault3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxIPDefault3.ResetOnPrompt = False
        Me.mxTextBxIPDefault3.Size = New System.Drawing.Size(40, 22)
        Me.mxTextBxIPDefault3.TabIndex = 211
        Me.mxTextBxIPDefault3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxIPDefault3.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mxTextBxIPDefault2
        '
        Me.mxTextBxIPDefault2.AllowPromptAsInput = False
        Me.mxTextBxIPDefault2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxIPDefault2.HidePromptOnLeave = True
        Me.mxTextBxIPDefault2.HideSelection = False
        Me.mxTextBxIPDefault2.Location = New System.Drawing.Point(94, 78)
        Me.mxTextBxIPDefault2.Mask = "000"
        Me.mxTextBxIPDefault2.Name = "mxTextBxIPDefault2"
        Me.mxTextBxIPDefault2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxIPDefault2.ResetOnPrompt = False
        Me.mxTextBxIPDefault2.Size = New System.Drawing.Size(40, 22)
        Me.mxTextBxIPDefault2.TabIndex = 210
        Me.mxTextBxIPDefault2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxIPDefault2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mxTextBxIPDefault1
        '
        Me.mxTextBxIPDefault1.AllowPromptAsInput = False
        Me.mxTextBxIPDefault1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxIPDefault1.HidePromptOnLeave = True
        Me.mxTextBxIPDefault1.HideSelection = False
        Me.mxTextBxIPDefault1.Location = New System.Drawing.Point(32, 78)
        Me.mxTextBxIPDefault1.Mask = "000"
        Me.mxTextBxIPDefault1.Name = "mxTextBxIPDefault1"
        Me.mxTextBxIPDefault1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxIPDefault1.ResetOnPrompt = False
        Me.mxTextBxIPDefault1.Size = New System.Drawing.Size(40, 22)
        Me.mxTextBxIPDefault1.TabIndex = 209
        Me.mxTextBxIPDefault1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxIPDefault1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'labTCPIPAddressMode
        '
        Me.labTCPIPAddressMode.AutoSize = True
        Me.labTCPIPAddressMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTCPIPAddressMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labTCPIPAddressMode.Location = New System.Drawing.Point(4, 186)
        Me.labTCPIPAddressMode.Name = "labTCPIPAddressMode"
        Me.labTCPIPAddressMode.Size = New System.Drawing.Size(97, 16)
        Me.labTCPIPAddressMode.TabIndex = 198
        Me.labTCPIPAddressMode.Text = "Address Mode"
        '
        'cboTCPIPAddressMode
        '
        Me.cboTCPIPAddressMode.BackColor = System.Drawing.SystemColors.Window
        Me.cboTCPIPAddressMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTCPIPAddressMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboTCPIPAddressMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTCPIPAddressMode.Location = New System.Drawing.Point(146, 184)
        Me.cboTCPIPAddressMode.Name = "cboTCPIPAddressMode"
        Me.cboTCPIPAddressMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTCPIPAddressMode.Size = New System.Drawing.Size(112, 24)
        Me.cboTCPIPAddressMode.TabIndex = 208
        '
        'btnSetEthernetValues
        '
        Me.btnSetEthernetValues.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetEthernetValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetEthernetValues.Location = New System.Drawing.Point(4, 215)
        Me.btnSetEthernetValues.Name = "btnSetEthernetValues"
        Me.btnSetEthernetValues.Size = New System.Drawing.Size(254, 30)
        Me.btnSetEthernetValues.TabIndex = 34
        Me.btnSetEthernetValues.Text = "Set Ethernet Settings"
        Me.btnSetEthernetValues.UseVisualStyleBackColor = True
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.Location = New System.Drawing.Point(4, 155)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(83, 16)
        Me.lblPort.TabIndex = 17
        Me.lblPort.Text = "Port Number"
        '
        'mxTextBxPortNumber
        '
        Me.mxTextBxPortNumber.AllowPromptAsInput = False
        Me.mxTextBxPortNumber.Enabled = False
        Me.mxTextBxPortNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxPortNumber.HidePromptOnLeave = True
        Me.mxTextBxPortNumber.HideSelection = False
        Me.mxTextBxPortNumber.Location = New System.Drawing.Point(146, 152)
        Me.mxTextBxPortNumber.Mask = "0000"
        Me.mxTextBxPortNumber.Name = "mxTextBxPortNumber"
        Me.mxTextBxPortNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxPortNumber.ResetOnPrompt = False
        Me.mxTextBxPortNumber.Size = New System.Drawing.Size(112, 22)
        Me.mxTextBxPortNumber.TabIndex = 16
        Me.mxTextBxPortNumber.Text = "9003"
        Me.mxTextBxPortNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxPortNumber.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblMask
        '
        Me.lblMask.AutoSize = True
        Me.lblMask.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMask.Location = New System.Drawing.Point(4, 103)
        Me.lblMask.Name = "lblMask"
        Me.lblMask.Size = New System.Drawing.Size(41, 16)
        Me.lblMask.TabIndex = 15
        Me.lblMask.Text = "Mask"
        '
        'lbdot6
        '
        Me.lbdot6.AutoSize = True
        Me.lbdot6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbdot6.Location = New System.Drawing.Point(199, 119)
        Me.lbdot6.Name = "lbdot6"
        Me.lbdot6.Size = New System.Drawing.Size(16, 24)
        Me.lbdot6.TabIndex = 14
        Me.lbdot6.Text = "."
        '
        'lbdot5
        '
        Me.lbdot5.AutoSize = True
        Me.lbdot5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbdot5.Location = New System.Drawing.Point(139, 119)
        Me.lbdot5.Name = "lbdot5"
        Me.lbdot5.Size = New System.Drawing.Size(16, 24)
        Me.lbdot5.TabIndex = 13
        Me.lbdot5.Text = "."
        '
        'lbdot4
        '
        Me.lbdot4.AutoSize = True
        Me.lbdot4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbdot4.Location = New System.Drawing.Point(73, 119)
        Me.lbdot4.Name = "lbdot4"
        Me.lbdot4.Size = New System.Drawing.Size(16, 24)
        Me.lbdot4.TabIndex = 12
        Me.lbdot4.Text = "."
        '
        'mxTextBxMask4
        '
        Me.mxTextBxMask4.AllowPromptAsInput = False
        Me.mxTextBxMask4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxMask4.HidePromptOnLeave = True
        Me.mxTextBxMask4.HideSelection = False
        Me.mxTextBxMask4.Location = New System.Drawing.Point(218, 121)
        Me.mxTextBxMask4.Mask = "000"
        Me.mxTextBxMask4.Name = "mxTextBxMask4"
        Me.mxTextBxMask4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxMask4.ResetOnPrompt = False
        Me.mxTextBxMask4.Size = New System.Drawing.Size(40, 22)
        Me.mxTextBxMask4.TabIndex = 11
        Me.mxTextBxMask4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxMask4.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mxTextBxMask3
        '
        Me.mxTextBxMask3.AllowPromptAsInput = False
        Me.mxTextBxMask3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxMask3.HidePromptOnLeave = True
        Me.mxTextBxMask3.HideSelection = False
        Me.mxTextBxMask3.Location = New System.Drawing.Point(159, 122)
        Me.mxTextBxMask3.Mask = "000"
        Me.mxTextBxMask3.Name = "mxTextBxMask3"
        Me.mxTextBxMask3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxMask3.ResetOnPrompt = False
        Me.mxTextBxMask3.Size = New System.Drawing.Size(40, 22)
        Me.mxTextBxMask3.TabIndex = 10
        Me.mxTextBxMask3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxMask3.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mxTextBxMask2
        '
        Me.mxTextBxMask2.AllowPromptAsInput = False
        Me.mxTextBxMask2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxMask2.HidePromptOnLeave = True
        Me.mxTextBxMask2.HideSelection = False
        Me.mxTextBxMask2.Location = New System.Drawing.Point(94, 122)
        Me.mxTextBxMask2.Mask = "000"
        Me.mxTextBxMask2.Name = "mxTextBxMask2"
        Me.mxTextBxMask2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxMask2.ResetOnPrompt = False
        Me.mxTextBxMask2.Size = New System.Drawing.Size(40, 22)
        Me.mxTextBxMask2.TabIndex = 9
        Me.mxTextBxMask2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxMask2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mxTextBxMask1
        '
        Me.mxTextBxMask1.AllowPromptAsInput = False
        Me.mxTextBxMask1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxMask1.HidePromptOnLeave = True
        Me.mxTextBxMask1.HideSelection = False
        Me.mxTextBxMask1.Location = New System.Drawing.Point(32, 122)
        Me.mxTextBxMask1.Mask = "000"
        Me.mxTextBxMask1.Name = "mxTextBxMask1"
        Me.mxTextBxMask1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxMask1.ResetOnPrompt = False
        Me.mxTextBxMask1.Size = New System.Drawing.Size(40, 22)
        Me.mxTextBxMask1.TabIndex = 8
        Me.mxTextBxMask1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxMask1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblIPAddress
        '
        Me.lblIPAddress.AutoSize = True
        Me.lblIPAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPAddress.Location = New System.Drawing.Point(4, 8)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(74, 16)
        Me.lblIPAddress.TabIndex = 7
        Me.lblIPAddress.Text = "IP Address"
        '
        'lbdot3
        '
        Me.lbdot3.AutoSize = True
        Me.lbdot3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbdot3.Location = New System.Drawing.Point(199, 28)
        Me.lbdot3.Name = "lbdot3"
        Me.lbdot3.Size = New System.Drawing.Size(16, 24)
        Me.lbdot3.TabIndex = 6
        Me.lbdot3.Text = "."
        '
        'lbdot2
        '
        Me.lbdot2.AutoSize = True
        Me.lbdot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbdot2.Location = New System.Drawing.Point(139, 28)
        Me.lbdot2.Name = "lbdot2"
        Me.lbdot2.Size = New System.Drawing.Size(16, 24)
        Me.lbdot2.TabIndex = 5
        Me.lbdot2.Text = "."
        '
        'lbdot1
        '
        Me.lbdot1.AutoSize = True
        Me.lbdot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbdot1.Location = New System.Drawing.Point(73, 28)
        Me.lbdot1.Name = "lbdot1"
        Me.lbdot1.Size = New System.Drawing.Size(16, 24)
        Me.lbdot1.TabIndex = 4
        Me.lbdot1.Text = "."
        '
        'mxTextBxIPAddress4
        '
        Me.mxTextBxIPAddress4.AllowPromptAsInput = False
        Me.mxTextBxIPAddress4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxIPAddress4.HidePromptOnLeave = True
        Me.mxTextBxIPAddress4.HideSelection = False
        Me.mxTextBxIPAddress4.Location = New System.Drawing.Point(218, 30)
        Me.mxTextBxIPAddress4.Mask = "000"
        Me.mxTextBxIPAddress4.Name = "mxTextBxIPAddress4"
        Me.mxTextBxIPAddress4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxIPAddress4.ResetOnPrompt = False
        Me.mxTextBxIPAddress4.Size = New System.Drawing.Size(40, 22)
        Me.mxTextBxIPAddress4.TabIndex = 3
        Me.mxTextBxIPAddress4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxIPAddress4.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mxTextBxIPAddress3
        '
        Me.mxTextBxIPAddress3.AllowPromptAsInput = False
        Me.mxTextBxIPAddress3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxIPAddress3.HidePromptOnLeave = True
        Me.mxTextBxIPAddress3.HideSelection = False
        Me.mxTextBxIPAddress3.Location = New System.Drawing.Point(159, 31)
        Me.mxTextBxIPAddress3.Mask = "000"
        Me.mxTextBxIPAddress3.Name = "mxTextBxIPAddress3"
        Me.mxTextBxIPAddress3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxIPAddress3.ResetOnPrompt = False
        Me.mxTextBxIPAddress3.Size = New System.Drawing.Size(40, 22)
        Me.mxTextBxIPAddress3.TabIndex = 2
        Me.mxTextBxIPAddress3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxIPAddress3.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mxTextBxIPAddress2
        '
        Me.mxTextBxIPAddress2.AllowPromptAsInput = False
        Me.mxTextBxIPAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxIPAddress2.HidePromptOnLeave = True
        Me.mxTextBxIPAddress2.HideSelection = False
        Me.mxTextBxIPAddress2.Location = New System.Drawing.Point(94, 31)
        Me.mxTextBxIPAddress2.Mask = "000"
        Me.mxTextBxIPAddress2.Name = "mxTextBxIPAddress2"
        Me.mxTextBxIPAddress2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxIPAddress2.ResetOnPrompt = False
        Me.mxTextBxIPAddress2.Size = New System.Drawing.Size(40, 22)
        Me.mxTextBxIPAddress2.TabIndex = 1
        Me.mxTextBxIPAddress2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxIPAddress2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mxTextBxIPAddress1
        '
        Me.mxTextBxIPAddress1.AllowPromptAsInput = False
        Me.mxTextBxIPAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxTextBxIPAddress1.HidePromptOnLeave = True
        Me.mxTextBxIPAddress1.HideSelection = False
        Me.mxTextBxIPAddress1.Location = New System.Drawing.Point(32, 31)
        Me.mxTextBxIPAddress1.Mask = "000"
        Me.mxTextBxIPAddress1.Name = "mxTextBxIPAddress1"
        Me.mxTextBxIPAddress1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mxTextBxIPAddress1.ResetOnPrompt = False
        Me.mxTextBxIPAddress1.Size = New System.Drawing.Size(40, 22)
        Me.mxTextBxIPAddress1.TabIndex = 0
        Me.mxTextBxIPAddress1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mxTextBxIPAddress1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'tmrSetEthernetConfig
        '
        '
        'frmCommunicationsSettings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(295, 525)
        Me.Controls.Add(Me.panTCPIPSettings)
        Me.Controls.Add(Me.panSerialPortSettings)
        Me.Controls.Add(Me.labConnectionMethod)
        Me.Controls.Add(Me.labConnection)
        Me.Controls.Add(Me.labConnectionSeparator)
        Me.Controls.Add(Me.labLaserIdentification)
        Me.Controls.Add(Me.labLaserIdentificationSeparator)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboLaserConnectionMethod)
        Me.Controls.Add(Me.cboLaserNetworkIDNumber)
        Me.Controls.Add(Me.labLaserNetworkIDNumber)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCommunicationsSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Communications Settings"
        Me.panSerialPortSettings.ResumeLayout(False)
        Me.panSerialPortSettings.PerformLayout()
        CType(Me.nudRS232WatchdogTimeoutPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTCPIPSettings.ResumeLayout(False)
        Me.panTCPIPSettings.PerformLayout()
        CType(Me.nudTCPIPWatchdogTimeoutPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cboLaserNetworkIDNumber As System.Windows.Forms.ComboBox
    Public WithEvents labLaserNetworkIDNumber As System.Windows.Forms.Label
    Public WithEvents cboLaserConnectionMethod As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents panSerialPortSettings As System.Windows.Forms.Panel
    Public WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Public WithEvents labBaudRate As System.Windows.Forms.Label
    Public WithEvents cboSerialPortNumber As System.Windows.Forms.ComboBox
    Public WithEvents labSerialPortNumber As System.Windows.Forms.Label
    Friend WithEvents labLaserIdentificationSeparator As System.Windows.Forms.Label
    Friend WithEvents labLaserIdentification As System.Windows.Forms.Label
    Friend WithEvents labConnection As System.Windows.Forms.Label
    Friend WithEvents labConnectionSeparator As System.Windows.Forms.Label
    Public WithEvents labConnectionMethod As System.Windows.Forms.Label
    Friend WithEvents panTCPIPSettings As System.Windows.Forms.Panel
    Friend WithEvents mxTextBxIPAddress1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lbdot3 As System.Windows.Forms.Label
    Friend WithEvents lbdot2 As System.Windows.Forms.Label
    Friend WithEvents lbdot1 As System.Windows.Forms.Label
    Friend WithEvents mxTextBxIPAddress4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mxTextBxIPAddress3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mxTextBxIPAddress2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblIPAddress As System.Windows.Forms.Label
    Friend WithEvents lblMask As System.Windows.Forms.Label
    Friend WithEvents lbdot6 As System.Windows.Forms.Label
    Friend WithEvents lbdot5 As System.Windows.Forms.Label
    Friend WithEvents lbdot4 As System.Windows.Forms.Label
    Friend WithEvents mxTextBxMask4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mxTextBxMask3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mxTextBxMask2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mxTextBxMask1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mxTextBxPortNumber As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents btnSetEthernetValues As System.Windows.Forms.Button
    Public WithEvents cboTCPIPAddressMode As System.Windows.Forms.ComboBox
    Friend WithEvents labTCPIPAddressMode As System.Windows.Forms.Label
    Friend WithEvents tmrSetEthernetConfig As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents mxTextBxIPDefault4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mxTextBxIPDefault3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mxTextBxIPDefault2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mxTextBxIPDefault1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents nudTCPIPWatchdogTimeoutPeriod As System.Windows.Forms.NumericUpDown
    Public WithEvents labTCPIPWatchdogTimeoutPeriod As System.Windows.Forms.Label
    Public WithEvents cboTCPIPWatchdog As System.Windows.Forms.ComboBox
    Public WithEvents labTCPIPWatchdog As System.Windows.Forms.Label
    Friend WithEvents nudRS232WatchdogTimeoutPeriod As System.Windows.Forms.NumericUpDown
    Public WithEvents labRS232WatchdogTimeoutPeriod As System.Windows.Forms.Label
    Public WithEvents cboRS232Watchdog As System.Windows.Forms.ComboBox
    Public WithEvents labRS232Watchdog As System.Windows.Forms.Label
End Class
