<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogs))
        Me.tsLocalToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tslbtnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnAlarm = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnEvent = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnWarning = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnMaint = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnAlarmData = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnExpandLog = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnContractLog = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnSortByNumber = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnSortByDate = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnSearch = New System.Windows.Forms.ToolStripButton()
        Me.labLogTitle = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.pbLoad = New Framework.Controls.XpProgressBar()
        Me.tmrLoadLogAfterFormDisplays = New System.Windows.Forms.Timer(Me.components)
        Me.flxLogDisplay = New AxMSHierarchicalFlexGridLib.AxMSHFlexGrid()
        Me.tsLocalToolStrip.SuspendLayout()
        CType(Me.flxLogDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsLocalToolStrip
        '
        Me.tsLocalToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.tsLocalToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLocalToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsLocalToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslbtnSave, Me.ToolStripSeparator2, Me.tslbtnPrint, Me.ToolStripSeparator3, Me.tslbtnDelete, Me.ToolStripSeparator4, Me.tslbtnAlarm, Me.tslbtnEvent, Me.tslbtnWarning, Me.tslbtnMaint, Me.tslbtnAlarmData, Me.ToolStripSeparator5, Me.tslbtnExpandLog, Me.tslbtnContractLog, Me.tslbtnSortByNumber, Me.tslbtnSortByDate, Me.tslbtnSearch})
        Me.tsLocalToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.tsLocalToolStrip.MinimumSize = New System.Drawing.Size(40, 40)
        Me.tsLocalToolStrip.Name = "tsLocalToolStrip"
        Me.tsLocalToolStrip.Size = New System.Drawing.Size(688, 40)
        Me.tsLocalToolStrip.TabIndex = 15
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
        Me.tslbtnSave.ToolTipText = "Save Log"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 40)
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
        Me.tslbtnPrint.ToolTipText = "Print Log"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnDelete
        '
        Me.tslbtnDelete.AutoSize = False
        Me.tslbtnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnDelete.Image = My.Resources.Resources.FileDelete
        Me.tslbtnDelete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnDelete.Name = "tslbtnDelete"
        Me.tslbtnDelete.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnDelete.ToolTipText = "Delete Log"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnAlarm
        '
        Me.tslbtnAlarm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnAlarm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnAlarm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnAlarm.Name = "tslbtnAlarm"
        Me.tslbtnAlarm.Size = New System.Drawing.Size(33, 37)
        Me.tslbtnAlarm.Text = "Alm"
        Me.tslbtnAlarm.ToolTipText = "Display Alarm Log"
        '
        'tslbtnEvent
        '
        Me.tslbtnEvent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnEvent.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnEvent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnEvent.Name = "tslbtnEvent"
        Me.tslbtnEvent.Size = New System.Drawing.Size(34, 37)
        Me.tslbtnEvent.Text = "Evnt"
        Me.tslbtnEvent.ToolTipText = "Display Event Log"
        '
        'tslbtnWarning
        '
        Me.tslbtnWarning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnWarning.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnWarning.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnWarning.Name = "tslbtnWarning"
        Me.tslbtnWarning.Size = New System.Drawing.Size(39, 37)
        Me.tslbtnWarning.Text = "Warn"
        Me.tslbtnWarning.ToolTipText = "Display Warning Log"
        '
        'tslbtnMaint
        '
        Me.tslbtnMaint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnMaint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnMaint.Name = "tslbtnMaint"
        Me.tslbtnMaint.Size = New System.Drawing.Size(42, 37)
        Me.tslbtnMaint.Text = "Maint"
        Me.tslbtnMaint.ToolTipText = "Display Maintenance Log"
        '
        'tslbtnAlarmData
        '
        Me.tslbtnAlarmData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnAlarmData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnAlarmData.Name = "tslbtnAlarmData"
        Me.tslbtnAlarmData.Size = New System.Drawing.Size(41, 37)
        Me.tslbtnAlarmData.Text = "Alm+"
        Me.tslbtnAlarmData.ToolTipText = "Display Alarm Data"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnExpandLog
        '
        Me.tslbtnExpandLog.AutoSize = False
        Me.tslbtnExpandLog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnExpandLog.Image = My.Resources.Resources.Expand
        Me.tslbtnExpandLog.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnExpandLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnExpandLog.Name = "tslbtnExpandLog"
        Me.tslbtnExpandLog.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnExpandLog.ToolTipText = "Diaply All Log Entries"
        '
        'tslbtnContractLog
        '
        Me.tslbtnContractLog.AutoSize = False
        Me.tslbtnContractLog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnContractLog.Image = My.Resources.Resources.Contract
        Me.tslbtnContractLog.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnContractLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnContractLog.Name = "tslbtnContractLog"
        Me.tslbtnContractLog.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnContractLog.ToolTipText = "Display Today's Entries Only"
        '
        'tslbtnSortByNumber
        '
        Me.tslbtnSortByNumber.AutoSize = False
        Me.tslbtnSortByNumber.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnSortByNumber.Image = My.Resources.Resources.NumOrder
        Me.tslbtnSortByNumber.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnSortByNumber.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnSortByNumber.Name = "tslbtnSortByNumber"
        Me.tslbtnSortByNumber.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnSortByNumber.ToolTipText = "Sort By Number"
        '
        'tslbtnSortByDate
        '
        Me.tslbtnSortByDate.AutoSize = False
        Me.tslbtnSortByDate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnSortByDate.Image = My.Resources.Resources.Calendar
        Me.tslbtnSortByDate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnSortByDate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnSortByDate.Name = "tslbtnSortByDate"
        Me.tslbtnSortByDate.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnSortByDate.ToolTipText = "Sort By Date"
        '
        'tslbtnSearch
        '
        Me.tslbtnSearch.AutoSize = False
        Me.tslbtnSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnSearch.Image = My.Resources.Resources.Search
        Me.tslbtnSearch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnSearch.Name = "tslbtnSearch"
        Me.tslbtnSearch.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnSearch.ToolTipText = "Search Log"
        '
        'labLogTitle
        '
        Me.labLogTitle.Location = New System.Drawing.Point(5, 74)
        Me.labLogTitle.Name = "labLogTitle"
        Me.labLogTitle.Size = New System.Drawing.Size(679, 23)
        Me.labLogTitle.TabIndex = 18
        Me.labLogTitle.Text = "Label1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(392, 291)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'pbLoad
        '
        Me.pbLoad.ColorBackGround = System.Drawing.Color.White
        Me.pbLoad.ColorBarBorder = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorBarCenter = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorText = System.Drawing.Color.White
        Me.pbLoad.Location = New System.Drawing.Point(215, 238)
        Me.pbLoad.Name = "pbLoad"
        Me.pbLoad.Position = 0
        Me.pbLoad.PositionMax = 100
        Me.pbLoad.PositionMin = 0
        Me.pbLoad.Size = New System.Drawing.Size(242, 23)
        Me.pbLoad.SteepDistance = CType(0, Byte)
        Me.pbLoad.SteepWidth = CType(1, Byte)
        Me.pbLoad.TabIndex = 177
        Me.pbLoad.Text = "Loading Data ..."
        Me.pbLoad.Visible = False
        '
        'tmrLoadLogAfterFormDisplays
        '
        '
        'flxLogDisplay
        '
        Me.flxLogDisplay.DataSource = Nothing
        Me.flxLogDisplay.Location = New System.Drawing.Point(1, 99)
        Me.flxLogDisplay.Name = "flxLogDisplay"
        Me.flxLogDisplay.OcxState = CType(resources.GetObject("flxLogDisplay.OcxState"), System.Windows.Forms.AxHost.State)
        Me.flxLogDisplay.Size = New System.Drawing.Size(675, 305)
        Me.flxLogDisplay.TabIndex = 17
        '
        'frmLogs
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(688, 408)
        Me.ControlBox = False
        Me.Controls.Add(Me.pbLoad)
        Me.Controls.Add(Me.labLogTitle)
        Me.Controls.Add(Me.tsLocalToolStrip)
        Me.Controls.Add(Me.flxLogDisplay)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogs"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Logs"
        Me.tsLocalToolStrip.ResumeLayout(False)
        Me.tsLocalToolStrip.PerformLayout()
        CType(Me.flxLogDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents tsLocalToolStrip As System.Windows.Forms.ToolStrip
	Friend WithEvents tslbtnSave As System.Windows.Forms.ToolStripButton
	Friend WithEvents tslbtnPrint As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents tslbtnDelete As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents tslbtnAlarm As System.Windows.Forms.ToolStripButton
	Friend WithEvents tslbtnEvent As System.Windows.Forms.ToolStripButton
	Friend WithEvents tslbtnWarning As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents tslbtnExpandLog As System.Windows.Forms.ToolStripButton
	Friend WithEvents tslbtnContractLog As System.Windows.Forms.ToolStripButton
	Friend WithEvents tslbtnSortByNumber As System.Windows.Forms.ToolStripButton
	Friend WithEvents tslbtnSortByDate As System.Windows.Forms.ToolStripButton
	Friend WithEvents tslbtnSearch As System.Windows.Forms.ToolStripButton
	Friend WithEvents labLogTitle As System.Windows.Forms.Label
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents pbLoad As Framework.Controls.XpProgressBar
	Friend WithEvents tmrLoadLogAfterFormDisplays As System.Windows.Forms.Timer
	Friend WithEvents tslbtnAlarmData As System.Windows.Forms.ToolStripButton
	Friend WithEvents tslbtnMaint As System.Windows.Forms.ToolStripButton
	Friend WithEvents flxLogDisplay As AxMSHierarchicalFlexGridLib.AxMSHFlexGrid
End Class
