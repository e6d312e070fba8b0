<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommsMonitor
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
        Me.tsLocalToolStrip = New System.Windows.Forms.ToolStrip()
        Me.tslbtnPowerTest = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnInterlockStatus = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnSoftwareVersions = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnCommunicationsMonitor = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnMachineInterface = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnAdvancedDiagnostics = New System.Windows.Forms.ToolStripButton()
        Me.lvCommsMonitor = New System.Windows.Forms.ListView()
        Me.colItem = New System.Windows.Forms.ColumnHeader()
        Me.colValue = New System.Windows.Forms.ColumnHeader()
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.tsLocalToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsLocalToolStrip
        '
        Me.tsLocalToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.tsLocalToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLocalToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslbtnPowerTest, Me.tslbtnInterlockStatus, Me.tslbtnSoftwareVersions, Me.tslbtnCommunicationsMonitor, Me.tslbtnMachineInterface, Me.tslbtnAdvancedDiagnostics})
        Me.tsLocalToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.tsLocalToolStrip.MinimumSize = New System.Drawing.Size(40, 40)
        Me.tsLocalToolStrip.Name = "tsLocalToolStrip"
        Me.tsLocalToolStrip.Size = New System.Drawing.Size(688, 40)
        Me.tsLocalToolStrip.TabIndex = 0
        '
        'tslbtnPowerTest
        '
        Me.tslbtnPowerTest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnPowerTest.Name = "tslbtnPowerTest"
        Me.tslbtnPowerTest.Text = "Pow"
        '
        'tslbtnInterlockStatus
        '
        Me.tslbtnInterlockStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnInterlockStatus.Name = "tslbtnInterlockStatus"
        Me.tslbtnInterlockStatus.Text = "Intlk"
        '
        'tslbtnSoftwareVersions
        '
        Me.tslbtnSoftwareVersions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnSoftwareVersions.Name = "tslbtnSoftwareVersions"
        Me.tslbtnSoftwareVersions.Text = "Soft"
        '
        'tslbtnCommunicationsMonitor
        '
        Me.tslbtnCommunicationsMonitor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnCommunicationsMonitor.Name = "tslbtnCommunicationsMonitor"
        Me.tslbtnCommunicationsMonitor.Text = "Com"
        '
        'tslbtnMachineInterface
        '
        Me.tslbtnMachineInterface.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnMachineInterface.Name = "tslbtnMachineInterface"
        Me.tslbtnMachineInterface.Text = "MCIF"
        '
        'tslbtnAdvancedDiagnostics
        '
        Me.tslbtnAdvancedDiagnostics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnAdvancedDiagnostics.Name = "tslbtnAdvancedDiagnostics"
        Me.tslbtnAdvancedDiagnostics.Text = "Diags"
        '
        'lvCommsMonitor
        '
        Me.lvCommsMonitor.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colItem, Me.colValue})
        Me.lvCommsMonitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCommsMonitor.FullRowSelect = True
        Me.lvCommsMonitor.GridLines = True
        Me.lvCommsMonitor.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvCommsMonitor.Location = New System.Drawing.Point(0, 40)
        Me.lvCommsMonitor.Name = "lvCommsMonitor"
        Me.lvCommsMonitor.Size = New System.Drawing.Size(688, 385)
        Me.lvCommsMonitor.TabIndex = 1
        Me.lvCommsMonitor.UseCompatibleStateImageBehavior = False
        Me.lvCommsMonitor.View = System.Windows.Forms.View.Details
        '
        'colItem
        '
        Me.colItem.Width = 200
        '
        'colValue
        '
        Me.colValue.Width = 300
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 1000
        '
        'frmCommsMonitor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(688, 425)
        Me.ControlBox = False
        Me.Controls.Add(Me.lvCommsMonitor)
        Me.Controls.Add(Me.tsLocalToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCommsMonitor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Maintenance - Communications Monitor"
        Me.tsLocalToolStrip.ResumeLayout(False)
        Me.tsLocalToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsLocalToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tslbtnPowerTest As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnInterlockStatus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnSoftwareVersions As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnCommunicationsMonitor As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnMachineInterface As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnAdvancedDiagnostics As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvCommsMonitor As System.Windows.Forms.ListView
    Friend WithEvents colItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
End Class
