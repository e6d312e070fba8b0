Option Strict On
Option Explicit On

''' <summary>
''' Version text of one board or software part, as read from the control card report.
''' </summary>
Public Class clsDeviceData

	Public Property strVersion As String

End Class
