''' <summary>
''' One library shape as the server holds it. Its segments are numbered 1 to 1000 and reached under
''' four names (Item, clsPulseShapeSegment, clsShapeSegment, PulseShapeSegment) that all mean the
''' same segment, since a demand written through one is sent through another; a segment is created
''' the first time it is reached. One intUpdateDelay covers the whole shape.
''' </summary>
Public Class clsLibraryShape
    Public Property ShapeName As New clsLaserParameter
    Public Property NumberOfSegments As New clsLaserParameter
    Public Property InUse As New clsLaserParameter
    Public Property datLastUpdated As Date
    Public Property intUpdateDelay As Integer

    Private m_Segments(1000) As clsPulseSegment

    Default Public ReadOnly Property Item(ByVal intSegment As Integer) As clsPulseSegment
        Get
            If m_Segments(intSegment) Is Nothing Then m_Segments(intSegment) = New clsPulseSegment
            Return m_Segments(intSegment)
        End Get
    End Property

    Public ReadOnly Property clsPulseShapeSegment(ByVal intSegment As Integer) As clsPulseSegment
        Get
            Return Item(intSegment)
        End Get
    End Property

    Public ReadOnly Property clsShapeSegment(ByVal intSegment As Integer) As clsPulseSegment
        Get
            Return Item(intSegment)
        End Get
    End Property

    Public ReadOnly Property PulseShapeSegment(ByVal intSegment As Integer) As clsPulseSegment
        Get
            Return Item(intSegment)
        End Get
    End Property
End Class
