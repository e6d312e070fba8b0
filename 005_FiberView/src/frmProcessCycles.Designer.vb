<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProcessCycles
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProcessCycles))
        Me.tsLocalToolStrip = New System.Windows.Forms.ToolStrip
        Me.tslbtnOpenFromLocal = New System.Windows.Forms.ToolStripButton
        Me.tslbtnSaveToLocal = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tslbtnRun = New System.Windows.Forms.ToolStripButton
        Me.tslbtnStep = New System.Windows.Forms.ToolStripButton
        Me.tslbtnStop = New System.Windows.Forms.ToolStripButton
        Me.labProductNameVal = New System.Windows.Forms.Label
        Me.labProductName = New System.Windows.Forms.Label
        Me.labProcessCycleNumber = New System.Windows.Forms.Label
        Me.labStatusVal = New System.Windows.Forms.Label
        Me.labStatus = New System.Windows.Forms.Label
        Me.lvProcessCycleData = New System.Windows.Forms.ListView
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrLoadActiveProcessCycle = New System.Windows.Forms.Timer(Me.components)
        Me.pbLoad = New Framework.Controls.XpProgressBar
        Me.nudProcessCycleNumber = New System.Windows.Forms.NumericUpDown
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.tmrDelayUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.tsLocalToolStrip.SuspendLayout()
        CType(Me.nudProcessCycleNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsLocalToolStrip
        '
        Me.tsLocalToolStrip.AutoSize = False
        Me.tsLocalToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.tsLocalToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLocalToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsLocalToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslbtnOpenFromLocal, Me.tslbtnSaveToLocal, Me.ToolStripSeparator1, Me.tslbtnRun, Me.tslbtnStep, Me.tslbtnStop})
        Me.tsLocalToolStrip.Location = New System.Drawing.Point(2, 2)
        Me.tsLocalToolStrip.MinimumSize = New System.Drawing.Size(30, 32)
        Me.tsLocalToolStrip.Name = "tsLocalToolStrip"
        Me.tsLocalToolStrip.Size = New System.Drawing.Size(273, 32)
        Me.tsLocalToolStrip.TabIndex = 4
        Me.tsLocalToolStrip.Text = "ToolStrip1"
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
        Me.tslbtnOpenFromLocal.Text = "ToolStripButton1"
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
        Me.tslbtnSaveToLocal.Text = "ToolStripButton2"
        Me.tslbtnSaveToLocal.ToolTipText = "Save Process Cycle"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 32)
        '
        'tslbtnRun
        '
        Me.tslbtnRun.AutoSize = False
        Me.tslbtnRun.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnRun.Image = My.Resources.Resources.RunProcess
        Me.tslbtnRun.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnRun.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnRun.Name = "tslbtnRun"
        Me.tslbtnRun.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnRun.Text = "ToolStripButton1"
        Me.tslbtnRun.ToolTipText = "Run Process Cycle"
        '
        'tslbtnStep
        '
        Me.tslbtnStep.AutoSize = False
        Me.tslbtnStep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnStep.Image = CType(resources.GetObject("tslbtnStep.Image"), System.Drawing.Image)
        Me.tslbtnStep.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnStep.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnStep.Name = "tslbtnStep"
        Me.tslbtnStep.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnStep.Text = "ToolStripButton1"
        Me.tslbtnStep.ToolTipText = "Process Cycle Step"
        '
        'tslbtnStop
        '
        Me.tslbtnStop.AutoSize = False
        Me.tslbtnStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnStop.Image = My.Resources.Resources.StopProcess
        Me.tslbtnStop.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnStop.Name = "tslbtnStop"
        Me.tslbtnStop.Size = New System.Drawing.Size(32, 32)
        Me.tslbtnStop.Text = "ToolStripButton1"
        Me.tslbtnStop.ToolTipText = "Stop Process Cycle"
        '
        'labProductNameVal
        '
        Me.labProductNameVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labProductNameVal.BackColor = System.Drawing.Color.White
        Me.labProductNameVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labProductNameVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProductNameVal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.labProductNameVal.Location = New System.Drawing.Point(79, 0)
        Me.labProductNameVal.Margin = New System.Windows.Forms.Padding(2)
        Me.labProductNameVal.Name = "labProductNameVal"
        Me.labProductNameVal.Size = New System.Drawing.Size(191, 20)
        Me.labProductNameVal.TabIndex = 148
        Me.labProductNameVal.Text = "-"
        Me.labProductNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labProductName
        '
        Me.labProductName.AutoSize = True
        Me.labProductName.Dock = System.Windows.Forms.DockStyle.Left
        Me.labProductName.Location = New System.Drawing.Point(2, 0)
        Me.labProductName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labProductName.Name = "labProductName"
        Me.labProductName.Size = New System.Drawing.Size(35, 20)
        Me.labProductName.TabIndex = 147
        Me.labProductName.Text = "Name"
        Me.labProductName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labProcessCycleNumber
        '
        Me.labProcessCycleNumber.AutoSize = True
        Me.labProcessCycleNumber.Dock = System.Windows.Forms.DockStyle.Left
        Me.labProcessCycleNumber.Location = New System.Drawing.Point(2, 20)
        Me.labProcessCycleNumber.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labProcessCycleNumber.Name = "labProcessCycleNumber"
        Me.labProcessCycleNumber.Size = New System.Drawing.Size(73, 24)
        Me.labProcessCycleNumber.TabIndex = 159
        Me.labProcessCycleNumber.Text = "Cycle Number"
        Me.labProcessCycleNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStatusVal
        '
        Me.labStatusVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labStatusVal.BackColor = System.Drawing.Color.White
        Me.labStatusVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labStatusVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStatusVal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.labStatusVal.Location = New System.Drawing.Point(79, 44)
        Me.labStatusVal.Margin = New System.Windows.Forms.Padding(2)
        Me.labStatusVal.Name = "labStatusVal"
        Me.labStatusVal.Size = New System.Drawing.Size(191, 20)
        Me.labStatusVal.TabIndex = 162
        Me.labStatusVal.Text = "-"
        Me.labStatusVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labStatus
        '
        Me.labStatus.AutoSize = True
        Me.labStatus.Dock = System.Windows.Forms.DockStyle.Left
        Me.labStatus.Location = New System.Drawing.Point(2, 44)
        Me.labStatus.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(37, 20)
        Me.labStatus.TabIndex = 161
        Me.labStatus.Text = "Status"
        Me.labStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvProcessCycleData
        '
        Me.lvProcessCycleData.AllowColumnReorder = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.lvProcessCycleData, 2)
        Me.lvProcessCycleData.FullRowSelect = True
        Me.lvProcessCycleData.HideSelection = False
        Me.lvProcessCycleData.Location = New System.Drawing.Point(3, 67)
        Me.lvProcessCycleData.Name = "lvProcessCycleData"
        Me.lvProcessCycleData.Size = New System.Drawing.Size(267, 203)
        Me.lvProcessCycleData.TabIndex = 163
        Me.lvProcessCycleData.UseCompatibleStateImageBehavior = False
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 250
        '
        'tmrLoadActiveProcessCycle
        '
        '
        'pbLoad
        '
        Me.pbLoad.ColorBackGround = System.Drawing.Color.White
        Me.pbLoad.ColorBarBorder = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorBarCenter = System.Drawing.SystemColors.Highlight
        Me.pbLoad.ColorText = System.Drawing.Color.White
        Me.pbLoad.Location = New System.Drawing.Point(156, 5)
        Me.pbLoad.Margin = New System.Windows.Forms.Padding(2)
        Me.pbLoad.Name = "pbLoad"
        Me.pbLoad.Position = 0
        Me.pbLoad.PositionMax = 100
        Me.pbLoad.PositionMin = 0
        Me.pbLoad.Size = New System.Drawing.Size(100, 16)
        Me.pbLoad.SteepDistance = CType(0, Byte)
        Me.pbLoad.SteepWidth = CType(1, Byte)
        Me.pbLoad.TabIndex = 164
        Me.pbLoad.Visible = False
        '
        'nudProcessCycleNumber
        '
        Me.nudProcessCycleNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.nudProcessCycleNumber.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.nudProcessCycleNumber.Location = New System.Drawing.Point(79, 22)
        Me.nudProcessCycleNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.nudProcessCycleNumber.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudProcessCycleNumber.Name = "nudProcessCycleNumber"
        Me.nudProcessCycleNumber.Size = New System.Drawing.Size(62, 20)
        Me.nudProcessCycleNumber.TabIndex = 165
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'tmrDelayUpdate
        '
        Me.tmrDelayUpdate.Interval = 250
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.labProductName, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.nudProcessCycleNumber, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.labProcessCycleNumber, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.labStatusVal, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.labStatus, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.labProductNameVal, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lvProcessCycleData, 0, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(2, 34)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(273, 309)
        Me.TableLayoutPanel1.TabIndex = 166
        '
        'frmProcessCycles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(277, 348)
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
        Me.Name = "frmProcessCycles"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Active Process Cycle"
        Me.tsLocalToolStrip.ResumeLayout(False)
        Me.tsLocalToolStrip.PerformLayout()
        CType(Me.nudProcessCycleNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tsLocalToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tslbtnOpenFromLocal As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnSaveToLocal As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnRun As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnStep As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents labProductNameVal As System.Windows.Forms.Label
    Friend WithEvents labProductName As System.Windows.Forms.Label
    Friend WithEvents labProcessCycleNumber As System.Windows.Forms.Label
    Friend WithEvents labStatusVal As System.Windows.Forms.Label
    Friend WithEvents labStatus As System.Windows.Forms.Label
    Friend WithEvents lvProcessCycleData As System.Windows.Forms.ListView
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents tmrLoadActiveProcessCycle As System.Windows.Forms.Timer
    Friend WithEvents pbLoad As Framework.Controls.XpProgressBar
    Friend WithEvents nudProcessCycleNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tmrDelayUpdate As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
