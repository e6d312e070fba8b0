Partial Class frmOldParameterEditor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOldParameterEditor))
        Me.panProduct = New System.Windows.Forms.Panel
        Me.nudParameterSetNumber = New System.Windows.Forms.NumericUpDown
        Me.labParameterSetNumber = New System.Windows.Forms.Label
        Me.labProductNameVal = New System.Windows.Forms.Label
        Me.labProductName = New System.Windows.Forms.Label
        Me.cboClosedLoopMode = New System.Windows.Forms.ComboBox
        Me.labClosedLoopMode = New System.Windows.Forms.Label
        Me.cboTriggerMode = New System.Windows.Forms.ComboBox
        Me.labTriggerMode = New System.Windows.Forms.Label
        Me.tslbtnSave = New System.Windows.Forms.ToolStripButton
        Me.tslbtnOpen = New System.Windows.Forms.ToolStripButton
        Me.picOutputDisplay = New System.Windows.Forms.PictureBox
        Me.tslbtnZoomPlus = New System.Windows.Forms.ToolStripButton
        Me.tslbtnZoomMinus = New System.Windows.Forms.ToolStripButton
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.mslFile_Open = New System.Windows.Forms.ToolStripMenuItem
        Me.mslFile = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mslFile_Save = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrUpdateDelay = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsLocalToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.msLocalMenuStrip = New System.Windows.Forms.MenuStrip
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.panOutputParameters = New System.Windows.Forms.Panel
        Me.labRampDownMultiplier = New System.Windows.Forms.Label
        Me.labRampUpMultiplier = New System.Windows.Forms.Label
        Me.nudRampDown = New System.Windows.Forms.NumericUpDown
        Me.labRampDown = New System.Windows.Forms.Label
        Me.nudRampUp = New System.Windows.Forms.NumericUpDown
        Me.labRampUp = New System.Windows.Forms.Label
        Me.labMeanDemandMultiplier = New System.Windows.Forms.Label
        Me.nudPeakDemand = New System.Windows.Forms.NumericUpDown
        Me.cboOutputMode = New System.Windows.Forms.ComboBox
        Me.labOutputMode = New System.Windows.Forms.Label
        Me.labPeakDemandMultiplier = New System.Windows.Forms.Label
        Me.labPeakDemand = New System.Windows.Forms.Label
        Me.nudMeanDemand = New System.Windows.Forms.NumericUpDown
        Me.labWidthMultiplier = New System.Windows.Forms.Label
        Me.labFrequencyMultiplier = New System.Windows.Forms.Label
        Me.nudWidth = New System.Windows.Forms.NumericUpDown
        Me.nudFrequency = New System.Windows.Forms.NumericUpDown
        Me.labWidth = New System.Windows.Forms.Label
        Me.labFrequency = New System.Windows.Forms.Label
        Me.labMeanDemand = New System.Windows.Forms.Label
        Me.labDutyCycleVal = New System.Windows.Forms.Label
        Me.labBaseDemandVal = New System.Windows.Forms.Label
        Me.labDutyCycle = New System.Windows.Forms.Label
        Me.labBaseDemand = New System.Windows.Forms.Label
        Me.panControl = New System.Windows.Forms.Panel
        Me.cboEPCMode = New System.Windows.Forms.ComboBox
        Me.labEPCMode = New System.Windows.Forms.Label
        Me.panProduct.SuspendLayout()
        CType(Me.nudParameterSetNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutputDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsLocalToolStrip.SuspendLayout()
        Me.msLocalMenuStrip.SuspendLayout()
        Me.panOutputParameters.SuspendLayout()
        CType(Me.nudRampDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRampUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPeakDemand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMeanDemand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'panProduct
        '
        Me.panProduct.AutoScroll = True
        Me.panProduct.Controls.Add(Me.nudParameterSetNumber)
        Me.panProduct.Controls.Add(Me.labParameterSetNumber)
        Me.panProduct.Controls.Add(Me.labProductNameVal)
        Me.panProduct.Controls.Add(Me.labProductName)
        Me.panProduct.Location = New System.Drawing.Point(5, 69)
        Me.panProduct.Name = "panProduct"
        Me.panProduct.Size = New System.Drawing.Size(376, 65)
        Me.panProduct.TabIndex = 136
        '
        'nudParameterSetNumber
        '
        Me.nudParameterSetNumber.Location = New System.Drawing.Point(93, 34)
        Me.nudParameterSetNumber.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudParameterSetNumber.Name = "nudParameterSetNumber"
        Me.nudParameterSetNumber.Size = New System.Drawing.Size(cDefaultFiberPierceMean, 20)
        Me.nudParameterSetNumber.TabIndex = 148
        Me.nudParameterSetNumber.ThousandsSeparator = True
        '
        'labParameterSetNumber
        '
        Me.labParameterSetNumber.AutoSize = True
        Me.labParameterSetNumber.Location = New System.Drawing.Point(3, 36)
        Me.labParameterSetNumber.Name = "labParameterSetNumber"
        Me.labParameterSetNumber.Size = New System.Drawing.Size(63, 13)
        Me.labParameterSetNumber.TabIndex = 147
        Me.labParameterSetNumber.Text = "Set Number"
        '
        'labProductNameVal
        '
        Me.labProductNameVal.BackColor = System.Drawing.Color.White
        Me.labProductNameVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labProductNameVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProductNameVal.Location = New System.Drawing.Point(93, 7)
        Me.labProductNameVal.Name = "labProductNameVal"
        Me.labProductNameVal.Size = New System.Drawing.Size(118, 18)
        Me.labProductNameVal.TabIndex = 146
        Me.labProductNameVal.Text = "-"
        Me.labProductNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labProductName
        '
        Me.labProductName.AutoSize = True
        Me.labProductName.Location = New System.Drawing.Point(3, 11)
        Me.labProductName.Name = "labProductName"
        Me.labProductName.Size = New System.Drawing.Size(75, 13)
        Me.labProductName.TabIndex = 145
        Me.labProductName.Text = "Product Name"
        '
        'cboClosedLoopMode
        '
        Me.cboClosedLoopMode.FormattingEnabled = True
        Me.cboClosedLoopMode.Location = New System.Drawing.Point(116, 60)
        Me.cboClosedLoopMode.Name = "cboClosedLoopMode"
        Me.cboClosedLoopMode.Size = New System.Drawing.Size(121, 21)
        Me.cboClosedLoopMode.TabIndex = 156
        '
        'labClosedLoopMode
        '
        Me.labClosedLoopMode.AutoSize = True
        Me.labClosedLoopMode.Location = New System.Drawing.Point(7, 63)
        Me.labClosedLoopMode.Name = "labClosedLoopMode"
        Me.labClosedLoopMode.Size = New System.Drawing.Size(94, 13)
        Me.labClosedLoopMode.TabIndex = 155
        Me.labClosedLoopMode.Text = "Cosed Loop Mode"
        '
        'cboTriggerMode
        '
        Me.cboTriggerMode.FormattingEnabled = True
        Me.cboTriggerMode.Location = New System.Drawing.Point(116, 6)
        Me.cboTriggerMode.Name = "cboTriggerMode"
        Me.cboTriggerMode.Size = New System.Drawing.Size(121, 21)
        Me.cboTriggerMode.TabIndex = 154
        '
        'labTriggerMode
        '
        Me.labTriggerMode.AutoSize = True
        Me.labTriggerMode.Location = New System.Drawing.Point(7, 9)
        Me.labTriggerMode.Name = "labTriggerMode"
        Me.labTriggerMode.Size = New System.Drawing.Size(cDefaultFiberPierceMean, 13)
        Me.labTriggerMode.TabIndex = 153
        Me.labTriggerMode.Text = "Trigger Mode"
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
        'tslbtnOpen
        '
        Me.tslbtnOpen.AutoSize = False
        Me.tslbtnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnOpen.Image = My.Resources.Resources.FileOpenSml
        Me.tslbtnOpen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnOpen.Name = "tslbtnOpen"
        Me.tslbtnOpen.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnOpen.ToolTipText = "Open Saved Product Parameter Set"
        '
        'picOutputDisplay
        '
        Me.picOutputDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.picOutputDisplay.Location = New System.Drawing.Point(5, 142)
        Me.picOutputDisplay.Name = "picOutputDisplay"
        Me.picOutputDisplay.Size = New System.Drawing.Size(376, 240)
        Me.picOutputDisplay.TabIndex = 134
        Me.picOutputDisplay.TabStop = False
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
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 250
        '
        'mslFile_Open
        '
        Me.mslFile_Open.Name = "mslFile_Open"
        Me.mslFile_Open.Size = New System.Drawing.Size(152, 22)
        Me.mslFile_Open.Text = "Open"
        '
        'mslFile
        '
        Me.mslFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslFile_Open, Me.ToolStripSeparator3, Me.mslFile_Save})
        Me.mslFile.Name = "mslFile"
        Me.mslFile.Size = New System.Drawing.Size(37, 20)
        Me.mslFile.Text = "File"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(149, 6)
        '
        'mslFile_Save
        '
        Me.mslFile_Save.Name = "mslFile_Save"
        Me.mslFile_Save.Size = New System.Drawing.Size(152, 22)
        Me.mslFile_Save.Text = "Save"
        '
        'tmrUpdateDelay
        '
        Me.tmrUpdateDelay.Interval = 2000
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'tsLocalToolStrip
        '
        Me.tsLocalToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLocalToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslbtnOpen, Me.tslbtnSave, Me.ToolStripSeparator2, Me.tslbtnZoomMinus, Me.tslbtnZoomPlus, Me.ToolStripSeparator1})
        Me.tsLocalToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.tsLocalToolStrip.MinimumSize = New System.Drawing.Size(40, 40)
        Me.tsLocalToolStrip.Name = "tsLocalToolStrip"
        Me.tsLocalToolStrip.Size = New System.Drawing.Size(622, 40)
        Me.tsLocalToolStrip.TabIndex = 133
        Me.tsLocalToolStrip.Text = "ToolStrip1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 40)
        '
        'msLocalMenuStrip
        '
        Me.msLocalMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslFile})
        Me.msLocalMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.msLocalMenuStrip.Name = "msLocalMenuStrip"
        Me.msLocalMenuStrip.Size = New System.Drawing.Size(622, 24)
        Me.msLocalMenuStrip.TabIndex = 135
        Me.msLocalMenuStrip.Text = "MenuStrip1"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'panOutputParameters
        '
        Me.panOutputParameters.Controls.Add(Me.labRampDownMultiplier)
        Me.panOutputParameters.Controls.Add(Me.labRampUpMultiplier)
        Me.panOutputParameters.Controls.Add(Me.nudRampDown)
        Me.panOutputParameters.Controls.Add(Me.labRampDown)
        Me.panOutputParameters.Controls.Add(Me.nudRampUp)
        Me.panOutputParameters.Controls.Add(Me.labRampUp)
        Me.panOutputParameters.Controls.Add(Me.labMeanDemandMultiplier)
        Me.panOutputParameters.Controls.Add(Me.nudPeakDemand)
        Me.panOutputParameters.Controls.Add(Me.cboOutputMode)
        Me.panOutputParameters.Controls.Add(Me.labOutputMode)
        Me.panOutputParameters.Controls.Add(Me.labPeakDemandMultiplier)
        Me.panOutputParameters.Controls.Add(Me.labPeakDemand)
        Me.panOutputParameters.Controls.Add(Me.nudMeanDemand)
        Me.panOutputParameters.Controls.Add(Me.labWidthMultiplier)
        Me.panOutputParameters.Controls.Add(Me.labFrequencyMultiplier)
        Me.panOutputParameters.Controls.Add(Me.nudWidth)
        Me.panOutputParameters.Controls.Add(Me.nudFrequency)
        Me.panOutputParameters.Controls.Add(Me.labWidth)
        Me.panOutputParameters.Controls.Add(Me.labFrequency)
        Me.panOutputParameters.Controls.Add(Me.labMeanDemand)
        Me.panOutputParameters.Location = New System.Drawing.Point(402, 69)
        Me.panOutputParameters.Name = "panOutputParameters"
        Me.panOutputParameters.Size = New System.Drawing.Size(264, 222)
        Me.panOutputParameters.TabIndex = 137
        '
        'labRampDownMultiplier
        '
        Me.labRampDownMultiplier.AutoSize = True
        Me.labRampDownMultiplier.Location = New System.Drawing.Point(197, 167)
        Me.labRampDownMultiplier.Name = "labRampDownMultiplier"
        Me.labRampDownMultiplier.Size = New System.Drawing.Size(18, 13)
        Me.labRampDownMultiplier.TabIndex = 162
        Me.labRampDownMultiplier.Text = "x1"
        '
        'labRampUpMultiplier
        '
        Me.labRampUpMultiplier.AutoSize = True
        Me.labRampUpMultiplier.Location = New System.Drawing.Point(197, 141)
        Me.labRampUpMultiplier.Name = "labRampUpMultiplier"
        Me.labRampUpMultiplier.Size = New System.Drawing.Size(18, 13)
        Me.labRampUpMultiplier.TabIndex = 161
        Me.labRampUpMultiplier.Text = "x1"
        '
        'nudRampDown
        '
        Me.nudRampDown.Location = New System.Drawing.Point(116, 165)
        Me.nudRampDown.Name = "nudRampDown"
        Me.nudRampDown.Size = New System.Drawing.Size(cDefaultFiberPierceMean, 20)
        Me.nudRampDown.TabIndex = 160
        '
        'labRampDown
        '
        Me.labRampDown.AutoSize = True
        Me.labRampDown.Location = New System.Drawing.Point(7, 167)
        Me.labRampDown.Name = "labRampDown"
        Me.labRampDown.Size = New System.Drawing.Size(80, 13)
        Me.labRampDown.TabIndex = 159
        Me.labRampDown.Text = "Ramp Down (s)"
        '
        'nudRampUp
        '
        Me.nudRampUp.Location = New System.Drawing.Point(116, 139)
        Me.nudRampUp.Name = "nudRampUp"
        Me.nudRampUp.Size = New System.Drawing.Size(cDefaultFiberPierceMean, 20)
        Me.nudRampUp.TabIndex = 158
        '
        'labRampUp
        '
        Me.labRampUp.AutoSize = True
        Me.labRampUp.Location = New System.Drawing.Point(7, 141)
        Me.labRampUp.Name = "labRampUp"
        Me.labRampUp.Size = New System.Drawing.Size(66, 13)
        Me.labRampUp.TabIndex = 157
        Me.labRampUp.Text = "Ramp Up (s)"
        '
        'labMeanDemandMultiplier
        '
        Me.labMeanDemandMultiplier.AutoSize = True
        Me.labMeanDemandMultiplier.Location = New System.Drawing.Point(197, 34)
        Me.labMeanDemandMultiplier.Name = "labMeanDemandMultiplier"
        Me.labMeanDemandMultiplier.Size = New System.Drawing.Size(18, 13)
        Me.labMeanDemandMultiplier.TabIndex = 156
        Me.labMeanDemandMultiplier.Text = "x1"
        '
        'nudPeakDemand
        '
        Me.nudPeakDemand.DecimalPlaces = 2
        Me.nudPeakDemand.Location = New System.Drawing.Point(116, 59)
        Me.nudPeakDemand.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudPeakDemand.Name = "nudPeakDemand"
        Me.nudPeakDemand.Size = New System.Drawing.Size(cDefaultFiberPierceMean, 20)
        Me.nudPeakDemand.TabIndex = 155
        Me.nudPeakDemand.ThousandsSeparator = True
        '
        'cboOutputMode
        '
        Me.cboOutputMode.FormattingEnabled = True
        Me.cboOutputMode.Location = New System.Drawing.Point(116, 6)
        Me.cboOutputMode.Name = "cboOutputMode"
        Me.cboOutputMode.Size = New System.Drawing.Size(121, 21)
        Me.cboOutputMode.TabIndex = 152
        '
        'labOutputMode
        '
        Me.labOutputMode.AutoSize = True
        Me.labOutputMode.Location = New System.Drawing.Point(7, 9)
        Me.labOutputMode.Name = "labOutputMode"
        Me.labOutputMode.Size = New System.Drawing.Size(69, 13)
        Me.labOutputMode.TabIndex = 151
        Me.labOutputMode.Text = "Output Mode"
        '
        'labPeakDemandMultiplier
        '
        Me.labPeakDemandMultiplier.AutoSize = True
        Me.labPeakDemandMultiplier.Location = New System.Drawing.Point(197, 61)
        Me.labPeakDemandMultiplier.Name = "labPeakDemandMultiplier"
        Me.labPeakDemandMultiplier.Size = New System.Drawing.Size(18, 13)
        Me.labPeakDemandMultiplier.TabIndex = 154
        Me.labPeakDemandMultiplier.Text = "x1"
        '
        'labPeakDemand
        '
        Me.labPeakDemand.AutoSize = True
        Me.labPeakDemand.Location = New System.Drawing.Point(7, 61)
        Me.labPeakDemand.Name = "labPeakDemand"
        Me.labPeakDemand.Size = New System.Drawing.Size(92, 13)
        Me.labPeakDemand.TabIndex = 153
        Me.labPeakDemand.Text = "Peak Demand (%)"
        '
        'nudMeanDemand
        '
        Me.nudMeanDemand.DecimalPlaces = 2
        Me.nudMeanDemand.Location = New System.Drawing.Point(116, 32)
        Me.nudMeanDemand.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudMeanDemand.Name = "nudMeanDemand"
        Me.nudMeanDemand.Size = New System.Drawing.Size(cDefaultFiberPierceMean, 20)
        Me.nudMeanDemand.TabIndex = 152
        Me.nudMeanDemand.ThousandsSeparator = True
        '
        'labWidthMultiplier
        '
        Me.labWidthMultiplier.AutoSize = True
        Me.labWidthMultiplier.Location = New System.Drawing.Point(197, 115)
        Me.labWidthMultiplier.Name = "labWidthMultiplier"
        Me.labWidthMultiplier.Size = New System.Drawing.Size(18, 13)
        Me.labWidthMultiplier.TabIndex = 151
        Me.labWidthMultiplier.Text = "x1"
        '
        'labFrequencyMultiplier
        '
        Me.labFrequencyMultiplier.AutoSize = True
        Me.labFrequencyMultiplier.Location = New System.Drawing.Point(197, 88)
        Me.labFrequencyMultiplier.Name = "labFrequencyMultiplier"
        Me.labFrequencyMultiplier.Size = New System.Drawing.Size(18, 13)
        Me.labFrequencyMultiplier.TabIndex = 150
        Me.labFrequencyMultiplier.Text = "x1"
        '
        'nudWidth
        '
        Me.nudWidth.Location = New System.Drawing.Point(116, 113)
        Me.nudWidth.Name = "nudWidth"
        Me.nudWidth.Size = New System.Drawing.Size(cDefaultFiberPierceMean, 20)
        Me.nudWidth.TabIndex = 148
        '
        'nudFrequency
        '
        Me.nudFrequency.Location = New System.Drawing.Point(116, 86)
        Me.nudFrequency.Name = "nudFrequency"
        Me.nudFrequency.Size = New System.Drawing.Size(cDefaultFiberPierceMean, 20)
        Me.nudFrequency.TabIndex = 147
        '
        'labWidth
        '
        Me.labWidth.AutoSize = True
        Me.labWidth.Location = New System.Drawing.Point(7, 115)
        Me.labWidth.Name = "labWidth"
        Me.labWidth.Size = New System.Drawing.Size(55, 13)
        Me.labWidth.TabIndex = 146
        Me.labWidth.Text = "Width (us)"
        '
        'labFrequency
        '
        Me.labFrequency.AutoSize = True
        Me.labFrequency.Location = New System.Drawing.Point(7, 88)
        Me.labFrequency.Name = "labFrequency"
        Me.labFrequency.Size = New System.Drawing.Size(85, 13)
        Me.labFrequency.TabIndex = 145
        Me.labFrequency.Text = "Frequency (kHz)"
        '
        'labMeanDemand
        '
        Me.labMeanDemand.AutoSize = True
        Me.labMeanDemand.Location = New System.Drawing.Point(7, 34)
        Me.labMeanDemand.Name = "labMeanDemand"
        Me.labMeanDemand.Size = New System.Drawing.Size(94, 13)
        Me.labMeanDemand.TabIndex = 144
        Me.labMeanDemand.Text = "Mean Demand (%)"
        '
        'labDutyCycleVal
        '
        Me.labDutyCycleVal.BackColor = System.Drawing.Color.White
        Me.labDutyCycleVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDutyCycleVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDutyCycleVal.Location = New System.Drawing.Point(123, 394)
        Me.labDutyCycleVal.Name = "labDutyCycleVal"
        Me.labDutyCycleVal.Size = New System.Drawing.Size(cDefaultFiberPierceMean, 18)
        Me.labDutyCycleVal.TabIndex = 160
        Me.labDutyCycleVal.Text = "-"
        Me.labDutyCycleVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labBaseDemandVal
        '
        Me.labBaseDemandVal.BackColor = System.Drawing.Color.White
        Me.labBaseDemandVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labBaseDemandVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBaseDemandVal.Location = New System.Drawing.Point(311, 394)
        Me.labBaseDemandVal.Name = "labBaseDemandVal"
        Me.labBaseDemandVal.Size = New System.Drawing.Size(cDefaultFiberPierceMean, 18)
        Me.labBaseDemandVal.TabIndex = 159
        Me.labBaseDemandVal.Text = "-"
        Me.labBaseDemandVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labDutyCycle
        '
        Me.labDutyCycle.AutoSize = True
        Me.labDutyCycle.Location = New System.Drawing.Point(36, 397)
        Me.labDutyCycle.Name = "labDutyCycle"
        Me.labDutyCycle.Size = New System.Drawing.Size(75, 13)
        Me.labDutyCycle.TabIndex = 158
        Me.labDutyCycle.Text = "Duty Cycle (%)"
        '
        'labBaseDemand
        '
        Me.labBaseDemand.AutoSize = True
        Me.labBaseDemand.Location = New System.Drawing.Point(210, 397)
        Me.labBaseDemand.Name = "labBaseDemand"
        Me.labBaseDemand.Size = New System.Drawing.Size(91, 13)
        Me.labBaseDemand.TabIndex = 157
        Me.labBaseDemand.Text = "Base Demand (%)"
        '
        'panControl
        '
        Me.panControl.Controls.Add(Me.cboEPCMode)
        Me.panControl.Controls.Add(Me.labEPCMode)
        Me.panControl.Controls.Add(Me.labTriggerMode)
        Me.panControl.Controls.Add(Me.cboClosedLoopMode)
        Me.panControl.Controls.Add(Me.cboTriggerMode)
        Me.panControl.Controls.Add(Me.labClosedLoopMode)
        Me.panControl.Location = New System.Drawing.Point(399, 298)
        Me.panControl.Name = "panControl"
        Me.panControl.Size = New System.Drawing.Size(267, 84)
        Me.panControl.TabIndex = 138
        '
        'cboEPCMode
        '
        Me.cboEPCMode.FormattingEnabled = True
        Me.cboEPCMode.Location = New System.Drawing.Point(116, 33)
        Me.cboEPCMode.Name = "cboEPCMode"
        Me.cboEPCMode.Size = New System.Drawing.Size(121, 21)
        Me.cboEPCMode.TabIndex = 160
        '
        'labEPCMode
        '
        Me.labEPCMode.AutoSize = True
        Me.labEPCMode.Location = New System.Drawing.Point(9, 36)
        Me.labEPCMode.Name = "labEPCMode"
        Me.labEPCMode.Size = New System.Drawing.Size(58, 13)
        Me.labEPCMode.TabIndex = 159
        Me.labEPCMode.Text = "EPC Mode"
        '
        'frmOldParameterEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(671, 417)
        Me.ControlBox = False
        Me.Controls.Add(Me.labDutyCycleVal)
        Me.Controls.Add(Me.panOutputParameters)
        Me.Controls.Add(Me.labBaseDemandVal)
        Me.Controls.Add(Me.labDutyCycle)
        Me.Controls.Add(Me.panControl)
        Me.Controls.Add(Me.labBaseDemand)
        Me.Controls.Add(Me.panProduct)
        Me.Controls.Add(Me.picOutputDisplay)
        Me.Controls.Add(Me.tsLocalToolStrip)
        Me.Controls.Add(Me.msLocalMenuStrip)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOldParameterEditor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Parameter Editor"
        Me.panProduct.ResumeLayout(False)
        Me.panProduct.PerformLayout()
        CType(Me.nudParameterSetNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutputDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsLocalToolStrip.ResumeLayout(False)
        Me.tsLocalToolStrip.PerformLayout()
        Me.msLocalMenuStrip.ResumeLayout(False)
        Me.msLocalMenuStrip.PerformLayout()
        Me.panOutputParameters.ResumeLayout(False)
        Me.panOutputParameters.PerformLayout()
        CType(Me.nudRampDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRampUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPeakDemand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMeanDemand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panControl.ResumeLayout(False)
        Me.panControl.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panProduct As System.Windows.Forms.Panel
    Friend WithEvents cboClosedLoopMode As System.Windows.Forms.ComboBox
    Friend WithEvents labClosedLoopMode As System.Windows.Forms.Label

End Class
