<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInterlockStatus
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
        Me.lvInterlocks = New System.Windows.Forms.ListView()
        Me.colInterlock = New System.Windows.Forms.ColumnHeader()
        Me.colState = New System.Windows.Forms.ColumnHeader()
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
        'lvInterlocks
        '
        Me.lvInterlocks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colInterlock, Me.colState})
        Me.lvInterlocks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvInterlocks.FullRowSelect = True
        Me.lvInterlocks.GridLines = True
        Me.lvInterlocks.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvInterlocks.Location = New System.Drawing.Point(0, 40)
        Me.lvInterlocks.Name = "lvInterlocks"
        Me.lvInterlocks.Size = New System.Drawing.Size(688, 385)
        Me.lvInterlocks.TabIndex = 1
        Me.lvInterlocks.UseCompatibleStateImageBehavior = False
        Me.lvInterlocks.View = System.Windows.Forms.View.Details
        '
        'colInterlock
        '
        Me.colInterlock.Text = "Interlocks"
        Me.colInterlock.Width = 300
        '
        'colState
        '
        Me.colState.Text = "State"
        Me.colState.Width = 150
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Interval = 1000
        '
        'frmInterlockStatus
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(688, 425)
        Me.ControlBox = False
        Me.Controls.Add(Me.lvInterlocks)
        Me.Controls.Add(Me.tsLocalToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInterlockStatus"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Maintenance - Interlock Status"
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
    Friend WithEvents lvInterlocks As System.Windows.Forms.ListView
    Friend WithEvents colInterlock As System.Windows.Forms.ColumnHeader
    Friend WithEvents colState As System.Windows.Forms.ColumnHeader
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
End Class
