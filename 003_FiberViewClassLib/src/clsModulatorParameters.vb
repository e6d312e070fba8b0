Option Strict On
Option Explicit On

''' <summary>
''' Status of one modulator, as read from the server's modulator status report.
''' </summary>
Public Class clsModulatorParameters

	Public Property sinDiodeTemperatureHiAlarmLimit As Single
	Public Property sinDiodeTemperatureHiWarningLimit As Single
	Public Property sinDiodeCurrent As Single
	Public Property sinDiodeTemperature As Single
	Public Property booModulatorEnabledState As Boolean
	Public Property booModulatorMeanPowerTrip As Boolean
	Public Property booModulatorEarthTrip As Boolean
	Public Property booModulatorOverTemperature As Boolean
	Public Property intModulatorAddress As Integer

End Class
