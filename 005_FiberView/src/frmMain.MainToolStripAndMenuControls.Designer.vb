Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsMainToolstrip As System.Windows.Forms.ToolStrip
    Friend WithEvents msMainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents msmFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmConfiguration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmCommunications As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmbtnLaserOff As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmbtnLaserStandby As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmbtnLaserOn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmbtnControlSource As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmbtnDiode As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents msmConfiguration_AccessLevel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmConfiguration_AccessLevel_Locked As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmConfiguration_AccessLevel_Operator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmConfiguration_AccessLevel_Programmer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmConfiguration_AccessLevel_Maintenance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmConfiguration_Laser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmAbout_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmAbout_Web As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmFile_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmbtnResetAlarm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmrStateTransition As System.Windows.Forms.Timer
    Friend WithEvents tmrOneMinute As System.Windows.Forms.Timer
    Friend WithEvents tmrOneSecond As System.Windows.Forms.Timer
    Friend WithEvents tmrUpdateDisplay As System.Windows.Forms.Timer
    Friend WithEvents msmView_DisplayValue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_DisplayValue_Power As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_DisplayValue_Energy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_Display As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_Display_SystemOverview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_Display_ProcessCycleEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_Display_Maintenance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_Display_Logs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_Display_Maintenance_PowerTest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_Display_Maintenance_Char As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_Display_Maintenance_Software As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_Display_Maintenance_Comms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_Display_Maintenance_MCIF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssScanHeadInterface As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents msmTools_Options As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panMainView As System.Windows.Forms.Panel
    Friend WithEvents panOverView As System.Windows.Forms.Panel
    Friend WithEvents panStatusView As System.Windows.Forms.Panel
    Friend WithEvents sslabInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sslabProgramMode As System.Windows.Forms.ToolStripStatusLabel

End Class
