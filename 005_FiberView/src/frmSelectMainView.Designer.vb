<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectMainView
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
        Me.tabSelectMainView = New FiberView.MyTabControl
        Me.tpSystem = New System.Windows.Forms.TabPage
        Me.tpSystemOverview = New System.Windows.Forms.TabPage
        Me.tpParameters = New System.Windows.Forms.TabPage
        Me.tpProcessCycleEditor = New System.Windows.Forms.TabPage
        Me.tpLogs = New System.Windows.Forms.TabPage
        Me.tpMaintenance = New System.Windows.Forms.TabPage
        Me.tpLaserModules = New System.Windows.Forms.TabPage
        Me.tpControllerLogs = New System.Windows.Forms.TabPage
        Me.tabSelectMainView.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabSelectMainView
        '
        Me.tabSelectMainView.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabSelectMainView.Controls.Add(Me.tpSystem)
        Me.tabSelectMainView.Controls.Add(Me.tpSystemOverview)
        Me.tabSelectMainView.Controls.Add(Me.tpParameters)
        Me.tabSelectMainView.Controls.Add(Me.tpProcessCycleEditor)
        Me.tabSelectMainView.Controls.Add(Me.tpLogs)
        Me.tabSelectMainView.Controls.Add(Me.tpMaintenance)
        Me.tabSelectMainView.Controls.Add(Me.tpLaserModules)
        Me.tabSelectMainView.Controls.Add(Me.tpControllerLogs)
        Me.tabSelectMainView.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabSelectMainView.ItemSize = New System.Drawing.Size(57, 22)
        Me.tabSelectMainView.Location = New System.Drawing.Point(0, 4)
        Me.tabSelectMainView.Name = "tabSelectMainView"
        Me.tabSelectMainView.SelectedIndex = 0
        Me.tabSelectMainView.Size = New System.Drawing.Size(677, 30)
        Me.tabSelectMainView.TabIndex = 1
        '
        'tpSystem
        '
        Me.tpSystem.Location = New System.Drawing.Point(4, 26)
        Me.tpSystem.Name = "tpSystem"
        Me.tpSystem.Size = New System.Drawing.Size(669, 0)
        Me.tpSystem.TabIndex = 8
        Me.tpSystem.Text = "System"
        Me.tpSystem.UseVisualStyleBackColor = True
        '
        'tpSystemOverview
        '
        Me.tpSystemOverview.Location = New System.Drawing.Point(4, 26)
        Me.tpSystemOverview.Name = "tpSystemOverview"
        Me.tpSystemOverview.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSystemOverview.Size = New System.Drawing.Size(669, 0)
        Me.tpSystemOverview.TabIndex = 0
        Me.tpSystemOverview.Text = "Monitors"
        Me.tpSystemOverview.UseVisualStyleBackColor = True
        '
        'tpParameters
        '
        Me.tpParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpParameters.Location = New System.Drawing.Point(4, 26)
        Me.tpParameters.Name = "tpParameters"
        Me.tpParameters.Padding = New System.Windows.Forms.Padding(3)
        Me.tpParameters.Size = New System.Drawing.Size(669, 0)
        Me.tpParameters.TabIndex = 1
        Me.tpParameters.Text = "Parameter Editor"
        Me.tpParameters.UseVisualStyleBackColor = True
        '
        'tpProcessCycleEditor
        '
        Me.tpProcessCycleEditor.Location = New System.Drawing.Point(4, 26)
        Me.tpProcessCycleEditor.Name = "tpProcessCycleEditor"
        Me.tpProcessCycleEditor.Size = New System.Drawing.Size(669, 0)
        Me.tpProcessCycleEditor.TabIndex = 4
        Me.tpProcessCycleEditor.Text = "Process Cycle Editor"
        Me.tpProcessCycleEditor.UseVisualStyleBackColor = True
        '
        'tpLogs
        '
        Me.tpLogs.Location = New System.Drawing.Point(4, 26)
        Me.tpLogs.Name = "tpLogs"
        Me.tpLogs.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLogs.Size = New System.Drawing.Size(669, 0)
        Me.tpLogs.TabIndex = 5
        Me.tpLogs.Text = "Logs"
        Me.tpLogs.UseVisualStyleBackColor = True
        '
        'tpMaintenance
        '
        Me.tpMaintenance.Location = New System.Drawing.Point(4, 26)
        Me.tpMaintenance.Name = "tpMaintenance"
        Me.tpMaintenance.Size = New System.Drawing.Size(669, 0)
        Me.tpMaintenance.TabIndex = 7
        Me.tpMaintenance.Text = "Maintenance"
        Me.tpMaintenance.UseVisualStyleBackColor = True
        '
        'tpLaserModules
        '
        Me.tpLaserModules.Location = New System.Drawing.Point(4, 26)
        Me.tpLaserModules.Name = "tpLaserModules"
        Me.tpLaserModules.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLaserModules.Size = New System.Drawing.Size(669, 0)
        Me.tpLaserModules.TabIndex = 9
        Me.tpLaserModules.Text = "Laser Modules"
        Me.tpLaserModules.UseVisualStyleBackColor = True
        '
        'tpControllerLogs
        '
        Me.tpControllerLogs.Location = New System.Drawing.Point(4, 26)
        Me.tpControllerLogs.Name = "tpControllerLogs"
        Me.tpControllerLogs.Padding = New System.Windows.Forms.Padding(3)
        Me.tpControllerLogs.Size = New System.Drawing.Size(669, 0)
        Me.tpControllerLogs.TabIndex = 10
        Me.tpControllerLogs.Text = "Controller Logs"
        Me.tpControllerLogs.UseVisualStyleBackColor = True
        '
        'frmSelectMainView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 63)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabSelectMainView)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1280, 1024)
        Me.MinimizeBox = False
        Me.Name = "frmSelectMainView"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmSelectMainView"
        Me.tabSelectMainView.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabSelectMainView As FiberView.MyTabControl
    Friend WithEvents tpSystemOverview As System.Windows.Forms.TabPage
    Friend WithEvents tpParameters As System.Windows.Forms.TabPage
    Friend WithEvents tpProcessCycleEditor As System.Windows.Forms.TabPage
    Friend WithEvents tpLogs As System.Windows.Forms.TabPage
    Friend WithEvents tpMaintenance As System.Windows.Forms.TabPage
    Friend WithEvents tpSystem As System.Windows.Forms.TabPage
    Friend WithEvents tpLaserModules As System.Windows.Forms.TabPage
    Friend WithEvents tpControllerLogs As System.Windows.Forms.TabPage
End Class
