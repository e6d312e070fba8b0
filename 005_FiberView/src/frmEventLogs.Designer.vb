<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEventLogs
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
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsCancelUpdate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsProgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.dgLogs = New System.Windows.Forms.DataGridView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.colEventID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEventType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLaserState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAnalog = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgLogs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 86.25!))
        Me.TableLayoutPanel1.Controls.Add(Me.StatusStrip1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.dgLogs, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.MenuStrip1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 90.90909!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(800, 450)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsCancelUpdate, Me.tsProgBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 421)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(800, 29)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsCancelUpdate
        '
        Me.tsCancelUpdate.Image = Global.FiberView.My.Resources.Resources.StopIcon
        Me.tsCancelUpdate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsCancelUpdate.Margin = New System.Windows.Forms.Padding(0, 3, 20, 2)
        Me.tsCancelUpdate.Name = "tsCancelUpdate"
        Me.tsCancelUpdate.Size = New System.Drawing.Size(108, 24)
        Me.tsCancelUpdate.Text = "Cancel Update"
        '
        'tsProgBar
        '
        Me.tsProgBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsProgBar.MarqueeAnimationSpeed = 50
        Me.tsProgBar.Name = "tsProgBar"
        Me.tsProgBar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsProgBar.Size = New System.Drawing.Size(100, 23)
        Me.tsProgBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        '
        'dgLogs
        '
        Me.dgLogs.AllowUserToAddRows = False
        Me.dgLogs.AllowUserToDeleteRows = False
        Me.dgLogs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgLogs.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLogs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgLogs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLogs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEventID, Me.colDate, Me.colEventType, Me.colLaserState, Me.colAnalog})
        Me.dgLogs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgLogs.Location = New System.Drawing.Point(3, 40)
        Me.dgLogs.Name = "dgLogs"
        Me.dgLogs.RowHeadersVisible = False
        Me.dgLogs.Size = New System.Drawing.Size(794, 373)
        Me.dgLogs.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsSave, Me.tsRefresh})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsSave
        '
        Me.tsSave.Name = "tsSave"
        Me.tsSave.Size = New System.Drawing.Size(66, 20)
        Me.tsSave.Text = "Save Log"
        '
        'tsRefresh
        '
        Me.tsRefresh.Image = Global.FiberView.My.Resources.Resources.reload_22_222
        Me.tsRefresh.Name = "tsRefresh"
        Me.tsRefresh.Size = New System.Drawing.Size(74, 20)
        Me.tsRefresh.Text = "Refresh"
        Me.tsRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'colEventID
        '
        Me.colEventID.HeaderText = "Event ID"
        Me.colEventID.Name = "colEventID"
        Me.colEventID.ReadOnly = True
        Me.colEventID.Visible = False
        Me.colEventID.Width = 55
        '
        'colDate
        '
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        Me.colDate.Width = 55
        '
        'colEventType
        '
        Me.colEventType.HeaderText = "Event Type"
        Me.colEventType.Name = "colEventType"
        Me.colEventType.ReadOnly = True
        Me.colEventType.Width = 87
        '
        'colLaserState
        '
        Me.colLaserState.HeaderText = "Laser State"
        Me.colLaserState.Name = "colLaserState"
        Me.colLaserState.ReadOnly = True
        Me.colLaserState.Width = 86
        '
        'colAnalog
        '
        Me.colAnalog.HeaderText = "Analogue Value"
        Me.colAnalog.Name = "colAnalog"
        Me.colAnalog.ReadOnly = True
        Me.colAnalog.Width = 107
        '
        'frmEventLogs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmEventLogs"
        Me.Text = "frmEventLogs"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgLogs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dgLogs As System.Windows.Forms.DataGridView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tsSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsProgBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tsCancelUpdate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents colEventID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEventType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLaserState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAnalog As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
