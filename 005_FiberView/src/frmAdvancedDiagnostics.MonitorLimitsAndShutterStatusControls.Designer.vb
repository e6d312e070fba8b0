Partial Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents nudMonitorChannel3Max As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMonitorChannel3Min As System.Windows.Forms.Label
    Friend WithEvents labMonitorChannel3Max As System.Windows.Forms.Label
    Friend WithEvents nudMonitorChannel3Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMonitorChannel4Max As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMonitorChannel4Min As System.Windows.Forms.Label
    Friend WithEvents labMonitorChannel4Max As System.Windows.Forms.Label
    Friend WithEvents nudMonitorChannel4Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMonitorChannel13Max As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMonitorChannel13Min As System.Windows.Forms.Label
    Friend WithEvents labMonitorChannel13Max As System.Windows.Forms.Label
    Friend WithEvents nudMonitorChannel13Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMonitorChannel12Max As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMonitorChannel12Min As System.Windows.Forms.Label
    Friend WithEvents labMonitorChannel12Max As System.Windows.Forms.Label
    Friend WithEvents nudMonitorChannel12Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMonitorChannel11Max As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMonitorChannel11Min As System.Windows.Forms.Label
    Friend WithEvents labMonitorChannel11Max As System.Windows.Forms.Label
    Friend WithEvents nudMonitorChannel11Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMonitorChannel10Max As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMonitorChannel10Min As System.Windows.Forms.Label
    Friend WithEvents labMonitorChannel10Max As System.Windows.Forms.Label
    Friend WithEvents nudMonitorChannel10Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMonitorChannel9Max As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMonitorChannel9Min As System.Windows.Forms.Label
    Friend WithEvents labMonitorChannel9Max As System.Windows.Forms.Label
    Friend WithEvents nudMonitorChannel9Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMonitorChannel5Max As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMonitorChannel5Min As System.Windows.Forms.Label
    Friend WithEvents labMonitorChannel5Max As System.Windows.Forms.Label
    Friend WithEvents nudMonitorChannel5Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMonitorChannel8Max As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMonitorChannel8Min As System.Windows.Forms.Label
    Friend WithEvents labMonitorChannel8Max As System.Windows.Forms.Label
    Friend WithEvents nudMonitorChannel8Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMonitorChannel6Max As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMonitorChannel6Min As System.Windows.Forms.Label
    Friend WithEvents labMonitorChannel6Max As System.Windows.Forms.Label
    Friend WithEvents nudMonitorChannel6Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMonitorChannel7Max As System.Windows.Forms.NumericUpDown
    Friend WithEvents labMonitorChannel7Min As System.Windows.Forms.Label
    Friend WithEvents labMonitorChannel7Max As System.Windows.Forms.Label
    Friend WithEvents nudMonitorChannel7Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents panShutterStatus As System.Windows.Forms.Panel
    Friend WithEvents labShutterStatus As System.Windows.Forms.Label
    Friend WithEvents labShuttStatusSeparator As System.Windows.Forms.Label
    Friend WithEvents dataGridViewShuttStatus As System.Windows.Forms.DataGridView
    Friend WithEvents sltpanShutterDiagnostics As System.Windows.Forms.SplitContainer
    Friend WithEvents btnShutterSensorInputs As System.Windows.Forms.Button
    Friend WithEvents btnshutterPICWarnings As System.Windows.Forms.Button
    Friend WithEvents btnShutterHouseDiag2 As System.Windows.Forms.Button
    Friend WithEvents btnShutterHouseDiag1 As System.Windows.Forms.Button
#End Region

End Class
