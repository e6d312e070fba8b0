Partial Class frmOldParameterEditor
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboTriggerMode As System.Windows.Forms.ComboBox
    Friend WithEvents labTriggerMode As System.Windows.Forms.Label
    Friend WithEvents nudParameterSetNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents labParameterSetNumber As System.Windows.Forms.Label
    Friend WithEvents labProductNameVal As System.Windows.Forms.Label
    Friend WithEvents labProductName As System.Windows.Forms.Label
    Friend WithEvents tslbtnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents picOutputDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents tslbtnZoomPlus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnZoomMinus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents mslFile_Open As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mslFile_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrUpdateDelay As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsLocalToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents msLocalMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents panOutputParameters As System.Windows.Forms.Panel
    Friend WithEvents nudPeakDemand As System.Windows.Forms.NumericUpDown
    Friend WithEvents labPeakDemandMultiplier As System.Windows.Forms.Label
    Friend WithEvents labPeakDemand As System.Windows.Forms.Label
    Friend WithEvents nudMeanDemand As System.Windows.Forms.NumericUpDown
    Friend WithEvents labWidthMultiplier As System.Windows.Forms.Label
    Friend WithEvents labFrequencyMultiplier As System.Windows.Forms.Label
    Friend WithEvents nudWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudFrequency As System.Windows.Forms.NumericUpDown
    Friend WithEvents labWidth As System.Windows.Forms.Label
    Friend WithEvents labFrequency As System.Windows.Forms.Label
    Friend WithEvents labMeanDemand As System.Windows.Forms.Label
    Friend WithEvents labMeanDemandMultiplier As System.Windows.Forms.Label
    Friend WithEvents labDutyCycleVal As System.Windows.Forms.Label
    Friend WithEvents labBaseDemandVal As System.Windows.Forms.Label
    Friend WithEvents labDutyCycle As System.Windows.Forms.Label
    Friend WithEvents labBaseDemand As System.Windows.Forms.Label
    Friend WithEvents panControl As System.Windows.Forms.Panel
    Friend WithEvents nudRampDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents labRampDown As System.Windows.Forms.Label
    Friend WithEvents nudRampUp As System.Windows.Forms.NumericUpDown
    Friend WithEvents labRampUp As System.Windows.Forms.Label
    Friend WithEvents labRampDownMultiplier As System.Windows.Forms.Label
    Friend WithEvents labRampUpMultiplier As System.Windows.Forms.Label
    Friend WithEvents cboOutputMode As System.Windows.Forms.ComboBox
    Friend WithEvents labOutputMode As System.Windows.Forms.Label
    Friend WithEvents cboEPCMode As System.Windows.Forms.ComboBox
    Friend WithEvents labEPCMode As System.Windows.Forms.Label

End Class
