Option Strict Off
Option Explicit On
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Math
Imports FiberView.modUserInterface
Imports FiberView.modLaserDefs
Partial Module modSubroutines

#Region "Draw the graph in a designated picture display container"

    Public Sub DrawExpectedLaserOutputGraphDisplay(ByVal frmCallingForm As System.Windows.Forms.Form, ByVal picOutputDisplay As PictureBox, ByVal intYAxisScaleFactor As Integer, ByVal eLaserOutputMode As OutputMode, ByVal sinPulseWidth As Single, ByVal sinPulseFrequency As Single, ByVal sinMeanDemand As Single, ByVal sinPeakDemand As Single, ByVal sinMaximumDemand As Single, ByVal booRedLining As Boolean, ByVal intYAxisPercentageHeadroom As Integer, ByVal sinDeratedFiberPierceScaleFactor As Single, ByVal intCyclesToDisplay As Integer, ByVal intLeftMargin As Integer, ByVal intRightMargin As Integer, ByVal intBaseMargin As Integer, ByVal intTopMargin As Integer, ByVal booShowGridlines As Boolean, ByVal sinOutputThreshold As Single, ByVal booShowEPCLevel As Boolean, ByVal eCurrentEPCMode As eEPCMode, Optional ByVal sinEPCLevel As Single = 0)
        ' Every error is dropped here, so a failure before the image is set leaves the previous
        ' graph showing.
        Try
            ' Margins
            intLeftMargin = 45
            ' The margin arguments are replaced here, so the caller's margin values never take
            ' effect.
            intRightMargin = 8
            intBaseMargin = 25
            intTopMargin = 10
            ' Lengths of seperator
            ' Y-Axis (laser power related )
            Dim intMajorTickNumber As Integer = 5
            ' X-Axis (time)
            Dim intMinorTickNumber As Integer = 5
            ' Minor tick lengths (all) are fixed.
            Dim intTickLength As Integer = 5
            ' Axis lengths
            Dim intYAxisLength As Integer = picOutputDisplay.Height - (intBaseMargin + intTopMargin)
            ' For example, a 400 × 200 picture box gives an X axis of 400 − 53 = 347 px and a Y
            ' axis of 200 − 35 = 165 px.
            Dim intXAxisLength As Integer = picOutputDisplay.Width - (intLeftMargin + intRightMargin)
            ' This Single copy is advanced cycle by cycle in the pulsed modes, while intLeftMargin
            ' stays fixed for the axes. The mean line starts from intLeftMargin.
            Dim sinLeftMargin As Single = intLeftMargin
            '
            ' Setup pulse shape variables ( in seconds )
            Dim sinPulse As Single
            Dim sinPulseRepetitionInterval As Single
            Dim sinTimeOff As Single
            Dim sinDutyCycle As Single
            ' A new bitmap sized to the picture box is made on every call. It becomes the picture
            ' box image, so it is not disposed here.
            Dim objTraceDisplay As New Bitmap(picOutputDisplay.Width, picOutputDisplay.Height)
            Dim objHighSpeedGraphics As Graphics = Graphics.FromImage(objTraceDisplay)
            Dim col_DataPoint As Collection = New Collection
            Dim objDataPoint As objDataPoint
            Dim p_Steady As Pen
            Dim p_Edge As Pen
            Dim p_Shadow As Pen
            Dim p_EPFDashLine As Pen
            Dim p_EPCLine As Pen
            Dim p_MaxOutput As Pen
            Dim p_Faintline As Pen
            Dim c_LineColour As Color
            Dim c_Surround As Color
            Dim c_Default As Color
            Dim c_NoEdge As Color
            Dim p_Threshold As Pen
            Dim p_MaxDer As Pen
            If booRedLining Then
                c_LineColour = Color.Red
            Else
                c_LineColour = Color.Green
            End If
            ' Setup the colours
            p_Steady = New Pen(c_LineColour, 1)
            p_Steady.LineJoin = LineJoin.Miter
            p_Edge = New Pen(SystemColors.HotTrack, 1)
            p_Shadow = New Pen(SystemColors.HotTrack, 1)
            p_Shadow.DashStyle = DashStyle.Dash
            p_EPFDashLine = New Pen(Color.White, 1)
            p_EPFDashLine.DashStyle = DashStyle.Dash
            p_MaxDer = New Pen(Color.Red, 1)
            p_MaxDer.DashStyle = DashStyle.Dash

            c_Surround = Color.White
            c_Default = c_LineColour
            c_NoEdge = Color.Black
            p_Faintline = New Pen(c_NoEdge, 1)
            p_Threshold = New Pen(Color.CornflowerBlue, 1)
            p_Threshold.DashStyle = DashStyle.Dash
            p_EPCLine = New Pen(Color.Red, 1)
            p_EPCLine.DashStyle = DashStyle.Dash
            '
            ' Take supplied parameters from the calling routine to calculate the pulse parameters: 
            '
            sinPulse = sinPulseWidth
            If sinPulseFrequency = 0 Then
                sinPulseRepetitionInterval = 0
            Else
                sinPulseRepetitionInterval = 1 / sinPulseFrequency
            End If
            ' A pulse wider than its period leaves no off time, which makes the pulsed modes draw
            ' a flat trace.
            If sinPulseRepetitionInterval < sinPulse Then
                sinTimeOff = 0
            Else
                sinTimeOff = sinPulseRepetitionInterval - sinPulse
            End If
            ' Duty cycle is on time over period. For example, a 100 µs pulse at 1 kHz gives 1 ms
            ' and 0.1. A zero pulse or zero period counts as fully on.
            If sinPulse <> 0 And sinPulseRepetitionInterval <> 0 Then
                sinDutyCycle = sinPulse / sinPulseRepetitionInterval
            Else
                sinDutyCycle = 1
            End If
            ' Setup the scaling factors for both time and laser power horizontal expected output
            ' X-Axis Scaling
            Dim sinTimeInc As Single = intXAxisLength / (sinPulseRepetitionInterval * intCyclesToDisplay)
            ' Y-Axis (laser power related )
            Dim sinScaleInc As Single = intYAxisLength / (sinMaximumDemand) * intYAxisScaleFactor
            ' Setup the line display variables
            Dim sinLineY As Single
            ' sinTimeInc is pixels per second over the displayed cycles, and sinScaleInc is pixels
            ' per power unit times intYAxisScaleFactor. For example, a 165 px axis, maximum demand
            ' 100 and factor 1 give 1.65 px per unit. With a zero interval the Single division
            ' gives infinity rather than an error. The modes that use sinTimeInc skip or exit in
            ' that case.
            Dim sinLineX As Single
            ' Setup the line duty variables
            Dim sinOnDuty As Single
            Dim sinOffDuty As Single
            ' Get these values for drawing the line trace
            With frmCallingForm
                ' Each mode fills col_DataPoint with screen points, where Y = Height − base margin
                ' − scaled value. It also leaves sinLineY as the mean level for the dashed line.
                Select Case eLaserOutputMode
                    Case OutputMode.CW ' a constant trace
                        sinOnDuty = sinMeanDemand * sinScaleInc
                        sinOffDuty = sinOnDuty
                        sinLineY = 0
                        ' Point takes Integers, and Option Strict Off lets the Single coordinates
                        ' round to whole pixels. The trace runs to the full picture width, and the
                        ' shield polygon later covers the part past the right margin.
                        objDataPoint = New objDataPoint(New Point(sinLeftMargin, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                        col_DataPoint.Add(objDataPoint)
                        objDataPoint = New objDataPoint(New Point(picOutputDisplay.Width, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                        col_DataPoint.Add(objDataPoint)

                    Case OutputMode.Single_Sector_Pulse
                        sinOnDuty = sinPeakDemand * sinScaleInc
                        sinOffDuty = 0
                        ' The mean of a rectangular pulse is duty × peak. For example, 0.1 × 80
                        ' gives 8 units.
                        sinLineY = sinDutyCycle * sinPeakDemand
                        ' Pulsed steps are drawn only when there is off time and a period.
                        ' Otherwise the trace is a flat line at peak.
                        If sinTimeOff <> 0 And sinPulseRepetitionInterval <> 0 Then
                            ' Pulsed display (used for compact output)
                            For intCycleLoop = 1 To intCyclesToDisplay
                                ' Initial position
                                ' Start of pulse period time beginning x
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                                ' Pulse end time (on time)
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulse * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                                ' Each corner is added twice. Equal consecutive points add only
                                ' zero-length segments to the line.
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulse * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                                ' End of pulse ( begin off time )
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulse * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOffDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulse * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOffDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                                ' End of off time and start of next pulse cycle
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulseRepetitionInterval * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOffDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)

                                ' The last cycle ends after its off time, so no rising edge is
                                ' drawn past the final cycle.
                                If intCycleLoop = intCyclesToDisplay Then Exit For
                                ' Start drawing the next cycle ( off time offset )
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulseRepetitionInterval * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOffDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulseRepetitionInterval * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)

                                ' Increment the position
                                sinLeftMargin = sinLeftMargin + sinPulseRepetitionInterval * sinTimeInc
                            Next intCycleLoop
                        Else
                            ' Constant ON display (no pulsing off time)
                            objDataPoint = New objDataPoint(New Point(sinLeftMargin, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                            col_DataPoint.Add(objDataPoint)
                            objDataPoint = New objDataPoint(New Point(picOutputDisplay.Width, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                            col_DataPoint.Add(objDataPoint)
                        End If
                    Case OutputMode.Fiber_Pierce
                        Dim sinPowerDifferential As Single
                        ' Do pulse power first 
                        sinOnDuty = sinPeakDemand * sinScaleInc
                        ' Off time runs at a level that keeps the mean: mean − (peak − mean) ×
                        ' duty. For example, peak 100, mean 60 and duty 0.25 give 60 − 10 = 50
                        ' units. A result below zero is clamped to the baseline.
                        sinPowerDifferential = (sinPeakDemand - sinMeanDemand) * sinDutyCycle
                        sinOffDuty = (sinMeanDemand - sinPowerDifferential) * sinScaleInc
                        If sinOffDuty < 0 Then sinOffDuty = 0
                        ' Assign the value to be presented as the duty cycle.
                        sinLineY = sinMeanDemand
                        ' Just in case.....
                        If sinPulseFrequency = 0 Then
                            DisposeGraphObjects(p_Steady, p_Edge, p_Shadow, p_EPFDashLine, p_MaxDer, p_Faintline, p_Threshold, p_EPCLine, objHighSpeedGraphics, objTraceDisplay)
                            Exit Sub
                        End If

                        If sinTimeOff <> 0 And sinPulseRepetitionInterval <> 0 Then

                            ' Pulsed display (used for compact output)
                            For intCycleLoop = 1 To intCyclesToDisplay
                                ' Initial position
                                ' Start of pulse period time beginning x
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                                ' Pulse end time (on time)
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulse * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulse * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                                ' End of pulse ( begin off time which is an OUTPUT MEAN POWER)
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulse * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOffDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulse * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOffDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                                ' End of off time and start of next pulse cycle
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulseRepetitionInterval * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOffDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)

                                If intCycleLoop = intCyclesToDisplay Then Exit For
                                ' Start drawing the next cycle ( off time offset )
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulseRepetitionInterval * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOffDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                                objDataPoint = New objDataPoint(New Point(sinLeftMargin + sinPulseRepetitionInterval * sinTimeInc, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)

                                ' Increment the position
                                sinLeftMargin = sinLeftMargin + sinPulseRepetitionInterval * sinTimeInc
                            Next intCycleLoop
                        Else
                            ' Constant ON display (must still draw the graph as pulsed as if the ramps are not selected)
                            objDataPoint = New objDataPoint(New Point(sinLeftMargin, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                            col_DataPoint.Add(objDataPoint)
                            objDataPoint = New objDataPoint(New Point(picOutputDisplay.Width, picOutputDisplay.Height - intBaseMargin - sinOnDuty), False, 0, 0, False)
                            col_DataPoint.Add(objDataPoint)
                        End If
                    Case OutputMode.Sine
                        ' the programs sinlineY uses will be changed to fit the whats below

                        sinOnDuty = sinPeakDemand * sinScaleInc
                        sinOffDuty = 0
                        col_DataPoint.Clear()
                        ' The wave swings by (peak − mean) around the mean, in pixels. Its troughs
                        ' fall to 2 × mean − peak, which is below the baseline whenever the mean
                        ' is under half the peak.
                        Dim u_offset As Single = (sinPeakDemand * sinScaleInc) - (sinMeanDemand * sinScaleInc)
                        Dim Mean_demand As Single = sinMeanDemand * sinScaleInc
                        ' Exit Sub returns before any drawing, so the picture box keeps its
                        ' previous image. The pens, Graphics and bitmap created above are
                        ' released first.
                        If sinPulseFrequency = 0 Then
                            DisposeGraphObjects(p_Steady, p_Edge, p_Shadow, p_EPFDashLine, p_MaxDer, p_Faintline, p_Threshold, p_EPCLine, objHighSpeedGraphics, objTraceDisplay)
                            Exit Sub
                        End If
                        Dim sinetime As Single
                        ' The frequency cancels out, leaving 2π × cycles over the axis length. The
                        ' zero check above keeps the division by frequency defined. For example, 3
                        ' cycles over 347 px give one full sine every 115.7 px.
                        sinetime = (((2 * PI) / intXAxisLength) * ((sinPulseFrequency * intCyclesToDisplay) / sinPulseFrequency))

                        ' One point per pixel column gives intXAxisLength + 1 points.
                        For sinelooper = 0 To intXAxisLength
                            sinLineX = intLeftMargin + sinelooper
                            sinLineY = (picOutputDisplay.Height - intBaseMargin) - ((u_offset * Math.Sin(sinetime * sinelooper)) + Mean_demand)
                            ' Draw the next point in the data stream
                            objDataPoint = New objDataPoint(New Point(sinLineX, sinLineY), False, 0, 0, False)
                            col_DataPoint.Add(objDataPoint)
                        Next
                        sinLineY = sinMeanDemand
                    Case OutputMode.UserDefinedLaser To OutputMode.SHM10kHz
                        Dim sinDutyCycleTime As Single
                        ' intPulseShape is a Byte and indexes clsUserDefinedShapeData by the
                        ' mode's numeric value. A mode value outside 0–255 raises an overflow,
                        ' which the inner Catch drops.
                        Dim intPulseShape As Byte
                        Dim sinAmountOfPowerDelivered As Single
                        Dim sinTotalDutyCycleTime As Single
                        Dim sngYMaxDemand As Single
                        Dim sngOutputPercentage As Single
                        Dim ptSegmentEndPoint As Point
                        ' For the OutputThreshold value.....
                        Dim sngPowerDelivered As Single
                        sngPowerDelivered = 0
                        ' The percentage of the duty cycle to be presented.
                        sinLineY = 0
                        sinLineX = intLeftMargin
                        sinOnDuty = 0
                        sinOffDuty = 0
                        ' Just in case.....
                        If sinPulseFrequency = 0 Then
                            DisposeGraphObjects(p_Steady, p_Edge, p_Shadow, p_EPFDashLine, p_MaxDer, p_Faintline, p_Threshold, p_EPCLine, objHighSpeedGraphics, objTraceDisplay)
                            Exit Sub
                        End If
                        Try
                            ' Calculates the Expected Output points to be displayed;
                            ' Sets a point on the X-axis on the LHS, the current Y-axis demand axis for the first point,
                            sinOnDuty = sinPeakDemand * sinScaleInc
                            sinOffDuty = 0
                            ' Pulse shape number
                            intPulseShape = eLaserOutputMode
                            ' Calculate the total pulse shape duration (i.e. One userdefinedshape)

                            For Index As Integer = 1 To clsUserDefinedShapeData(intPulseShape).NumberOfSegments.objActual
                                sinDutyCycleTime = sinDutyCycleTime + clsUserDefinedShapeData(intPulseShape).clsPulseShapeSegment(Index).SegmentDuration.objActual
                                If clsUserDefinedShapeData(intPulseShape).clsPulseShapeSegment(Index).SegmentEndPoint.objActual > sngYMaxDemand Then sngYMaxDemand = clsUserDefinedShapeData(intPulseShape).clsPulseShapeSegment(Index).SegmentEndPoint.objActual
                            Next Index
                            ' Setup the first point....
                            ptSegmentEndPoint.X = intLeftMargin
                            ptSegmentEndPoint.Y = picOutputDisplay.Height - intBaseMargin
                            objDataPoint = New objDataPoint(ptSegmentEndPoint, False, 0, 0, False)
                            col_DataPoint.Add(objDataPoint)
                            ' Calculate the expected output's output levels (percentage applied to the current laser assessment
                            ' power), duty cycle, laser pulse frequency and duty cycle points
                            For Index As Integer = 1 To clsUserDefinedShapeData(intPulseShape).NumberOfSegments.objActual
                                ' End point of the segment
                                '      X-axis               %        * Maximum laser demand
                                ptSegmentEndPoint.X = sinLineX + (((clsUserDefinedShapeData(intPulseShape).clsPulseShapeSegment(Index).SegmentDuration.objActual / sinDutyCycleTime) * sinPulseWidth) * sinTimeInc)
                                sinLineX = ptSegmentEndPoint.X
                                If sngYMaxDemand <> 0 Then
                                    ' End points are scaled so the highest one sits at
                                    ' sinPeakDemand. For example, end points 50 and 100 with a
                                    ' peak of 80 plot at 40 and 80 units. If no end point is above
                                    ' zero, every segment lies on the baseline.
                                    sngOutputPercentage = (clsUserDefinedShapeData(intPulseShape).clsPulseShapeSegment(Index).SegmentEndPoint.objActual / sngYMaxDemand * sinPeakDemand) * sinScaleInc
                                Else
                                    sngOutputPercentage = 0
                                End If
                                ptSegmentEndPoint.Y = picOutputDisplay.Height - intBaseMargin - sngOutputPercentage
                                objDataPoint = New objDataPoint(ptSegmentEndPoint, False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                            Next Index
                            ' If the last end point <> 0 then add the last x-axis value to the last end point y-axis value
                            If clsUserDefinedShapeData(intPulseShape).clsPulseShapeSegment(clsUserDefinedShapeData(intPulseShape).NumberOfSegments.objActual).SegmentEndPoint.objActual <> 0 Then
                                ptSegmentEndPoint.X = sinLineX
                                ptSegmentEndPoint.Y = picOutputDisplay.Height - intBaseMargin
                                objDataPoint = New objDataPoint(ptSegmentEndPoint, False, 0, 0, False)
                                col_DataPoint.Add(objDataPoint)
                            End If
                            ' Perform the mean power calculation
                            Dim sinStartPointYDistance As Single = 0
                            Dim sinEndPointYDistance As Single = 0
                            Dim sinStartPointXDistance As Single = 0
                            Dim sinEndPointXDistance As Single = 0
                            Dim sinSegmentArea As Single = 0
                            Dim sinSegmentAreaTotal As Single = 0
                            Dim dblYAxisDisplayHeight As Double
                            ' Determine signed/unsigned rectangular area of punch, calculate area and add to main area total
                            If col_DataPoint.Count > 1 Then
                                ' The Collection is 1-based, so index+2 reaches the last point on
                                ' the final pass. Each pass uses the width from point i to i+1 and
                                ' the vertical gap between points i and i+2 as 0.5 × (start width
                                ' + end width) × height. When the step from i to i+1 is diagonal,
                                ' the start width counts as zero, which halves that step's share.
                                For index = 1 To col_DataPoint.Count - 2
                                    ' Check to see if rectangular area
                                    If col_DataPoint(index).Location.X <> col_DataPoint(index + 1).Location.X And col_DataPoint(index).Location.Y <> col_DataPoint(index + 1).Location.Y Then
                                        sinStartPointXDistance = 0
                                    Else
                                        ' Calculate distance between sequential points on the same vertical plane (start)
                                        sinStartPointXDistance = col_DataPoint(index + 1).Location.X - col_DataPoint(index).Location.X
                                    End If
                                    ' Calculate distance between sequential points on the same vertical plane (start)
                                    sinEndPointXDistance = col_DataPoint(index + 1).Location.X - col_DataPoint(index).Location.X
                                    '  Calculate distance between end of vertical points
                                    sinEndPointYDistance = Math.Abs(col_DataPoint(index).Location.Y - col_DataPoint(index + 2).Location.Y)
                                    ' Calculate rectangular segment area
                                    sinSegmentArea = 0.5 * (sinStartPointXDistance + sinEndPointXDistance) * sinEndPointYDistance

                                    ' Add area to the total area variable
                                    sinSegmentAreaTotal = sinSegmentAreaTotal + sinSegmentArea

                                Next index
                                ' Calculate the avg amount of laser power delivered by using the sum of the trace area and dividing it 
                                ' by the area of the bounding rectangle where the laser trace has been constrained to given the total shot time,
                                ' along with laser power
                                If intYAxisPercentageHeadroom = 0 Then
                                    ' Headroom shrinks the reference height by intYAxisLength /
                                    ' headroom. For example, 165 px with a headroom of 10 gives
                                    ' 165 − 16.5 = 148.5 px. A headroom of zero or less uses the
                                    ' full axis length.
                                    dblYAxisDisplayHeight = intYAxisLength
                                ElseIf intYAxisPercentageHeadroom > 0 Then
                                    dblYAxisDisplayHeight = (intYAxisLength - (intYAxisLength / intYAxisPercentageHeadroom))
                                Else
                                    dblYAxisDisplayHeight = intYAxisLength
                                End If
                                ' Get the % difference to get a feel for the energy output - float pierce,stable and micro.
                                sinLineY = (sinSegmentAreaTotal / (intXAxisLength * (dblYAxisDisplayHeight))) * 100
                            Else
                                sinLineY = 0
                            End If
                        Catch ex As Exception
                        End Try
                End Select
            End With
            ' These settings affect everything drawn from here on: axes, labels, fill and trace.
            objHighSpeedGraphics.SmoothingMode = SmoothingMode.HighQuality
            objHighSpeedGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
            objHighSpeedGraphics.CompositingQuality = CompositingQuality.HighQuality


            ' Plot the y at 0, 0 onto the point-plotting area.
            Dim ptYAxisStart As New Point(intLeftMargin, picOutputDisplay.Height - intBaseMargin)
            ' Plot the x at 0, max points.
            Dim ptXAxisEnd As New Point(intLeftMargin + intXAxisLength, picOutputDisplay.Height - intBaseMargin)

            ' Plot the major y tick intercepts (5 divisions over the height available)
            ' (strip away margin level) and apply headroom if required

            Dim sinHeadroom As Single = sinMaximumDemand / (1 + intYAxisPercentageHeadroom / 100)
            ' The top tick sits at maximum / (1 + headroom%). For example, 100 with 25% headroom
            ' gives 80. Ticks are then 80 / 5 × 1.65 = 26.4 px, rounded to 26, so rounding builds
            ' up over the five ticks.
            Dim sinMajorTickIncrement As Integer = Round((sinHeadroom / intMajorTickNumber) * sinScaleInc)
            Dim ptMajorYTickStart As New Point(intLeftMargin - intTickLength, ptYAxisStart.Y - sinMajorTickIncrement)
            Dim ptMajorYTickEnd As New Point(intLeftMargin, ptYAxisStart.Y - sinMajorTickIncrement)     ' make the tick line.


            ' Label the major Y ordinate tick marks
            Dim objFont As New Font("Arial", 8, FontStyle.Regular)


            ' Errors in the power scale are only printed to debug output, and drawing goes on.
            Try
                ' Draw the x axis
                objHighSpeedGraphics.DrawLine(p_Edge, ptYAxisStart, ptXAxisEnd)

                ' Plot scale ( laser power ) markings.
                For loop1 = 1 To intMajorTickNumber
                    ' Draw the edge of the ticks
                    objHighSpeedGraphics.DrawLine(p_Edge, ptMajorYTickStart, ptMajorYTickEnd)
                    If booShowGridlines Then objHighSpeedGraphics.DrawLine(p_EPFDashLine, ptMajorYTickEnd.X, ptMajorYTickEnd.Y, intLeftMargin + intXAxisLength, ptMajorYTickEnd.Y)
                    ' Calculate the y ordinate measurements.
                    Dim sinScaledIntensity = sinHeadroom * (loop1 / intMajorTickNumber) / intYAxisScaleFactor
                    ' Dividing by intYAxisScaleFactor makes the labels show unscaled power, while
                    ' the tick positions stay scaled.
                    Dim strDisplay As String = sinScaledIntensity.ToString("N1")
                    ' Determine the width of the point plotting area
                    Dim objCurrentGraphics As Graphics = frmCallingForm.CreateGraphics
                    'new code to robust the dimension of the plot
                    Dim sinStringWidth As Integer = Round(objCurrentGraphics.MeasureString(strDisplay, objFont).Width)
                    objCurrentGraphics.Dispose()

                    ' Draw the major tick (y)
                    With ptMajorYTickEnd
                        ' The label's right edge meets the tick start, and the tick-length offset
                        ' raises it to sit near the tick.
                        objHighSpeedGraphics.DrawString(strDisplay, objFont, Brushes.SlateGray, (intLeftMargin - intTickLength) - sinStringWidth, ptMajorYTickStart.Y - intTickLength)
                    End With
                    ' Place the next tick along the y axis
                    ptMajorYTickStart.Y = ptMajorYTickStart.Y - sinMajorTickIncrement

                    ' End point of the next y tick
                    ptMajorYTickEnd.Y = ptMajorYTickEnd.Y - sinMajorTickIncrement

                Next loop1
            Catch ex As Exception
                Debug.Print(ex.Message)
            End Try

            ' Plot the x at 0, 0 onto the point-plotting area.
            Dim ptXStart As New Point(intLeftMargin, picOutputDisplay.Height - intBaseMargin)
            ' Plot the y at 0, max points.
            Dim ptYStart As New Point(intLeftMargin, intTopMargin)


            ' Plot the major x tick intercepts (5 divisions over the height available)

            Dim sinMajorxTickIncrement As Integer = Round(intXAxisLength / intMajorTickNumber)
            Dim ptMajorXTickStart As New Point(intLeftMargin + sinMajorxTickIncrement, ptXStart.Y)
            Dim ptMajorXTickEnd As New Point(intLeftMargin + sinMajorxTickIncrement, ptXStart.Y + intTickLength)     ' make the tick line.

            ' Label the major y ordinate tick marks
            Dim objFont_2 As New Font("Arial", 8, FontStyle.Regular)


            ' Only intMinorTickNumber − 1 ticks are drawn. The right edge gets the gridline
            ' further down instead of a tick.
            Try
                ' Draw the Y-Axis (the left border of the plot area)
                objHighSpeedGraphics.DrawLine(p_Edge, ptXStart, ptYStart)

                ' Plot scale (time) markings
                For loop1 = 1 To intMinorTickNumber - 1
                    ' Draw the edge of the ticks
                    objHighSpeedGraphics.DrawLine(p_Edge, ptMajorXTickStart, ptMajorXTickEnd)
                    If booShowGridlines Then objHighSpeedGraphics.DrawLine(p_EPFDashLine, ptMajorXTickStart.X, ptMajorXTickStart.Y, ptMajorXTickStart.X, intTopMargin)
                    ' Calculate the x ordinate measurements.
                    Dim sinScaledTime As Single
                    Dim strDisplay As String
                    sinScaledTime = sinPulseRepetitionInterval * intCyclesToDisplay
                    Dim sinScaleSubDivideFactor As Single
                    Dim strScaleSubdivideDisplay As String = ""

                    ' Define the scale subdivide factor - to important is selected then gradings of ms are required.
                    Select Case sinScaledTime
                        ' Spans over 0.1 ms label in ms, and spans from 0.1 µs to 0.1 ms label in
                        ' µs (exactly 0.1 ms shows as 100 us). Shorter spans, including zero,
                        ' match no case, so the labels read 0.00 with no unit. For example, 1 ms ×
                        ' 3 cycles labels 0.60, 1.20, 1.80 and 2.40 ms.
                        Case Is > 0.0001F
                            sinScaleSubDivideFactor = sinScaledTime * 1000
                            strScaleSubdivideDisplay = "    ms"

                        Case 0.0000001F To 0.0001F
                            sinScaleSubDivideFactor = sinScaledTime * 1000000
                            strScaleSubdivideDisplay = "    us"
                    End Select
                    ' Final display area
                    strDisplay = (sinScaleSubDivideFactor * (loop1 / intMinorTickNumber)).ToString("N2")
                    ' Determine the width of the point plotting area

                    Dim objCurrentGraphics As Graphics = frmCallingForm.CreateGraphics
                    'new code to robust the dimension of the plot
                    Dim sinStringWidth As Integer = Round(objCurrentGraphics.MeasureString(strDisplay, objFont_2).Width)
                    objCurrentGraphics.Dispose()
                    ' On the repeating unit gland display the text (x) for the number of time units
                    ' display it beside the time 
                    If loop1 = intMinorTickNumber - 1 Then
                        strDisplay = strDisplay & strScaleSubdivideDisplay
                    End If

                    ' Draw the major tick (x)
                    With ptMajorXTickStart
                        ' The label is centred under its tick.
                        objHighSpeedGraphics.DrawString(strDisplay, objFont_2, Brushes.SlateGray, ptMajorXTickStart.X - (sinStringWidth / 2), ptMajorXTickEnd.Y)
                    End With

                    ' Place the next tick along the x axis
                    ptMajorXTickStart.X = ptMajorXTickStart.X + sinMajorxTickIncrement

                    ' Reset the end point for the next y tick by incrementing y-ways only 
                    ptMajorXTickEnd.X = ptMajorXTickEnd.X + sinMajorxTickIncrement

                Next loop1

                If booShowGridlines Then
                    ' The −1 keeps the right gridline inside the plot width.
                    Dim ptRightHandXGridStart As New Point(intLeftMargin + intXAxisLength - 1, picOutputDisplay.Height - intBaseMargin)
                    Dim ptRightHandXGridEnd As New Point(intLeftMargin + intXAxisLength - 1, intTopMargin)     ' make the tick line.
                    objHighSpeedGraphics.DrawLine(p_EPFDashLine, ptRightHandXGridStart, ptRightHandXGridEnd)
                End If

                ' Plot the pulse/sequence profile within the demand area of the picture display

                ' Setup the linear gradient brush colour definitions

                ' 2 - Declare variables
                If col_DataPoint.Count > 2 Then
                    Dim rectPSD As Rectangle
                    Dim lgb As LinearGradientBrush
                    ' Get a copy of the draw data in a compatible format for drawing the polygon.

                    Dim intDataTraceLoop As Integer = 0
                    ' The polygon gets Count + 2 points: a baseline start, the trace, and a
                    ' baseline end at the right margin.
                    Dim ptData(col_DataPoint.Count + 1) As Point
                    ptData(0) = New Point(intLeftMargin + 1, picOutputDisplay.Height - intBaseMargin)
                    ptData(col_DataPoint.Count + 1) = New Point(picOutputDisplay.Width - intRightMargin, picOutputDisplay.Height - intBaseMargin)
                    '  Place the collection data in a form that can be used in the LineStrip function below (Point).
                    intDataTraceLoop += 1
                    For Each objDataPoint In col_DataPoint
                        ptData(intDataTraceLoop) = objDataPoint.Location
                        intDataTraceLoop += 1
                    Next
                    rectPSD = New Rectangle(intLeftMargin, intTopMargin, intXAxisLength, intYAxisLength)
                    ' Fill in the area under the data points
                    lgb = New LinearGradientBrush(rectPSD, c_Default, c_Surround, LinearGradientMode.Vertical)
                    ' Changed from FillRectangle to FillPolygon so tiers can make use of the gradient
                    objHighSpeedGraphics.FillPolygon(lgb, ptData)
                    lgb.Dispose()
                End If

                ' The handle arrays are sized for every point, and unused entries keep zero size.
                Dim ptDataPoint(col_DataPoint.Count - 1) As Point
                Dim rectUnSelectedDataPoint(col_DataPoint.Count - 1) As Rectangle
                Dim rectSelectedDataPoint(col_DataPoint.Count - 1) As Rectangle
                Dim intDisplayTracePoints As Integer = 0
                Dim intUnSelectedDataPointLoop As Integer = 0
                Dim intSelectedDataPointLoop As Integer = 0

                ' DragLinePoints is emptied and refilled with every trace point in drawing order,
                ' so it matches the graph drawn last.
                ClearDragLinePoints()

                For Each objDataPoint In col_DataPoint
                    ptDataPoint(intDisplayTracePoints) = objDataPoint.Location
                    DragLinePoints.Add(objDataPoint.Location)
                    intDisplayTracePoints = intDisplayTracePoints + 1

                    If objDataPoint.Moveable And Not objDataPoint.Selected Then
                        rectUnSelectedDataPoint(intUnSelectedDataPointLoop).X = objDataPoint.Location.X - 3
                        rectUnSelectedDataPoint(intUnSelectedDataPointLoop).Y = objDataPoint.Location.Y - 3
                        rectUnSelectedDataPoint(intUnSelectedDataPointLoop).Width = 6
                        rectUnSelectedDataPoint(intUnSelectedDataPointLoop).Height = 6
                        intUnSelectedDataPointLoop = intUnSelectedDataPointLoop + 1
                    Else
                        If objDataPoint.Moveable And objDataPoint.Selected Then
                            rectSelectedDataPoint(intSelectedDataPointLoop).X = objDataPoint.Location.X - 3
                            rectSelectedDataPoint(intSelectedDataPointLoop).Y = objDataPoint.Location.Y - 3
                            rectSelectedDataPoint(intSelectedDataPointLoop).Width = 6
                            rectSelectedDataPoint(intSelectedDataPointLoop).Height = 6
                            intSelectedDataPointLoop = intSelectedDataPointLoop + 1
                        End If
                    End If
                Next

                ' Display any draggable handles based upon those data point rectangles created above
                If col_DataPoint.Count > 0 Then
                    objHighSpeedGraphics.FillRectangles(Brushes.White, rectUnSelectedDataPoint)
                    objHighSpeedGraphics.DrawRectangles(p_Faintline, rectUnSelectedDataPoint)
                    objHighSpeedGraphics.FillRectangles(Brushes.HotPink, rectSelectedDataPoint)
                    objHighSpeedGraphics.DrawRectangles(p_Faintline, rectSelectedDataPoint)
                End If

                ' Display the line sections of the pulse/sequence profile
                If col_DataPoint.Count > 1 Then objHighSpeedGraphics.DrawLines(p_Steady, ptDataPoint)


                ' 3 - Define the set of points to be coloured white (lower Expected Output area) and update the Sequence display.
                Dim arrShieldPoints(5) As Point
                ' The shield paints over the strip above the top margin and the right margin down
                ' to the baseline, in the picture box colour. This hides trace parts drawn past
                ' the plot area. The level lines are drawn after it, so they stay on top.
                arrShieldPoints(0) = New Point(intLeftMargin + 1, 0)
                arrShieldPoints(1) = New Point(intLeftMargin + 1, intTopMargin - 1)
                arrShieldPoints(2) = New Point(picOutputDisplay.Width - intRightMargin + 1, intTopMargin - 1)
                arrShieldPoints(3) = New Point(picOutputDisplay.Width - intRightMargin + 1, picOutputDisplay.Height - intBaseMargin)
                arrShieldPoints(4) = New Point(picOutputDisplay.Width, picOutputDisplay.Height - intBaseMargin)
                arrShieldPoints(5) = New Point(picOutputDisplay.Width, 0)

                ' 4 - Save the original background colour
                Dim objColour As Color = picOutputDisplay.BackColor
                ' 5 - Clear upper area with the default background colour
                Dim objShieldBrush As New SolidBrush(objColour)
                objHighSpeedGraphics.FillPolygon(objShieldBrush, arrShieldPoints)
                objShieldBrush.Dispose()
                '-------------------------------------------------------------------------------
                ' Display the mean (Expected output percentage) power line.
                ' Shown as a dashed line (even with the plot area shaded)
                objHighSpeedGraphics.DrawLine(p_Shadow, intLeftMargin, picOutputDisplay.Height - intBaseMargin - (sinLineY * sinScaleInc), picOutputDisplay.Width, picOutputDisplay.Height - intBaseMargin - (sinLineY * sinScaleInc))
                '--------------------------------------------------------------------------------------------------------
                ' Highlight the Derated Power line ( only for the fiber pierce mode at present )
                If eLaserOutputMode = OutputMode.Fiber_Pierce Then
                    ' Derated power is 100 units times the scale factor; for example, 0.8 puts the
                    ' line at 80 units. It spans only the first pulse width.
                    Dim sinDeratedLaserPower As Single = 100 * sinScaleInc * sinDeratedFiberPierceScaleFactor

                    objHighSpeedGraphics.DrawLine(p_MaxDer, intLeftMargin, picOutputDisplay.Height - intBaseMargin - sinDeratedLaserPower, intLeftMargin + (sinPulse * sinTimeInc), picOutputDisplay.Height - intBaseMargin - sinDeratedLaserPower)

                End If
                '----------------------------------------------------------------------------------------------------------------
                ' Display the threshold line
                If sinOutputThreshold <> 0 Then
                    ' The threshold is in power units, and zero hides the line.
                    Dim sinThresholdLine As Single = sinOutputThreshold * sinScaleInc
                    objHighSpeedGraphics.DrawLine(p_Threshold, intLeftMargin, picOutputDisplay.Height - intBaseMargin - sinThresholdLine, intLeftMargin + intXAxisLength, picOutputDisplay.Height - intBaseMargin - sinThresholdLine)
                End If
                '----------------------------------------------------------------------------------------------------------------
                ' Display the EPC threshold level if valid and required
                If booShowEPCLevel And sinEPCLevel <> 0 And eCurrentEPCMode <> 0 Then
                    ' Absolute mode is a percentage of maximum demand. Relative mode is a
                    ' percentage of sinOnDuty, which is already in pixels, so no further scaling
                    ' is applied. For example, a peak of 80 at 1.65 px per unit with a 50% level
                    ' gives 66 px.
                    Dim sinEPCLine As Single = 0
                    Select Case eCurrentEPCMode
                        Case eEPCMode.cEPCAbsolute
                            sinEPCLine = sinMaximumDemand * (sinEPCLevel / 100) * sinScaleInc
                        Case eEPCMode.cEPCRelative
                            sinEPCLine = sinOnDuty * (sinEPCLevel / 100)
                    End Select
                    objHighSpeedGraphics.DrawLine(p_EPCLine, intLeftMargin, picOutputDisplay.Height - intBaseMargin - sinEPCLine, intLeftMargin + intXAxisLength, picOutputDisplay.Height - intBaseMargin - sinEPCLine)
                End If


                ' Draw the sequence trace into the image.
                objHighSpeedGraphics.DrawImageUnscaled(objTraceDisplay, 0, 0)
                ' Set the graph image to appear on the picture display.
                Dim objPreviousImage As Image = picOutputDisplay.Image
                picOutputDisplay.Image = objTraceDisplay
                If objPreviousImage IsNot Nothing Then objPreviousImage.Dispose()


            Catch ex As Exception
            End Try

            ' This is reached only when the Select did not exit early.
            p_Steady.Dispose()
            p_Edge.Dispose()
            p_Shadow.Dispose()
            p_EPFDashLine.Dispose()
            p_MaxDer.Dispose()
            p_Faintline.Dispose()
            p_Threshold.Dispose()
            p_EPCLine.Dispose()
            objFont.Dispose()
            objFont_2.Dispose()
            objHighSpeedGraphics.Dispose()
        Catch
        End Try
    End Sub

    Private Sub DisposeGraphObjects(ByVal ParamArray objItems() As IDisposable)
        For Each objItem As IDisposable In objItems
            If objItem IsNot Nothing Then objItem.Dispose()
        Next
    End Sub
#End Region

End Module
