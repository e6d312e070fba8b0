<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPierceDetect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPierceDetect))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblPDThreshold = New System.Windows.Forms.Label()
        Me.lblPDSampleTime = New System.Windows.Forms.Label()
        Me.lblPDTimeoutPeriod = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tmrPierceDetectRead = New System.Windows.Forms.Timer(Me.components)
        Me.btnSetPierceDetect = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.udPDThreshold = New System.Windows.Forms.NumericUpDown()
        Me.udPDSampleTime = New System.Windows.Forms.NumericUpDown()
        Me.udPDTimeoutPeriod = New System.Windows.Forms.NumericUpDown()
        Me.tmrUpdateSetValues = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.udPDThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPDSampleTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPDTimeoutPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Pierce Detect Threshold"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Sample Time (ms)"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Timeout Period (ms)"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(131, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Set"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(331, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Read"
        '
        'lblPDThreshold
        '
        Me.lblPDThreshold.AutoSize = True
        Me.lblPDThreshold.BackColor = System.Drawing.Color.White
        Me.lblPDThreshold.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPDThreshold.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPDThreshold.Location = New System.Drawing.Point(5, 3)
        Me.lblPDThreshold.Margin = New System.Windows.Forms.Padding(5, 3, 5, 7)
        Me.lblPDThreshold.Name = "lblPDThreshold"
        Me.lblPDThreshold.Size = New System.Drawing.Size(87, 21)
        Me.lblPDThreshold.TabIndex = 5
        Me.lblPDThreshold.Text = "99.9"
        Me.lblPDThreshold.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPDSampleTime
        '
        Me.lblPDSampleTime.AutoSize = True
        Me.lblPDSampleTime.BackColor = System.Drawing.Color.White
        Me.lblPDSampleTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPDSampleTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPDSampleTime.Location = New System.Drawing.Point(5, 3)
        Me.lblPDSampleTime.Margin = New System.Windows.Forms.Padding(5, 3, 5, 7)
        Me.lblPDSampleTime.Name = "lblPDSampleTime"
        Me.lblPDSampleTime.Size = New System.Drawing.Size(87, 21)
        Me.lblPDSampleTime.TabIndex = 6
        Me.lblPDSampleTime.Text = "500"
        Me.lblPDSampleTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPDTimeoutPeriod
        '
        Me.lblPDTimeoutPeriod.AutoSize = True
        Me.lblPDTimeoutPeriod.BackColor = System.Drawing.Color.White
        Me.lblPDTimeoutPeriod.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPDTimeoutPeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPDTimeoutPeriod.Location = New System.Drawing.Point(5, 3)
        Me.lblPDTimeoutPeriod.Margin = New System.Windows.Forms.Padding(5, 3, 5, 7)
        Me.lblPDTimeoutPeriod.Name = "lblPDTimeoutPeriod"
        Me.lblPDTimeoutPeriod.Size = New System.Drawing.Size(87, 21)
        Me.lblPDTimeoutPeriod.TabIndex = 7
        Me.lblPDTimeoutPeriod.Text = "60000"
        Me.lblPDTimeoutPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(100, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "%"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(100, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "(ms)"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(100, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "(ms)"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(100, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "(ms)"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(100, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "(ms)"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(100, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "%"
        '
        'tmrPierceDetectRead
        '
        '
        'btnSetPierceDetect
        '
        Me.btnSetPierceDetect.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSetPierceDetect.Location = New System.Drawing.Point(131, 175)
        Me.btnSetPierceDetect.Name = "btnSetPierceDetect"
        Me.btnSetPierceDetect.Size = New System.Drawing.Size(94, 25)
        Me.btnSetPierceDetect.TabIndex = 17
        Me.btnSetPierceDetect.Text = "Set"
        Me.btnSetPierceDetect.UseVisualStyleBackColor = True
        '
        'udPDThreshold
        '
        Me.udPDThreshold.AutoSize = True
        Me.udPDThreshold.DecimalPlaces = 1
        Me.udPDThreshold.Dock = System.Windows.Forms.DockStyle.Fill
        Me.udPDThreshold.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udPDThreshold.Location = New System.Drawing.Point(3, 3)
        Me.udPDThreshold.Name = "udPDThreshold"
        Me.udPDThreshold.Size = New System.Drawing.Size(91, 20)
        Me.udPDThreshold.TabIndex = 18
        Me.udPDThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.udPDThreshold, "MIN = 0, MAX = 100 in 0.1% increments")
        Me.udPDThreshold.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'udPDSampleTime
        '
        Me.udPDSampleTime.AutoSize = True
        Me.udPDSampleTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.udPDSampleTime.Location = New System.Drawing.Point(3, 3)
        Me.udPDSampleTime.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.udPDSampleTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPDSampleTime.Name = "udPDSampleTime"
        Me.udPDSampleTime.Size = New System.Drawing.Size(91, 20)
        Me.udPDSampleTime.TabIndex = 19
        Me.udPDSampleTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.udPDSampleTime, "MIN = 1, MAX = 500")
        Me.udPDSampleTime.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'udPDTimeoutPeriod
        '
        Me.udPDTimeoutPeriod.AutoSize = True
        Me.udPDTimeoutPeriod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.udPDTimeoutPeriod.Location = New System.Drawing.Point(3, 3)
        Me.udPDTimeoutPeriod.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.udPDTimeoutPeriod.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPDTimeoutPeriod.Name = "udPDTimeoutPeriod"
        Me.udPDTimeoutPeriod.Size = New System.Drawing.Size(91, 20)
        Me.udPDTimeoutPeriod.TabIndex = 20
        Me.udPDTimeoutPeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.udPDTimeoutPeriod, "MIN = 1, MAX = 60000")
        Me.udPDTimeoutPeriod.Value = New Decimal(New Integer() {60000, 0, 0, 0})
        '
        'tmrUpdateSetValues
        '
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel7, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel6, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSetPierceDetect, 1, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(24, 30)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(529, 215)
        Me.TableLayoutPanel1.TabIndex = 21
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.udPDThreshold, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(131, 53)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(194, 31)
        Me.TableLayoutPanel2.TabIndex = 18
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.lblPDThreshold, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label9, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(331, 53)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(195, 31)
        Me.TableLayoutPanel3.TabIndex = 19
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.udPDSampleTime, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label7, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(131, 90)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(194, 31)
        Me.TableLayoutPanel4.TabIndex = 19
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.lblPDSampleTime, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label10, 1, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(331, 90)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(195, 31)
        Me.TableLayoutPanel5.TabIndex = 19
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.udPDTimeoutPeriod, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label6, 1, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(131, 127)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(194, 31)
        Me.TableLayoutPanel6.TabIndex = 19
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.lblPDTimeoutPeriod, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label11, 1, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(331, 127)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(195, 31)
        Me.TableLayoutPanel7.TabIndex = 19
        '
        'frmPierceDetect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(573, 271)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPierceDetect"
        Me.Text = "Pierce Detect"
        CType(Me.udPDThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPDSampleTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPDTimeoutPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblPDThreshold As System.Windows.Forms.Label
    Friend WithEvents lblPDSampleTime As System.Windows.Forms.Label
    Friend WithEvents lblPDTimeoutPeriod As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tmrPierceDetectRead As System.Windows.Forms.Timer
    Friend WithEvents btnSetPierceDetect As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents udPDThreshold As System.Windows.Forms.NumericUpDown
    Friend WithEvents udPDSampleTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents udPDTimeoutPeriod As System.Windows.Forms.NumericUpDown
    Friend WithEvents tmrUpdateSetValues As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
End Class
