<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEncyptionRequest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEncyptionRequest))
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnGenerate = New System.Windows.Forms.Button()
        Me.btnCopyCode = New System.Windows.Forms.Button()
        Me.lblFeature = New System.Windows.Forms.Label()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnValidate = New System.Windows.Forms.Button()
        Me.btnPasteCode = New System.Windows.Forms.Button()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblReqestTitle = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblUnlockTitle = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblFeatureToUnlock = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtCodeRequest = New System.Windows.Forms.TextBox()
        Me.lblCodeRequest = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtUnlockCode = New System.Windows.Forms.TextBox()
        Me.lblUnlockCode = New System.Windows.Forms.Label()
        Me.tmrCodeExpired = New System.Windows.Forms.Timer(Me.components)
        Me.txtMessages = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Inset]
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel5, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblFeature, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel6, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel7, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel8, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel2, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel3, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.txtMessages, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.btnClose, 2, 3)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.Padding = New System.Windows.Forms.Padding(0, 20, 0, 0)
        Me.TableLayoutPanel4.RowCount = 4
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(715, 429)
        Me.TableLayoutPanel4.TabIndex = 10
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.btnGenerate, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.btnCopyCode, 0, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(514, 127)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(196, 100)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'btnGenerate
        '
        Me.btnGenerate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnGenerate.Location = New System.Drawing.Point(3, 11)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(141, 28)
        Me.btnGenerate.TabIndex = 5
        Me.btnGenerate.Text = "Generate new code"
        Me.btnGenerate.UseVisualStyleBackColor = True
        '
        'btnCopyCode
        '
        Me.btnCopyCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnCopyCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCopyCode.Location = New System.Drawing.Point(3, 61)
        Me.btnCopyCode.Name = "btnCopyCode"
        Me.btnCopyCode.Size = New System.Drawing.Size(141, 28)
        Me.btnCopyCode.TabIndex = 6
        Me.btnCopyCode.Text = "Copy to clipboard"
        Me.btnCopyCode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCopyCode.UseVisualStyleBackColor = True
        '
        'lblFeature
        '
        Me.lblFeature.AutoSize = True
        Me.lblFeature.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblFeature.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFeature.Location = New System.Drawing.Point(272, 22)
        Me.lblFeature.Name = "lblFeature"
        Me.lblFeature.Size = New System.Drawing.Size(144, 16)
        Me.lblFeature.TabIndex = 8
        Me.lblFeature.Text = "No feature selected"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.btnValidate, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.btnPasteCode, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(514, 235)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(196, 103)
        Me.TableLayoutPanel6.TabIndex = 4
        '
        'btnValidate
        '
        Me.btnValidate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnValidate.Location = New System.Drawing.Point(3, 63)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(141, 28)
        Me.btnValidate.TabIndex = 4
        Me.btnValidate.Text = "Validate code"
        Me.btnValidate.UseVisualStyleBackColor = True
        '
        'btnPasteCode
        '
        Me.btnPasteCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnPasteCode.Location = New System.Drawing.Point(3, 11)
        Me.btnPasteCode.Name = "btnPasteCode"
        Me.btnPasteCode.Size = New System.Drawing.Size(141, 28)
        Me.btnPasteCode.TabIndex = 5
        Me.btnPasteCode.Text = "Paste from clipboard"
        Me.btnPasteCode.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.lblReqestTitle, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(5, 127)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(259, 100)
        Me.TableLayoutPanel7.TabIndex = 5
        '
        'lblReqestTitle
        '
        Me.lblReqestTitle.AutoSize = True
        Me.lblReqestTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReqestTitle.Location = New System.Drawing.Point(3, 0)
        Me.lblReqestTitle.Name = "lblReqestTitle"
        Me.lblReqestTitle.Size = New System.Drawing.Size(107, 16)
        Me.lblReqestTitle.TabIndex = 4
        Me.lblReqestTitle.Text = "Request Code"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.AutoSize = True
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.lblUnlockTitle, 0, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(5, 235)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 2
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(259, 103)
        Me.TableLayoutPanel8.TabIndex = 6
        '
        'lblUnlockTitle
        '
        Me.lblUnlockTitle.AutoSize = True
        Me.lblUnlockTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnlockTitle.Location = New System.Drawing.Point(3, 0)
        Me.lblUnlockTitle.Name = "lblUnlockTitle"
        Me.lblUnlockTitle.Size = New System.Drawing.Size(97, 16)
        Me.lblUnlockTitle.TabIndex = 1
        Me.lblUnlockTitle.Text = "Unlock Code"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblFeatureToUnlock, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(259, 94)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'lblFeatureToUnlock
        '
        Me.lblFeatureToUnlock.AutoSize = True
        Me.lblFeatureToUnlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblFeatureToUnlock.Location = New System.Drawing.Point(3, 0)
        Me.lblFeatureToUnlock.Name = "lblFeatureToUnlock"
        Me.lblFeatureToUnlock.Size = New System.Drawing.Size(127, 16)
        Me.lblFeatureToUnlock.TabIndex = 7
        Me.lblFeatureToUnlock.Text = "Feature to unlock"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtCodeRequest, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCodeRequest, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(272, 127)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(234, 100)
        Me.TableLayoutPanel2.TabIndex = 9
        '
        'txtCodeRequest
        '
        Me.txtCodeRequest.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCodeRequest.Location = New System.Drawing.Point(3, 65)
        Me.txtCodeRequest.Name = "txtCodeRequest"
        Me.txtCodeRequest.ReadOnly = True
        Me.txtCodeRequest.Size = New System.Drawing.Size(228, 20)
        Me.txtCodeRequest.TabIndex = 3
        '
        'lblCodeRequest
        '
        Me.lblCodeRequest.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCodeRequest.AutoSize = True
        Me.lblCodeRequest.Location = New System.Drawing.Point(3, 18)
        Me.lblCodeRequest.Name = "lblCodeRequest"
        Me.lblCodeRequest.Size = New System.Drawing.Size(209, 13)
        Me.lblCodeRequest.TabIndex = 2
        Me.lblCodeRequest.Text = "Send this request code to the service team"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.txtUnlockCode, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblUnlockCode, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(272, 235)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(234, 103)
        Me.TableLayoutPanel3.TabIndex = 10
        '
        'txtUnlockCode
        '
        Me.txtUnlockCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtUnlockCode.Location = New System.Drawing.Point(3, 67)
        Me.txtUnlockCode.Name = "txtUnlockCode"
        Me.txtUnlockCode.Size = New System.Drawing.Size(228, 20)
        Me.txtUnlockCode.TabIndex = 0
        '
        'lblUnlockCode
        '
        Me.lblUnlockCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblUnlockCode.AutoSize = True
        Me.lblUnlockCode.Location = New System.Drawing.Point(3, 19)
        Me.lblUnlockCode.Name = "lblUnlockCode"
        Me.lblUnlockCode.Size = New System.Drawing.Size(136, 13)
        Me.lblUnlockCode.TabIndex = 1
        Me.lblUnlockCode.Text = "Enter the unlock code here"
        '
        'tmrCodeExpired
        '
        Me.tmrCodeExpired.Interval = 500
        '
        'txtMessages
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.txtMessages, 2)
        Me.txtMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMessages.Location = New System.Drawing.Point(5, 346)
        Me.txtMessages.Multiline = True
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.ReadOnly = True
        Me.txtMessages.Size = New System.Drawing.Size(501, 78)
        Me.txtMessages.TabIndex = 11
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.AutoSize = True
        Me.btnClose.Location = New System.Drawing.Point(635, 401)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmEncyptionRequest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(723, 438)
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEncyptionRequest"
        Me.Text = "frmEncyptionRequest"
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnGenerate As System.Windows.Forms.Button
    Friend WithEvents btnCopyCode As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents btnPasteCode As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtCodeRequest As System.Windows.Forms.TextBox
    Friend WithEvents lblReqestTitle As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtUnlockCode As System.Windows.Forms.TextBox
    Friend WithEvents lblUnlockTitle As System.Windows.Forms.Label
    Friend WithEvents lblCodeRequest As System.Windows.Forms.Label
    Friend WithEvents lblUnlockCode As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFeatureToUnlock As System.Windows.Forms.Label
    Friend WithEvents lblFeature As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tmrCodeExpired As System.Windows.Forms.Timer
    Friend WithEvents txtMessages As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
