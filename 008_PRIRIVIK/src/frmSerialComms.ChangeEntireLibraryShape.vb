' Sends one library shape's demanded segment data to the laser, or deletes that shape when its
' demanded segment count is zero. For each segment it packs the end point and duration into one
' flat array and copies each demand value into its actual value. It then passes the shape name and
' that array to SetLibraryShape.
Imports FLCONST2
Imports PRIRIVIK.clsLaserData
Imports FLSCTL2.BuildLaserMsgs
Imports FLSCTL2.CommsController
Imports FLSCTL2.BuildSaveLaserMsgs
Imports FLSCTL2.frmLaserParameters
Imports FLSCTL2.ModCommands
Imports FLSCTL2.ModVC2Const
Imports System.Runtime.InteropServices

Partial Friend Class frmSerialComms
    Inherits System.Windows.Forms.Form

    Private Sub ChangeEntireLibraryShape(ByRef bytShapeNumber As Byte)
        Dim j As Short
        Dim shtLenSegData As Short
        Dim shtSegData() As Short

        If Not g_LaserData.clsLibraryShape(bytShapeNumber).NumberOfSegments.varDemand = C_ZERO Then
            ' This is the array's upper bound for two values per segment; for example, 3 segments
            ' give an upper bound of 5, which is six slots.
            shtLenSegData = ((g_LaserData.clsLibraryShape(bytShapeNumber).NumberOfSegments.varDemand * 2) - 1)
            ReDim shtSegData(shtLenSegData)
            For j = 1 To g_LaserData.clsLibraryShape(bytShapeNumber).NumberOfSegments.varDemand
                ' Segments are numbered from 1. Segment j's end point goes at even index 2(j-1),
                ' and its duration goes at the odd index just after it.
                shtSegData(((j - 1) * 2)) = g_LaserData.clsLibraryShape(bytShapeNumber).clsShapeSegment(j).SegmentEndPoint.varDemand
                ' The actual value is set to match demand here, before the message is sent.
                g_LaserData.clsLibraryShape(bytShapeNumber).clsShapeSegment(j).SegmentEndPoint.varActual = _
                    g_LaserData.clsLibraryShape(bytShapeNumber).clsShapeSegment(j).SegmentEndPoint.varDemand
                shtSegData((1 + ((j - 1) * 2))) = g_LaserData.clsLibraryShape(bytShapeNumber).clsShapeSegment(j).SegmentDuration.varDemand
                g_LaserData.clsLibraryShape(bytShapeNumber).clsShapeSegment(j).SegmentDuration.varActual = _
                    g_LaserData.clsLibraryShape(bytShapeNumber).clsShapeSegment(j).SegmentDuration.varDemand
            Next j
            FLSCTL2DLL.LaserMsgs.SetLibraryShape(bytShapeNumber, g_LaserData.clsLibraryShape(bytShapeNumber).ShapeName.varDemand, shtSegData)
        Else
            ' A zero segment count removes the shape rather than sending an empty array.
            Call FLSCTL2DLL.LaserMsgs.DeleteLibraryShape(bytShapeNumber)
        End If
    End Sub

End Class
