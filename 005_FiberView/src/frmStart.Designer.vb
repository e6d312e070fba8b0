Partial Class frmStart
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"English"}, 1, System.Drawing.Color.SteelBlue, System.Drawing.Color.Empty, New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("German", 3)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Chinese"}, 0, System.Drawing.Color.SteelBlue, System.Drawing.Color.Empty, New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Japanese"}, 2, System.Drawing.Color.SteelBlue, System.Drawing.Color.Empty, New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.tmrEstablishCommsTimeout = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAutoRetry = New System.Windows.Forms.Timer(Me.components)
        Me.tmrUpdateVariables = New System.Windows.Forms.Timer(Me.components)
        Me.btnSimulation = New System.Windows.Forms.Button()
        Me.btnSearchForLasers = New System.Windows.Forms.Button()
        Me.btnCommsSettings = New System.Windows.Forms.Button()
        Me.tmrParameterSetLoad = New System.Windows.Forms.Timer(Me.components)
        Me.tmrUserDefinedLibraryShapeLoad = New System.Windows.Forms.Timer(Me.components)
        Me.tmrProcessCycleDataLoad = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDetermineLaserCapability = New System.Windows.Forms.Timer(Me.components)
        Me.imageListConnectionType = New System.Windows.Forms.ImageList(Me.components)
        Me.btnConnectToLaser = New System.Windows.Forms.Button()
        Me.tmrSearchForLaser = New System.Windows.Forms.Timer(Me.components)
        Me.progrBarSearchingForLasers = New System.Windows.Forms.ProgressBar()
        Me.tmrCountDownConnection = New System.Windows.Forms.Timer(Me.components)
        Me.selectedLanguage = New System.Windows.Forms.ListView()
        Me.languages = New System.Windows.Forms.ColumnHeader()
        Me.flagImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExit = New System.Windows.Forms.Button()
        Me.separationLbl = New System.Windows.Forms.Label()
        Me.tabConnectionMethod = New System.Windows.Forms.TabControl()
        Me.AutoTab = New System.Windows.Forms.TabPage()
        Me.lblLaserSelected = New System.Windows.Forms.Label()
        Me.listVwLasersFound = New System.Windows.Forms.ListView()
        Me.txBxConStatus = New System.Windows.Forms.TextBox()
        Me.SerialTab = New System.Windows.Forms.TabPage()
        Me.lblSelectConnType = New System.Windows.Forms.Label()
        Me.rdbMelradexOemLaserModule = New System.Windows.Forms.RadioButton()
        Me.rdbMelradexLaser = New System.Windows.Forms.RadioButton()
        Me.txbxSerialConStatus = New System.Windows.Forms.TextBox()
        Me.cboBaudRate = New System.Windows.Forms.ComboBox()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.lblSerialPortNum = New System.Windows.Forms.Label()
        Me.cboPortNum = New System.Windows.Forms.ComboBox()
        Me.EthernetTab = New System.Windows.Forms.TabPage()
        Me.txbxEtherConStatus = New System.Windows.Forms.TextBox()
        Me.txtIPAddress = New System.Windows.Forms.TextBox()
        Me.lblIPAddress = New System.Windows.Forms.Label()
        Me.btnStopLaserSearch = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnConfig = New System.Windows.Forms.Button()
        Me.splitStartFrm = New System.Windows.Forms.SplitContainer()
        Me.laserdownloadElmHost = New System.Windows.Forms.Integration.ElementHost()
        Me.laserDownloadControl = New LaserControlInterface.LaserDownloadControl()
        Me.btnDebug = New System.Windows.Forms.Button()
        Me.tabConnectionMethod.SuspendLayout()
        Me.AutoTab.SuspendLayout()
        Me.SerialTab.SuspendLayout()
        Me.EthernetTab.SuspendLayout()
        CType(Me.splitStartFrm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitStartFrm.Panel1.SuspendLayout()
        Me.splitStartFrm.Panel2.SuspendLayout()
        Me.splitStartFrm.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrEstablishCommsTimeout
        '
        Me.tmrEstablishCommsTimeout.Interval = 5000
        '
        'tmrDisplay
        '
        Me.tmrDisplay.Interval = 500
        '
        'tmrAutoRetry
        '
        Me.tmrAutoRetry.Interval = 2000
        '
        'btnSimulation
        '
        Me.btnSimulation.BackColor = System.Drawing.SystemColors.Window
        Me.btnSimulation.FlatAppearance.BorderSize = 0
        Me.btnSimulation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSimulation.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnSimulation.Location = New System.Drawing.Point(14, 6)
        Me.btnSimulation.Name = "btnSimulation"
        Me.btnSimulation.Size = New System.Drawing.Size(204, 34)
        Me.btnSimulation.TabIndex = 52
        Me.btnSimulation.Text = "Simulate Laser"
        Me.btnSimulation.UseVisualStyleBackColor = False
        '
        'btnSearchForLasers
        '
        Me.btnSearchForLasers.AutoSize = True
        Me.btnSearchForLasers.BackColor = System.Drawing.Color.SteelBlue
        Me.btnSearchForLasers.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchForLasers.ForeColor = System.Drawing.SystemColors.Window
        Me.btnSearchForLasers.Location = New System.Drawing.Point(254, 397)
        Me.btnSearchForLasers.Name = "btnSearchForLasers"
        Me.btnSearchForLasers.Size = New System.Drawing.Size(252, 30)
        Me.btnSearchForLasers.TabIndex = 51
        Me.btnSearchForLasers.Text = "Search For Lasers"
        Me.btnSearchForLasers.UseVisualStyleBackColor = False
        '
        'btnCommsSettings
        '
        Me.btnCommsSettings.AutoSize = True
        Me.btnCommsSettings.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCommsSettings.Enabled = False
        Me.btnCommsSettings.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCommsSettings.ForeColor = System.Drawing.SystemColors.Window
        Me.btnCommsSettings.Location = New System.Drawing.Point(5, 433)
        Me.btnCommsSettings.Name = "btnCommsSettings"
        Me.btnCommsSettings.Size = New System.Drawing.Size(248, 30)
        Me.btnCommsSettings.TabIndex = 50
        Me.btnCommsSettings.Text = "Communications Settings"
        Me.btnCommsSettings.UseVisualStyleBackColor = False
        '
        'tmrParameterSetLoad
        '
        Me.tmrParameterSetLoad.Interval = 1000
        '
        'tmrUserDefinedLibraryShapeLoad
        '
        Me.tmrUserDefinedLibraryShapeLoad.Interval = 1000
        '
        'tmrProcessCycleDataLoad
        '
        Me.tmrProcessCycleDataLoad.Interval = 1000
        '
        'tmrDetermineLaserCapability
        '
        Me.tmrDetermineLaserCapability.Interval = 500
        '
        'imageListConnectionType
        '
        Me.imageListConnectionType.ImageStream = CType(resources.GetObject("imageListConnectionType.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageListConnectionType.TransparentColor = System.Drawing.Color.Transparent
        Me.imageListConnectionType.Images.SetKeyName(0, "serial-port-cable.png")
        Me.imageListConnectionType.Images.SetKeyName(1, "ethernet-network-cable-connection-icone-5103-48.png")
        '
        'btnConnectToLaser
        '
        Me.btnConnectToLaser.AutoSize = True
        Me.btnConnectToLaser.BackColor = System.Drawing.Color.SteelBlue
        Me.btnConnectToLaser.FlatAppearance.BorderSize = 0
        Me.btnConnectToLaser.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnectToLaser.ForeColor = System.Drawing.SystemColors.Window
        Me.btnConnectToLaser.Location = New System.Drawing.Point(512, 397)
        Me.btnConnectToLaser.Name = "btnConnectToLaser"
        Me.btnConnectToLaser.Size = New System.Drawing.Size(345, 30)
        Me.btnConnectToLaser.TabIndex = 58
        Me.btnConnectToLaser.Text = "Connect To Laser"
        Me.btnConnectToLaser.UseVisualStyleBackColor = False
        '
        'tmrSearchForLaser
        '
        Me.tmrSearchForLaser.Interval = 500
        '
        'progrBarSearchingForLasers
        '
        Me.progrBarSearchingForLasers.ForeColor = System.Drawing.Color.Blue
        Me.progrBarSearchingForLasers.Location = New System.Drawing.Point(6, 287)
        Me.progrBarSearchingForLasers.MarqueeAnimationSpeed = 5
        Me.progrBarSearchingForLasers.Name = "progrBarSearchingForLasers"
        Me.progrBarSearchingForLasers.Size = New System.Drawing.Size(331, 15)
        Me.progrBarSearchingForLasers.Step = 50
        Me.progrBarSearchingForLasers.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.progrBarSearchingForLasers.TabIndex = 59
        Me.progrBarSearchingForLasers.Visible = False
        '
        'tmrCountDownConnection
        '
        Me.tmrCountDownConnection.Interval = 50
        '
        'selectedLanguage
        '
        Me.selectedLanguage.Alignment = System.Windows.Forms.ListViewAlignment.SnapToGrid
        Me.selectedLanguage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.selectedLanguage.BackgroundImageTiled = True
        Me.selectedLanguage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.selectedLanguage.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.languages})
        Me.selectedLanguage.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectedLanguage.ForeColor = System.Drawing.Color.SteelBlue
        Me.selectedLanguage.FullRowSelect = True
        Me.selectedLanguage.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.selectedLanguage.HideSelection = False
        ListViewItem1.ToolTipText = "Select Language"
        ListViewItem2.ToolTipText = "Select Language"
        ListViewItem3.ToolTipText = "Select Language"
        ListViewItem4.ToolTipText = "Select Language"
        Me.selectedLanguage.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4})
        Me.selectedLanguage.LabelWrap = False
        Me.selectedLanguage.Location = New System.Drawing.Point(442, 12)
        Me.selectedLanguage.MultiSelect = False
        Me.selectedLanguage.Name = "selectedLanguage"
        Me.selectedLanguage.Scrollable = False
        Me.selectedLanguage.Size = New System.Drawing.Size(407, 20)
        Me.selectedLanguage.SmallImageList = Me.flagImageList
        Me.selectedLanguage.TabIndex = 61
        Me.selectedLanguage.UseCompatibleStateImageBehavior = False
        Me.selectedLanguage.View = System.Windows.Forms.View.SmallIcon
        '
        'languages
        '
        Me.languages.Text = ""
        Me.languages.Width = 95
        '
        'flagImageList
        '
        Me.flagImageList.ImageStream = CType(resources.GetObject("flagImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.flagImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.flagImageList.Images.SetKeyName(0, "cn.png")
        Me.flagImageList.Images.SetKeyName(1, "gb.png")
        Me.flagImageList.Images.SetKeyName(2, "jp.png")
        Me.flagImageList.Images.SetKeyName(3, "de.png")
        '
        'btnExit
        '
        Me.btnExit.AutoSize = True
        Me.btnExit.BackColor = System.Drawing.Color.SteelBlue
        Me.btnExit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.SystemColors.Window
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.Location = New System.Drawing.Point(690, 433)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(167, 30)
        Me.btnExit.TabIndex = 53
        Me.btnExit.Text = "  Exit "
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'separationLbl
        '
        Me.separationLbl.BackColor = System.Drawing.Color.SteelBlue
        Me.separationLbl.ForeColor = System.Drawing.Color.SteelBlue
        Me.separationLbl.Location = New System.Drawing.Point(-2, 44)
        Me.separationLbl.Name = "separationLbl"
        Me.separationLbl.Size = New System.Drawing.Size(865, 3)
        Me.separationLbl.TabIndex = 64
        '
        'tabConnectionMethod
        '
        Me.tabConnectionMethod.Controls.Add(Me.AutoTab)
        Me.tabConnectionMethod.Controls.Add(Me.SerialTab)
        Me.tabConnectionMethod.Controls.Add(Me.EthernetTab)
        Me.tabConnectionMethod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabConnectionMethod.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabConnectionMethod.Location = New System.Drawing.Point(0, 0)
        Me.tabConnectionMethod.Name = "tabConnectionMethod"
        Me.tabConnectionMethod.SelectedIndex = 0
        Me.tabConnectionMethod.Size = New System.Drawing.Size(352, 333)
        Me.tabConnectionMethod.TabIndex = 67
        '
        'AutoTab
        '
        Me.AutoTab.BackColor = System.Drawing.SystemColors.Window
        Me.AutoTab.Controls.Add(Me.progrBarSearchingForLasers)
        Me.AutoTab.Controls.Add(Me.lblLaserSelected)
        Me.AutoTab.Controls.Add(Me.listVwLasersFound)
        Me.AutoTab.Controls.Add(Me.txBxConStatus)
        Me.AutoTab.ForeColor = System.Drawing.Color.SteelBlue
        Me.AutoTab.Location = New System.Drawing.Point(4, 24)
        Me.AutoTab.Name = "AutoTab"
        Me.AutoTab.Padding = New System.Windows.Forms.Padding(3)
        Me.AutoTab.Size = New System.Drawing.Size(344, 305)
        Me.AutoTab.TabIndex = 0
        Me.AutoTab.Text = "Automatic Search"
        '
        'lblLaserSelected
        '
        Me.lblLaserSelected.AutoSize = True
        Me.lblLaserSelected.Font = New System.Drawing.Font("Segoe UI", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLaserSelected.ForeColor = System.Drawing.Color.Red
        Me.lblLaserSelected.Location = New System.Drawing.Point(3, 213)
        Me.lblLaserSelected.Name = "lblLaserSelected"
        Me.lblLaserSelected.Size = New System.Drawing.Size(108, 20)
        Me.lblLaserSelected.TabIndex = 60
        Me.lblLaserSelected.Text = "Laser Selected"
        Me.lblLaserSelected.Visible = False
        '
        'listVwLasersFound
        '
        Me.listVwLasersFound.AutoArrange = False
        Me.listVwLasersFound.BackColor = System.Drawing.SystemColors.Window
        Me.listVwLasersFound.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.listVwLasersFound.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listVwLasersFound.ForeColor = System.Drawing.Color.Black
        Me.listVwLasersFound.FullRowSelect = True
        Me.listVwLasersFound.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listVwLasersFound.HideSelection = False
        Me.listVwLasersFound.LargeImageList = Me.imageListConnectionType
        Me.listVwLasersFound.Location = New System.Drawing.Point(8, 6)
        Me.listVwLasersFound.MultiSelect = False
        Me.listVwLasersFound.Name = "listVwLasersFound"
        Me.listVwLasersFound.OwnerDraw = True
        Me.listVwLasersFound.ShowGroups = False
        Me.listVwLasersFound.Size = New System.Drawing.Size(331, 204)
        Me.listVwLasersFound.SmallImageList = Me.imageListConnectionType
        Me.listVwLasersFound.TabIndex = 58
        Me.listVwLasersFound.UseCompatibleStateImageBehavior = False
        Me.listVwLasersFound.View = System.Windows.Forms.View.Tile
        '
        'txBxConStatus
        '
        Me.txBxConStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txBxConStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txBxConStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.txBxConStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txBxConStatus.ForeColor = System.Drawing.Color.SteelBlue
        Me.txBxConStatus.Location = New System.Drawing.Point(6, 216)
        Me.txBxConStatus.Multiline = True
        Me.txBxConStatus.Name = "txBxConStatus"
        Me.txBxConStatus.ReadOnly = True
        Me.txBxConStatus.Size = New System.Drawing.Size(331, 81)
        Me.txBxConStatus.TabIndex = 59
        '
        'SerialTab
        '
        Me.SerialTab.BackColor = System.Drawing.SystemColors.Window
        Me.SerialTab.Controls.Add(Me.lblSelectConnType)
        Me.SerialTab.Controls.Add(Me.rdbMelradexOemLaserModule)
        Me.SerialTab.Controls.Add(Me.rdbMelradexLaser)
        Me.SerialTab.Controls.Add(Me.txbxSerialConStatus)
        Me.SerialTab.Controls.Add(Me.cboBaudRate)
        Me.SerialTab.Controls.Add(Me.lblBaudRate)
        Me.SerialTab.Controls.Add(Me.lblSerialPortNum)
        Me.SerialTab.Controls.Add(Me.cboPortNum)
        Me.SerialTab.ForeColor = System.Drawing.Color.SteelBlue
        Me.SerialTab.Location = New System.Drawing.Point(4, 24)
        Me.SerialTab.Name = "SerialTab"
        Me.SerialTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SerialTab.Size = New System.Drawing.Size(344, 305)
        Me.SerialTab.TabIndex = 1
        Me.SerialTab.Text = "Serial Port"
        '
        'lblSelectConnType
        '
        Me.lblSelectConnType.AutoSize = True
        Me.lblSelectConnType.Location = New System.Drawing.Point(19, 13)
        Me.lblSelectConnType.Name = "lblSelectConnType"
        Me.lblSelectConnType.Size = New System.Drawing.Size(135, 15)
        Me.lblSelectConnType.TabIndex = 75
        Me.lblSelectConnType.Text = "Select connection type"
        Me.lblSelectConnType.Visible = False
        '
        'rdbMelradexOemLaserModule
        '
        Me.rdbMelradexOemLaserModule.AutoSize = True
        Me.rdbMelradexOemLaserModule.Location = New System.Drawing.Point(39, 61)
        Me.rdbMelradexOemLaserModule.Name = "rdbMelradexOemLaserModule"
        Me.rdbMelradexOemLaserModule.Size = New System.Drawing.Size(149, 19)
        Me.rdbMelradexOemLaserModule.TabIndex = 74
        Me.rdbMelradexOemLaserModule.Text = "MELRADEX OEM Laser Module"
        Me.rdbMelradexOemLaserModule.UseVisualStyleBackColor = True
        Me.rdbMelradexOemLaserModule.Visible = False
        '
        'rdbMelradexLaser
        '
        Me.rdbMelradexLaser.AutoSize = True
        Me.rdbMelradexLaser.Checked = True
        Me.rdbMelradexLaser.Location = New System.Drawing.Point(39, 36)
        Me.rdbMelradexLaser.Name = "rdbMelradexLaser"
        Me.rdbMelradexLaser.Size = New System.Drawing.Size(75, 19)
        Me.rdbMelradexLaser.TabIndex = 73
        Me.rdbMelradexLaser.TabStop = True
        Me.rdbMelradexLaser.Text = "MELRADEX Laser"
        Me.rdbMelradexLaser.UseVisualStyleBackColor = True
        Me.rdbMelradexLaser.Visible = False
        '
        'txbxSerialConStatus
        '
        Me.txbxSerialConStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txbxSerialConStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txbxSerialConStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.txbxSerialConStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbxSerialConStatus.ForeColor = System.Drawing.Color.SteelBlue
        Me.txbxSerialConStatus.Location = New System.Drawing.Point(3, 235)
        Me.txbxSerialConStatus.Multiline = True
        Me.txbxSerialConStatus.Name = "txbxSerialConStatus"
        Me.txbxSerialConStatus.ReadOnly = True
        Me.txbxSerialConStatus.Size = New System.Drawing.Size(320, 71)
        Me.txbxSerialConStatus.TabIndex = 72
        '
        'cboBaudRate
        '
        Me.cboBaudRate.Enabled = False
        Me.cboBaudRate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBaudRate.ForeColor = System.Drawing.Color.SteelBlue
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Items.AddRange(New Object() {"2400", "4800", "9600 ", "19200", "38400", "57600", "115200"})
        Me.cboBaudRate.Location = New System.Drawing.Point(179, 163)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(76, 23)
        Me.cboBaudRate.TabIndex = 71
        Me.cboBaudRate.Text = "9600 "
        '
        'lblBaudRate
        '
        Me.lblBaudRate.AutoSize = True
        Me.lblBaudRate.Location = New System.Drawing.Point(72, 166)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(64, 15)
        Me.lblBaudRate.TabIndex = 70
        Me.lblBaudRate.Text = "Baud Rate"
        '
        'lblSerialPortNum
        '
        Me.lblSerialPortNum.AutoSize = True
        Me.lblSerialPortNum.Location = New System.Drawing.Point(72, 122)
        Me.lblSerialPortNum.Name = "lblSerialPortNum"
        Me.lblSerialPortNum.Size = New System.Drawing.Size(65, 15)
        Me.lblSerialPortNum.TabIndex = 69
        Me.lblSerialPortNum.Text = "Serial Port"
        '
        'cboPortNum
        '
        Me.cboPortNum.Enabled = False
        Me.cboPortNum.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPortNum.ForeColor = System.Drawing.Color.SteelBlue
        Me.cboPortNum.FormattingEnabled = True
        Me.cboPortNum.Location = New System.Drawing.Point(179, 119)
        Me.cboPortNum.Name = "cboPortNum"
        Me.cboPortNum.Size = New System.Drawing.Size(76, 23)
        Me.cboPortNum.TabIndex = 67
        '
        'EthernetTab
        '
        Me.EthernetTab.BackColor = System.Drawing.SystemColors.Window
        Me.EthernetTab.Controls.Add(Me.txbxEtherConStatus)
        Me.EthernetTab.Controls.Add(Me.txtIPAddress)
        Me.EthernetTab.Controls.Add(Me.lblIPAddress)
        Me.EthernetTab.ForeColor = System.Drawing.Color.SteelBlue
        Me.EthernetTab.Location = New System.Drawing.Point(4, 24)
        Me.EthernetTab.Name = "EthernetTab"
        Me.EthernetTab.Size = New System.Drawing.Size(344, 305)
        Me.EthernetTab.TabIndex = 2
        Me.EthernetTab.Text = "IP Address"
        '
        'txbxEtherConStatus
        '
        Me.txbxEtherConStatus.BackColor = System.Drawing.SystemColors.Window
        Me.txbxEtherConStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txbxEtherConStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.txbxEtherConStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbxEtherConStatus.ForeColor = System.Drawing.Color.SteelBlue
        Me.txbxEtherConStatus.Location = New System.Drawing.Point(3, 235)
        Me.txbxEtherConStatus.Multiline = True
        Me.txbxEtherConStatus.Name = "txbxEtherConStatus"
        Me.txbxEtherConStatus.ReadOnly = True
        Me.txbxEtherConStatus.Size = New System.Drawing.Size(320, 71)
        Me.txbxEtherConStatus.TabIndex = 72
        '
        'txtIPAddress
        '
        Me.txtIPAddress.Enabled = False
        Me.txtIPAddress.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPAddress.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtIPAddress.Location = New System.Drawing.Point(123, 41)
        Me.txtIPAddress.Name = "txtIPAddress"
        Me.txtIPAddress.ReadOnly = True
        Me.txtIPAddress.Size = New System.Drawing.Size(214, 23)
        Me.txtIPAddress.TabIndex = 71
        Me.txtIPAddress.Text = "Click To Enter Address"
        Me.txtIPAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblIPAddress
        '
        Me.lblIPAddress.AutoSize = True
        Me.lblIPAddress.Location = New System.Drawing.Point(37, 44)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(65, 15)
        Me.lblIPAddress.TabIndex = 70
        Me.lblIPAddress.Text = "IP Address"
        '
        'btnStopLaserSearch
        '
        Me.btnStopLaserSearch.AutoSize = True
        Me.btnStopLaserSearch.BackColor = System.Drawing.Color.SteelBlue
        Me.btnStopLaserSearch.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStopLaserSearch.ForeColor = System.Drawing.SystemColors.Window
        Me.btnStopLaserSearch.Location = New System.Drawing.Point(254, 433)
        Me.btnStopLaserSearch.Name = "btnStopLaserSearch"
        Me.btnStopLaserSearch.Size = New System.Drawing.Size(252, 30)
        Me.btnStopLaserSearch.TabIndex = 68
        Me.btnStopLaserSearch.Text = "Stop Search"
        Me.btnStopLaserSearch.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(-2, 389)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(865, 3)
        Me.Label1.TabIndex = 69
        '
        'btnConfig
        '
        Me.btnConfig.AutoSize = True
        Me.btnConfig.BackColor = System.Drawing.Color.SteelBlue
        Me.btnConfig.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfig.ForeColor = System.Drawing.SystemColors.Window
        Me.btnConfig.Location = New System.Drawing.Point(512, 433)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(172, 30)
        Me.btnConfig.TabIndex = 74
        Me.btnConfig.Text = "Configuration"
        Me.btnConfig.UseVisualStyleBackColor = False
        '
        'splitStartFrm
        '
        Me.splitStartFrm.Location = New System.Drawing.Point(1, 53)
        Me.splitStartFrm.Name = "splitStartFrm"
        '
        'splitStartFrm.Panel1
        '
        Me.splitStartFrm.Panel1.Controls.Add(Me.laserdownloadElmHost)
        Me.splitStartFrm.Panel1MinSize = 250
        '
        'splitStartFrm.Panel2
        '
        Me.splitStartFrm.Panel2.Controls.Add(Me.tabConnectionMethod)
        Me.splitStartFrm.Size = New System.Drawing.Size(856, 333)
        Me.splitStartFrm.SplitterDistance = 500
        Me.splitStartFrm.TabIndex = 75
        '
        'laserdownloadElmHost
        '
        Me.laserdownloadElmHost.AutoSize = True
        Me.laserdownloadElmHost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.laserdownloadElmHost.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.laserdownloadElmHost.Location = New System.Drawing.Point(0, 0)
        Me.laserdownloadElmHost.Name = "laserdownloadElmHost"
        Me.laserdownloadElmHost.Size = New System.Drawing.Size(500, 333)
        Me.laserdownloadElmHost.TabIndex = 62
        Me.laserdownloadElmHost.Child = Me.laserDownloadControl
        '
        'btnDebug
        '
        Me.btnDebug.FlatAppearance.BorderSize = 0
        Me.btnDebug.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDebug.ForeColor = System.Drawing.Color.White
        Me.btnDebug.Location = New System.Drawing.Point(7, 399)
        Me.btnDebug.Name = "btnDebug"
        Me.btnDebug.Size = New System.Drawing.Size(16, 15)
        Me.btnDebug.TabIndex = 76
        Me.btnDebug.Text = "Debug"
        Me.btnDebug.UseVisualStyleBackColor = True
        '
        'frmStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(859, 466)
        Me.Controls.Add(Me.btnDebug)
        Me.Controls.Add(Me.btnSimulation)
        Me.Controls.Add(Me.splitStartFrm)
        Me.Controls.Add(Me.btnConfig)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnStopLaserSearch)
        Me.Controls.Add(Me.separationLbl)
        Me.Controls.Add(Me.selectedLanguage)
        Me.Controls.Add(Me.btnConnectToLaser)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSearchForLasers)
        Me.Controls.Add(Me.btnCommsSettings)
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStart"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Search For Lasers"
        Me.tabConnectionMethod.ResumeLayout(False)
        Me.AutoTab.ResumeLayout(False)
        Me.AutoTab.PerformLayout()
        Me.SerialTab.ResumeLayout(False)
        Me.SerialTab.PerformLayout()
        Me.EthernetTab.ResumeLayout(False)
        Me.EthernetTab.PerformLayout()
        Me.splitStartFrm.Panel1.ResumeLayout(False)
        Me.splitStartFrm.Panel1.PerformLayout()
        Me.splitStartFrm.Panel2.ResumeLayout(False)
        CType(Me.splitStartFrm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitStartFrm.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tmrEstablishCommsTimeout As System.Windows.Forms.Timer
    Friend WithEvents tmrDisplay As System.Windows.Forms.Timer
    Friend WithEvents tmrAutoRetry As System.Windows.Forms.Timer
    Friend WithEvents tmrUpdateVariables As System.Windows.Forms.Timer
    Friend WithEvents btnSimulation As System.Windows.Forms.Button
    Friend WithEvents btnSearchForLasers As System.Windows.Forms.Button
    Friend WithEvents btnCommsSettings As System.Windows.Forms.Button
    Friend WithEvents tmrParameterSetLoad As System.Windows.Forms.Timer
    Friend WithEvents tmrUserDefinedLibraryShapeLoad As System.Windows.Forms.Timer
    Friend WithEvents tmrProcessCycleDataLoad As System.Windows.Forms.Timer
    Friend WithEvents tmrDetermineLaserCapability As System.Windows.Forms.Timer
    Friend WithEvents imageListConnectionType As System.Windows.Forms.ImageList
    Friend WithEvents btnConnectToLaser As System.Windows.Forms.Button
    Friend WithEvents tmrSearchForLaser As System.Windows.Forms.Timer
    Friend WithEvents progrBarSearchingForLasers As System.Windows.Forms.ProgressBar
    Friend WithEvents tmrCountDownConnection As System.Windows.Forms.Timer
    Friend WithEvents selectedLanguage As System.Windows.Forms.ListView
    Friend WithEvents languages As System.Windows.Forms.ColumnHeader
    Friend WithEvents flagImageList As System.Windows.Forms.ImageList
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents separationLbl As System.Windows.Forms.Label
    Friend WithEvents tabConnectionMethod As System.Windows.Forms.TabControl
    Friend WithEvents AutoTab As System.Windows.Forms.TabPage
    Friend WithEvents lblLaserSelected As System.Windows.Forms.Label
    Friend WithEvents listVwLasersFound As System.Windows.Forms.ListView
    Friend WithEvents txBxConStatus As System.Windows.Forms.TextBox
    Friend WithEvents SerialTab As System.Windows.Forms.TabPage
    Friend WithEvents lblSelectConnType As System.Windows.Forms.Label
    Friend WithEvents rdbMelradexOemLaserModule As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMelradexLaser As System.Windows.Forms.RadioButton
    Friend WithEvents txbxSerialConStatus As System.Windows.Forms.TextBox
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents lblSerialPortNum As System.Windows.Forms.Label
    Friend WithEvents cboPortNum As System.Windows.Forms.ComboBox
    Friend WithEvents EthernetTab As System.Windows.Forms.TabPage
    Friend WithEvents txbxEtherConStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtIPAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblIPAddress As System.Windows.Forms.Label
    Friend WithEvents btnStopLaserSearch As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnConfig As System.Windows.Forms.Button
    Friend WithEvents splitStartFrm As System.Windows.Forms.SplitContainer
    Friend WithEvents laserdownloadElmHost As System.Windows.Forms.Integration.ElementHost
    Friend WithEvents laserDownloadControl As LaserControlInterface.LaserDownloadControl
    Friend WithEvents btnDebug As System.Windows.Forms.Button
End Class
