<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProcessCycleWizard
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProcessCycleWizard))
        Me.panHeader = New System.Windows.Forms.Panel
        Me.labHeader2 = New System.Windows.Forms.Label
        Me.labHeader1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.panSaving = New System.Windows.Forms.Panel
        Me.pbSave = New Framework.Controls.XpProgressBar
        Me.panSelectProductName = New System.Windows.Forms.Panel
        Me.labMaxProductNameLength = New System.Windows.Forms.Label
        Me.labProductName = New System.Windows.Forms.Label
        Me.txtProductName = New System.Windows.Forms.TextBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.panSelectParameterSetNumber = New System.Windows.Forms.Panel
        Me.nudParameterSetNumber = New System.Windows.Forms.NumericUpDown
        Me.labParameterSetNumber = New System.Windows.Forms.Label
        Me.panSelectOutputMode = New System.Windows.Forms.Panel
        Me.cboOutputMode = New System.Windows.Forms.ComboBox
        Me.labOutputMode = New System.Windows.Forms.Label
        Me.panSelectOutputModeData = New System.Windows.Forms.Panel
        Me.nudOutputModeData = New System.Windows.Forms.NumericUpDown
        Me.labOutputModeData = New System.Windows.Forms.Label
        Me.panSelectAutoStep = New System.Windows.Forms.Panel
        Me.cboAutoStep = New System.Windows.Forms.ComboBox
        Me.labAutoStep = New System.Windows.Forms.Label
        Me.panAddAnotherStep = New System.Windows.Forms.Panel
        Me.cboAnotherStep = New System.Windows.Forms.ComboBox
        Me.labAddAnotherStep = New System.Windows.Forms.Label
        Me.panSelectSaveLocations = New System.Windows.Forms.Panel
        Me.btnSelectFileSaveLocation = New System.Windows.Forms.Button
        Me.txtFileSaveLocation = New System.Windows.Forms.TextBox
        Me.labComputerStorageLocation = New System.Windows.Forms.Label
        Me.labLaserStorageLocation = New System.Windows.Forms.Label
        Me.nudLaserStorageLocation = New System.Windows.Forms.NumericUpDown
        Me.chkSaveToComputer = New System.Windows.Forms.CheckBox
        Me.chkSaveToLaser = New System.Windows.Forms.CheckBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.tmrSave = New System.Windows.Forms.Timer(Me.components)
        Me.panHeader.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSaving.SuspendLayout()
        Me.panSelectProductName.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.panSelectParameterSetNumber.SuspendLayout()
        CType(Me.nudParameterSetNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelectOutputMode.SuspendLayout()
        Me.panSelectOutputModeData.SuspendLayout()
        CType(Me.nudOutputModeData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelectAutoStep.SuspendLayout()
        Me.panAddAnotherStep.SuspendLayout()
        Me.panSelectSaveLocations.SuspendLayout()
        CType(Me.nudLaserStorageLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panHeader
        '
        Me.panHeader.BackColor = System.Drawing.Color.White
        Me.panHeader.Controls.Add(Me.labHeader2)
        Me.panHeader.Controls.Add(Me.labHeader1)
        Me.panHeader.Controls.Add(Me.PictureBox1)
        Me.panHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.panHeader.Location = New System.Drawing.Point(0, 0)
        Me.panHeader.Name = "panHeader"
        Me.panHeader.Size = New System.Drawing.Size(298, 85)
        Me.panHeader.TabIndex = 3
        '
        'labHeader2
        '
        Me.labHeader2.Location = New System.Drawing.Point(72, 46)
        Me.labHeader2.Name = "labHeader2"
        Me.labHeader2.Size = New System.Drawing.Size(215, 35)
        Me.labHeader2.TabIndex = 5
        Me.labHeader2.Text = "Label1"
        '
        'labHeader1
        '
        Me.labHeader1.Location = New System.Drawing.Point(72, 8)
        Me.labHeader1.Name = "labHeader1"
        Me.labHeader1.Size = New System.Drawing.Size(215, 35)
        Me.labHeader1.TabIndex = 4
        Me.labHeader1.Text = "Label1"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(45, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'panSaving
        '
        Me.panSaving.Controls.Add(Me.pbSave)
        Me.panSaving.Location = New System.Drawing.Point(228, 87)
        Me.panSaving.Name = "panSaving"
        Me.panSaving.Size = New System.Drawing.Size(32, 43)
        Me.panSaving.TabIndex = 15
        '
        'pbSave
        '
        Me.pbSave.ColorBackGround = System.Drawing.Color.White
        Me.pbSave.ColorBarBorder = System.Drawing.SystemColors.Highlight
        Me.pbSave.ColorBarCenter = System.Drawing.SystemColors.Highlight
        Me.pbSave.ColorText = System.Drawing.Color.White
        Me.pbSave.Location = New System.Drawing.Point(92, 59)
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Position = 0
        Me.pbSave.PositionMax = 100
        Me.pbSave.PositionMin = 0
        Me.pbSave.Size = New System.Drawing.Size(126, 20)
        Me.pbSave.SteepDistance = CType(0, Byte)
        Me.pbSave.SteepWidth = CType(1, Byte)
        Me.pbSave.TabIndex = 285
        Me.pbSave.Text = "Saving ..."
        '
        'panSelectProductName
        '
        Me.panSelectProductName.Controls.Add(Me.labMaxProductNameLength)
        Me.panSelectProductName.Controls.Add(Me.labProductName)
        Me.panSelectProductName.Controls.Add(Me.txtProductName)
        Me.panSelectProductName.Location = New System.Drawing.Point(0, 85)
        Me.panSelectProductName.Name = "panSelectProductName"
        Me.panSelectProductName.Size = New System.Drawing.Size(32, 41)
        Me.panSelectProductName.TabIndex = 4
        '
        'labMaxProductNameLength
        '
        Me.labMaxProductNameLength.AutoSize = True
        Me.labMaxProductNameLength.Location = New System.Drawing.Point(97, 51)
        Me.labMaxProductNameLength.Name = "labMaxProductNameLength"
        Me.labMaxProductNameLength.Size = New System.Drawing.Size(166, 13)
        Me.labMaxProductNameLength.TabIndex = 8
        Me.labMaxProductNameLength.Text = "(Maximum length = 16 characters)"
        '
        'labProductName
        '
        Me.labProductName.AutoSize = True
        Me.labProductName.Location = New System.Drawing.Point(13, 27)
        Me.labProductName.Name = "labProductName"
        Me.labProductName.Size = New System.Drawing.Size(41, 13)
        Me.labProductName.TabIndex = 7
        Me.labProductName.Text = "Name :"
        '
        'txtProductName
        '
        Me.txtProductName.Location = New System.Drawing.Point(100, 24)
        Me.txtProductName.MaxLength = 16
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(181, 20)
        Me.txtProductName.TabIndex = 6
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 315)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(298, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(208, 281)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(102, 281)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 7
        Me.btnNext.Text = "Next"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.Location = New System.Drawing.Point(15, 281)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(75, 23)
        Me.btnPrevious.TabIndex = 6
        Me.btnPrevious.Text = "Previous"
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'panSelectParameterSetNumber
        '
        Me.panSelectParameterSetNumber.Controls.Add(Me.nudParameterSetNumber)
        Me.panSelectParameterSetNumber.Controls.Add(Me.labParameterSetNumber)
        Me.panSelectParameterSetNumber.Location = New System.Drawing.Point(38, 86)
        Me.panSelectParameterSetNumber.Name = "panSelectParameterSetNumber"
        Me.panSelectParameterSetNumber.Size = New System.Drawing.Size(32, 41)
        Me.panSelectParameterSetNumber.TabIndex = 9
        '
        'nudParameterSetNumber
        '
        Me.nudParameterSetNumber.Location = New System.Drawing.Point(100, 25)
        Me.nudParameterSetNumber.Name = "nudParameterSetNumber"
        Me.nudParameterSetNumber.Size = New System.Drawing.Size(64, 20)
        Me.nudParameterSetNumber.TabIndex = 8
        '
        'labParameterSetNumber
        '
        Me.labParameterSetNumber.AutoSize = True
        Me.labParameterSetNumber.Location = New System.Drawing.Point(13, 27)
        Me.labParameterSetNumber.Name = "labParameterSetNumber"
        Me.labParameterSetNumber.Size = New System.Drawing.Size(80, 13)
        Me.labParameterSetNumber.TabIndex = 7
        Me.labParameterSetNumber.Text = "Parameter Set :"
        '
        'panSelectOutputMode
        '
        Me.panSelectOutputMode.Controls.Add(Me.cboOutputMode)
        Me.panSelectOutputMode.Controls.Add(Me.labOutputMode)
        Me.panSelectOutputMode.Location = New System.Drawing.Point(152, 86)
        Me.panSelectOutputMode.Name = "panSelectOutputMode"
        Me.panSelectOutputMode.Size = New System.Drawing.Size(32, 41)
        Me.panSelectOutputMode.TabIndex = 10
        '
        'cboOutputMode
        '
        Me.cboOutputMode.FormattingEnabled = True
        Me.cboOutputMode.Location = New System.Drawing.Point(100, 24)
        Me.cboOutputMode.Name = "cboOutputMode"
        Me.cboOutputMode.Size = New System.Drawing.Size(121, 21)
        Me.cboOutputMode.TabIndex = 9
        '
        'labOutputMode
        '
        Me.labOutputMode.AutoSize = True
        Me.labOutputMode.Location = New System.Drawing.Point(13, 27)
        Me.labOutputMode.Name = "labOutputMode"
        Me.labOutputMode.Size = New System.Drawing.Size(75, 13)
        Me.labOutputMode.TabIndex = 7
        Me.labOutputMode.Text = "Output Mode :"
        '
        'panSelectOutputModeData
        '
        Me.panSelectOutputModeData.Controls.Add(Me.nudOutputModeData)
        Me.panSelectOutputModeData.Controls.Add(Me.labOutputModeData)
        Me.panSelectOutputModeData.Location = New System.Drawing.Point(265, 88)
        Me.panSelectOutputModeData.Name = "panSelectOutputModeData"
        Me.panSelectOutputModeData.Size = New System.Drawing.Size(32, 41)
        Me.panSelectOutputModeData.TabIndex = 11
        '
        'nudOutputModeData
        '
        Me.nudOutputModeData.Location = New System.Drawing.Point(100, 25)
        Me.nudOutputModeData.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudOutputModeData.Name = "nudOutputModeData"
        Me.nudOutputModeData.Size = New System.Drawing.Size(64, 20)
        Me.nudOutputModeData.TabIndex = 9
        '
        'labOutputModeData
        '
        Me.labOutputModeData.AutoSize = True
        Me.labOutputModeData.Location = New System.Drawing.Point(13, 27)
        Me.labOutputModeData.Name = "labOutputModeData"
        Me.labOutputModeData.Size = New System.Drawing.Size(53, 13)
        Me.labOutputModeData.TabIndex = 7
        Me.labOutputModeData.Text = "Duration :"
        '
        'panSelectAutoStep
        '
        Me.panSelectAutoStep.Controls.Add(Me.cboAutoStep)
        Me.panSelectAutoStep.Controls.Add(Me.labAutoStep)
        Me.panSelectAutoStep.Location = New System.Drawing.Point(190, 85)
        Me.panSelectAutoStep.Name = "panSelectAutoStep"
        Me.panSelectAutoStep.Size = New System.Drawing.Size(32, 41)
        Me.panSelectAutoStep.TabIndex = 12
        '
        'cboAutoStep
        '
        Me.cboAutoStep.FormattingEnabled = True
        Me.cboAutoStep.Location = New System.Drawing.Point(100, 24)
        Me.cboAutoStep.Name = "cboAutoStep"
        Me.cboAutoStep.Size = New System.Drawing.Size(121, 21)
        Me.cboAutoStep.TabIndex = 10
        '
        'labAutoStep
        '
        Me.labAutoStep.AutoSize = True
        Me.labAutoStep.Location = New System.Drawing.Point(13, 27)
        Me.labAutoStep.Name = "labAutoStep"
        Me.labAutoStep.Size = New System.Drawing.Size(60, 13)
        Me.labAutoStep.TabIndex = 7
        Me.labAutoStep.Text = "Auto Step :"
        '
        'panAddAnotherStep
        '
        Me.panAddAnotherStep.Controls.Add(Me.cboAnotherStep)
        Me.panAddAnotherStep.Controls.Add(Me.labAddAnotherStep)
        Me.panAddAnotherStep.Location = New System.Drawing.Point(76, 86)
        Me.panAddAnotherStep.Name = "panAddAnotherStep"
        Me.panAddAnotherStep.Size = New System.Drawing.Size(32, 41)
        Me.panAddAnotherStep.TabIndex = 13
        '
        'cboAnotherStep
        '
        Me.cboAnotherStep.FormattingEnabled = True
        Me.cboAnotherStep.Location = New System.Drawing.Point(100, 24)
        Me.cboAnotherStep.Name = "cboAnotherStep"
        Me.cboAnotherStep.Size = New System.Drawing.Size(121, 21)
        Me.cboAnotherStep.TabIndex = 10
        '
        'labAddAnotherStep
        '
        Me.labAddAnotherStep.AutoSize = True
        Me.labAddAnotherStep.Location = New System.Drawing.Point(13, 27)
        Me.labAddAnotherStep.Name = "labAddAnotherStep"
        Me.labAddAnotherStep.Size = New System.Drawing.Size(75, 13)
        Me.labAddAnotherStep.TabIndex = 7
        Me.labAddAnotherStep.Text = "Another Step :"
        '
        'panSelectSaveLocations
        '
        Me.panSelectSaveLocations.Controls.Add(Me.btnSelectFileSaveLocation)
        Me.panSelectSaveLocations.Controls.Add(Me.txtFileSaveLocation)
        Me.panSelectSaveLocations.Controls.Add(Me.labComputerStorageLocation)
        Me.panSelectSaveLocations.Controls.Add(Me.labLaserStorageLocation)
        Me.panSelectSaveLocations.Controls.Add(Me.nudLaserStorageLocation)
        Me.panSelectSaveLocations.Controls.Add(Me.chkSaveToComputer)
        Me.panSelectSaveLocations.Controls.Add(Me.chkSaveToLaser)
        Me.panSelectSaveLocations.Location = New System.Drawing.Point(114, 86)
        Me.panSelectSaveLocations.Name = "panSelectSaveLocations"
        Me.panSelectSaveLocations.Size = New System.Drawing.Size(32, 42)
        Me.panSelectSaveLocations.TabIndex = 14
        '
        'btnSelectFileSaveLocation
        '
        Me.btnSelectFileSaveLocation.Location = New System.Drawing.Point(263, 111)
        Me.btnSelectFileSaveLocation.Name = "btnSelectFileSaveLocation"
        Me.btnSelectFileSaveLocation.Size = New System.Drawing.Size(25, 21)
        Me.btnSelectFileSaveLocation.TabIndex = 268
        Me.btnSelectFileSaveLocation.Text = "..."
        Me.btnSelectFileSaveLocation.UseVisualStyleBackColor = True
        '
        'txtFileSaveLocation
        '
        Me.txtFileSaveLocation.Location = New System.Drawing.Point(82, 111)
        Me.txtFileSaveLocation.Name = "txtFileSaveLocation"
        Me.txtFileSaveLocation.Size = New System.Drawing.Size(171, 20)
        Me.txtFileSaveLocation.TabIndex = 267
        '
        'labComputerStorageLocation
        '
        Me.labComputerStorageLocation.AutoSize = True
        Me.labComputerStorageLocation.Location = New System.Drawing.Point(19, 114)
        Me.labComputerStorageLocation.Name = "labComputerStorageLocation"
        Me.labComputerStorageLocation.Size = New System.Drawing.Size(54, 13)
        Me.labComputerStorageLocation.TabIndex = 4
        Me.labComputerStorageLocation.Text = "Location :"
        '
        'labLaserStorageLocation
        '
        Me.labLaserStorageLocation.AutoSize = True
        Me.labLaserStorageLocation.Location = New System.Drawing.Point(19, 48)
        Me.labLaserStorageLocation.Name = "labLaserStorageLocation"
        Me.labLaserStorageLocation.Size = New System.Drawing.Size(54, 13)
        Me.labLaserStorageLocation.TabIndex = 3
        Me.labLaserStorageLocation.Text = "Location :"
        '
        'nudLaserStorageLocation
        '
        Me.nudLaserStorageLocation.Location = New System.Drawing.Point(82, 46)
        Me.nudLaserStorageLocation.Name = "nudLaserStorageLocation"
        Me.nudLaserStorageLocation.Size = New System.Drawing.Size(65, 20)
        Me.nudLaserStorageLocation.TabIndex = 2
        '
        'chkSaveToComputer
        '
        Me.chkSaveToComputer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSaveToComputer.Location = New System.Drawing.Point(16, 83)
        Me.chkSaveToComputer.Name = "chkSaveToComputer"
        Me.chkSaveToComputer.Size = New System.Drawing.Size(120, 20)
        Me.chkSaveToComputer.TabIndex = 1
        Me.chkSaveToComputer.Text = "Save To Computer"
        Me.chkSaveToComputer.UseVisualStyleBackColor = True
        '
        'chkSaveToLaser
        '
        Me.chkSaveToLaser.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSaveToLaser.Location = New System.Drawing.Point(16, 17)
        Me.chkSaveToLaser.Name = "chkSaveToLaser"
        Me.chkSaveToLaser.Size = New System.Drawing.Size(120, 20)
        Me.chkSaveToLaser.TabIndex = 0
        Me.chkSaveToLaser.Text = "Save to Laser"
        Me.chkSaveToLaser.UseVisualStyleBackColor = True
        '
        'tmrSave
        '
        Me.tmrSave.Interval = 1000
        '
        'frmProcessCycleWizard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(298, 337)
        Me.Controls.Add(Me.panSaving)
        Me.Controls.Add(Me.panSelectSaveLocations)
        Me.Controls.Add(Me.panAddAnotherStep)
        Me.Controls.Add(Me.panSelectAutoStep)
        Me.Controls.Add(Me.panSelectOutputModeData)
        Me.Controls.Add(Me.panSelectOutputMode)
        Me.Controls.Add(Me.panSelectParameterSetNumber)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.panSelectProductName)
        Me.Controls.Add(Me.panHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProcessCycleWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Process Cycle Creation Wizard"
        Me.panHeader.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSaving.ResumeLayout(False)
        Me.panSelectProductName.ResumeLayout(False)
        Me.panSelectProductName.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.panSelectParameterSetNumber.ResumeLayout(False)
        Me.panSelectParameterSetNumber.PerformLayout()
        CType(Me.nudParameterSetNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelectOutputMode.ResumeLayout(False)
        Me.panSelectOutputMode.PerformLayout()
        Me.panSelectOutputModeData.ResumeLayout(False)
        Me.panSelectOutputModeData.PerformLayout()
        CType(Me.nudOutputModeData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelectAutoStep.ResumeLayout(False)
        Me.panSelectAutoStep.PerformLayout()
        Me.panAddAnotherStep.ResumeLayout(False)
        Me.panAddAnotherStep.PerformLayout()
        Me.panSelectSaveLocations.ResumeLayout(False)
        Me.panSelectSaveLocations.PerformLayout()
        CType(Me.nudLaserStorageLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panHeader As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents labHeader1 As System.Windows.Forms.Label
    Friend WithEvents panSelectProductName As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labHeader2 As System.Windows.Forms.Label
    Friend WithEvents labProductName As System.Windows.Forms.Label
    Friend WithEvents txtProductName As System.Windows.Forms.TextBox
    Friend WithEvents labMaxProductNameLength As System.Windows.Forms.Label
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents panSelectParameterSetNumber As System.Windows.Forms.Panel
    Friend WithEvents labParameterSetNumber As System.Windows.Forms.Label
    Friend WithEvents nudParameterSetNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents panSelectOutputMode As System.Windows.Forms.Panel
    Friend WithEvents cboOutputMode As System.Windows.Forms.ComboBox
    Friend WithEvents labOutputMode As System.Windows.Forms.Label
    Friend WithEvents panSelectOutputModeData As System.Windows.Forms.Panel
    Friend WithEvents labOutputModeData As System.Windows.Forms.Label
    Friend WithEvents panSelectAutoStep As System.Windows.Forms.Panel
    Friend WithEvents labAutoStep As System.Windows.Forms.Label
    Friend WithEvents cboAutoStep As System.Windows.Forms.ComboBox
    Friend WithEvents panAddAnotherStep As System.Windows.Forms.Panel
    Friend WithEvents cboAnotherStep As System.Windows.Forms.ComboBox
    Friend WithEvents labAddAnotherStep As System.Windows.Forms.Label
    Friend WithEvents panSelectSaveLocations As System.Windows.Forms.Panel
    Friend WithEvents chkSaveToComputer As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaveToLaser As System.Windows.Forms.CheckBox
    Friend WithEvents labLaserStorageLocation As System.Windows.Forms.Label
    Friend WithEvents nudLaserStorageLocation As System.Windows.Forms.NumericUpDown
    Friend WithEvents panSaving As System.Windows.Forms.Panel
    Friend WithEvents pbSave As Framework.Controls.XpProgressBar
    Friend WithEvents labComputerStorageLocation As System.Windows.Forms.Label
    Friend WithEvents txtFileSaveLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectFileSaveLocation As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tmrSave As System.Windows.Forms.Timer
    Friend WithEvents nudOutputModeData As System.Windows.Forms.NumericUpDown
End Class
