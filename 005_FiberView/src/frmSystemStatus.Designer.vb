<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemStatus
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSystemStatus))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrThirtySeconds = New System.Windows.Forms.Timer(Me.components)
        Me.primaryUserLbl = New System.Windows.Forms.Label()
        Me.picPrimary = New System.Windows.Forms.PictureBox()
        Me.primaryUserInfo = New System.Windows.Forms.Label()
        Me.labLaserType = New System.Windows.Forms.Label()
        Me.dgSysStatus = New System.Windows.Forms.DataGridView()
        Me.led = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.picPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgSysStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 250
        '
        'tmrThirtySeconds
        '
        Me.tmrThirtySeconds.Interval = 30000
        '
        'primaryUserLbl
        '
        Me.primaryUserLbl.AutoSize = True
        Me.primaryUserLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.primaryUserLbl.Location = New System.Drawing.Point(38, 32)
        Me.primaryUserLbl.Margin = New System.Windows.Forms.Padding(3)
        Me.primaryUserLbl.Name = "primaryUserLbl"
        Me.primaryUserLbl.Padding = New System.Windows.Forms.Padding(3)
        Me.primaryUserLbl.Size = New System.Drawing.Size(113, 21)
        Me.primaryUserLbl.TabIndex = 182
        Me.primaryUserLbl.Text = "primary/secondary"
        '
        'picPrimary
        '
        Me.picPrimary.Image = CType(resources.GetObject("picPrimary.Image"), System.Drawing.Image)
        Me.picPrimary.Location = New System.Drawing.Point(4, 33)
        Me.picPrimary.Margin = New System.Windows.Forms.Padding(4)
        Me.picPrimary.Name = "picPrimary"
        Me.picPrimary.Size = New System.Drawing.Size(27, 25)
        Me.picPrimary.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPrimary.TabIndex = 186
        Me.picPrimary.TabStop = False
        '
        'primaryUserInfo
        '
        Me.primaryUserInfo.AutoSize = True
        Me.primaryUserInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.primaryUserInfo.Location = New System.Drawing.Point(38, 65)
        Me.primaryUserInfo.Margin = New System.Windows.Forms.Padding(3)
        Me.primaryUserInfo.Name = "primaryUserInfo"
        Me.primaryUserInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.primaryUserInfo.Size = New System.Drawing.Size(113, 21)
        Me.primaryUserInfo.TabIndex = 187
        Me.primaryUserInfo.Text = "primary/secondary"
        '
        'labLaserType
        '
        Me.labLaserType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.labLaserType.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.labLaserType, 2)
        Me.labLaserType.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLaserType.Location = New System.Drawing.Point(3, 3)
        Me.labLaserType.Margin = New System.Windows.Forms.Padding(3)
        Me.labLaserType.Name = "labLaserType"
        Me.labLaserType.Padding = New System.Windows.Forms.Padding(3)
        Me.labLaserType.Size = New System.Drawing.Size(63, 23)
        Me.labLaserType.TabIndex = 188
        Me.labLaserType.Text = "Label1"
        '
        'dgSysStatus
        '
        Me.dgSysStatus.AllowUserToAddRows = False
        Me.dgSysStatus.AllowUserToDeleteRows = False
        Me.dgSysStatus.AllowUserToResizeColumns = False
        Me.dgSysStatus.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.SteelBlue
        Me.dgSysStatus.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgSysStatus.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgSysStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgSysStatus.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgSysStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgSysStatus.ColumnHeadersVisible = False
        Me.dgSysStatus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.led, Me.colText, Me.colValue})
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgSysStatus, 2)
        Me.dgSysStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgSysStatus.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgSysStatus.Enabled = False
        Me.dgSysStatus.GridColor = System.Drawing.Color.LightGray
        Me.dgSysStatus.Location = New System.Drawing.Point(3, 92)
        Me.dgSysStatus.MultiSelect = False
        Me.dgSysStatus.Name = "dgSysStatus"
        Me.dgSysStatus.ReadOnly = True
        Me.dgSysStatus.RowHeadersVisible = False
        Me.dgSysStatus.Size = New System.Drawing.Size(288, 294)
        Me.dgSysStatus.TabIndex = 189
        '
        'led
        '
        Me.led.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.led.HeaderText = "Column1"
        Me.led.Image = My.Resources.Resources.led_green
        Me.led.MinimumWidth = 16
        Me.led.Name = "led"
        Me.led.ReadOnly = True
        Me.led.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.led.Width = 16
        '
        'colText
        '
        Me.colText.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colText.HeaderText = "Column1"
        Me.colText.Name = "colText"
        Me.colText.ReadOnly = True
        Me.colText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colText.Width = 5
        '
        'colValue
        '
        Me.colValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colValue.HeaderText = "Column1"
        Me.colValue.Name = "colValue"
        Me.colValue.ReadOnly = True
        Me.colValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colValue.Width = 5
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.labLaserType, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.picPrimary, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.primaryUserInfo, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.primaryUserLbl, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.dgSysStatus, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(294, 389)
        Me.TableLayoutPanel1.TabIndex = 190
        '
        'frmSystemStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(294, 389)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSystemStatus"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "System Status"
        CType(Me.picPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgSysStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents tmrThirtySeconds As System.Windows.Forms.Timer
    Friend WithEvents primaryUserLbl As System.Windows.Forms.Label
    Friend WithEvents picPrimary As System.Windows.Forms.PictureBox
    Friend WithEvents primaryUserInfo As System.Windows.Forms.Label
    Friend WithEvents labLaserType As System.Windows.Forms.Label
    Friend WithEvents dgSysStatus As System.Windows.Forms.DataGridView
    Friend WithEvents led As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
