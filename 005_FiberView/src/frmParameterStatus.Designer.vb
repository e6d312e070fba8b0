<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParameterStatus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParameterStatus))
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.picOutputDisplay = New System.Windows.Forms.PictureBox()
        Me.labParameterSetNumber = New System.Windows.Forms.Label()
        Me.labProductNameVal = New System.Windows.Forms.Label()
        Me.tsLocalToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tslbtnOpenFromLocal = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnSaveToLocal = New System.Windows.Forms.ToolStripButton()
        Me.pbLoad = New Framework.Controls.XpProgressBar()
        Me.labBurstModeVal = New System.Windows.Forms.Label()
        Me.labBurstMode = New System.Windows.Forms.Label()
        Me.nudParameterSetNumber = New System.Windows.Forms.NumericUpDown()
        Me.tmrAdjustDelay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrLoadActiveParameterSet = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblActiveSet = New System.Windows.Forms.Label()
        Me.tabParameterSelect = New FiberView.MyTabControl()
        Me.tpWaveform = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.labOutputShapeVal = New System.Windows.Forms.Label()
        Me.labOutputShape = New System.Windows.Forms.Label()
        Me.labRampDownVal = New System.Windows.Forms.Label()
        Me.labMeanDemand = New System.Windows.Forms.Label()
        Me.labWidthVal = New System.Windows.Forms.Label()
        Me.labRampUpVal = New System.Windows.Forms.Label()
        Me.labPeakDemandVal = New System.Windows.Forms.Label()
        Me.labFrequency = New System.Windows.Forms.Label()
        Me.labRampUp = New System.Windows.Forms.Label()
        Me.labFrequencyVal = New System.Windows.Forms.Label()
        Me.labPeakDemand = New System.Windows.Forms.Label()
        Me.labWidth = New System.Windows.Forms.Label()
        Me.labMeanDemandVal = New System.Windows.Forms.Label()
        Me.labRampDown = New System.Windows.Forms.Label()
        Me.tpOutputMode = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.labDuration = New System.Windows.Forms.Label()
        Me.nudTimedMode = New System.Windows.Forms.NumericUpDown()
        Me.nudShotsMode = New System.Windows.Forms.NumericUpDown()
        Me.rbTimedMode = New System.Windows.Forms.RadioButton()
        Me.rbShotsMode = New System.Windows.Forms.RadioButton()
        Me.rbNormalMode = New System.Windows.Forms.RadioButton()
        Me.tpControl = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.picTriggerModeInfo = New System.Windows.Forms.PictureBox()
        Me.labSimmerModeVal = New System.Windows.Forms.Label()
        Me.labTriggerMode = New System.Windows.Forms.Label()
        Me.labSimmerMode = New System.Windows.Forms.Label()
        Me.labVariModeVal = New System.Windows.Forms.Label()
        Me.labEPCModeVal = New System.Windows.Forms.Label()
        Me.labEPCMode = New System.Windows.Forms.Label()
        Me.labVariMode = New System.Windows.Forms.Label()
        Me.labTriggerModeVal = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.picOutputDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsLocalToolStrip.SuspendLayout()
        CType(Me.nudParameterSetNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabParameterSelect.SuspendLayout()
        Me.tpWaveform.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tpOutputMode.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.nudTimedMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudShotsMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpControl.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.picTriggerModeInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrUpdateDisplay
        '
        '
        'picOutputDisplay
        '
        Me.picOutputDisplay.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.picOutputDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.SetColumnSpan(Me.picOutputDisplay, 4)
        Me.picOutputDisplay.Location = New System.Drawing.Point(60, 76)
        Me.picOutputDisplay.Name = "picOutputDisplay"
        Me.picOutputDisplay.Size = New System.Drawing.Size(206, 126)
        Me.picOutputDisplay.TabIndex = 52
        Me.picOutputDisplay.TabStop = False
        '
        'labParameterSetNumber
        '
        Me.labParameterSetNumber.AutoSize = True
        Me.labParameterSetNumber.Dock = System.Windows.Forms.DockStyle.Left
        Me.labParameterSetNumber.Location = New System.Drawing.Point(3, 46)
        Me.labParameterSetNumber.Name = "labParameterSetNumber"
        Me.labParameterSetNumber.Size = New System.Drawing.Size(63, 27)
        Me.labParameterSetNumber.TabIndex = 147
        Me.labParameterSetNumber.Text = "Set Number"
        Me.labParameterSetNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labProductNameVal
        '
        Me.labProductNameVal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.labProductNameVal.BackColor = System.Drawing.Color.White
        Me.labProductNameVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel1.SetColumnSpan(Me.labProductNameVal, 4)
        Me.labProductNameVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProductNameVal.Location = New System.Drawing.Point(9, 22)
        Me.labProductNameVal.Margin = New System.Windows.Forms.Padding(6, 3, 8, 3)
        Me.labProductNameVal.Name = "labProductNameVal"
        Me.labProductNameVal.Size = New System.Drawing.Size(310, 21)
        Me.labProductNameVal.TabIndex = 146
        Me.labProductNameVal.Text = "-"
        Me.labProductNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsLocalToolStrip
        '
        Me.tsLocalToolStrip.AutoSize = False
        Me.tsLocalToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.tsLocalToolStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsLocalToolStrip.CanOverflow = False
        Me.tsLocalToolStrip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsLocalToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLocalToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsLocalToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslbtnOpenFromLocal, Me.tslbtnSaveToLocal})
        Me.tsLocalToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.tsLocalToolStrip.MinimumSize = New System.Drawing.Size(40, 30)
        Me.tsLocalToolStrip.Name = "tsLocalToolStrip"
        Me.tsLocalToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tsLocalToolStrip.Size = New System.Drawing.Size(324, 30)
        Me.tsLocalToolStrip.TabIndex = 174
        '
        'tslbtnOpenFromLocal
        '
        Me.tslbtnOpenFromLocal.AutoSize = False
        Me.tslbtnOpenFromLocal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnOpenFromLocal.Image = My.Resources.Resources.FileOpenSml
        Me.tslbtnOpenFromLocal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnOpenFromLocal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnOpenFromLocal.Name = "tslbtnOpenFromLocal"
        Me.tslbtnOpenFromLocal.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnOpenFromLocal.ToolTipText = "Open Saved Parameter Set File"
        '
        'tslbtnSaveToLocal
        '
        Me.tslbtnSaveToLocal.AutoSize = False
        Me.tslbtnSaveToLocal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnSaveToLocal.Image = My.Resources.Resources.FileSaveSml
        Me.tslbtnSaveToLocal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnSaveToLocal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnSaveToLocal.Name = "tslbtnSaveToLocal"
        Me.tslbtnSaveToLocal.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnSaveToLocal.ToolTipText = "Save Parameter Set File"
        '
        'pbLoad
        '
        Me.pbLoad.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.pbLoad.ColorBackGround = System.Drawing.Color.White
        Me.pbLoad.ColorBarBorder = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorBarCenter = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorText = System.Drawing.Color.White
        Me.pbLoad.Location = New System.Drawing.Point(174, -42)
        Me.pbLoad.Name = "pbLoad"
        Me.pbLoad.Position = 0
        Me.pbLoad.PositionMax = 100
        Me.pbLoad.PositionMin = 0
        Me.pbLoad.Size = New System.Drawing.Size(145, 20)
        Me.pbLoad.SteepDistance = CType(0, Byte)
        Me.pbLoad.SteepWidth = CType(1, Byte)
        Me.pbLoad.TabIndex = 176
        Me.pbLoad.Visible = False
        '
        'labBurstModeVal
        '
        Me.labBurstModeVal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.labBurstModeVal.BackColor = System.Drawing.Color.White
        Me.labBurstModeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labBurstModeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBurstModeVal.Location = New System.Drawing.Point(196, 49)
        Me.labBurstModeVal.Margin = New System.Windows.Forms.Padding(6, 3, 8, 3)
        Me.labBurstModeVal.Name = "labBurstModeVal"
        Me.labBurstModeVal.Size = New System.Drawing.Size(123, 21)
        Me.labBurstModeVal.TabIndex = 178
        Me.labBurstModeVal.Text = "-"
        Me.labBurstModeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labBurstMode
        '
        Me.labBurstMode.AutoSize = True
        Me.labBurstMode.Dock = System.Windows.Forms.DockStyle.Left
        Me.labBurstMode.Location = New System.Drawing.Point(127, 46)
        Me.labBurstMode.Name = "labBurstMode"
        Me.labBurstMode.Size = New System.Drawing.Size(57, 27)
        Me.labBurstMode.TabIndex = 177
        Me.labBurstMode.Text = "O/P Mode"
        Me.labBurstMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudParameterSetNumber
        '
        Me.nudParameterSetNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.nudParameterSetNumber.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.nudParameterSetNumber.Location = New System.Drawing.Point(72, 49)
        Me.nudParameterSetNumber.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.nudParameterSetNumber.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudParameterSetNumber.Name = "nudParameterSetNumber"
        Me.nudParameterSetNumber.Size = New System.Drawing.Size(49, 20)
        Me.nudParameterSetNumber.TabIndex = 179
        '
        'tmrAdjustDelay
        '
        Me.tmrAdjustDelay.Interval = 1000
        '
        'tmrLoadActiveParameterSet
        '
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 20000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'lblActiveSet
        '
        Me.lblActiveSet.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblActiveSet, 4)
        Me.lblActiveSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveSet.Location = New System.Drawing.Point(3, 3)
        Me.lblActiveSet.Margin = New System.Windows.Forms.Padding(3)
        Me.lblActiveSet.Name = "lblActiveSet"
        Me.lblActiveSet.Size = New System.Drawing.Size(66, 13)
        Me.lblActiveSet.TabIndex = 180
        Me.lblActiveSet.Text = "Active Set"
        '
        'tabParameterSelect
        '
        Me.tabParameterSelect.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TableLayoutPanel1.SetColumnSpan(Me.tabParameterSelect, 4)
        Me.tabParameterSelect.Controls.Add(Me.tpWaveform)
        Me.tabParameterSelect.Controls.Add(Me.tpOutputMode)
        Me.tabParameterSelect.Controls.Add(Me.tpControl)
        Me.tabParameterSelect.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabParameterSelect.ItemSize = New System.Drawing.Size(52, 22)
        Me.tabParameterSelect.Location = New System.Drawing.Point(3, 208)
        Me.tabParameterSelect.Name = "tabParameterSelect"
        Me.tabParameterSelect.SelectedIndex = 0
        Me.tabParameterSelect.Size = New System.Drawing.Size(321, 155)
        Me.tabParameterSelect.TabIndex = 173
        '
        'tpWaveform
        '
        Me.tpWaveform.BackColor = System.Drawing.SystemColors.Control
        Me.tpWaveform.Controls.Add(Me.TableLayoutPanel2)
        Me.tpWaveform.Location = New System.Drawing.Point(4, 26)
        Me.tpWaveform.Name = "tpWaveform"
        Me.tpWaveform.Size = New System.Drawing.Size(313, 125)
        Me.tpWaveform.TabIndex = 0
        Me.tpWaveform.Text = "Waveform"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.labOutputShapeVal, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.labOutputShape, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.labRampDownVal, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.labMeanDemand, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.labWidthVal, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.labRampUpVal, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.labPeakDemandVal, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.labFrequency, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.labRampUp, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.labFrequencyVal, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.labPeakDemand, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.labWidth, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.labMeanDemandVal, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.labRampDown, 2, 3)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 2)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(312, 106)
        Me.TableLayoutPanel2.TabIndex = 182
        '
        'labOutputShapeVal
        '
        Me.labOutputShapeVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labOutputShapeVal.BackColor = System.Drawing.Color.White
        Me.labOutputShapeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel2.SetColumnSpan(Me.labOutputShapeVal, 3)
        Me.labOutputShapeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutputShapeVal.Location = New System.Drawing.Point(88, 3)
        Me.labOutputShapeVal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.labOutputShapeVal.Name = "labOutputShapeVal"
        Me.labOutputShapeVal.Size = New System.Drawing.Size(211, 21)
        Me.labOutputShapeVal.TabIndex = 178
        Me.labOutputShapeVal.Text = "-"
        Me.labOutputShapeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labOutputShape
        '
        Me.labOutputShape.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labOutputShape.AutoSize = True
        Me.labOutputShape.Location = New System.Drawing.Point(0, 6)
        Me.labOutputShape.Margin = New System.Windows.Forms.Padding(0)
        Me.labOutputShape.Name = "labOutputShape"
        Me.labOutputShape.Size = New System.Drawing.Size(73, 13)
        Me.labOutputShape.TabIndex = 176
        Me.labOutputShape.Text = "Output Shape"
        Me.labOutputShape.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labRampDownVal
        '
        Me.labRampDownVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labRampDownVal.BackColor = System.Drawing.Color.White
        Me.labRampDownVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labRampDownVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRampDownVal.Location = New System.Drawing.Point(235, 82)
        Me.labRampDownVal.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.labRampDownVal.Name = "labRampDownVal"
        Me.labRampDownVal.Size = New System.Drawing.Size(64, 21)
        Me.labRampDownVal.TabIndex = 188
        Me.labRampDownVal.Text = "-"
        Me.labRampDownVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMeanDemand
        '
        Me.labMeanDemand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labMeanDemand.AutoSize = True
        Me.labMeanDemand.Location = New System.Drawing.Point(0, 32)
        Me.labMeanDemand.Margin = New System.Windows.Forms.Padding(0)
        Me.labMeanDemand.Name = "labMeanDemand"
        Me.labMeanDemand.Size = New System.Drawing.Size(51, 13)
        Me.labMeanDemand.TabIndex = 173
        Me.labMeanDemand.Text = "Mean (%)"
        Me.labMeanDemand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labWidthVal
        '
        Me.labWidthVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWidthVal.BackColor = System.Drawing.Color.White
        Me.labWidthVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labWidthVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWidthVal.Location = New System.Drawing.Point(235, 55)
        Me.labWidthVal.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.labWidthVal.Name = "labWidthVal"
        Me.labWidthVal.Size = New System.Drawing.Size(64, 21)
        Me.labWidthVal.TabIndex = 184
        Me.labWidthVal.Text = "-"
        Me.labWidthVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labRampUpVal
        '
        Me.labRampUpVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labRampUpVal.BackColor = System.Drawing.Color.White
        Me.labRampUpVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labRampUpVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRampUpVal.Location = New System.Drawing.Point(87, 82)
        Me.labRampUpVal.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.labRampUpVal.Name = "labRampUpVal"
        Me.labRampUpVal.Size = New System.Drawing.Size(64, 21)
        Me.labRampUpVal.TabIndex = 186
        Me.labRampUpVal.Text = "-"
        Me.labRampUpVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPeakDemandVal
        '
        Me.labPeakDemandVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labPeakDemandVal.BackColor = System.Drawing.Color.White
        Me.labPeakDemandVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labPeakDemandVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPeakDemandVal.Location = New System.Drawing.Point(235, 29)
        Me.labPeakDemandVal.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.labPeakDemandVal.Name = "labPeakDemandVal"
        Me.labPeakDemandVal.Size = New System.Drawing.Size(64, 21)
        Me.labPeakDemandVal.TabIndex = 182
        Me.labPeakDemandVal.Text = "-"
        Me.labPeakDemandVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labFrequency
        '
        Me.labFrequency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labFrequency.AutoSize = True
        Me.labFrequency.Location = New System.Drawing.Point(0, 58)
        Me.labFrequency.Margin = New System.Windows.Forms.Padding(0)
        Me.labFrequency.Name = "labFrequency"
        Me.labFrequency.Size = New System.Drawing.Size(85, 13)
        Me.labFrequency.TabIndex = 174
        Me.labFrequency.Text = "Frequency (kHz)"
        Me.labFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labRampUp
        '
        Me.labRampUp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labRampUp.AutoSize = True
        Me.labRampUp.Location = New System.Drawing.Point(0, 85)
        Me.labRampUp.Margin = New System.Windows.Forms.Padding(0)
        Me.labRampUp.Name = "labRampUp"
        Me.labRampUp.Size = New System.Drawing.Size(66, 13)
        Me.labRampUp.TabIndex = 185
        Me.labRampUp.Text = "Ramp Up (s)"
        Me.labRampUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labFrequencyVal
        '
        Me.labFrequencyVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labFrequencyVal.BackColor = System.Drawing.Color.White
        Me.labFrequencyVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labFrequencyVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFrequencyVal.Location = New System.Drawing.Point(87, 55)
        Me.labFrequencyVal.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.labFrequencyVal.Name = "labFrequencyVal"
        Me.labFrequencyVal.Size = New System.Drawing.Size(64, 21)
        Me.labFrequencyVal.TabIndex = 183
        Me.labFrequencyVal.Text = "-"
        Me.labFrequencyVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPeakDemand
        '
        Me.labPeakDemand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labPeakDemand.AutoSize = True
        Me.labPeakDemand.Location = New System.Drawing.Point(153, 32)
        Me.labPeakDemand.Margin = New System.Windows.Forms.Padding(0)
        Me.labPeakDemand.Name = "labPeakDemand"
        Me.labPeakDemand.Size = New System.Drawing.Size(49, 13)
        Me.labPeakDemand.TabIndex = 181
        Me.labPeakDemand.Text = "Peak (%)"
        Me.labPeakDemand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labWidth
        '
        Me.labWidth.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWidth.AutoSize = True
        Me.labWidth.Location = New System.Drawing.Point(153, 58)
        Me.labWidth.Margin = New System.Windows.Forms.Padding(0)
        Me.labWidth.Name = "labWidth"
        Me.labWidth.Size = New System.Drawing.Size(57, 13)
        Me.labWidth.TabIndex = 175
        Me.labWidth.Text = "Width (uS)"
        Me.labWidth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMeanDemandVal
        '
        Me.labMeanDemandVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labMeanDemandVal.BackColor = System.Drawing.Color.White
        Me.labMeanDemandVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMeanDemandVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMeanDemandVal.Location = New System.Drawing.Point(87, 29)
        Me.labMeanDemandVal.Margin = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.labMeanDemandVal.Name = "labMeanDemandVal"
        Me.labMeanDemandVal.Size = New System.Drawing.Size(64, 21)
        Me.labMeanDemandVal.TabIndex = 180
        Me.labMeanDemandVal.Text = "-"
        Me.labMeanDemandVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labRampDown
        '
        Me.labRampDown.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labRampDown.AutoSize = True
        Me.labRampDown.Location = New System.Drawing.Point(153, 85)
        Me.labRampDown.Margin = New System.Windows.Forms.Padding(0)
        Me.labRampDown.Name = "labRampDown"
        Me.labRampDown.Size = New System.Drawing.Size(80, 13)
        Me.labRampDown.TabIndex = 187
        Me.labRampDown.Text = "Ramp Down (s)"
        Me.labRampDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpOutputMode
        '
        Me.tpOutputMode.BackColor = System.Drawing.SystemColors.Control
        Me.tpOutputMode.Controls.Add(Me.Panel1)
        Me.tpOutputMode.Location = New System.Drawing.Point(4, 26)
        Me.tpOutputMode.Name = "tpOutputMode"
        Me.tpOutputMode.Size = New System.Drawing.Size(313, 125)
        Me.tpOutputMode.TabIndex = 2
        Me.tpOutputMode.Text = "O/P Mode"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.labDuration)
        Me.Panel1.Controls.Add(Me.nudTimedMode)
        Me.Panel1.Controls.Add(Me.nudShotsMode)
        Me.Panel1.Controls.Add(Me.rbTimedMode)
        Me.Panel1.Controls.Add(Me.rbShotsMode)
        Me.Panel1.Controls.Add(Me.rbNormalMode)
        Me.Panel1.Location = New System.Drawing.Point(6, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(305, 108)
        Me.Panel1.TabIndex = 285
        '
        'labDuration
        '
        Me.labDuration.AutoSize = True
        Me.labDuration.Location = New System.Drawing.Point(195, 77)
        Me.labDuration.Name = "labDuration"
        Me.labDuration.Size = New System.Drawing.Size(20, 13)
        Me.labDuration.TabIndex = 286
        Me.labDuration.Text = "ms"
        '
        'nudTimedMode
        '
        Me.nudTimedMode.AutoSize = True
        Me.nudTimedMode.Location = New System.Drawing.Point(122, 75)
        Me.nudTimedMode.Name = "nudTimedMode"
        Me.nudTimedMode.Size = New System.Drawing.Size(66, 20)
        Me.nudTimedMode.TabIndex = 4
        '
        'nudShotsMode
        '
        Me.nudShotsMode.AutoSize = True
        Me.nudShotsMode.Location = New System.Drawing.Point(122, 46)
        Me.nudShotsMode.Name = "nudShotsMode"
        Me.nudShotsMode.Size = New System.Drawing.Size(66, 20)
        Me.nudShotsMode.TabIndex = 3
        '
        'rbTimedMode
        '
        Me.rbTimedMode.AutoSize = True
        Me.rbTimedMode.Location = New System.Drawing.Point(12, 75)
        Me.rbTimedMode.Name = "rbTimedMode"
        Me.rbTimedMode.Size = New System.Drawing.Size(54, 17)
        Me.rbTimedMode.TabIndex = 2
        Me.rbTimedMode.TabStop = True
        Me.rbTimedMode.Text = "Timed"
        Me.rbTimedMode.UseVisualStyleBackColor = True
        '
        'rbShotsMode
        '
        Me.rbShotsMode.AutoSize = True
        Me.rbShotsMode.Location = New System.Drawing.Point(12, 46)
        Me.rbShotsMode.Name = "rbShotsMode"
        Me.rbShotsMode.Size = New System.Drawing.Size(52, 17)
        Me.rbShotsMode.TabIndex = 1
        Me.rbShotsMode.TabStop = True
        Me.rbShotsMode.Text = "Shots"
        Me.rbShotsMode.UseVisualStyleBackColor = True
        '
        'rbNormalMode
        '
        Me.rbNormalMode.AutoSize = True
        Me.rbNormalMode.Location = New System.Drawing.Point(12, 19)
        Me.rbNormalMode.Name = "rbNormalMode"
        Me.rbNormalMode.Size = New System.Drawing.Size(58, 17)
        Me.rbNormalMode.TabIndex = 0
        Me.rbNormalMode.TabStop = True
        Me.rbNormalMode.Text = "Normal"
        Me.rbNormalMode.UseVisualStyleBackColor = True
        '
        'tpControl
        '
        Me.tpControl.BackColor = System.Drawing.SystemColors.Control
        Me.tpControl.Controls.Add(Me.TableLayoutPanel3)
        Me.tpControl.Location = New System.Drawing.Point(4, 26)
        Me.tpControl.Name = "tpControl"
        Me.tpControl.Size = New System.Drawing.Size(313, 125)
        Me.tpControl.TabIndex = 1
        Me.tpControl.Text = "Control"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.picTriggerModeInfo, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.labSimmerModeVal, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.labTriggerMode, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.labVariModeVal, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.labEPCMode, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.labVariMode, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.labTriggerModeVal, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.labEPCModeVal, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.labSimmerMode, 0, 3)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 2)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(313, 106)
        Me.TableLayoutPanel3.TabIndex = 182
        '
        'picTriggerModeInfo
        '
        Me.picTriggerModeInfo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.picTriggerModeInfo.Image = My.Resources.Resources.exclamationIcon42
        Me.picTriggerModeInfo.Location = New System.Drawing.Point(284, 5)
        Me.picTriggerModeInfo.Name = "picTriggerModeInfo"
        Me.picTriggerModeInfo.Size = New System.Drawing.Size(15, 15)
        Me.picTriggerModeInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTriggerModeInfo.TabIndex = 175
        Me.picTriggerModeInfo.TabStop = False
        '
        'labSimmerModeVal
        '
        Me.labSimmerModeVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labSimmerModeVal.BackColor = System.Drawing.Color.White
        Me.labSimmerModeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labSimmerModeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSimmerModeVal.Location = New System.Drawing.Point(112, 81)
        Me.labSimmerModeVal.Name = "labSimmerModeVal"
        Me.labSimmerModeVal.Size = New System.Drawing.Size(166, 21)
        Me.labSimmerModeVal.TabIndex = 177
        Me.labSimmerModeVal.Text = "-"
        Me.labSimmerModeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSimmerModeVal.Visible = False
        '
        'labTriggerMode
        '
        Me.labTriggerMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labTriggerMode.AutoSize = True
        Me.labTriggerMode.Location = New System.Drawing.Point(3, 6)
        Me.labTriggerMode.Name = "labTriggerMode"
        Me.labTriggerMode.Size = New System.Drawing.Size(70, 13)
        Me.labTriggerMode.TabIndex = 169
        Me.labTriggerMode.Text = "Trigger Mode"
        Me.labTriggerMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSimmerMode
        '
        Me.labSimmerMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labSimmerMode.AutoSize = True
        Me.labSimmerMode.Location = New System.Drawing.Point(3, 85)
        Me.labSimmerMode.Name = "labSimmerMode"
        Me.labSimmerMode.Size = New System.Drawing.Size(71, 13)
        Me.labSimmerMode.TabIndex = 176
        Me.labSimmerMode.Text = "Simmer Mode"
        Me.labSimmerMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSimmerMode.Visible = False
        '
        'labVariModeVal
        '
        Me.labVariModeVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labVariModeVal.BackColor = System.Drawing.Color.White
        Me.labVariModeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labVariModeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVariModeVal.Location = New System.Drawing.Point(112, 54)
        Me.labVariModeVal.Name = "labVariModeVal"
        Me.labVariModeVal.Size = New System.Drawing.Size(166, 21)
        Me.labVariModeVal.TabIndex = 173
        Me.labVariModeVal.Text = "-"
        Me.labVariModeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labEPCModeVal
        '
        Me.labEPCModeVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labEPCModeVal.BackColor = System.Drawing.Color.White
        Me.labEPCModeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labEPCModeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEPCModeVal.Location = New System.Drawing.Point(112, 28)
        Me.labEPCModeVal.Name = "labEPCModeVal"
        Me.labEPCModeVal.Size = New System.Drawing.Size(166, 21)
        Me.labEPCModeVal.TabIndex = 174
        Me.labEPCModeVal.Text = "-"
        Me.labEPCModeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labEPCMode
        '
        Me.labEPCMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labEPCMode.AutoSize = True
        Me.labEPCMode.Location = New System.Drawing.Point(3, 32)
        Me.labEPCMode.Name = "labEPCMode"
        Me.labEPCMode.Size = New System.Drawing.Size(58, 13)
        Me.labEPCMode.TabIndex = 171
        Me.labEPCMode.Text = "EPC Mode"
        Me.labEPCMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labVariMode
        '
        Me.labVariMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labVariMode.AutoSize = True
        Me.labVariMode.Location = New System.Drawing.Point(3, 58)
        Me.labVariMode.Name = "labVariMode"
        Me.labVariMode.Size = New System.Drawing.Size(56, 13)
        Me.labVariMode.TabIndex = 170
        Me.labVariMode.Text = "variMODE"
        Me.labVariMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labTriggerModeVal
        '
        Me.labTriggerModeVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labTriggerModeVal.BackColor = System.Drawing.Color.White
        Me.labTriggerModeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labTriggerModeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTriggerModeVal.Location = New System.Drawing.Point(112, 2)
        Me.labTriggerModeVal.Name = "labTriggerModeVal"
        Me.labTriggerModeVal.Size = New System.Drawing.Size(166, 21)
        Me.labTriggerModeVal.TabIndex = 172
        Me.labTriggerModeVal.Text = "-"
        Me.labTriggerModeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.tabParameterSelect, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.labBurstMode, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.labParameterSetNumber, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.picOutputDisplay, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.labBurstModeVal, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.nudParameterSetNumber, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblActiveSet, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.labProductNameVal, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 30)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(324, 371)
        Me.TableLayoutPanel1.TabIndex = 181
        '
        'frmParameterStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(324, 401)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.pbLoad)
        Me.Controls.Add(Me.tsLocalToolStrip)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmParameterStatus"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Active Parameter Set"
        CType(Me.picOutputDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsLocalToolStrip.ResumeLayout(False)
        Me.tsLocalToolStrip.PerformLayout()
        CType(Me.nudParameterSetNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabParameterSelect.ResumeLayout(False)
        Me.tpWaveform.ResumeLayout(False)
        Me.tpWaveform.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.tpOutputMode.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudTimedMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudShotsMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpControl.ResumeLayout(False)
        Me.tpControl.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.picTriggerModeInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picOutputDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents labParameterSetNumber As System.Windows.Forms.Label
    Friend WithEvents labProductNameVal As System.Windows.Forms.Label
    Friend WithEvents tabParameterSelect As MyTabControl
    Friend WithEvents tpWaveform As System.Windows.Forms.TabPage
    Friend WithEvents tpControl As System.Windows.Forms.TabPage
    Friend WithEvents labRampDownVal As System.Windows.Forms.Label
    Friend WithEvents labRampDown As System.Windows.Forms.Label
    Friend WithEvents labRampUpVal As System.Windows.Forms.Label
    Friend WithEvents labRampUp As System.Windows.Forms.Label
    Friend WithEvents labWidthVal As System.Windows.Forms.Label
    Friend WithEvents labFrequencyVal As System.Windows.Forms.Label
    Friend WithEvents labPeakDemandVal As System.Windows.Forms.Label
    Friend WithEvents labPeakDemand As System.Windows.Forms.Label
    Friend WithEvents labOutputShape As System.Windows.Forms.Label
    Friend WithEvents labWidth As System.Windows.Forms.Label
    Friend WithEvents labMeanDemandVal As System.Windows.Forms.Label
    Friend WithEvents labOutputShapeVal As System.Windows.Forms.Label
    Friend WithEvents labMeanDemand As System.Windows.Forms.Label
    Friend WithEvents labFrequency As System.Windows.Forms.Label
    Friend WithEvents labEPCModeVal As System.Windows.Forms.Label
    Friend WithEvents labEPCMode As System.Windows.Forms.Label
    Friend WithEvents labVariModeVal As System.Windows.Forms.Label
    Friend WithEvents labVariMode As System.Windows.Forms.Label
    Friend WithEvents labTriggerModeVal As System.Windows.Forms.Label
    Friend WithEvents labTriggerMode As System.Windows.Forms.Label
    Friend WithEvents tpOutputMode As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents nudTimedMode As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudShotsMode As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbTimedMode As System.Windows.Forms.RadioButton
    Friend WithEvents rbShotsMode As System.Windows.Forms.RadioButton
    Friend WithEvents rbNormalMode As System.Windows.Forms.RadioButton
    Friend WithEvents tsLocalToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tslbtnOpenFromLocal As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnSaveToLocal As System.Windows.Forms.ToolStripButton
    Friend WithEvents labDuration As System.Windows.Forms.Label
    Friend WithEvents pbLoad As Framework.Controls.XpProgressBar
    Friend WithEvents labBurstModeVal As System.Windows.Forms.Label
    Friend WithEvents labBurstMode As System.Windows.Forms.Label
    Friend WithEvents nudParameterSetNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents tmrAdjustDelay As System.Windows.Forms.Timer
    Friend WithEvents tmrLoadActiveParameterSet As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents picTriggerModeInfo As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblActiveSet As System.Windows.Forms.Label
    Friend WithEvents labSimmerModeVal As System.Windows.Forms.Label
    Friend WithEvents labSimmerMode As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
End Class
