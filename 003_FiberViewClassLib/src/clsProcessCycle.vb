Option Strict On
Option Explicit On

''' <summary>
''' One process cycle as the program holds it. Saved to .fpc files and copied for undo with the
''' BinaryFormatter, so it and everything it holds is serializable.
''' </summary>
<Serializable()> _
Public Class clsProcessCycle

	' Steps 1 to 1000 (cMaxProcessCycleSteps in FLCONST2); slot 0 holds no step of the cycle.
	Private m_clsProcessCycleStep(1000) As clsProcessCycleStep

	Public Property clsSaveName As New clsLaserParameter
	Public Property NumberOfSteps As New clsLaserParameter
	Public Property InUse As New clsLaserParameter

	''' <summary>
	''' A step is created the first time it is read, so the editor can write step n+1 before
	''' NumberOfSteps counts it. Later reads return the same step.
	''' </summary>
	Public ReadOnly Property clsProcessCycleStep(ByVal intStepNumber As Integer) As clsProcessCycleStep
		Get
			If m_clsProcessCycleStep(intStepNumber) Is Nothing Then m_clsProcessCycleStep(intStepNumber) = New clsProcessCycleStep
			Return m_clsProcessCycleStep(intStepNumber)
		End Get
	End Property

End Class
