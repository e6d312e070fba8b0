Partial Class frmLaserModules
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgStatus As System.Windows.Forms.DataGridView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tsConfigureModuleView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbModule As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dgAnalogue As System.Windows.Forms.DataGridView
    Friend WithEvents btnStatus As System.Windows.Forms.Button
    Friend WithEvents dgDigital As System.Windows.Forms.DataGridView
    Friend WithEvents dgLimits As System.Windows.Forms.DataGridView
    Friend WithEvents btnLimits As System.Windows.Forms.Button
    Friend WithEvents btnDigital As System.Windows.Forms.Button
    Friend WithEvents btnAnalogue As System.Windows.Forms.Button
    Friend WithEvents btnConfiguration As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents dgDetails As System.Windows.Forms.DataGridView
    Friend WithEvents tsDock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgConfiguration As System.Windows.Forms.DataGridView
    Friend WithEvents tsConfigureFeatureView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsShowAllModules As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsHideAllModules As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSelectModules As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSetToDefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSelectFeatures As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrReadDataStore As System.Windows.Forms.Timer
    Friend WithEvents tmrGetLaserData As System.Windows.Forms.Timer
    Friend WithEvents tbForm As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tsResetEngineeringAlarms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgModuleMap As System.Windows.Forms.DataGridView
    Friend WithEvents tmrModuleConfig As System.Windows.Forms.Timer
    Friend WithEvents btnSetModuleMap As System.Windows.Forms.Button
    Friend WithEvents btnUpdateConfig As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tsRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrReadSingleModuleConfig As System.Windows.Forms.Timer
    Friend WithEvents tmrConfigRead As System.Windows.Forms.Timer

    Public Event FormModulesDocked As FormModulesDockedEventHandler
End Class
