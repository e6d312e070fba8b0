<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectOverView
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
        Me.tmrUpdateDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.tpParameters = New System.Windows.Forms.TabPage
        Me.tpSystem = New System.Windows.Forms.TabPage
        Me.tabSelectOverview = New FiberView.MyTabControl
        Me.tabSelectOverview.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrUpdateDisplay
        '
        Me.tmrUpdateDisplay.Enabled = True
        Me.tmrUpdateDisplay.Interval = 1000
        '
        'tpParameters
        '
        Me.tpParameters.Location = New System.Drawing.Point(4, 27)
        Me.tpParameters.Name = "tpParameters"
        Me.tpParameters.Padding = New System.Windows.Forms.Padding(3)
        Me.tpParameters.Size = New System.Drawing.Size(239, 0)
        Me.tpParameters.TabIndex = 1
        Me.tpParameters.Text = "Parameters"
        Me.tpParameters.UseVisualStyleBackColor = True
        '
        'tpSystem
        '
        Me.tpSystem.Location = New System.Drawing.Point(4, 27)
        Me.tpSystem.Name = "tpSystem"
        Me.tpSystem.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSystem.Size = New System.Drawing.Size(239, 0)
        Me.tpSystem.TabIndex = 0
        Me.tpSystem.Text = "System"
        Me.tpSystem.UseVisualStyleBackColor = True
        '
        'tabSelectOverview
        '
        Me.tabSelectOverview.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabSelectOverview.Controls.Add(Me.tpSystem)
        Me.tabSelectOverview.Controls.Add(Me.tpParameters)
        Me.tabSelectOverview.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tabSelectOverview.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSelectOverview.Location = New System.Drawing.Point(0, 3)
        Me.tabSelectOverview.Name = "tabSelectOverview"
        Me.tabSelectOverview.SelectedIndex = 0
        Me.tabSelectOverview.Size = New System.Drawing.Size(247, 24)
        Me.tabSelectOverview.TabIndex = 0
        '
        'frmSelectOverView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(308, 28)
        Me.Controls.Add(Me.tabSelectOverview)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSelectOverView"
        Me.Text = "frmSelectOverView"
        Me.tabSelectOverview.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents tpParameters As System.Windows.Forms.TabPage
    Friend WithEvents tpSystem As System.Windows.Forms.TabPage
    Friend WithEvents tabSelectOverview As FiberView.MyTabControl

End Class
