<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommsSearchSettings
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
        Me.labBaudRates = New System.Windows.Forms.Label()
        Me.clbBaudRates = New System.Windows.Forms.CheckedListBox()
        Me.chkSearchEthernet = New System.Windows.Forms.CheckBox()
        Me.chkAutoConnect = New System.Windows.Forms.CheckBox()
        Me.chkAutoConnectLastLaser = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'labBaudRates
        '
        Me.labBaudRates.AutoSize = True
        Me.labBaudRates.Location = New System.Drawing.Point(12, 12)
        Me.labBaudRates.Name = "labBaudRates"
        Me.labBaudRates.Size = New System.Drawing.Size(133, 13)
        Me.labBaudRates.TabIndex = 0
        Me.labBaudRates.Text = "Baud Rate Search Enabled"
        '
        'clbBaudRates
        '
        Me.clbBaudRates.CheckOnClick = True
        Me.clbBaudRates.Location = New System.Drawing.Point(12, 30)
        Me.clbBaudRates.Name = "clbBaudRates"
        Me.clbBaudRates.Size = New System.Drawing.Size(120, 109)
        Me.clbBaudRates.TabIndex = 1
        '
        'chkSearchEthernet
        '
        Me.chkSearchEthernet.AutoSize = True
        Me.chkSearchEthernet.Location = New System.Drawing.Point(12, 150)
        Me.chkSearchEthernet.Name = "chkSearchEthernet"
        Me.chkSearchEthernet.TabIndex = 2
        Me.chkSearchEthernet.Text = "Ethernet Search Enabled"
        Me.chkSearchEthernet.UseVisualStyleBackColor = True
        '
        'chkAutoConnect
        '
        Me.chkAutoConnect.AutoSize = True
        Me.chkAutoConnect.Location = New System.Drawing.Point(12, 175)
        Me.chkAutoConnect.Name = "chkAutoConnect"
        Me.chkAutoConnect.TabIndex = 3
        Me.chkAutoConnect.Text = "Auto Connect One Laser"
        Me.chkAutoConnect.UseVisualStyleBackColor = True
        '
        'chkAutoConnectLastLaser
        '
        Me.chkAutoConnectLastLaser.AutoSize = True
        Me.chkAutoConnectLastLaser.Location = New System.Drawing.Point(12, 200)
        Me.chkAutoConnectLastLaser.Name = "chkAutoConnectLastLaser"
        Me.chkAutoConnectLastLaser.TabIndex = 4
        Me.chkAutoConnectLastLaser.Text = "Auto Connect Last Laser"
        Me.chkAutoConnectLastLaser.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(96, 232)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 26)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(177, 232)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 26)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmCommsSearchSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(264, 270)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkAutoConnectLastLaser)
        Me.Controls.Add(Me.chkAutoConnect)
        Me.Controls.Add(Me.chkSearchEthernet)
        Me.Controls.Add(Me.clbBaudRates)
        Me.Controls.Add(Me.labBaudRates)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCommsSearchSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Laser Search Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labBaudRates As System.Windows.Forms.Label
    Friend WithEvents clbBaudRates As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkSearchEthernet As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoConnect As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoConnectLastLaser As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
