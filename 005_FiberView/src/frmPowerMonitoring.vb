''' <summary>
''' Declared as a field of frmMain and used nowhere else, so it holds nothing of its own.
''' </summary>
Public Class frmPowerMonitoring

End Class
