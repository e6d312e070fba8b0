<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProcessCycleEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProcessCycleEditor))
        Me.tsLocalToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tslbtnNew = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnOpenFromLocal = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnSaveToLocal = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnProcessCycleCreationWizard = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnInsertStepBefore = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnInsertStepAfter = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnUndo = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnDeleteStep = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnSaveToLaser = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnOpenFromLaser = New System.Windows.Forms.ToolStripButton()
        Me.labProductName = New System.Windows.Forms.Label()
        Me.labProcessCycleOverview = New System.Windows.Forms.Label()
        Me.picOutputDisplay = New System.Windows.Forms.PictureBox()
        Me.labParameterSet = New System.Windows.Forms.Label()
        Me.labEditingVal = New System.Windows.Forms.Label()
        Me.labEditing = New System.Windows.Forms.Label()
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.pbLoad = New Framework.Controls.XpProgressBar()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.tmrLoadProcessCycle = New System.Windows.Forms.Timer(Me.components)
        Me.txtProductNameVal = New System.Windows.Forms.TextBox()
        Me.nudParameterSetNumber = New System.Windows.Forms.NumericUpDown()
        Me.tmrAdjustDelay = New System.Windows.Forms.Timer(Me.components)
        Me.labEditsNotSaved = New System.Windows.Forms.Label()
        Me.labStepMonitor = New System.Windows.Forms.Label()
        Me.pbStepMonitor = New Framework.Controls.XpProgressBar()
        Me.labDurationInfo = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.dgvProcessCycle = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.labOutputModeVal = New System.Windows.Forms.Label()
        Me.labMeanDemandVal = New System.Windows.Forms.Label()
        Me.labPeakDemandVal = New System.Windows.Forms.Label()
        Me.labFrequencyVal = New System.Windows.Forms.Label()
        Me.labRampDown = New System.Windows.Forms.Label()
        Me.labWidthVal = New System.Windows.Forms.Label()
        Me.labRampUp = New System.Windows.Forms.Label()
        Me.labRampDownVal = New System.Windows.Forms.Label()
        Me.labWidth = New System.Windows.Forms.Label()
        Me.labRampUpVal = New System.Windows.Forms.Label()
        Me.labFrequency = New System.Windows.Forms.Label()
        Me.labPeakDemand = New System.Windows.Forms.Label()
        Me.labOutputMode = New System.Windows.Forms.Label()
        Me.labMeanDemand = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsLocalToolStrip.SuspendLayout()
        CType(Me.picOutputDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudParameterSetNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.dgvProcessCycle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsLocalToolStrip
        '
        Me.tsLocalToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.tsLocalToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.tsLocalToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLocalToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsLocalToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslbtnNew, Me.tslbtnOpenFromLocal, Me.tslbtnSaveToLocal, Me.ToolStripSeparator1, Me.tslbtnPrint, Me.ToolStripSeparator10, Me.tslbtnProcessCycleCreationWizard, Me.ToolStripSeparator2, Me.tslbtnInsertStepBefore, Me.tslbtnInsertStepAfter, Me.ToolStripSeparator7, Me.tslbtnUndo, Me.tslbtnDeleteStep, Me.ToolStripSeparator6, Me.tslbtnSaveToLaser, Me.tslbtnOpenFromLaser, Me.ToolStripSeparator3})
        Me.tsLocalToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.tsLocalToolStrip.MinimumSize = New System.Drawing.Size(32, 32)
        Me.tsLocalToolStrip.Name = "tsLocalToolStrip"
        Me.tsLocalToolStrip.Size = New System.Drawing.Size(422, 35)
        Me.tsLocalToolStrip.TabIndex = 0
        Me.tsLocalToolStrip.Text = "ToolStrip1"
        '
        'tslbtnNew
        '
        Me.tslbtnNew.AutoSize = False
        Me.tslbtnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnNew.Image = My.Resources.Resources.FileNewSml
        Me.tslbtnNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnNew.Name = "tslbtnNew"
        Me.tslbtnNew.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnNew.Text = "ToolStripButton1"
        Me.tslbtnNew.ToolTipText = "New Process Cycle"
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
        Me.tslbtnOpenFromLocal.Text = "ToolStripButton2"
        Me.tslbtnOpenFromLocal.ToolTipText = "Open Saved Process Cycle"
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
        Me.tslbtnSaveToLocal.Text = "ToolStripButton3"
        Me.tslbtnSaveToLocal.ToolTipText = "Save Process Cycle"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 35)
        '
        'tslbtnPrint
        '
        Me.tslbtnPrint.AutoSize = False
        Me.tslbtnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnPrint.Image = My.Resources.Resources.FilePrintSml
        Me.tslbtnPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnPrint.Name = "tslbtnPrint"
        Me.tslbtnPrint.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnPrint.Text = "ToolStripButton4"
        Me.tslbtnPrint.ToolTipText = "Print Process Cycle"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 35)
        '
        'tslbtnProcessCycleCreationWizard
        '
        Me.tslbtnProcessCycleCreationWizard.AutoSize = False
        Me.tslbtnProcessCycleCreationWizard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnProcessCycleCreationWizard.Image = CType(resources.GetObject("tslbtnProcessCycleCreationWizard.Image"), System.Drawing.Image)
        Me.tslbtnProcessCycleCreationWizard.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnProcessCycleCreationWizard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnProcessCycleCreationWizard.Name = "tslbtnProcessCycleCreationWizard"
        Me.tslbtnProcessCycleCreationWizard.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnProcessCycleCreationWizard.Text = "ToolStripButton1"
        Me.tslbtnProcessCycleCreationWizard.ToolTipText = "Process Cycle Creation Wizard"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 35)
        '
        'tslbtnInsertStepBefore
        '
        Me.tslbtnInsertStepBefore.AutoSize = False
        Me.tslbtnInsertStepBefore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnInsertStepBefore.Image = CType(resources.GetObject("tslbtnInsertStepBefore.Image"), System.Drawing.Image)
        Me.tslbtnInsertStepBefore.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnInsertStepBefore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnInsertStepBefore.Name = "tslbtnInsertStepBefore"
        Me.tslbtnInsertStepBefore.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnInsertStepBefore.Text = "ToolStripButton6"
        Me.tslbtnInsertStepBefore.ToolTipText = "Insert Step Before Current Line"
        '
        'tslbtnInsertStepAfter
        '
        Me.tslbtnInsertStepAfter.AutoSize = False
        Me.tslbtnInsertStepAfter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnInsertStepAfter.Image = CType(resources.GetObject("tslbtnInsertStepAfter.Image"), System.Drawing.Image)
        Me.tslbtnInsertStepAfter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnInsertStepAfter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnInsertStepAfter.Name = "tslbtnInsertStepAfter"
        Me.tslbtnInsertStepAfter.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnInsertStepAfter.Text = "ToolStripButton7"
        Me.tslbtnInsertStepAfter.ToolTipText = "Insert Step After Current Line"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 35)
        '
        'tslbtnUndo
        '
        Me.tslbtnUndo.AutoSize = False
        Me.tslbtnUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnUndo.Image = CType(resources.GetObject("tslbtnUndo.Image"), System.Drawing.Image)
        Me.tslbtnUndo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnUndo.Name = "tslbtnUndo"
        Me.tslbtnUndo.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnUndo.Text = "ToolStripButton4"
        Me.tslbtnUndo.ToolTipText = "Undo"
        '
        'tslbtnDeleteStep
        '
        Me.tslbtnDeleteStep.AutoSize = False
        Me.tslbtnDeleteStep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnDeleteStep.Image = CType(resources.GetObject("tslbtnDeleteStep.Image"), System.Drawing.Image)
        Me.tslbtnDeleteStep.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnDeleteStep.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnDeleteStep.Name = "tslbtnDeleteStep"
        Me.tslbtnDeleteStep.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnDeleteStep.Text = "ToolStripButton3"
        Me.tslbtnDeleteStep.ToolTipText = "Delete Step"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 35)
        '
        'tslbtnSaveToLaser
        '
        Me.tslbtnSaveToLaser.AutoSize = False
        Me.tslbtnSaveToLaser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnSaveToLaser.Image = CType(resources.GetObject("tslbtnSaveToLaser.Image"), System.Drawing.Image)
        Me.tslbtnSaveToLaser.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnSaveToLaser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnSaveToLaser.Name = "tslbtnSaveToLaser"
        Me.tslbtnSaveToLaser.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnSaveToLaser.Text = "ToolStripButton2"
        Me.tslbtnSaveToLaser.ToolTipText = "Download Process Cycle To Laser"
        '
        'tslbtnOpenFromLaser
        '
        Me.tslbtnOpenFromLaser.AutoSize = False
        Me.tslbtnOpenFromLaser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnOpenFromLaser.Image = CType(resources.GetObject("tslbtnOpenFromLaser.Image"), System.Drawing.Image)
        Me.tslbtnOpenFromLaser.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnOpenFromLaser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnOpenFromLaser.Name = "tslbtnOpenFromLaser"
        Me.tslbtnOpenFromLaser.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnOpenFromLaser.Text = "ToolStripButton1"
        Me.tslbtnOpenFromLaser.ToolTipText = "Upload Process Cycle From Laser"
        '
        'labProductName
        '
        Me.labProductName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labProductName.AutoSize = True
        Me.labProductName.Location = New System.Drawing.Point(2, 29)
        Me.labProductName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labProductName.Name = "labProductName"
        Me.labProductName.Size = New System.Drawing.Size(35, 13)
        Me.labProductName.TabIndex = 149
        Me.labProductName.Text = "Name"
        Me.labProductName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labProcessCycleOverview
        '
        Me.labProcessCycleOverview.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labProcessCycleOverview.AutoSize = True
        Me.labProcessCycleOverview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProcessCycleOverview.Location = New System.Drawing.Point(2, 8)
        Me.labProcessCycleOverview.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labProcessCycleOverview.Name = "labProcessCycleOverview"
        Me.labProcessCycleOverview.Size = New System.Drawing.Size(144, 13)
        Me.labProcessCycleOverview.TabIndex = 262
        Me.labProcessCycleOverview.Text = "Process Cycle Overview"
        Me.labProcessCycleOverview.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picOutputDisplay
        '
        Me.picOutputDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.picOutputDisplay.Location = New System.Drawing.Point(337, 33)
        Me.picOutputDisplay.Name = "picOutputDisplay"
        Me.picOutputDisplay.Size = New System.Drawing.Size(198, 114)
        Me.picOutputDisplay.TabIndex = 265
        Me.picOutputDisplay.TabStop = False
        '
        'labParameterSet
        '
        Me.labParameterSet.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labParameterSet.AutoSize = True
        Me.labParameterSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labParameterSet.Location = New System.Drawing.Point(2, 5)
        Me.labParameterSet.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labParameterSet.Name = "labParameterSet"
        Me.labParameterSet.Size = New System.Drawing.Size(87, 13)
        Me.labParameterSet.TabIndex = 281
        Me.labParameterSet.Text = "Parameter Set"
        Me.labParameterSet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labEditingVal
        '
        Me.labEditingVal.BackColor = System.Drawing.Color.White
        Me.labEditingVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labEditingVal.Location = New System.Drawing.Point(99, 0)
        Me.labEditingVal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labEditingVal.Name = "labEditingVal"
        Me.labEditingVal.Size = New System.Drawing.Size(172, 24)
        Me.labEditingVal.TabIndex = 283
        Me.labEditingVal.Text = "Unnamed"
        Me.labEditingVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labEditing
        '
        Me.labEditing.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labEditing.AutoSize = True
        Me.labEditing.Location = New System.Drawing.Point(2, 5)
        Me.labEditing.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labEditing.Name = "labEditing"
        Me.labEditing.Size = New System.Drawing.Size(93, 13)
        Me.labEditing.TabIndex = 282
        Me.labEditing.Text = "Editing (Local File)"
        Me.labEditing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 250
        '
        'pbLoad
        '
        Me.pbLoad.ColorBackGround = System.Drawing.Color.White
        Me.pbLoad.ColorBarBorder = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorBarCenter = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorText = System.Drawing.Color.White
        Me.pbLoad.Location = New System.Drawing.Point(425, 0)
        Me.pbLoad.Margin = New System.Windows.Forms.Padding(2)
        Me.pbLoad.Name = "pbLoad"
        Me.pbLoad.Position = 0
        Me.pbLoad.PositionMax = 100
        Me.pbLoad.PositionMin = 0
        Me.pbLoad.Size = New System.Drawing.Size(78, 16)
        Me.pbLoad.SteepDistance = CType(0, Byte)
        Me.pbLoad.SteepWidth = CType(1, Byte)
        Me.pbLoad.TabIndex = 284
        Me.pbLoad.Visible = False
        '
        'SaveFileDialog1
        '
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'tmrLoadProcessCycle
        '
        '
        'txtProductNameVal
        '
        Me.txtProductNameVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProductNameVal.Location = New System.Drawing.Point(99, 26)
        Me.txtProductNameVal.Margin = New System.Windows.Forms.Padding(2)
        Me.txtProductNameVal.MaxLength = 16
        Me.txtProductNameVal.Name = "txtProductNameVal"
        Me.txtProductNameVal.Size = New System.Drawing.Size(172, 20)
        Me.txtProductNameVal.TabIndex = 289
        '
        'nudParameterSetNumber
        '
        Me.nudParameterSetNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.nudParameterSetNumber.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.nudParameterSetNumber.Location = New System.Drawing.Point(93, 2)
        Me.nudParameterSetNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.nudParameterSetNumber.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudParameterSetNumber.MinimumSize = New System.Drawing.Size(50, 0)
        Me.nudParameterSetNumber.Name = "nudParameterSetNumber"
        Me.nudParameterSetNumber.Size = New System.Drawing.Size(67, 20)
        Me.nudParameterSetNumber.TabIndex = 291
        Me.nudParameterSetNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tmrAdjustDelay
        '
        Me.tmrAdjustDelay.Interval = 2000
        '
        'labEditsNotSaved
        '
        Me.labEditsNotSaved.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labEditsNotSaved.AutoSize = True
        Me.labEditsNotSaved.Location = New System.Drawing.Point(86, 24)
        Me.labEditsNotSaved.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labEditsNotSaved.Name = "labEditsNotSaved"
        Me.labEditsNotSaved.Size = New System.Drawing.Size(87, 13)
        Me.labEditsNotSaved.TabIndex = 294
        Me.labEditsNotSaved.Text = "* Edits not saved"
        Me.labEditsNotSaved.Visible = False
        '
        'labStepMonitor
        '
        Me.labStepMonitor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labStepMonitor.AutoSize = True
        Me.labStepMonitor.Location = New System.Drawing.Point(2, 5)
        Me.labStepMonitor.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labStepMonitor.Name = "labStepMonitor"
        Me.labStepMonitor.Size = New System.Drawing.Size(80, 13)
        Me.labStepMonitor.TabIndex = 293
        Me.labStepMonitor.Text = "Steps Available"
        Me.labStepMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbStepMonitor
        '
        Me.pbStepMonitor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.pbStepMonitor.ColorBackGround = System.Drawing.Color.White
        Me.pbStepMonitor.ColorBarBorder = System.Drawing.SystemColors.Highlight
        Me.pbStepMonitor.ColorBarCenter = System.Drawing.SystemColors.Highlight
        Me.pbStepMonitor.ColorText = System.Drawing.Color.White
        Me.pbStepMonitor.Location = New System.Drawing.Point(86, 2)
        Me.pbStepMonitor.Margin = New System.Windows.Forms.Padding(2)
        Me.pbStepMonitor.Name = "pbStepMonitor"
        Me.pbStepMonitor.Position = 0
        Me.pbStepMonitor.PositionMax = 100
        Me.pbStepMonitor.PositionMin = 0
        Me.pbStepMonitor.Size = New System.Drawing.Size(105, 20)
        Me.pbStepMonitor.SteepDistance = CType(0, Byte)
        Me.pbStepMonitor.SteepWidth = CType(1, Byte)
        Me.pbStepMonitor.TabIndex = 292
        '
        'labDurationInfo
        '
        Me.labDurationInfo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labDurationInfo.AutoSize = True
        Me.labDurationInfo.Location = New System.Drawing.Point(195, 5)
        Me.labDurationInfo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labDurationInfo.Name = "labDurationInfo"
        Me.labDurationInfo.Size = New System.Drawing.Size(105, 13)
        Me.labDurationInfo.TabIndex = 295
        Me.labDurationInfo.Text = "Duration = ms           "
        Me.labDurationInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.dgvProcessCycle, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.labProcessCycleOverview, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.picOutputDisplay, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 32)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(559, 330)
        Me.TableLayoutPanel1.TabIndex = 296
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.Controls.Add(Me.labParameterSet, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.nudParameterSetNumber, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(337, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(162, 24)
        Me.TableLayoutPanel5.TabIndex = 297
        '
        'dgvProcessCycle
        '
        Me.dgvProcessCycle.AllowUserToAddRows = False
        Me.dgvProcessCycle.AllowUserToDeleteRows = False
        Me.dgvProcessCycle.AllowUserToResizeColumns = False
        Me.dgvProcessCycle.AllowUserToResizeRows = False
        Me.dgvProcessCycle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvProcessCycle.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvProcessCycle.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvProcessCycle.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvProcessCycle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvProcessCycle.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvProcessCycle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProcessCycle.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgvProcessCycle.Location = New System.Drawing.Point(2, 152)
        Me.dgvProcessCycle.Margin = New System.Windows.Forms.Padding(2, 2, 5, 2)
        Me.dgvProcessCycle.Name = "dgvProcessCycle"
        Me.dgvProcessCycle.RowHeadersVisible = False
        Me.dgvProcessCycle.RowHeadersWidth = 51
        Me.dgvProcessCycle.RowTemplate.Height = 24
        Me.dgvProcessCycle.Size = New System.Drawing.Size(327, 176)
        Me.dgvProcessCycle.TabIndex = 286
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.labOutputModeVal, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.labMeanDemandVal, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.labPeakDemandVal, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.labFrequencyVal, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.labRampDown, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.labWidthVal, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.labRampUp, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.labRampDownVal, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.labWidth, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.labRampUpVal, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.labFrequency, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.labPeakDemand, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.labOutputMode, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.labMeanDemand, 0, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(337, 153)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 7
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(162, 140)
        Me.TableLayoutPanel3.TabIndex = 297
        '
        'labOutputModeVal
        '
        Me.labOutputModeVal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labOutputModeVal.AutoSize = True
        Me.labOutputModeVal.BackColor = System.Drawing.Color.White
        Me.labOutputModeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labOutputModeVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOutputModeVal.Location = New System.Drawing.Point(100, 0)
        Me.labOutputModeVal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labOutputModeVal.MinimumSize = New System.Drawing.Size(60, 20)
        Me.labOutputModeVal.Name = "labOutputModeVal"
        Me.labOutputModeVal.Size = New System.Drawing.Size(60, 20)
        Me.labOutputModeVal.TabIndex = 270
        Me.labOutputModeVal.Text = "-"
        Me.labOutputModeVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labMeanDemandVal
        '
        Me.labMeanDemandVal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labMeanDemandVal.AutoSize = True
        Me.labMeanDemandVal.BackColor = System.Drawing.Color.White
        Me.labMeanDemandVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMeanDemandVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMeanDemandVal.Location = New System.Drawing.Point(100, 20)
        Me.labMeanDemandVal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labMeanDemandVal.MinimumSize = New System.Drawing.Size(60, 20)
        Me.labMeanDemandVal.Name = "labMeanDemandVal"
        Me.labMeanDemandVal.Size = New System.Drawing.Size(60, 20)
        Me.labMeanDemandVal.TabIndex = 271
        Me.labMeanDemandVal.Text = "-"
        Me.labMeanDemandVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labPeakDemandVal
        '
        Me.labPeakDemandVal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labPeakDemandVal.AutoSize = True
        Me.labPeakDemandVal.BackColor = System.Drawing.Color.White
        Me.labPeakDemandVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labPeakDemandVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPeakDemandVal.Location = New System.Drawing.Point(100, 40)
        Me.labPeakDemandVal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labPeakDemandVal.MinimumSize = New System.Drawing.Size(60, 20)
        Me.labPeakDemandVal.Name = "labPeakDemandVal"
        Me.labPeakDemandVal.Size = New System.Drawing.Size(60, 20)
        Me.labPeakDemandVal.TabIndex = 273
        Me.labPeakDemandVal.Text = "-"
        Me.labPeakDemandVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFrequencyVal
        '
        Me.labFrequencyVal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labFrequencyVal.AutoSize = True
        Me.labFrequencyVal.BackColor = System.Drawing.Color.White
        Me.labFrequencyVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labFrequencyVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFrequencyVal.Location = New System.Drawing.Point(100, 60)
        Me.labFrequencyVal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labFrequencyVal.MinimumSize = New System.Drawing.Size(60, 20)
        Me.labFrequencyVal.Name = "labFrequencyVal"
        Me.labFrequencyVal.Size = New System.Drawing.Size(60, 20)
        Me.labFrequencyVal.TabIndex = 274
        Me.labFrequencyVal.Text = "-"
        Me.labFrequencyVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labRampDown
        '
        Me.labRampDown.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labRampDown.AutoSize = True
        Me.labRampDown.Location = New System.Drawing.Point(2, 123)
        Me.labRampDown.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labRampDown.Name = "labRampDown"
        Me.labRampDown.Size = New System.Drawing.Size(80, 13)
        Me.labRampDown.TabIndex = 278
        Me.labRampDown.Text = "Ramp Down (s)"
        Me.labRampDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labWidthVal
        '
        Me.labWidthVal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labWidthVal.AutoSize = True
        Me.labWidthVal.BackColor = System.Drawing.Color.White
        Me.labWidthVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labWidthVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWidthVal.Location = New System.Drawing.Point(100, 80)
        Me.labWidthVal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labWidthVal.MinimumSize = New System.Drawing.Size(60, 20)
        Me.labWidthVal.Name = "labWidthVal"
        Me.labWidthVal.Size = New System.Drawing.Size(60, 20)
        Me.labWidthVal.TabIndex = 275
        Me.labWidthVal.Text = "-"
        Me.labWidthVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labRampUp
        '
        Me.labRampUp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labRampUp.AutoSize = True
        Me.labRampUp.Location = New System.Drawing.Point(2, 103)
        Me.labRampUp.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labRampUp.Name = "labRampUp"
        Me.labRampUp.Size = New System.Drawing.Size(66, 13)
        Me.labRampUp.TabIndex = 276
        Me.labRampUp.Text = "Ramp Up (s)"
        Me.labRampUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labRampDownVal
        '
        Me.labRampDownVal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labRampDownVal.AutoSize = True
        Me.labRampDownVal.BackColor = System.Drawing.Color.White
        Me.labRampDownVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labRampDownVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRampDownVal.Location = New System.Drawing.Point(100, 120)
        Me.labRampDownVal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labRampDownVal.MinimumSize = New System.Drawing.Size(60, 20)
        Me.labRampDownVal.Name = "labRampDownVal"
        Me.labRampDownVal.Size = New System.Drawing.Size(60, 20)
        Me.labRampDownVal.TabIndex = 279
        Me.labRampDownVal.Text = "-"
        Me.labRampDownVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labWidth
        '
        Me.labWidth.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labWidth.AutoSize = True
        Me.labWidth.Location = New System.Drawing.Point(2, 83)
        Me.labWidth.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labWidth.Name = "labWidth"
        Me.labWidth.Size = New System.Drawing.Size(57, 13)
        Me.labWidth.TabIndex = 268
        Me.labWidth.Text = "Width (uS)"
        Me.labWidth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labRampUpVal
        '
        Me.labRampUpVal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labRampUpVal.AutoSize = True
        Me.labRampUpVal.BackColor = System.Drawing.Color.White
        Me.labRampUpVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labRampUpVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRampUpVal.Location = New System.Drawing.Point(100, 100)
        Me.labRampUpVal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labRampUpVal.MinimumSize = New System.Drawing.Size(60, 20)
        Me.labRampUpVal.Name = "labRampUpVal"
        Me.labRampUpVal.Size = New System.Drawing.Size(60, 20)
        Me.labRampUpVal.TabIndex = 277
        Me.labRampUpVal.Text = "-"
        Me.labRampUpVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labFrequency
        '
        Me.labFrequency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labFrequency.AutoSize = True
        Me.labFrequency.Location = New System.Drawing.Point(2, 63)
        Me.labFrequency.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labFrequency.Name = "labFrequency"
        Me.labFrequency.Size = New System.Drawing.Size(85, 13)
        Me.labFrequency.TabIndex = 267
        Me.labFrequency.Text = "Frequency (kHz)"
        Me.labFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPeakDemand
        '
        Me.labPeakDemand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labPeakDemand.AutoSize = True
        Me.labPeakDemand.Location = New System.Drawing.Point(2, 43)
        Me.labPeakDemand.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labPeakDemand.Name = "labPeakDemand"
        Me.labPeakDemand.Size = New System.Drawing.Size(92, 13)
        Me.labPeakDemand.TabIndex = 272
        Me.labPeakDemand.Text = "Peak Demand (%)"
        Me.labPeakDemand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labOutputMode
        '
        Me.labOutputMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labOutputMode.AutoSize = True
        Me.labOutputMode.Location = New System.Drawing.Point(2, 3)
        Me.labOutputMode.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labOutputMode.Name = "labOutputMode"
        Me.labOutputMode.Size = New System.Drawing.Size(73, 13)
        Me.labOutputMode.TabIndex = 269
        Me.labOutputMode.Text = "Output Shape"
        Me.labOutputMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMeanDemand
        '
        Me.labMeanDemand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labMeanDemand.AutoSize = True
        Me.labMeanDemand.Location = New System.Drawing.Point(2, 23)
        Me.labMeanDemand.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labMeanDemand.Name = "labMeanDemand"
        Me.labMeanDemand.Size = New System.Drawing.Size(94, 13)
        Me.labMeanDemand.TabIndex = 266
        Me.labMeanDemand.Text = "Mean Demand (%)"
        Me.labMeanDemand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.labEditing, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.labProductName, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.labEditingVal, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtProductNameVal, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel2, 0, 2)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 33)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(326, 92)
        Me.TableLayoutPanel4.TabIndex = 297
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel4.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.labEditsNotSaved, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.labDurationInfo, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.pbStepMonitor, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.labStepMonitor, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(2, 53)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(2, 5, 2, 2)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(302, 37)
        Me.TableLayoutPanel2.TabIndex = 297
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 35)
        '
        'frmProcessCycleEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(563, 366)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.pbLoad)
        Me.Controls.Add(Me.tsLocalToolStrip)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProcessCycleEditor"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Process Cycle Editor"
        Me.tsLocalToolStrip.ResumeLayout(False)
        Me.tsLocalToolStrip.PerformLayout()
        CType(Me.picOutputDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudParameterSetNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.dgvProcessCycle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsLocalToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tslbtnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnOpenFromLocal As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnSaveToLocal As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnSaveToLaser As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnOpenFromLaser As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnInsertStepBefore As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnInsertStepAfter As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnDeleteStep As System.Windows.Forms.ToolStripButton
    Friend WithEvents labProductName As System.Windows.Forms.Label
    Friend WithEvents labProcessCycleOverview As System.Windows.Forms.Label
    Friend WithEvents picOutputDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents labParameterSet As System.Windows.Forms.Label
    Friend WithEvents labEditingVal As System.Windows.Forms.Label
    Friend WithEvents labEditing As System.Windows.Forms.Label
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents pbLoad As Framework.Controls.XpProgressBar
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tmrLoadProcessCycle As System.Windows.Forms.Timer
    Friend WithEvents txtProductNameVal As System.Windows.Forms.TextBox
    Friend WithEvents nudParameterSetNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents tmrAdjustDelay As System.Windows.Forms.Timer
    Friend WithEvents labEditsNotSaved As System.Windows.Forms.Label
    Friend WithEvents labStepMonitor As System.Windows.Forms.Label
    Friend WithEvents pbStepMonitor As Framework.Controls.XpProgressBar
    Friend WithEvents labDurationInfo As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnProcessCycleCreationWizard As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dgvProcessCycle As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents labOutputModeVal As System.Windows.Forms.Label
    Friend WithEvents labMeanDemandVal As System.Windows.Forms.Label
    Friend WithEvents labPeakDemandVal As System.Windows.Forms.Label
    Friend WithEvents labFrequencyVal As System.Windows.Forms.Label
    Friend WithEvents labRampDown As System.Windows.Forms.Label
    Friend WithEvents labWidthVal As System.Windows.Forms.Label
    Friend WithEvents labRampUp As System.Windows.Forms.Label
    Friend WithEvents labRampDownVal As System.Windows.Forms.Label
    Friend WithEvents labWidth As System.Windows.Forms.Label
    Friend WithEvents labRampUpVal As System.Windows.Forms.Label
    Friend WithEvents labFrequency As System.Windows.Forms.Label
    Friend WithEvents labPeakDemand As System.Windows.Forms.Label
    Friend WithEvents labOutputMode As System.Windows.Forms.Label
    Friend WithEvents labMeanDemand As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
End Class
