Option Strict On
Option Explicit On

''' <summary>
''' One library pulse shape as the program holds it; the shape display panel draws the same
''' objects.
''' </summary>
<Serializable()> _
Public Class clsLibraryShape

	' Segments 1 to 1000 (cMaxUserDefinedShapeSegments in FLCONST2). Slot 0 is no segment of the
	' shape, but a shape with no segments reads it as its last one.
	Private m_clsPulseShapeSegment(1000) As clsPulseSegment

	Public Property clsSaveName As New clsLaserParameter
	Public Property NumberOfSegments As New clsLaserParameter
	Public Property InUse As New clsLaserParameter

	''' <summary>
	''' A segment is created the first time it is read, as the shape editor writes segments before
	''' it sets NumberOfSegments. Later reads return the same segment.
	''' </summary>
	Public ReadOnly Property clsPulseShapeSegment(ByVal intSegmentNumber As Integer) As clsPulseSegment
		Get
			If m_clsPulseShapeSegment(intSegmentNumber) Is Nothing Then m_clsPulseShapeSegment(intSegmentNumber) = New clsPulseSegment
			Return m_clsPulseShapeSegment(intSegmentNumber)
		End Get
	End Property

End Class
