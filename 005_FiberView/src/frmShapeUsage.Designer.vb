<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShapeUsage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShapeUsage))
        Me.tsLocalToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tslbtnOverview = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnDetail = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnLoadShapeData = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnPauseLoadingShapeData = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnStopLoadingShapeData = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.msLocalMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.mslFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mslFile_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mslView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mslView_Overview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mslView_Detail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mslAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mslAction_LoadShapeData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mslAction_PauseLoadingShapeData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mslAction_StopLoadingShapeData = New System.Windows.Forms.ToolStripMenuItem()
        Me.panOverview = New System.Windows.Forms.Panel()
        Me.labOverview = New System.Windows.Forms.Label()
        Me.labOverviewSeparator = New System.Windows.Forms.Label()
        Me.labParameterSetSummary = New System.Windows.Forms.Label()
        Me.lvParameterSetSummary = New System.Windows.Forms.ListView()
        Me.labLibraryShapeSummary = New System.Windows.Forms.Label()
        Me.lvLibraryShapeSummary = New System.Windows.Forms.ListView()
        Me.panDetail = New System.Windows.Forms.Panel()
        Me.panLibraryShapeDisplay = New System.Windows.Forms.Panel()
        Me.labDetail = New System.Windows.Forms.Label()
        Me.labDetailSeparator = New System.Windows.Forms.Label()
        Me.tmrWaitForCommunications = New System.Windows.Forms.Timer(Me.components)
        Me.btnExit = New System.Windows.Forms.Button()
        Me.tmrDisplayShapeData = New System.Windows.Forms.Timer(Me.components)
        Me.pbLoad = New Framework.Controls.XpProgressBar()
        Me.tsLocalToolStrip.SuspendLayout
        Me.msLocalMenuStrip.SuspendLayout
        Me.panOverview.SuspendLayout
        Me.panDetail.SuspendLayout
        Me.SuspendLayout
        '
        'tsLocalToolStrip
        '
        Me.tsLocalToolStrip.AutoSize = false
        Me.tsLocalToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslbtnOverview, Me.tslbtnDetail, Me.ToolStripSeparator4, Me.tslbtnLoadShapeData, Me.tslbtnPauseLoadingShapeData, Me.tslbtnStopLoadingShapeData, Me.ToolStripSeparator1})
        Me.tsLocalToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.tsLocalToolStrip.MinimumSize = New System.Drawing.Size(40, 40)
        Me.tsLocalToolStrip.Name = "tsLocalToolStrip"
        Me.tsLocalToolStrip.Size = New System.Drawing.Size(448, 40)
        Me.tsLocalToolStrip.TabIndex = 6
        Me.tsLocalToolStrip.Text = "ToolStrip1"
        '
        'tslbtnOverview
        '
        Me.tslbtnOverview.AutoSize = false
        Me.tslbtnOverview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnOverview.Image = CType(resources.GetObject("tslbtnOverview.Image"),System.Drawing.Image)
        Me.tslbtnOverview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnOverview.Name = "tslbtnOverview"
        Me.tslbtnOverview.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnOverview.Text = "ToolStripButton1"
        Me.tslbtnOverview.ToolTipText = "Library Shape Usage Overview"
        '
        'tslbtnDetail
        '
        Me.tslbtnDetail.AutoSize = false
        Me.tslbtnDetail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnDetail.Image = CType(resources.GetObject("tslbtnDetail.Image"),System.Drawing.Image)
        Me.tslbtnDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnDetail.Name = "tslbtnDetail"
        Me.tslbtnDetail.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnDetail.Text = "ToolStripButton2"
        Me.tslbtnDetail.ToolTipText = "Library Shape Details"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnLoadShapeData
        '
        Me.tslbtnLoadShapeData.AutoSize = false
        Me.tslbtnLoadShapeData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnLoadShapeData.Image = My.Resources.Resources.Play
        Me.tslbtnLoadShapeData.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnLoadShapeData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnLoadShapeData.Name = "tslbtnLoadShapeData"
        Me.tslbtnLoadShapeData.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnLoadShapeData.Text = "ToolStripButton2"
        Me.tslbtnLoadShapeData.ToolTipText = "Start Loading Shape Data"
        '
        'tslbtnPauseLoadingShapeData
        '
        Me.tslbtnPauseLoadingShapeData.AutoSize = false
        Me.tslbtnPauseLoadingShapeData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnPauseLoadingShapeData.Image = My.Resources.Resources.Pause
        Me.tslbtnPauseLoadingShapeData.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnPauseLoadingShapeData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnPauseLoadingShapeData.Name = "tslbtnPauseLoadingShapeData"
        Me.tslbtnPauseLoadingShapeData.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnPauseLoadingShapeData.Text = "ToolStripButton1"
        Me.tslbtnPauseLoadingShapeData.ToolTipText = "Pause Loading Shape Data"
        '
        'tslbtnStopLoadingShapeData
        '
        Me.tslbtnStopLoadingShapeData.AutoSize = false
        Me.tslbtnStopLoadingShapeData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnStopLoadingShapeData.Image = My.Resources.Resources.StopIcon
        Me.tslbtnStopLoadingShapeData.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnStopLoadingShapeData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnStopLoadingShapeData.Name = "tslbtnStopLoadingShapeData"
        Me.tslbtnStopLoadingShapeData.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnStopLoadingShapeData.Text = "ToolStripButton1"
        Me.tslbtnStopLoadingShapeData.ToolTipText = "Stop Loading Shape Data"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'msLocalMenuStrip
        '
        Me.msLocalMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslFile, Me.mslView, Me.mslAction})
        Me.msLocalMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.msLocalMenuStrip.Name = "msLocalMenuStrip"
        Me.msLocalMenuStrip.Size = New System.Drawing.Size(448, 24)
        Me.msLocalMenuStrip.TabIndex = 7
        Me.msLocalMenuStrip.Text = "MenuStrip1"
        '
        'mslFile
        '
        Me.mslFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslFile_Exit, Me.ToolStripSeparator2})
        Me.mslFile.Name = "mslFile"
        Me.mslFile.Size = New System.Drawing.Size(37, 20)
        Me.mslFile.Text = "File"
        '
        'mslFile_Exit
        '
        Me.mslFile_Exit.Name = "mslFile_Exit"
        Me.mslFile_Exit.Size = New System.Drawing.Size(152, 22)
        Me.mslFile_Exit.Text = "Exit"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(149, 6)
        '
        'mslView
        '
        Me.mslView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslView_Overview, Me.mslView_Detail})
        Me.mslView.Name = "mslView"
        Me.mslView.Size = New System.Drawing.Size(44, 20)
        Me.mslView.Text = "View"
        '
        'mslView_Overview
        '
        Me.mslView_Overview.Name = "mslView_Overview"
        Me.mslView_Overview.Size = New System.Drawing.Size(152, 22)
        Me.mslView_Overview.Text = "Overview"
        '
        'mslView_Detail
        '
        Me.mslView_Detail.Name = "mslView_Detail"
        Me.mslView_Detail.Size = New System.Drawing.Size(152, 22)
        Me.mslView_Detail.Text = "Detail"
        '
        'mslAction
        '
        Me.mslAction.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mslAction_LoadShapeData, Me.mslAction_PauseLoadingShapeData, Me.mslAction_StopLoadingShapeData})
        Me.mslAction.Name = "mslAction"
        Me.mslAction.Size = New System.Drawing.Size(54, 20)
        Me.mslAction.Text = "Action"
        '
        'mslAction_LoadShapeData
        '
        Me.mslAction_LoadShapeData.Name = "mslAction_LoadShapeData"
        Me.mslAction_LoadShapeData.Size = New System.Drawing.Size(213, 22)
        Me.mslAction_LoadShapeData.Text = "Start Loading Shape Data"
        '
        'mslAction_PauseLoadingShapeData
        '
        Me.mslAction_PauseLoadingShapeData.Name = "mslAction_PauseLoadingShapeData"
        Me.mslAction_PauseLoadingShapeData.Size = New System.Drawing.Size(213, 22)
        Me.mslAction_PauseLoadingShapeData.Text = "Pause Loading Shape Data"
        '
        'mslAction_StopLoadingShapeData
        '
        Me.mslAction_StopLoadingShapeData.Name = "mslAction_StopLoadingShapeData"
        Me.mslAction_StopLoadingShapeData.Size = New System.Drawing.Size(213, 22)
        Me.mslAction_StopLoadingShapeData.Text = "Stop Loading Shape Data"
        '
        'panOverview
        '
        Me.panOverview.Controls.Add(Me.labOverview)
        Me.panOverview.Controls.Add(Me.labOverviewSeparator)
        Me.panOverview.Controls.Add(Me.labParameterSetSummary)
        Me.panOverview.Controls.Add(Me.lvParameterSetSummary)
        Me.panOverview.Controls.Add(Me.labLibraryShapeSummary)
        Me.panOverview.Controls.Add(Me.lvLibraryShapeSummary)
        Me.panOverview.Location = New System.Drawing.Point(0, 67)
        Me.panOverview.Name = "panOverview"
        Me.panOverview.Size = New System.Drawing.Size(447, 353)
        Me.panOverview.TabIndex = 8
        '
        'labOverview
        '
        Me.labOverview.AutoSize = true
        Me.labOverview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labOverview.Location = New System.Drawing.Point(15, 10)
        Me.labOverview.Name = "labOverview"
        Me.labOverview.Size = New System.Drawing.Size(182, 13)
        Me.labOverview.TabIndex = 226
        Me.labOverview.Text = "Library Shape Usage Overview"
        '
        'labOverviewSeparator
        '
        Me.labOverviewSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labOverviewSeparator.Location = New System.Drawing.Point(6, 16)
        Me.labOverviewSeparator.Name = "labOverviewSeparator"
        Me.labOverviewSeparator.Size = New System.Drawing.Size(427, 2)
        Me.labOverviewSeparator.TabIndex = 225
        Me.labOverviewSeparator.Text = "Label3"
        '
        'labParameterSetSummary
        '
        Me.labParameterSetSummary.AutoSize = true
        Me.labParameterSetSummary.Location = New System.Drawing.Point(229, 32)
        Me.labParameterSetSummary.Name = "labParameterSetSummary"
        Me.labParameterSetSummary.Size = New System.Drawing.Size(106, 13)
        Me.labParameterSetSummary.TabIndex = 3
        Me.labParameterSetSummary.Text = "Library Shape Usage"
        '
        'lvParameterSetSummary
        '
        Me.lvParameterSetSummary.GridLines = true
        Me.lvParameterSetSummary.Location = New System.Drawing.Point(232, 48)
        Me.lvParameterSetSummary.Name = "lvParameterSetSummary"
        Me.lvParameterSetSummary.Size = New System.Drawing.Size(200, 299)
        Me.lvParameterSetSummary.TabIndex = 2
        Me.lvParameterSetSummary.UseCompatibleStateImageBehavior = false
        '
        'labLibraryShapeSummary
        '
        Me.labLibraryShapeSummary.AutoSize = true
        Me.labLibraryShapeSummary.Location = New System.Drawing.Point(9, 32)
        Me.labLibraryShapeSummary.Name = "labLibraryShapeSummary"
        Me.labLibraryShapeSummary.Size = New System.Drawing.Size(118, 13)
        Me.labLibraryShapeSummary.TabIndex = 1
        Me.labLibraryShapeSummary.Text = "Library Shape Summary"
        '
        'lvLibraryShapeSummary
        '
        Me.lvLibraryShapeSummary.GridLines = true
        Me.lvLibraryShapeSummary.Location = New System.Drawing.Point(12, 48)
        Me.lvLibraryShapeSummary.Name = "lvLibraryShapeSummary"
        Me.lvLibraryShapeSummary.Size = New System.Drawing.Size(200, 299)
        Me.lvLibraryShapeSummary.TabIndex = 0
        Me.lvLibraryShapeSummary.UseCompatibleStateImageBehavior = false
        '
        'panDetail
        '
        Me.panDetail.Controls.Add(Me.panLibraryShapeDisplay)
        Me.panDetail.Controls.Add(Me.labDetail)
        Me.panDetail.Controls.Add(Me.labDetailSeparator)
        Me.panDetail.Location = New System.Drawing.Point(0, 67)
        Me.panDetail.Name = "panDetail"
        Me.panDetail.Size = New System.Drawing.Size(447, 353)
        Me.panDetail.TabIndex = 9
        '
        'panLibraryShapeDisplay
        '
        Me.panLibraryShapeDisplay.AutoScroll = true
        Me.panLibraryShapeDisplay.Location = New System.Drawing.Point(6, 32)
        Me.panLibraryShapeDisplay.Name = "panLibraryShapeDisplay"
        Me.panLibraryShapeDisplay.Size = New System.Drawing.Size(441, 315)
        Me.panLibraryShapeDisplay.TabIndex = 229
        '
        'labDetail
        '
        Me.labDetail.AutoSize = true
        Me.labDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labDetail.Location = New System.Drawing.Point(15, 10)
        Me.labDetail.Name = "labDetail"
        Me.labDetail.Size = New System.Drawing.Size(128, 13)
        Me.labDetail.TabIndex = 228
        Me.labDetail.Text = "Library Shape Details"
        '
        'labDetailSeparator
        '
        Me.labDetailSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labDetailSeparator.Location = New System.Drawing.Point(6, 16)
        Me.labDetailSeparator.Name = "labDetailSeparator"
        Me.labDetailSeparator.Size = New System.Drawing.Size(427, 2)
        Me.labDetailSeparator.TabIndex = 227
        Me.labDetailSeparator.Text = "Label3"
        '
        'tmrWaitForCommunications
        '
        Me.tmrWaitForCommunications.Interval = 1000
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Location = New System.Drawing.Point(361, 426)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 27)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "OK"
        Me.btnExit.UseVisualStyleBackColor = true
        '
        'tmrDisplayShapeData
        '
        '
        'pbLoad
        '
        Me.pbLoad.ColorBackGround = System.Drawing.Color.White
        Me.pbLoad.ColorBarBorder = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorBarCenter = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorText = System.Drawing.Color.White
        Me.pbLoad.Location = New System.Drawing.Point(348, 1)
        Me.pbLoad.Name = "pbLoad"
        Me.pbLoad.Position = 0
        Me.pbLoad.PositionMax = 100
        Me.pbLoad.PositionMin = 0
        Me.pbLoad.Size = New System.Drawing.Size(99, 20)
        Me.pbLoad.SteepDistance = CType(0,Byte)
        Me.pbLoad.SteepWidth = CType(1,Byte)
        Me.pbLoad.TabIndex = 146
        Me.pbLoad.Visible = false
        '
        'frmShapeUsage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(448, 461)
        Me.Controls.Add(Me.pbLoad)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.tsLocalToolStrip)
        Me.Controls.Add(Me.msLocalMenuStrip)
        Me.Controls.Add(Me.panOverview)
        Me.Controls.Add(Me.panDetail)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.Name = "frmShapeUsage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Library Shape Usage"
        Me.tsLocalToolStrip.ResumeLayout(false)
        Me.tsLocalToolStrip.PerformLayout
        Me.msLocalMenuStrip.ResumeLayout(false)
        Me.msLocalMenuStrip.PerformLayout
        Me.panOverview.ResumeLayout(false)
        Me.panOverview.PerformLayout
        Me.panDetail.ResumeLayout(false)
        Me.panDetail.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents tsLocalToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents msLocalMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents mslFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslFile_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnOverview As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnDetail As System.Windows.Forms.ToolStripButton
    Friend WithEvents panOverview As System.Windows.Forms.Panel
    Friend WithEvents panDetail As System.Windows.Forms.Panel
    Friend WithEvents mslView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslView_Overview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslView_Detail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents labParameterSetSummary As System.Windows.Forms.Label
    Friend WithEvents lvParameterSetSummary As System.Windows.Forms.ListView
    Friend WithEvents labLibraryShapeSummary As System.Windows.Forms.Label
    Friend WithEvents lvLibraryShapeSummary As System.Windows.Forms.ListView
    Friend WithEvents tmrWaitForCommunications As System.Windows.Forms.Timer
    Friend WithEvents labOverview As System.Windows.Forms.Label
    Friend WithEvents labOverviewSeparator As System.Windows.Forms.Label
    Friend WithEvents labDetail As System.Windows.Forms.Label
    Friend WithEvents labDetailSeparator As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents panLibraryShapeDisplay As System.Windows.Forms.Panel
    Friend WithEvents tmrDisplayShapeData As System.Windows.Forms.Timer
    Friend WithEvents pbLoad As Framework.Controls.XpProgressBar
    Friend WithEvents tslbtnStopLoadingShapeData As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnLoadShapeData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mslAction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslAction_LoadShapeData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslAction_StopLoadingShapeData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tslbtnPauseLoadingShapeData As System.Windows.Forms.ToolStripButton
    Friend WithEvents mslAction_PauseLoadingShapeData As System.Windows.Forms.ToolStripMenuItem
End Class
