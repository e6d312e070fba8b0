<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiaFrmQuitFiberView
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
        Me.cancelBut = New System.Windows.Forms.Button()
        Me.onButton = New System.Windows.Forms.Button()
        Me.offButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cancelBut
        '
        Me.cancelBut.BackColor = System.Drawing.SystemColors.Control
        Me.cancelBut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cancelBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cancelBut.ForeColor = System.Drawing.SystemColors.Highlight
        Me.cancelBut.Location = New System.Drawing.Point(12, 66)
        Me.cancelBut.Name = "cancelBut"
        Me.cancelBut.Size = New System.Drawing.Size(159, 57)
        Me.cancelBut.TabIndex = 0
        Me.cancelBut.Text = "Cancel and Continue using FiberView"
        Me.cancelBut.UseVisualStyleBackColor = False
        '
        'onButton
        '
        Me.onButton.BackColor = System.Drawing.SystemColors.Control
        Me.onButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.onButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.onButton.ForeColor = System.Drawing.SystemColors.Highlight
        Me.onButton.Location = New System.Drawing.Point(182, 66)
        Me.onButton.Name = "onButton"
        Me.onButton.Size = New System.Drawing.Size(186, 57)
        Me.onButton.TabIndex = 1
        Me.onButton.Text = "Close FiberView and Leave Laser In Standby"
        Me.onButton.UseVisualStyleBackColor = False
        '
        'offButton
        '
        Me.offButton.BackColor = System.Drawing.SystemColors.Control
        Me.offButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.offButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.offButton.ForeColor = System.Drawing.SystemColors.Highlight
        Me.offButton.Location = New System.Drawing.Point(378, 66)
        Me.offButton.Name = "offButton"
        Me.offButton.Size = New System.Drawing.Size(159, 57)
        Me.offButton.TabIndex = 2
        Me.offButton.Text = "Close FiberView and Turn Laser OFF"
        Me.offButton.UseVisualStyleBackColor = False
        '
        'DiaFrmQuitFiberView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(553, 142)
        Me.Controls.Add(Me.offButton)
        Me.Controls.Add(Me.onButton)
        Me.Controls.Add(Me.cancelBut)
        Me.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DiaFrmQuitFiberView"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Quit FiberView , Laser in Standby"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cancelBut As System.Windows.Forms.Button
    Friend WithEvents onButton As System.Windows.Forms.Button
    Friend WithEvents offButton As System.Windows.Forms.Button

End Class
