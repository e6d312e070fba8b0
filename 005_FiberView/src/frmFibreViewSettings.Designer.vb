<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFibreViewSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Application")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Communications")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("History")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Features")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("File Locations")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Settings", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5})
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Passwords")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Security", New System.Windows.Forms.TreeNode() {TreeNode7})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFibreViewSettings))
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.panPasswords = New System.Windows.Forms.Panel()
        Me.labPasswords = New System.Windows.Forms.Label()
        Me.labPasswordsSeparator = New System.Windows.Forms.Label()
        Me.btnEditOperatorPass = New System.Windows.Forms.Button()
        Me.btnEditProgrammerPass = New System.Windows.Forms.Button()
        Me.btnEditMaintenancePass = New System.Windows.Forms.Button()
        Me.btnEditLockedPass = New System.Windows.Forms.Button()
        Me.labOperatorPassVal = New System.Windows.Forms.Label()
        Me.labMaintenancePassVal = New System.Windows.Forms.Label()
        Me.labProgrammerPassVal = New System.Windows.Forms.Label()
        Me.labLockoutPassVal = New System.Windows.Forms.Label()
        Me.labOperatorPass = New System.Windows.Forms.Label()
        Me.labProgrammerPass = New System.Windows.Forms.Label()
        Me.labMaintenancePass = New System.Windows.Forms.Label()
        Me.labLockoutPass = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.panApplication = New System.Windows.Forms.Panel()
        Me.labApplicationSettings = New System.Windows.Forms.Label()
        Me.labApplicationSettingsSeparator = New System.Windows.Forms.Label()
        Me.cboAppTerminate = New System.Windows.Forms.ComboBox()
        Me.labAppTerminate = New System.Windows.Forms.Label()
        Me.cboProgramDisplayMode = New System.Windows.Forms.ComboBox()
        Me.labProgramDisplayMode = New System.Windows.Forms.Label()
        Me.cboStartupMode = New System.Windows.Forms.ComboBox()
        Me.labStartupMode = New System.Windows.Forms.Label()
        Me.panCommunications = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkIgnoreChecksums = New System.Windows.Forms.CheckBox()
        Me.chkIgnoreCommsErrors = New System.Windows.Forms.CheckBox()
        Me.chkIgnoreTimeouts = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDebugPwd = New System.Windows.Forms.TextBox()
        Me.tblDebugPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.chkDebugWindow = New System.Windows.Forms.CheckBox()
        Me.udInterval = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labCommunicationsSettings = New System.Windows.Forms.Label()
        Me.labCommunicationsSettingsSeparator = New System.Windows.Forms.Label()
        Me.panHistory = New System.Windows.Forms.Panel()
        Me.labHistorySettings = New System.Windows.Forms.Label()
        Me.labHistorySettingsSeparator = New System.Windows.Forms.Label()
        Me.chkWarningHistory = New System.Windows.Forms.CheckBox()
        Me.chkAlarmHistory = New System.Windows.Forms.CheckBox()
        Me.chkEventHistory = New System.Windows.Forms.CheckBox()
        Me.panFeatures = New System.Windows.Forms.Panel()
        Me.chkLogKeyMetrics = New System.Windows.Forms.CheckBox()
        Me.labHotkey = New System.Windows.Forms.Label()
        Me.cboHotkey = New System.Windows.Forms.ComboBox()
        Me.chkAllowUsersToTypeParameterValues = New System.Windows.Forms.CheckBox()
        Me.labFeatureSettings = New System.Windows.Forms.Label()
        Me.labFeatureSettingsSeparator = New System.Windows.Forms.Label()
        Me.chkHotkeyOff = New System.Windows.Forms.CheckBox()
        Me.chkSounds = New System.Windows.Forms.CheckBox()
        Me.panLanguage = New System.Windows.Forms.Panel()
        Me.labLanguages = New System.Windows.Forms.Label()
        Me.labLanguagesSeparator = New System.Windows.Forms.Label()
        Me.cboLanguage = New System.Windows.Forms.ComboBox()
        Me.labLanguage = New System.Windows.Forms.Label()
        Me.panMaintenance = New System.Windows.Forms.Panel()
        Me.chkShowDiodeLifeMeter = New System.Windows.Forms.CheckBox()
        Me.labDays = New System.Windows.Forms.Label()
        Me.labDiodeCalibrationInterval = New System.Windows.Forms.Label()
        Me.nudDiodeCalibrationInterval = New System.Windows.Forms.NumericUpDown()
        Me.labMaintenance = New System.Windows.Forms.Label()
        Me.labMaintenanceSeparator = New System.Windows.Forms.Label()
        Me.chkEnableDiodeCalibrationWarning = New System.Windows.Forms.CheckBox()
        Me.panFileLocations = New System.Windows.Forms.Panel()
        Me.txtVisionDataFilelocation = New System.Windows.Forms.TextBox()
        Me.labVisionDataFilelocation = New System.Windows.Forms.Label()
        Me.txtProcessCycleDataFilelocation = New System.Windows.Forms.TextBox()
        Me.labProcessCycleDataFilelocation = New System.Windows.Forms.Label()
        Me.txtParameterSetDataFilelocation = New System.Windows.Forms.TextBox()
        Me.labParameterSetDataFilelocation = New System.Windows.Forms.Label()
        Me.txtLogFileLocation = New System.Windows.Forms.TextBox()
        Me.labLogFilelocation = New System.Windows.Forms.Label()
        Me.labFileLocations = New System.Windows.Forms.Label()
        Me.labFileLocationsSeparator = New System.Windows.Forms.Label()
        Me.picSecureFeatures = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbDevToolPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.chbDevTools = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.panPasswords.SuspendLayout()
        Me.panApplication.SuspendLayout()
        Me.panCommunications.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.tblDebugPanel.SuspendLayout()
        CType(Me.udInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panHistory.SuspendLayout()
        Me.panFeatures.SuspendLayout()
        Me.panLanguage.SuspendLayout()
        Me.panMaintenance.SuspendLayout()
        CType(Me.nudDiodeCalibrationInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFileLocations.SuspendLayout()
        CType(Me.picSecureFeatures, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbDevToolPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(12, 12)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "tv1ApplicationSettings"
        TreeNode1.Text = "Application"
        TreeNode2.Name = "tv1CommunicationsSettings"
        TreeNode2.Text = "Communications"
        TreeNode3.Name = "tv1HistorySettings"
        TreeNode3.Text = "History"
        TreeNode4.Name = "tvFeatureSettings"
        TreeNode4.Text = "Features"
        TreeNode5.Name = "tv1FileLocationSettings"
        TreeNode5.Text = "File Locations"
        TreeNode6.Name = "tv1Settings"
        TreeNode6.Text = "Settings"
        TreeNode7.Name = "tv1Passwords"
        TreeNode7.Text = "Passwords"
        TreeNode8.Name = "tv1security"
        TreeNode8.Text = "Security"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode6, TreeNode8})
        Me.TreeView1.Size = New System.Drawing.Size(181, 265)
        Me.TreeView1.TabIndex = 268
        '
        'panPasswords
        '
        Me.panPasswords.Controls.Add(Me.labPasswords)
        Me.panPasswords.Controls.Add(Me.labPasswordsSeparator)
        Me.panPasswords.Controls.Add(Me.btnEditOperatorPass)
        Me.panPasswords.Controls.Add(Me.btnEditProgrammerPass)
        Me.panPasswords.Controls.Add(Me.btnEditMaintenancePass)
        Me.panPasswords.Controls.Add(Me.btnEditLockedPass)
        Me.panPasswords.Controls.Add(Me.labOperatorPassVal)
        Me.panPasswords.Controls.Add(Me.labMaintenancePassVal)
        Me.panPasswords.Controls.Add(Me.labProgrammerPassVal)
        Me.panPasswords.Controls.Add(Me.labLockoutPassVal)
        Me.panPasswords.Controls.Add(Me.labOperatorPass)
        Me.panPasswords.Controls.Add(Me.labProgrammerPass)
        Me.panPasswords.Controls.Add(Me.labMaintenancePass)
        Me.panPasswords.Controls.Add(Me.labLockoutPass)
        Me.panPasswords.Location = New System.Drawing.Point(206, 148)
        Me.panPasswords.Name = "panPasswords"
        Me.panPasswords.Size = New System.Drawing.Size(228, 22)
        Me.panPasswords.TabIndex = 10
        '
        'labPasswords
        '
        Me.labPasswords.AutoSize = True
        Me.labPasswords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPasswords.Location = New System.Drawing.Point(14, 3)
        Me.labPasswords.Name = "labPasswords"
        Me.labPasswords.Size = New System.Drawing.Size(67, 13)
        Me.labPasswords.TabIndex = 262
        Me.labPasswords.Text = "Passwords"
        '
        'labPasswordsSeparator
        '
        Me.labPasswordsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labPasswordsSeparator.Location = New System.Drawing.Point(5, 9)
        Me.labPasswordsSeparator.Name = "labPasswordsSeparator"
        Me.labPasswordsSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labPasswordsSeparator.TabIndex = 261
        Me.labPasswordsSeparator.Text = "Label3"
        '
        'btnEditOperatorPass
        '
        Me.btnEditOperatorPass.AutoSize = True
        Me.btnEditOperatorPass.Location = New System.Drawing.Point(138, 98)
        Me.btnEditOperatorPass.Name = "btnEditOperatorPass"
        Me.btnEditOperatorPass.Size = New System.Drawing.Size(63, 27)
        Me.btnEditOperatorPass.TabIndex = 23
        Me.btnEditOperatorPass.Text = "Edit"
        Me.btnEditOperatorPass.UseVisualStyleBackColor = True
        '
        'btnEditProgrammerPass
        '
        Me.btnEditProgrammerPass.AutoSize = True
        Me.btnEditProgrammerPass.Location = New System.Drawing.Point(138, 151)
        Me.btnEditProgrammerPass.Name = "btnEditProgrammerPass"
        Me.btnEditProgrammerPass.Size = New System.Drawing.Size(63, 27)
        Me.btnEditProgrammerPass.TabIndex = 22
        Me.btnEditProgrammerPass.Text = "Edit"
        Me.btnEditProgrammerPass.UseVisualStyleBackColor = True
        '
        'btnEditMaintenancePass
        '
        Me.btnEditMaintenancePass.AutoSize = True
        Me.btnEditMaintenancePass.Location = New System.Drawing.Point(138, 205)
        Me.btnEditMaintenancePass.Name = "btnEditMaintenancePass"
        Me.btnEditMaintenancePass.Size = New System.Drawing.Size(63, 27)
        Me.btnEditMaintenancePass.TabIndex = 21
        Me.btnEditMaintenancePass.Text = "Edit"
        Me.btnEditMaintenancePass.UseVisualStyleBackColor = True
        '
        'btnEditLockedPass
        '
        Me.btnEditLockedPass.AutoSize = True
        Me.btnEditLockedPass.Location = New System.Drawing.Point(138, 46)
        Me.btnEditLockedPass.Name = "btnEditLockedPass"
        Me.btnEditLockedPass.Size = New System.Drawing.Size(63, 27)
        Me.btnEditLockedPass.TabIndex = 20
        Me.btnEditLockedPass.Text = "Edit"
        Me.btnEditLockedPass.UseVisualStyleBackColor = True
        '
        'labOperatorPassVal
        '
        Me.labOperatorPassVal.BackColor = System.Drawing.Color.White
        Me.labOperatorPassVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labOperatorPassVal.Location = New System.Drawing.Point(8, 99)
        Me.labOperatorPassVal.MinimumSize = New System.Drawing.Size(100, 20)
        Me.labOperatorPassVal.Name = "labOperatorPassVal"
        Me.labOperatorPassVal.Size = New System.Drawing.Size(124, 20)
        Me.labOperatorPassVal.TabIndex = 19
        Me.labOperatorPassVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMaintenancePassVal
        '
        Me.labMaintenancePassVal.BackColor = System.Drawing.Color.White
        Me.labMaintenancePassVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMaintenancePassVal.Location = New System.Drawing.Point(8, 206)
        Me.labMaintenancePassVal.MinimumSize = New System.Drawing.Size(100, 20)
        Me.labMaintenancePassVal.Name = "labMaintenancePassVal"
        Me.labMaintenancePassVal.Size = New System.Drawing.Size(124, 20)
        Me.labMaintenancePassVal.TabIndex = 18
        Me.labMaintenancePassVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labProgrammerPassVal
        '
        Me.labProgrammerPassVal.BackColor = System.Drawing.Color.White
        Me.labProgrammerPassVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labProgrammerPassVal.Location = New System.Drawing.Point(8, 152)
        Me.labProgrammerPassVal.MinimumSize = New System.Drawing.Size(100, 20)
        Me.labProgrammerPassVal.Name = "labProgrammerPassVal"
        Me.labProgrammerPassVal.Size = New System.Drawing.Size(124, 20)
        Me.labProgrammerPassVal.TabIndex = 17
        Me.labProgrammerPassVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labLockoutPassVal
        '
        Me.labLockoutPassVal.BackColor = System.Drawing.Color.White
        Me.labLockoutPassVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labLockoutPassVal.Location = New System.Drawing.Point(8, 47)
        Me.labLockoutPassVal.MinimumSize = New System.Drawing.Size(100, 20)
        Me.labLockoutPassVal.Name = "labLockoutPassVal"
        Me.labLockoutPassVal.Size = New System.Drawing.Size(124, 20)
        Me.labLockoutPassVal.TabIndex = 16
        Me.labLockoutPassVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labOperatorPass
        '
        Me.labOperatorPass.AutoSize = True
        Me.labOperatorPass.Location = New System.Drawing.Point(5, 76)
        Me.labOperatorPass.Name = "labOperatorPass"
        Me.labOperatorPass.Size = New System.Drawing.Size(54, 13)
        Me.labOperatorPass.TabIndex = 15
        Me.labOperatorPass.Text = "Operator :"
        '
        'labProgrammerPass
        '
        Me.labProgrammerPass.AutoSize = True
        Me.labProgrammerPass.Location = New System.Drawing.Point(5, 129)
        Me.labProgrammerPass.Name = "labProgrammerPass"
        Me.labProgrammerPass.Size = New System.Drawing.Size(69, 13)
        Me.labProgrammerPass.TabIndex = 14
        Me.labProgrammerPass.Text = "Programmer :"
        '
        'labMaintenancePass
        '
        Me.labMaintenancePass.AutoSize = True
        Me.labMaintenancePass.Location = New System.Drawing.Point(5, 182)
        Me.labMaintenancePass.Name = "labMaintenancePass"
        Me.labMaintenancePass.Size = New System.Drawing.Size(75, 13)
        Me.labMaintenancePass.TabIndex = 13
        Me.labMaintenancePass.Text = "Maintenance :"
        '
        'labLockoutPass
        '
        Me.labLockoutPass.AutoSize = True
        Me.labLockoutPass.Location = New System.Drawing.Point(5, 24)
        Me.labLockoutPass.Name = "labLockoutPass"
        Me.labLockoutPass.Size = New System.Drawing.Size(52, 13)
        Me.labLockoutPass.TabIndex = 12
        Me.labLockoutPass.Text = "Lockout :"
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.Location = New System.Drawing.Point(500, 252)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 27)
        Me.btnCancel.TabIndex = 270
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.AutoSize = True
        Me.btnOK.Location = New System.Drawing.Point(404, 252)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 27)
        Me.btnOK.TabIndex = 269
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'panApplication
        '
        Me.panApplication.Controls.Add(Me.labApplicationSettings)
        Me.panApplication.Controls.Add(Me.labApplicationSettingsSeparator)
        Me.panApplication.Controls.Add(Me.cboAppTerminate)
        Me.panApplication.Controls.Add(Me.labAppTerminate)
        Me.panApplication.Controls.Add(Me.cboProgramDisplayMode)
        Me.panApplication.Controls.Add(Me.labProgramDisplayMode)
        Me.panApplication.Controls.Add(Me.cboStartupMode)
        Me.panApplication.Controls.Add(Me.labStartupMode)
        Me.panApplication.Location = New System.Drawing.Point(206, 13)
        Me.panApplication.Name = "panApplication"
        Me.panApplication.Size = New System.Drawing.Size(382, 264)
        Me.panApplication.TabIndex = 271
        '
        'labApplicationSettings
        '
        Me.labApplicationSettings.AutoSize = True
        Me.labApplicationSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labApplicationSettings.Location = New System.Drawing.Point(14, 3)
        Me.labApplicationSettings.Name = "labApplicationSettings"
        Me.labApplicationSettings.Size = New System.Drawing.Size(120, 13)
        Me.labApplicationSettings.TabIndex = 264
        Me.labApplicationSettings.Text = "Application Settings"
        '
        'labApplicationSettingsSeparator
        '
        Me.labApplicationSettingsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labApplicationSettingsSeparator.Location = New System.Drawing.Point(5, 9)
        Me.labApplicationSettingsSeparator.Name = "labApplicationSettingsSeparator"
        Me.labApplicationSettingsSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labApplicationSettingsSeparator.TabIndex = 263
        Me.labApplicationSettingsSeparator.Text = "Label3"
        '
        'cboAppTerminate
        '
        Me.cboAppTerminate.FormattingEnabled = True
        Me.cboAppTerminate.Location = New System.Drawing.Point(5, 184)
        Me.cboAppTerminate.Name = "cboAppTerminate"
        Me.cboAppTerminate.Size = New System.Drawing.Size(159, 21)
        Me.cboAppTerminate.TabIndex = 12
        '
        'labAppTerminate
        '
        Me.labAppTerminate.AutoSize = True
        Me.labAppTerminate.Location = New System.Drawing.Point(2, 160)
        Me.labAppTerminate.Name = "labAppTerminate"
        Me.labAppTerminate.Size = New System.Drawing.Size(152, 13)
        Me.labAppTerminate.TabIndex = 11
        Me.labAppTerminate.Text = "When Application Terminates :"
        '
        'cboProgramDisplayMode
        '
        Me.cboProgramDisplayMode.FormattingEnabled = True
        Me.cboProgramDisplayMode.Location = New System.Drawing.Point(5, 118)
        Me.cboProgramDisplayMode.Name = "cboProgramDisplayMode"
        Me.cboProgramDisplayMode.Size = New System.Drawing.Size(159, 21)
        Me.cboProgramDisplayMode.TabIndex = 10
        '
        'labProgramDisplayMode
        '
        Me.labProgramDisplayMode.AutoSize = True
        Me.labProgramDisplayMode.Location = New System.Drawing.Point(2, 94)
        Me.labProgramDisplayMode.Name = "labProgramDisplayMode"
        Me.labProgramDisplayMode.Size = New System.Drawing.Size(132, 13)
        Me.labProgramDisplayMode.TabIndex = 9
        Me.labProgramDisplayMode.Text = "Application Display Mode :"
        '
        'cboStartupMode
        '
        Me.cboStartupMode.FormattingEnabled = True
        Me.cboStartupMode.Location = New System.Drawing.Point(5, 53)
        Me.cboStartupMode.Name = "cboStartupMode"
        Me.cboStartupMode.Size = New System.Drawing.Size(159, 21)
        Me.cboStartupMode.TabIndex = 8
        '
        'labStartupMode
        '
        Me.labStartupMode.AutoSize = True
        Me.labStartupMode.Location = New System.Drawing.Point(2, 29)
        Me.labStartupMode.Name = "labStartupMode"
        Me.labStartupMode.Size = New System.Drawing.Size(80, 13)
        Me.labStartupMode.TabIndex = 7
        Me.labStartupMode.Text = "Start-up Mode :"
        '
        'panCommunications
        '
        Me.panCommunications.Controls.Add(Me.tbDevToolPanel)
        Me.panCommunications.Controls.Add(Me.TableLayoutPanel1)
        Me.panCommunications.Controls.Add(Me.labCommunicationsSettings)
        Me.panCommunications.Controls.Add(Me.labCommunicationsSettingsSeparator)
        Me.panCommunications.Location = New System.Drawing.Point(206, 12)
        Me.panCommunications.Name = "panCommunications"
        Me.panCommunications.Size = New System.Drawing.Size(379, 187)
        Me.panCommunications.TabIndex = 272
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.chkIgnoreChecksums, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkIgnoreCommsErrors, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.chkIgnoreTimeouts, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tblDebugPanel, 0, 5)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(379, 153)
        Me.TableLayoutPanel1.TabIndex = 266
        '
        'chkIgnoreChecksums
        '
        Me.chkIgnoreChecksums.AutoSize = True
        Me.chkIgnoreChecksums.Checked = True
        Me.chkIgnoreChecksums.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnoreChecksums.Location = New System.Drawing.Point(3, 3)
        Me.chkIgnoreChecksums.Name = "chkIgnoreChecksums"
        Me.chkIgnoreChecksums.Size = New System.Drawing.Size(216, 17)
        Me.chkIgnoreChecksums.TabIndex = 10
        Me.chkIgnoreChecksums.Text = "Ignore communications checksum errors"
        Me.chkIgnoreChecksums.UseVisualStyleBackColor = True
        '
        'chkIgnoreCommsErrors
        '
        Me.chkIgnoreCommsErrors.AllowDrop = True
        Me.chkIgnoreCommsErrors.AutoSize = True
        Me.chkIgnoreCommsErrors.Checked = True
        Me.chkIgnoreCommsErrors.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnoreCommsErrors.Location = New System.Drawing.Point(3, 49)
        Me.chkIgnoreCommsErrors.Name = "chkIgnoreCommsErrors"
        Me.chkIgnoreCommsErrors.Size = New System.Drawing.Size(164, 17)
        Me.chkIgnoreCommsErrors.TabIndex = 265
        Me.chkIgnoreCommsErrors.Text = "Ignore communications errors"
        Me.chkIgnoreCommsErrors.UseVisualStyleBackColor = True
        '
        'chkIgnoreTimeouts
        '
        Me.chkIgnoreTimeouts.AutoSize = True
        Me.chkIgnoreTimeouts.Checked = True
        Me.chkIgnoreTimeouts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnoreTimeouts.Location = New System.Drawing.Point(3, 26)
        Me.chkIgnoreTimeouts.Name = "chkIgnoreTimeouts"
        Me.chkIgnoreTimeouts.Size = New System.Drawing.Size(177, 17)
        Me.chkIgnoreTimeouts.TabIndex = 9
        Me.chkIgnoreTimeouts.Text = "Ignore communications timeouts"
        Me.chkIgnoreTimeouts.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.53623!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.46377!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtDebugPwd, 1, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 92)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(263, 26)
        Me.TableLayoutPanel3.TabIndex = 267
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Debug password"
        '
        'txtDebugPwd
        '
        Me.txtDebugPwd.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtDebugPwd.Location = New System.Drawing.Point(141, 3)
        Me.txtDebugPwd.Name = "txtDebugPwd"
        Me.txtDebugPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDebugPwd.Size = New System.Drawing.Size(119, 20)
        Me.txtDebugPwd.TabIndex = 1
        '
        'tblDebugPanel
        '
        Me.tblDebugPanel.AutoSize = True
        Me.tblDebugPanel.ColumnCount = 3
        Me.tblDebugPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblDebugPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblDebugPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblDebugPanel.Controls.Add(Me.chkDebugWindow, 0, 0)
        Me.tblDebugPanel.Controls.Add(Me.udInterval, 1, 0)
        Me.tblDebugPanel.Controls.Add(Me.Label1, 2, 0)
        Me.tblDebugPanel.Location = New System.Drawing.Point(3, 124)
        Me.tblDebugPanel.Name = "tblDebugPanel"
        Me.tblDebugPanel.RowCount = 1
        Me.tblDebugPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblDebugPanel.Size = New System.Drawing.Size(243, 26)
        Me.tblDebugPanel.TabIndex = 266
        Me.tblDebugPanel.Visible = False
        '
        'chkDebugWindow
        '
        Me.chkDebugWindow.AllowDrop = True
        Me.chkDebugWindow.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkDebugWindow.AutoSize = True
        Me.chkDebugWindow.CausesValidation = False
        Me.chkDebugWindow.Location = New System.Drawing.Point(3, 4)
        Me.chkDebugWindow.Name = "chkDebugWindow"
        Me.chkDebugWindow.Size = New System.Drawing.Size(125, 17)
        Me.chkDebugWindow.TabIndex = 266
        Me.chkDebugWindow.Text = "Show debug window"
        Me.chkDebugWindow.UseVisualStyleBackColor = True
        '
        'udInterval
        '
        Me.udInterval.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.udInterval.AutoSize = True
        Me.udInterval.Location = New System.Drawing.Point(134, 3)
        Me.udInterval.Maximum = New Decimal(New Integer() {5500, 0, 0, 0})
        Me.udInterval.Name = "udInterval"
        Me.udInterval.Size = New System.Drawing.Size(47, 20)
        Me.udInterval.TabIndex = 267
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(187, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 268
        Me.Label1.Text = "ms polling"
        '
        'labCommunicationsSettings
        '
        Me.labCommunicationsSettings.AutoSize = True
        Me.labCommunicationsSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCommunicationsSettings.Location = New System.Drawing.Point(10, 3)
        Me.labCommunicationsSettings.Name = "labCommunicationsSettings"
        Me.labCommunicationsSettings.Size = New System.Drawing.Size(148, 13)
        Me.labCommunicationsSettings.TabIndex = 264
        Me.labCommunicationsSettings.Text = "Communications Settings"
        '
        'labCommunicationsSettingsSeparator
        '
        Me.labCommunicationsSettingsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labCommunicationsSettingsSeparator.Location = New System.Drawing.Point(5, 9)
        Me.labCommunicationsSettingsSeparator.Name = "labCommunicationsSettingsSeparator"
        Me.labCommunicationsSettingsSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labCommunicationsSettingsSeparator.TabIndex = 263
        Me.labCommunicationsSettingsSeparator.Text = "Label3"
        '
        'panHistory
        '
        Me.panHistory.Controls.Add(Me.labHistorySettings)
        Me.panHistory.Controls.Add(Me.labHistorySettingsSeparator)
        Me.panHistory.Controls.Add(Me.chkWarningHistory)
        Me.panHistory.Controls.Add(Me.chkAlarmHistory)
        Me.panHistory.Controls.Add(Me.chkEventHistory)
        Me.panHistory.Location = New System.Drawing.Point(206, 42)
        Me.panHistory.Name = "panHistory"
        Me.panHistory.Size = New System.Drawing.Size(228, 20)
        Me.panHistory.TabIndex = 273
        '
        'labHistorySettings
        '
        Me.labHistorySettings.AutoSize = True
        Me.labHistorySettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHistorySettings.Location = New System.Drawing.Point(14, 3)
        Me.labHistorySettings.Name = "labHistorySettings"
        Me.labHistorySettings.Size = New System.Drawing.Size(46, 13)
        Me.labHistorySettings.TabIndex = 264
        Me.labHistorySettings.Text = "History"
        '
        'labHistorySettingsSeparator
        '
        Me.labHistorySettingsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labHistorySettingsSeparator.Location = New System.Drawing.Point(5, 9)
        Me.labHistorySettingsSeparator.Name = "labHistorySettingsSeparator"
        Me.labHistorySettingsSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labHistorySettingsSeparator.TabIndex = 263
        Me.labHistorySettingsSeparator.Text = "Label3"
        '
        'chkWarningHistory
        '
        Me.chkWarningHistory.AutoSize = True
        Me.chkWarningHistory.Location = New System.Drawing.Point(23, 79)
        Me.chkWarningHistory.MaximumSize = New System.Drawing.Size(190, 0)
        Me.chkWarningHistory.Name = "chkWarningHistory"
        Me.chkWarningHistory.Size = New System.Drawing.Size(166, 17)
        Me.chkWarningHistory.TabIndex = 17
        Me.chkWarningHistory.Text = "Do not display warning history"
        Me.chkWarningHistory.UseVisualStyleBackColor = True
        '
        'chkAlarmHistory
        '
        Me.chkAlarmHistory.AutoSize = True
        Me.chkAlarmHistory.Location = New System.Drawing.Point(23, 38)
        Me.chkAlarmHistory.MaximumSize = New System.Drawing.Size(190, 0)
        Me.chkAlarmHistory.Name = "chkAlarmHistory"
        Me.chkAlarmHistory.Size = New System.Drawing.Size(154, 17)
        Me.chkAlarmHistory.TabIndex = 16
        Me.chkAlarmHistory.Text = "Do not display alarm history"
        Me.chkAlarmHistory.UseVisualStyleBackColor = True
        '
        'chkEventHistory
        '
        Me.chkEventHistory.AutoSize = True
        Me.chkEventHistory.Location = New System.Drawing.Point(23, 120)
        Me.chkEventHistory.MaximumSize = New System.Drawing.Size(190, 0)
        Me.chkEventHistory.Name = "chkEventHistory"
        Me.chkEventHistory.Size = New System.Drawing.Size(156, 17)
        Me.chkEventHistory.TabIndex = 15
        Me.chkEventHistory.Text = "Do not display event history"
        Me.chkEventHistory.UseVisualStyleBackColor = True
        '
        'panFeatures
        '
        Me.panFeatures.Controls.Add(Me.chkLogKeyMetrics)
        Me.panFeatures.Controls.Add(Me.labHotkey)
        Me.panFeatures.Controls.Add(Me.cboHotkey)
        Me.panFeatures.Controls.Add(Me.chkAllowUsersToTypeParameterValues)
        Me.panFeatures.Controls.Add(Me.labFeatureSettings)
        Me.panFeatures.Controls.Add(Me.labFeatureSettingsSeparator)
        Me.panFeatures.Controls.Add(Me.chkHotkeyOff)
        Me.panFeatures.Controls.Add(Me.chkSounds)
        Me.panFeatures.Location = New System.Drawing.Point(206, 68)
        Me.panFeatures.Name = "panFeatures"
        Me.panFeatures.Size = New System.Drawing.Size(228, 20)
        Me.panFeatures.TabIndex = 274
        '
        'chkLogKeyMetrics
        '
        Me.chkLogKeyMetrics.AutoSize = True
        Me.chkLogKeyMetrics.Location = New System.Drawing.Point(10, 139)
        Me.chkLogKeyMetrics.MaximumSize = New System.Drawing.Size(192, 0)
        Me.chkLogKeyMetrics.Name = "chkLogKeyMetrics"
        Me.chkLogKeyMetrics.Size = New System.Drawing.Size(192, 17)
        Me.chkLogKeyMetrics.TabIndex = 268
        Me.chkLogKeyMetrics.Text = "Log key metrics when alarms occur"
        Me.chkLogKeyMetrics.UseVisualStyleBackColor = True
        '
        'labHotkey
        '
        Me.labHotkey.AutoSize = True
        Me.labHotkey.Location = New System.Drawing.Point(27, 78)
        Me.labHotkey.Name = "labHotkey"
        Me.labHotkey.Size = New System.Drawing.Size(41, 13)
        Me.labHotkey.TabIndex = 267
        Me.labHotkey.Text = "Hotkey"
        '
        'cboHotkey
        '
        Me.cboHotkey.FormattingEnabled = True
        Me.cboHotkey.Location = New System.Drawing.Point(101, 75)
        Me.cboHotkey.Name = "cboHotkey"
        Me.cboHotkey.Size = New System.Drawing.Size(87, 21)
        Me.cboHotkey.TabIndex = 266
        '
        'chkAllowUsersToTypeParameterValues
        '
        Me.chkAllowUsersToTypeParameterValues.AutoSize = True
        Me.chkAllowUsersToTypeParameterValues.Location = New System.Drawing.Point(10, 109)
        Me.chkAllowUsersToTypeParameterValues.MaximumSize = New System.Drawing.Size(192, 0)
        Me.chkAllowUsersToTypeParameterValues.Name = "chkAllowUsersToTypeParameterValues"
        Me.chkAllowUsersToTypeParameterValues.Size = New System.Drawing.Size(192, 17)
        Me.chkAllowUsersToTypeParameterValues.TabIndex = 265
        Me.chkAllowUsersToTypeParameterValues.Text = "Allow user to type parameter values"
        Me.chkAllowUsersToTypeParameterValues.UseVisualStyleBackColor = True
        '
        'labFeatureSettings
        '
        Me.labFeatureSettings.AutoSize = True
        Me.labFeatureSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFeatureSettings.Location = New System.Drawing.Point(14, 3)
        Me.labFeatureSettings.Name = "labFeatureSettings"
        Me.labFeatureSettings.Size = New System.Drawing.Size(56, 13)
        Me.labFeatureSettings.TabIndex = 264
        Me.labFeatureSettings.Text = "Features"
        '
        'labFeatureSettingsSeparator
        '
        Me.labFeatureSettingsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFeatureSettingsSeparator.Location = New System.Drawing.Point(5, 9)
        Me.labFeatureSettingsSeparator.Name = "labFeatureSettingsSeparator"
        Me.labFeatureSettingsSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labFeatureSettingsSeparator.TabIndex = 263
        Me.labFeatureSettingsSeparator.Text = "Label3"
        '
        'chkHotkeyOff
        '
        Me.chkHotkeyOff.AutoSize = True
        Me.chkHotkeyOff.Location = New System.Drawing.Point(10, 54)
        Me.chkHotkeyOff.MaximumSize = New System.Drawing.Size(192, 0)
        Me.chkHotkeyOff.Name = "chkHotkeyOff"
        Me.chkHotkeyOff.Size = New System.Drawing.Size(126, 17)
        Me.chkHotkeyOff.TabIndex = 10
        Me.chkHotkeyOff.Text = "Hotkey turns laser off"
        Me.chkHotkeyOff.UseVisualStyleBackColor = True
        '
        'chkSounds
        '
        Me.chkSounds.AutoSize = True
        Me.chkSounds.Location = New System.Drawing.Point(10, 26)
        Me.chkSounds.MaximumSize = New System.Drawing.Size(192, 0)
        Me.chkSounds.Name = "chkSounds"
        Me.chkSounds.Size = New System.Drawing.Size(98, 17)
        Me.chkSounds.TabIndex = 3
        Me.chkSounds.Text = "Enable Sounds"
        Me.chkSounds.UseVisualStyleBackColor = True
        '
        'panLanguage
        '
        Me.panLanguage.Controls.Add(Me.labLanguages)
        Me.panLanguage.Controls.Add(Me.labLanguagesSeparator)
        Me.panLanguage.Controls.Add(Me.cboLanguage)
        Me.panLanguage.Controls.Add(Me.labLanguage)
        Me.panLanguage.Location = New System.Drawing.Point(206, 121)
        Me.panLanguage.Name = "panLanguage"
        Me.panLanguage.Size = New System.Drawing.Size(341, 120)
        Me.panLanguage.TabIndex = 277
        '
        'labLanguages
        '
        Me.labLanguages.AutoSize = True
        Me.labLanguages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLanguages.Location = New System.Drawing.Point(14, 3)
        Me.labLanguages.Name = "labLanguages"
        Me.labLanguages.Size = New System.Drawing.Size(69, 13)
        Me.labLanguages.TabIndex = 280
        Me.labLanguages.Text = "Languages"
        '
        'labLanguagesSeparator
        '
        Me.labLanguagesSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labLanguagesSeparator.Location = New System.Drawing.Point(5, 9)
        Me.labLanguagesSeparator.Name = "labLanguagesSeparator"
        Me.labLanguagesSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labLanguagesSeparator.TabIndex = 279
        Me.labLanguagesSeparator.Text = "Label3"
        '
        'cboLanguage
        '
        Me.cboLanguage.FormattingEnabled = True
        Me.cboLanguage.Location = New System.Drawing.Point(8, 41)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(159, 21)
        Me.cboLanguage.TabIndex = 278
        '
        'labLanguage
        '
        Me.labLanguage.AutoSize = True
        Me.labLanguage.Location = New System.Drawing.Point(5, 25)
        Me.labLanguage.Name = "labLanguage"
        Me.labLanguage.Size = New System.Drawing.Size(61, 13)
        Me.labLanguage.TabIndex = 277
        Me.labLanguage.Text = "Language :"
        '
        'panMaintenance
        '
        Me.panMaintenance.Controls.Add(Me.chkShowDiodeLifeMeter)
        Me.panMaintenance.Controls.Add(Me.labDays)
        Me.panMaintenance.Controls.Add(Me.nudDiodeCalibrationInterval)
        Me.panMaintenance.Controls.Add(Me.labDiodeCalibrationInterval)
        Me.panMaintenance.Controls.Add(Me.labMaintenance)
        Me.panMaintenance.Controls.Add(Me.labMaintenanceSeparator)
        Me.panMaintenance.Controls.Add(Me.chkEnableDiodeCalibrationWarning)
        Me.panMaintenance.Location = New System.Drawing.Point(206, 199)
        Me.panMaintenance.Name = "panMaintenance"
        Me.panMaintenance.Size = New System.Drawing.Size(228, 22)
        Me.panMaintenance.TabIndex = 278
        '
        'chkShowDiodeLifeMeter
        '
        Me.chkShowDiodeLifeMeter.AutoSize = True
        Me.chkShowDiodeLifeMeter.Location = New System.Drawing.Point(10, 109)
        Me.chkShowDiodeLifeMeter.Name = "chkShowDiodeLifeMeter"
        Me.chkShowDiodeLifeMeter.Size = New System.Drawing.Size(141, 17)
        Me.chkShowDiodeLifeMeter.TabIndex = 268
        Me.chkShowDiodeLifeMeter.Text = "Display Diode Life Meter"
        Me.chkShowDiodeLifeMeter.UseVisualStyleBackColor = True
        '
        'labDays
        '
        Me.labDays.AutoSize = True
        Me.labDays.Location = New System.Drawing.Point(181, 55)
        Me.labDays.Name = "labDays"
        Me.labDays.Size = New System.Drawing.Size(31, 13)
        Me.labDays.TabIndex = 267
        Me.labDays.Text = "Days"
        '
        'labDiodeCalibrationInterval
        '
        Me.labDiodeCalibrationInterval.AutoSize = True
        Me.labDiodeCalibrationInterval.Location = New System.Drawing.Point(27, 55)
        Me.labDiodeCalibrationInterval.Name = "labDiodeCalibrationInterval"
        Me.labDiodeCalibrationInterval.Size = New System.Drawing.Size(94, 13)
        Me.labDiodeCalibrationInterval.TabIndex = 266
        Me.labDiodeCalibrationInterval.Text = "Calibration Interval"
        '
        'nudDiodeCalibrationInterval
        '
        Me.nudDiodeCalibrationInterval.Location = New System.Drawing.Point(125, 53)
        Me.nudDiodeCalibrationInterval.Name = "nudDiodeCalibrationInterval"
        Me.nudDiodeCalibrationInterval.Size = New System.Drawing.Size(52, 20)
        Me.nudDiodeCalibrationInterval.TabIndex = 265
        '
        'labMaintenance
        '
        Me.labMaintenance.AutoSize = True
        Me.labMaintenance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMaintenance.Location = New System.Drawing.Point(14, 3)
        Me.labMaintenance.Name = "labMaintenance"
        Me.labMaintenance.Size = New System.Drawing.Size(80, 13)
        Me.labMaintenance.TabIndex = 264
        Me.labMaintenance.Text = "Maintenance"
        '
        'labMaintenanceSeparator
        '
        Me.labMaintenanceSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labMaintenanceSeparator.Location = New System.Drawing.Point(5, 9)
        Me.labMaintenanceSeparator.Name = "labMaintenanceSeparator"
        Me.labMaintenanceSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labMaintenanceSeparator.TabIndex = 263
        Me.labMaintenanceSeparator.Text = "Label3"
        '
        'chkEnableDiodeCalibrationWarning
        '
        Me.chkEnableDiodeCalibrationWarning.AutoSize = True
        Me.chkEnableDiodeCalibrationWarning.Location = New System.Drawing.Point(10, 25)
        Me.chkEnableDiodeCalibrationWarning.Name = "chkEnableDiodeCalibrationWarning"
        Me.chkEnableDiodeCalibrationWarning.Size = New System.Drawing.Size(182, 17)
        Me.chkEnableDiodeCalibrationWarning.TabIndex = 16
        Me.chkEnableDiodeCalibrationWarning.Text = "Warn when diode calibration due"
        Me.chkEnableDiodeCalibrationWarning.UseVisualStyleBackColor = True
        '
        'panFileLocations
        '
        Me.panFileLocations.Controls.Add(Me.txtVisionDataFilelocation)
        Me.panFileLocations.Controls.Add(Me.labVisionDataFilelocation)
        Me.panFileLocations.Controls.Add(Me.txtProcessCycleDataFilelocation)
        Me.panFileLocations.Controls.Add(Me.labProcessCycleDataFilelocation)
        Me.panFileLocations.Controls.Add(Me.txtParameterSetDataFilelocation)
        Me.panFileLocations.Controls.Add(Me.labParameterSetDataFilelocation)
        Me.panFileLocations.Controls.Add(Me.txtLogFileLocation)
        Me.panFileLocations.Controls.Add(Me.labLogFilelocation)
        Me.panFileLocations.Controls.Add(Me.labFileLocations)
        Me.panFileLocations.Controls.Add(Me.labFileLocationsSeparator)
        Me.panFileLocations.Location = New System.Drawing.Point(206, 94)
        Me.panFileLocations.Name = "panFileLocations"
        Me.panFileLocations.Size = New System.Drawing.Size(382, 20)
        Me.panFileLocations.TabIndex = 279
        '
        'txtVisionDataFilelocation
        '
        Me.txtVisionDataFilelocation.Location = New System.Drawing.Point(6, 199)
        Me.txtVisionDataFilelocation.Name = "txtVisionDataFilelocation"
        Me.txtVisionDataFilelocation.Size = New System.Drawing.Size(373, 20)
        Me.txtVisionDataFilelocation.TabIndex = 272
        '
        'labVisionDataFilelocation
        '
        Me.labVisionDataFilelocation.AutoSize = True
        Me.labVisionDataFilelocation.Location = New System.Drawing.Point(6, 178)
        Me.labVisionDataFilelocation.Name = "labVisionDataFilelocation"
        Me.labVisionDataFilelocation.Size = New System.Drawing.Size(130, 13)
        Me.labVisionDataFilelocation.TabIndex = 271
        Me.labVisionDataFilelocation.Text = "Vision Data File Location :"
        '
        'txtProcessCycleDataFilelocation
        '
        Me.txtProcessCycleDataFilelocation.Location = New System.Drawing.Point(6, 150)
        Me.txtProcessCycleDataFilelocation.Name = "txtProcessCycleDataFilelocation"
        Me.txtProcessCycleDataFilelocation.Size = New System.Drawing.Size(373, 20)
        Me.txtProcessCycleDataFilelocation.TabIndex = 270
        '
        'labProcessCycleDataFilelocation
        '
        Me.labProcessCycleDataFilelocation.AutoSize = True
        Me.labProcessCycleDataFilelocation.Location = New System.Drawing.Point(6, 129)
        Me.labProcessCycleDataFilelocation.Name = "labProcessCycleDataFilelocation"
        Me.labProcessCycleDataFilelocation.Size = New System.Drawing.Size(169, 13)
        Me.labProcessCycleDataFilelocation.TabIndex = 269
        Me.labProcessCycleDataFilelocation.Text = "Process Cycle Data File Location :"
        '
        'txtParameterSetDataFilelocation
        '
        Me.txtParameterSetDataFilelocation.Location = New System.Drawing.Point(6, 101)
        Me.txtParameterSetDataFilelocation.Name = "txtParameterSetDataFilelocation"
        Me.txtParameterSetDataFilelocation.Size = New System.Drawing.Size(373, 20)
        Me.txtParameterSetDataFilelocation.TabIndex = 268
        '
        'labParameterSetDataFilelocation
        '
        Me.labParameterSetDataFilelocation.AutoSize = True
        Me.labParameterSetDataFilelocation.Location = New System.Drawing.Point(6, 80)
        Me.labParameterSetDataFilelocation.Name = "labParameterSetDataFilelocation"
        Me.labParameterSetDataFilelocation.Size = New System.Drawing.Size(169, 13)
        Me.labParameterSetDataFilelocation.TabIndex = 267
        Me.labParameterSetDataFilelocation.Text = "Parameter Set Data File Location :"
        '
        'txtLogFileLocation
        '
        Me.txtLogFileLocation.Location = New System.Drawing.Point(6, 52)
        Me.txtLogFileLocation.Name = "txtLogFileLocation"
        Me.txtLogFileLocation.Size = New System.Drawing.Size(373, 20)
        Me.txtLogFileLocation.TabIndex = 266
        '
        'labLogFilelocation
        '
        Me.labLogFilelocation.AutoSize = True
        Me.labLogFilelocation.Location = New System.Drawing.Point(6, 31)
        Me.labLogFilelocation.Name = "labLogFilelocation"
        Me.labLogFilelocation.Size = New System.Drawing.Size(94, 13)
        Me.labLogFilelocation.TabIndex = 265
        Me.labLogFilelocation.Text = "Log File Location :"
        '
        'labFileLocations
        '
        Me.labFileLocations.AutoSize = True
        Me.labFileLocations.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFileLocations.Location = New System.Drawing.Point(14, 3)
        Me.labFileLocations.Name = "labFileLocations"
        Me.labFileLocations.Size = New System.Drawing.Size(86, 13)
        Me.labFileLocations.TabIndex = 264
        Me.labFileLocations.Text = "File Locations"
        '
        'labFileLocationsSeparator
        '
        Me.labFileLocationsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFileLocationsSeparator.Location = New System.Drawing.Point(5, 9)
        Me.labFileLocationsSeparator.Name = "labFileLocationsSeparator"
        Me.labFileLocationsSeparator.Size = New System.Drawing.Size(200, 2)
        Me.labFileLocationsSeparator.TabIndex = 263
        Me.labFileLocationsSeparator.Text = "Label3"
        '
        'picSecureFeatures
        '
        Me.picSecureFeatures.Location = New System.Drawing.Point(480, 251)
        Me.picSecureFeatures.Name = "picSecureFeatures"
        Me.picSecureFeatures.Size = New System.Drawing.Size(18, 21)
        Me.picSecureFeatures.TabIndex = 280
        Me.picSecureFeatures.TabStop = False
        '
        'tbDevToolPanel
        '
        Me.tbDevToolPanel.AutoSize = True
        Me.tbDevToolPanel.ColumnCount = 2
        Me.tbDevToolPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.5876!))
        Me.tbDevToolPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.4124!))
        Me.tbDevToolPanel.Controls.Add(Me.chbDevTools, 0, 0)
        Me.tbDevToolPanel.Controls.Add(Me.Label3, 1, 0)
        Me.tbDevToolPanel.Location = New System.Drawing.Point(3, 154)
        Me.tbDevToolPanel.Name = "tbDevToolPanel"
        Me.tbDevToolPanel.RowCount = 1
        Me.tbDevToolPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tbDevToolPanel.Size = New System.Drawing.Size(371, 28)
        Me.tbDevToolPanel.TabIndex = 267
        Me.tbDevToolPanel.Visible = False
        '
        'chbDevTools
        '
        Me.chbDevTools.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chbDevTools.AutoSize = True
        Me.chbDevTools.Location = New System.Drawing.Point(3, 5)
        Me.chbDevTools.Name = "chbDevTools"
        Me.chbDevTools.Size = New System.Drawing.Size(148, 17)
        Me.chbDevTools.TabIndex = 0
        Me.chbDevTools.Text = "Show Development Tools"
        Me.chbDevTools.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(160, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(199, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "-   Restart FiberView to activate changes"
        '
        'frmFibreViewSettings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(605, 287)
        Me.Controls.Add(Me.panCommunications)
        Me.Controls.Add(Me.panLanguage)
        Me.Controls.Add(Me.panApplication)
        Me.Controls.Add(Me.panFeatures)
        Me.Controls.Add(Me.panFileLocations)
        Me.Controls.Add(Me.panHistory)
        Me.Controls.Add(Me.panPasswords)
        Me.Controls.Add(Me.panMaintenance)
        Me.Controls.Add(Me.picSecureFeatures)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TreeView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFibreViewSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FiberView Options"
        Me.panPasswords.ResumeLayout(False)
        Me.panPasswords.PerformLayout()
        Me.panApplication.ResumeLayout(False)
        Me.panApplication.PerformLayout()
        Me.panCommunications.ResumeLayout(False)
        Me.panCommunications.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.tblDebugPanel.ResumeLayout(False)
        Me.tblDebugPanel.PerformLayout()
        CType(Me.udInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panHistory.ResumeLayout(False)
        Me.panHistory.PerformLayout()
        Me.panFeatures.ResumeLayout(False)
        Me.panFeatures.PerformLayout()
        Me.panLanguage.ResumeLayout(False)
        Me.panLanguage.PerformLayout()
        Me.panMaintenance.ResumeLayout(False)
        Me.panMaintenance.PerformLayout()
        CType(Me.nudDiodeCalibrationInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFileLocations.ResumeLayout(False)
        Me.panFileLocations.PerformLayout()
        CType(Me.picSecureFeatures, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbDevToolPanel.ResumeLayout(False)
        Me.tbDevToolPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents panPasswords As System.Windows.Forms.Panel
    Friend WithEvents btnEditOperatorPass As System.Windows.Forms.Button
    Friend WithEvents btnEditProgrammerPass As System.Windows.Forms.Button
    Friend WithEvents btnEditMaintenancePass As System.Windows.Forms.Button
    Friend WithEvents btnEditLockedPass As System.Windows.Forms.Button
    Friend WithEvents labOperatorPassVal As System.Windows.Forms.Label
    Friend WithEvents labMaintenancePassVal As System.Windows.Forms.Label
    Friend WithEvents labProgrammerPassVal As System.Windows.Forms.Label
    Friend WithEvents labLockoutPassVal As System.Windows.Forms.Label
    Friend WithEvents labOperatorPass As System.Windows.Forms.Label
    Friend WithEvents labProgrammerPass As System.Windows.Forms.Label
    Friend WithEvents labMaintenancePass As System.Windows.Forms.Label
    Friend WithEvents labLockoutPass As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents panApplication As System.Windows.Forms.Panel
    Friend WithEvents cboAppTerminate As System.Windows.Forms.ComboBox
    Friend WithEvents labAppTerminate As System.Windows.Forms.Label
    Friend WithEvents cboProgramDisplayMode As System.Windows.Forms.ComboBox
    Friend WithEvents labProgramDisplayMode As System.Windows.Forms.Label
    Friend WithEvents cboStartupMode As System.Windows.Forms.ComboBox
    Friend WithEvents labStartupMode As System.Windows.Forms.Label
    Friend WithEvents panCommunications As System.Windows.Forms.Panel
    Friend WithEvents chkIgnoreChecksums As System.Windows.Forms.CheckBox
    Friend WithEvents chkIgnoreTimeouts As System.Windows.Forms.CheckBox
    Friend WithEvents panHistory As System.Windows.Forms.Panel
    Friend WithEvents chkWarningHistory As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlarmHistory As System.Windows.Forms.CheckBox
    Friend WithEvents chkEventHistory As System.Windows.Forms.CheckBox
    Friend WithEvents panFeatures As System.Windows.Forms.Panel
    Friend WithEvents chkHotkeyOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkSounds As System.Windows.Forms.CheckBox
    Friend WithEvents panLanguage As System.Windows.Forms.Panel
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents labLanguage As System.Windows.Forms.Label
    Friend WithEvents labPasswords As System.Windows.Forms.Label
    Friend WithEvents labPasswordsSeparator As System.Windows.Forms.Label
    Friend WithEvents labApplicationSettings As System.Windows.Forms.Label
    Friend WithEvents labApplicationSettingsSeparator As System.Windows.Forms.Label
    Friend WithEvents labCommunicationsSettings As System.Windows.Forms.Label
    Friend WithEvents labCommunicationsSettingsSeparator As System.Windows.Forms.Label
    Friend WithEvents labHistorySettings As System.Windows.Forms.Label
    Friend WithEvents labHistorySettingsSeparator As System.Windows.Forms.Label
    Friend WithEvents labFeatureSettings As System.Windows.Forms.Label
    Friend WithEvents labFeatureSettingsSeparator As System.Windows.Forms.Label
    Friend WithEvents labLanguages As System.Windows.Forms.Label
    Friend WithEvents labLanguagesSeparator As System.Windows.Forms.Label
    Friend WithEvents panMaintenance As System.Windows.Forms.Panel
    Friend WithEvents labDiodeCalibrationInterval As System.Windows.Forms.Label
    Friend WithEvents nudDiodeCalibrationInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMaintenance As System.Windows.Forms.Label
    Friend WithEvents labMaintenanceSeparator As System.Windows.Forms.Label
    Friend WithEvents chkEnableDiodeCalibrationWarning As System.Windows.Forms.CheckBox
    Friend WithEvents labDays As System.Windows.Forms.Label
    Friend WithEvents panFileLocations As System.Windows.Forms.Panel
    Friend WithEvents labFileLocations As System.Windows.Forms.Label
    Friend WithEvents labFileLocationsSeparator As System.Windows.Forms.Label
    Friend WithEvents labLogFilelocation As System.Windows.Forms.Label
    Friend WithEvents txtLogFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtParameterSetDataFilelocation As System.Windows.Forms.TextBox
    Friend WithEvents labParameterSetDataFilelocation As System.Windows.Forms.Label
    Friend WithEvents txtProcessCycleDataFilelocation As System.Windows.Forms.TextBox
    Friend WithEvents labProcessCycleDataFilelocation As System.Windows.Forms.Label
    Friend WithEvents txtVisionDataFilelocation As System.Windows.Forms.TextBox
    Friend WithEvents labVisionDataFilelocation As System.Windows.Forms.Label
    Friend WithEvents chkAllowUsersToTypeParameterValues As System.Windows.Forms.CheckBox
    Friend WithEvents labHotkey As System.Windows.Forms.Label
    Friend WithEvents cboHotkey As System.Windows.Forms.ComboBox
    Friend WithEvents picSecureFeatures As System.Windows.Forms.PictureBox
    Friend WithEvents chkShowDiodeLifeMeter As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogKeyMetrics As System.Windows.Forms.CheckBox
    Friend WithEvents chkIgnoreCommsErrors As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkDebugWindow As System.Windows.Forms.CheckBox
    Friend WithEvents tblDebugPanel As TableLayoutPanel
    Friend WithEvents udInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDebugPwd As TextBox
    Friend WithEvents tbDevToolPanel As TableLayoutPanel
    Friend WithEvents chbDevTools As CheckBox
    Friend WithEvents Label3 As Label
End Class
