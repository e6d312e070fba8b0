' Holds one pulse segment as two laser parameters, its end point and its duration, each created as
' a fresh instance and handed out by reference.
Option Strict On
Option Explicit On

<Serializable()> _
Public Class clsPulseSegment

	Private m_SegmentEndPoint As New clsLaserParameter
	Private m_SegmentDuration As New clsLaserParameter

	Public Property SegmentEndPoint() As clsLaserParameter
		Get
			SegmentEndPoint = m_SegmentEndPoint
		End Get
		Set(ByVal Value As clsLaserParameter)
			' Assigning Nothing here makes the getter return Nothing afterwards.
			m_SegmentEndPoint = Value
		End Set
	End Property

	Public Property SegmentDuration() As clsLaserParameter
		Get
			SegmentDuration = m_SegmentDuration
		End Get
		Set(ByVal Value As clsLaserParameter)
			m_SegmentDuration = Value
		End Set
	End Property

	Private Sub Class_Initialize_Renamed()

	End Sub

	Public Sub New()
		MyBase.New()
		Class_Initialize_Renamed()
	End Sub

End Class
