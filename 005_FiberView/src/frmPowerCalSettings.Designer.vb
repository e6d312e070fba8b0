<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPowerCalSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPowerCalSettings))
        Me.tbl = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPowerMonGain = New System.Windows.Forms.Label()
        Me.lblPowerMonOffset = New System.Windows.Forms.Label()
        Me.lblUpdate = New System.Windows.Forms.Label()
        Me.lblPowerMonGainValue = New System.Windows.Forms.Label()
        Me.lblPowerMonOffsetValue = New System.Windows.Forms.Label()
        Me.udPowerMonGain = New System.Windows.Forms.NumericUpDown()
        Me.udPowerMonOffset = New System.Windows.Forms.NumericUpDown()
        Me.udPowerCalFactor = New System.Windows.Forms.NumericUpDown()
        Me.udPowerCalOffset = New System.Windows.Forms.NumericUpDown()
        Me.lblPowerCalOffset = New System.Windows.Forms.Label()
        Me.lblPowerCalFactorVal = New System.Windows.Forms.Label()
        Me.lblPowerCalOffsetVal = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnSetPowerCalFactor = New System.Windows.Forms.Button()
        Me.btnSetPowerCalOffset = New System.Windows.Forms.Button()
        Me.btnSetPowerMonitors = New System.Windows.Forms.Button()
        Me.btnSetPowerMonitors2 = New System.Windows.Forms.Button()
        Me.picPowerCalFac = New System.Windows.Forms.PictureBox()
        Me.picPowerCalOff = New System.Windows.Forms.PictureBox()
        Me.lblPowerCalFactor = New System.Windows.Forms.Label()
        Me.picPowerMonOff = New System.Windows.Forms.PictureBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.tmrUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.tmrHasUnlockCodeExpired = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbl.SuspendLayout()
        CType(Me.udPowerMonGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPowerMonOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPowerCalFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPowerCalOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPowerCalFac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPowerCalOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPowerMonOff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbl
        '
        Me.tbl.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.tbl.AutoSize = True
        Me.tbl.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tbl.ColumnCount = 8
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tbl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tbl.Controls.Add(Me.Label1, 2, 0)
        Me.tbl.Controls.Add(Me.Label2, 4, 0)
        Me.tbl.Controls.Add(Me.Label3, 3, 0)
        Me.tbl.Controls.Add(Me.lblPowerMonGain, 2, 2)
        Me.tbl.Controls.Add(Me.lblPowerMonOffset, 2, 3)
        Me.tbl.Controls.Add(Me.lblUpdate, 6, 0)
        Me.tbl.Controls.Add(Me.lblPowerMonGainValue, 3, 2)
        Me.tbl.Controls.Add(Me.lblPowerMonOffsetValue, 3, 3)
        Me.tbl.Controls.Add(Me.udPowerMonGain, 4, 2)
        Me.tbl.Controls.Add(Me.udPowerMonOffset, 4, 3)
        Me.tbl.Controls.Add(Me.udPowerCalFactor, 4, 6)
        Me.tbl.Controls.Add(Me.udPowerCalOffset, 4, 7)
        Me.tbl.Controls.Add(Me.lblPowerCalOffset, 2, 7)
        Me.tbl.Controls.Add(Me.lblPowerCalFactorVal, 3, 6)
        Me.tbl.Controls.Add(Me.lblPowerCalOffsetVal, 3, 7)
        Me.tbl.Controls.Add(Me.Label4, 5, 6)
        Me.tbl.Controls.Add(Me.Label5, 5, 7)
        Me.tbl.Controls.Add(Me.btnSetPowerCalFactor, 6, 6)
        Me.tbl.Controls.Add(Me.btnSetPowerCalOffset, 6, 7)
        Me.tbl.Controls.Add(Me.btnSetPowerMonitors, 6, 3)
        Me.tbl.Controls.Add(Me.btnSetPowerMonitors2, 6, 2)
        Me.tbl.Controls.Add(Me.picPowerCalFac, 0, 6)
        Me.tbl.Controls.Add(Me.picPowerCalOff, 0, 7)
        Me.tbl.Controls.Add(Me.lblPowerCalFactor, 2, 6)
        Me.tbl.Controls.Add(Me.picPowerMonOff, 0, 3)
        Me.tbl.Controls.Add(Me.btnRefresh, 7, 0)
        Me.tbl.Location = New System.Drawing.Point(3, 3)
        Me.tbl.Name = "tbl"
        Me.tbl.RowCount = 9
        Me.tbl.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tbl.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tbl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tbl.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tbl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.tbl.Size = New System.Drawing.Size(540, 263)
        Me.tbl.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(57, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 20, 0, 10)
        Me.Label1.Size = New System.Drawing.Size(54, 43)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Property"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(293, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 20, 0, 10)
        Me.Label2.Size = New System.Drawing.Size(67, 43)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "New value"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(185, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 20, 0, 10)
        Me.Label3.Size = New System.Drawing.Size(72, 43)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Read value"
        '
        'lblPowerMonGain
        '
        Me.lblPowerMonGain.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPowerMonGain.AutoSize = True
        Me.lblPowerMonGain.Location = New System.Drawing.Point(57, 74)
        Me.lblPowerMonGain.Name = "lblPowerMonGain"
        Me.lblPowerMonGain.Size = New System.Drawing.Size(100, 13)
        Me.lblPowerMonGain.TabIndex = 2
        Me.lblPowerMonGain.Text = "Power Monitor Gain"
        '
        'lblPowerMonOffset
        '
        Me.lblPowerMonOffset.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPowerMonOffset.AutoSize = True
        Me.lblPowerMonOffset.Location = New System.Drawing.Point(57, 109)
        Me.lblPowerMonOffset.Name = "lblPowerMonOffset"
        Me.lblPowerMonOffset.Size = New System.Drawing.Size(106, 13)
        Me.lblPowerMonOffset.TabIndex = 5
        Me.lblPowerMonOffset.Text = "Power Monitor Offset"
        '
        'lblUpdate
        '
        Me.lblUpdate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblUpdate.AutoSize = True
        Me.lblUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdate.Location = New System.Drawing.Point(422, 0)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Padding = New System.Windows.Forms.Padding(0, 20, 0, 10)
        Me.lblUpdate.Size = New System.Drawing.Size(48, 43)
        Me.lblUpdate.TabIndex = 8
        Me.lblUpdate.Text = "Update"
        '
        'lblPowerMonGainValue
        '
        Me.lblPowerMonGainValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPowerMonGainValue.AutoSize = True
        Me.lblPowerMonGainValue.Location = New System.Drawing.Point(185, 74)
        Me.lblPowerMonGainValue.Name = "lblPowerMonGainValue"
        Me.lblPowerMonGainValue.Size = New System.Drawing.Size(13, 13)
        Me.lblPowerMonGainValue.TabIndex = 10
        Me.lblPowerMonGainValue.Text = "0"
        '
        'lblPowerMonOffsetValue
        '
        Me.lblPowerMonOffsetValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPowerMonOffsetValue.AutoSize = True
        Me.lblPowerMonOffsetValue.Location = New System.Drawing.Point(185, 109)
        Me.lblPowerMonOffsetValue.Name = "lblPowerMonOffsetValue"
        Me.lblPowerMonOffsetValue.Size = New System.Drawing.Size(13, 13)
        Me.lblPowerMonOffsetValue.TabIndex = 11
        Me.lblPowerMonOffsetValue.Text = "0"
        '
        'udPowerMonGain
        '
        Me.udPowerMonGain.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.udPowerMonGain.Location = New System.Drawing.Point(293, 70)
        Me.udPowerMonGain.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.udPowerMonGain.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udPowerMonGain.Name = "udPowerMonGain"
        Me.udPowerMonGain.Size = New System.Drawing.Size(102, 20)
        Me.udPowerMonGain.TabIndex = 12
        Me.udPowerMonGain.Tag = "0"
        Me.udPowerMonGain.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udPowerMonOffset
        '
        Me.udPowerMonOffset.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.udPowerMonOffset.Location = New System.Drawing.Point(293, 105)
        Me.udPowerMonOffset.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udPowerMonOffset.Name = "udPowerMonOffset"
        Me.udPowerMonOffset.Size = New System.Drawing.Size(102, 20)
        Me.udPowerMonOffset.TabIndex = 13
        Me.udPowerMonOffset.Tag = "0"
        '
        'udPowerCalFactor
        '
        Me.udPowerCalFactor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.udPowerCalFactor.DecimalPlaces = 1
        Me.udPowerCalFactor.Location = New System.Drawing.Point(293, 179)
        Me.udPowerCalFactor.Name = "udPowerCalFactor"
        Me.udPowerCalFactor.Size = New System.Drawing.Size(102, 20)
        Me.udPowerCalFactor.TabIndex = 15
        Me.udPowerCalFactor.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'udPowerCalOffset
        '
        Me.udPowerCalOffset.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.udPowerCalOffset.DecimalPlaces = 1
        Me.udPowerCalOffset.Location = New System.Drawing.Point(293, 212)
        Me.udPowerCalOffset.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udPowerCalOffset.Name = "udPowerCalOffset"
        Me.udPowerCalOffset.Size = New System.Drawing.Size(102, 20)
        Me.udPowerCalOffset.TabIndex = 16
        '
        'lblPowerCalOffset
        '
        Me.lblPowerCalOffset.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPowerCalOffset.AutoSize = True
        Me.lblPowerCalOffset.Location = New System.Drawing.Point(57, 216)
        Me.lblPowerCalOffset.Name = "lblPowerCalOffset"
        Me.lblPowerCalOffset.Size = New System.Drawing.Size(120, 13)
        Me.lblPowerCalOffset.TabIndex = 18
        Me.lblPowerCalOffset.Text = "Power Calibration Offset"
        '
        'lblPowerCalFactorVal
        '
        Me.lblPowerCalFactorVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPowerCalFactorVal.AutoSize = True
        Me.lblPowerCalFactorVal.Location = New System.Drawing.Point(185, 183)
        Me.lblPowerCalFactorVal.Name = "lblPowerCalFactorVal"
        Me.lblPowerCalFactorVal.Size = New System.Drawing.Size(13, 13)
        Me.lblPowerCalFactorVal.TabIndex = 19
        Me.lblPowerCalFactorVal.Text = "0"
        '
        'lblPowerCalOffsetVal
        '
        Me.lblPowerCalOffsetVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPowerCalOffsetVal.AutoSize = True
        Me.lblPowerCalOffsetVal.Location = New System.Drawing.Point(185, 216)
        Me.lblPowerCalOffsetVal.Name = "lblPowerCalOffsetVal"
        Me.lblPowerCalOffsetVal.Size = New System.Drawing.Size(13, 13)
        Me.lblPowerCalOffsetVal.TabIndex = 20
        Me.lblPowerCalOffsetVal.Text = "0"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(401, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "%"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(401, 216)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "%"
        '
        'btnSetPowerCalFactor
        '
        Me.btnSetPowerCalFactor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSetPowerCalFactor.Location = New System.Drawing.Point(425, 179)
        Me.btnSetPowerCalFactor.Margin = New System.Windows.Forms.Padding(6)
        Me.btnSetPowerCalFactor.Name = "btnSetPowerCalFactor"
        Me.btnSetPowerCalFactor.Size = New System.Drawing.Size(75, 21)
        Me.btnSetPowerCalFactor.TabIndex = 14
        Me.btnSetPowerCalFactor.Text = "Set"
        Me.btnSetPowerCalFactor.UseVisualStyleBackColor = True
        '
        'btnSetPowerCalOffset
        '
        Me.btnSetPowerCalOffset.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSetPowerCalOffset.Location = New System.Drawing.Point(425, 212)
        Me.btnSetPowerCalOffset.Margin = New System.Windows.Forms.Padding(6)
        Me.btnSetPowerCalOffset.Name = "btnSetPowerCalOffset"
        Me.btnSetPowerCalOffset.Size = New System.Drawing.Size(75, 21)
        Me.btnSetPowerCalOffset.TabIndex = 23
        Me.btnSetPowerCalOffset.Text = "Set"
        Me.btnSetPowerCalOffset.UseVisualStyleBackColor = True
        '
        'btnSetPowerMonitors
        '
        Me.btnSetPowerMonitors.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSetPowerMonitors.Location = New System.Drawing.Point(425, 104)
        Me.btnSetPowerMonitors.Margin = New System.Windows.Forms.Padding(6)
        Me.btnSetPowerMonitors.Name = "btnSetPowerMonitors"
        Me.btnSetPowerMonitors.Size = New System.Drawing.Size(75, 23)
        Me.btnSetPowerMonitors.TabIndex = 4
        Me.btnSetPowerMonitors.TabStop = False
        Me.btnSetPowerMonitors.Text = "Set"
        Me.btnSetPowerMonitors.UseVisualStyleBackColor = True
        '
        'btnSetPowerMonitors2
        '
        Me.btnSetPowerMonitors2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSetPowerMonitors2.Location = New System.Drawing.Point(425, 69)
        Me.btnSetPowerMonitors2.Margin = New System.Windows.Forms.Padding(6)
        Me.btnSetPowerMonitors2.Name = "btnSetPowerMonitors2"
        Me.btnSetPowerMonitors2.Size = New System.Drawing.Size(75, 23)
        Me.btnSetPowerMonitors2.TabIndex = 30
        Me.btnSetPowerMonitors2.Text = "Set"
        Me.btnSetPowerMonitors2.UseVisualStyleBackColor = True
        '
        'picPowerCalFac
        '
        Me.picPowerCalFac.Image = My.Resources.Resources.lock_closed
        Me.picPowerCalFac.Location = New System.Drawing.Point(3, 176)
        Me.picPowerCalFac.Name = "picPowerCalFac"
        Me.picPowerCalFac.Padding = New System.Windows.Forms.Padding(20, 0, 0, 3)
        Me.picPowerCalFac.Size = New System.Drawing.Size(48, 24)
        Me.picPowerCalFac.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPowerCalFac.TabIndex = 26
        Me.picPowerCalFac.TabStop = False
        '
        'picPowerCalOff
        '
        Me.picPowerCalOff.Image = My.Resources.Resources.lock_closed
        Me.picPowerCalOff.Location = New System.Drawing.Point(3, 209)
        Me.picPowerCalOff.Name = "picPowerCalOff"
        Me.picPowerCalOff.Padding = New System.Windows.Forms.Padding(20, 0, 0, 3)
        Me.picPowerCalOff.Size = New System.Drawing.Size(48, 24)
        Me.picPowerCalOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPowerCalOff.TabIndex = 27
        Me.picPowerCalOff.TabStop = False
        '
        'lblPowerCalFactor
        '
        Me.lblPowerCalFactor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPowerCalFactor.AutoSize = True
        Me.lblPowerCalFactor.Location = New System.Drawing.Point(57, 183)
        Me.lblPowerCalFactor.Name = "lblPowerCalFactor"
        Me.lblPowerCalFactor.Size = New System.Drawing.Size(122, 13)
        Me.lblPowerCalFactor.TabIndex = 17
        Me.lblPowerCalFactor.Text = "Power Calibration Factor"
        '
        'picPowerMonOff
        '
        Me.picPowerMonOff.Image = My.Resources.Resources.lock_closed
        Me.picPowerMonOff.Location = New System.Drawing.Point(3, 101)
        Me.picPowerMonOff.Name = "picPowerMonOff"
        Me.picPowerMonOff.Padding = New System.Windows.Forms.Padding(20, 0, 0, 3)
        Me.picPowerMonOff.Size = New System.Drawing.Size(48, 24)
        Me.picPowerMonOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPowerMonOff.TabIndex = 28
        Me.picPowerMonOff.TabStop = False
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnRefresh.AutoSize = True
        Me.btnRefresh.Image = My.Resources.Resources.reload_22_222
        Me.btnRefresh.Location = New System.Drawing.Point(509, 7)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(28, 28)
        Me.btnRefresh.TabIndex = 31
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'tmrUpdate
        '
        Me.tmrUpdate.Interval = 500
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.tbl, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(590, 269)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'tmrHasUnlockCodeExpired
        '
        Me.tmrHasUnlockCodeExpired.Interval = 250
        '
        'frmPowerCalSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(590, 269)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPowerCalSettings"
        Me.Text = "Power Calibration Settings"
        Me.tbl.ResumeLayout(False)
        Me.tbl.PerformLayout()
        CType(Me.udPowerMonGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPowerMonOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPowerCalFactor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPowerCalOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPowerCalFac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPowerCalOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPowerMonOff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPowerMonGain As System.Windows.Forms.Label
    Friend WithEvents btnSetPowerMonitors As System.Windows.Forms.Button
    Friend WithEvents lblPowerMonOffset As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPowerMonGainValue As System.Windows.Forms.Label
    Friend WithEvents lblPowerMonOffsetValue As System.Windows.Forms.Label
    Friend WithEvents udPowerMonGain As System.Windows.Forms.NumericUpDown
    Friend WithEvents udPowerMonOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents tmrUpdate As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tmrHasUnlockCodeExpired As System.Windows.Forms.Timer
    Friend WithEvents btnSetPowerCalFactor As System.Windows.Forms.Button
    Friend WithEvents udPowerCalFactor As System.Windows.Forms.NumericUpDown
    Friend WithEvents udPowerCalOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPowerCalFactor As System.Windows.Forms.Label
    Friend WithEvents lblPowerCalOffset As System.Windows.Forms.Label
    Friend WithEvents lblPowerCalFactorVal As System.Windows.Forms.Label
    Friend WithEvents lblPowerCalOffsetVal As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnSetPowerCalOffset As System.Windows.Forms.Button
    Friend WithEvents picPowerCalFac As System.Windows.Forms.PictureBox
    Friend WithEvents picPowerCalOff As System.Windows.Forms.PictureBox
    Friend WithEvents picPowerMonOff As System.Windows.Forms.PictureBox
    Friend WithEvents btnSetPowerMonitors2 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
End Class
