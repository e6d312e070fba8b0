Partial Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.labMonitorChannel4Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel4Val.TabIndex = 60
        Me.labMonitorChannel4Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labMonitorChannel4Title.AutoSize = true
        Me.labMonitorChannel4Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labMonitorChannel4Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel4Title.Name = "labMonitorChannel4Title"
        Me.labMonitorChannel4Title.Size = New System.Drawing.Size(97, 13)
        Me.labMonitorChannel4Title.TabIndex = 59
        Me.labMonitorChannel4Title.Text = "24 Volt Monitor 1"
        Me.picMonitorChannel4.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel4.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel4.Name = "picMonitorChannel4"
        Me.picMonitorChannel4.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel4.TabIndex = 58
        Me.picMonitorChannel4.TabStop = false
        Me.panMonitorChannel3.Controls.Add(Me.nudMonitorChannel3Max)
        Me.panMonitorChannel3.Controls.Add(Me.labMonitorChannel3Min)
        Me.panMonitorChannel3.Controls.Add(Me.labMonitorChannel3Max)
        Me.panMonitorChannel3.Controls.Add(Me.nudMonitorChannel3Min)
        Me.panMonitorChannel3.Controls.Add(Me.labMonitorChannel3Val)
        Me.panMonitorChannel3.Controls.Add(Me.labMonitorChannel3Title)
        Me.panMonitorChannel3.Controls.Add(Me.picMonitorChannel3)
        Me.panMonitorChannel3.Location = New System.Drawing.Point(0, 239)
        Me.panMonitorChannel3.Name = "panMonitorChannel3"
        Me.panMonitorChannel3.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel3.TabIndex = 152
        '
        'nudMonitorChannel3Max
        '
        Me.nudMonitorChannel3Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel3Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel3Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel3Max.Name = "nudMonitorChannel3Max"
        Me.nudMonitorChannel3Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel3Max.TabIndex = 65
        Me.nudMonitorChannel3Max.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'labMonitorChannel3Min
        '
        Me.labMonitorChannel3Min.AutoSize = true
        Me.labMonitorChannel3Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel3Min.Name = "labMonitorChannel3Min"
        Me.labMonitorChannel3Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel3Min.TabIndex = 68
        Me.labMonitorChannel3Min.Text = "Min"
        '
        'labMonitorChannel3Max
        '
        Me.labMonitorChannel3Max.AutoSize = true
        Me.labMonitorChannel3Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel3Max.Name = "labMonitorChannel3Max"
        Me.labMonitorChannel3Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel3Max.TabIndex = 67
        Me.labMonitorChannel3Max.Text = "Max"
        '
        'nudMonitorChannel3Min
        '
        Me.nudMonitorChannel3Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel3Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel3Min.Name = "nudMonitorChannel3Min"
        Me.nudMonitorChannel3Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel3Min.TabIndex = 66
        '
        'labMonitorChannel3Val
        '
        Me.labMonitorChannel3Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel3Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel3Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labMonitorChannel3Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel3Val.Name = "labMonitorChannel3Val"
        Me.labMonitorChannel3Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel3Val.TabIndex = 60
        Me.labMonitorChannel3Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMonitorChannel3Title
        '
        Me.labMonitorChannel3Title.AutoSize = true
        Me.labMonitorChannel3Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labMonitorChannel3Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel3Title.Name = "labMonitorChannel3Title"
        Me.labMonitorChannel3Title.Size = New System.Drawing.Size(104, 13)
        Me.labMonitorChannel3Title.TabIndex = 59
        Me.labMonitorChannel3Title.Text = "Current Monitor 2"
        '
        'picMonitorChannel3
        '
        Me.picMonitorChannel3.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel3.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel3.Name = "picMonitorChannel3"
        Me.picMonitorChannel3.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel3.TabIndex = 58
        Me.picMonitorChannel3.TabStop = false
        '
        'panMonitorChannel2
        '
        Me.panMonitorChannel2.Controls.Add(Me.nudMonitorChannel2Max)
        Me.panMonitorChannel2.Controls.Add(Me.labMonitorChannel2Min)
        Me.panMonitorChannel2.Controls.Add(Me.labMonitorChannel2Max)
        Me.panMonitorChannel2.Controls.Add(Me.nudMonitorChannel2Min)
        Me.panMonitorChannel2.Controls.Add(Me.labMonitorChannel2Val)
        Me.panMonitorChannel2.Controls.Add(Me.labMonitorChannel2Title)
        Me.panMonitorChannel2.Controls.Add(Me.picMonitorChannel2)
        Me.panMonitorChannel2.Location = New System.Drawing.Point(0, 120)
        Me.panMonitorChannel2.Name = "panMonitorChannel2"
        Me.panMonitorChannel2.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel2.TabIndex = 151
        '
        'nudMonitorChannel2Max
        '
        Me.nudMonitorChannel2Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel2Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel2Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel2Max.Name = "nudMonitorChannel2Max"
        Me.nudMonitorChannel2Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel2Max.TabIndex = 65
        Me.nudMonitorChannel2Max.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'labMonitorChannel2Min
        '
        Me.labMonitorChannel2Min.AutoSize = true
        Me.labMonitorChannel2Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel2Min.Name = "labMonitorChannel2Min"
        Me.labMonitorChannel2Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel2Min.TabIndex = 68
        Me.labMonitorChannel2Min.Text = "Min"
        '
        'labMonitorChannel2Max
        '
        Me.labMonitorChannel2Max.AutoSize = true
        Me.labMonitorChannel2Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel2Max.Name = "labMonitorChannel2Max"
        Me.labMonitorChannel2Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel2Max.TabIndex = 67
        Me.labMonitorChannel2Max.Text = "Max"
        '
        'nudMonitorChannel2Min
        '
        Me.nudMonitorChannel2Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel2Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel2Min.Name = "nudMonitorChannel2Min"
        Me.nudMonitorChannel2Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel2Min.TabIndex = 66
        '
        'labMonitorChannel2Val
        '
        Me.labMonitorChannel2Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel2Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel2Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labMonitorChannel2Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel2Val.Name = "labMonitorChannel2Val"
        Me.labMonitorChannel2Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel2Val.TabIndex = 60
        Me.labMonitorChannel2Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMonitorChannel2Title
        '
        Me.labMonitorChannel2Title.AutoSize = true
        Me.labMonitorChannel2Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labMonitorChannel2Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel2Title.Name = "labMonitorChannel2Title"
        Me.labMonitorChannel2Title.Size = New System.Drawing.Size(104, 13)
        Me.labMonitorChannel2Title.TabIndex = 59
        Me.labMonitorChannel2Title.Text = "Current Monitor 1"
        '
        'picMonitorChannel2
        '
        Me.picMonitorChannel2.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel2.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel2.Name = "picMonitorChannel2"
        Me.picMonitorChannel2.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel2.TabIndex = 58
        Me.picMonitorChannel2.TabStop = false
        '
        'panMonitorChannel1
        '
        Me.panMonitorChannel1.Controls.Add(Me.nudMonitorChannel1Max)
        Me.panMonitorChannel1.Controls.Add(Me.labMonitorChannel1Min)
        Me.panMonitorChannel1.Controls.Add(Me.labMonitorChannel1Max)
        Me.panMonitorChannel1.Controls.Add(Me.nudMonitorChannel1Min)
        Me.panMonitorChannel1.Controls.Add(Me.labMonitorChannel1Val)
        Me.panMonitorChannel1.Controls.Add(Me.labMonitorChannel1Title)
        Me.panMonitorChannel1.Controls.Add(Me.picMonitorChannel1)
        Me.panMonitorChannel1.Location = New System.Drawing.Point(0, 0)
        Me.panMonitorChannel1.Name = "panMonitorChannel1"
        Me.panMonitorChannel1.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel1.TabIndex = 150
        '
        'nudMonitorChannel1Max
        '
        Me.nudMonitorChannel1Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel1Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel1Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel1Max.Name = "nudMonitorChannel1Max"
        Me.nudMonitorChannel1Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel1Max.TabIndex = 61
        Me.nudMonitorChannel1Max.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'labMonitorChannel1Min
        '
        Me.labMonitorChannel1Min.AutoSize = true
        Me.labMonitorChannel1Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel1Min.Name = "labMonitorChannel1Min"
        Me.labMonitorChannel1Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel1Min.TabIndex = 64
        Me.labMonitorChannel1Min.Text = "Min"
        '
        'labMonitorChannel1Max
        '
        Me.labMonitorChannel1Max.AutoSize = true
        Me.labMonitorChannel1Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel1Max.Name = "labMonitorChannel1Max"
        Me.labMonitorChannel1Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel1Max.TabIndex = 63
        Me.labMonitorChannel1Max.Text = "Max"
        '
        'nudMonitorChannel1Min
        '
        Me.nudMonitorChannel1Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel1Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel1Min.Name = "nudMonitorChannel1Min"
        Me.nudMonitorChannel1Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel1Min.TabIndex = 62
        '
        'labMonitorChannel1Val
        '
        Me.labMonitorChannel1Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel1Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel1Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labMonitorChannel1Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel1Val.Name = "labMonitorChannel1Val"
        Me.labMonitorChannel1Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel1Val.TabIndex = 60
        Me.labMonitorChannel1Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMonitorChannel1Title
        '
        Me.labMonitorChannel1Title.AutoSize = true
        Me.labMonitorChannel1Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labMonitorChannel1Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel1Title.Name = "labMonitorChannel1Title"
        Me.labMonitorChannel1Title.Size = New System.Drawing.Size(39, 13)
        Me.labMonitorChannel1Title.TabIndex = 59
        Me.labMonitorChannel1Title.Text = "FCMS"
        '
        'picMonitorChannel1
        '
        Me.picMonitorChannel1.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel1.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel1.Name = "picMonitorChannel1"
        Me.picMonitorChannel1.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel1.TabIndex = 58
        Me.picMonitorChannel1.TabStop = false
        '
        'panMonitorChannel11
        '
        Me.panMonitorChannel11.Controls.Add(Me.nudMonitorChannel11Max)
        Me.panMonitorChannel11.Controls.Add(Me.labMonitorChannel11Min)
        Me.panMonitorChannel11.Controls.Add(Me.labMonitorChannel11Max)
        Me.panMonitorChannel11.Controls.Add(Me.nudMonitorChannel11Min)
        Me.panMonitorChannel11.Controls.Add(Me.labMonitorChannel11Val)
        Me.panMonitorChannel11.Controls.Add(Me.labMonitorChannel11Title)
        Me.panMonitorChannel11.Controls.Add(Me.picMonitorChannel11)
        Me.panMonitorChannel11.Location = New System.Drawing.Point(0, 1203)
        Me.panMonitorChannel11.Name = "panMonitorChannel11"
        Me.panMonitorChannel11.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel11.TabIndex = 287
        '
        'nudMonitorChannel11Max
        '
        Me.nudMonitorChannel11Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel11Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel11Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel11Max.Name = "nudMonitorChannel11Max"
        Me.nudMonitorChannel11Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel11Max.TabIndex = 69
        Me.nudMonitorChannel11Max.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'labMonitorChannel11Min
        '
        Me.labMonitorChannel11Min.AutoSize = true
        Me.labMonitorChannel11Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel11Min.Name = "labMonitorChannel11Min"
        Me.labMonitorChannel11Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel11Min.TabIndex = 72
        Me.labMonitorChannel11Min.Text = "Min"
        '
        'labMonitorChannel11Max
        '
        Me.labMonitorChannel11Max.AutoSize = true
        Me.labMonitorChannel11Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel11Max.Name = "labMonitorChannel11Max"
        Me.labMonitorChannel11Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel11Max.TabIndex = 71
        Me.labMonitorChannel11Max.Text = "Max"
        '
        'nudMonitorChannel11Min
        '
        Me.nudMonitorChannel11Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel11Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel11Min.Name = "nudMonitorChannel11Min"
        Me.nudMonitorChannel11Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel11Min.TabIndex = 70
        '
        'labMonitorChannel11Val
        '
        Me.labMonitorChannel11Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel11Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel11Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labMonitorChannel11Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel11Val.Name = "labMonitorChannel11Val"
        Me.labMonitorChannel11Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel11Val.TabIndex = 60
        Me.labMonitorChannel11Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMonitorChannel11Title
        '
        Me.labMonitorChannel11Title.AutoSize = true
        Me.labMonitorChannel11Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labMonitorChannel11Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel11Title.Name = "labMonitorChannel11Title"
        Me.labMonitorChannel11Title.Size = New System.Drawing.Size(65, 13)
        Me.labMonitorChannel11Title.TabIndex = 59
        Me.labMonitorChannel11Title.Text = "Spare AnIn"
        '
        'picMonitorChannel11
        '
        Me.picMonitorChannel11.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel11.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel11.Name = "picMonitorChannel11"
        Me.picMonitorChannel11.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel11.TabIndex = 58
        Me.picMonitorChannel11.TabStop = false
        '
        'panMonitorChannel13
        '
        Me.panMonitorChannel13.Controls.Add(Me.nudMonitorChannel13Max)
        Me.panMonitorChannel13.Controls.Add(Me.labMonitorChannel13Min)
        Me.panMonitorChannel13.Controls.Add(Me.labMonitorChannel13Max)
        Me.panMonitorChannel13.Controls.Add(Me.nudMonitorChannel13Min)
        Me.panMonitorChannel13.Controls.Add(Me.labMonitorChannel13Val)
        Me.panMonitorChannel13.Controls.Add(Me.labMonitorChannel13Title)
        Me.panMonitorChannel13.Controls.Add(Me.picMonitorChannel13)
        Me.panMonitorChannel13.Location = New System.Drawing.Point(0, 1449)
        Me.panMonitorChannel13.Name = "panMonitorChannel13"
        Me.panMonitorChannel13.Size = New System.Drawing.Size(475, 113)
        Me.panMonitorChannel13.TabIndex = 289
        '
        'nudMonitorChannel13Max
        '
        Me.nudMonitorChannel13Max.Location = New System.Drawing.Point(40, 53)
        Me.nudMonitorChannel13Max.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudMonitorChannel13Max.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMonitorChannel13Max.Name = "nudMonitorChannel13Max"
        Me.nudMonitorChannel13Max.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel13Max.TabIndex = 69
        Me.nudMonitorChannel13Max.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'labMonitorChannel13Min
        '
        Me.labMonitorChannel13Min.AutoSize = true
        Me.labMonitorChannel13Min.Location = New System.Drawing.Point(0, 81)
        Me.labMonitorChannel13Min.Name = "labMonitorChannel13Min"
        Me.labMonitorChannel13Min.Size = New System.Drawing.Size(27, 13)
        Me.labMonitorChannel13Min.TabIndex = 72
        Me.labMonitorChannel13Min.Text = "Min"
        '
        'labMonitorChannel13Max
        '
        Me.labMonitorChannel13Max.AutoSize = true
        Me.labMonitorChannel13Max.Location = New System.Drawing.Point(0, 55)
        Me.labMonitorChannel13Max.Name = "labMonitorChannel13Max"
        Me.labMonitorChannel13Max.Size = New System.Drawing.Size(28, 13)
        Me.labMonitorChannel13Max.TabIndex = 71
        Me.labMonitorChannel13Max.Text = "Max"
        '
        'nudMonitorChannel13Min
        '
        Me.nudMonitorChannel13Min.Location = New System.Drawing.Point(40, 79)
        Me.nudMonitorChannel13Min.Maximum = New Decimal(New Integer() {19999, 0, 0, 0})
        Me.nudMonitorChannel13Min.Name = "nudMonitorChannel13Min"
        Me.nudMonitorChannel13Min.Size = New System.Drawing.Size(67, 22)
        Me.nudMonitorChannel13Min.TabIndex = 70
        '
        'labMonitorChannel13Val
        '
        Me.labMonitorChannel13Val.BackColor = System.Drawing.Color.White
        Me.labMonitorChannel13Val.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMonitorChannel13Val.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labMonitorChannel13Val.Location = New System.Drawing.Point(36, 26)
        Me.labMonitorChannel13Val.Name = "labMonitorChannel13Val"
        Me.labMonitorChannel13Val.Size = New System.Drawing.Size(72, 24)
        Me.labMonitorChannel13Val.TabIndex = 60
        Me.labMonitorChannel13Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMonitorChannel13Title
        '
        Me.labMonitorChannel13Title.AutoSize = true
        Me.labMonitorChannel13Title.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labMonitorChannel13Title.Location = New System.Drawing.Point(2, 1)
        Me.labMonitorChannel13Title.Name = "labMonitorChannel13Title"
        Me.labMonitorChannel13Title.Size = New System.Drawing.Size(97, 13)
        Me.labMonitorChannel13Title.TabIndex = 59
        Me.labMonitorChannel13Title.Text = "O Volt Reference"
        '
        'picMonitorChannel13
        '
        Me.picMonitorChannel13.BackColor = System.Drawing.Color.Black
        Me.picMonitorChannel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorChannel13.Location = New System.Drawing.Point(111, 21)
        Me.picMonitorChannel13.Name = "picMonitorChannel13"
        Me.picMonitorChannel13.Size = New System.Drawing.Size(360, 91)
        Me.picMonitorChannel13.TabIndex = 58
        Me.picMonitorChannel13.TabStop = false
        '
        'labMonitors
        '
        Me.labMonitors.AutoSize = true
        Me.labMonitors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labMonitors.Location = New System.Drawing.Point(23, 3)
        Me.labMonitors.Name = "labMonitors"
        Me.labMonitors.Size = New System.Drawing.Size(55, 13)
        Me.labMonitors.TabIndex = 222
        Me.labMonitors.Text = "Monitors"
        '
        'labMonitorsSeparator
        '
        Me.labMonitorsSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labMonitorsSeparator.Location = New System.Drawing.Point(14, 9)
        Me.labMonitorsSeparator.Name = "labMonitorsSeparator"
        Me.labMonitorsSeparator.Size = New System.Drawing.Size(450, 2)
        Me.labMonitorsSeparator.TabIndex = 221
        '
        'panLaserModuleAnalogue
        '
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblBdoVoltageVal)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblColdPlateTemp2)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblColdPlateTemp2Val)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblColdPlateTemp1)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblColdPlateTemp1Val)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblElectronicsTemp)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblElectronicsTempVal)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblPilotLaser)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblPilotLaserVal)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblSeedPowerMonitor)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblSeedPowerMonitorVal)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblBdoVoltage)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblOutputPowerMonitorVal)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblOutputPowerMonitor)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblVoltageVal3)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblVoltageVal2)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblVoltageVal1)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblVoltageVal0)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblVoltage3)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblVoltage2)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblVoltage1)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblVoltage0)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblCurrentVal3)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblCurrentVal2)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblCurrentVal1)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblCurrentVal0)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblCurrent3)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblCurrent2)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblCurrent1)
        Me.panLaserModuleAnalogue.Controls.Add(Me.lblCurrent0)
        Me.panLaserModuleAnalogue.Controls.Add(Me.LabLaserModuleAnalogue)
        Me.panLaserModuleAnalogue.Controls.Add(Me.Label44)
        Me.panLaserModuleAnalogue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLaserModuleAnalogue.Location = New System.Drawing.Point(0, 0)
        Me.panLaserModuleAnalogue.Name = "panLaserModuleAnalogue"
        Me.panLaserModuleAnalogue.Size = New System.Drawing.Size(544, 390)
        Me.panLaserModuleAnalogue.TabIndex = 288
        '
        'lblBdoVoltageVal
        '
        Me.lblBdoVoltageVal.BackColor = System.Drawing.Color.White
        Me.lblBdoVoltageVal.Location = New System.Drawing.Point(358, 177)
        Me.lblBdoVoltageVal.Name = "lblBdoVoltageVal"
        Me.lblBdoVoltageVal.Size = New System.Drawing.Size(55, 13)
        Me.lblBdoVoltageVal.TabIndex = 293
        Me.lblBdoVoltageVal.Text = "0"
        '
        'lblColdPlateTemp2
        '
        Me.lblColdPlateTemp2.AutoSize = true
        Me.lblColdPlateTemp2.Location = New System.Drawing.Point(207, 157)
        Me.lblColdPlateTemp2.Name = "lblColdPlateTemp2"
        Me.lblColdPlateTemp2.Size = New System.Drawing.Size(135, 13)
        Me.lblColdPlateTemp2.TabIndex = 292
        Me.lblColdPlateTemp2.Text = "Cold Plate Temperature 2"
        '
        'lblColdPlateTemp2Val
        '
        Me.lblColdPlateTemp2Val.BackColor = System.Drawing.Color.White
        Me.lblColdPlateTemp2Val.Location = New System.Drawing.Point(358, 156)
        Me.lblColdPlateTemp2Val.Name = "lblColdPlateTemp2Val"
        Me.lblColdPlateTemp2Val.Size = New System.Drawing.Size(55, 13)
        Me.lblColdPlateTemp2Val.TabIndex = 291
        Me.lblColdPlateTemp2Val.Text = "0"
        '
        'lblColdPlateTemp1
        '
        Me.lblColdPlateTemp1.AutoSize = true
        Me.lblColdPlateTemp1.Location = New System.Drawing.Point(207, 136)
        Me.lblColdPlateTemp1.Name = "lblColdPlateTemp1"
        Me.lblColdPlateTemp1.Size = New System.Drawing.Size(135, 13)
        Me.lblColdPlateTemp1.TabIndex = 290
        Me.lblColdPlateTemp1.Text = "Cold Plate Temperature 1"
        '
        'lblColdPlateTemp1Val
        '
        Me.lblColdPlateTemp1Val.BackColor = System.Drawing.Color.White
        Me.lblColdPlateTemp1Val.Location = New System.Drawing.Point(358, 135)
        Me.lblColdPlateTemp1Val.Name = "lblColdPlateTemp1Val"
        Me.lblColdPlateTemp1Val.Size = New System.Drawing.Size(55, 13)
        Me.lblColdPlateTemp1Val.TabIndex = 289
        Me.lblColdPlateTemp1Val.Text = "0"
        '
        'lblElectronicsTemp
        '
        Me.lblElectronicsTemp.AutoSize = true
        Me.lblElectronicsTemp.Location = New System.Drawing.Point(207, 115)
        Me.lblElectronicsTemp.Name = "lblElectronicsTemp"
        Me.lblElectronicsTemp.Size = New System.Drawing.Size(129, 13)
        Me.lblElectronicsTemp.TabIndex = 288
        Me.lblElectronicsTemp.Text = "Electronics Temperature"
        '
        'lblElectronicsTempVal
        '
        Me.lblElectronicsTempVal.BackColor = System.Drawing.Color.White
        Me.lblElectronicsTempVal.Location = New System.Drawing.Point(358, 114)
        Me.lblElectronicsTempVal.Name = "lblElectronicsTempVal"
        Me.lblElectronicsTempVal.Size = New System.Drawing.Size(55, 13)
        Me.lblElectronicsTempVal.TabIndex = 287
        Me.lblElectronicsTempVal.Text = "0"
        '
        'lblPilotLaser
        '
        Me.lblPilotLaser.AutoSize = true
        Me.lblPilotLaser.Location = New System.Drawing.Point(207, 94)
        Me.lblPilotLaser.Name = "lblPilotLaser"
        Me.lblPilotLaser.Size = New System.Drawing.Size(59, 13)
        Me.lblPilotLaser.TabIndex = 286
        Me.lblPilotLaser.Text = "Pilot Laser"
        '
        'lblPilotLaserVal
        '
        Me.lblPilotLaserVal.BackColor = System.Drawing.Color.White
        Me.lblPilotLaserVal.Location = New System.Drawing.Point(358, 93)
        Me.lblPilotLaserVal.Name = "lblPilotLaserVal"
        Me.lblPilotLaserVal.Size = New System.Drawing.Size(55, 13)
        Me.lblPilotLaserVal.TabIndex = 285
        Me.lblPilotLaserVal.Text = "0"
        '
        'lblSeedPowerMonitor
        '
        Me.lblSeedPowerMonitor.AutoSize = true
        Me.lblSeedPowerMonitor.Location = New System.Drawing.Point(207, 73)
        Me.lblSeedPowerMonitor.Name = "lblSeedPowerMonitor"
        Me.lblSeedPowerMonitor.Size = New System.Drawing.Size(112, 13)
        Me.lblSeedPowerMonitor.TabIndex = 284
        Me.lblSeedPowerMonitor.Text = "Seed Power Monitor"
        '
        'lblSeedPowerMonitorVal
        '
        Me.lblSeedPowerMonitorVal.BackColor = System.Drawing.Color.White
        Me.lblSeedPowerMonitorVal.Location = New System.Drawing.Point(358, 72)
        Me.lblSeedPowerMonitorVal.Name = "lblSeedPowerMonitorVal"
        Me.lblSeedPowerMonitorVal.Size = New System.Drawing.Size(55, 13)
        Me.lblSeedPowerMonitorVal.TabIndex = 283
        Me.lblSeedPowerMonitorVal.Text = "0"
        '
        'lblBdoVoltage
        '
        Me.lblBdoVoltage.AutoSize = true
        Me.lblBdoVoltage.Location = New System.Drawing.Point(207, 178)
        Me.lblBdoVoltage.Name = "lblBdoVoltage"
        Me.lblBdoVoltage.Size = New System.Drawing.Size(72, 13)
        Me.lblBdoVoltage.TabIndex = 282
        Me.lblBdoVoltage.Text = "BDO Voltage"
        '
        'lblOutputPowerMonitorVal
        '
        Me.lblOutputPowerMonitorVal.BackColor = System.Drawing.Color.White
        Me.lblOutputPowerMonitorVal.Location = New System.Drawing.Point(358, 51)
        Me.lblOutputPowerMonitorVal.Name = "lblOutputPowerMonitorVal"
        Me.lblOutputPowerMonitorVal.Size = New System.Drawing.Size(55, 13)
        Me.lblOutputPowerMonitorVal.TabIndex = 281
        Me.lblOutputPowerMonitorVal.Text = "0"
        '
        'lblOutputPowerMonitor
        '
        Me.lblOutputPowerMonitor.AutoSize = true
        Me.lblOutputPowerMonitor.Location = New System.Drawing.Point(207, 52)
        Me.lblOutputPowerMonitor.Name = "lblOutputPowerMonitor"
        Me.lblOutputPowerMonitor.Size = New System.Drawing.Size(125, 13)
        Me.lblOutputPowerMonitor.TabIndex = 280
        Me.lblOutputPowerMonitor.Text = "Output Power Monitor"
        '
        'lblVoltageVal3
        '
        Me.lblVoltageVal3.BackColor = System.Drawing.Color.White
        Me.lblVoltageVal3.Location = New System.Drawing.Point(92, 211)
        Me.lblVoltageVal3.Name = "lblVoltageVal3"
        Me.lblVoltageVal3.Size = New System.Drawing.Size(55, 13)
        Me.lblVoltageVal3.TabIndex = 279
        Me.lblVoltageVal3.Text = "0"
        '
        'lblVoltageVal2
        '
        Me.lblVoltageVal2.BackColor = System.Drawing.Color.White
        Me.lblVoltageVal2.Location = New System.Drawing.Point(92, 192)
        Me.lblVoltageVal2.Name = "lblVoltageVal2"
        Me.lblVoltageVal2.Size = New System.Drawing.Size(55, 13)
        Me.lblVoltageVal2.TabIndex = 278
        Me.lblVoltageVal2.Text = "0"
        '
        'lblVoltageVal1
        '
        Me.lblVoltageVal1.BackColor = System.Drawing.Color.White
        Me.lblVoltageVal1.Location = New System.Drawing.Point(92, 173)
        Me.lblVoltageVal1.Name = "lblVoltageVal1"
        Me.lblVoltageVal1.Size = New System.Drawing.Size(55, 13)
        Me.lblVoltageVal1.TabIndex = 277
        Me.lblVoltageVal1.Text = "0"
        '
        'lblVoltageVal0
        '
        Me.lblVoltageVal0.BackColor = System.Drawing.Color.White
        Me.lblVoltageVal0.Location = New System.Drawing.Point(92, 154)
        Me.lblVoltageVal0.Name = "lblVoltageVal0"
        Me.lblVoltageVal0.Size = New System.Drawing.Size(55, 13)
        Me.lblVoltageVal0.TabIndex = 276
        Me.lblVoltageVal0.Text = "0"
        '
        'lblVoltage3
        '
        Me.lblVoltage3.AutoSize = true
        Me.lblVoltage3.Location = New System.Drawing.Point(31, 210)
        Me.lblVoltage3.Name = "lblVoltage3"
        Me.lblVoltage3.Size = New System.Drawing.Size(55, 13)
        Me.lblVoltage3.TabIndex = 275
        Me.lblVoltage3.Text = "Voltage 3"
        '
        'lblVoltage2
        '
        Me.lblVoltage2.AutoSize = true
        Me.lblVoltage2.Location = New System.Drawing.Point(31, 191)
        Me.lblVoltage2.Name = "lblVoltage2"
        Me.lblVoltage2.Size = New System.Drawing.Size(55, 13)
        Me.lblVoltage2.TabIndex = 274
        Me.lblVoltage2.Text = "Voltage 2"
        '
        'lblVoltage1
        '
        Me.lblVoltage1.AutoSize = true
        Me.lblVoltage1.Location = New System.Drawing.Point(31, 172)
        Me.lblVoltage1.Name = "lblVoltage1"
        Me.lblVoltage1.Size = New System.Drawing.Size(55, 13)
        Me.lblVoltage1.TabIndex = 273
        Me.lblVoltage1.Text = "Voltage 1"
        '
        'lblVoltage0
        '
        Me.lblVoltage0.AutoSize = true
        Me.lblVoltage0.Location = New System.Drawing.Point(31, 153)
        Me.lblVoltage0.Name = "lblVoltage0"
        Me.lblVoltage0.Size = New System.Drawing.Size(55, 13)
        Me.lblVoltage0.TabIndex = 272
        Me.lblVoltage0.Text = "Voltage 0"
        '
        'lblCurrentVal3
        '
        Me.lblCurrentVal3.BackColor = System.Drawing.Color.White
        Me.lblCurrentVal3.Location = New System.Drawing.Point(92, 110)
        Me.lblCurrentVal3.Name = "lblCurrentVal3"
        Me.lblCurrentVal3.Size = New System.Drawing.Size(55, 13)
        Me.lblCurrentVal3.TabIndex = 270
        Me.lblCurrentVal3.Text = "0"
        '
        'lblCurrentVal2
        '
        Me.lblCurrentVal2.BackColor = System.Drawing.Color.White
        Me.lblCurrentVal2.Location = New System.Drawing.Point(92, 91)
        Me.lblCurrentVal2.Name = "lblCurrentVal2"
        Me.lblCurrentVal2.Size = New System.Drawing.Size(55, 13)
        Me.lblCurrentVal2.TabIndex = 269
        Me.lblCurrentVal2.Text = "0"
        '
        'lblCurrentVal1
        '
        Me.lblCurrentVal1.BackColor = System.Drawing.Color.White
        Me.lblCurrentVal1.Location = New System.Drawing.Point(92, 72)
        Me.lblCurrentVal1.Name = "lblCurrentVal1"
        Me.lblCurrentVal1.Size = New System.Drawing.Size(55, 13)
        Me.lblCurrentVal1.TabIndex = 268
        Me.lblCurrentVal1.Text = "0"
        '
        'lblCurrentVal0
        '
        Me.lblCurrentVal0.BackColor = System.Drawing.Color.White
        Me.lblCurrentVal0.Location = New System.Drawing.Point(92, 53)
        Me.lblCurrentVal0.Name = "lblCurrentVal0"
        Me.lblCurrentVal0.Size = New System.Drawing.Size(55, 13)
        Me.lblCurrentVal0.TabIndex = 267
        Me.lblCurrentVal0.Text = "0"
        '
        'lblCurrent3
        '
        Me.lblCurrent3.AutoSize = true
        Me.lblCurrent3.Location = New System.Drawing.Point(31, 109)
        Me.lblCurrent3.Name = "lblCurrent3"
        Me.lblCurrent3.Size = New System.Drawing.Size(55, 13)
        Me.lblCurrent3.TabIndex = 266
        Me.lblCurrent3.Text = "Current 3"
        '
        'lblCurrent2
        '
        Me.lblCurrent2.AutoSize = true
        Me.lblCurrent2.Location = New System.Drawing.Point(31, 90)
        Me.lblCurrent2.Name = "lblCurrent2"
        Me.lblCurrent2.Size = New System.Drawing.Size(55, 13)
        Me.lblCurrent2.TabIndex = 265
        Me.lblCurrent2.Text = "Current 2"
        '
        'lblCurrent1
        '
        Me.lblCurrent1.AutoSize = true
        Me.lblCurrent1.Location = New System.Drawing.Point(31, 71)
        Me.lblCurrent1.Name = "lblCurrent1"
        Me.lblCurrent1.Size = New System.Drawing.Size(55, 13)
        Me.lblCurrent1.TabIndex = 263
        Me.lblCurrent1.Text = "Current 1"
        '
        'lblCurrent0
        '
        Me.lblCurrent0.AutoSize = true
        Me.lblCurrent0.Location = New System.Drawing.Point(31, 52)
        Me.lblCurrent0.Name = "lblCurrent0"
        Me.lblCurrent0.Size = New System.Drawing.Size(55, 13)
        Me.lblCurrent0.TabIndex = 261
        Me.lblCurrent0.Text = "Current 0"
        '
        'LabLaserModuleAnalogue
        '
        Me.LabLaserModuleAnalogue.AutoSize = true
        Me.LabLaserModuleAnalogue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabLaserModuleAnalogue.Location = New System.Drawing.Point(23, 3)
        Me.LabLaserModuleAnalogue.Name = "LabLaserModuleAnalogue"
        Me.LabLaserModuleAnalogue.Size = New System.Drawing.Size(140, 13)
        Me.LabLaserModuleAnalogue.TabIndex = 260
        Me.LabLaserModuleAnalogue.Text = "Laser Module Analogue"
        '
        'Label44
        '
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label44.Location = New System.Drawing.Point(14, 9)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(347, 2)
        Me.Label44.TabIndex = 259
        Me.Label44.Text = "Label3"
        '
        'panShutterStatus
        '
        Me.panShutterStatus.Controls.Add(Me.lblShutterCount)
        Me.panShutterStatus.Controls.Add(Me.maskTxtBxShutterCount)
        Me.panShutterStatus.Controls.Add(Me.btnResetShutterOperations)
        Me.panShutterStatus.Controls.Add(Me.lblShutterStatus)
        Me.panShutterStatus.Controls.Add(Me.chkboxShutter4StatusSelect)
        Me.panShutterStatus.Controls.Add(Me.chkboxShutter3StatusSelect)
        Me.panShutterStatus.Controls.Add(Me.chkboxShutter2StatusSelect)
        Me.panShutterStatus.Controls.Add(Me.chkboxShutter1StatusSelect)
        Me.panShutterStatus.Controls.Add(Me.dataGridViewShuttStatus)
        Me.panShutterStatus.Controls.Add(Me.labShutterStatus)
        Me.panShutterStatus.Controls.Add(Me.labShuttStatusSeparator)
        Me.panShutterStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panShutterStatus.Location = New System.Drawing.Point(0, 0)
        Me.panShutterStatus.Name = "panShutterStatus"
        Me.panShutterStatus.Size = New System.Drawing.Size(544, 390)
        Me.panShutterStatus.TabIndex = 280
        '
        'lblShutterCount
        '
        Me.lblShutterCount.AutoSize = true
        Me.lblShutterCount.Location = New System.Drawing.Point(44, 284)
        Me.lblShutterCount.Name = "lblShutterCount"
        Me.lblShutterCount.Size = New System.Drawing.Size(83, 13)
        Me.lblShutterCount.TabIndex = 0
        Me.lblShutterCount.Text = "Shutter Count:"
        '
        'maskTxtBxShutterCount
        '
        Me.maskTxtBxShutterCount.AllowPromptAsInput = false
        Me.maskTxtBxShutterCount.HideSelection = false
        Me.maskTxtBxShutterCount.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.maskTxtBxShutterCount.Location = New System.Drawing.Point(141, 281)
        Me.maskTxtBxShutterCount.Mask = "0000000"
        Me.maskTxtBxShutterCount.MaximumSize = New System.Drawing.Size(cToPercentage, 20)
        Me.maskTxtBxShutterCount.Name = "maskTxtBxShutterCount"
        Me.maskTxtBxShutterCount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.maskTxtBxShutterCount.Size = New System.Drawing.Size(cToPercentage, 20)
        Me.maskTxtBxShutterCount.TabIndex = 297
        Me.maskTxtBxShutterCount.TabStop = false
        Me.maskTxtBxShutterCount.Text = "0"
        Me.maskTxtBxShutterCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnResetShutterOperations
        '
        Me.btnResetShutterOperations.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResetShutterOperations.Image = My.Resources.Resources.open
        Me.btnResetShutterOperations.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnResetShutterOperations.Location = New System.Drawing.Point(266, 278)
        Me.btnResetShutterOperations.Name = "btnResetShutterOperations"
        Me.btnResetShutterOperations.Size = New System.Drawing.Size(199, 27)
        Me.btnResetShutterOperations.TabIndex = 293
        Me.btnResetShutterOperations.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnResetShutterOperations.UseVisualStyleBackColor = true
        Me.btnResetShutterOperations.Visible = false
        '
        'lblShutterStatus
        '
        Me.lblShutterStatus.AutoSize = true
        Me.lblShutterStatus.Location = New System.Drawing.Point(108, 197)
        Me.lblShutterStatus.Name = "lblShutterStatus"
        Me.lblShutterStatus.Size = New System.Drawing.Size(48, 13)
        Me.lblShutterStatus.TabIndex = 292
        Me.lblShutterStatus.Text = "Shutter:"
        '
        'dataGridViewShuttStatus
        '
        Me.dataGridViewShuttStatus.AllowUserToAddRows = false
        Me.dataGridViewShuttStatus.AllowUserToDeleteRows = false
        Me.dataGridViewShuttStatus.AllowUserToResizeColumns = false
        Me.dataGridViewShuttStatus.AllowUserToResizeRows = false
        Me.dataGridViewShuttStatus.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.dataGridViewShuttStatus.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dataGridViewShuttStatus.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dataGridViewShuttStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dataGridViewShuttStatus.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.dataGridViewShuttStatus.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dataGridViewShuttStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridViewShuttStatus.Enabled = false
        Me.dataGridViewShuttStatus.Location = New System.Drawing.Point(24, 28)
        Me.dataGridViewShuttStatus.MultiSelect = false
        Me.dataGridViewShuttStatus.Name = "dataGridViewShuttStatus"
        Me.dataGridViewShuttStatus.ReadOnly = true
        Me.dataGridViewShuttStatus.RowHeadersWidth = 51
        Me.dataGridViewShuttStatus.RowTemplate.Height = 24
        Me.dataGridViewShuttStatus.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dataGridViewShuttStatus.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridViewShuttStatus.Size = New System.Drawing.Size(473, 137)
        Me.dataGridViewShuttStatus.TabIndex = 231
        '
        'labShutterStatus
        '
        Me.labShutterStatus.AutoSize = true
        Me.labShutterStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labShutterStatus.Location = New System.Drawing.Point(23, 3)
        Me.labShutterStatus.Name = "labShutterStatus"
        Me.labShutterStatus.Size = New System.Drawing.Size(88, 13)
        Me.labShutterStatus.TabIndex = 224
        Me.labShutterStatus.Text = "Shutter Status"
        '
        'labShuttStatusSeparator
        '
        Me.labShuttStatusSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labShuttStatusSeparator.Location = New System.Drawing.Point(14, 9)
        Me.labShuttStatusSeparator.Name = "labShuttStatusSeparator"
        Me.labShuttStatusSeparator.Size = New System.Drawing.Size(499, 2)
        Me.labShuttStatusSeparator.TabIndex = 223
        '
        'sltpanShutterDiagnostics
        '
        Me.sltpanShutterDiagnostics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sltpanShutterDiagnostics.Location = New System.Drawing.Point(29, 37)
        Me.sltpanShutterDiagnostics.Name = "sltpanShutterDiagnostics"
        '
        'sltpanShutterDiagnostics.Panel1
        '
        Me.sltpanShutterDiagnostics.Panel1.Controls.Add(Me.btnShutterHouseDiag2)
        Me.sltpanShutterDiagnostics.Panel1.Controls.Add(Me.btnShutterHouseDiag1)
        Me.sltpanShutterDiagnostics.Panel1.Controls.Add(Me.btnShutterCPLDWarnings)
        Me.sltpanShutterDiagnostics.Panel1.Controls.Add(Me.btnShutterCPLDAlarms)
        Me.sltpanShutterDiagnostics.Panel1.Controls.Add(Me.btnShutterSensorInputs)
        Me.sltpanShutterDiagnostics.Panel1.Controls.Add(Me.btnshutterPICWarnings)
        '
        'sltpanShutterDiagnostics.Panel2
        '
        Me.sltpanShutterDiagnostics.Panel2.Controls.Add(Me.dataGridVwShutterAdvDiagnostics)
        Me.sltpanShutterDiagnostics.Size = New System.Drawing.Size(465, 201)
        Me.sltpanShutterDiagnostics.SplitterDistance = 164
        Me.sltpanShutterDiagnostics.TabIndex = 69
        Me.sltpanShutterDiagnostics.TabStop = false
        '
        'btnShutterHouseDiag2
        '
        Me.btnShutterHouseDiag2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutterHouseDiag2.Location = New System.Drawing.Point(2, 164)
        Me.btnShutterHouseDiag2.Name = "btnShutterHouseDiag2"
        Me.btnShutterHouseDiag2.Size = New System.Drawing.Size(158, 30)
        Me.btnShutterHouseDiag2.TabIndex = 5
        Me.btnShutterHouseDiag2.Text = "In House Diagnostics #2"
        Me.btnShutterHouseDiag2.UseVisualStyleBackColor = true
        '
        'btnShutterHouseDiag1
        '
        Me.btnShutterHouseDiag1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutterHouseDiag1.Location = New System.Drawing.Point(2, 132)
        Me.btnShutterHouseDiag1.Name = "btnShutterHouseDiag1"
        Me.btnShutterHouseDiag1.Size = New System.Drawing.Size(158, 30)
        Me.btnShutterHouseDiag1.TabIndex = 4
        Me.btnShutterHouseDiag1.Text = "In House Diagnostics #1"
        Me.btnShutterHouseDiag1.UseVisualStyleBackColor = true
        '
        'btnShutterCPLDWarnings
        '
        Me.btnShutterCPLDWarnings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutterCPLDWarnings.Location = New System.Drawing.Point(2, cToPercentage)
        Me.btnShutterCPLDWarnings.Name = "btnShutterCPLDWarnings"
        Me.btnShutterCPLDWarnings.Size = New System.Drawing.Size(158, 30)
        Me.btnShutterCPLDWarnings.TabIndex = 3
        Me.btnShutterCPLDWarnings.Text = "CPLD Warnings"
        Me.btnShutterCPLDWarnings.UseVisualStyleBackColor = true
        '
        'btnShutterCPLDAlarms
        '
        Me.btnShutterCPLDAlarms.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutterCPLDAlarms.Location = New System.Drawing.Point(2, 68)
        Me.btnShutterCPLDAlarms.Name = "btnShutterCPLDAlarms"
        Me.btnShutterCPLDAlarms.Size = New System.Drawing.Size(158, 30)
        Me.btnShutterCPLDAlarms.TabIndex = 2
        Me.btnShutterCPLDAlarms.Text = "CPLD Alarms"
        Me.btnShutterCPLDAlarms.UseVisualStyleBackColor = true
        '
        'btnShutterSensorInputs
        '
        Me.btnShutterSensorInputs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShutterSensorInputs.Location = New System.Drawing.Point(2, 36)
        Me.btnShutterSensorInputs.Name = "btnShutterSensorInputs"
        Me.btnShutterSensorInputs.Size = New System.Drawing.Size(158, 30)
        Me.btnShutterSensorInputs.TabIndex = 1
        Me.btnShutterSensorInputs.Text = "Sensor Inputs"
        Me.btnShutterSensorInputs.UseVisualStyleBackColor = true
        '
        'btnshutterPICWarnings
        '
        Me.btnshutterPICWarnings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnshutterPICWarnings.Location = New System.Drawing.Point(2, 4)
        Me.btnshutterPICWarnings.Name = "btnshutterPICWarnings"
        Me.btnshutterPICWarnings.Size = New System.Drawing.Size(158, 30)
        Me.btnshutterPICWarnings.TabIndex = 0
        Me.btnshutterPICWarnings.Text = "PIC Warnings"
        Me.btnshutterPICWarnings.UseVisualStyleBackColor = true
        '
        'dataGridVwShutterAdvDiagnostics
        '
        Me.dataGridVwShutterAdvDiagnostics.AllowUserToAddRows = false
        Me.dataGridVwShutterAdvDiagnostics.AllowUserToDeleteRows = false
        Me.dataGridVwShutterAdvDiagnostics.AllowUserToResizeColumns = false
        Me.dataGridVwShutterAdvDiagnostics.AllowUserToResizeRows = false
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.dataGridVwShutterAdvDiagnostics.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dataGridVwShutterAdvDiagnostics.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dataGridVwShutterAdvDiagnostics.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dataGridVwShutterAdvDiagnostics.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dataGridVwShutterAdvDiagnostics.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridVwShutterAdvDiagnostics.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dataGridVwShutterAdvDiagnostics.ColumnHeadersHeight = 25
        Me.dataGridVwShutterAdvDiagnostics.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dataGridVwShutterAdvDiagnostics.ColumnHeadersVisible = false
        Me.dataGridVwShutterAdvDiagnostics.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Parameter})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.NullValue = Nothing
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dataGridVwShutterAdvDiagnostics.DefaultCellStyle = DataGridViewCellStyle12
        Me.dataGridVwShutterAdvDiagnostics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dataGridVwShutterAdvDiagnostics.Enabled = false
        Me.dataGridVwShutterAdvDiagnostics.GridColor = System.Drawing.SystemColors.Window
        Me.dataGridVwShutterAdvDiagnostics.Location = New System.Drawing.Point(0, 0)
        Me.dataGridVwShutterAdvDiagnostics.MultiSelect = false
        Me.dataGridVwShutterAdvDiagnostics.Name = "dataGridVwShutterAdvDiagnostics"
        Me.dataGridVwShutterAdvDiagnostics.ReadOnly = true
        Me.dataGridVwShutterAdvDiagnostics.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dataGridVwShutterAdvDiagnostics.RowHeadersVisible = false
        Me.dataGridVwShutterAdvDiagnostics.RowHeadersWidth = 120
        Me.dataGridVwShutterAdvDiagnostics.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.dataGridVwShutterAdvDiagnostics.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dataGridVwShutterAdvDiagnostics.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.dataGridVwShutterAdvDiagnostics.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridVwShutterAdvDiagnostics.RowTemplate.Height = 24
        Me.dataGridVwShutterAdvDiagnostics.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dataGridVwShutterAdvDiagnostics.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dataGridVwShutterAdvDiagnostics.ShowCellErrors = false
        Me.dataGridVwShutterAdvDiagnostics.ShowEditingIcon = false
        Me.dataGridVwShutterAdvDiagnostics.ShowRowErrors = false
        Me.dataGridVwShutterAdvDiagnostics.Size = New System.Drawing.Size(295, 199)
        Me.dataGridVwShutterAdvDiagnostics.TabIndex = 0
        '
        'Parameter
        '
        Me.Parameter.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.Parameter.DefaultCellStyle = DataGridViewCellStyle14
        Me.Parameter.FillWeight = 300!
        Me.Parameter.HeaderText = "Parameter"
        Me.Parameter.MinimumWidth = 6
        Me.Parameter.Name = "Parameter"
        Me.Parameter.ReadOnly = true
        Me.Parameter.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Parameter.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'labShutterDiagnostics
        '
        Me.labShutterDiagnostics.AutoSize = true
        Me.labShutterDiagnostics.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labShutterDiagnostics.Location = New System.Drawing.Point(23, 3)
        Me.labShutterDiagnostics.Name = "labShutterDiagnostics"
        Me.labShutterDiagnostics.Size = New System.Drawing.Size(118, 13)
        Me.labShutterDiagnostics.TabIndex = 282
        Me.labShutterDiagnostics.Text = "Shutter Diagnostics"
        '
        'labShuttDiagnoSeparator
        '
        Me.labShuttDiagnoSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labShuttDiagnoSeparator.Location = New System.Drawing.Point(14, 9)
        Me.labShuttDiagnoSeparator.Name = "labShuttDiagnoSeparator"
        Me.labShuttDiagnoSeparator.Size = New System.Drawing.Size(499, 1)
        Me.labShuttDiagnoSeparator.TabIndex = 281
        '
        'panShutterDiagnostics
        '
        Me.panShutterDiagnostics.Controls.Add(Me.lblShutterDiag)
        Me.panShutterDiagnostics.Controls.Add(Me.chkboxShutter4DiagSelect)
        Me.panShutterDiagnostics.Controls.Add(Me.chkboxShutter3DiagSelect)
        Me.panShutterDiagnostics.Controls.Add(Me.chkboxShutter2DiagSelect)
        Me.panShutterDiagnostics.Controls.Add(Me.chkboxShutter1DiagSelect)
        Me.panShutterDiagnostics.Controls.Add(Me.labShutterDiagnostics)
        Me.panShutterDiagnostics.Controls.Add(Me.sltpanShutterDiagnostics)
        Me.panShutterDiagnostics.Controls.Add(Me.labShuttDiagnoSeparator)
        Me.panShutterDiagnostics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panShutterDiagnostics.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.panShutterDiagnostics.Location = New System.Drawing.Point(0, 0)
        Me.panShutterDiagnostics.Name = "panShutterDiagnostics"
        Me.panShutterDiagnostics.Size = New System.Drawing.Size(544, 390)
        Me.panShutterDiagnostics.TabIndex = 283
        '
        'lblShutterDiag
        '
        Me.lblShutterDiag.AutoSize = true
        Me.lblShutterDiag.Location = New System.Drawing.Point(95, 283)
        Me.lblShutterDiag.Name = "lblShutterDiag"
        Me.lblShutterDiag.Size = New System.Drawing.Size(44, 13)
        Me.lblShutterDiag.TabIndex = 287
        Me.lblShutterDiag.Text = "Shutter:"
        '
        'panHPFLModulatorStatus
        '
        Me.panHPFLModulatorStatus.Controls.Add(Me.Panel2)
        Me.panHPFLModulatorStatus.Controls.Add(Me.DewPointLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.LabDewPoint)
        Me.panHPFLModulatorStatus.Controls.Add(Me.LinksLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.HumidityLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.MPCTempLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.combModCurrentLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labLinks)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labHumidity)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labMPCTemp)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labCombModCurrent)
        Me.panHPFLModulatorStatus.Controls.Add(Me.lblModulatorState)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModLasTrayTemp)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModDiodeTrayTemp)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModFaultCode)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModPwMonA)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModPwMonB)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModCMSTemp)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModAddressSw)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModFCMSVolt)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModSupplyMon2Temp)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModSupplyMon1Temp)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModCurrentDemTemp)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModSpareTrayTemp)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labModRunTime)
        Me.panHPFLModulatorStatus.Controls.Add(Me.addressSwitchLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.FCMSVoltLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.supplyMonitor2Lbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.runTimeLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.supplyMonitor1Lbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.cmsTempLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.laserTrayTemp)
        Me.panHPFLModulatorStatus.Controls.Add(Me.currentDemandLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.spareTrayTempLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.diodeTrayTemp)
        Me.panHPFLModulatorStatus.Controls.Add(Me.powMonitorBLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labHPFLModulatorStatus)
        Me.panHPFLModulatorStatus.Controls.Add(Me.labHPFLModulatorSeparator)
        Me.panHPFLModulatorStatus.Controls.Add(Me.powMonitorALbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.faultCodeLbl)
        Me.panHPFLModulatorStatus.Controls.Add(Me.Panel1)
        Me.panHPFLModulatorStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHPFLModulatorStatus.Location = New System.Drawing.Point(0, 0)
        Me.panHPFLModulatorStatus.Name = "panHPFLModulatorStatus"
        Me.panHPFLModulatorStatus.Size = New System.Drawing.Size(544, 390)
    End Sub
End Class
