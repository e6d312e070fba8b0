<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LibraryShapeDisplayPanel1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.labShape = New System.Windows.Forms.Label
        Me.labShapeVal = New System.Windows.Forms.Label
        Me.labNameVal = New System.Windows.Forms.Label
        Me.labName = New System.Windows.Forms.Label
        Me.labSegmentsVal = New System.Windows.Forms.Label
        Me.labSegments = New System.Windows.Forms.Label
        Me.labUsedIn = New System.Windows.Forms.Label
        Me.lbWhereUsed = New System.Windows.Forms.ListBox
        Me.picCanvas = New System.Windows.Forms.PictureBox
        Me.labMaxXVal = New System.Windows.Forms.Label
        Me.labMaxX = New System.Windows.Forms.Label
        Me.labMaxYVal = New System.Windows.Forms.Label
        Me.labMaxY = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.picCanvas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labShape
        '
        Me.labShape.AutoSize = True
        Me.labShape.Location = New System.Drawing.Point(0, 7)
        Me.labShape.Name = "labShape"
        Me.labShape.Size = New System.Drawing.Size(38, 13)
        Me.labShape.TabIndex = 0
        Me.labShape.Text = "Shape"
        '
        'labShapeVal
        '
        Me.labShapeVal.BackColor = System.Drawing.Color.White
        Me.labShapeVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labShapeVal.Location = New System.Drawing.Point(51, 6)
        Me.labShapeVal.Name = "labShapeVal"
        Me.labShapeVal.Size = New System.Drawing.Size(92, 18)
        Me.labShapeVal.TabIndex = 1
        '
        'labNameVal
        '
        Me.labNameVal.BackColor = System.Drawing.Color.White
        Me.labNameVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labNameVal.Location = New System.Drawing.Point(51, 28)
        Me.labNameVal.Name = "labNameVal"
        Me.labNameVal.Size = New System.Drawing.Size(92, 18)
        Me.labNameVal.TabIndex = 3
        '
        'labName
        '
        Me.labName.AutoSize = True
        Me.labName.Location = New System.Drawing.Point(0, 29)
        Me.labName.Name = "labName"
        Me.labName.Size = New System.Drawing.Size(35, 13)
        Me.labName.TabIndex = 2
        Me.labName.Text = "Name"
        '
        'labSegmentsVal
        '
        Me.labSegmentsVal.BackColor = System.Drawing.Color.White
        Me.labSegmentsVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labSegmentsVal.Location = New System.Drawing.Point(366, 6)
        Me.labSegmentsVal.Name = "labSegmentsVal"
        Me.labSegmentsVal.Size = New System.Drawing.Size(48, 18)
        Me.labSegmentsVal.TabIndex = 5
        '
        'labSegments
        '
        Me.labSegments.AutoSize = True
        Me.labSegments.Location = New System.Drawing.Point(310, 7)
        Me.labSegments.Name = "labSegments"
        Me.labSegments.Size = New System.Drawing.Size(54, 13)
        Me.labSegments.TabIndex = 4
        Me.labSegments.Text = "Segments"
        '
        'labUsedIn
        '
        Me.labUsedIn.AutoSize = True
        Me.labUsedIn.Location = New System.Drawing.Point(0, 51)
        Me.labUsedIn.Name = "labUsedIn"
        Me.labUsedIn.Size = New System.Drawing.Size(44, 13)
        Me.labUsedIn.TabIndex = 6
        Me.labUsedIn.Text = "Used In"
        '
        'lbWhereUsed
        '
        Me.lbWhereUsed.FormattingEnabled = True
        Me.lbWhereUsed.Location = New System.Drawing.Point(50, 51)
        Me.lbWhereUsed.Name = "lbWhereUsed"
        Me.lbWhereUsed.Size = New System.Drawing.Size(95, 43)
        Me.lbWhereUsed.TabIndex = 7
        '
        'picCanvas
        '
        Me.picCanvas.BackColor = System.Drawing.SystemColors.Control
        Me.picCanvas.Location = New System.Drawing.Point(154, 7)
        Me.picCanvas.Name = "picCanvas"
        Me.picCanvas.Size = New System.Drawing.Size(151, 88)
        Me.picCanvas.TabIndex = 266
        Me.picCanvas.TabStop = False
        '
        'labMaxXVal
        '
        Me.labMaxXVal.BackColor = System.Drawing.Color.White
        Me.labMaxXVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMaxXVal.Location = New System.Drawing.Point(366, 29)
        Me.labMaxXVal.Name = "labMaxXVal"
        Me.labMaxXVal.Size = New System.Drawing.Size(48, 18)
        Me.labMaxXVal.TabIndex = 269
        '
        'labMaxX
        '
        Me.labMaxX.AutoSize = True
        Me.labMaxX.Location = New System.Drawing.Point(310, 30)
        Me.labMaxX.Name = "labMaxX"
        Me.labMaxX.Size = New System.Drawing.Size(37, 13)
        Me.labMaxX.TabIndex = 268
        Me.labMaxX.Text = "Max X"
        '
        'labMaxYVal
        '
        Me.labMaxYVal.BackColor = System.Drawing.Color.White
        Me.labMaxYVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMaxYVal.Location = New System.Drawing.Point(366, 52)
        Me.labMaxYVal.Name = "labMaxYVal"
        Me.labMaxYVal.Size = New System.Drawing.Size(48, 18)
        Me.labMaxYVal.TabIndex = 271
        '
        'labMaxY
        '
        Me.labMaxY.AutoSize = True
        Me.labMaxY.Location = New System.Drawing.Point(310, 53)
        Me.labMaxY.Name = "labMaxY"
        Me.labMaxY.Size = New System.Drawing.Size(37, 13)
        Me.labMaxY.TabIndex = 270
        Me.labMaxY.Text = "Max Y"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'LibraryShapeDisplayPanel1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.labMaxYVal)
        Me.Controls.Add(Me.labMaxY)
        Me.Controls.Add(Me.labMaxXVal)
        Me.Controls.Add(Me.labMaxX)
        Me.Controls.Add(Me.picCanvas)
        Me.Controls.Add(Me.lbWhereUsed)
        Me.Controls.Add(Me.labUsedIn)
        Me.Controls.Add(Me.labSegmentsVal)
        Me.Controls.Add(Me.labSegments)
        Me.Controls.Add(Me.labNameVal)
        Me.Controls.Add(Me.labName)
        Me.Controls.Add(Me.labShapeVal)
        Me.Controls.Add(Me.labShape)
        Me.Name = "LibraryShapeDisplayPanel1"
        Me.Size = New System.Drawing.Size(420, 100)
        CType(Me.picCanvas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labShape As System.Windows.Forms.Label
    Friend WithEvents labShapeVal As System.Windows.Forms.Label
    Friend WithEvents labNameVal As System.Windows.Forms.Label
    Friend WithEvents labName As System.Windows.Forms.Label
    Friend WithEvents labSegmentsVal As System.Windows.Forms.Label
    Friend WithEvents labSegments As System.Windows.Forms.Label
    Friend WithEvents labUsedIn As System.Windows.Forms.Label
    Friend WithEvents lbWhereUsed As System.Windows.Forms.ListBox
    Friend WithEvents picCanvas As System.Windows.Forms.PictureBox
    Friend WithEvents labMaxXVal As System.Windows.Forms.Label
    Friend WithEvents labMaxX As System.Windows.Forms.Label
    Friend WithEvents labMaxYVal As System.Windows.Forms.Label
    Friend WithEvents labMaxY As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
