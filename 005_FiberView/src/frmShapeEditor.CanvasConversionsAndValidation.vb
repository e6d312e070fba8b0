Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports FiberView.My.Resources.FiberViewResource

Partial Public Class frmShapeEditor

#Region "Canvas conversions"

    ' Duration and power to canvas pixels and back, on the scale CalculateAxisLengthsAndScaling
    ' sets. The two forward conversions are those of the shape preview panel.
    Private Function ConvertDurationValueToXCanvasLocation(ByVal sinDurationValue As Single) As Integer
        Return LibraryShapeDisplayPanel.LibraryShapeDisplayPanel1.ConvertDurationValueToXCanvasLocation(sinDurationValue, cLeftMargin, sinPixelsPerUnitDuration)
    End Function

    Private Function ConvertPowerValueToYCanvasLocation(ByVal sinPowerValue As Single) As Single
        Return LibraryShapeDisplayPanel.LibraryShapeDisplayPanel1.ConvertPowerValueToYCanvasLocation(sinPowerValue, picCanvas.Height - cBaseMargin, sinPixelsPerPercent)
    End Function

    Private Function ConvertXCanvasLocationToDurationValue(ByVal intXLocation As Integer) As Single
        Return (intXLocation - cLeftMargin) / sinPixelsPerUnitDuration
    End Function

    Private Function ConvertYCanvasLocationToPowerValue(ByVal intYLocation As Integer) As Single
        Return (picCanvas.Height - cBaseMargin - intYLocation) / sinPixelsPerPercent
    End Function

    Private Function GetNumberFromString(ByVal strString As String) As String
        Return LibraryShapeDisplayPanel.LibraryShapeDisplayPanel1.GetNumberFromString(strString)
    End Function

    Private Function ConvertCanvasLocationToPointDataString(ByVal objData As objDataPoint) As String
        Return rs_frmShapeEditor_labDuration_T & " " & objData.Duration.ToString("N0") & Environment.NewLine & _
               rs_frmShapeEditor_labPower_T & " " & objData.Power.ToString("N2") & " %"
    End Function

#End Region

#Region "Point validation"

    Private Function LocationIsInsideGraph(ByVal pntLocation As Point) As Boolean
        Return pntLocation.X >= cLeftMargin And pntLocation.X <= cLeftMargin + intXAxisLength And _
               pntLocation.Y >= cTopMargin And pntLocation.Y <= cTopMargin + intYAxisLength
    End Function

    ''' <summary>
    ''' Keeps a dragged point inside the graph and between its neighbours' durations, so the points
    ''' stay in time order.
    ''' </summary>
    Private Function ValidateDragLocation(ByVal pntRequired As Point, ByVal intDataPoint As Integer) As Point
        Dim intMinX As Integer = cLeftMargin
        Dim intMaxX As Integer = cLeftMargin + intXAxisLength
        If intDataPoint > 1 Then intMinX = Math.Max(intMinX, colDataPoints(intDataPoint - 1).Location.X)
        If intDataPoint < colDataPoints.Count Then intMaxX = Math.Min(intMaxX, colDataPoints(intDataPoint + 1).Location.X)

        pntRequired.X = Math.Min(Math.Max(pntRequired.X, intMinX), intMaxX)
        pntRequired.Y = Math.Min(Math.Max(pntRequired.Y, cTopMargin), cTopMargin + intYAxisLength)
        Return pntRequired
    End Function

    ''' <summary>
    ''' Keeps a typed-in power between 0 and the top of the power axis.
    ''' </summary>
    Private Function ValidatePointDataEntryPosition(ByVal objData As objDataPoint, ByVal intDataPoint As Integer) As objDataPoint
        objData.Power = Math.Min(Math.Max(objData.Power, 0), sinYAxisPower)
        Return objData
    End Function

    ' A point goes anywhere in the graph after the start point; a pulse, ramp or level is added
    ' after the last point of the shape.
    Private Function ValidPointInsertionLocation(ByVal pntLocation As Point) As Boolean
        Return colDataPoints.Count > 0 AndAlso LocationIsInsideGraph(pntLocation) AndAlso pntLocation.X > colDataPoints(1).Location.X
    End Function

    Private Function ValidPulseInsertionLocation(ByVal pntLocation As Point) As Boolean
        Return colDataPoints.Count > 0 AndAlso LocationIsInsideGraph(pntLocation) AndAlso pntLocation.X > colDataPoints(colDataPoints.Count).Location.X
    End Function

    Private Function ValidRampInsertionLocation(ByVal pntLocation As Point) As Boolean
        Return ValidPulseInsertionLocation(pntLocation)
    End Function

    Private Function ValidLevelInsertionLocation(ByVal pntLocation As Point) As Boolean
        Return ValidPulseInsertionLocation(pntLocation)
    End Function

    ''' <summary>
    ''' Moves the point at intDataPoint to its place in time order and returns its new index.
    ''' </summary>
    Private Function CheckDataPointPositionsAndReorderIfNecessary(ByVal intDataPoint As Integer) As Integer
        Dim objData As objDataPoint = colDataPoints(intDataPoint)
        colDataPoints.Remove(intDataPoint)
        For intIndex As Integer = 1 To colDataPoints.Count
            If colDataPoints(intIndex).Location.X > objData.Location.X Then
                colDataPoints.Add(objData, Nothing, intIndex)
                Return intIndex
            End If
        Next
        colDataPoints.Add(objData)
        Return colDataPoints.Count
    End Function

#End Region

    ''' <summary>
    ''' True when there are unsaved edits and the user chooses not to lose them, so the caller stops.
    ''' </summary>
    Private Function ProceedWithoutSaving() As Boolean
        If Not booFormActionsPending Then Return False
        If MessageBox.Show(rs_frmShapeEditor_Edits_have_not_been_saved_ & Environment.NewLine & rs_frmShapeEditor_Do_you_want_to_continue_without_saving_, rs_frmShapeEditor_Edits_Not_Saved, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            booFormActionsPending = False
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reads back what SerializeBinary wrote, from the start of the stream.
    ''' </summary>
    Private Function DeserializeBinary(ByVal msStream As MemoryStream) As Object
        msStream.Position = 0
        Return New BinaryFormatter().Deserialize(msStream)
    End Function

    Private Function ThisLibraryShapeIsCurrentlyBeingUsed(ByVal bytShapeNumber As Byte) As Boolean
        ' The where-used list always ends with one empty entry.
        Return CreateStringArrayOfWhereShapeIsUsed(bytShapeNumber).Length > 1
    End Function

End Class
