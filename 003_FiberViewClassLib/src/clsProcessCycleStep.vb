' Holds the four laser parameters of one process cycle step: the parameter set number, output
' mode, output data and auto-step. Each property returns and replaces the stored object reference
' itself, so edits through a returned parameter change the step.
Option Strict On
Option Explicit On

<Serializable()> _
Public Class clsProcessCycleStep

	''' <summary>
	''' Every field starts as its own new instance, so the getters return a usable object until a
	''' setter assigns another, or Nothing.
	''' </summary>
	Private m_ParameterSetNumber As New clsLaserParameter
	Private m_OutputMode As New clsLaserParameter
	Private m_OutputData As New clsLaserParameter
	Private m_AutoStep As New clsLaserParameter

	Public Property ParameterSetNumber() As clsLaserParameter
		Get
			ParameterSetNumber = m_ParameterSetNumber
		End Get
		Set(ByVal Value As clsLaserParameter)
			m_ParameterSetNumber = Value
		End Set
	End Property

	Public Property OutputMode() As clsLaserParameter
		Get
			OutputMode = m_OutputMode
		End Get
		Set(ByVal Value As clsLaserParameter)
			m_OutputMode = Value
		End Set
	End Property

	Public Property OutputData() As clsLaserParameter
		Get
			OutputData = m_OutputData
		End Get
		Set(ByVal Value As clsLaserParameter)
			m_OutputData = Value
		End Set
	End Property

	Public Property AutoStep() As clsLaserParameter
		Get
			AutoStep = m_AutoStep
		End Get
		Set(ByVal Value As clsLaserParameter)
			m_AutoStep = Value
		End Set
	End Property

	Private Sub Class_Initialize_Renamed()

	End Sub

	''' <summary>
	''' By the time the empty initializer runs, the field initializers have already created all four
	''' parameters.
	''' </summary>
	Public Sub New()
		MyBase.New()
		Class_Initialize_Renamed()
	End Sub

End Class
