<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cloneLaserUserSettings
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
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.btnContinueNext = New System.Windows.Forms.Button()
        Me.progressBarForArrayIndex = New System.Windows.Forms.ProgressBar()
        Me.listVwProgress = New System.Windows.Forms.ListView()
        Me.nextAction = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.eventProgress = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tmrBackupProgress = New System.Windows.Forms.Timer(Me.components)
        Me.txBxInformation = New System.Windows.Forms.TextBox()
        Me.lblLinesReadOrSaved = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.menuMain = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.menuMain.SuspendLayout
        Me.SuspendLayout
        '
        'BtnCancel
        '
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BtnCancel.Location = New System.Drawing.Point(17, 399)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 26)
        Me.BtnCancel.TabIndex = 0
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = true
        '
        'btnContinueNext
        '
        Me.btnContinueNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContinueNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnContinueNext.Location = New System.Drawing.Point(391, 399)
        Me.btnContinueNext.Name = "btnContinueNext"
        Me.btnContinueNext.Size = New System.Drawing.Size(124, 26)
        Me.btnContinueNext.TabIndex = 1
        Me.btnContinueNext.Text = "Press To Start..."
        Me.btnContinueNext.UseVisualStyleBackColor = true
        '
        'progressBarForArrayIndex
        '
        Me.progressBarForArrayIndex.Location = New System.Drawing.Point(160, 437)
        Me.progressBarForArrayIndex.Maximum = 50
        Me.progressBarForArrayIndex.Name = "progressBarForArrayIndex"
        Me.progressBarForArrayIndex.Size = New System.Drawing.Size(367, 22)
        Me.progressBarForArrayIndex.Step = 1
        Me.progressBarForArrayIndex.TabIndex = 2
        Me.progressBarForArrayIndex.Visible = false
        '
        'listVwProgress
        '
        Me.listVwProgress.BackColor = System.Drawing.SystemColors.Control
        Me.listVwProgress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.listVwProgress.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.nextAction, Me.eventProgress})
        Me.listVwProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.listVwProgress.ForeColor = System.Drawing.SystemColors.Highlight
        Me.listVwProgress.GridLines = true
        Me.listVwProgress.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listVwProgress.HideSelection = false
        Me.listVwProgress.Location = New System.Drawing.Point(17, 35)
        Me.listVwProgress.Name = "listVwProgress"
        Me.listVwProgress.OwnerDraw = true
        Me.listVwProgress.Size = New System.Drawing.Size(470, 169)
        Me.listVwProgress.TabIndex = 3
        Me.listVwProgress.UseCompatibleStateImageBehavior = false
        Me.listVwProgress.View = System.Windows.Forms.View.Details
        '
        'nextAction
        '
        Me.nextAction.Text = "Action"
        Me.nextAction.Width = 350
        '
        'eventProgress
        '
        Me.eventProgress.Text = "Progress"
        Me.eventProgress.Width = 16
        '
        'tmrBackupProgress
        '
        '
        'txBxInformation
        '
        Me.txBxInformation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txBxInformation.Enabled = false
        Me.txBxInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txBxInformation.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txBxInformation.Location = New System.Drawing.Point(27, 211)
        Me.txBxInformation.Multiline = true
        Me.txBxInformation.Name = "txBxInformation"
        Me.txBxInformation.ReadOnly = true
        Me.txBxInformation.Size = New System.Drawing.Size(458, 182)
        Me.txBxInformation.TabIndex = 4
        '
        'lblLinesReadOrSaved
        '
        Me.lblLinesReadOrSaved.Location = New System.Drawing.Point(3, 436)
        Me.lblLinesReadOrSaved.Name = "lblLinesReadOrSaved"
        Me.lblLinesReadOrSaved.Size = New System.Drawing.Size(151, 22)
        Me.lblLinesReadOrSaved.TabIndex = 5
        Me.lblLinesReadOrSaved.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(-1, 431)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(528, 1)
        Me.Panel1.TabIndex = 6
        '
        'menuMain
        '
        Me.menuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.menuMain.Location = New System.Drawing.Point(0, 0)
        Me.menuMain.Name = "menuMain"
        Me.menuMain.Size = New System.Drawing.Size(527, 24)
        Me.menuMain.TabIndex = 7
        Me.menuMain.Text = "File"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(42, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ExitToolStripMenuItem.Text = "Exit..."
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(-2, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(529, 1)
        Me.Panel2.TabIndex = 8
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(0, 209)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(528, 1)
        Me.Panel3.TabIndex = 9
        '
        'cloneLaserUserSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(527, 460)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblLinesReadOrSaved)
        Me.Controls.Add(Me.txBxInformation)
        Me.Controls.Add(Me.listVwProgress)
        Me.Controls.Add(Me.progressBarForArrayIndex)
        Me.Controls.Add(Me.btnContinueNext)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.menuMain)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.menuMain
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "cloneLaserUserSettings"
        Me.ShowIcon = false
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Laser Configuration Data"
        Me.menuMain.ResumeLayout(false)
        Me.menuMain.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents btnContinueNext As System.Windows.Forms.Button
    Friend WithEvents progressBarForArrayIndex As System.Windows.Forms.ProgressBar
    Friend WithEvents listVwProgress As System.Windows.Forms.ListView
    Friend WithEvents nextAction As System.Windows.Forms.ColumnHeader
    Friend WithEvents eventProgress As System.Windows.Forms.ColumnHeader
    Friend WithEvents tmrBackupProgress As System.Windows.Forms.Timer
    Friend WithEvents txBxInformation As System.Windows.Forms.TextBox
    Friend WithEvents lblLinesReadOrSaved As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents menuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
