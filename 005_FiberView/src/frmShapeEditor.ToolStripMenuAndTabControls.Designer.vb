Partial Class frmShapeEditor
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tslbtnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnOpenFromLocal As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnSaveToLocal As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnZoomInX As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnZoomOutX As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslbtnZoomInY As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnZoomOutY As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsllabDuration As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsllabPower As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mslFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslFile_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslFile_Open As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslFile_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslEdit_Undo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslEdit_DeleteSelectedPoint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslEdit_DeleteAllPoints As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picCanvas As System.Windows.Forms.PictureBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tsllabXZoomLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsllabYZoomLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslsbtnInsertObjectType As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tslsbtnInsertObjectType_Point As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tslsbtnInsertObjectType_Pulse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tslsbtnInsertObjectType_Ramp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tslsbtnInsertObjectType_Level As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslFile_Open_FromLocal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslFile_Open_FromLaser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslFile_Save_ToLocal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mslFile_Save_ToLaser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tslbtnOpenFromLaser As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslbtnSaveToLaser As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmrLoadLibraryShape As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mslFile_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabMainView As System.Windows.Forms.TabPage
    Friend WithEvents tabLibrary As System.Windows.Forms.TabPage
    Friend WithEvents tmrWaitForCommunications As System.Windows.Forms.Timer
    Friend WithEvents tabUsage As System.Windows.Forms.TabPage

End Class
