<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoftwareVersions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSoftwareVersions))
        Me.tsLocalToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnPowerTest = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnInterlockStatus = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnSoftwareVersions = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnCommunicationsMonitor = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnMachineInterface = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnAdvancedDiagnostics = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslbtnSave = New System.Windows.Forms.ToolStripButton()
        Me.tslbtnPrint = New System.Windows.Forms.ToolStripButton()
        Me.lvSoftwareVersions = New System.Windows.Forms.ListView()
        Me.tmrDisplaySoftwareVersions = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.tsLocalToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsLocalToolStrip
        '
        Me.tsLocalToolStrip.BackColor = System.Drawing.SystemColors.Control
        Me.tsLocalToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLocalToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsLocalToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.tslbtnPowerTest, Me.tslbtnInterlockStatus, Me.tslbtnSoftwareVersions, Me.tslbtnCommunicationsMonitor, Me.tslbtnMachineInterface, Me.tslbtnAdvancedDiagnostics, Me.ToolStripSeparator3, Me.tslbtnSave, Me.tslbtnPrint})
        Me.tsLocalToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.tsLocalToolStrip.MinimumSize = New System.Drawing.Size(40, 40)
        Me.tsLocalToolStrip.Name = "tsLocalToolStrip"
        Me.tsLocalToolStrip.Size = New System.Drawing.Size(688, 40)
        Me.tsLocalToolStrip.TabIndex = 27
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnPowerTest
        '
        Me.tslbtnPowerTest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnPowerTest.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnPowerTest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnPowerTest.Name = "tslbtnPowerTest"
        Me.tslbtnPowerTest.Size = New System.Drawing.Size(34, 37)
        Me.tslbtnPowerTest.Text = "Pow"
        Me.tslbtnPowerTest.ToolTipText = "Power Test"
        '
        'tslbtnInterlockStatus
        '
        Me.tslbtnInterlockStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnInterlockStatus.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnInterlockStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnInterlockStatus.Name = "tslbtnInterlockStatus"
        Me.tslbtnInterlockStatus.Size = New System.Drawing.Size(34, 37)
        Me.tslbtnInterlockStatus.Text = "Intlk"
        Me.tslbtnInterlockStatus.ToolTipText = "Interlock Status"
        '
        'tslbtnSoftwareVersions
        '
        Me.tslbtnSoftwareVersions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnSoftwareVersions.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnSoftwareVersions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnSoftwareVersions.Name = "tslbtnSoftwareVersions"
        Me.tslbtnSoftwareVersions.Size = New System.Drawing.Size(32, 37)
        Me.tslbtnSoftwareVersions.Text = "Soft"
        Me.tslbtnSoftwareVersions.ToolTipText = "Software Versions"
        '
        'tslbtnCommunicationsMonitor
        '
        Me.tslbtnCommunicationsMonitor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnCommunicationsMonitor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnCommunicationsMonitor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnCommunicationsMonitor.Name = "tslbtnCommunicationsMonitor"
        Me.tslbtnCommunicationsMonitor.Size = New System.Drawing.Size(37, 37)
        Me.tslbtnCommunicationsMonitor.Text = "Com"
        Me.tslbtnCommunicationsMonitor.ToolTipText = "Communications Monitor"
        '
        'tslbtnMachineInterface
        '
        Me.tslbtnMachineInterface.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnMachineInterface.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnMachineInterface.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnMachineInterface.Name = "tslbtnMachineInterface"
        Me.tslbtnMachineInterface.Size = New System.Drawing.Size(39, 37)
        Me.tslbtnMachineInterface.Text = "MCIF"
        Me.tslbtnMachineInterface.ToolTipText = "Machine Interface"
        '
        'tslbtnAdvancedDiagnostics
        '
        Me.tslbtnAdvancedDiagnostics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslbtnAdvancedDiagnostics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnAdvancedDiagnostics.Name = "tslbtnAdvancedDiagnostics"
        Me.tslbtnAdvancedDiagnostics.Size = New System.Drawing.Size(40, 37)
        Me.tslbtnAdvancedDiagnostics.Text = "Diags"
        Me.tslbtnAdvancedDiagnostics.ToolTipText = "Advanced Diagnostics"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 40)
        '
        'tslbtnSave
        '
        Me.tslbtnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnSave.Image = My.Resources.Resources.FileSaveSml
        Me.tslbtnSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnSave.Name = "tslbtnSave"
        Me.tslbtnSave.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tslbtnSave.Size = New System.Drawing.Size(28, 37)
        Me.tslbtnSave.ToolTipText = "Save Data"
        '
        'tslbtnPrint
        '
        Me.tslbtnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tslbtnPrint.Image = My.Resources.Resources.FilePrintSml
        Me.tslbtnPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tslbtnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tslbtnPrint.Name = "tslbtnPrint"
        Me.tslbtnPrint.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tslbtnPrint.Size = New System.Drawing.Size(28, 37)
        Me.tslbtnPrint.ToolTipText = "Print Data"
        '
        'lvSoftwareVersions
        '
        Me.lvSoftwareVersions.BackColor = System.Drawing.SystemColors.Control
        Me.lvSoftwareVersions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvSoftwareVersions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvSoftwareVersions.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lvSoftwareVersions.GridLines = True
        Me.lvSoftwareVersions.HideSelection = False
        Me.lvSoftwareVersions.Location = New System.Drawing.Point(0, 40)
        Me.lvSoftwareVersions.Name = "lvSoftwareVersions"
        Me.lvSoftwareVersions.Size = New System.Drawing.Size(688, 385)
        Me.lvSoftwareVersions.TabIndex = 41
        Me.lvSoftwareVersions.UseCompatibleStateImageBehavior = False
        '
        'tmrDisplaySoftwareVersions
        '
        Me.tmrDisplaySoftwareVersions.Interval = 250
        '
        'frmSoftwareVersions
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(688, 425)
        Me.ControlBox = False
        Me.Controls.Add(Me.lvSoftwareVersions)
        Me.Controls.Add(Me.tsLocalToolStrip)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSoftwareVersions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Maintenance - Software Versions"
        Me.tsLocalToolStrip.ResumeLayout(False)
        Me.tsLocalToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsLocalToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnPowerTest As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnInterlockStatus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnSoftwareVersions As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnCommunicationsMonitor As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnMachineInterface As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnAdvancedDiagnostics As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvSoftwareVersions As System.Windows.Forms.ListView
    Friend WithEvents tmrDisplaySoftwareVersions As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
