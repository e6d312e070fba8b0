Partial Class frmParameterEditor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParameterEditor))
        Me.panProduct = New System.Windows.Forms.Panel
        Me.txtProductNameVal = New System.Windows.Forms.TextBox
        Me.lblEditingSet = New System.Windows.Forms.Label
        Me.labActiveSetIdentification = New System.Windows.Forms.Label
        Me.btnMakeActive = New System.Windows.Forms.Button
        Me.nudParameterSetNumber = New System.Windows.Forms.NumericUpDown
        Me.labParameterSetNumber = New System.Windows.Forms.Label
        Me.labProductName = New System.Windows.Forms.Label
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrUpdateDelay = New System.Windows.Forms.Timer(Me.components)
        Me.tsLocalToolStrip = New System.Windows.Forms.ToolStrip
        Me.tslbtnOpen = New System.Windows.Forms.ToolStripButton
        Me.tslbtnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tslbtnZoomMinus = New System.Windows.Forms.ToolStripButton
        Me.tslbtnZoomPlus = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tslbtnShapeEditor = New System.Windows.Forms.ToolStripButton
        Me.tslbtnShapeUsageMonitor = New System.Windows.Forms.ToolStripButton
        Me.tsBtnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.labDutyCycleVal = New System.Windows.Forms.Label
        Me.labBaseDemandVal = New System.Windows.Forms.Label
        Me.tmrChangeOutputMode = New System.Windows.Forms.Timer(Me.components)
        Me.pbLoad = New Framework.Controls.XpProgressBar
        Me.tmrLoadParameterSet = New System.Windows.Forms.Timer(Me.components)
        Me.picOutputDisplay = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.labBaseDemand = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.picOutputShape = New System.Windows.Forms.PictureBox
        Me.lblPierceDetect = New System.Windows.Forms.Label
        Me.nudRampDown = New System.Windows.Forms.NumericUpDown
        Me.cboSimmerMode = New System.Windows.Forms.ComboBox
        Me.nudRampUp = New System.Windows.Forms.NumericUpDown
        Me.cboVariMode = New System.Windows.Forms.ComboBox
        Me.nudWidth = New System.Windows.Forms.NumericUpDown
        Me.cboEPCMode = New System.Windows.Forms.ComboBox
        Me.cboTriggerMode = New System.Windows.Forms.ComboBox
        Me.nudFrequency = New System.Windows.Forms.NumericUpDown
        Me.nudPeakDemand = New System.Windows.Forms.NumericUpDown
        Me.nudMeanDemand = New System.Windows.Forms.NumericUpDown
        Me.labSimmerMode = New System.Windows.Forms.Label
        Me.labTriggerMode = New System.Windows.Forms.Label
        Me.labVariMode = New System.Windows.Forms.Label
        Me.labEPCMode = New System.Windows.Forms.Label
        Me.labRampDown = New System.Windows.Forms.Label
        Me.labMeanDemand = New System.Windows.Forms.Label
        Me.labRampUp = New System.Windows.Forms.Label
        Me.labWidth = New System.Windows.Forms.Label
        Me.labPeakDemand = New System.Windows.Forms.Label
        Me.labFrequency = New System.Windows.Forms.Label
        Me.labMeanDemandMultiplier = New System.Windows.Forms.Label
        Me.labPeakDemandMultiplier = New System.Windows.Forms.Label
        Me.labFrequencyMultiplier = New System.Windows.Forms.Label
        Me.labWidthMultiplier = New System.Windows.Forms.Label
        Me.labRampUpMultiplier = New System.Windows.Forms.Label
        Me.labRampDownMultiplier = New System.Windows.Forms.Label
        Me.cboPierceDetect = New System.Windows.Forms.ComboBox
        Me.picPierceDetect = New System.Windows.Forms.PictureBox
        Me.cboOutputMode = New ComboBoxEx
        Me.labOutputMode = New System.Windows.Forms.Label
        Me.picTriggerModeInfo = New System.Windows.Forms.PictureBox
        Me.panProduct.SuspendLayout()
        CType(Me.nudParameterSetNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsLocalToolStrip.SuspendLayout()
        CType(Me.picOutputDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.picOutputShape, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRampDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRampUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPeakDemand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMeanDemand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPierceDetect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTriggerModeInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panProduct
        '
        Me.panProduct.Controls.Add(Me.txtProductNameVal)
        Me.panProduct.Controls.Add(Me.lblEditingSet)
        Me.panProduct.Controls.Add(Me.labActiveSetIdentification)
        Me.panProduct.Controls.Add(Me.btnMakeActive)
        Me.panProduct.Controls.Add(Me.nudParameterSetNumber)
        Me.panProduct.Controls.Add(Me.labParameterSetNumber)
        Me.panProduct.Controls.Add(Me.labProductName)
        Me.panProduct.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panProduct.Location = New System.Drawing.Point(3, 0)
        Me.panProduct.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.panProduct.Name = "panProduct"
        Me.panProduct.Size = New System.Drawing.Size(279, 88)
        Me.panProduct.TabIndex = 136
        '
        'txtProductNameVal
        '
        Me.txtProductNameVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.txtProductNameVal.Location = New System.Drawing.Point(115, 28)
        Me.txtProductNameVal.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtProductNameVal.MaxLength = 16
        Me.txtProductNameVal.Name = "txtProductNameVal"
        Me.txtProductNameVal.Size = New System.Drawing.Size(161, 20)
        Me.txtProductNameVal.TabIndex = 151
        '
        'lblEditingSet
        '
        Me.lblEditingSet.AutoSize = True
        Me.lblEditingSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                    Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEditingSet.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEditingSet.Location = New System.Drawing.Point(3, 4)
        Me.lblEditingSet.Name = "lblEditingSet"
        Me.lblEditingSet.Size = New System.Drawing.Size(69, 13)
        Me.lblEditingSet.TabIndex = 164
        Me.lblEditingSet.Text = "Editing Set"
        '
        'labActiveSetIdentification
        '
        Me.labActiveSetIdentification.AutoSize = True
        Me.labActiveSetIdentification.ForeColor = System.Drawing.Color.Red
        Me.labActiveSetIdentification.Location = New System.Drawing.Point(178, 64)
        Me.labActiveSetIdentification.Name = "labActiveSetIdentification"
        Me.labActiveSetIdentification.Size = New System.Drawing.Size(91, 13)
        Me.labActiveSetIdentification.TabIndex = 149
        Me.labActiveSetIdentification.Text = "Editing Active Set"
        '
        'btnMakeActive
        '
        Me.btnMakeActive.AutoSize = True
        Me.btnMakeActive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMakeActive.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnMakeActive.Location = New System.Drawing.Point(175, 56)
        Me.btnMakeActive.Name = "btnMakeActive"
        Me.btnMakeActive.Size = New System.Drawing.Size(112, 32)
        Me.btnMakeActive.TabIndex = 150
        Me.btnMakeActive.Text = "Make Active"
        Me.btnMakeActive.UseVisualStyleBackColor = True
        '
        'nudParameterSetNumber
        '
        Me.nudParameterSetNumber.AutoSize = True
        Me.nudParameterSetNumber.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.nudParameterSetNumber.Location = New System.Drawing.Point(115, 59)
        Me.nudParameterSetNumber.Maximum = New Decimal(New Integer() {cDefaultSinePeak, 0, 0, 0})
        Me.nudParameterSetNumber.Name = "nudParameterSetNumber"
        Me.nudParameterSetNumber.Size = New System.Drawing.Size(55, 20)
        Me.nudParameterSetNumber.TabIndex = 148
        Me.nudParameterSetNumber.ThousandsSeparator = True
        '
        'labParameterSetNumber
        '
        Me.labParameterSetNumber.AutoSize = True
        Me.labParameterSetNumber.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labParameterSetNumber.Location = New System.Drawing.Point(3, 61)
        Me.labParameterSetNumber.Name = "labParameterSetNumber"
        Me.labParameterSetNumber.Size = New System.Drawing.Size(63, 13)
        Me.labParameterSetNumber.TabIndex = 147
        Me.labParameterSetNumber.Text = "Set Number"
        '
        'labProductName
        '
        Me.labProductName.AutoSize = True
        Me.labProductName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labProductName.Location = New System.Drawing.Point(3, 30)
        Me.labProductName.Name = "labProductName"
        Me.labProductName.Size = New System.Drawing.Size(35, 13)
        Me.labProductName.TabIndex = 145
        Me.labProductName.Text = "Name"
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 500
        '
        'tmrUpdateDelay
        '
        Me.tmrUpdateDelay.Interval = 2000
        '
        'tsLocalToolStrip
        '
        Me.tsLocalToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.tsLocalToolStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsLocalToolStrip.CanOverflow = False
        Me.tsLocalToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.tsLocalToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLocalToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsLocalToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslbtnOpen, Me.tslbtnSave, Me.ToolStripSeparator2, Me.tslbtnZoomMinus, Me.tslbtnZoomPlus, Me.ToolStripSeparator5, Me.tslbtnShapeEditor, Me.tslbtnShapeUsageMonitor, Me.tsBtnRefresh, Me.ToolStripSeparator1})
        Me.tsLocalToolStrip.Location = New System.Drawing.Point(0, 1)
        Me.tsLocalToolStrip.MinimumSize = New System.Drawing.Size(40, 30)
        Me.tsLocalToolStrip.Name = "tsLocalToolStrip"
        Me.tsLocalToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.tsLocalToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tsLocalToolStrip.Size = New System.Drawing.Size(246, 35)
        Me.tsLocalToolStrip.TabIndex = 133
        '
        'tslbtnOpen
        '
        Me.tslbtnOpen.AutoSize = False
        Me.tslbtnOpen.BackColor = System.Drawing.SystemColors.Control
        Me.tslbtnOpen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tslbtnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnOpen.Image = My.Resources.Resources.FileOpenSml
        Me.tslbtnOpen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnOpen.Name = "tslbtnOpen"
        Me.tslbtnOpen.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnOpen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tslbtnOpen.ToolTipText = "Open Saved Product Parameter Set"
        '
        'tslbtnSave
        '
        Me.tslbtnSave.AutoSize = False
        Me.tslbtnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnSave.Image = My.Resources.Resources.FileSaveSml
        Me.tslbtnSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnSave.Name = "tslbtnSave"
        Me.tslbtnSave.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnSave.ToolTipText = "Save Product Parameter Set"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.Control
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 35)
        '
        'tslbtnZoomMinus
        '
        Me.tslbtnZoomMinus.AutoSize = False
        Me.tslbtnZoomMinus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnZoomMinus.Image = CType(resources.GetObject("tslbtnZoomMinus.Image"), System.Drawing.Image)
        Me.tslbtnZoomMinus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnZoomMinus.Name = "tslbtnZoomMinus"
        Me.tslbtnZoomMinus.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnZoomMinus.Text = "Zoom Out"
        '
        'tslbtnZoomPlus
        '
        Me.tslbtnZoomPlus.AutoSize = False
        Me.tslbtnZoomPlus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnZoomPlus.Image = CType(resources.GetObject("tslbtnZoomPlus.Image"), System.Drawing.Image)
        Me.tslbtnZoomPlus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnZoomPlus.Name = "tslbtnZoomPlus"
        Me.tslbtnZoomPlus.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnZoomPlus.Text = "Zoom In"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.ForeColor = System.Drawing.SystemColors.Control
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 35)
        '
        'tslbtnShapeEditor
        '
        Me.tslbtnShapeEditor.AutoSize = False
        Me.tslbtnShapeEditor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnShapeEditor.Image = CType(resources.GetObject("tslbtnShapeEditor.Image"), System.Drawing.Image)
        Me.tslbtnShapeEditor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnShapeEditor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnShapeEditor.Name = "tslbtnShapeEditor"
        Me.tslbtnShapeEditor.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnShapeEditor.Text = "ToolStripButton2"
        Me.tslbtnShapeEditor.ToolTipText = "Shape Editor"
        '
        'tslbtnShapeUsageMonitor
        '
        Me.tslbtnShapeUsageMonitor.AutoSize = False
        Me.tslbtnShapeUsageMonitor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnShapeUsageMonitor.Image = CType(resources.GetObject("tslbtnShapeUsageMonitor.Image"), System.Drawing.Image)
        Me.tslbtnShapeUsageMonitor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnShapeUsageMonitor.Name = "tslbtnShapeUsageMonitor"
        Me.tslbtnShapeUsageMonitor.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnShapeUsageMonitor.Text = "ToolStripButton1"
        Me.tslbtnShapeUsageMonitor.ToolTipText = "Shape Usage"
        '
        'tsBtnRefresh
        '
        Me.tsBtnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsBtnRefresh.Image = My.Resources.Resources.reload_22_222
        Me.tsBtnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBtnRefresh.Margin = New System.Windows.Forms.Padding(0, 1, 2, 2)
        Me.tsBtnRefresh.Name = "tsBtnRefresh"
        Me.tsBtnRefresh.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tsBtnRefresh.Size = New System.Drawing.Size(30, 32)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 35)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'labDutyCycleVal
        '
        Me.labDutyCycleVal.AutoSize = True
        Me.labDutyCycleVal.BackColor = System.Drawing.SystemColors.Control
        Me.labDutyCycleVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDutyCycleVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labDutyCycleVal.Location = New System.Drawing.Point(3, 0)
        Me.labDutyCycleVal.Name = "labDutyCycleVal"
        Me.labDutyCycleVal.Size = New System.Drawing.Size(10, 13)
        Me.labDutyCycleVal.TabIndex = 160
        Me.labDutyCycleVal.Text = "-"
        Me.labDutyCycleVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labBaseDemandVal
        '
        Me.labBaseDemandVal.AutoSize = True
        Me.labBaseDemandVal.BackColor = System.Drawing.SystemColors.Control
        Me.labBaseDemandVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBaseDemandVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labBaseDemandVal.Location = New System.Drawing.Point(145, 0)
        Me.labBaseDemandVal.Name = "labBaseDemandVal"
        Me.labBaseDemandVal.Size = New System.Drawing.Size(10, 13)
        Me.labBaseDemandVal.TabIndex = 159
        Me.labBaseDemandVal.Text = "-"
        Me.labBaseDemandVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbLoad
        '
        Me.pbLoad.ColorBackGround = System.Drawing.Color.White
        Me.pbLoad.ColorBarBorder = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorBarCenter = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorText = System.Drawing.Color.White
        Me.pbLoad.Location = New System.Drawing.Point(272, 9)
        Me.pbLoad.Margin = New System.Windows.Forms.Padding(0)
        Me.pbLoad.Name = "pbLoad"
        Me.pbLoad.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.pbLoad.Position = 0
        Me.pbLoad.PositionMax = 100
        Me.pbLoad.PositionMin = 0
        Me.pbLoad.Size = New System.Drawing.Size(164, 20)
        Me.pbLoad.SteepDistance = CType(0, Byte)
        Me.pbLoad.SteepWidth = CType(1, Byte)
        Me.pbLoad.TabIndex = 162
        Me.pbLoad.Visible = False
        '
        'picOutputDisplay
        '
        Me.picOutputDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.picOutputDisplay.Location = New System.Drawing.Point(3, 91)
        Me.picOutputDisplay.Name = "picOutputDisplay"
        Me.picOutputDisplay.Size = New System.Drawing.Size(279, 134)
        Me.picOutputDisplay.TabIndex = 134
        Me.picOutputDisplay.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 20000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'labBaseDemand
        '
        Me.labBaseDemand.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labBaseDemand.Location = New System.Drawing.Point(78, 331)
        Me.labBaseDemand.Name = "labBaseDemand"
        Me.labBaseDemand.Size = New System.Drawing.Size(178, 13)
        Me.labBaseDemand.TabIndex = 157
        Me.labBaseDemand.Text = "place holder for Base Demand string"
        Me.labBaseDemand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labBaseDemand.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel6, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 33)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(580, 308)
        Me.TableLayoutPanel1.TabIndex = 163
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.labDutyCycleVal, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.labBaseDemandVal, 1, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 295)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(285, 13)
        Me.TableLayoutPanel6.TabIndex = 164
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.panProduct, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.picOutputDisplay, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(285, 289)
        Me.TableLayoutPanel2.TabIndex = 161
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.ColumnCount = 4
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel5.Controls.Add(Me.picOutputShape, 3, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.lblPierceDetect, 0, 14)
        Me.TableLayoutPanel5.Controls.Add(Me.nudRampDown, 1, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.cboSimmerMode, 1, 13)
        Me.TableLayoutPanel5.Controls.Add(Me.nudRampUp, 1, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.cboVariMode, 1, 12)
        Me.TableLayoutPanel5.Controls.Add(Me.nudWidth, 1, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.cboEPCMode, 1, 11)
        Me.TableLayoutPanel5.Controls.Add(Me.cboTriggerMode, 1, 10)
        Me.TableLayoutPanel5.Controls.Add(Me.nudFrequency, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.nudPeakDemand, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.nudMeanDemand, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.labSimmerMode, 0, 13)
        Me.TableLayoutPanel5.Controls.Add(Me.labTriggerMode, 0, 10)
        Me.TableLayoutPanel5.Controls.Add(Me.labVariMode, 0, 12)
        Me.TableLayoutPanel5.Controls.Add(Me.labEPCMode, 0, 11)
        Me.TableLayoutPanel5.Controls.Add(Me.labRampDown, 0, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.labMeanDemand, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.labRampUp, 0, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.labWidth, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.labPeakDemand, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.labFrequency, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.labMeanDemandMultiplier, 2, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.labPeakDemandMultiplier, 2, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.labFrequencyMultiplier, 2, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.labWidthMultiplier, 2, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.labRampUpMultiplier, 2, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.labRampDownMultiplier, 2, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.cboPierceDetect, 1, 14)
        Me.TableLayoutPanel5.Controls.Add(Me.picPierceDetect, 3, 14)
        Me.TableLayoutPanel5.Controls.Add(Me.cboOutputMode, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.labOutputMode, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.picTriggerModeInfo, 3, 10)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(294, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 15
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(283, 289)
        Me.TableLayoutPanel5.TabIndex = 165
        '
        'picOutputShape
        '
        Me.picOutputShape.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.picOutputShape.Image = My.Resources.Resources.cog_trans
        Me.picOutputShape.Location = New System.Drawing.Point(227, 4)
        Me.picOutputShape.Name = "picOutputShape"
        Me.picOutputShape.Size = New System.Drawing.Size(20, 21)
        Me.picOutputShape.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutputShape.TabIndex = 169
        Me.picOutputShape.TabStop = False
        '
        'lblPierceDetect
        '
        Me.lblPierceDetect.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPierceDetect.AutoSize = True
        Me.lblPierceDetect.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPierceDetect.Location = New System.Drawing.Point(3, 269)
        Me.lblPierceDetect.Name = "lblPierceDetect"
        Me.lblPierceDetect.Size = New System.Drawing.Size(72, 13)
        Me.lblPierceDetect.TabIndex = 165
        Me.lblPierceDetect.Text = "Pierce Detect"
        Me.lblPierceDetect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudRampDown
        '
        Me.nudRampDown.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.nudRampDown.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.nudRampDown.Location = New System.Drawing.Point(102, 142)
        Me.nudRampDown.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.nudRampDown.Name = "nudRampDown"
        Me.nudRampDown.Size = New System.Drawing.Size(88, 20)
        Me.nudRampDown.TabIndex = 160
        '
        'cboSimmerMode
        '
        Me.cboSimmerMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cboSimmerMode.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel5.SetColumnSpan(Me.cboSimmerMode, 2)
        Me.cboSimmerMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cboSimmerMode.FormattingEnabled = True
        Me.cboSimmerMode.Location = New System.Drawing.Point(100, 241)
        Me.cboSimmerMode.Margin = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.cboSimmerMode.Name = "cboSimmerMode"
        Me.cboSimmerMode.Size = New System.Drawing.Size(124, 21)
        Me.cboSimmerMode.TabIndex = 163
        '
        'nudRampUp
        '
        Me.nudRampUp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.nudRampUp.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.nudRampUp.Location = New System.Drawing.Point(102, 120)
        Me.nudRampUp.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.nudRampUp.Name = "nudRampUp"
        Me.nudRampUp.Size = New System.Drawing.Size(88, 20)
        Me.nudRampUp.TabIndex = 158
        '
        'cboVariMode
        '
        Me.cboVariMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cboVariMode.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel5.SetColumnSpan(Me.cboVariMode, 2)
        Me.cboVariMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cboVariMode.FormattingEnabled = True
        Me.cboVariMode.Location = New System.Drawing.Point(100, 216)
        Me.cboVariMode.Margin = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.cboVariMode.Name = "cboVariMode"
        Me.cboVariMode.Size = New System.Drawing.Size(124, 21)
        Me.cboVariMode.TabIndex = 156
        '
        'nudWidth
        '
        Me.nudWidth.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.nudWidth.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.nudWidth.Location = New System.Drawing.Point(102, 98)
        Me.nudWidth.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.nudWidth.Name = "nudWidth"
        Me.nudWidth.Size = New System.Drawing.Size(88, 20)
        Me.nudWidth.TabIndex = 148
        '
        'cboEPCMode
        '
        Me.cboEPCMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cboEPCMode.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel5.SetColumnSpan(Me.cboEPCMode, 2)
        Me.cboEPCMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cboEPCMode.FormattingEnabled = True
        Me.cboEPCMode.Location = New System.Drawing.Point(100, 191)
        Me.cboEPCMode.Margin = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.cboEPCMode.Name = "cboEPCMode"
        Me.cboEPCMode.Size = New System.Drawing.Size(124, 21)
        Me.cboEPCMode.TabIndex = 160
        '
        'cboTriggerMode
        '
        Me.cboTriggerMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cboTriggerMode.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel5.SetColumnSpan(Me.cboTriggerMode, 2)
        Me.cboTriggerMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cboTriggerMode.FormattingEnabled = True
        Me.cboTriggerMode.Location = New System.Drawing.Point(100, 166)
        Me.cboTriggerMode.Margin = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.cboTriggerMode.Name = "cboTriggerMode"
        Me.cboTriggerMode.Size = New System.Drawing.Size(124, 21)
        Me.cboTriggerMode.TabIndex = 154
        '
        'nudFrequency
        '
        Me.nudFrequency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.nudFrequency.DecimalPlaces = 3
        Me.nudFrequency.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.nudFrequency.Location = New System.Drawing.Point(102, 76)
        Me.nudFrequency.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.nudFrequency.Name = "nudFrequency"
        Me.nudFrequency.Size = New System.Drawing.Size(88, 20)
        Me.nudFrequency.TabIndex = 147
        '
        'nudPeakDemand
        '
        Me.nudPeakDemand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.nudPeakDemand.DecimalPlaces = 2
        Me.nudPeakDemand.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.nudPeakDemand.Location = New System.Drawing.Point(102, 54)
        Me.nudPeakDemand.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.nudPeakDemand.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudPeakDemand.Name = "nudPeakDemand"
        Me.nudPeakDemand.Size = New System.Drawing.Size(88, 20)
        Me.nudPeakDemand.TabIndex = 155
        Me.nudPeakDemand.ThousandsSeparator = True
        '
        'nudMeanDemand
        '
        Me.nudMeanDemand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.nudMeanDemand.DecimalPlaces = 2
        Me.nudMeanDemand.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.nudMeanDemand.Location = New System.Drawing.Point(102, 32)
        Me.nudMeanDemand.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.nudMeanDemand.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudMeanDemand.Name = "nudMeanDemand"
        Me.nudMeanDemand.Size = New System.Drawing.Size(88, 20)
        Me.nudMeanDemand.TabIndex = 152
        Me.nudMeanDemand.ThousandsSeparator = True
        '
        'labSimmerMode
        '
        Me.labSimmerMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labSimmerMode.AutoSize = True
        Me.labSimmerMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labSimmerMode.Location = New System.Drawing.Point(3, 243)
        Me.labSimmerMode.Name = "labSimmerMode"
        Me.labSimmerMode.Size = New System.Drawing.Size(71, 13)
        Me.labSimmerMode.TabIndex = 162
        Me.labSimmerMode.Text = "Simmer Mode"
        Me.labSimmerMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labTriggerMode
        '
        Me.labTriggerMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labTriggerMode.AutoSize = True
        Me.labTriggerMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labTriggerMode.Location = New System.Drawing.Point(3, 168)
        Me.labTriggerMode.Name = "labTriggerMode"
        Me.labTriggerMode.Size = New System.Drawing.Size(cDefaultFiberPierceMean, 13)
        Me.labTriggerMode.TabIndex = 153
        Me.labTriggerMode.Text = "Trigger Mode"
        Me.labTriggerMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labVariMode
        '
        Me.labVariMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labVariMode.AutoSize = True
        Me.labVariMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labVariMode.Location = New System.Drawing.Point(3, 218)
        Me.labVariMode.Name = "labVariMode"
        Me.labVariMode.Size = New System.Drawing.Size(52, 13)
        Me.labVariMode.TabIndex = 155
        Me.labVariMode.Text = "VariMode"
        Me.labVariMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labEPCMode
        '
        Me.labEPCMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labEPCMode.AutoSize = True
        Me.labEPCMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labEPCMode.Location = New System.Drawing.Point(3, 193)
        Me.labEPCMode.Name = "labEPCMode"
        Me.labEPCMode.Size = New System.Drawing.Size(58, 13)
        Me.labEPCMode.TabIndex = 159
        Me.labEPCMode.Text = "EPC Mode"
        Me.labEPCMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labRampDown
        '
        Me.labRampDown.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labRampDown.AutoSize = True
        Me.labRampDown.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labRampDown.Location = New System.Drawing.Point(3, 144)
        Me.labRampDown.Name = "labRampDown"
        Me.labRampDown.Size = New System.Drawing.Size(80, 13)
        Me.labRampDown.TabIndex = 159
        Me.labRampDown.Text = "Ramp Down (s)"
        Me.labRampDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMeanDemand
        '
        Me.labMeanDemand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labMeanDemand.AutoSize = True
        Me.labMeanDemand.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labMeanDemand.Location = New System.Drawing.Point(3, 34)
        Me.labMeanDemand.Name = "labMeanDemand"
        Me.labMeanDemand.Size = New System.Drawing.Size(94, 13)
        Me.labMeanDemand.TabIndex = 144
        Me.labMeanDemand.Text = "Mean Demand (%)"
        Me.labMeanDemand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labRampUp
        '
        Me.labRampUp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labRampUp.AutoSize = True
        Me.labRampUp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labRampUp.Location = New System.Drawing.Point(3, 122)
        Me.labRampUp.Name = "labRampUp"
        Me.labRampUp.Size = New System.Drawing.Size(66, 13)
        Me.labRampUp.TabIndex = 157
        Me.labRampUp.Text = "Ramp Up (s)"
        Me.labRampUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labWidth
        '
        Me.labWidth.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWidth.AutoSize = True
        Me.labWidth.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labWidth.Location = New System.Drawing.Point(3, 100)
        Me.labWidth.Name = "labWidth"
        Me.labWidth.Size = New System.Drawing.Size(55, 13)
        Me.labWidth.TabIndex = 146
        Me.labWidth.Text = "Width (us)"
        Me.labWidth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPeakDemand
        '
        Me.labPeakDemand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labPeakDemand.AutoSize = True
        Me.labPeakDemand.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labPeakDemand.Location = New System.Drawing.Point(3, 56)
        Me.labPeakDemand.Name = "labPeakDemand"
        Me.labPeakDemand.Size = New System.Drawing.Size(92, 13)
        Me.labPeakDemand.TabIndex = 153
        Me.labPeakDemand.Text = "Peak Demand (%)"
        Me.labPeakDemand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labFrequency
        '
        Me.labFrequency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labFrequency.AutoSize = True
        Me.labFrequency.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labFrequency.Location = New System.Drawing.Point(3, 78)
        Me.labFrequency.Name = "labFrequency"
        Me.labFrequency.Size = New System.Drawing.Size(85, 13)
        Me.labFrequency.TabIndex = 145
        Me.labFrequency.Text = "Frequency (kHz)"
        Me.labFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMeanDemandMultiplier
        '
        Me.labMeanDemandMultiplier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labMeanDemandMultiplier.AutoSize = True
        Me.labMeanDemandMultiplier.Location = New System.Drawing.Point(195, 34)
        Me.labMeanDemandMultiplier.Name = "labMeanDemandMultiplier"
        Me.labMeanDemandMultiplier.Size = New System.Drawing.Size(18, 13)
        Me.labMeanDemandMultiplier.TabIndex = 156
        Me.labMeanDemandMultiplier.Text = "x1"
        Me.labMeanDemandMultiplier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPeakDemandMultiplier
        '
        Me.labPeakDemandMultiplier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labPeakDemandMultiplier.AutoSize = True
        Me.labPeakDemandMultiplier.Location = New System.Drawing.Point(195, 56)
        Me.labPeakDemandMultiplier.Name = "labPeakDemandMultiplier"
        Me.labPeakDemandMultiplier.Size = New System.Drawing.Size(18, 13)
        Me.labPeakDemandMultiplier.TabIndex = 154
        Me.labPeakDemandMultiplier.Text = "x1"
        Me.labPeakDemandMultiplier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labFrequencyMultiplier
        '
        Me.labFrequencyMultiplier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labFrequencyMultiplier.AutoSize = True
        Me.labFrequencyMultiplier.Location = New System.Drawing.Point(195, 78)
        Me.labFrequencyMultiplier.Name = "labFrequencyMultiplier"
        Me.labFrequencyMultiplier.Size = New System.Drawing.Size(18, 13)
        Me.labFrequencyMultiplier.TabIndex = 150
        Me.labFrequencyMultiplier.Text = "x1"
        Me.labFrequencyMultiplier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labWidthMultiplier
        '
        Me.labWidthMultiplier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWidthMultiplier.AutoSize = True
        Me.labWidthMultiplier.Location = New System.Drawing.Point(195, 100)
        Me.labWidthMultiplier.Name = "labWidthMultiplier"
        Me.labWidthMultiplier.Size = New System.Drawing.Size(18, 13)
        Me.labWidthMultiplier.TabIndex = 151
        Me.labWidthMultiplier.Text = "x1"
        Me.labWidthMultiplier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labRampUpMultiplier
        '
        Me.labRampUpMultiplier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labRampUpMultiplier.AutoSize = True
        Me.labRampUpMultiplier.Location = New System.Drawing.Point(195, 122)
        Me.labRampUpMultiplier.Name = "labRampUpMultiplier"
        Me.labRampUpMultiplier.Size = New System.Drawing.Size(18, 13)
        Me.labRampUpMultiplier.TabIndex = 161
        Me.labRampUpMultiplier.Text = "x1"
        Me.labRampUpMultiplier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labRampDownMultiplier
        '
        Me.labRampDownMultiplier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labRampDownMultiplier.AutoSize = True
        Me.labRampDownMultiplier.Location = New System.Drawing.Point(195, 144)
        Me.labRampDownMultiplier.Name = "labRampDownMultiplier"
        Me.labRampDownMultiplier.Size = New System.Drawing.Size(18, 13)
        Me.labRampDownMultiplier.TabIndex = 162
        Me.labRampDownMultiplier.Text = "x1"
        Me.labRampDownMultiplier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPierceDetect
        '
        Me.cboPierceDetect.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cboPierceDetect.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel5.SetColumnSpan(Me.cboPierceDetect, 2)
        Me.cboPierceDetect.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cboPierceDetect.FormattingEnabled = True
        Me.cboPierceDetect.Location = New System.Drawing.Point(100, 267)
        Me.cboPierceDetect.Margin = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.cboPierceDetect.Name = "cboPierceDetect"
        Me.cboPierceDetect.Size = New System.Drawing.Size(124, 21)
        Me.cboPierceDetect.TabIndex = 166
        '
        'picPierceDetect
        '
        Me.picPierceDetect.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.picPierceDetect.Image = My.Resources.Resources.cog_trans
        Me.picPierceDetect.Location = New System.Drawing.Point(227, 265)
        Me.picPierceDetect.Name = "picPierceDetect"
        Me.picPierceDetect.Size = New System.Drawing.Size(20, 21)
        Me.picPierceDetect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPierceDetect.TabIndex = 168
        Me.picPierceDetect.TabStop = False
        '
        'cboOutputMode
        '
        Me.cboOutputMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cboOutputMode.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel5.SetColumnSpan(Me.cboOutputMode, 2)
        Me.cboOutputMode.DisabledItems = CType(resources.GetObject("cboOutputMode.DisabledItems"), System.Collections.Generic.List(Of String))
        Me.cboOutputMode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboOutputMode.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cboOutputMode.FormattingEnabled = True
        Me.cboOutputMode.ItemHeight = 20
        Me.cboOutputMode.Location = New System.Drawing.Point(100, 4)
        Me.cboOutputMode.Margin = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.cboOutputMode.MaxDropDownItems = 5
        Me.cboOutputMode.Name = "cboOutputMode"
        Me.cboOutputMode.Size = New System.Drawing.Size(124, 26)
        Me.cboOutputMode.TabIndex = 163
        '
        'labOutputMode
        '
        Me.labOutputMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labOutputMode.AutoSize = True
        Me.labOutputMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labOutputMode.Location = New System.Drawing.Point(3, 8)
        Me.labOutputMode.Name = "labOutputMode"
        Me.labOutputMode.Size = New System.Drawing.Size(73, 13)
        Me.labOutputMode.TabIndex = 151
        Me.labOutputMode.Text = "Output Shape"
        '
        'picTriggerModeInfo
        '
        Me.picTriggerModeInfo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.picTriggerModeInfo.Image = My.Resources.Resources.exclamationIcon42
        Me.picTriggerModeInfo.InitialImage = Nothing
        Me.picTriggerModeInfo.Location = New System.Drawing.Point(228, 167)
        Me.picTriggerModeInfo.Margin = New System.Windows.Forms.Padding(4, 3, 0, 0)
        Me.picTriggerModeInfo.Name = "picTriggerModeInfo"
        Me.picTriggerModeInfo.Size = New System.Drawing.Size(19, 18)
        Me.picTriggerModeInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTriggerModeInfo.TabIndex = 161
        Me.picTriggerModeInfo.TabStop = False
        '
        'frmParameterEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(581, 350)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.labBaseDemand)
        Me.Controls.Add(Me.pbLoad)
        Me.Controls.Add(Me.tsLocalToolStrip)
        Me.ForeColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmParameterEditor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Parameter Editor"
        Me.panProduct.ResumeLayout(False)
        Me.panProduct.PerformLayout()
        CType(Me.nudParameterSetNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsLocalToolStrip.ResumeLayout(False)
        Me.tsLocalToolStrip.PerformLayout()
        CType(Me.picOutputDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.picOutputShape, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRampDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRampUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPeakDemand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMeanDemand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPierceDetect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTriggerModeInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
