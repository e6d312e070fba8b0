Partial Class FrmSoakAndCycle
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSoakAndCycle))
        Me.soakToolStrip = New System.Windows.Forms.ToolStrip()
        Me.soakLbl = New System.Windows.Forms.ToolStripLabel()
        Me.soakPlay = New System.Windows.Forms.ToolStripButton()
        Me.soakPause = New System.Windows.Forms.ToolStripButton()
        Me.soakStop = New System.Windows.Forms.ToolStripButton()
        Me.cycleToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cycleLbl = New System.Windows.Forms.ToolStripLabel()
        Me.cyclePlay = New System.Windows.Forms.ToolStripButton()
        Me.cyclePause = New System.Windows.Forms.ToolStripButton()
        Me.cycleStop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.soakDataGrid = New System.Windows.Forms.DataGridView()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SoakItemEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CurrentValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cycleDataGrid = New System.Windows.Forms.DataGridView()
        Me.Phase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParameterSet = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.LaserAction = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Hours = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Minutes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Seconds = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Enable = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.mainMenu = New System.Windows.Forms.MenuStrip()
        Me.mainMenuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenSoakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSoakTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenCycleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveCycleTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSoakLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsSelectDirectory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsOpenFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBrowseToLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCurrentLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.soakStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.soakElapsedTimeLbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.soakSampleCountLbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.soakStpAfterLocDateTimeChkbx = New System.Windows.Forms.CheckBox()
        Me.soakStopAfterTimeDatePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.soakLblSettings = New System.Windows.Forms.Label()
        Me.foldertxtBx = New System.Windows.Forms.TextBox()
        Me.soakEnabledAllChkBx = New System.Windows.Forms.CheckBox()
        Me.PollingTmr = New System.Windows.Forms.Timer(Me.components)
        Me.alarmLbl = New System.Windows.Forms.Label()
        Me.cycleStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.cycleStatusLbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cycleCountLbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtMins = New System.Windows.Forms.TextBox()
        Me.txtSecs = New System.Windows.Forms.TextBox()
        Me.lblMins = New System.Windows.Forms.Label()
        Me.lblSecs = New System.Windows.Forms.Label()
        Me.tmrSoakLog = New System.Windows.Forms.Timer(Me.components)
        Me.oneSecondTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.soakStopAfterSamplesChBx = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.samplesNumberAfterAlarmComboBx = New System.Windows.Forms.ComboBox()
        Me.chSamplesAfterAlarm = New System.Windows.Forms.Label()
        Me.lblSoakAndCycle = New System.Windows.Forms.Label()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.soakStopAfterSamplesMaskBx = New System.Windows.Forms.MaskedTextBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.chBxStopOnAlarm = New System.Windows.Forms.CheckBox()
        Me.soakToolStrip.SuspendLayout()
        Me.cycleToolStrip.SuspendLayout()
        CType(Me.soakDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cycleDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mainMenu.SuspendLayout()
        Me.soakStatusStrip.SuspendLayout()
        Me.cycleStatusStrip.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'soakToolStrip
        '
        Me.soakToolStrip.AutoSize = False
        Me.soakToolStrip.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.soakToolStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.soakToolStrip.CanOverflow = False
        Me.soakToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.soakToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.soakToolStrip.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.soakToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.soakLbl, Me.soakPlay, Me.soakPause, Me.soakStop})
        Me.soakToolStrip.Location = New System.Drawing.Point(0, 137)
        Me.soakToolStrip.Name = "soakToolStrip"
        Me.soakToolStrip.Size = New System.Drawing.Size(528, 34)
        Me.soakToolStrip.TabIndex = 4
        Me.soakToolStrip.Text = "ToolStrip1"
        '
        'soakLbl
        '
        Me.soakLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.soakLbl.Name = "soakLbl"
        Me.soakLbl.Size = New System.Drawing.Size(72, 31)
        Me.soakLbl.Text = "Soak"
        '
        'soakPlay
        '
        Me.soakPlay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.soakPlay.Image = My.Resources.Resources.Play
        Me.soakPlay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.soakPlay.Name = "soakPlay"
        Me.soakPlay.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.soakPlay.Size = New System.Drawing.Size(46, 31)
        Me.soakPlay.Text = "ToolStripButton1"
        '
        'soakPause
        '
        Me.soakPause.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.soakPause.Image = My.Resources.Resources.Pause
        Me.soakPause.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.soakPause.Name = "soakPause"
        Me.soakPause.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.soakPause.Size = New System.Drawing.Size(46, 31)
        Me.soakPause.Text = "ToolStripButton2"
        '
        'soakStop
        '
        Me.soakStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.soakStop.Image = My.Resources.Resources.StopIcon
        Me.soakStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.soakStop.Name = "soakStop"
        Me.soakStop.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.soakStop.Size = New System.Drawing.Size(46, 31)
        Me.soakStop.Text = "ToolStripButton3"
        '
        'cycleToolStrip
        '
        Me.cycleToolStrip.AutoSize = False
        Me.cycleToolStrip.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.cycleToolStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cycleToolStrip.CanOverflow = False
        Me.cycleToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cycleToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.cycleToolStrip.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cycleToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cycleLbl, Me.cyclePlay, Me.cyclePause, Me.cycleStop, Me.ToolStripSeparator2})
        Me.cycleToolStrip.Location = New System.Drawing.Point(528, 137)
        Me.cycleToolStrip.Name = "cycleToolStrip"
        Me.cycleToolStrip.Size = New System.Drawing.Size(528, 34)
        Me.cycleToolStrip.TabIndex = 5
        Me.cycleToolStrip.Text = "cycleToolStrip"
        '
        'cycleLbl
        '
        Me.cycleLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cycleLbl.Name = "cycleLbl"
        Me.cycleLbl.Size = New System.Drawing.Size(78, 31)
        Me.cycleLbl.Text = "Cycle"
        '
        'cyclePlay
        '
        Me.cyclePlay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cyclePlay.Image = My.Resources.Resources.Play
        Me.cyclePlay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cyclePlay.Name = "cyclePlay"
        Me.cyclePlay.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.cyclePlay.Size = New System.Drawing.Size(46, 31)
        '
        'cyclePause
        '
        Me.cyclePause.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cyclePause.Image = My.Resources.Resources.Pause
        Me.cyclePause.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cyclePause.Name = "cyclePause"
        Me.cyclePause.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.cyclePause.Size = New System.Drawing.Size(46, 31)
        Me.cyclePause.Text = "ToolStripButton2"
        '
        'cycleStop
        '
        Me.cycleStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cycleStop.Image = My.Resources.Resources.StopIcon
        Me.cycleStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cycleStop.Name = "cycleStop"
        Me.cycleStop.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.cycleStop.Size = New System.Drawing.Size(46, 31)
        Me.cycleStop.Text = "ToolStripButton3"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 34)
        '
        'soakDataGrid
        '
        Me.soakDataGrid.AllowUserToAddRows = False
        Me.soakDataGrid.AllowUserToDeleteRows = False
        Me.soakDataGrid.AllowUserToResizeColumns = False
        Me.soakDataGrid.AllowUserToResizeRows = False
        Me.soakDataGrid.BackgroundColor = System.Drawing.SystemColors.InactiveCaption
        Me.soakDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.MenuText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.soakDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.soakDataGrid.ColumnHeadersHeight = 40
        Me.soakDataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Description, Me.SoakItemEnabled, Me.CurrentValue})
        Me.soakDataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.soakDataGrid.EnableHeadersVisualStyles = False
        Me.soakDataGrid.GridColor = System.Drawing.SystemColors.Window
        Me.soakDataGrid.Location = New System.Drawing.Point(3, 225)
        Me.soakDataGrid.MultiSelect = False
        Me.soakDataGrid.Name = "soakDataGrid"
        Me.soakDataGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.InfoText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.soakDataGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.soakDataGrid.RowHeadersVisible = False
        Me.soakDataGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.MenuText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.InfoText
        Me.soakDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.soakDataGrid.ShowCellErrors = False
        Me.soakDataGrid.ShowEditingIcon = False
        Me.soakDataGrid.ShowRowErrors = False
        Me.soakDataGrid.Size = New System.Drawing.Size(522, 449)
        Me.soakDataGrid.TabIndex = 0
        '
        'Description
        '
        Me.Description.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.Description.DefaultCellStyle = DataGridViewCellStyle12
        Me.Description.HeaderText = "Description"
        Me.Description.MinimumWidth = 250
        Me.Description.Name = "Description"
        Me.Description.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SoakItemEnabled
        '
        Me.SoakItemEnabled.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.SoakItemEnabled.HeaderText = "Enabled"
        Me.SoakItemEnabled.Name = "SoakItemEnabled"
        Me.SoakItemEnabled.Width = 65
        '
        'CurrentValue
        '
        Me.CurrentValue.HeaderText = "Value"
        Me.CurrentValue.Name = "CurrentValue"
        Me.CurrentValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cycleDataGrid
        '
        Me.cycleDataGrid.AllowUserToAddRows = False
        Me.cycleDataGrid.AllowUserToDeleteRows = False
        Me.cycleDataGrid.AllowUserToResizeColumns = False
        Me.cycleDataGrid.AllowUserToResizeRows = False
        Me.cycleDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.cycleDataGrid.BackgroundColor = System.Drawing.SystemColors.InactiveCaption
        Me.cycleDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.InactiveCaption
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.MenuText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.InfoText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cycleDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.cycleDataGrid.ColumnHeadersHeight = 40
        Me.cycleDataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Phase, Me.ParameterSet, Me.LaserAction, Me.Hours, Me.Minutes, Me.Seconds, Me.Enable})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.MenuText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cycleDataGrid.DefaultCellStyle = DataGridViewCellStyle14
        Me.cycleDataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cycleDataGrid.EnableHeadersVisualStyles = False
        Me.cycleDataGrid.GridColor = System.Drawing.SystemColors.Window
        Me.cycleDataGrid.Location = New System.Drawing.Point(531, 225)
        Me.cycleDataGrid.MultiSelect = False
        Me.cycleDataGrid.Name = "cycleDataGrid"
        Me.cycleDataGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.MenuText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cycleDataGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.cycleDataGrid.RowHeadersVisible = False
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.cycleDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.cycleDataGrid.RowTemplate.Height = 24
        Me.cycleDataGrid.Size = New System.Drawing.Size(522, 449)
        Me.cycleDataGrid.TabIndex = 1
        '
        'Phase
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Phase.DefaultCellStyle = DataGridViewCellStyle17
        Me.Phase.FillWeight = 70.0!
        Me.Phase.HeaderText = "Phase"
        Me.Phase.Name = "Phase"
        Me.Phase.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Phase.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Phase.Width = 50
        '
        'ParameterSet
        '
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ParameterSet.DefaultCellStyle = DataGridViewCellStyle18
        Me.ParameterSet.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.ParameterSet.DisplayStyleForCurrentCellOnly = True
        Me.ParameterSet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ParameterSet.HeaderText = "Parameter Set"
        Me.ParameterSet.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.ParameterSet.Name = "ParameterSet"
        Me.ParameterSet.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ParameterSet.Width = 80
        '
        'LaserAction
        '
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LaserAction.DefaultCellStyle = DataGridViewCellStyle19
        Me.LaserAction.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.LaserAction.DisplayStyleForCurrentCellOnly = True
        Me.LaserAction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LaserAction.HeaderText = "Laser Action"
        Me.LaserAction.Items.AddRange(New Object() {"Off", "Standby", "On", "Shutter Open", "Shutter Closed", "PSU Enable", "PSU Disable"})
        Me.LaserAction.Name = "LaserAction"
        Me.LaserAction.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LaserAction.Width = 70
        '
        'Hours
        '
        DataGridViewCellStyle20.Format = "N0"
        DataGridViewCellStyle20.NullValue = "0"
        Me.Hours.DefaultCellStyle = DataGridViewCellStyle20
        Me.Hours.HeaderText = "Hour(s)"
        Me.Hours.Name = "Hours"
        Me.Hours.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Hours.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Hours.Width = 60
        '
        'Minutes
        '
        DataGridViewCellStyle21.Format = "N0"
        DataGridViewCellStyle21.NullValue = "0"
        Me.Minutes.DefaultCellStyle = DataGridViewCellStyle21
        Me.Minutes.HeaderText = "Minute(s)"
        Me.Minutes.Name = "Minutes"
        Me.Minutes.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Minutes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Minutes.Width = 65
        '
        'Seconds
        '
        DataGridViewCellStyle22.Format = "N0"
        DataGridViewCellStyle22.NullValue = "0"
        Me.Seconds.DefaultCellStyle = DataGridViewCellStyle22
        Me.Seconds.HeaderText = "Second(s)"
        Me.Seconds.Name = "Seconds"
        Me.Seconds.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Seconds.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Seconds.Width = 65
        '
        'Enable
        '
        Me.Enable.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.InfoText
        DataGridViewCellStyle23.NullValue = False
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.MenuText
        Me.Enable.DefaultCellStyle = DataGridViewCellStyle23
        Me.Enable.HeaderText = "Enable"
        Me.Enable.Name = "Enable"
        Me.Enable.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'mainMenu
        '
        Me.mainMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mainMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.mainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mainMenuFile, Me.tsSoakLog, Me.tsOpenFile})
        Me.mainMenu.Location = New System.Drawing.Point(0, 0)
        Me.mainMenu.Name = "mainMenu"
        Me.mainMenu.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.mainMenu.Size = New System.Drawing.Size(1056, 24)
        Me.mainMenu.TabIndex = 7
        '
        'mainMenuFile
        '
        Me.mainMenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenSoakToolStripMenuItem, Me.SaveSoakTestToolStripMenuItem, Me.OpenCycleToolStripMenuItem, Me.SaveCycleTestToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.mainMenuFile.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mainMenuFile.Name = "mainMenuFile"
        Me.mainMenuFile.Size = New System.Drawing.Size(37, 20)
        Me.mainMenuFile.Text = "File"
        '
        'OpenSoakToolStripMenuItem
        '
        Me.OpenSoakToolStripMenuItem.Name = "OpenSoakToolStripMenuItem"
        Me.OpenSoakToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.OpenSoakToolStripMenuItem.Text = "Open Soak Test"
        '
        'SaveSoakTestToolStripMenuItem
        '
        Me.SaveSoakTestToolStripMenuItem.Name = "SaveSoakTestToolStripMenuItem"
        Me.SaveSoakTestToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.SaveSoakTestToolStripMenuItem.Text = "Save Soak Test"
        '
        'OpenCycleToolStripMenuItem
        '
        Me.OpenCycleToolStripMenuItem.Name = "OpenCycleToolStripMenuItem"
        Me.OpenCycleToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.OpenCycleToolStripMenuItem.Text = "Open Cycle Test"
        '
        'SaveCycleTestToolStripMenuItem
        '
        Me.SaveCycleTestToolStripMenuItem.Name = "SaveCycleTestToolStripMenuItem"
        Me.SaveCycleTestToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.SaveCycleTestToolStripMenuItem.Text = "Save Cycle Test"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(155, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'tsSoakLog
        '
        Me.tsSoakLog.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsSelectDirectory})
        Me.tsSoakLog.Name = "tsSoakLog"
        Me.tsSoakLog.Size = New System.Drawing.Size(67, 20)
        Me.tsSoakLog.Text = "Soak Log"
        '
        'tsSelectDirectory
        '
        Me.tsSelectDirectory.Name = "tsSelectDirectory"
        Me.tsSelectDirectory.Size = New System.Drawing.Size(156, 22)
        Me.tsSelectDirectory.Text = "Select Directory"
        '
        'tsOpenFile
        '
        Me.tsOpenFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsBrowseToLog, Me.tsCurrentLog})
        Me.tsOpenFile.Name = "tsOpenFile"
        Me.tsOpenFile.Size = New System.Drawing.Size(95, 20)
        Me.tsOpenFile.Text = "Open soak log"
        '
        'tsBrowseToLog
        '
        Me.tsBrowseToLog.Name = "tsBrowseToLog"
        Me.tsBrowseToLog.Size = New System.Drawing.Size(217, 22)
        Me.tsBrowseToLog.Text = "browse to existing soak log"
        '
        'tsCurrentLog
        '
        Me.tsCurrentLog.Name = "tsCurrentLog"
        Me.tsCurrentLog.Size = New System.Drawing.Size(217, 22)
        Me.tsCurrentLog.Text = "current log"
        '
        'soakStatusStrip
        '
        Me.soakStatusStrip.AutoSize = False
        Me.soakStatusStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.soakStatusStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.soakStatusStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.soakStatusStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.soakStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.soakElapsedTimeLbl, Me.soakSampleCountLbl})
        Me.soakStatusStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.soakStatusStrip.Location = New System.Drawing.Point(0, 171)
        Me.soakStatusStrip.Name = "soakStatusStrip"
        Me.soakStatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.soakStatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.soakStatusStrip.Size = New System.Drawing.Size(528, 26)
        Me.soakStatusStrip.SizingGrip = False
        Me.soakStatusStrip.Stretch = False
        Me.soakStatusStrip.TabIndex = 8
        '
        'soakElapsedTimeLbl
        '
        Me.soakElapsedTimeLbl.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.soakElapsedTimeLbl.Name = "soakElapsedTimeLbl"
        Me.soakElapsedTimeLbl.Size = New System.Drawing.Size(111, 19)
        Me.soakElapsedTimeLbl.Text = "Soak Elapsed Time:"
        Me.soakElapsedTimeLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'soakSampleCountLbl
        '
        Me.soakSampleCountLbl.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.soakSampleCountLbl.Name = "soakSampleCountLbl"
        Me.soakSampleCountLbl.Size = New System.Drawing.Size(75, 19)
        Me.soakSampleCountLbl.Text = "Soak Count:"
        Me.soakSampleCountLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'soakStpAfterLocDateTimeChkbx
        '
        Me.soakStpAfterLocDateTimeChkbx.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.soakStpAfterLocDateTimeChkbx.AutoSize = True
        Me.soakStpAfterLocDateTimeChkbx.BackColor = System.Drawing.SystemColors.Control
        Me.soakStpAfterLocDateTimeChkbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.soakStpAfterLocDateTimeChkbx.Location = New System.Drawing.Point(0, 42)
        Me.soakStpAfterLocDateTimeChkbx.Margin = New System.Windows.Forms.Padding(0)
        Me.soakStpAfterLocDateTimeChkbx.Name = "soakStpAfterLocDateTimeChkbx"
        Me.soakStpAfterLocDateTimeChkbx.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.soakStpAfterLocDateTimeChkbx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.soakStpAfterLocDateTimeChkbx.Size = New System.Drawing.Size(195, 24)
        Me.soakStpAfterLocDateTimeChkbx.TabIndex = 9
        Me.soakStpAfterLocDateTimeChkbx.Text = "Stop After Local Time and Date"
        Me.soakStpAfterLocDateTimeChkbx.UseVisualStyleBackColor = False
        '
        'soakStopAfterTimeDatePicker
        '
        Me.soakStopAfterTimeDatePicker.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.soakStopAfterTimeDatePicker.CalendarMonthBackground = System.Drawing.SystemColors.Control
        Me.soakStopAfterTimeDatePicker.CustomFormat = " dd MMM yyyy      -      HH:mm:ss tt"
        Me.soakStopAfterTimeDatePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.soakStopAfterTimeDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.soakStopAfterTimeDatePicker.Location = New System.Drawing.Point(225, 44)
        Me.soakStopAfterTimeDatePicker.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.soakStopAfterTimeDatePicker.MinDate = New Date(2019, 3, 21, 0, 0, 0, 0)
        Me.soakStopAfterTimeDatePicker.Name = "soakStopAfterTimeDatePicker"
        Me.soakStopAfterTimeDatePicker.Size = New System.Drawing.Size(294, 21)
        Me.soakStopAfterTimeDatePicker.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 21)
        Me.Label2.Margin = New System.Windows.Forms.Padding(16, 0, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(79, 20)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Sample Rate"
        '
        'soakLblSettings
        '
        Me.soakLblSettings.AutoSize = True
        Me.soakLblSettings.BackColor = System.Drawing.SystemColors.Control
        Me.soakLblSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.soakLblSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.soakLblSettings.Location = New System.Drawing.Point(3, 0)
        Me.soakLblSettings.Name = "soakLblSettings"
        Me.soakLblSettings.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.soakLblSettings.Size = New System.Drawing.Size(219, 21)
        Me.soakLblSettings.TabIndex = 18
        Me.soakLblSettings.Text = "Soak Settings"
        '
        'foldertxtBx
        '
        Me.foldertxtBx.BackColor = System.Drawing.SystemColors.Control
        Me.foldertxtBx.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TableLayoutPanel2.SetColumnSpan(Me.foldertxtBx, 3)
        Me.foldertxtBx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.foldertxtBx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.foldertxtBx.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.foldertxtBx.Location = New System.Drawing.Point(228, 3)
        Me.foldertxtBx.Name = "foldertxtBx"
        Me.foldertxtBx.ReadOnly = True
        Me.foldertxtBx.Size = New System.Drawing.Size(819, 13)
        Me.foldertxtBx.TabIndex = 23
        Me.foldertxtBx.Text = "C:\Program Files\XXXX Group\FiberView\Soak"
        Me.foldertxtBx.WordWrap = False
        '
        'soakEnabledAllChkBx
        '
        Me.soakEnabledAllChkBx.AutoSize = True
        Me.soakEnabledAllChkBx.Checked = True
        Me.soakEnabledAllChkBx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.soakEnabledAllChkBx.Dock = System.Windows.Forms.DockStyle.Right
        Me.soakEnabledAllChkBx.Location = New System.Drawing.Point(409, 200)
        Me.soakEnabledAllChkBx.Name = "soakEnabledAllChkBx"
        Me.soakEnabledAllChkBx.Padding = New System.Windows.Forms.Padding(0, 0, 30, 0)
        Me.soakEnabledAllChkBx.Size = New System.Drawing.Size(116, 19)
        Me.soakEnabledAllChkBx.TabIndex = 26
        Me.soakEnabledAllChkBx.Text = "Select All"
        Me.soakEnabledAllChkBx.UseVisualStyleBackColor = True
        '
        'PollingTmr
        '
        Me.PollingTmr.Enabled = True
        Me.PollingTmr.Interval = 500
        '
        'alarmLbl
        '
        Me.alarmLbl.AutoSize = True
        Me.alarmLbl.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.alarmLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alarmLbl.Location = New System.Drawing.Point(297, 2)
        Me.alarmLbl.Name = "alarmLbl"
        Me.alarmLbl.Size = New System.Drawing.Size(0, 18)
        Me.alarmLbl.TabIndex = 35
        '
        'cycleStatusStrip
        '
        Me.cycleStatusStrip.AutoSize = False
        Me.cycleStatusStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cycleStatusStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cycleStatusStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.cycleStatusStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cycleStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cycleStatusLbl, Me.cycleCountLbl})
        Me.cycleStatusStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.cycleStatusStrip.Location = New System.Drawing.Point(528, 171)
        Me.cycleStatusStrip.Name = "cycleStatusStrip"
        Me.cycleStatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.cycleStatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cycleStatusStrip.Size = New System.Drawing.Size(528, 26)
        Me.cycleStatusStrip.SizingGrip = False
        Me.cycleStatusStrip.Stretch = False
        Me.cycleStatusStrip.TabIndex = 36
        '
        'cycleStatusLbl
        '
        Me.cycleStatusLbl.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.cycleStatusLbl.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cycleStatusLbl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cycleStatusLbl.Name = "cycleStatusLbl"
        Me.cycleStatusLbl.Size = New System.Drawing.Size(78, 19)
        Me.cycleStatusLbl.Text = "Cycle Status:"
        Me.cycleStatusLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cycleCountLbl
        '
        Me.cycleCountLbl.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.cycleCountLbl.Name = "cycleCountLbl"
        Me.cycleCountLbl.Size = New System.Drawing.Size(79, 19)
        Me.cycleCountLbl.Text = "Cycle Count:"
        Me.cycleCountLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMins
        '
        Me.txtMins.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtMins.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMins.Location = New System.Drawing.Point(0, 0)
        Me.txtMins.Margin = New System.Windows.Forms.Padding(0)
        Me.txtMins.Name = "txtMins"
        Me.txtMins.Size = New System.Drawing.Size(56, 21)
        Me.txtMins.TabIndex = 37
        Me.txtMins.Text = "0"
        '
        'txtSecs
        '
        Me.txtSecs.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtSecs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSecs.Location = New System.Drawing.Point(146, 0)
        Me.txtSecs.Margin = New System.Windows.Forms.Padding(0)
        Me.txtSecs.Name = "txtSecs"
        Me.txtSecs.Size = New System.Drawing.Size(56, 21)
        Me.txtSecs.TabIndex = 38
        '
        'lblMins
        '
        Me.lblMins.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMins.AutoSize = True
        Me.lblMins.BackColor = System.Drawing.SystemColors.Control
        Me.lblMins.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMins.Location = New System.Drawing.Point(76, 0)
        Me.lblMins.Name = "lblMins"
        Me.lblMins.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblMins.Size = New System.Drawing.Size(34, 20)
        Me.lblMins.TabIndex = 40
        Me.lblMins.Text = "Mins"
        '
        'lblSecs
        '
        Me.lblSecs.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSecs.AutoSize = True
        Me.lblSecs.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecs.Location = New System.Drawing.Point(222, 0)
        Me.lblSecs.Name = "lblSecs"
        Me.lblSecs.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblSecs.Size = New System.Drawing.Size(34, 20)
        Me.lblSecs.TabIndex = 41
        Me.lblSecs.Text = "Secs"
        '
        'tmrSoakLog
        '
        Me.tmrSoakLog.Enabled = True
        Me.tmrSoakLog.Interval = 10
        '
        'oneSecondTimer
        '
        Me.oneSecondTimer.Enabled = True
        Me.oneSecondTimer.Interval = 1000
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cycleStatusStrip, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.soakEnabledAllChkBx, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.soakToolStrip, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cycleToolStrip, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.soakStatusStrip, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.soakDataGrid, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cycleDataGrid, 1, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 137.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1056, 677)
        Me.TableLayoutPanel1.TabIndex = 42
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 2)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1050, 128)
        Me.Panel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 225.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 375.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.foldertxtBx, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.soakLblSettings, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.soakStpAfterLocDateTimeChkbx, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.soakStopAfterSamplesChBx, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.soakStopAfterTimeDatePicker, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel4, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSoakAndCycle, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel5, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.chBxStopOnAlarm, 0, 4)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1050, 118)
        Me.TableLayoutPanel2.TabIndex = 42
        '
        'soakStopAfterSamplesChBx
        '
        Me.soakStopAfterSamplesChBx.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.soakStopAfterSamplesChBx.AutoSize = True
        Me.soakStopAfterSamplesChBx.BackColor = System.Drawing.SystemColors.Control
        Me.soakStopAfterSamplesChBx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.soakStopAfterSamplesChBx.Location = New System.Drawing.Point(0, 66)
        Me.soakStopAfterSamplesChBx.Margin = New System.Windows.Forms.Padding(0)
        Me.soakStopAfterSamplesChBx.Name = "soakStopAfterSamplesChBx"
        Me.soakStopAfterSamplesChBx.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.soakStopAfterSamplesChBx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.soakStopAfterSamplesChBx.Size = New System.Drawing.Size(130, 24)
        Me.soakStopAfterSamplesChBx.TabIndex = 13
        Me.soakStopAfterSamplesChBx.Text = "Stop After Samples"
        Me.soakStopAfterSamplesChBx.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.73799!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.26201!))
        Me.TableLayoutPanel4.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.chSamplesAfterAlarm, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(225, 90)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(206, 28)
        Me.TableLayoutPanel4.TabIndex = 43
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.samplesNumberAfterAlarmComboBx)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(56, 28)
        Me.Panel2.TabIndex = 28
        '
        'samplesNumberAfterAlarmComboBx
        '
        Me.samplesNumberAfterAlarmComboBx.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.samplesNumberAfterAlarmComboBx.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.samplesNumberAfterAlarmComboBx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.samplesNumberAfterAlarmComboBx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.samplesNumberAfterAlarmComboBx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.samplesNumberAfterAlarmComboBx.ForeColor = System.Drawing.SystemColors.InfoText
        Me.samplesNumberAfterAlarmComboBx.FormattingEnabled = True
        Me.samplesNumberAfterAlarmComboBx.ItemHeight = 15
        Me.samplesNumberAfterAlarmComboBx.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.samplesNumberAfterAlarmComboBx.Location = New System.Drawing.Point(0, 2)
        Me.samplesNumberAfterAlarmComboBx.Margin = New System.Windows.Forms.Padding(0)
        Me.samplesNumberAfterAlarmComboBx.MaxDropDownItems = 10
        Me.samplesNumberAfterAlarmComboBx.Name = "samplesNumberAfterAlarmComboBx"
        Me.samplesNumberAfterAlarmComboBx.Size = New System.Drawing.Size(55, 23)
        Me.samplesNumberAfterAlarmComboBx.TabIndex = 22
        '
        'chSamplesAfterAlarm
        '
        Me.chSamplesAfterAlarm.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chSamplesAfterAlarm.AutoSize = True
        Me.chSamplesAfterAlarm.BackColor = System.Drawing.SystemColors.Control
        Me.chSamplesAfterAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chSamplesAfterAlarm.Location = New System.Drawing.Point(84, 4)
        Me.chSamplesAfterAlarm.Name = "chSamplesAfterAlarm"
        Me.chSamplesAfterAlarm.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.chSamplesAfterAlarm.Size = New System.Drawing.Size(118, 20)
        Me.chSamplesAfterAlarm.TabIndex = 27
        Me.chSamplesAfterAlarm.Text = "Samples after Alarm"
        '
        'lblSoakAndCycle
        '
        Me.lblSoakAndCycle.AutoSize = True
        Me.lblSoakAndCycle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSoakAndCycle.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSoakAndCycle.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoakAndCycle.Image = My.Resources.Resources.Play
        Me.lblSoakAndCycle.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSoakAndCycle.Location = New System.Drawing.Point(678, 89)
        Me.lblSoakAndCycle.Name = "lblSoakAndCycle"
        Me.lblSoakAndCycle.Padding = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.TableLayoutPanel2.SetRowSpan(Me.lblSoakAndCycle, 2)
        Me.lblSoakAndCycle.Size = New System.Drawing.Size(369, 29)
        Me.lblSoakAndCycle.TabIndex = 44
        Me.lblSoakAndCycle.Text = "Start Soak and Cycle"
        Me.lblSoakAndCycle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.soakStopAfterSamplesMaskBx, 0, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(225, 67)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(112, 21)
        Me.TableLayoutPanel5.TabIndex = 47
        '
        'soakStopAfterSamplesMaskBx
        '
        Me.soakStopAfterSamplesMaskBx.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.soakStopAfterSamplesMaskBx.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.soakStopAfterSamplesMaskBx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.soakStopAfterSamplesMaskBx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.soakStopAfterSamplesMaskBx.HidePromptOnLeave = True
        Me.soakStopAfterSamplesMaskBx.Location = New System.Drawing.Point(0, 0)
        Me.soakStopAfterSamplesMaskBx.Margin = New System.Windows.Forms.Padding(0)
        Me.soakStopAfterSamplesMaskBx.Mask = "000000000"
        Me.soakStopAfterSamplesMaskBx.Name = "soakStopAfterSamplesMaskBx"
        Me.soakStopAfterSamplesMaskBx.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.soakStopAfterSamplesMaskBx.ResetOnSpace = False
        Me.soakStopAfterSamplesMaskBx.Size = New System.Drawing.Size(56, 21)
        Me.soakStopAfterSamplesMaskBx.TabIndex = 12
        Me.soakStopAfterSamplesMaskBx.Text = "10"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.lblSecs, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtSecs, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMins, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtMins, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(225, 21)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(294, 21)
        Me.TableLayoutPanel3.TabIndex = 42
        '
        'chBxStopOnAlarm
        '
        Me.chBxStopOnAlarm.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chBxStopOnAlarm.AutoSize = True
        Me.chBxStopOnAlarm.BackColor = System.Drawing.SystemColors.Control
        Me.chBxStopOnAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chBxStopOnAlarm.Location = New System.Drawing.Point(0, 92)
        Me.chBxStopOnAlarm.Margin = New System.Windows.Forms.Padding(0)
        Me.chBxStopOnAlarm.Name = "chBxStopOnAlarm"
        Me.chBxStopOnAlarm.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.chBxStopOnAlarm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chBxStopOnAlarm.Size = New System.Drawing.Size(105, 24)
        Me.chBxStopOnAlarm.TabIndex = 34
        Me.chBxStopOnAlarm.Text = "Stop On Alarm"
        Me.chBxStopOnAlarm.UseVisualStyleBackColor = False
        '
        'FrmSoakAndCycle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ClientSize = New System.Drawing.Size(1056, 701)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.alarmLbl)
        Me.Controls.Add(Me.mainMenu)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mainMenu
        Me.MinimumSize = New System.Drawing.Size(911, 600)
        Me.Name = "FrmSoakAndCycle"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Soak and Cycle (Maintenance)"
        Me.soakToolStrip.ResumeLayout(False)
        Me.soakToolStrip.PerformLayout()
        Me.cycleToolStrip.ResumeLayout(False)
        Me.cycleToolStrip.PerformLayout()
        CType(Me.soakDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cycleDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mainMenu.ResumeLayout(False)
        Me.mainMenu.PerformLayout()
        Me.soakStatusStrip.ResumeLayout(False)
        Me.soakStatusStrip.PerformLayout()
        Me.cycleStatusStrip.ResumeLayout(False)
        Me.cycleStatusStrip.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
