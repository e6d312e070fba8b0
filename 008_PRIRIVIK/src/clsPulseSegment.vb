''' <summary>
''' One segment of a library shape: where the pulse ends up and how long it takes to get there.
''' </summary>
Public Class clsPulseSegment
    Public Property SegmentEndPoint As New clsLaserParameter
    Public Property SegmentDuration As New clsLaserParameter
End Class
