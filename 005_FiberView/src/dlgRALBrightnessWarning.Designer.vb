<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgRALBrightnessWarning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgRALBrightnessWarning))
        Me.btnAgree = New System.Windows.Forms.Button()
        Me.btnDisagree = New System.Windows.Forms.Button()
        Me.txtWarning = New System.Windows.Forms.TextBox()
        Me.cbxClassAgree = New System.Windows.Forms.CheckBox()
        Me.cbxMeterAgree = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAgree
        '
        Me.btnAgree.Enabled = False
        Me.btnAgree.Location = New System.Drawing.Point(431, 261)
        Me.btnAgree.Name = "btnAgree"
        Me.btnAgree.Size = New System.Drawing.Size(111, 33)
        Me.btnAgree.TabIndex = 0
        Me.btnAgree.Text = "I Agree"
        Me.btnAgree.UseVisualStyleBackColor = True
        '
        'btnDisagree
        '
        Me.btnDisagree.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDisagree.Location = New System.Drawing.Point(565, 261)
        Me.btnDisagree.Name = "btnDisagree"
        Me.btnDisagree.Size = New System.Drawing.Size(111, 33)
        Me.btnDisagree.TabIndex = 1
        Me.btnDisagree.Text = "I Disagree"
        Me.btnDisagree.UseVisualStyleBackColor = True
        '
        'txtWarning
        '
        Me.txtWarning.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWarning.Location = New System.Drawing.Point(149, 37)
        Me.txtWarning.Multiline = True
        Me.txtWarning.Name = "txtWarning"
        Me.txtWarning.ReadOnly = True
        Me.txtWarning.Size = New System.Drawing.Size(527, 112)
        Me.txtWarning.TabIndex = 2
        Me.txtWarning.Text = resources.GetString("txtWarning.Text")
        '
        'cbxClassAgree
        '
        Me.cbxClassAgree.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbxClassAgree.AutoSize = True
        Me.cbxClassAgree.Location = New System.Drawing.Point(106, 180)
        Me.cbxClassAgree.Name = "cbxClassAgree"
        Me.cbxClassAgree.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbxClassAgree.Size = New System.Drawing.Size(555, 17)
        Me.cbxClassAgree.TabIndex = 3
        Me.cbxClassAgree.Text = "Confirm that you will treat the RAL as Class 3R until you have certified that the" & _
    " output is less than the Class 2 limit"
        Me.cbxClassAgree.UseVisualStyleBackColor = True
        '
        'cbxMeterAgree
        '
        Me.cbxMeterAgree.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbxMeterAgree.AutoSize = True
        Me.cbxMeterAgree.Location = New System.Drawing.Point(93, 215)
        Me.cbxMeterAgree.Name = "cbxMeterAgree"
        Me.cbxMeterAgree.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbxMeterAgree.Size = New System.Drawing.Size(567, 17)
        Me.cbxMeterAgree.TabIndex = 4
        Me.cbxMeterAgree.Text = "Confirm that you are using an appropriate power meter to safely monitor the brigh" & _
    "tness during the adjustment routine"
        Me.cbxMeterAgree.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 47)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(97, 74)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'dlgRALBrightnessWarning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(698, 318)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cbxMeterAgree)
        Me.Controls.Add(Me.cbxClassAgree)
        Me.Controls.Add(Me.txtWarning)
        Me.Controls.Add(Me.btnDisagree)
        Me.Controls.Add(Me.btnAgree)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dlgRALBrightnessWarning"
        Me.Text = "Red Alignment Laser (RAL) Power Adjustment Routine"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAgree As System.Windows.Forms.Button
    Friend WithEvents btnDisagree As System.Windows.Forms.Button
    Friend WithEvents txtWarning As System.Windows.Forms.TextBox
    Friend WithEvents cbxClassAgree As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMeterAgree As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
