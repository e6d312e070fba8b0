<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSysTray
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Picture2 As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Public WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Public WithEvents LabModel As System.Windows.Forms.Label
    Public WithEvents LabWarning As System.Windows.Forms.Label
    Public WithEvents LabVersion As System.Windows.Forms.Label
    Public WithEvents LabCompany As System.Windows.Forms.Label
    Public WithEvents LabCopyright As System.Windows.Forms.Label
    Public WithEvents labServerLaserNumber As System.Windows.Forms.Label
    Public WithEvents labServerLaserNumberVal As System.Windows.Forms.Label
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLevel_Locked As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLevel_Operator As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLevel_Programmer As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLevel_Maintenance As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLevel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuView_DisplayMode_Advanced As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuView_DisplayMode_SysTray As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuView_DisplayMode_Basic As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuView_DisplayMode As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
#End Region
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSysTray))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.LabModel = New System.Windows.Forms.Label()
        Me.LabWarning = New System.Windows.Forms.Label()
        Me.LabVersion = New System.Windows.Forms.Label()
        Me.LabCompany = New System.Windows.Forms.Label()
        Me.LabCopyright = New System.Windows.Forms.Label()
        Me.labServerLaserNumber = New System.Windows.Forms.Label()
        Me.labServerLaserNumberVal = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLevel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLevel_Locked = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLevel_Operator = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLevel_Programmer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLevel_Maintenance = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView_DisplayMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView_DisplayMode_Advanced = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView_DisplayMode_SysTray = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView_DisplayMode_Basic = New System.Windows.Forms.ToolStripMenuItem()
        Me.Picture2 = New System.Windows.Forms.PictureBox()
        Me.ntfIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MainMenu1.SuspendLayout()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 1000
        '
        'LabModel
        '
        Me.LabModel.AutoSize = True
        Me.LabModel.BackColor = System.Drawing.SystemColors.Control
        Me.LabModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabModel.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabModel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabModel.Location = New System.Drawing.Point(52, 36)
        Me.LabModel.Name = "LabModel"
        Me.LabModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabModel.Size = New System.Drawing.Size(154, 22)
        Me.LabModel.TabIndex = 8
        Me.LabModel.Tag = "Version"
        Me.LabModel.Text = "Model JK100FL"
        '
        'LabWarning
        '
        Me.LabWarning.AutoSize = True
        Me.LabWarning.BackColor = System.Drawing.SystemColors.Control
        Me.LabWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabWarning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabWarning.Location = New System.Drawing.Point(54, 142)
        Me.LabWarning.Name = "LabWarning"
        Me.LabWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabWarning.Size = New System.Drawing.Size(301, 13)
        Me.LabWarning.TabIndex = 6
        Me.LabWarning.Text = "Warning : This computer program is protected by copyright law"
        '
        'LabVersion
        '
        Me.LabVersion.AutoSize = True
        Me.LabVersion.BackColor = System.Drawing.SystemColors.Control
        Me.LabVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabVersion.Location = New System.Drawing.Point(54, 97)
        Me.LabVersion.Name = "LabVersion"
        Me.LabVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabVersion.Size = New System.Drawing.Size(87, 13)
        Me.LabVersion.TabIndex = 5
        Me.LabVersion.Tag = "Version"
        Me.LabVersion.Text = "Software Version"
        '
        'LabCompany
        '
        Me.LabCompany.BackColor = System.Drawing.SystemColors.Control
        Me.LabCompany.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCompany.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabCompany.Location = New System.Drawing.Point(54, 127)
        Me.LabCompany.Name = "LabCompany"
        Me.LabCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabCompany.Size = New System.Drawing.Size(241, 17)
        Me.LabCompany.TabIndex = 4
        Me.LabCompany.Tag = "Company"
        Me.LabCompany.Text = "Valdano Laser UK Ltd"
        '
        'LabCopyright
        '
        Me.LabCopyright.BackColor = System.Drawing.SystemColors.Control
        Me.LabCopyright.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCopyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabCopyright.Location = New System.Drawing.Point(54, 112)
        Me.LabCopyright.Name = "LabCopyright"
        Me.LabCopyright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabCopyright.Size = New System.Drawing.Size(161, 17)
        Me.LabCopyright.TabIndex = 3
        Me.LabCopyright.Tag = "Copyright"
        Me.LabCopyright.Text = "Copyright © 2021"
        '
        'labServerLaserNumber
        '
        Me.labServerLaserNumber.AutoSize = True
        Me.labServerLaserNumber.BackColor = System.Drawing.SystemColors.Control
        Me.labServerLaserNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.labServerLaserNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labServerLaserNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labServerLaserNumber.Location = New System.Drawing.Point(54, 65)
        Me.labServerLaserNumber.Name = "labServerLaserNumber"
        Me.labServerLaserNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labServerLaserNumber.Size = New System.Drawing.Size(167, 16)
        Me.labServerLaserNumber.TabIndex = 2
        Me.labServerLaserNumber.Text = "Laser Network ID Number :"
        '
        'labServerLaserNumberVal
        '
        Me.labServerLaserNumberVal.BackColor = System.Drawing.SystemColors.Control
        Me.labServerLaserNumberVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labServerLaserNumberVal.Cursor = System.Windows.Forms.Cursors.Default
        Me.labServerLaserNumberVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labServerLaserNumberVal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labServerLaserNumberVal.Location = New System.Drawing.Point(222, 64)
        Me.labServerLaserNumberVal.Name = "labServerLaserNumberVal"
        Me.labServerLaserNumberVal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labServerLaserNumberVal.Size = New System.Drawing.Size(41, 20)
        Me.labServerLaserNumberVal.TabIndex = 1
        Me.labServerLaserNumberVal.Text = "1"
        Me.labServerLaserNumberVal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuLevel, Me.mnuView})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(375, 24)
        Me.MainMenu1.TabIndex = 9
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileExit.Text = "&Exit"
        '
        'mnuLevel
        '
        Me.mnuLevel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLevel_Locked, Me.mnuLevel_Operator, Me.mnuLevel_Programmer, Me.mnuLevel_Maintenance})
        Me.mnuLevel.Name = "mnuLevel"
        Me.mnuLevel.Size = New System.Drawing.Size(46, 20)
        Me.mnuLevel.Text = "&Level"
        '
        'mnuLevel_Locked
        '
        Me.mnuLevel_Locked.Name = "mnuLevel_Locked"
        Me.mnuLevel_Locked.Size = New System.Drawing.Size(180, 22)
        Me.mnuLevel_Locked.Text = "&Locked"
        '
        'mnuLevel_Operator
        '
        Me.mnuLevel_Operator.Name = "mnuLevel_Operator"
        Me.mnuLevel_Operator.Size = New System.Drawing.Size(180, 22)
        Me.mnuLevel_Operator.Text = "&Operator"
        '
        'mnuLevel_Programmer
        '
        Me.mnuLevel_Programmer.Name = "mnuLevel_Programmer"
        Me.mnuLevel_Programmer.Size = New System.Drawing.Size(180, 22)
        Me.mnuLevel_Programmer.Text = "&Programmer"
        '
        'mnuLevel_Maintenance
        '
        Me.mnuLevel_Maintenance.Name = "mnuLevel_Maintenance"
        Me.mnuLevel_Maintenance.Size = New System.Drawing.Size(180, 22)
        Me.mnuLevel_Maintenance.Text = "&Maintenance"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuView_DisplayMode})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        '
        'mnuView_DisplayMode
        '
        Me.mnuView_DisplayMode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuView_DisplayMode_Advanced, Me.mnuView_DisplayMode_SysTray, Me.mnuView_DisplayMode_Basic})
        Me.mnuView_DisplayMode.Name = "mnuView_DisplayMode"
        Me.mnuView_DisplayMode.Size = New System.Drawing.Size(180, 22)
        Me.mnuView_DisplayMode.Text = "&Display Mode"
        '
        'mnuView_DisplayMode_Advanced
        '
        Me.mnuView_DisplayMode_Advanced.Name = "mnuView_DisplayMode_Advanced"
        Me.mnuView_DisplayMode_Advanced.Size = New System.Drawing.Size(136, 22)
        Me.mnuView_DisplayMode_Advanced.Text = "Advanced"
        '
        'mnuView_DisplayMode_SysTray
        '
        Me.mnuView_DisplayMode_SysTray.Name = "mnuView_DisplayMode_SysTray"
        Me.mnuView_DisplayMode_SysTray.Size = New System.Drawing.Size(136, 22)
        Me.mnuView_DisplayMode_SysTray.Text = "System Tray"
        '
        'mnuView_DisplayMode_Basic
        '
        Me.mnuView_DisplayMode_Basic.Name = "mnuView_DisplayMode_Basic"
        Me.mnuView_DisplayMode_Basic.Size = New System.Drawing.Size(136, 22)
        Me.mnuView_DisplayMode_Basic.Text = "Basic"
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.SystemColors.Control
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture2.Image = CType(resources.GetObject("Picture2.Image"), System.Drawing.Image)
        Me.Picture2.Location = New System.Drawing.Point(4, 31)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(37, 37)
        Me.Picture2.TabIndex = 7
        Me.Picture2.TabStop = False
        '
        'ntfIcon
        '
        Me.ntfIcon.BalloonTipText = "Valdano Laser UK FiberView"
        Me.ntfIcon.Icon = CType(resources.GetObject("ntfIcon.Icon"), System.Drawing.Icon)
        Me.ntfIcon.Text = "Valdano Laser UK FiberView"
        Me.ntfIcon.Visible = True
        '
        'frmSysTray
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(375, 173)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.LabModel)
        Me.Controls.Add(Me.LabWarning)
        Me.Controls.Add(Me.LabVersion)
        Me.Controls.Add(Me.LabCompany)
        Me.Controls.Add(Me.LabCopyright)
        Me.Controls.Add(Me.labServerLaserNumber)
        Me.Controls.Add(Me.labServerLaserNumberVal)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 41)
        Me.MaximizeBox = False
        Me.Name = "frmSysTray"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FiberView"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ntfIcon As System.Windows.Forms.NotifyIcon
End Class
