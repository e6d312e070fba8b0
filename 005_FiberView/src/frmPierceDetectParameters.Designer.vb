<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPierceDetectParameters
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPierceDetectParameters))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tpFiberPierce = New System.Windows.Forms.TableLayoutPanel
        Me.lblParamSetID = New System.Windows.Forms.Label
        Me.lblThreshold = New System.Windows.Forms.Label
        Me.lblSample = New System.Windows.Forms.Label
        Me.lblTimeout = New System.Windows.Forms.Label
        Me.tpFiberPierce.SuspendLayout()
        Me.SuspendLayout()
        '
        'tpFiberPierce
        '
        Me.tpFiberPierce.AutoSize = True
        Me.tpFiberPierce.ColumnCount = 5
        Me.tpFiberPierce.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tpFiberPierce.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tpFiberPierce.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tpFiberPierce.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tpFiberPierce.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tpFiberPierce.Controls.Add(Me.lblParamSetID, 0, 0)
        Me.tpFiberPierce.Controls.Add(Me.lblThreshold, 1, 0)
        Me.tpFiberPierce.Controls.Add(Me.lblSample, 2, 0)
        Me.tpFiberPierce.Controls.Add(Me.lblTimeout, 3, 0)
        Me.tpFiberPierce.Location = New System.Drawing.Point(12, 12)
        Me.tpFiberPierce.Name = "tpFiberPierce"
        Me.tpFiberPierce.RowCount = 1
        Me.tpFiberPierce.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tpFiberPierce.Size = New System.Drawing.Size(278, 25)
        Me.tpFiberPierce.TabIndex = 0
        '
        'lblParamSetID
        '
        Me.lblParamSetID.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblParamSetID.AutoSize = True
        Me.lblParamSetID.Location = New System.Drawing.Point(3, 9)
        Me.lblParamSetID.Name = "lblParamSetID"
        Me.lblParamSetID.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.lblParamSetID.Size = New System.Drawing.Size(39, 16)
        Me.lblParamSetID.TabIndex = 0
        Me.lblParamSetID.Text = "Label1"
        '
        'lblThreshold
        '
        Me.lblThreshold.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblThreshold.AutoSize = True
        Me.lblThreshold.Location = New System.Drawing.Point(48, 9)
        Me.lblThreshold.Name = "lblThreshold"
        Me.lblThreshold.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.lblThreshold.Size = New System.Drawing.Size(39, 16)
        Me.lblThreshold.TabIndex = 1
        Me.lblThreshold.Text = "Label2"
        '
        'lblSample
        '
        Me.lblSample.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblSample.AutoSize = True
        Me.lblSample.Location = New System.Drawing.Point(93, 9)
        Me.lblSample.Name = "lblSample"
        Me.lblSample.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.lblSample.Size = New System.Drawing.Size(39, 16)
        Me.lblSample.TabIndex = 2
        Me.lblSample.Text = "Label3"
        '
        'lblTimeout
        '
        Me.lblTimeout.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblTimeout.AutoSize = True
        Me.lblTimeout.Location = New System.Drawing.Point(138, 9)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.lblTimeout.Size = New System.Drawing.Size(39, 16)
        Me.lblTimeout.TabIndex = 3
        Me.lblTimeout.Text = "Label4"
        '
        'frmPierceDetectParameters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(751, 450)
        Me.Controls.Add(Me.tpFiberPierce)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPierceDetectParameters"
        Me.Text = "frmPierceDetectParameters"
        Me.tpFiberPierce.ResumeLayout(False)
        Me.tpFiberPierce.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tpFiberPierce As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblParamSetID As System.Windows.Forms.Label
    Friend WithEvents lblThreshold As System.Windows.Forms.Label
    Friend WithEvents lblSample As System.Windows.Forms.Label
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
End Class
