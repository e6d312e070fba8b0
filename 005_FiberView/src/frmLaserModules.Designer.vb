Partial Class frmLaserModules
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLaserModules))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgStatus = New System.Windows.Forms.DataGridView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsConfigureModuleView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsShowAllModules = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsHideAllModules = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSelectModules = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsConfigureFeatureView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSetToDefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSelectFeatures = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsResetEngineeringAlarms = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsDock = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbModule = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnUpdateConfig = New System.Windows.Forms.Button()
        Me.btnSetModuleMap = New System.Windows.Forms.Button()
        Me.btnDetails = New System.Windows.Forms.Button()
        Me.btnStatus = New System.Windows.Forms.Button()
        Me.btnDigital = New System.Windows.Forms.Button()
        Me.btnLimits = New System.Windows.Forms.Button()
        Me.btnConfiguration = New System.Windows.Forms.Button()
        Me.btnAnalogue = New System.Windows.Forms.Button()
        Me.dgDetails = New System.Windows.Forms.DataGridView()
        Me.dgAnalogue = New System.Windows.Forms.DataGridView()
        Me.dgDigital = New System.Windows.Forms.DataGridView()
        Me.dgLimits = New System.Windows.Forms.DataGridView()
        Me.dgConfiguration = New System.Windows.Forms.DataGridView()
        Me.dgModuleMap = New System.Windows.Forms.DataGridView()
        Me.tmrReadDataStore = New System.Windows.Forms.Timer(Me.components)
        Me.tmrGetLaserData = New System.Windows.Forms.Timer(Me.components)
        Me.tbForm = New System.Windows.Forms.TableLayoutPanel()
        Me.tmrModuleConfig = New System.Windows.Forms.Timer(Me.components)
        Me.tmrReadSingleModuleConfig = New System.Windows.Forms.Timer(Me.components)
        Me.tmrConfigRead = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dgStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.tbModule.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgAnalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgDigital, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgLimits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgConfiguration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgModuleMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgStatus
        '
        Me.dgStatus.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgStatus.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgStatus.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgStatus.Location = New System.Drawing.Point(6, 46)
        Me.dgStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.dgStatus.Name = "dgStatus"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgStatus.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgStatus.RowHeadersWidth = 51
        Me.dgStatus.Size = New System.Drawing.Size(0, 0)
        Me.dgStatus.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsConfigureModuleView, Me.tsConfigureFeatureView, Me.tsResetEngineeringAlarms, Me.tsDock, Me.tsRefresh})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(337, 28)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsConfigureModuleView
        '
        Me.tsConfigureModuleView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsShowAllModules, Me.tsHideAllModules, Me.tsSelectModules})
        Me.tsConfigureModuleView.Name = "tsConfigureModuleView"
        Me.tsConfigureModuleView.Size = New System.Drawing.Size(144, 24)
        Me.tsConfigureModuleView.Text = "Configure Module View"
        Me.tsConfigureModuleView.Visible = False
        '
        'tsShowAllModules
        '
        Me.tsShowAllModules.Name = "tsShowAllModules"
        Me.tsShowAllModules.Size = New System.Drawing.Size(199, 22)
        Me.tsShowAllModules.Text = "Show all Modules"
        '
        'tsHideAllModules
        '
        Me.tsHideAllModules.Name = "tsHideAllModules"
        Me.tsHideAllModules.Size = New System.Drawing.Size(199, 22)
        Me.tsHideAllModules.Text = "Hide all Modules"
        '
        'tsSelectModules
        '
        Me.tsSelectModules.Name = "tsSelectModules"
        Me.tsSelectModules.Size = New System.Drawing.Size(199, 22)
        Me.tsSelectModules.Text = "Select modules to show"
        '
        'tsConfigureFeatureView
        '
        Me.tsConfigureFeatureView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsSetToDefault, Me.tsSelectFeatures})
        Me.tsConfigureFeatureView.Name = "tsConfigureFeatureView"
        Me.tsConfigureFeatureView.Size = New System.Drawing.Size(142, 24)
        Me.tsConfigureFeatureView.Text = "Configure Feature View"
        Me.tsConfigureFeatureView.Visible = False
        '
        'tsSetToDefault
        '
        Me.tsSetToDefault.Name = "tsSetToDefault"
        Me.tsSetToDefault.Size = New System.Drawing.Size(190, 22)
        Me.tsSetToDefault.Text = "Set to default"
        Me.tsSetToDefault.ToolTipText = "Show all"
        '
        'tsSelectFeatures
        '
        Me.tsSelectFeatures.Name = "tsSelectFeatures"
        Me.tsSelectFeatures.Size = New System.Drawing.Size(190, 22)
        Me.tsSelectFeatures.Text = "Select features to hide"
        '
        'tsResetEngineeringAlarms
        '
        Me.tsResetEngineeringAlarms.Name = "tsResetEngineeringAlarms"
        Me.tsResetEngineeringAlarms.Padding = New System.Windows.Forms.Padding(20, 0, 4, 0)
        Me.tsResetEngineeringAlarms.Size = New System.Drawing.Size(169, 24)
        Me.tsResetEngineeringAlarms.Text = "Reset Engineering Alarms"
        '
        'tsDock
        '
        Me.tsDock.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsDock.Image = My.Resources.Resources.Fullscreen_Icon_715x715
        Me.tsDock.Name = "tsDock"
        Me.tsDock.Size = New System.Drawing.Size(83, 24)
        Me.tsDock.Text = "Undock "
        Me.tsDock.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tsRefresh
        '
        Me.tsRefresh.Image = My.Resources.Resources.reload_22_222
        Me.tsRefresh.Name = "tsRefresh"
        Me.tsRefresh.Size = New System.Drawing.Size(78, 24)
        Me.tsRefresh.Text = "Refresh"
        Me.tsRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tsRefresh.ToolTipText = "Requests all the data from the laser"
        '
        'tbModule
        '
        Me.tbModule.AutoScroll = True
        Me.tbModule.BackColor = System.Drawing.SystemColors.Control
        Me.tbModule.ColumnCount = 1
        Me.tbModule.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbModule.Controls.Add(Me.TableLayoutPanel1, 0, 15)
        Me.tbModule.Controls.Add(Me.btnDetails, 0, 0)
        Me.tbModule.Controls.Add(Me.btnStatus, 0, 2)
        Me.tbModule.Controls.Add(Me.btnDigital, 0, 6)
        Me.tbModule.Controls.Add(Me.btnLimits, 0, 8)
        Me.tbModule.Controls.Add(Me.btnConfiguration, 0, 10)
        Me.tbModule.Controls.Add(Me.btnAnalogue, 0, 4)
        Me.tbModule.Controls.Add(Me.dgDetails, 0, 1)
        Me.tbModule.Controls.Add(Me.dgStatus, 0, 3)
        Me.tbModule.Controls.Add(Me.dgAnalogue, 0, 5)
        Me.tbModule.Controls.Add(Me.dgDigital, 0, 7)
        Me.tbModule.Controls.Add(Me.dgLimits, 0, 9)
        Me.tbModule.Controls.Add(Me.dgConfiguration, 0, 11)
        Me.tbModule.Controls.Add(Me.dgModuleMap, 0, 14)
        Me.tbModule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbModule.Location = New System.Drawing.Point(3, 31)
        Me.tbModule.Name = "tbModule"
        Me.tbModule.Padding = New System.Windows.Forms.Padding(6, 0, 10, 0)
        Me.tbModule.RowCount = 16
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbModule.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.tbModule.Size = New System.Drawing.Size(677, 345)
        Me.tbModule.TabIndex = 1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.btnUpdateConfig, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSetModuleMap, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(9, 141)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(367, 38)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'btnUpdateConfig
        '
        Me.btnUpdateConfig.AutoSize = True
        Me.btnUpdateConfig.Location = New System.Drawing.Point(177, 3)
        Me.btnUpdateConfig.Name = "btnUpdateConfig"
        Me.btnUpdateConfig.Size = New System.Drawing.Size(187, 32)
        Me.btnUpdateConfig.TabIndex = 14
        Me.btnUpdateConfig.Text = "Refresh Module Configuration Table"
        Me.btnUpdateConfig.UseVisualStyleBackColor = True
        Me.btnUpdateConfig.Visible = False
        '
        'btnSetModuleMap
        '
        Me.btnSetModuleMap.AutoSize = True
        Me.btnSetModuleMap.Location = New System.Drawing.Point(3, 3)
        Me.btnSetModuleMap.Name = "btnSetModuleMap"
        Me.btnSetModuleMap.Size = New System.Drawing.Size(168, 32)
        Me.btnSetModuleMap.TabIndex = 13
        Me.btnSetModuleMap.Text = "Set Module Configuration"
        Me.btnSetModuleMap.UseVisualStyleBackColor = True
        Me.btnSetModuleMap.Visible = False
        '
        'btnDetails
        '
        Me.btnDetails.AutoSize = True
        Me.btnDetails.FlatAppearance.BorderSize = 0
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDetails.Image = CType(resources.GetObject("btnDetails.Image"), System.Drawing.Image)
        Me.btnDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDetails.Location = New System.Drawing.Point(6, 0)
        Me.btnDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(76, 23)
        Me.btnDetails.TabIndex = 10
        Me.btnDetails.Tag = "UP"
        Me.btnDetails.Text = "Details"
        Me.btnDetails.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDetails.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDetails.UseVisualStyleBackColor = True
        '
        'btnStatus
        '
        Me.btnStatus.AutoSize = True
        Me.btnStatus.FlatAppearance.BorderSize = 0
        Me.btnStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStatus.Image = CType(resources.GetObject("btnStatus.Image"), System.Drawing.Image)
        Me.btnStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStatus.Location = New System.Drawing.Point(6, 23)
        Me.btnStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.btnStatus.Name = "btnStatus"
        Me.btnStatus.Size = New System.Drawing.Size(73, 23)
        Me.btnStatus.TabIndex = 2
        Me.btnStatus.Tag = "UP"
        Me.btnStatus.Text = "Status"
        Me.btnStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStatus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStatus.UseVisualStyleBackColor = True
        '
        'btnDigital
        '
        Me.btnDigital.AutoSize = True
        Me.btnDigital.FlatAppearance.BorderSize = 0
        Me.btnDigital.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDigital.Image = CType(resources.GetObject("btnDigital.Image"), System.Drawing.Image)
        Me.btnDigital.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDigital.Location = New System.Drawing.Point(6, 69)
        Me.btnDigital.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDigital.Name = "btnDigital"
        Me.btnDigital.Size = New System.Drawing.Size(72, 23)
        Me.btnDigital.TabIndex = 7
        Me.btnDigital.Tag = "UP"
        Me.btnDigital.Text = "Digital"
        Me.btnDigital.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDigital.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDigital.UseVisualStyleBackColor = True
        '
        'btnLimits
        '
        Me.btnLimits.AutoSize = True
        Me.btnLimits.FlatAppearance.BorderSize = 0
        Me.btnLimits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimits.Image = CType(resources.GetObject("btnLimits.Image"), System.Drawing.Image)
        Me.btnLimits.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLimits.Location = New System.Drawing.Point(6, 92)
        Me.btnLimits.Margin = New System.Windows.Forms.Padding(0)
        Me.btnLimits.Name = "btnLimits"
        Me.btnLimits.Size = New System.Drawing.Size(109, 23)
        Me.btnLimits.TabIndex = 5
        Me.btnLimits.Tag = "UP"
        Me.btnLimits.Text = "Alarm Limits"
        Me.btnLimits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLimits.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLimits.UseVisualStyleBackColor = True
        '
        'btnConfiguration
        '
        Me.btnConfiguration.AutoSize = True
        Me.btnConfiguration.FlatAppearance.BorderSize = 0
        Me.btnConfiguration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfiguration.Image = CType(resources.GetObject("btnConfiguration.Image"), System.Drawing.Image)
        Me.btnConfiguration.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfiguration.Location = New System.Drawing.Point(6, 115)
        Me.btnConfiguration.Margin = New System.Windows.Forms.Padding(0)
        Me.btnConfiguration.Name = "btnConfiguration"
        Me.btnConfiguration.Size = New System.Drawing.Size(144, 23)
        Me.btnConfiguration.TabIndex = 8
        Me.btnConfiguration.Tag = "UP"
        Me.btnConfiguration.Text = "Configure Laser Module"
        Me.btnConfiguration.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfiguration.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConfiguration.UseVisualStyleBackColor = True
        '
        'btnAnalogue
        '
        Me.btnAnalogue.AutoSize = True
        Me.btnAnalogue.FlatAppearance.BorderSize = 0
        Me.btnAnalogue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnalogue.Image = CType(resources.GetObject("btnAnalogue.Image"), System.Drawing.Image)
        Me.btnAnalogue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnalogue.Location = New System.Drawing.Point(6, 46)
        Me.btnAnalogue.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAnalogue.Name = "btnAnalogue"
        Me.btnAnalogue.Size = New System.Drawing.Size(93, 23)
        Me.btnAnalogue.TabIndex = 6
        Me.btnAnalogue.Tag = "UP"
        Me.btnAnalogue.Text = "Analogue"
        Me.btnAnalogue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnalogue.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAnalogue.UseVisualStyleBackColor = True
        '
        'dgDetails
        '
        Me.dgDetails.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDetails.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgDetails.Location = New System.Drawing.Point(6, 23)
        Me.dgDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.dgDetails.Name = "dgDetails"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDetails.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgDetails.RowHeadersWidth = 51
        Me.dgDetails.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgDetails.Size = New System.Drawing.Size(0, 0)
        Me.dgDetails.TabIndex = 11
        '
        'dgAnalogue
        '
        Me.dgAnalogue.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgAnalogue.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgAnalogue.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgAnalogue.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgAnalogue.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgAnalogue.Location = New System.Drawing.Point(6, 69)
        Me.dgAnalogue.Margin = New System.Windows.Forms.Padding(0)
        Me.dgAnalogue.Name = "dgAnalogue"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgAnalogue.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgAnalogue.RowHeadersWidth = 51
        Me.dgAnalogue.Size = New System.Drawing.Size(0, 0)
        Me.dgAnalogue.TabIndex = 1
        '
        'dgDigital
        '
        Me.dgDigital.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgDigital.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDigital.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgDigital.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDigital.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgDigital.Location = New System.Drawing.Point(6, 92)
        Me.dgDigital.Margin = New System.Windows.Forms.Padding(0)
        Me.dgDigital.Name = "dgDigital"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDigital.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgDigital.RowHeadersWidth = 51
        Me.dgDigital.Size = New System.Drawing.Size(0, 0)
        Me.dgDigital.TabIndex = 3
        '
        'dgLimits
        '
        Me.dgLimits.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgLimits.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgLimits.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgLimits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLimits.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgLimits.Location = New System.Drawing.Point(6, 115)
        Me.dgLimits.Margin = New System.Windows.Forms.Padding(0)
        Me.dgLimits.Name = "dgLimits"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLimits.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgLimits.RowHeadersWidth = 80
        Me.dgLimits.Size = New System.Drawing.Size(0, 0)
        Me.dgLimits.TabIndex = 4
        '
        'dgConfiguration
        '
        Me.dgConfiguration.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgConfiguration.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgConfiguration.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgConfiguration.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgConfiguration.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgConfiguration.Location = New System.Drawing.Point(6, 138)
        Me.dgConfiguration.Margin = New System.Windows.Forms.Padding(0)
        Me.dgConfiguration.Name = "dgConfiguration"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgConfiguration.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgConfiguration.RowHeadersWidth = 51
        Me.dgConfiguration.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgConfiguration.Size = New System.Drawing.Size(0, 0)
        Me.dgConfiguration.TabIndex = 9
        '
        'dgModuleMap
        '
        Me.dgModuleMap.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgModuleMap.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgModuleMap.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgModuleMap.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgModuleMap.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgModuleMap.Location = New System.Drawing.Point(6, 138)
        Me.dgModuleMap.Margin = New System.Windows.Forms.Padding(0)
        Me.dgModuleMap.Name = "dgModuleMap"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgModuleMap.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dgModuleMap.RowHeadersWidth = 51
        Me.dgModuleMap.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.dgModuleMap.Size = New System.Drawing.Size(0, 0)
        Me.dgModuleMap.TabIndex = 12
        '
        'tmrReadDataStore
        '
        Me.tmrReadDataStore.Interval = 250
        '
        'tmrGetLaserData
        '
        Me.tmrGetLaserData.Interval = 500
        '
        'tbForm
        '
        Me.tbForm.ColumnCount = 1
        Me.tbForm.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbForm.Controls.Add(Me.MenuStrip1, 0, 0)
        Me.tbForm.Controls.Add(Me.tbModule, 0, 1)
        Me.tbForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbForm.Location = New System.Drawing.Point(0, 0)
        Me.tbForm.Margin = New System.Windows.Forms.Padding(2)
        Me.tbForm.Name = "tbForm"
        Me.tbForm.RowCount = 2
        Me.tbForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbForm.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbForm.Size = New System.Drawing.Size(683, 375)
        Me.tbForm.TabIndex = 2
        '
        'tmrModuleConfig
        '
        Me.tmrModuleConfig.Interval = 500
        '
        'tmrReadSingleModuleConfig
        '
        Me.tmrReadSingleModuleConfig.Interval = 500
        '
        'tmrConfigRead
        '
        Me.tmrConfigRead.Interval = 250
        '
        'frmLaserModules
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(683, 375)
        Me.Controls.Add(Me.tbForm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmLaserModules"
        Me.Text = "frmLaserModule"
        CType(Me.dgStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tbModule.ResumeLayout(False)
        Me.tbModule.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.dgDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgAnalogue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgDigital, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgLimits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgConfiguration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgModuleMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbForm.ResumeLayout(False)
        Me.tbForm.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
