<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMCIF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMCIF))
        Me.tsLocalToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsSaveConfig = New System.Windows.Forms.ToolStripButton()
        Me.tsOpenConfig = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnPowerTest = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnInterlockStatus = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnSoftwareVersions = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnCommunicationsMonitor = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnMachineInterface = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnAdvancedDiagnostics = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnChangeConfig = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.labInputs = New System.Windows.Forms.Label()
        Me.labInputsSeparator = New System.Windows.Forms.Label()
        Me.picInput7 = New System.Windows.Forms.PictureBox()
        Me.picInput6 = New System.Windows.Forms.PictureBox()
        Me.picInput5 = New System.Windows.Forms.PictureBox()
        Me.picInput4 = New System.Windows.Forms.PictureBox()
        Me.picInput3 = New System.Windows.Forms.PictureBox()
        Me.picInput2 = New System.Windows.Forms.PictureBox()
        Me.picInput1 = New System.Windows.Forms.PictureBox()
        Me.labInput7 = New System.Windows.Forms.Label()
        Me.labInput6 = New System.Windows.Forms.Label()
        Me.labInput5 = New System.Windows.Forms.Label()
        Me.labInput4 = New System.Windows.Forms.Label()
        Me.labInput3 = New System.Windows.Forms.Label()
        Me.labInput2 = New System.Windows.Forms.Label()
        Me.labInput1 = New System.Windows.Forms.Label()
        Me.cboInput7 = New System.Windows.Forms.ComboBox()
        Me.cboInput6 = New System.Windows.Forms.ComboBox()
        Me.cboInput5 = New System.Windows.Forms.ComboBox()
        Me.cboInput4 = New System.Windows.Forms.ComboBox()
        Me.cboInput3 = New System.Windows.Forms.ComboBox()
        Me.cboInput2 = New System.Windows.Forms.ComboBox()
        Me.cboInput1 = New System.Windows.Forms.ComboBox()
        Me.labInputNumber = New System.Windows.Forms.Label()
        Me.labInputFunction = New System.Windows.Forms.Label()
        Me.labInputStatus = New System.Windows.Forms.Label()
        Me.labOutputs = New System.Windows.Forms.Label()
        Me.labOutputsSeparator = New System.Windows.Forms.Label()
        Me.picOutput7 = New System.Windows.Forms.PictureBox()
        Me.picOutput6 = New System.Windows.Forms.PictureBox()
        Me.picOutput5 = New System.Windows.Forms.PictureBox()
        Me.picOutput4 = New System.Windows.Forms.PictureBox()
        Me.picOutput3 = New System.Windows.Forms.PictureBox()
        Me.picOutput2 = New System.Windows.Forms.PictureBox()
        Me.picOutput1 = New System.Windows.Forms.PictureBox()
        Me.labOutput7 = New System.Windows.Forms.Label()
        Me.labOutput6 = New System.Windows.Forms.Label()
        Me.labOutput5 = New System.Windows.Forms.Label()
        Me.labOutput4 = New System.Windows.Forms.Label()
        Me.labOutput3 = New System.Windows.Forms.Label()
        Me.labOutput2 = New System.Windows.Forms.Label()
        Me.labOutput1 = New System.Windows.Forms.Label()
        Me.cboOutput7 = New System.Windows.Forms.ComboBox()
        Me.cboOutput6 = New System.Windows.Forms.ComboBox()
        Me.cboOutput5 = New System.Windows.Forms.ComboBox()
        Me.cboOutput4 = New System.Windows.Forms.ComboBox()
        Me.cboOutput3 = New System.Windows.Forms.ComboBox()
        Me.cboOutput2 = New System.Windows.Forms.ComboBox()
        Me.cboOutput1 = New System.Windows.Forms.ComboBox()
        Me.labOutputNumber = New System.Windows.Forms.Label()
        Me.labOutputFunction = New System.Windows.Forms.Label()
        Me.labOutputStatus = New System.Windows.Forms.Label()
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrUpdateDelay = New System.Windows.Forms.Timer(Me.components)
        Me.labPowerApplied = New System.Windows.Forms.Label()
        Me.picPowerApplied = New System.Windows.Forms.PictureBox()
        Me.labEPCLevel = New System.Windows.Forms.Label()
        Me.labEPCLevelVal = New System.Windows.Forms.Label()
        Me.restoreDefaultInpBtn = New System.Windows.Forms.Button()
        Me.restoreDefaultOutBtn = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.tsLocalToolStrip.SuspendLayout()
        CType(Me.picInput7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInput1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPowerApplied, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsLocalToolStrip
        '
        Me.tsLocalToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.tsLocalToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLocalToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.tsSaveConfig, Me.tsOpenConfig, Me.ToolStripSeparator4, Me.tslbtnPowerTest, Me.tslbtnInterlockStatus, Me.tslbtnSoftwareVersions, Me.tslbtnCommunicationsMonitor, Me.tslbtnMachineInterface, Me.tslbtnAdvancedDiagnostics, Me.ToolStripSeparator2, Me.tslbtnChangeConfig, Me.tslbtnSave, Me.ToolStripSeparator3})
        Me.tsLocalToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.tsLocalToolStrip.MinimumSize = New System.Drawing.Size(40, 40)
        Me.tsLocalToolStrip.Name = "tsLocalToolStrip"
        Me.tsLocalToolStrip.Size = New System.Drawing.Size(651, 40)
        Me.tsLocalToolStrip.TabIndex = 25
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'tsSaveConfig
        '
        Me.tsSaveConfig.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsSaveConfig.Image = My.Resources.Resources.FileSaveSml
        Me.tsSaveConfig.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsSaveConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSaveConfig.Name = "tsSaveConfig"
        Me.tsSaveConfig.Size = New System.Drawing.Size(28, 37)
        Me.tsSaveConfig.Text = "ToolStripButton1"
        '
        'tsOpenConfig
        '
        Me.tsOpenConfig.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsOpenConfig.Image = My.Resources.Resources.FileOpenSml
        Me.tsOpenConfig.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsOpenConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsOpenConfig.Name = "tsOpenConfig"
        Me.tsOpenConfig.Size = New System.Drawing.Size(28, 37)
        Me.tsOpenConfig.Text = "ToolStripButton2"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnPowerTest
        '
        Me.tslbtnPowerTest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnPowerTest.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslbtnPowerTest.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnPowerTest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnPowerTest.Name = "tslbtnPowerTest"
        Me.tslbtnPowerTest.Size = New System.Drawing.Size(34, 37)
        Me.tslbtnPowerTest.Text = "Pow"
        Me.tslbtnPowerTest.ToolTipText = "Power Test"
        '
        'tslbtnInterlockStatus
        '
        Me.tslbtnInterlockStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnInterlockStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslbtnInterlockStatus.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnInterlockStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnInterlockStatus.Name = "tslbtnInterlockStatus"
        Me.tslbtnInterlockStatus.Size = New System.Drawing.Size(34, 37)
        Me.tslbtnInterlockStatus.Text = "Intlk"
        Me.tslbtnInterlockStatus.ToolTipText = "Interlock Status"
        '
        'tslbtnSoftwareVersions
        '
        Me.tslbtnSoftwareVersions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnSoftwareVersions.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslbtnSoftwareVersions.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnSoftwareVersions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnSoftwareVersions.Name = "tslbtnSoftwareVersions"
        Me.tslbtnSoftwareVersions.Size = New System.Drawing.Size(32, 37)
        Me.tslbtnSoftwareVersions.Text = "Soft"
        Me.tslbtnSoftwareVersions.ToolTipText = "Software Versions"
        '
        'tslbtnCommunicationsMonitor
        '
        Me.tslbtnCommunicationsMonitor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnCommunicationsMonitor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslbtnCommunicationsMonitor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnCommunicationsMonitor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnCommunicationsMonitor.Name = "tslbtnCommunicationsMonitor"
        Me.tslbtnCommunicationsMonitor.Size = New System.Drawing.Size(37, 37)
        Me.tslbtnCommunicationsMonitor.Text = "Com"
        Me.tslbtnCommunicationsMonitor.ToolTipText = "Communications Monitor"
        '
        'tslbtnMachineInterface
        '
        Me.tslbtnMachineInterface.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnMachineInterface.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslbtnMachineInterface.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnMachineInterface.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnMachineInterface.Name = "tslbtnMachineInterface"
        Me.tslbtnMachineInterface.Size = New System.Drawing.Size(39, 37)
        Me.tslbtnMachineInterface.Text = "MCIF"
        Me.tslbtnMachineInterface.ToolTipText = "Machine Interface"
        '
        'tslbtnAdvancedDiagnostics
        '
        Me.tslbtnAdvancedDiagnostics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnAdvancedDiagnostics.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslbtnAdvancedDiagnostics.Image = CType(resources.GetObject("tslbtnAdvancedDiagnostics.Image"), System.Drawing.Image)
        Me.tslbtnAdvancedDiagnostics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnAdvancedDiagnostics.Name = "tslbtnAdvancedDiagnostics"
        Me.tslbtnAdvancedDiagnostics.Size = New System.Drawing.Size(40, 37)
        Me.tslbtnAdvancedDiagnostics.Text = "Diags"
        Me.tslbtnAdvancedDiagnostics.ToolTipText = "Advanced Diagnostics"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnChangeConfig
        '
        Me.tslbtnChangeConfig.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnChangeConfig.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslbtnChangeConfig.Image = CType(resources.GetObject("tslbtnChangeConfig.Image"), System.Drawing.Image)
        Me.tslbtnChangeConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnChangeConfig.Name = "tslbtnChangeConfig"
        Me.tslbtnChangeConfig.Size = New System.Drawing.Size(131, 37)
        Me.tslbtnChangeConfig.Text = "Change Configuration"
        '
        'tslbtnSave
        '
        Me.tslbtnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnSave.Image = My.Resources.Resources.FileSaveSml
        Me.tslbtnSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnSave.Name = "tslbtnSave"
        Me.tslbtnSave.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tslbtnSave.Size = New System.Drawing.Size(28, 37)
        Me.tslbtnSave.ToolTipText = "Save Data"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 40)
        '
        'labInputs
        '
        Me.labInputs.AutoSize = True
        Me.labInputs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputs.Location = New System.Drawing.Point(37, 42)
        Me.labInputs.Name = "labInputs"
        Me.labInputs.Size = New System.Drawing.Size(42, 13)
        Me.labInputs.TabIndex = 115
        Me.labInputs.Text = "Inputs"
        '
        'labInputsSeparator
        '
        Me.labInputsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labInputsSeparator.Location = New System.Drawing.Point(32, 49)
        Me.labInputsSeparator.Name = "labInputsSeparator"
        Me.labInputsSeparator.Size = New System.Drawing.Size(260, 2)
        Me.labInputsSeparator.TabIndex = 114
        Me.labInputsSeparator.Text = "Label21"
        '
        'picInput7
        '
        Me.picInput7.Image = CType(resources.GetObject("picInput7.Image"), System.Drawing.Image)
        Me.picInput7.Location = New System.Drawing.Point(298, 336)
        Me.picInput7.Name = "picInput7"
        Me.picInput7.Size = New System.Drawing.Size(17, 17)
        Me.picInput7.TabIndex = 139
        Me.picInput7.TabStop = False
        '
        'picInput6
        '
        Me.picInput6.Image = CType(resources.GetObject("picInput6.Image"), System.Drawing.Image)
        Me.picInput6.Location = New System.Drawing.Point(298, 301)
        Me.picInput6.Name = "picInput6"
        Me.picInput6.Size = New System.Drawing.Size(17, 17)
        Me.picInput6.TabIndex = 138
        Me.picInput6.TabStop = False
        '
        'picInput5
        '
        Me.picInput5.Image = CType(resources.GetObject("picInput5.Image"), System.Drawing.Image)
        Me.picInput5.Location = New System.Drawing.Point(298, 266)
        Me.picInput5.Name = "picInput5"
        Me.picInput5.Size = New System.Drawing.Size(17, 17)
        Me.picInput5.TabIndex = 137
        Me.picInput5.TabStop = False
        '
        'picInput4
        '
        Me.picInput4.Image = CType(resources.GetObject("picInput4.Image"), System.Drawing.Image)
        Me.picInput4.Location = New System.Drawing.Point(298, 231)
        Me.picInput4.Name = "picInput4"
        Me.picInput4.Size = New System.Drawing.Size(17, 17)
        Me.picInput4.TabIndex = 136
        Me.picInput4.TabStop = False
        '
        'picInput3
        '
        Me.picInput3.Image = CType(resources.GetObject("picInput3.Image"), System.Drawing.Image)
        Me.picInput3.Location = New System.Drawing.Point(298, 196)
        Me.picInput3.Name = "picInput3"
        Me.picInput3.Size = New System.Drawing.Size(17, 17)
        Me.picInput3.TabIndex = 135
        Me.picInput3.TabStop = False
        '
        'picInput2
        '
        Me.picInput2.Image = CType(resources.GetObject("picInput2.Image"), System.Drawing.Image)
        Me.picInput2.Location = New System.Drawing.Point(298, 161)
        Me.picInput2.Name = "picInput2"
        Me.picInput2.Size = New System.Drawing.Size(17, 17)
        Me.picInput2.TabIndex = 134
        Me.picInput2.TabStop = False
        '
        'picInput1
        '
        Me.picInput1.Image = CType(resources.GetObject("picInput1.Image"), System.Drawing.Image)
        Me.picInput1.Location = New System.Drawing.Point(298, 126)
        Me.picInput1.Name = "picInput1"
        Me.picInput1.Size = New System.Drawing.Size(17, 17)
        Me.picInput1.TabIndex = 133
        Me.picInput1.TabStop = False
        '
        'labInput7
        '
        Me.labInput7.AutoSize = True
        Me.labInput7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInput7.Location = New System.Drawing.Point(37, 336)
        Me.labInput7.Name = "labInput7"
        Me.labInput7.Size = New System.Drawing.Size(14, 13)
        Me.labInput7.TabIndex = 132
        Me.labInput7.Text = "6"
        '
        'labInput6
        '
        Me.labInput6.AutoSize = True
        Me.labInput6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInput6.Location = New System.Drawing.Point(37, 301)
        Me.labInput6.Name = "labInput6"
        Me.labInput6.Size = New System.Drawing.Size(14, 13)
        Me.labInput6.TabIndex = 131
        Me.labInput6.Text = "5"
        '
        'labInput5
        '
        Me.labInput5.AutoSize = True
        Me.labInput5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInput5.Location = New System.Drawing.Point(37, 266)
        Me.labInput5.Name = "labInput5"
        Me.labInput5.Size = New System.Drawing.Size(14, 13)
        Me.labInput5.TabIndex = 130
        Me.labInput5.Text = "4"
        '
        'labInput4
        '
        Me.labInput4.AutoSize = True
        Me.labInput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInput4.Location = New System.Drawing.Point(37, 231)
        Me.labInput4.Name = "labInput4"
        Me.labInput4.Size = New System.Drawing.Size(14, 13)
        Me.labInput4.TabIndex = 129
        Me.labInput4.Text = "3"
        '
        'labInput3
        '
        Me.labInput3.AutoSize = True
        Me.labInput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInput3.Location = New System.Drawing.Point(37, 196)
        Me.labInput3.Name = "labInput3"
        Me.labInput3.Size = New System.Drawing.Size(14, 13)
        Me.labInput3.TabIndex = 128
        Me.labInput3.Text = "2"
        '
        'labInput2
        '
        Me.labInput2.AutoSize = True
        Me.labInput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInput2.Location = New System.Drawing.Point(37, 161)
        Me.labInput2.Name = "labInput2"
        Me.labInput2.Size = New System.Drawing.Size(14, 13)
        Me.labInput2.TabIndex = 127
        Me.labInput2.Text = "1"
        '
        'labInput1
        '
        Me.labInput1.AutoSize = True
        Me.labInput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInput1.Location = New System.Drawing.Point(37, 126)
        Me.labInput1.Name = "labInput1"
        Me.labInput1.Size = New System.Drawing.Size(14, 13)
        Me.labInput1.TabIndex = 126
        Me.labInput1.Text = "0"
        '
        'cboInput7
        '
        Me.cboInput7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInput7.FormattingEnabled = True
        Me.cboInput7.Location = New System.Drawing.Point(60, 333)
        Me.cboInput7.Name = "cboInput7"
        Me.cboInput7.Size = New System.Drawing.Size(232, 21)
        Me.cboInput7.TabIndex = 125
        '
        'cboInput6
        '
        Me.cboInput6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInput6.FormattingEnabled = True
        Me.cboInput6.Location = New System.Drawing.Point(60, 298)
        Me.cboInput6.Name = "cboInput6"
        Me.cboInput6.Size = New System.Drawing.Size(232, 21)
        Me.cboInput6.TabIndex = 124
        '
        'cboInput5
        '
        Me.cboInput5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInput5.FormattingEnabled = True
        Me.cboInput5.Location = New System.Drawing.Point(60, 263)
        Me.cboInput5.Name = "cboInput5"
        Me.cboInput5.Size = New System.Drawing.Size(232, 21)
        Me.cboInput5.TabIndex = 123
        '
        'cboInput4
        '
        Me.cboInput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInput4.FormattingEnabled = True
        Me.cboInput4.Location = New System.Drawing.Point(60, 228)
        Me.cboInput4.Name = "cboInput4"
        Me.cboInput4.Size = New System.Drawing.Size(232, 21)
        Me.cboInput4.TabIndex = 122
        '
        'cboInput3
        '
        Me.cboInput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInput3.FormattingEnabled = True
        Me.cboInput3.Location = New System.Drawing.Point(60, 193)
        Me.cboInput3.Name = "cboInput3"
        Me.cboInput3.Size = New System.Drawing.Size(232, 21)
        Me.cboInput3.TabIndex = 121
        '
        'cboInput2
        '
        Me.cboInput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInput2.FormattingEnabled = True
        Me.cboInput2.Location = New System.Drawing.Point(60, 158)
        Me.cboInput2.Name = "cboInput2"
        Me.cboInput2.Size = New System.Drawing.Size(232, 21)
        Me.cboInput2.TabIndex = 120
        '
        'cboInput1
        '
        Me.cboInput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInput1.FormattingEnabled = True
        Me.cboInput1.Location = New System.Drawing.Point(60, 123)
        Me.cboInput1.Name = "cboInput1"
        Me.cboInput1.Size = New System.Drawing.Size(232, 21)
        Me.cboInput1.TabIndex = 119
        '
        'labInputNumber
        '
        Me.labInputNumber.AutoSize = True
        Me.labInputNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputNumber.Location = New System.Drawing.Point(23, 98)
        Me.labInputNumber.Name = "labInputNumber"
        Me.labInputNumber.Size = New System.Drawing.Size(50, 13)
        Me.labInputNumber.TabIndex = 118
        Me.labInputNumber.Text = "Number"
        '
        'labInputFunction
        '
        Me.labInputFunction.AutoSize = True
        Me.labInputFunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputFunction.Location = New System.Drawing.Point(150, 98)
        Me.labInputFunction.Name = "labInputFunction"
        Me.labInputFunction.Size = New System.Drawing.Size(56, 13)
        Me.labInputFunction.TabIndex = 117
        Me.labInputFunction.Text = "Function"
        '
        'labInputStatus
        '
        Me.labInputStatus.AutoSize = True
        Me.labInputStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInputStatus.Location = New System.Drawing.Point(282, 98)
        Me.labInputStatus.Name = "labInputStatus"
        Me.labInputStatus.Size = New System.Drawing.Size(43, 13)
        Me.labInputStatus.TabIndex = 116
        Me.labInputStatus.Text = "Status"
        '
        'labOutputs
        '
        Me.labOutputs.AutoSize = True
        Me.labOutputs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutputs.Location = New System.Drawing.Point(364, 42)
        Me.labOutputs.Name = "labOutputs"
        Me.labOutputs.Size = New System.Drawing.Size(51, 13)
        Me.labOutputs.TabIndex = 141
        Me.labOutputs.Text = "Outputs"
        '
        'labOutputsSeparator
        '
        Me.labOutputsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labOutputsSeparator.Location = New System.Drawing.Point(353, 49)
        Me.labOutputsSeparator.Name = "labOutputsSeparator"
        Me.labOutputsSeparator.Size = New System.Drawing.Size(260, 2)
        Me.labOutputsSeparator.TabIndex = 140
        Me.labOutputsSeparator.Text = "Label23"
        '
        'picOutput7
        '
        Me.picOutput7.Image = CType(resources.GetObject("picOutput7.Image"), System.Drawing.Image)
        Me.picOutput7.Location = New System.Drawing.Point(614, 336)
        Me.picOutput7.Name = "picOutput7"
        Me.picOutput7.Size = New System.Drawing.Size(17, 17)
        Me.picOutput7.TabIndex = 165
        Me.picOutput7.TabStop = False
        '
        'picOutput6
        '
        Me.picOutput6.Image = CType(resources.GetObject("picOutput6.Image"), System.Drawing.Image)
        Me.picOutput6.Location = New System.Drawing.Point(614, 301)
        Me.picOutput6.Name = "picOutput6"
        Me.picOutput6.Size = New System.Drawing.Size(17, 17)
        Me.picOutput6.TabIndex = 164
        Me.picOutput6.TabStop = False
        '
        'picOutput5
        '
        Me.picOutput5.Image = CType(resources.GetObject("picOutput5.Image"), System.Drawing.Image)
        Me.picOutput5.Location = New System.Drawing.Point(614, 266)
        Me.picOutput5.Name = "picOutput5"
        Me.picOutput5.Size = New System.Drawing.Size(17, 17)
        Me.picOutput5.TabIndex = 163
        Me.picOutput5.TabStop = False
        '
        'picOutput4
        '
        Me.picOutput4.Image = CType(resources.GetObject("picOutput4.Image"), System.Drawing.Image)
        Me.picOutput4.Location = New System.Drawing.Point(614, 231)
        Me.picOutput4.Name = "picOutput4"
        Me.picOutput4.Size = New System.Drawing.Size(17, 17)
        Me.picOutput4.TabIndex = 162
        Me.picOutput4.TabStop = False
        '
        'picOutput3
        '
        Me.picOutput3.Image = CType(resources.GetObject("picOutput3.Image"), System.Drawing.Image)
        Me.picOutput3.Location = New System.Drawing.Point(614, 196)
        Me.picOutput3.Name = "picOutput3"
        Me.picOutput3.Size = New System.Drawing.Size(17, 17)
        Me.picOutput3.TabIndex = 161
        Me.picOutput3.TabStop = False
        '
        'picOutput2
        '
        Me.picOutput2.Image = CType(resources.GetObject("picOutput2.Image"), System.Drawing.Image)
        Me.picOutput2.Location = New System.Drawing.Point(614, 161)
        Me.picOutput2.Name = "picOutput2"
        Me.picOutput2.Size = New System.Drawing.Size(17, 17)
        Me.picOutput2.TabIndex = 160
        Me.picOutput2.TabStop = False
        '
        'picOutput1
        '
        Me.picOutput1.Image = CType(resources.GetObject("picOutput1.Image"), System.Drawing.Image)
        Me.picOutput1.Location = New System.Drawing.Point(614, 126)
        Me.picOutput1.Name = "picOutput1"
        Me.picOutput1.Size = New System.Drawing.Size(17, 17)
        Me.picOutput1.TabIndex = 159
        Me.picOutput1.TabStop = False
        '
        'labOutput7
        '
        Me.labOutput7.AutoSize = True
        Me.labOutput7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutput7.Location = New System.Drawing.Point(364, 336)
        Me.labOutput7.Name = "labOutput7"
        Me.labOutput7.Size = New System.Drawing.Size(14, 13)
        Me.labOutput7.TabIndex = 158
        Me.labOutput7.Text = "6"
        '
        'labOutput6
        '
        Me.labOutput6.AutoSize = True
        Me.labOutput6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutput6.Location = New System.Drawing.Point(364, 301)
        Me.labOutput6.Name = "labOutput6"
        Me.labOutput6.Size = New System.Drawing.Size(14, 13)
        Me.labOutput6.TabIndex = 157
        Me.labOutput6.Text = "5"
        '
        'labOutput5
        '
        Me.labOutput5.AutoSize = True
        Me.labOutput5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutput5.Location = New System.Drawing.Point(364, 266)
        Me.labOutput5.Name = "labOutput5"
        Me.labOutput5.Size = New System.Drawing.Size(14, 13)
        Me.labOutput5.TabIndex = 156
        Me.labOutput5.Text = "4"
        '
        'labOutput4
        '
        Me.labOutput4.AutoSize = True
        Me.labOutput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutput4.Location = New System.Drawing.Point(364, 231)
        Me.labOutput4.Name = "labOutput4"
        Me.labOutput4.Size = New System.Drawing.Size(14, 13)
        Me.labOutput4.TabIndex = 155
        Me.labOutput4.Text = "3"
        '
        'labOutput3
        '
        Me.labOutput3.AutoSize = True
        Me.labOutput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutput3.Location = New System.Drawing.Point(364, 196)
        Me.labOutput3.Name = "labOutput3"
        Me.labOutput3.Size = New System.Drawing.Size(14, 13)
        Me.labOutput3.TabIndex = 154
        Me.labOutput3.Text = "2"
        '
        'labOutput2
        '
        Me.labOutput2.AutoSize = True
        Me.labOutput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutput2.Location = New System.Drawing.Point(364, 161)
        Me.labOutput2.Name = "labOutput2"
        Me.labOutput2.Size = New System.Drawing.Size(14, 13)
        Me.labOutput2.TabIndex = 153
        Me.labOutput2.Text = "1"
        '
        'labOutput1
        '
        Me.labOutput1.AutoSize = True
        Me.labOutput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutput1.Location = New System.Drawing.Point(364, 126)
        Me.labOutput1.Name = "labOutput1"
        Me.labOutput1.Size = New System.Drawing.Size(14, 13)
        Me.labOutput1.TabIndex = 152
        Me.labOutput1.Text = "0"
        '
        'cboOutput7
        '
        Me.cboOutput7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOutput7.FormattingEnabled = True
        Me.cboOutput7.Location = New System.Drawing.Point(387, 333)
        Me.cboOutput7.Name = "cboOutput7"
        Me.cboOutput7.Size = New System.Drawing.Size(221, 21)
        Me.cboOutput7.TabIndex = 151
        '
        'cboOutput6
        '
        Me.cboOutput6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOutput6.FormattingEnabled = True
        Me.cboOutput6.Location = New System.Drawing.Point(387, 298)
        Me.cboOutput6.Name = "cboOutput6"
        Me.cboOutput6.Size = New System.Drawing.Size(221, 21)
        Me.cboOutput6.TabIndex = 150
        '
        'cboOutput5
        '
        Me.cboOutput5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOutput5.FormattingEnabled = True
        Me.cboOutput5.Location = New System.Drawing.Point(387, 263)
        Me.cboOutput5.Name = "cboOutput5"
        Me.cboOutput5.Size = New System.Drawing.Size(221, 21)
        Me.cboOutput5.TabIndex = 149
        '
        'cboOutput4
        '
        Me.cboOutput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOutput4.FormattingEnabled = True
        Me.cboOutput4.Location = New System.Drawing.Point(387, 228)
        Me.cboOutput4.Name = "cboOutput4"
        Me.cboOutput4.Size = New System.Drawing.Size(221, 21)
        Me.cboOutput4.TabIndex = 148
        '
        'cboOutput3
        '
        Me.cboOutput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOutput3.FormattingEnabled = True
        Me.cboOutput3.Location = New System.Drawing.Point(387, 193)
        Me.cboOutput3.Name = "cboOutput3"
        Me.cboOutput3.Size = New System.Drawing.Size(221, 21)
        Me.cboOutput3.TabIndex = 147
        '
        'cboOutput2
        '
        Me.cboOutput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOutput2.FormattingEnabled = True
        Me.cboOutput2.Location = New System.Drawing.Point(387, 158)
        Me.cboOutput2.Name = "cboOutput2"
        Me.cboOutput2.Size = New System.Drawing.Size(221, 21)
        Me.cboOutput2.TabIndex = 146
        '
        'cboOutput1
        '
        Me.cboOutput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOutput1.FormattingEnabled = True
        Me.cboOutput1.Location = New System.Drawing.Point(387, 123)
        Me.cboOutput1.Name = "cboOutput1"
        Me.cboOutput1.Size = New System.Drawing.Size(221, 21)
        Me.cboOutput1.TabIndex = 145
        '
        'labOutputNumber
        '
        Me.labOutputNumber.AutoSize = True
        Me.labOutputNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutputNumber.Location = New System.Drawing.Point(350, 98)
        Me.labOutputNumber.Name = "labOutputNumber"
        Me.labOutputNumber.Size = New System.Drawing.Size(50, 13)
        Me.labOutputNumber.TabIndex = 144
        Me.labOutputNumber.Text = "Number"
        '
        'labOutputFunction
        '
        Me.labOutputFunction.AutoSize = True
        Me.labOutputFunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutputFunction.Location = New System.Drawing.Point(480, 98)
        Me.labOutputFunction.Name = "labOutputFunction"
        Me.labOutputFunction.Size = New System.Drawing.Size(56, 13)
        Me.labOutputFunction.TabIndex = 143
        Me.labOutputFunction.Text = "Function"
        '
        'labOutputStatus
        '
        Me.labOutputStatus.AutoSize = True
        Me.labOutputStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutputStatus.Location = New System.Drawing.Point(595, 98)
        Me.labOutputStatus.Name = "labOutputStatus"
        Me.labOutputStatus.Size = New System.Drawing.Size(43, 13)
        Me.labOutputStatus.TabIndex = 142
        Me.labOutputStatus.Text = "Status"
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 250
        '
        'tmrUpdateDelay
        '
        Me.tmrUpdateDelay.Interval = 2000
        '
        'labPowerApplied
        '
        Me.labPowerApplied.AutoSize = True
        Me.labPowerApplied.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPowerApplied.Location = New System.Drawing.Point(386, 368)
        Me.labPowerApplied.Name = "labPowerApplied"
        Me.labPowerApplied.Size = New System.Drawing.Size(88, 13)
        Me.labPowerApplied.TabIndex = 166
        Me.labPowerApplied.Text = "Power Applied"
        '
        'picPowerApplied
        '
        Me.picPowerApplied.Image = CType(resources.GetObject("picPowerApplied.Image"), System.Drawing.Image)
        Me.picPowerApplied.Location = New System.Drawing.Point(615, 369)
        Me.picPowerApplied.Name = "picPowerApplied"
        Me.picPowerApplied.Size = New System.Drawing.Size(17, 17)
        Me.picPowerApplied.TabIndex = 167
        Me.picPowerApplied.TabStop = False
        '
        'labEPCLevel
        '
        Me.labEPCLevel.AutoSize = True
        Me.labEPCLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEPCLevel.Location = New System.Drawing.Point(3, 0)
        Me.labEPCLevel.Name = "labEPCLevel"
        Me.labEPCLevel.Size = New System.Drawing.Size(87, 13)
        Me.labEPCLevel.TabIndex = 168
        Me.labEPCLevel.Text = "EPC Level (%)"
        Me.labEPCLevel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labEPCLevelVal
        '
        Me.labEPCLevelVal.AutoSize = True
        Me.labEPCLevelVal.BackColor = System.Drawing.Color.White
        Me.labEPCLevelVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labEPCLevelVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEPCLevelVal.Location = New System.Drawing.Point(96, 0)
        Me.labEPCLevelVal.Name = "labEPCLevelVal"
        Me.labEPCLevelVal.Size = New System.Drawing.Size(15, 15)
        Me.labEPCLevelVal.TabIndex = 169
        Me.labEPCLevelVal.Text = "0"
        Me.labEPCLevelVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'restoreDefaultInpBtn
        '
        Me.restoreDefaultInpBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.restoreDefaultInpBtn.Location = New System.Drawing.Point(26, 63)
        Me.restoreDefaultInpBtn.Name = "restoreDefaultInpBtn"
        Me.restoreDefaultInpBtn.Size = New System.Drawing.Size(289, 27)
        Me.restoreDefaultInpBtn.TabIndex = 170
        Me.restoreDefaultInpBtn.Text = "Restore Default Input Functions"
        Me.restoreDefaultInpBtn.UseVisualStyleBackColor = True
        '
        'restoreDefaultOutBtn
        '
        Me.restoreDefaultOutBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.restoreDefaultOutBtn.Location = New System.Drawing.Point(354, 63)
        Me.restoreDefaultOutBtn.Name = "restoreDefaultOutBtn"
        Me.restoreDefaultOutBtn.Size = New System.Drawing.Size(277, 27)
        Me.restoreDefaultOutBtn.TabIndex = 171
        Me.restoreDefaultOutBtn.Text = "Restore Default Output Functions"
        Me.restoreDefaultOutBtn.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.labEPCLevel, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.labEPCLevelVal, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(60, 369)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(232, 17)
        Me.TableLayoutPanel1.TabIndex = 172
        '
        'frmMCIF
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(651, 409)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.restoreDefaultOutBtn)
        Me.Controls.Add(Me.restoreDefaultInpBtn)
        Me.Controls.Add(Me.picPowerApplied)
        Me.Controls.Add(Me.labPowerApplied)
        Me.Controls.Add(Me.picOutput7)
        Me.Controls.Add(Me.picOutput6)
        Me.Controls.Add(Me.picOutput5)
        Me.Controls.Add(Me.picOutput4)
        Me.Controls.Add(Me.picOutput3)
        Me.Controls.Add(Me.picOutput2)
        Me.Controls.Add(Me.picOutput1)
        Me.Controls.Add(Me.labOutput7)
        Me.Controls.Add(Me.labOutput6)
        Me.Controls.Add(Me.labOutput5)
        Me.Controls.Add(Me.labOutput4)
        Me.Controls.Add(Me.labOutput3)
        Me.Controls.Add(Me.labOutput2)
        Me.Controls.Add(Me.labOutput1)
        Me.Controls.Add(Me.cboOutput7)
        Me.Controls.Add(Me.cboOutput6)
        Me.Controls.Add(Me.cboOutput5)
        Me.Controls.Add(Me.cboOutput4)
        Me.Controls.Add(Me.cboOutput3)
        Me.Controls.Add(Me.cboOutput2)
        Me.Controls.Add(Me.cboOutput1)
        Me.Controls.Add(Me.labOutputNumber)
        Me.Controls.Add(Me.labOutputFunction)
        Me.Controls.Add(Me.labOutputStatus)
        Me.Controls.Add(Me.labOutputs)
        Me.Controls.Add(Me.labOutputsSeparator)
        Me.Controls.Add(Me.picInput7)
        Me.Controls.Add(Me.picInput6)
        Me.Controls.Add(Me.picInput5)
        Me.Controls.Add(Me.picInput4)
        Me.Controls.Add(Me.picInput3)
        Me.Controls.Add(Me.picInput2)
        Me.Controls.Add(Me.picInput1)
        Me.Controls.Add(Me.labInput7)
        Me.Controls.Add(Me.labInput6)
        Me.Controls.Add(Me.labInput5)
        Me.Controls.Add(Me.labInput4)
        Me.Controls.Add(Me.labInput3)
        Me.Controls.Add(Me.labInput2)
        Me.Controls.Add(Me.labInput1)
        Me.Controls.Add(Me.cboInput7)
        Me.Controls.Add(Me.cboInput6)
        Me.Controls.Add(Me.cboInput5)
        Me.Controls.Add(Me.cboInput4)
        Me.Controls.Add(Me.cboInput3)
        Me.Controls.Add(Me.cboInput2)
        Me.Controls.Add(Me.cboInput1)
        Me.Controls.Add(Me.labInputNumber)
        Me.Controls.Add(Me.labInputFunction)
        Me.Controls.Add(Me.labInputStatus)
        Me.Controls.Add(Me.labInputs)
        Me.Controls.Add(Me.labInputsSeparator)
        Me.Controls.Add(Me.tsLocalToolStrip)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMCIF"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Maintenance - Machine Interface"
        Me.tsLocalToolStrip.ResumeLayout(False)
        Me.tsLocalToolStrip.PerformLayout()
        CType(Me.picInput7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInput1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPowerApplied, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsLocalToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnPowerTest As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnInterlockStatus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnSoftwareVersions As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnCommunicationsMonitor As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnMachineInterface As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents labInputs As System.Windows.Forms.Label
    Friend WithEvents labInputsSeparator As System.Windows.Forms.Label
    Friend WithEvents picInput7 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput6 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput5 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput4 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput3 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput2 As System.Windows.Forms.PictureBox
    Friend WithEvents picInput1 As System.Windows.Forms.PictureBox
    Friend WithEvents labInput7 As System.Windows.Forms.Label
    Friend WithEvents labInput6 As System.Windows.Forms.Label
    Friend WithEvents labInput5 As System.Windows.Forms.Label
    Friend WithEvents labInput4 As System.Windows.Forms.Label
    Friend WithEvents labInput3 As System.Windows.Forms.Label
    Friend WithEvents labInput2 As System.Windows.Forms.Label
    Friend WithEvents labInput1 As System.Windows.Forms.Label
    Friend WithEvents cboInput7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboInput6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboInput5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboInput4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboInput3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboInput2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboInput1 As System.Windows.Forms.ComboBox
    Friend WithEvents labInputNumber As System.Windows.Forms.Label
    Friend WithEvents labInputFunction As System.Windows.Forms.Label
    Friend WithEvents labInputStatus As System.Windows.Forms.Label
    Friend WithEvents labOutputs As System.Windows.Forms.Label
    Friend WithEvents labOutputsSeparator As System.Windows.Forms.Label
    Friend WithEvents picOutput7 As System.Windows.Forms.PictureBox
    Friend WithEvents picOutput6 As System.Windows.Forms.PictureBox
    Friend WithEvents picOutput5 As System.Windows.Forms.PictureBox
    Friend WithEvents picOutput4 As System.Windows.Forms.PictureBox
    Friend WithEvents picOutput3 As System.Windows.Forms.PictureBox
    Friend WithEvents picOutput2 As System.Windows.Forms.PictureBox
    Friend WithEvents picOutput1 As System.Windows.Forms.PictureBox
    Friend WithEvents labOutput7 As System.Windows.Forms.Label
    Friend WithEvents labOutput6 As System.Windows.Forms.Label
    Friend WithEvents labOutput5 As System.Windows.Forms.Label
    Friend WithEvents labOutput4 As System.Windows.Forms.Label
    Friend WithEvents labOutput3 As System.Windows.Forms.Label
    Friend WithEvents labOutput2 As System.Windows.Forms.Label
    Friend WithEvents labOutput1 As System.Windows.Forms.Label
    Friend WithEvents cboOutput7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboOutput6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboOutput5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboOutput4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboOutput3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboOutput2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboOutput1 As System.Windows.Forms.ComboBox
    Friend WithEvents labOutputNumber As System.Windows.Forms.Label
    Friend WithEvents labOutputFunction As System.Windows.Forms.Label
    Friend WithEvents labOutputStatus As System.Windows.Forms.Label
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents tmrUpdateDelay As System.Windows.Forms.Timer
    Friend WithEvents tslbtnAdvancedDiagnostics As System.Windows.Forms.ToolStripButton
    Friend WithEvents labPowerApplied As System.Windows.Forms.Label
    Friend WithEvents picPowerApplied As System.Windows.Forms.PictureBox
    Friend WithEvents labEPCLevel As System.Windows.Forms.Label
    Friend WithEvents labEPCLevelVal As System.Windows.Forms.Label
    Friend WithEvents tslbtnChangeConfig As System.Windows.Forms.ToolStripButton
    Friend WithEvents restoreDefaultInpBtn As System.Windows.Forms.Button
    Friend WithEvents restoreDefaultOutBtn As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tsSaveConfig As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsOpenConfig As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
End Class
