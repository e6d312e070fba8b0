Option Strict On
Option Explicit On

''' <summary>
''' One laser value as the program holds it: what the user asks for (objDemand), what the laser
''' reported (objActual) and, for the parameter and segment limits, the limits read from the
''' server. Both values stay Nothing until set. Callers do all scaling themselves.
''' Serializable because process cycles holding it are saved with the BinaryFormatter.
''' </summary>
<Serializable()> _
Public Class clsLaserParameter

	Public Property objActual As Object
	Public Property objDemand As Object
	Public Property intUpdateDelay As Integer

	' Limits filled from the server's parameter limits report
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
