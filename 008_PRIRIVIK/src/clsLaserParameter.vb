''' <summary>
''' One laser setting as the server holds it. varDemand is what the program asks for, varActual what
''' was last sent to or read from the laser. The comms form's tick sends a demand that differs from
''' the actual, copies it into varActual and sets intUpdateDelay; while the delay counts down the
''' laser's read-back must not overwrite the value. The limit fields are filled only on the limit
''' records (LaserData.clsParameterLimits, clsPulseSegmentLimits).
''' </summary>
Public Class clsLaserParameter
    Public Property varActual As Object
    Public Property varDemand As Object
    Public Property intUpdateDelay As Integer

    Public Property intUnscaledDefault As Integer
    Public Property sinScaledMaxVal As Single
    Public Property sinScaledMinVal As Single
    Public Property lonUnscaledMaxVal As Long
    Public Property intUnscaledMinVal As Integer
    Public Property intUnscaledBigIncrement As Integer
    Public Property intUnscaledSmallIncrement As Integer
    Public Property lonScaleFactor As Long
    Public Property intDecimalPlaces As Integer
    Public Property strUnits As String
End Class
