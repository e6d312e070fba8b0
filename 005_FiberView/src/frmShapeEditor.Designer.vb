Partial Class frmShapeEditor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShapeEditor))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tslbtnNew = New System.Windows.Forms.ToolStripButton
        Me.tslbtnOpenFromLocal = New System.Windows.Forms.ToolStripButton
        Me.tslbtnSaveToLocal = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.tslbtnDeleteLaserShape = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tslbtnOpenFromLaser = New System.Windows.Forms.ToolStripButton
        Me.tslbtnSaveToLaser = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.tslbtnUndo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tslsbtnInsertObjectType = New System.Windows.Forms.ToolStripSplitButton
        Me.tslsbtnInsertObjectType_Point = New System.Windows.Forms.ToolStripMenuItem
        Me.tslsbtnInsertObjectType_Pulse = New System.Windows.Forms.ToolStripMenuItem
        Me.tslsbtnInsertObjectType_Ramp = New System.Windows.Forms.ToolStripMenuItem
        Me.tslsbtnInsertObjectType_Level = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tslbtnZoomInX = New System.Windows.Forms.ToolStripButton
        Me.tsllabXZoomLabel = New System.Windows.Forms.ToolStripLabel
        Me.tslbtnZoomOutX = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.tslbtnZoomInY = New System.Windows.Forms.ToolStripButton
        Me.tsllabYZoomLabel = New System.Windows.Forms.ToolStripLabel
        Me.tslbtnZoomOutY = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsllabDuration = New System.Windows.Forms.ToolStripLabel
        Me.tsllabPower = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mslFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mslFile_New = New System.Windows.Forms.ToolStripMenuItem
        Me.mslFile_Open = New System.Windows.Forms.ToolStripMenuItem
        Me.mslFile_Open_FromLocal = New System.Windows.Forms.ToolStripMenuItem
        Me.mslFile_Open_FromLaser = New System.Windows.Forms.ToolStripMenuItem
        Me.mslFile_Save = New System.Windows.Forms.ToolStripMenuItem
        Me.mslFile_Save_ToLocal = New System.Windows.Forms.ToolStripMenuItem
        Me.mslFile_Save_ToLaser = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.mslFile_DeleteLaserShape = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.mslFile_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.mslEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mslEdit_Insert = New System.Windows.Forms.ToolStripMenuItem
        Me.mslEdit_Insert_Point = New System.Windows.Forms.ToolStripMenuItem
        Me.mslEdit_Insert_Pulse = New System.Windows.Forms.ToolStripMenuItem
        Me.mslEdit_Insert_Ramp = New System.Windows.Forms.ToolStripMenuItem
        Me.mslEdit_Insert_Level = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.mslEdit_Undo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.mslEdit_DeleteSelectedPoint = New System.Windows.Forms.ToolStripMenuItem
        Me.mslEdit_DeleteAllPoints = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.mslView = New System.Windows.Forms.ToolStripMenuItem
        Me.mslView_ZoomXPlus = New System.Windows.Forms.ToolStripMenuItem
        Me.mslView_ZoomXMinus = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.mslView_ZoomYPlus = New System.Windows.Forms.ToolStripMenuItem
        Me.mslView_ZoomYMinus = New System.Windows.Forms.ToolStripMenuItem
        Me.picCanvas = New System.Windows.Forms.PictureBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrLoadLibraryShape = New System.Windows.Forms.Timer(Me.components)
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tabMainView = New System.Windows.Forms.TabPage
        Me.txtProductIDVal = New System.Windows.Forms.TextBox
        Me.labProductID = New System.Windows.Forms.Label
        Me.labEditingVal = New System.Windows.Forms.Label
        Me.labEditing = New System.Windows.Forms.Label
        Me.labSelectedPoint = New System.Windows.Forms.Label
        Me.nudSelectedPointNumber = New System.Windows.Forms.NumericUpDown
        Me.labSelectedPointNumber = New System.Windows.Forms.Label
        Me.labPointCountVal = New System.Windows.Forms.Label
        Me.labPointCount = New System.Windows.Forms.Label
        Me.pbSegmentUsage = New Framework.Controls.XpProgressBar
        Me.labSegmentUsage = New System.Windows.Forms.Label
        Me.labDisplayMode = New System.Windows.Forms.Label
        Me.cboDisplayMode = New System.Windows.Forms.ComboBox
        Me.nudPower = New System.Windows.Forms.NumericUpDown
        Me.nudDuration = New System.Windows.Forms.NumericUpDown
        Me.labPower = New System.Windows.Forms.Label
        Me.labDuration = New System.Windows.Forms.Label
        Me.tabLibrary = New System.Windows.Forms.TabPage
        Me.panLibraryShapeDisplay = New System.Windows.Forms.Panel
        Me.labSelectShapeForPreview = New System.Windows.Forms.Label
        Me.labLibraryShapeSummary = New System.Windows.Forms.Label
        Me.lvLibraryShapeSummary = New System.Windows.Forms.ListView
        Me.tabUsage = New System.Windows.Forms.TabPage
        Me.panUsageShapeDisplay = New System.Windows.Forms.Panel
        Me.labSelectSetForPreview = New System.Windows.Forms.Label
        Me.labLibraryShapeUsage = New System.Windows.Forms.Label
        Me.lvParameterSetSummary = New System.Windows.Forms.ListView
        Me.tmrWaitForCommunications = New System.Windows.Forms.Timer(Me.components)
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.pbLoad = New Framework.Controls.XpProgressBar
        Me.tmrLoadParameterSet = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDisplayLibraryShapeSummary = New System.Windows.Forms.Timer(Me.components)
        Me.tmrLibraryShapeDataDisplaySuspend = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.picCanvas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tabMainView.SuspendLayout()
        CType(Me.nudSelectedPointNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabLibrary.SuspendLayout()
        Me.panLibraryShapeDisplay.SuspendLayout()
        Me.tabUsage.SuspendLayout()
        Me.panUsageShapeDisplay.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslbtnNew, Me.tslbtnOpenFromLocal, Me.tslbtnSaveToLocal, Me.ToolStripSeparator14, Me.tslbtnDeleteLaserShape, Me.ToolStripSeparator5, Me.tslbtnOpenFromLaser, Me.tslbtnSaveToLaser, Me.ToolStripSeparator8, Me.tslbtnUndo, Me.ToolStripSeparator6, Me.tslsbtnInsertObjectType, Me.ToolStripSeparator2, Me.tslbtnZoomInX, Me.tsllabXZoomLabel, Me.tslbtnZoomOutX, Me.ToolStripSeparator7, Me.tslbtnZoomInY, Me.tsllabYZoomLabel, Me.tslbtnZoomOutY, Me.ToolStripSeparator4, Me.tsllabDuration, Me.tsllabPower, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(40, 40)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(797, 40)
        Me.ToolStrip1.TabIndex = 23
        Me.ToolStrip1.Text = "ToolStrip1"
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
        Me.tslbtnNew.Text = "New"
        Me.tslbtnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.tslbtnOpenFromLocal.Text = "Open Fron Local Storage"
        Me.tslbtnOpenFromLocal.ToolTipText = "Open From Local Storage"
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
        Me.tslbtnSaveToLocal.Text = "Save To Local Storage"
        Me.tslbtnSaveToLocal.ToolTipText = "Save To Local Storage"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnDeleteLaserShape
        '
        Me.tslbtnDeleteLaserShape.AutoSize = False
        Me.tslbtnDeleteLaserShape.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnDeleteLaserShape.Image = My.Resources.Resources.FileDelete
        Me.tslbtnDeleteLaserShape.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnDeleteLaserShape.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnDeleteLaserShape.Name = "tslbtnDeleteLaserShape"
        Me.tslbtnDeleteLaserShape.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnDeleteLaserShape.Text = "ToolStripButton1"
        Me.tslbtnDeleteLaserShape.ToolTipText = "Delete Shape From Laser Memory"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 40)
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
        Me.tslbtnOpenFromLaser.Text = "Open From Laser Storage"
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
        Me.tslbtnSaveToLaser.Text = "Save To Laser Storage"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 40)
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
        Me.tslbtnUndo.Text = "Undo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 40)
        '
        'tslsbtnInsertObjectType
        '
        Me.tslsbtnInsertObjectType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslsbtnInsertObjectType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslsbtnInsertObjectType_Point, Me.tslsbtnInsertObjectType_Pulse, Me.tslsbtnInsertObjectType_Ramp, Me.tslsbtnInsertObjectType_Level})
        Me.tslsbtnInsertObjectType.Image = CType(resources.GetObject("tslsbtnInsertObjectType.Image"), System.Drawing.Image)
        Me.tslsbtnInsertObjectType.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslsbtnInsertObjectType.Name = "tslsbtnInsertObjectType"
        Me.tslsbtnInsertObjectType.Size = New System.Drawing.Size(52, 37)
        Me.tslsbtnInsertObjectType.Text = "Insert"
        Me.tslsbtnInsertObjectType.ToolTipText = "Insert object"
        '
        'tslsbtnInsertObjectType_Point
        '
        Me.tslsbtnInsertObjectType_Point.Name = "tslsbtnInsertObjectType_Point"
        Me.tslsbtnInsertObjectType_Point.Size = New System.Drawing.Size(105, 22)
        Me.tslsbtnInsertObjectType_Point.Text = "Point"
        '
        'tslsbtnInsertObjectType_Pulse
        '
        Me.tslsbtnInsertObjectType_Pulse.Name = "tslsbtnInsertObjectType_Pulse"
        Me.tslsbtnInsertObjectType_Pulse.Size = New System.Drawing.Size(105, 22)
        Me.tslsbtnInsertObjectType_Pulse.Text = "Pulse"
        '
        'tslsbtnInsertObjectType_Ramp
        '
        Me.tslsbtnInsertObjectType_Ramp.Name = "tslsbtnInsertObjectType_Ramp"
        Me.tslsbtnInsertObjectType_Ramp.Size = New System.Drawing.Size(105, 22)
        Me.tslsbtnInsertObjectType_Ramp.Text = "Ramp"
        '
        'tslsbtnInsertObjectType_Level
        '
        Me.tslsbtnInsertObjectType_Level.Name = "tslsbtnInsertObjectType_Level"
        Me.tslsbtnInsertObjectType_Level.Size = New System.Drawing.Size(105, 22)
        Me.tslsbtnInsertObjectType_Level.Text = "Level"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnZoomInX
        '
        Me.tslbtnZoomInX.AutoSize = False
        Me.tslbtnZoomInX.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnZoomInX.Image = CType(resources.GetObject("tslbtnZoomInX.Image"), System.Drawing.Image)
        Me.tslbtnZoomInX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnZoomInX.Name = "tslbtnZoomInX"
        Me.tslbtnZoomInX.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnZoomInX.Text = "Zoom X+"
        '
        'tsllabXZoomLabel
        '
        Me.tsllabXZoomLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsllabXZoomLabel.Name = "tsllabXZoomLabel"
        Me.tsllabXZoomLabel.Size = New System.Drawing.Size(14, 37)
        Me.tsllabXZoomLabel.Text = "X"
        '
        'tslbtnZoomOutX
        '
        Me.tslbtnZoomOutX.AutoSize = False
        Me.tslbtnZoomOutX.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnZoomOutX.Image = CType(resources.GetObject("tslbtnZoomOutX.Image"), System.Drawing.Image)
        Me.tslbtnZoomOutX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnZoomOutX.Name = "tslbtnZoomOutX"
        Me.tslbtnZoomOutX.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnZoomOutX.Text = "Zoom X-"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnZoomInY
        '
        Me.tslbtnZoomInY.AutoSize = False
        Me.tslbtnZoomInY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnZoomInY.Image = CType(resources.GetObject("tslbtnZoomInY.Image"), System.Drawing.Image)
        Me.tslbtnZoomInY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnZoomInY.Name = "tslbtnZoomInY"
        Me.tslbtnZoomInY.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnZoomInY.Text = "Zoom Y+"
        '
        'tsllabYZoomLabel
        '
        Me.tsllabYZoomLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsllabYZoomLabel.Name = "tsllabYZoomLabel"
        Me.tsllabYZoomLabel.Size = New System.Drawing.Size(14, 37)
        Me.tsllabYZoomLabel.Text = "Y"
        '
        'tslbtnZoomOutY
        '
        Me.tslbtnZoomOutY.AutoSize = False
        Me.tslbtnZoomOutY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnZoomOutY.Image = CType(resources.GetObject("tslbtnZoomOutY.Image"), System.Drawing.Image)
        Me.tslbtnZoomOutY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnZoomOutY.Name = "tslbtnZoomOutY"
        Me.tslbtnZoomOutY.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnZoomOutY.Text = "Zoom Y-"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 40)
        '
        'tsllabDuration
        '
        Me.tsllabDuration.AutoSize = False
        Me.tsllabDuration.BackColor = System.Drawing.Color.White
        Me.tsllabDuration.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsllabDuration.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsllabDuration.Name = "tsllabDuration"
        Me.tsllabDuration.Size = New System.Drawing.Size(47, 22)
        Me.tsllabDuration.Text = "X"
        Me.tsllabDuration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsllabPower
        '
        Me.tsllabPower.AutoSize = False
        Me.tsllabPower.BackColor = System.Drawing.Color.White
        Me.tsllabPower.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsllabPower.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsllabPower.Name = "tsllabPower"
        Me.tsllabPower.Size = New System.Drawing.Size(47, 22)
        Me.tsllabPower.Text = "Y%"
        Me.tsllabPower.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 40)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslFile, Me.mslEdit, Me.mslView})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(797, 24)
        Me.MenuStrip1.TabIndex = 24
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mslFile
        '
        Me.mslFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslFile_New, Me.mslFile_Open, Me.mslFile_Save, Me.ToolStripSeparator9, Me.mslFile_DeleteLaserShape, Me.ToolStripSeparator15, Me.mslFile_Exit})
        Me.mslFile.Name = "mslFile"
        Me.mslFile.Size = New System.Drawing.Size(37, 20)
        Me.mslFile.Text = "File"
        '
        'mslFile_New
        '
        Me.mslFile_New.Name = "mslFile_New"
        Me.mslFile_New.Size = New System.Drawing.Size(107, 22)
        Me.mslFile_New.Text = "New"
        '
        'mslFile_Open
        '
        Me.mslFile_Open.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslFile_Open_FromLocal, Me.mslFile_Open_FromLaser})
        Me.mslFile_Open.Name = "mslFile_Open"
        Me.mslFile_Open.Size = New System.Drawing.Size(107, 22)
        Me.mslFile_Open.Text = "Open"
        '
        'mslFile_Open_FromLocal
        '
        Me.mslFile_Open_FromLocal.Name = "mslFile_Open_FromLocal"
        Me.mslFile_Open_FromLocal.Size = New System.Drawing.Size(176, 22)
        Me.mslFile_Open_FromLocal.Text = "From Local Storage"
        '
        'mslFile_Open_FromLaser
        '
        Me.mslFile_Open_FromLaser.Name = "mslFile_Open_FromLaser"
        Me.mslFile_Open_FromLaser.Size = New System.Drawing.Size(176, 22)
        Me.mslFile_Open_FromLaser.Text = "From Laser Storage"
        '
        'mslFile_Save
        '
        Me.mslFile_Save.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslFile_Save_ToLocal, Me.mslFile_Save_ToLaser})
        Me.mslFile_Save.Name = "mslFile_Save"
        Me.mslFile_Save.Size = New System.Drawing.Size(107, 22)
        Me.mslFile_Save.Text = "Save"
        '
        'mslFile_Save_ToLocal
        '
        Me.mslFile_Save_ToLocal.Name = "mslFile_Save_ToLocal"
        Me.mslFile_Save_ToLocal.Size = New System.Drawing.Size(161, 22)
        Me.mslFile_Save_ToLocal.Text = "To Local Storage"
        '
        'mslFile_Save_ToLaser
        '
        Me.mslFile_Save_ToLaser.Name = "mslFile_Save_ToLaser"
        Me.mslFile_Save_ToLaser.Size = New System.Drawing.Size(161, 22)
        Me.mslFile_Save_ToLaser.Text = "To Laser Storage"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(104, 6)
        '
        'mslFile_DeleteLaserShape
        '
        Me.mslFile_DeleteLaserShape.Name = "mslFile_DeleteLaserShape"
        Me.mslFile_DeleteLaserShape.Size = New System.Drawing.Size(107, 22)
        Me.mslFile_DeleteLaserShape.Text = "Delete"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(104, 6)
        '
        'mslFile_Exit
        '
        Me.mslFile_Exit.Name = "mslFile_Exit"
        Me.mslFile_Exit.Size = New System.Drawing.Size(107, 22)
        Me.mslFile_Exit.Text = "Exit"
        '
        'mslEdit
        '
        Me.mslEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslEdit_Insert, Me.ToolStripSeparator12, Me.mslEdit_Undo, Me.ToolStripSeparator10, Me.mslEdit_DeleteSelectedPoint, Me.mslEdit_DeleteAllPoints, Me.ToolStripSeparator11})
        Me.mslEdit.Name = "mslEdit"
        Me.mslEdit.Size = New System.Drawing.Size(39, 20)
        Me.mslEdit.Text = "Edit"
        '
        'mslEdit_Insert
        '
        Me.mslEdit_Insert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslEdit_Insert_Point, Me.mslEdit_Insert_Pulse, Me.mslEdit_Insert_Ramp, Me.mslEdit_Insert_Level})
        Me.mslEdit_Insert.Name = "mslEdit_Insert"
        Me.mslEdit_Insert.Size = New System.Drawing.Size(185, 22)
        Me.mslEdit_Insert.Text = "Insert"
        '
        'mslEdit_Insert_Point
        '
        Me.mslEdit_Insert_Point.Name = "mslEdit_Insert_Point"
        Me.mslEdit_Insert_Point.Size = New System.Drawing.Size(105, 22)
        Me.mslEdit_Insert_Point.Text = "Point"
        '
        'mslEdit_Insert_Pulse
        '
        Me.mslEdit_Insert_Pulse.Name = "mslEdit_Insert_Pulse"
        Me.mslEdit_Insert_Pulse.Size = New System.Drawing.Size(105, 22)
        Me.mslEdit_Insert_Pulse.Text = "Pulse"
        '
        'mslEdit_Insert_Ramp
        '
        Me.mslEdit_Insert_Ramp.Name = "mslEdit_Insert_Ramp"
        Me.mslEdit_Insert_Ramp.Size = New System.Drawing.Size(105, 22)
        Me.mslEdit_Insert_Ramp.Text = "Ramp"
        '
        'mslEdit_Insert_Level
        '
        Me.mslEdit_Insert_Level.Name = "mslEdit_Insert_Level"
        Me.mslEdit_Insert_Level.Size = New System.Drawing.Size(105, 22)
        Me.mslEdit_Insert_Level.Text = "Level"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(182, 6)
        '
        'mslEdit_Undo
        '
        Me.mslEdit_Undo.Name = "mslEdit_Undo"
        Me.mslEdit_Undo.Size = New System.Drawing.Size(185, 22)
        Me.mslEdit_Undo.Text = "Undo"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(182, 6)
        '
        'mslEdit_DeleteSelectedPoint
        '
        Me.mslEdit_DeleteSelectedPoint.Name = "mslEdit_DeleteSelectedPoint"
        Me.mslEdit_DeleteSelectedPoint.Size = New System.Drawing.Size(185, 22)
        Me.mslEdit_DeleteSelectedPoint.Text = "Delete Selected Point"
        '
        'mslEdit_DeleteAllPoints
        '
        Me.mslEdit_DeleteAllPoints.Name = "mslEdit_DeleteAllPoints"
        Me.mslEdit_DeleteAllPoints.Size = New System.Drawing.Size(185, 22)
        Me.mslEdit_DeleteAllPoints.Text = "Delete All Points"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(182, 6)
        '
        'mslView
        '
        Me.mslView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslView_ZoomXPlus, Me.mslView_ZoomXMinus, Me.ToolStripSeparator13, Me.mslView_ZoomYPlus, Me.mslView_ZoomYMinus})
        Me.mslView.Name = "mslView"
        Me.mslView.Size = New System.Drawing.Size(47, 20)
        Me.mslView.Text = " View"
        '
        'mslView_ZoomXPlus
        '
        Me.mslView_ZoomXPlus.Name = "mslView_ZoomXPlus"
        Me.mslView_ZoomXPlus.Size = New System.Drawing.Size(124, 22)
        Me.mslView_ZoomXPlus.Text = "Zoom X+"
        '
        'mslView_ZoomXMinus
        '
        Me.mslView_ZoomXMinus.Name = "mslView_ZoomXMinus"
        Me.mslView_ZoomXMinus.Size = New System.Drawing.Size(124, 22)
        Me.mslView_ZoomXMinus.Text = "Zoom X-"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(121, 6)
        '
        'mslView_ZoomYPlus
        '
        Me.mslView_ZoomYPlus.Name = "mslView_ZoomYPlus"
        Me.mslView_ZoomYPlus.Size = New System.Drawing.Size(124, 22)
        Me.mslView_ZoomYPlus.Text = "Zoom Y+"
        '
        'mslView_ZoomYMinus
        '
        Me.mslView_ZoomYMinus.Name = "mslView_ZoomYMinus"
        Me.mslView_ZoomYMinus.Size = New System.Drawing.Size(124, 22)
        Me.mslView_ZoomYMinus.Text = "Zoom Y-"
        '
        'picCanvas
        '
        Me.picCanvas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCanvas.Location = New System.Drawing.Point(0, 64)
        Me.picCanvas.Name = "picCanvas"
        Me.picCanvas.Size = New System.Drawing.Size(572, 359)
        Me.picCanvas.TabIndex = 25
        Me.picCanvas.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'tmrLoadLibraryShape
        '
        Me.tmrLoadLibraryShape.Interval = 120
        '
        'tabMain
        '
        Me.tabMain.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabMain.Controls.Add(Me.tabMainView)
        Me.tabMain.Controls.Add(Me.tabLibrary)
        Me.tabMain.Controls.Add(Me.tabUsage)
        Me.tabMain.Location = New System.Drawing.Point(578, 67)
        Me.tabMain.Multiline = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(217, 356)
        Me.tabMain.TabIndex = 47
        '
        'tabMainView
        '
        Me.tabMainView.Controls.Add(Me.txtProductIDVal)
        Me.tabMainView.Controls.Add(Me.labProductID)
        Me.tabMainView.Controls.Add(Me.labEditingVal)
        Me.tabMainView.Controls.Add(Me.labEditing)
        Me.tabMainView.Controls.Add(Me.labSelectedPoint)
        Me.tabMainView.Controls.Add(Me.nudSelectedPointNumber)
        Me.tabMainView.Controls.Add(Me.labSelectedPointNumber)
        Me.tabMainView.Controls.Add(Me.labPointCountVal)
        Me.tabMainView.Controls.Add(Me.labPointCount)
        Me.tabMainView.Controls.Add(Me.pbSegmentUsage)
        Me.tabMainView.Controls.Add(Me.labSegmentUsage)
        Me.tabMainView.Controls.Add(Me.labDisplayMode)
        Me.tabMainView.Controls.Add(Me.cboDisplayMode)
        Me.tabMainView.Controls.Add(Me.nudPower)
        Me.tabMainView.Controls.Add(Me.nudDuration)
        Me.tabMainView.Controls.Add(Me.labPower)
        Me.tabMainView.Controls.Add(Me.labDuration)
        Me.tabMainView.Location = New System.Drawing.Point(4, 25)
        Me.tabMainView.Name = "tabMainView"
        Me.tabMainView.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMainView.Size = New System.Drawing.Size(209, 327)
        Me.tabMainView.TabIndex = 0
        Me.tabMainView.Text = "Main"
        Me.tabMainView.UseVisualStyleBackColor = True
        '
        'txtProductIDVal
        '
        Me.txtProductIDVal.Location = New System.Drawing.Point(110, 39)
        Me.txtProductIDVal.MaxLength = 16
        Me.txtProductIDVal.Name = "txtProductIDVal"
        Me.txtProductIDVal.Size = New System.Drawing.Size(93, 20)
        Me.txtProductIDVal.TabIndex = 299
        Me.txtProductIDVal.Text = "Unnamed"
        '
        'labProductID
        '
        Me.labProductID.AutoSize = True
        Me.labProductID.Location = New System.Drawing.Point(0, 42)
        Me.labProductID.Name = "labProductID"
        Me.labProductID.Size = New System.Drawing.Size(58, 13)
        Me.labProductID.TabIndex = 298
        Me.labProductID.Text = "Product ID"
        '
        'labEditingVal
        '
        Me.labEditingVal.BackColor = System.Drawing.Color.White
        Me.labEditingVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labEditingVal.Location = New System.Drawing.Point(110, 14)
        Me.labEditingVal.Name = "labEditingVal"
        Me.labEditingVal.Size = New System.Drawing.Size(94, 19)
        Me.labEditingVal.TabIndex = 297
        Me.labEditingVal.Text = "Unnamed"
        Me.labEditingVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labEditing
        '
        Me.labEditing.AutoSize = True
        Me.labEditing.Location = New System.Drawing.Point(0, 14)
        Me.labEditing.Name = "labEditing"
        Me.labEditing.Size = New System.Drawing.Size(93, 13)
        Me.labEditing.TabIndex = 296
        Me.labEditing.Text = "Editing (Local File)"
        '
        'labSelectedPoint
        '
        Me.labSelectedPoint.AutoSize = True
        Me.labSelectedPoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSelectedPoint.Location = New System.Drawing.Point(10, 159)
        Me.labSelectedPoint.Name = "labSelectedPoint"
        Me.labSelectedPoint.Size = New System.Drawing.Size(82, 13)
        Me.labSelectedPoint.TabIndex = 295
        Me.labSelectedPoint.Text = "Selected Point :"
        '
        'nudSelectedPointNumber
        '
        Me.nudSelectedPointNumber.Location = New System.Drawing.Point(118, 180)
        Me.nudSelectedPointNumber.Name = "nudSelectedPointNumber"
        Me.nudSelectedPointNumber.Size = New System.Drawing.Size(67, 20)
        Me.nudSelectedPointNumber.TabIndex = 294
        Me.nudSelectedPointNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'labSelectedPointNumber
        '
        Me.labSelectedPointNumber.AutoSize = True
        Me.labSelectedPointNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSelectedPointNumber.Location = New System.Drawing.Point(10, 182)
        Me.labSelectedPointNumber.Name = "labSelectedPointNumber"
        Me.labSelectedPointNumber.Size = New System.Drawing.Size(50, 13)
        Me.labSelectedPointNumber.TabIndex = 293
        Me.labSelectedPointNumber.Text = "Number :"
        '
        'labPointCountVal
        '
        Me.labPointCountVal.BackColor = System.Drawing.Color.White
        Me.labPointCountVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labPointCountVal.Location = New System.Drawing.Point(135, 97)
        Me.labPointCountVal.Name = "labPointCountVal"
        Me.labPointCountVal.Size = New System.Drawing.Size(69, 19)
        Me.labPointCountVal.TabIndex = 146
        Me.labPointCountVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPointCount
        '
        Me.labPointCount.AutoSize = True
        Me.labPointCount.Location = New System.Drawing.Point(0, 97)
        Me.labPointCount.Name = "labPointCount"
        Me.labPointCount.Size = New System.Drawing.Size(62, 13)
        Me.labPointCount.TabIndex = 145
        Me.labPointCount.Text = "Point Count"
        '
        'pbSegmentUsage
        '
        Me.pbSegmentUsage.ColorBackGround = System.Drawing.Color.White
        Me.pbSegmentUsage.ColorBarBorder = System.Drawing.SystemColors.Highlight
        Me.pbSegmentUsage.ColorBarCenter = System.Drawing.SystemColors.Highlight
        Me.pbSegmentUsage.ColorText = System.Drawing.Color.White
        Me.pbSegmentUsage.Location = New System.Drawing.Point(135, 124)
        Me.pbSegmentUsage.Name = "pbSegmentUsage"
        Me.pbSegmentUsage.Position = 0
        Me.pbSegmentUsage.PositionMax = 100
        Me.pbSegmentUsage.PositionMin = 0
        Me.pbSegmentUsage.Size = New System.Drawing.Size(68, 20)
        Me.pbSegmentUsage.SteepDistance = CType(0, Byte)
        Me.pbSegmentUsage.SteepWidth = CType(1, Byte)
        Me.pbSegmentUsage.TabIndex = 144
        '
        'labSegmentUsage
        '
        Me.labSegmentUsage.AutoSize = True
        Me.labSegmentUsage.Location = New System.Drawing.Point(0, 126)
        Me.labSegmentUsage.Name = "labSegmentUsage"
        Me.labSegmentUsage.Size = New System.Drawing.Size(100, 13)
        Me.labSegmentUsage.TabIndex = 143
        Me.labSegmentUsage.Text = "Segments Available"
        '
        'labDisplayMode
        '
        Me.labDisplayMode.AutoSize = True
        Me.labDisplayMode.Location = New System.Drawing.Point(0, 70)
        Me.labDisplayMode.Name = "labDisplayMode"
        Me.labDisplayMode.Size = New System.Drawing.Size(71, 13)
        Me.labDisplayMode.TabIndex = 142
        Me.labDisplayMode.Text = "Display Mode"
        '
        'cboDisplayMode
        '
        Me.cboDisplayMode.DropDownHeight = 70
        Me.cboDisplayMode.FormattingEnabled = True
        Me.cboDisplayMode.IntegralHeight = False
        Me.cboDisplayMode.Location = New System.Drawing.Point(105, 67)
        Me.cboDisplayMode.MaxDropDownItems = 5
        Me.cboDisplayMode.Name = "cboDisplayMode"
        Me.cboDisplayMode.Size = New System.Drawing.Size(99, 21)
        Me.cboDisplayMode.TabIndex = 141
        Me.cboDisplayMode.Text = "Absolute"
        '
        'nudPower
        '
        Me.nudPower.DecimalPlaces = 2
        Me.nudPower.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudPower.Location = New System.Drawing.Point(117, 237)
        Me.nudPower.Name = "nudPower"
        Me.nudPower.Size = New System.Drawing.Size(68, 20)
        Me.nudPower.TabIndex = 140
        '
        'nudDuration
        '
        Me.nudDuration.Location = New System.Drawing.Point(117, 208)
        Me.nudDuration.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudDuration.Name = "nudDuration"
        Me.nudDuration.Size = New System.Drawing.Size(68, 20)
        Me.nudDuration.TabIndex = 139
        '
        'labPower
        '
        Me.labPower.AutoSize = True
        Me.labPower.Location = New System.Drawing.Point(10, 239)
        Me.labPower.Name = "labPower"
        Me.labPower.Size = New System.Drawing.Size(60, 13)
        Me.labPower.TabIndex = 138
        Me.labPower.Text = "Power (%) :"
        '
        'labDuration
        '
        Me.labDuration.AutoSize = True
        Me.labDuration.Location = New System.Drawing.Point(10, 210)
        Me.labDuration.Name = "labDuration"
        Me.labDuration.Size = New System.Drawing.Size(53, 13)
        Me.labDuration.TabIndex = 137
        Me.labDuration.Text = "Duration :"
        '
        'tabLibrary
        '
        Me.tabLibrary.Controls.Add(Me.panLibraryShapeDisplay)
        Me.tabLibrary.Controls.Add(Me.labLibraryShapeSummary)
        Me.tabLibrary.Controls.Add(Me.lvLibraryShapeSummary)
        Me.tabLibrary.Location = New System.Drawing.Point(4, 25)
        Me.tabLibrary.Name = "tabLibrary"
        Me.tabLibrary.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLibrary.Size = New System.Drawing.Size(209, 327)
        Me.tabLibrary.TabIndex = 1
        Me.tabLibrary.Text = "Library"
        Me.tabLibrary.UseVisualStyleBackColor = True
        '
        'panLibraryShapeDisplay
        '
        Me.panLibraryShapeDisplay.AutoScroll = True
        Me.panLibraryShapeDisplay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panLibraryShapeDisplay.Controls.Add(Me.labSelectShapeForPreview)
        Me.panLibraryShapeDisplay.Location = New System.Drawing.Point(3, 200)
        Me.panLibraryShapeDisplay.Name = "panLibraryShapeDisplay"
        Me.panLibraryShapeDisplay.Size = New System.Drawing.Size(212, 121)
        Me.panLibraryShapeDisplay.TabIndex = 7
        '
        'labSelectShapeForPreview
        '
        Me.labSelectShapeForPreview.AutoSize = True
        Me.labSelectShapeForPreview.Location = New System.Drawing.Point(31, 49)
        Me.labSelectShapeForPreview.Name = "labSelectShapeForPreview"
        Me.labSelectShapeForPreview.Size = New System.Drawing.Size(134, 13)
        Me.labSelectShapeForPreview.TabIndex = 1
        Me.labSelectShapeForPreview.Text = "Click on Shape for preview"
        Me.labSelectShapeForPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labLibraryShapeSummary
        '
        Me.labLibraryShapeSummary.AutoSize = True
        Me.labLibraryShapeSummary.Location = New System.Drawing.Point(0, 7)
        Me.labLibraryShapeSummary.Name = "labLibraryShapeSummary"
        Me.labLibraryShapeSummary.Size = New System.Drawing.Size(118, 13)
        Me.labLibraryShapeSummary.TabIndex = 3
        Me.labLibraryShapeSummary.Text = "Library Shape Summary"
        '
        'lvLibraryShapeSummary
        '
        Me.lvLibraryShapeSummary.HideSelection = False
        Me.lvLibraryShapeSummary.Location = New System.Drawing.Point(1, 23)
        Me.lvLibraryShapeSummary.MultiSelect = False
        Me.lvLibraryShapeSummary.Name = "lvLibraryShapeSummary"
        Me.lvLibraryShapeSummary.Size = New System.Drawing.Size(200, 174)
        Me.lvLibraryShapeSummary.TabIndex = 2
        Me.lvLibraryShapeSummary.UseCompatibleStateImageBehavior = False
        '
        'tabUsage
        '
        Me.tabUsage.Controls.Add(Me.panUsageShapeDisplay)
        Me.tabUsage.Controls.Add(Me.labLibraryShapeUsage)
        Me.tabUsage.Controls.Add(Me.lvParameterSetSummary)
        Me.tabUsage.Location = New System.Drawing.Point(4, 25)
        Me.tabUsage.Name = "tabUsage"
        Me.tabUsage.Size = New System.Drawing.Size(209, 327)
        Me.tabUsage.TabIndex = 2
        Me.tabUsage.Text = "Usage"
        Me.tabUsage.UseVisualStyleBackColor = True
        '
        'panUsageShapeDisplay
        '
        Me.panUsageShapeDisplay.AutoScroll = True
        Me.panUsageShapeDisplay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panUsageShapeDisplay.Controls.Add(Me.labSelectSetForPreview)
        Me.panUsageShapeDisplay.Location = New System.Drawing.Point(3, 200)
        Me.panUsageShapeDisplay.Name = "panUsageShapeDisplay"
        Me.panUsageShapeDisplay.Size = New System.Drawing.Size(198, 121)
        Me.panUsageShapeDisplay.TabIndex = 6
        '
        'labSelectSetForPreview
        '
        Me.labSelectSetForPreview.AutoSize = True
        Me.labSelectSetForPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSelectSetForPreview.Location = New System.Drawing.Point(18, 49)
        Me.labSelectSetForPreview.Name = "labSelectSetForPreview"
        Me.labSelectSetForPreview.Size = New System.Drawing.Size(159, 13)
        Me.labSelectSetForPreview.TabIndex = 0
        Me.labSelectSetForPreview.Text = "Click on Set Number for preview"
        '
        'labLibraryShapeUsage
        '
        Me.labLibraryShapeUsage.AutoSize = True
        Me.labLibraryShapeUsage.Location = New System.Drawing.Point(0, 7)
        Me.labLibraryShapeUsage.Name = "labLibraryShapeUsage"
        Me.labLibraryShapeUsage.Size = New System.Drawing.Size(106, 13)
        Me.labLibraryShapeUsage.TabIndex = 5
        Me.labLibraryShapeUsage.Text = "Library Shape Usage"
        '
        'lvParameterSetSummary
        '
        Me.lvParameterSetSummary.HideSelection = False
        Me.lvParameterSetSummary.Location = New System.Drawing.Point(1, 23)
        Me.lvParameterSetSummary.MultiSelect = False
        Me.lvParameterSetSummary.Name = "lvParameterSetSummary"
        Me.lvParameterSetSummary.Size = New System.Drawing.Size(200, 174)
        Me.lvParameterSetSummary.TabIndex = 4
        Me.lvParameterSetSummary.UseCompatibleStateImageBehavior = False
        '
        'tmrWaitForCommunications
        '
        Me.tmrWaitForCommunications.Interval = 1000
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 1000
        '
        'pbLoad
        '
        Me.pbLoad.ColorBackGround = System.Drawing.Color.White
        Me.pbLoad.ColorBarBorder = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorBarCenter = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorText = System.Drawing.Color.White
        Me.pbLoad.Location = New System.Drawing.Point(585, 2)
        Me.pbLoad.Name = "pbLoad"
        Me.pbLoad.Position = 0
        Me.pbLoad.PositionMax = 100
        Me.pbLoad.PositionMin = 0
        Me.pbLoad.Size = New System.Drawing.Size(209, 20)
        Me.pbLoad.SteepDistance = CType(0, Byte)
        Me.pbLoad.SteepWidth = CType(1, Byte)
        Me.pbLoad.TabIndex = 145
        Me.pbLoad.Visible = False
        '
        'tmrLibraryShapeDataDisplaySuspend
        '
        Me.tmrLibraryShapeDataDisplaySuspend.Interval = 2000
        '
        'frmShapeEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(797, 424)
        Me.ControlBox = False
        Me.Controls.Add(Me.pbLoad)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.picCanvas)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmShapeEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Shape Editor"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.picCanvas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tabMainView.ResumeLayout(False)
        Me.tabMainView.PerformLayout()
        CType(Me.nudSelectedPointNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabLibrary.ResumeLayout(False)
        Me.tabLibrary.PerformLayout()
        Me.panLibraryShapeDisplay.ResumeLayout(False)
        Me.panLibraryShapeDisplay.PerformLayout()
        Me.tabUsage.ResumeLayout(False)
        Me.tabUsage.PerformLayout()
        Me.panUsageShapeDisplay.ResumeLayout(False)
        Me.panUsageShapeDisplay.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
