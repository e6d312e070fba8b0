<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiodeCalibrationDueWarning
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.chkSuppressMessages = New System.Windows.Forms.CheckBox()
        Me.labMessage = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Location = New System.Drawing.Point(324, 91)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 26)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'chkSuppressMessages
        '
        Me.chkSuppressMessages.Location = New System.Drawing.Point(12, 91)
        Me.chkSuppressMessages.Name = "chkSuppressMessages"
        Me.chkSuppressMessages.Size = New System.Drawing.Size(184, 30)
        Me.chkSuppressMessages.TabIndex = 3
        Me.chkSuppressMessages.Text = "Do not show this message again."
        Me.chkSuppressMessages.UseVisualStyleBackColor = True
        '
        'labMessage
        '
        Me.labMessage.AutoSize = True
        Me.labMessage.Location = New System.Drawing.Point(66, 13)
        Me.labMessage.Name = "labMessage"
        Me.labMessage.Size = New System.Drawing.Size(50, 13)
        Me.labMessage.TabIndex = 5
        Me.labMessage.Text = "Message"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.exclamationIcon5
        Me.PictureBox1.Location = New System.Drawing.Point(12, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(39, 36)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'frmDiodeCalibrationDueWarning
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(409, 121)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.labMessage)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkSuppressMessages)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiodeCalibrationDueWarning"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Diode Current Calibration Due"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkSuppressMessages As System.Windows.Forms.CheckBox
    Friend WithEvents labMessage As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
