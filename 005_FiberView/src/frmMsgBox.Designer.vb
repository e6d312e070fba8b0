<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgBox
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
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.flpText = New System.Windows.Forms.FlowLayoutPanel()
        Me.labHeading = New System.Windows.Forms.Label()
        Me.labMessage = New System.Windows.Forms.Label()
        Me.labDetail = New System.Windows.Forms.Label()
        Me.flpButtons = New System.Windows.Forms.FlowLayoutPanel()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flpText.SuspendLayout()
        Me.SuspendLayout()
        '
        'picIcon
        '
        Me.picIcon.Location = New System.Drawing.Point(12, 12)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.TabIndex = 0
        Me.picIcon.TabStop = False
        '
        'flpText
        '
        Me.flpText.AutoSize = True
        Me.flpText.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpText.Controls.Add(Me.labHeading)
        Me.flpText.Controls.Add(Me.labMessage)
        Me.flpText.Controls.Add(Me.labDetail)
        Me.flpText.Controls.Add(Me.flpButtons)
        Me.flpText.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpText.Location = New System.Drawing.Point(56, 12)
        Me.flpText.Name = "flpText"
        Me.flpText.TabIndex = 1
        Me.flpText.WrapContents = False
        '
        'labHeading
        '
        Me.labHeading.AutoSize = True
        Me.labHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.labHeading.MaximumSize = New System.Drawing.Size(400, 0)
        Me.labHeading.Name = "labHeading"
        Me.labHeading.TabIndex = 0
        '
        'labMessage
        '
        Me.labMessage.AutoSize = True
        Me.labMessage.Margin = New System.Windows.Forms.Padding(3, 8, 3, 0)
        Me.labMessage.MaximumSize = New System.Drawing.Size(400, 0)
        Me.labMessage.Name = "labMessage"
        Me.labMessage.TabIndex = 1
        '
        'labDetail
        '
        Me.labDetail.AutoSize = True
        Me.labDetail.Margin = New System.Windows.Forms.Padding(3, 8, 3, 0)
        Me.labDetail.MaximumSize = New System.Drawing.Size(400, 0)
        Me.labDetail.Name = "labDetail"
        Me.labDetail.TabIndex = 2
        '
        'flpButtons
        '
        Me.flpButtons.AutoSize = True
        Me.flpButtons.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpButtons.Margin = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.flpButtons.Name = "flpButtons"
        Me.flpButtons.TabIndex = 3
        Me.flpButtons.WrapContents = False
        '
        'frmMsgBox
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(300, 100)
        Me.Controls.Add(Me.flpText)
        Me.Controls.Add(Me.picIcon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMsgBox"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 12, 12)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flpText.ResumeLayout(False)
        Me.flpText.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents flpText As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents labHeading As System.Windows.Forms.Label
    Friend WithEvents labMessage As System.Windows.Forms.Label
    Friend WithEvents labDetail As System.Windows.Forms.Label
    Friend WithEvents flpButtons As System.Windows.Forms.FlowLayoutPanel
End Class
