Partial Public Class frmParameterEditor

    ''' <summary>
    ''' Step reached by the parameter set and library shape load that tmrLoadParameterSet runs, and
    ''' the ticks it has waited so far.
    ''' </summary>
    Private frmParameterEditor_State As ParameterSetLoadStates = ParameterSetLoadStates.InitialState
    Private intTimeoutCounter As Integer

    ''' <summary>
    ''' Step reached by the output mode change that tmrChangeOutputMode runs; 0 when none is running.
    ''' </summary>
    Private intChangingOutputModeTmrCounter As Integer

    ''' <summary>
    ''' Set by the output mode change when the library shape is longer than the pulse width; the
    ''' warning about it is shown once a change.
    ''' </summary>
    Private booShapeDoesNotFit As Boolean
    Private booUserWarningDisplayed As Boolean

    ''' <summary>
    ''' datLastUpdated of the set being loaded, taken before the read is requested: a later time
    ''' shows that the read has arrived.
    ''' </summary>
    Private datEditingParameterSet As Date

    ''' <summary>
    ''' Mean demand (%) of a user-defined shape pulsed at sinPulseFrequency. The shape runs from 0
    ''' through its segment end points in straight lines, as the output graph draws it, scaled so
    ''' that its highest point is sinPeakDemand and stretched over sinPulseWidth, so the mean is the
    ''' peak times the shape's fill (area / (duration x highest point)) times the duty cycle. The
    ''' display arguments are those the output graph takes; they do not change the value.
    ''' </summary>
    Private Function CalculateMeanValueOfUserDefinedShape(ByVal picDisplay As PictureBox, ByVal sinPulseWidth As Single, ByVal sinPulseFrequency As Single, ByVal sinPeakDemand As Single, ByVal sinMaximumDemand As Single, ByVal intYAxisScaleFactor As Integer, ByVal intYAxisPercentageHeadroom As Integer, ByVal eOutputMode As OutputMode, ByVal intLeftMargin As Integer, ByVal intRightMargin As Integer, ByVal intTopMargin As Integer, ByVal intBaseMargin As Integer, ByVal intCyclesToDisplay As Integer) As Single
        Dim sinDuration As Single = 0
        Dim sinArea As Single = 0
        Dim sinHighest As Single = 0
        Dim sinLastPoint As Single = 0

        With clsUserDefinedShapeData(CByte(eOutputMode))
            For intSegment As Integer = 1 To CInt(.NumberOfSegments.objActual)
                Dim sinEndPoint As Single = CSng(.clsPulseShapeSegment(intSegment).SegmentEndPoint.objActual)
                Dim sinSegmentDuration As Single = CSng(.clsPulseShapeSegment(intSegment).SegmentDuration.objActual)
                sinArea += (sinLastPoint + sinEndPoint) / 2 * sinSegmentDuration
                sinDuration += sinSegmentDuration
                sinHighest = Math.Max(sinHighest, sinEndPoint)
                sinLastPoint = sinEndPoint
            Next
        End With
        If sinDuration = 0 Or sinHighest = 0 Then Return 0

        ' A pulse as long as the period or longer is on all the time.
        Dim sinDutyCycle As Single = Math.Min(sinPulseWidth * sinPulseFrequency, 1)
        Return sinPeakDemand * sinArea / (sinDuration * sinHighest) * sinDutyCycle
    End Function

End Class
