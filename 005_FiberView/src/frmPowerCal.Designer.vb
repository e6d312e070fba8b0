<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPowerCal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPowerCal))
        Me.tblPowerCal = New System.Windows.Forms.TableLayoutPanel()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.tblCalibration = New System.Windows.Forms.TableLayoutPanel()
        Me.udWarmTime = New System.Windows.Forms.NumericUpDown()
        Me.lblWarmUp = New System.Windows.Forms.Label()
        Me.upInc = New System.Windows.Forms.NumericUpDown()
        Me.lblCurrentFactor = New System.Windows.Forms.Label()
        Me.lblCalInc = New System.Windows.Forms.Label()
        Me.lblCurrentFactorlbl = New System.Windows.Forms.Label()
        Me.tblStartStop = New System.Windows.Forms.TableLayoutPanel()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.lblCalStatus = New System.Windows.Forms.Label()
        Me.lblOnWarn = New System.Windows.Forms.Label()
        Me.chbxWarning = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnUnlockPowerCal = New System.Windows.Forms.Button()
        Me.picLock = New System.Windows.Forms.PictureBox()
        Me.tmrState = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrCheckUnlockExpiry = New System.Windows.Forms.Timer(Me.components)
        Me.tblPowerCal.SuspendLayout()
        Me.tblCalibration.SuspendLayout()
        CType(Me.udWarmTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upInc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tblStartStop.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tblPowerCal
        '
        Me.tblPowerCal.AutoScroll = True
        Me.tblPowerCal.BackColor = System.Drawing.SystemColors.Control
        Me.tblPowerCal.ColumnCount = 1
        Me.tblPowerCal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblPowerCal.Controls.Add(Me.lblWarning, 0, 4)
        Me.tblPowerCal.Controls.Add(Me.lblInfo, 0, 7)
        Me.tblPowerCal.Controls.Add(Me.tblCalibration, 0, 8)
        Me.tblPowerCal.Controls.Add(Me.tblStartStop, 0, 9)
        Me.tblPowerCal.Controls.Add(Me.lblOnWarn, 0, 10)
        Me.tblPowerCal.Controls.Add(Me.chbxWarning, 0, 5)
        Me.tblPowerCal.Controls.Add(Me.TableLayoutPanel1, 0, 2)
        Me.tblPowerCal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblPowerCal.Location = New System.Drawing.Point(0, 0)
        Me.tblPowerCal.Name = "tblPowerCal"
        Me.tblPowerCal.Padding = New System.Windows.Forms.Padding(20, 0, 20, 20)
        Me.tblPowerCal.RowCount = 11
        Me.tblPowerCal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblPowerCal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tblPowerCal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblPowerCal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblPowerCal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblPowerCal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblPowerCal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblPowerCal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblPowerCal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblPowerCal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblPowerCal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblPowerCal.Size = New System.Drawing.Size(671, 451)
        Me.tblPowerCal.TabIndex = 0
        '
        'lblWarning
        '
        Me.lblWarning.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblWarning.AutoSize = True
        Me.lblWarning.Location = New System.Drawing.Point(23, 65)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.lblWarning.Size = New System.Drawing.Size(379, 33)
        Me.lblWarning.TabIndex = 0
        Me.lblWarning.Text = "The laser will be turned on using maximum power during the calibration routine. "
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(23, 141)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.lblInfo.Size = New System.Drawing.Size(359, 33)
        Me.lblInfo.TabIndex = 6
        Me.lblInfo.Text = "The calibration can take a few minutes. Press the Start button when ready."
        '
        'tblCalibration
        '
        Me.tblCalibration.ColumnCount = 4
        Me.tblCalibration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblCalibration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblCalibration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 199.0!))
        Me.tblCalibration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblCalibration.Controls.Add(Me.udWarmTime, 1, 0)
        Me.tblCalibration.Controls.Add(Me.lblWarmUp, 0, 0)
        Me.tblCalibration.Controls.Add(Me.upInc, 3, 0)
        Me.tblCalibration.Controls.Add(Me.lblCurrentFactor, 3, 1)
        Me.tblCalibration.Controls.Add(Me.lblCalInc, 2, 0)
        Me.tblCalibration.Controls.Add(Me.lblCurrentFactorlbl, 2, 1)
        Me.tblCalibration.Location = New System.Drawing.Point(23, 177)
        Me.tblCalibration.Name = "tblCalibration"
        Me.tblCalibration.RowCount = 2
        Me.tblCalibration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblCalibration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblCalibration.Size = New System.Drawing.Size(622, 86)
        Me.tblCalibration.TabIndex = 7
        '
        'udWarmTime
        '
        Me.udWarmTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.udWarmTime.Location = New System.Drawing.Point(152, 11)
        Me.udWarmTime.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udWarmTime.Name = "udWarmTime"
        Me.udWarmTime.Size = New System.Drawing.Size(70, 20)
        Me.udWarmTime.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.udWarmTime, "Min = 0, Max = 10")
        Me.udWarmTime.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'lblWarmUp
        '
        Me.lblWarmUp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblWarmUp.AutoSize = True
        Me.lblWarmUp.Location = New System.Drawing.Point(3, 5)
        Me.lblWarmUp.Name = "lblWarmUp"
        Me.lblWarmUp.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.lblWarmUp.Size = New System.Drawing.Size(143, 33)
        Me.lblWarmUp.TabIndex = 1
        Me.lblWarmUp.Text = "Laser warm up time (minutes)"
        '
        'upInc
        '
        Me.upInc.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.upInc.Location = New System.Drawing.Point(427, 11)
        Me.upInc.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.upInc.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.upInc.Name = "upInc"
        Me.upInc.Size = New System.Drawing.Size(69, 20)
        Me.upInc.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.upInc, "Min = 1, Max = 10")
        Me.upInc.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblCurrentFactor
        '
        Me.lblCurrentFactor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCurrentFactor.AutoSize = True
        Me.lblCurrentFactor.Location = New System.Drawing.Point(427, 58)
        Me.lblCurrentFactor.Name = "lblCurrentFactor"
        Me.lblCurrentFactor.Size = New System.Drawing.Size(13, 13)
        Me.lblCurrentFactor.TabIndex = 2
        Me.lblCurrentFactor.Text = "0"
        '
        'lblCalInc
        '
        Me.lblCalInc.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCalInc.AutoSize = True
        Me.lblCalInc.Location = New System.Drawing.Point(307, 15)
        Me.lblCalInc.Name = "lblCalInc"
        Me.lblCalInc.Size = New System.Drawing.Size(114, 13)
        Me.lblCalInc.TabIndex = 4
        Me.lblCalInc.Text = "Calibration increment ="
        '
        'lblCurrentFactorlbl
        '
        Me.lblCurrentFactorlbl.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCurrentFactorlbl.AutoSize = True
        Me.lblCurrentFactorlbl.Location = New System.Drawing.Point(326, 58)
        Me.lblCurrentFactorlbl.Name = "lblCurrentFactorlbl"
        Me.lblCurrentFactorlbl.Size = New System.Drawing.Size(95, 13)
        Me.lblCurrentFactorlbl.TabIndex = 3
        Me.lblCurrentFactorlbl.Text = "Calibration factor ="
        '
        'tblStartStop
        '
        Me.tblStartStop.BackColor = System.Drawing.SystemColors.Control
        Me.tblStartStop.ColumnCount = 3
        Me.tblStartStop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblStartStop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblStartStop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblStartStop.Controls.Add(Me.btnStart, 0, 0)
        Me.tblStartStop.Controls.Add(Me.btnStop, 1, 0)
        Me.tblStartStop.Controls.Add(Me.lblCalStatus, 2, 0)
        Me.tblStartStop.Location = New System.Drawing.Point(23, 269)
        Me.tblStartStop.Name = "tblStartStop"
        Me.tblStartStop.RowCount = 1
        Me.tblStartStop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblStartStop.Size = New System.Drawing.Size(622, 69)
        Me.tblStartStop.TabIndex = 5
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(20, 20)
        Me.btnStart.Margin = New System.Windows.Forms.Padding(20)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(75, 29)
        Me.btnStart.TabIndex = 2
        Me.btnStart.Text = "Start"
        Me.ToolTip1.SetToolTip(Me.btnStart, "Start auto calibration routine")
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Enabled = False
        Me.btnStop.Location = New System.Drawing.Point(135, 20)
        Me.btnStop.Margin = New System.Windows.Forms.Padding(20)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(75, 29)
        Me.btnStop.TabIndex = 3
        Me.btnStop.Text = "Stop"
        Me.ToolTip1.SetToolTip(Me.btnStop, "Stop calibration routine")
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'lblCalStatus
        '
        Me.lblCalStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCalStatus.AutoSize = True
        Me.lblCalStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblCalStatus.Location = New System.Drawing.Point(250, 28)
        Me.lblCalStatus.Margin = New System.Windows.Forms.Padding(20)
        Me.lblCalStatus.Name = "lblCalStatus"
        Me.lblCalStatus.Size = New System.Drawing.Size(35, 13)
        Me.lblCalStatus.TabIndex = 4
        Me.lblCalStatus.Text = "status"
        '
        'lblOnWarn
        '
        Me.lblOnWarn.AutoSize = True
        Me.lblOnWarn.ForeColor = System.Drawing.Color.Red
        Me.lblOnWarn.Location = New System.Drawing.Point(30, 351)
        Me.lblOnWarn.Margin = New System.Windows.Forms.Padding(10)
        Me.lblOnWarn.Name = "lblOnWarn"
        Me.lblOnWarn.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.lblOnWarn.Size = New System.Drawing.Size(64, 33)
        Me.lblOnWarn.TabIndex = 8
        Me.lblOnWarn.Text = "warning text"
        '
        'chbxWarning
        '
        Me.chbxWarning.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chbxWarning.AutoSize = True
        Me.chbxWarning.Location = New System.Drawing.Point(23, 101)
        Me.chbxWarning.Name = "chbxWarning"
        Me.chbxWarning.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.chbxWarning.Size = New System.Drawing.Size(255, 37)
        Me.chbxWarning.TabIndex = 1
        Me.chbxWarning.Text = "I have read the warning and understand the risk."
        Me.chbxWarning.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.btnUnlockPowerCal, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.picLock, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(23, 33)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(172, 29)
        Me.TableLayoutPanel1.TabIndex = 14
        '
        'btnUnlockPowerCal
        '
        Me.btnUnlockPowerCal.AutoSize = True
        Me.btnUnlockPowerCal.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnUnlockPowerCal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnUnlockPowerCal.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnUnlockPowerCal.Location = New System.Drawing.Point(33, 3)
        Me.btnUnlockPowerCal.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.btnUnlockPowerCal.Name = "btnUnlockPowerCal"
        Me.btnUnlockPowerCal.Size = New System.Drawing.Size(136, 23)
        Me.btnUnlockPowerCal.TabIndex = 13
        Me.btnUnlockPowerCal.Text = "Unlock Power Calibration"
        Me.btnUnlockPowerCal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUnlockPowerCal.UseVisualStyleBackColor = True
        '
        'picLock
        '
        Me.picLock.Image = My.Resources.Resources.lock_closed
        Me.picLock.Location = New System.Drawing.Point(3, 3)
        Me.picLock.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.picLock.Name = "picLock"
        Me.picLock.Size = New System.Drawing.Size(30, 23)
        Me.picLock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLock.TabIndex = 14
        Me.picLock.TabStop = False
        '
        'tmrState
        '
        Me.tmrState.Interval = 1000
        '
        'tmrCheckUnlockExpiry
        '
        Me.tmrCheckUnlockExpiry.Interval = 250
        '
        'frmPowerCal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(671, 451)
        Me.Controls.Add(Me.tblPowerCal)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPowerCal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Power Calibration"
        Me.tblPowerCal.ResumeLayout(False)
        Me.tblPowerCal.PerformLayout()
        Me.tblCalibration.ResumeLayout(False)
        Me.tblCalibration.PerformLayout()
        CType(Me.udWarmTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upInc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tblStartStop.ResumeLayout(False)
        Me.tblStartStop.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.picLock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tblPowerCal As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents chbxWarning As System.Windows.Forms.CheckBox
    Friend WithEvents tblStartStop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents tblCalibration As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents udWarmTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblWarmUp As System.Windows.Forms.Label
    Friend WithEvents tmrState As System.Windows.Forms.Timer
    Friend WithEvents lblOnWarn As System.Windows.Forms.Label
    Friend WithEvents lblCalStatus As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblCurrentFactor As System.Windows.Forms.Label
    Friend WithEvents lblCurrentFactorlbl As System.Windows.Forms.Label
    Friend WithEvents lblCalInc As System.Windows.Forms.Label
    Friend WithEvents upInc As System.Windows.Forms.NumericUpDown
    Friend WithEvents tmrCheckUnlockExpiry As System.Windows.Forms.Timer
    Friend WithEvents btnUnlockPowerCal As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents picLock As System.Windows.Forms.PictureBox
End Class
