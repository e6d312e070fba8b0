<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTempCompConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTempCompConfig))
        Me.lblTempCompVal = New System.Windows.Forms.Label()
        Me.cmdTempCompOn = New System.Windows.Forms.Button()
        Me.cmdTempCompOff = New System.Windows.Forms.Button()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.LblPowerCalOffset = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.cmdSetTemp = New System.Windows.Forms.Button()
        Me.udSimmerLevel = New System.Windows.Forms.NumericUpDown()
        Me.lblUserSimmerVal = New System.Windows.Forms.Label()
        Me.cmdSetSimmerLevel = New System.Windows.Forms.Button()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.lbl_HighestTemp = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SimVal2 = New System.Windows.Forms.NumericUpDown()
        Me.SimVal3 = New System.Windows.Forms.NumericUpDown()
        Me.SimVal4 = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSetSimmerLevel = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SimVal1 = New System.Windows.Forms.NumericUpDown()
        Me.lblTemp1SimVal = New System.Windows.Forms.Label()
        Me.lblTemp2SimVal = New System.Windows.Forms.Label()
        Me.lblTemp3SimVal = New System.Windows.Forms.Label()
        Me.lblTemp4SimVal = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tmrUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblSimmer = New System.Windows.Forms.Label()
        CType(Me.udSimmerLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SimVal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimVal3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimVal4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimVal1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTempCompVal
        '
        Me.lblTempCompVal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.lblTempCompVal.AutoSize = False
        Me.lblTempCompVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTempCompVal.Location = New System.Drawing.Point(407, 0)
        Me.lblTempCompVal.Name = "lblTempCompVal"
        Me.lblTempCompVal.Size = New System.Drawing.Size(62, 20)
        Me.lblTempCompVal.TabIndex = 2
        Me.lblTempCompVal.Text = "DISABLED"
        Me.lblTempCompVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdTempCompOn
        '
        Me.cmdTempCompOn.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdTempCompOn.AutoSize = True
        Me.cmdTempCompOn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdTempCompOn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTempCompOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTempCompOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTempCompOn.Location = New System.Drawing.Point(73, 5)
        Me.cmdTempCompOn.Name = "cmdTempCompOn"
        Me.cmdTempCompOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTempCompOn.Size = New System.Drawing.Size(50, 23)
        Me.cmdTempCompOn.TabIndex = 3
        Me.cmdTempCompOn.Text = "Enable"
        Me.cmdTempCompOn.UseVisualStyleBackColor = False
        '
        'cmdTempCompOff
        '
        Me.cmdTempCompOff.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdTempCompOff.AutoSize = True
        Me.cmdTempCompOff.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdTempCompOff.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTempCompOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTempCompOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTempCompOff.Location = New System.Drawing.Point(129, 5)
        Me.cmdTempCompOff.Name = "cmdTempCompOff"
        Me.cmdTempCompOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTempCompOff.Size = New System.Drawing.Size(52, 23)
        Me.cmdTempCompOff.TabIndex = 4
        Me.cmdTempCompOff.Text = "Disable"
        Me.cmdTempCompOff.UseVisualStyleBackColor = False
        '
        'Label135
        '
        Me.Label135.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label135.AutoSize = True
        Me.Label135.BackColor = System.Drawing.SystemColors.Control
        Me.Label135.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label135.Location = New System.Drawing.Point(3, 1)
        Me.Label135.Name = "Label135"
        Me.Label135.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label135.Size = New System.Drawing.Size(161, 13)
        Me.Label135.TabIndex = 1
        Me.Label135.Text = "Temperature Compensation"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label129
        '
        Me.Label129.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label129.AutoSize = True
        Me.Label129.BackColor = System.Drawing.SystemColors.Control
        Me.Label129.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label129.Location = New System.Drawing.Point(3, 31)
        Me.Label129.Name = "Label129"
        Me.Label129.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label129.Size = New System.Drawing.Size(76, 13)
        Me.Label129.TabIndex = 473
        Me.Label129.Text = "Temperature 1"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPowerCalOffset
        '
        Me.LblPowerCalOffset.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LblPowerCalOffset.BackColor = System.Drawing.Color.White
        Me.LblPowerCalOffset.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPowerCalOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPowerCalOffset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblPowerCalOffset.Location = New System.Drawing.Point(370, 3)
        Me.LblPowerCalOffset.Margin = New System.Windows.Forms.Padding(3)
        Me.LblPowerCalOffset.Name = "LblPowerCalOffset"
        Me.LblPowerCalOffset.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.LblPowerCalOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPowerCalOffset.Size = New System.Drawing.Size(65, 20)
        Me.LblPowerCalOffset.TabIndex = 11
        Me.LblPowerCalOffset.Text = "0"
        Me.LblPowerCalOffset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label136
        '
        Me.Label136.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label136.AutoSize = True
        Me.Label136.BackColor = System.Drawing.SystemColors.Control
        Me.Label136.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label136.Location = New System.Drawing.Point(3, 6)
        Me.Label136.Name = "Label136"
        Me.Label136.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label136.Size = New System.Drawing.Size(122, 13)
        Me.Label136.TabIndex = 10
        Me.Label136.Text = "Simmer Level in Use"
        '
        'cmdSetTemp
        '
        Me.cmdSetTemp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdSetTemp.AutoSize = True
        Me.cmdSetTemp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSetTemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetTemp.Location = New System.Drawing.Point(367, 132)
        Me.cmdSetTemp.Name = "cmdSetTemp"
        Me.cmdSetTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSetTemp.Size = New System.Drawing.Size(67, 23)
        Me.cmdSetTemp.TabIndex = 22
        Me.cmdSetTemp.Text = "Set"
        Me.cmdSetTemp.UseVisualStyleBackColor = False
        '
        'udSimmerLevel
        '
        Me.udSimmerLevel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.udSimmerLevel.DecimalPlaces = 1
        Me.udSimmerLevel.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udSimmerLevel.Location = New System.Drawing.Point(369, 30)
        Me.udSimmerLevel.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udSimmerLevel.Name = "udSimmerLevel"
        Me.udSimmerLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.udSimmerLevel.Size = New System.Drawing.Size(65, 20)
        Me.udSimmerLevel.TabIndex = 8
        '
        'lblUserSimmerVal
        '
        Me.lblUserSimmerVal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblUserSimmerVal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUserSimmerVal.Location = New System.Drawing.Point(369, 3)
        Me.lblUserSimmerVal.Margin = New System.Windows.Forms.Padding(3)
        Me.lblUserSimmerVal.Name = "lblUserSimmerVal"
        Me.lblUserSimmerVal.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.lblUserSimmerVal.Size = New System.Drawing.Size(65, 20)
        Me.lblUserSimmerVal.TabIndex = 6
        Me.lblUserSimmerVal.Text = "5.5"
        Me.lblUserSimmerVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdSetSimmerLevel
        '
        Me.cmdSetSimmerLevel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdSetSimmerLevel.AutoSize = True
        Me.cmdSetSimmerLevel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdSetSimmerLevel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetSimmerLevel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSetSimmerLevel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetSimmerLevel.Location = New System.Drawing.Point(440, 29)
        Me.cmdSetSimmerLevel.Name = "cmdSetSimmerLevel"
        Me.cmdSetSimmerLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSetSimmerLevel.Size = New System.Drawing.Size(33, 23)
        Me.cmdSetSimmerLevel.TabIndex = 9
        Me.cmdSetSimmerLevel.Text = "Set"
        Me.cmdSetSimmerLevel.UseVisualStyleBackColor = False
        '
        'Label140
        '
        Me.Label140.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label140.AutoSize = True
        Me.Label140.BackColor = System.Drawing.SystemColors.Control
        Me.Label140.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label140.Location = New System.Drawing.Point(3, 6)
        Me.Label140.Name = "Label140"
        Me.Label140.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label140.Size = New System.Drawing.Size(157, 13)
        Me.Label140.TabIndex = 5
        Me.Label140.Text = "Configurable Simmer Level"
        '
        'lbl_HighestTemp
        '
        Me.lbl_HighestTemp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lbl_HighestTemp.BackColor = System.Drawing.Color.White
        Me.lbl_HighestTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_HighestTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_HighestTemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_HighestTemp.Location = New System.Drawing.Point(370, 3)
        Me.lbl_HighestTemp.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_HighestTemp.Name = "lbl_HighestTemp"
        Me.lbl_HighestTemp.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lbl_HighestTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_HighestTemp.Size = New System.Drawing.Size(65, 20)
        Me.lbl_HighestTemp.TabIndex = 14
        Me.lbl_HighestTemp.Text = "0"
        Me.lbl_HighestTemp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label139
        '
        Me.Label139.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label139.AutoSize = True
        Me.Label139.BackColor = System.Drawing.SystemColors.Control
        Me.Label139.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label139.Location = New System.Drawing.Point(3, 6)
        Me.Label139.Name = "Label139"
        Me.Label139.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label139.Size = New System.Drawing.Size(125, 13)
        Me.Label139.TabIndex = 13
        Me.Label139.Text = "Highest Temperature"
        '
        'Label131
        '
        Me.Label131.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label131.AutoSize = True
        Me.Label131.BackColor = System.Drawing.SystemColors.Control
        Me.Label131.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label131.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label131.Location = New System.Drawing.Point(3, 109)
        Me.Label131.Name = "Label131"
        Me.Label131.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label131.Size = New System.Drawing.Size(76, 13)
        Me.Label131.TabIndex = 481
        Me.Label131.Text = "Temperature 4"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label132
        '
        Me.Label132.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label132.AutoSize = True
        Me.Label132.BackColor = System.Drawing.SystemColors.Control
        Me.Label132.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label132.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label132.Location = New System.Drawing.Point(3, 83)
        Me.Label132.Name = "Label132"
        Me.Label132.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label132.Size = New System.Drawing.Size(76, 13)
        Me.Label132.TabIndex = 479
        Me.Label132.Text = "Temperature 3"
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label130
        '
        Me.Label130.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label130.AutoSize = True
        Me.Label130.BackColor = System.Drawing.SystemColors.Control
        Me.Label130.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label130.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label130.Location = New System.Drawing.Point(3, 57)
        Me.Label130.Name = "Label130"
        Me.Label130.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label130.Size = New System.Drawing.Size(76, 13)
        Me.Label130.TabIndex = 477
        Me.Label130.Text = "Temperature 2"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label129, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label130, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label132, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label131, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdSetTemp, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.SimVal2, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.SimVal3, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.SimVal4, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSetSimmerLevel, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.SimVal1, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTemp1SimVal, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTemp2SimVal, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTemp3SimVal, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTemp4SimVal, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSimmer, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 402)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(584, 158)
        Me.TableLayoutPanel1.TabIndex = 488
        '
        'SimVal2
        '
        Me.SimVal2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SimVal2.DecimalPlaces = 1
        Me.SimVal2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.SimVal2.Location = New System.Drawing.Point(369, 54)
        Me.SimVal2.Maximum = New Decimal(New Integer() {77, 0, 0, 65536})
        Me.SimVal2.Name = "SimVal2"
        Me.SimVal2.Size = New System.Drawing.Size(65, 20)
        Me.SimVal2.TabIndex = 497
        '
        'SimVal3
        '
        Me.SimVal3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SimVal3.DecimalPlaces = 1
        Me.SimVal3.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.SimVal3.Location = New System.Drawing.Point(369, 80)
        Me.SimVal3.Maximum = New Decimal(New Integer() {77, 0, 0, 65536})
        Me.SimVal3.Name = "SimVal3"
        Me.SimVal3.Size = New System.Drawing.Size(65, 20)
        Me.SimVal3.TabIndex = 498
        '
        'SimVal4
        '
        Me.SimVal4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SimVal4.DecimalPlaces = 1
        Me.SimVal4.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.SimVal4.Location = New System.Drawing.Point(369, 106)
        Me.SimVal4.Maximum = New Decimal(New Integer() {77, 0, 0, 65536})
        Me.SimVal4.Name = "SimVal4"
        Me.SimVal4.Size = New System.Drawing.Size(65, 20)
        Me.SimVal4.TabIndex = 499
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(581, 22)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(0, 0)
        Me.TableLayoutPanel4.TabIndex = 495
        '
        'lblSetSimmerLevel
        '
        Me.lblSetSimmerLevel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblSetSimmerLevel.AutoSize = True
        Me.lblSetSimmerLevel.Location = New System.Drawing.Point(345, 3)
        Me.lblSetSimmerLevel.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSetSimmerLevel.Name = "lblSetSimmerLevel"
        Me.lblSetSimmerLevel.Size = New System.Drawing.Size(89, 13)
        Me.lblSetSimmerLevel.TabIndex = 16
        Me.lblSetSimmerLevel.Text = "Set Simmer Level"
        Me.lblSetSimmerLevel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(440, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 491
        Me.Label6.Text = "%"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(440, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 500
        Me.Label4.Text = "%"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(440, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 501
        Me.Label5.Text = "%"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(440, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 502
        Me.Label7.Text = "%"
        '
        'SimVal1
        '
        Me.SimVal1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SimVal1.DecimalPlaces = 1
        Me.SimVal1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.SimVal1.Location = New System.Drawing.Point(369, 28)
        Me.SimVal1.Maximum = New Decimal(New Integer() {77, 0, 0, 65536})
        Me.SimVal1.Name = "SimVal1"
        Me.SimVal1.Size = New System.Drawing.Size(65, 20)
        Me.SimVal1.TabIndex = 496
        '
        'lblTemp1SimVal
        '
        Me.lblTemp1SimVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTemp1SimVal.AutoSize = True
        Me.lblTemp1SimVal.Location = New System.Drawing.Point(207, 31)
        Me.lblTemp1SimVal.Name = "lblTemp1SimVal"
        Me.lblTemp1SimVal.Size = New System.Drawing.Size(22, 13)
        Me.lblTemp1SimVal.TabIndex = 504
        Me.lblTemp1SimVal.Text = "0.0"
        '
        'lblTemp2SimVal
        '
        Me.lblTemp2SimVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTemp2SimVal.AutoSize = True
        Me.lblTemp2SimVal.Location = New System.Drawing.Point(207, 57)
        Me.lblTemp2SimVal.Name = "lblTemp2SimVal"
        Me.lblTemp2SimVal.Size = New System.Drawing.Size(22, 13)
        Me.lblTemp2SimVal.TabIndex = 505
        Me.lblTemp2SimVal.Text = "0.0"
        '
        'lblTemp3SimVal
        '
        Me.lblTemp3SimVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTemp3SimVal.AutoSize = True
        Me.lblTemp3SimVal.Location = New System.Drawing.Point(207, 83)
        Me.lblTemp3SimVal.Name = "lblTemp3SimVal"
        Me.lblTemp3SimVal.Size = New System.Drawing.Size(22, 13)
        Me.lblTemp3SimVal.TabIndex = 506
        Me.lblTemp3SimVal.Text = "0.0"
        '
        'lblTemp4SimVal
        '
        Me.lblTemp4SimVal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTemp4SimVal.AutoSize = True
        Me.lblTemp4SimVal.Location = New System.Drawing.Point(207, 109)
        Me.lblTemp4SimVal.Name = "lblTemp4SimVal"
        Me.lblTemp4SimVal.Size = New System.Drawing.Size(22, 13)
        Me.lblTemp4SimVal.TabIndex = 507
        Me.lblTemp4SimVal.Text = "0.0"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel7, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel1, 0, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel2, 0, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel9, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel10, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.RichTextBox1, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.RichTextBox2, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel5, 0, 5)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 10
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(590, 565)
        Me.TableLayoutPanel3.TabIndex = 489
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.05325!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.92013!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.02662!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label140, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.lblUserSimmerVal, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.udSimmerLevel, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.cmdSetSimmerLevel, 2, 1)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 110)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 3
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(584, 55)
        Me.TableLayoutPanel7.TabIndex = 492
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(440, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "%"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label139, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_HighestTemp, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 2, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 370)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(584, 26)
        Me.TableLayoutPanel2.TabIndex = 493
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(441, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(14, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "C"
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.AutoSize = True
        Me.TableLayoutPanel9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.lblTempCompVal, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label135, 0, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(584, 15)
        Me.TableLayoutPanel9.TabIndex = 494
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.AutoSize = True
        Me.TableLayoutPanel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.TableLayoutPanel6, 1, 0)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(3, 24)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(584, 40)
        Me.TableLayoutPanel10.TabIndex = 495
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.Controls.Add(Me.cmdTempCompOn, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.cmdTempCompOff, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.btnRefresh, 2, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(295, 3)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(286, 34)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'btnRefresh
        '
        Me.btnRefresh.AutoSize = True
        Me.btnRefresh.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnRefresh.Image = My.Resources.Resources.reload_22_222
        Me.btnRefresh.Location = New System.Drawing.Point(255, 3)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(28, 28)
        Me.btnRefresh.TabIndex = 5
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(10, 278)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(570, 86)
        Me.RichTextBox1.TabIndex = 496
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'RichTextBox2
        '
        Me.RichTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox2.Location = New System.Drawing.Point(10, 171)
        Me.RichTextBox2.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ReadOnly = True
        Me.RichTextBox2.Size = New System.Drawing.Size(570, 69)
        Me.RichTextBox2.TabIndex = 13
        Me.RichTextBox2.Text = resources.GetString("RichTextBox2.Text")
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.LblPowerCalOffset, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label136, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label3, 2, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 246)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(584, 26)
        Me.TableLayoutPanel5.TabIndex = 497
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(441, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "%"
        '
        'tmrUpdate
        '
        '
        'lblSimmer
        '
        Me.lblSimmer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSimmer.AutoSize = True
        Me.lblSimmer.Location = New System.Drawing.Point(207, 3)
        Me.lblSimmer.Name = "lblSimmer"
        Me.lblSimmer.Size = New System.Drawing.Size(52, 13)
        Me.lblSimmer.TabIndex = 508
        Me.lblSimmer.Text = "Simmer %"
        '
        'frmTempCompConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 565)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 602)
        Me.Name = "frmTempCompConfig"
        Me.Text = "frmTempCompConfig"
        CType(Me.udSimmerLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.SimVal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimVal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimVal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimVal1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents lblTempCompVal As System.Windows.Forms.Label
    Public WithEvents cmdTempCompOn As System.Windows.Forms.Button
    Public WithEvents cmdTempCompOff As System.Windows.Forms.Button
    Public WithEvents Label135 As System.Windows.Forms.Label
    Public WithEvents Label129 As System.Windows.Forms.Label
    Public WithEvents LblPowerCalOffset As System.Windows.Forms.Label
    Public WithEvents Label136 As System.Windows.Forms.Label
    Public WithEvents cmdSetTemp As System.Windows.Forms.Button
    Friend WithEvents lblUserSimmerVal As System.Windows.Forms.Label
    Public WithEvents cmdSetSimmerLevel As System.Windows.Forms.Button
    Public WithEvents Label140 As System.Windows.Forms.Label
    Public WithEvents lbl_HighestTemp As System.Windows.Forms.Label
    Public WithEvents Label139 As System.Windows.Forms.Label
    Public WithEvents Label131 As System.Windows.Forms.Label
    Public WithEvents Label132 As System.Windows.Forms.Label
    Public WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents udSimmerLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSetSimmerLevel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tmrUpdate As System.Windows.Forms.Timer
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Protected Friend WithEvents SimVal1 As System.Windows.Forms.NumericUpDown
    Protected Friend WithEvents SimVal2 As System.Windows.Forms.NumericUpDown
    Protected Friend WithEvents SimVal3 As System.Windows.Forms.NumericUpDown
    Protected Friend WithEvents SimVal4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTemp1SimVal As System.Windows.Forms.Label
    Friend WithEvents lblTemp2SimVal As System.Windows.Forms.Label
    Friend WithEvents lblTemp3SimVal As System.Windows.Forms.Label
    Friend WithEvents lblTemp4SimVal As System.Windows.Forms.Label
    Friend WithEvents lblSimmer As System.Windows.Forms.Label
End Class
