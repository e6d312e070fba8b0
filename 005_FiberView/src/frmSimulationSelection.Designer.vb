<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimulationSelection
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSimulationSelection))
        Me.lstViewSimLaser = New System.Windows.Forms.ListView()
        Me.lstSimType = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'lstViewSimLaser
        '
        Me.lstViewSimLaser.Alignment = System.Windows.Forms.ListViewAlignment.[Default]
        Me.lstViewSimLaser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstViewSimLaser.FullRowSelect = True
        Me.lstViewSimLaser.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstViewSimLaser.HideSelection = False
        Me.lstViewSimLaser.LabelWrap = False
        Me.lstViewSimLaser.LargeImageList = Me.lstSimType
        Me.lstViewSimLaser.Location = New System.Drawing.Point(0, 0)
        Me.lstViewSimLaser.MultiSelect = False
        Me.lstViewSimLaser.Name = "lstViewSimLaser"
        Me.lstViewSimLaser.Size = New System.Drawing.Size(564, 305)
        Me.lstViewSimLaser.SmallImageList = Me.lstSimType
        Me.lstViewSimLaser.TabIndex = 3
        Me.lstViewSimLaser.TileSize = New System.Drawing.Size(50, 50)
        Me.lstViewSimLaser.UseCompatibleStateImageBehavior = False
        Me.lstViewSimLaser.View = System.Windows.Forms.View.List
        '
        'lstSimType
        '
        Me.lstSimType.ImageStream = CType(resources.GetObject("lstSimType.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.lstSimType.TransparentColor = System.Drawing.Color.Transparent
        Me.lstSimType.Images.SetKeyName(0, "Valdano logo square mini.png")
        Me.lstSimType.Images.SetKeyName(1, "NB logo square mini.png")
        '
        'frmSimulationSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(564, 305)
        Me.Controls.Add(Me.lstViewSimLaser)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSimulationSelection"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Simulation Selection"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstViewSimLaser As System.Windows.Forms.ListView
    Friend WithEvents lstSimType As System.Windows.Forms.ImageList
End Class
