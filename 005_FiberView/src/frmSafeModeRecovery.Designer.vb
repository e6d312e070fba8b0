<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSafeModeRecovery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSafeModeRecovery))
        Me.btnRecover = New System.Windows.Forms.Button
        Me.pbRecovery = New System.Windows.Forms.ProgressBar
        Me.tmrRecovery = New System.Windows.Forms.Timer(Me.components)
        Me.labStatus = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.tmrMonitorSafeMode = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'btnRecover
        '
        Me.btnRecover.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRecover.Location = New System.Drawing.Point(66, 72)
        Me.btnRecover.Name = "btnRecover"
        Me.btnRecover.Size = New System.Drawing.Size(103, 35)
        Me.btnRecover.TabIndex = 0
        Me.btnRecover.Text = "Recover"
        Me.btnRecover.UseVisualStyleBackColor = True
        '
        'pbRecovery
        '
        Me.pbRecovery.Location = New System.Drawing.Point(12, 39)
        Me.pbRecovery.Name = "pbRecovery"
        Me.pbRecovery.Size = New System.Drawing.Size(268, 23)
        Me.pbRecovery.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbRecovery.TabIndex = 1
        Me.pbRecovery.Visible = False
        '
        'tmrRecovery
        '
        Me.tmrRecovery.Interval = 3000
        '
        'labStatus
        '
        Me.labStatus.AutoSize = True
        Me.labStatus.Location = New System.Drawing.Point(12, 15)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(112, 13)
        Me.labStatus.TabIndex = 2
        Me.labStatus.Text = "Attempt laser recovery"
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Location = New System.Drawing.Point(175, 72)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(103, 35)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmSafeModeRecovery
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(292, 119)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.labStatus)
        Me.Controls.Add(Me.pbRecovery)
        Me.Controls.Add(Me.btnRecover)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSafeModeRecovery"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Safe Mode Recovery"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnRecover As System.Windows.Forms.Button
    Friend WithEvents pbRecovery As System.Windows.Forms.ProgressBar
    Friend WithEvents tmrRecovery As System.Windows.Forms.Timer
    Friend WithEvents labStatus As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents tmrMonitorSafeMode As System.Windows.Forms.Timer
End Class
