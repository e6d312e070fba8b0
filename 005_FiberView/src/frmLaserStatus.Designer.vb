<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLaserStatus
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLaserStatus))
        Me.rtbAlarmHistory = New System.Windows.Forms.RichTextBox()
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrFreezeHistoryUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.panelMenuLaserInfo = New System.Windows.Forms.Panel()
        Me.laserItemsFittedDataGrd = New System.Windows.Forms.DataGridView()
        Me.laserProperty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.laserPropertyFitted = New System.Windows.Forms.DataGridViewImageColumn()
        Me.propertyValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.saveToTextFileBtn = New System.Windows.Forms.Button()
        Me.readLaserInfoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lbllaserInfo = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.panelMenuLaserInfo.SuspendLayout()
        CType(Me.laserItemsFittedDataGrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rtbAlarmHistory
        '
        Me.rtbAlarmHistory.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.rtbAlarmHistory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbAlarmHistory.BulletIndent = 1
        Me.rtbAlarmHistory.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtbAlarmHistory.DetectUrls = False
        Me.rtbAlarmHistory.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbAlarmHistory.Location = New System.Drawing.Point(12, 45)
        Me.rtbAlarmHistory.MaxLength = 0
        Me.rtbAlarmHistory.Name = "rtbAlarmHistory"
        Me.rtbAlarmHistory.ReadOnly = True
        Me.rtbAlarmHistory.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbAlarmHistory.Size = New System.Drawing.Size(356, 395)
        Me.rtbAlarmHistory.TabIndex = 28
        Me.rtbAlarmHistory.Text = ""
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 250
        '
        'tmrFreezeHistoryUpdate
        '
        Me.tmrFreezeHistoryUpdate.Interval = 10000
        '
        'panelMenuLaserInfo
        '
        Me.panelMenuLaserInfo.AutoSize = True
        Me.panelMenuLaserInfo.BackColor = System.Drawing.SystemColors.Control
        Me.panelMenuLaserInfo.Controls.Add(Me.laserItemsFittedDataGrd)
        Me.panelMenuLaserInfo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.panelMenuLaserInfo.Location = New System.Drawing.Point(374, 45)
        Me.panelMenuLaserInfo.Name = "panelMenuLaserInfo"
        Me.panelMenuLaserInfo.Size = New System.Drawing.Size(448, 398)
        Me.panelMenuLaserInfo.TabIndex = 30
        Me.panelMenuLaserInfo.Tag = "-1"
        '
        'laserItemsFittedDataGrd
        '
        Me.laserItemsFittedDataGrd.AllowUserToAddRows = False
        Me.laserItemsFittedDataGrd.AllowUserToDeleteRows = False
        Me.laserItemsFittedDataGrd.AllowUserToResizeColumns = False
        Me.laserItemsFittedDataGrd.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.SteelBlue
        Me.laserItemsFittedDataGrd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.laserItemsFittedDataGrd.BackgroundColor = System.Drawing.SystemColors.Control
        Me.laserItemsFittedDataGrd.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.laserItemsFittedDataGrd.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.laserItemsFittedDataGrd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.laserItemsFittedDataGrd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.laserItemsFittedDataGrd.ColumnHeadersVisible = False
        Me.laserItemsFittedDataGrd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.laserProperty, Me.laserPropertyFitted, Me.propertyValue})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.laserItemsFittedDataGrd.DefaultCellStyle = DataGridViewCellStyle6
        Me.laserItemsFittedDataGrd.EnableHeadersVisualStyles = False
        Me.laserItemsFittedDataGrd.GridColor = System.Drawing.SystemColors.ControlLightLight
        Me.laserItemsFittedDataGrd.Location = New System.Drawing.Point(3, 3)
        Me.laserItemsFittedDataGrd.MultiSelect = False
        Me.laserItemsFittedDataGrd.Name = "laserItemsFittedDataGrd"
        Me.laserItemsFittedDataGrd.ReadOnly = True
        Me.laserItemsFittedDataGrd.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.laserItemsFittedDataGrd.RowHeadersVisible = False
        Me.laserItemsFittedDataGrd.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.SteelBlue
        Me.laserItemsFittedDataGrd.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.laserItemsFittedDataGrd.ShowCellErrors = False
        Me.laserItemsFittedDataGrd.ShowCellToolTips = False
        Me.laserItemsFittedDataGrd.ShowEditingIcon = False
        Me.laserItemsFittedDataGrd.ShowRowErrors = False
        Me.laserItemsFittedDataGrd.Size = New System.Drawing.Size(442, 392)
        Me.laserItemsFittedDataGrd.TabIndex = 105
        '
        'laserProperty
        '
        Me.laserProperty.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.laserProperty.HeaderText = ""
        Me.laserProperty.Name = "laserProperty"
        Me.laserProperty.ReadOnly = True
        '
        'laserPropertyFitted
        '
        Me.laserPropertyFitted.HeaderText = ""
        Me.laserPropertyFitted.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.laserPropertyFitted.MinimumWidth = 50
        Me.laserPropertyFitted.Name = "laserPropertyFitted"
        Me.laserPropertyFitted.ReadOnly = True
        Me.laserPropertyFitted.Width = 50
        '
        'propertyValue
        '
        Me.propertyValue.HeaderText = "value"
        Me.propertyValue.Name = "propertyValue"
        Me.propertyValue.ReadOnly = True
        Me.propertyValue.Width = 200
        '
        'saveToTextFileBtn
        '
        Me.saveToTextFileBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.saveToTextFileBtn.ForeColor = System.Drawing.Color.SteelBlue
        Me.saveToTextFileBtn.Location = New System.Drawing.Point(655, 20)
        Me.saveToTextFileBtn.Name = "saveToTextFileBtn"
        Me.saveToTextFileBtn.Size = New System.Drawing.Size(164, 23)
        Me.saveToTextFileBtn.TabIndex = 106
        Me.saveToTextFileBtn.Text = "Save To Text File..."
        Me.saveToTextFileBtn.UseVisualStyleBackColor = True
        '
        'readLaserInfoTimer
        '
        Me.readLaserInfoTimer.Interval = 1000
        '
        'lbllaserInfo
        '
        Me.lbllaserInfo.AutoSize = True
        Me.lbllaserInfo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lbllaserInfo.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbllaserInfo.Location = New System.Drawing.Point(418, 22)
        Me.lbllaserInfo.Name = "lbllaserInfo"
        Me.lbllaserInfo.Size = New System.Drawing.Size(100, 15)
        Me.lbllaserInfo.TabIndex = 155
        Me.lbllaserInfo.Text = "Laser Information"
        '
        'btnRefresh
        '
        Me.btnRefresh.AutoSize = True
        Me.btnRefresh.Image = My.Resources.Resources.reload_22_222
        Me.btnRefresh.Location = New System.Drawing.Point(383, 15)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(29, 28)
        Me.btnRefresh.TabIndex = 156
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'frmLaserStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(842, 466)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.saveToTextFileBtn)
        Me.Controls.Add(Me.lbllaserInfo)
        Me.Controls.Add(Me.panelMenuLaserInfo)
        Me.Controls.Add(Me.rtbAlarmHistory)
        Me.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLaserStatus"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Laser Status"
        Me.panelMenuLaserInfo.ResumeLayout(False)
        CType(Me.laserItemsFittedDataGrd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rtbAlarmHistory As System.Windows.Forms.RichTextBox
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents tmrFreezeHistoryUpdate As System.Windows.Forms.Timer
    Friend WithEvents panelMenuLaserInfo As System.Windows.Forms.Panel
    Friend WithEvents laserItemsFittedDataGrd As System.Windows.Forms.DataGridView
    Friend WithEvents saveToTextFileBtn As System.Windows.Forms.Button
    Friend WithEvents readLaserInfoTimer As System.Windows.Forms.Timer
    Friend WithEvents lbllaserInfo As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents laserProperty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents laserPropertyFitted As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents propertyValue As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
