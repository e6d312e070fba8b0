Partial Public Class frmAdvancedDiagnostics
  Inherits System.Windows.Forms.Form

  Private Sub nudMonitorChannel3Max_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel3Max.ValueChanged
    ' The stored range is only written while the form is visible, so values loaded into the spin
    ' boxes before the form is shown do not write back into modAppDefs. The graph is redrawn
    ' either way. The list index is the channel number minus one, and CInt rounds the Decimal to
    ' the nearest whole number, taking the even one at .5 (2.5 becomes 2).
    If modAppDefs.GraphMonitorRangesMax.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMax(2) = CInt(nudMonitorChannel3Max.Value)
    ' The graph reads its range straight from the spin boxes, not from modAppDefs, so it follows
    ' the control even when the stored value was not updated.
    InitialiseMonitorChannel3Graph()
  End Sub

  Private Sub nudMonitorChannel3Min_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel3Min.ValueChanged
    If modAppDefs.GraphMonitorRangesMin.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMin(2) = CInt(nudMonitorChannel3Min.Value)
    InitialiseMonitorChannel3Graph()
  End Sub

  Private Sub nudMonitorChannel4Max_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel4Max.ValueChanged
    If modAppDefs.GraphMonitorRangesMax.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMax(3) = CInt(nudMonitorChannel4Max.Value)
    InitialiseMonitorChannel4Graph()
  End Sub

  Private Sub nudMonitorChannel4Min_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel4Min.ValueChanged
    If modAppDefs.GraphMonitorRangesMin.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMin(3) = CInt(nudMonitorChannel4Min.Value)
    InitialiseMonitorChannel4Graph()
  End Sub

  Private Sub nudMonitorChannel5Max_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel5Max.ValueChanged
    If modAppDefs.GraphMonitorRangesMax.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMax(4) = CInt(nudMonitorChannel5Max.Value)
    InitialiseMonitorChannel5Graph()
  End Sub

  Private Sub nudMonitorChannel5Min_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel5Min.ValueChanged
    If modAppDefs.GraphMonitorRangesMin.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMin(4) = CInt(nudMonitorChannel5Min.Value)
    InitialiseMonitorChannel5Graph()
  End Sub

  Private Sub nudMonitorChannel6Max_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel6Max.ValueChanged
    If modAppDefs.GraphMonitorRangesMax.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMax(5) = CInt(nudMonitorChannel6Max.Value)
    InitialiseMonitorChannel6Graph()
  End Sub

  Private Sub nudMonitorChannel6Min_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel6Min.ValueChanged
    If modAppDefs.GraphMonitorRangesMin.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMin(5) = CInt(nudMonitorChannel6Min.Value)
    InitialiseMonitorChannel6Graph()
  End Sub

  Private Sub nudMonitorChannel7Max_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel7Max.ValueChanged
    If modAppDefs.GraphMonitorRangesMax.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMax(6) = CInt(nudMonitorChannel7Max.Value)
    InitialiseMonitorChannel7Graph()
  End Sub

  Private Sub nudMonitorChannel7Min_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel7Min.ValueChanged
    If modAppDefs.GraphMonitorRangesMin.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMin(6) = CInt(nudMonitorChannel7Min.Value)
    InitialiseMonitorChannel7Graph()
  End Sub

  Private Sub nudMonitorChannel8Max_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel8Max.ValueChanged
    If modAppDefs.GraphMonitorRangesMax.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMax(7) = CInt(nudMonitorChannel8Max.Value)
    InitialiseMonitorChannel8Graph()
  End Sub

  Private Sub nudMonitorChannel8Min_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel8Min.ValueChanged
    If modAppDefs.GraphMonitorRangesMin.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMin(7) = CInt(nudMonitorChannel8Min.Value)
    InitialiseMonitorChannel8Graph()
  End Sub

  Private Sub nudMonitorChannel9Max_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel9Max.ValueChanged
    If modAppDefs.GraphMonitorRangesMax.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMax(8) = CInt(nudMonitorChannel9Max.Value)
    InitialiseMonitorChannel9Graph()
  End Sub

  Private Sub nudMonitorChannel9Min_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel9Min.ValueChanged
    If modAppDefs.GraphMonitorRangesMin.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMin(8) = CInt(nudMonitorChannel9Min.Value)
    InitialiseMonitorChannel9Graph()
  End Sub

  Private Sub nudMonitorChannel10Max_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel10Max.ValueChanged
    If modAppDefs.GraphMonitorRangesMax.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMax(9) = CInt(nudMonitorChannel10Max.Value)
    InitialiseMonitorChannel10Graph()
  End Sub

  Private Sub nudMonitorChannel10Min_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel10Min.ValueChanged
    If modAppDefs.GraphMonitorRangesMin.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMin(9) = CInt(nudMonitorChannel10Min.Value)
    InitialiseMonitorChannel10Graph()
  End Sub

  Private Sub nudMonitorChannel11Max_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel11Max.ValueChanged
    If modAppDefs.GraphMonitorRangesMax.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMax(10) = CInt(nudMonitorChannel11Max.Value)
    InitialiseMonitorChannel11Graph()
  End Sub

  Private Sub nudMonitorChannel11Min_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel11Min.ValueChanged
    If modAppDefs.GraphMonitorRangesMin.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMin(10) = CInt(nudMonitorChannel11Min.Value)
    InitialiseMonitorChannel11Graph()
  End Sub

  Private Sub nudMonitorChannel12Max_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel12Max.ValueChanged
    If modAppDefs.GraphMonitorRangesMax.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMax(11) = CInt(nudMonitorChannel12Max.Value)
    InitialiseMonitorChannel12Graph()
  End Sub

  Private Sub nudMonitorChannel12Min_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel12Min.ValueChanged
    If modAppDefs.GraphMonitorRangesMin.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMin(11) = CInt(nudMonitorChannel12Min.Value)
    InitialiseMonitorChannel12Graph()
  End Sub

  Private Sub nudMonitorChannel13Max_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel13Max.ValueChanged
    If modAppDefs.GraphMonitorRangesMax.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMax(12) = CInt(nudMonitorChannel13Max.Value)
    InitialiseMonitorChannel13Graph()
  End Sub

  Private Sub nudMonitorChannel13Min_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMonitorChannel13Min.ValueChanged
    If modAppDefs.GraphMonitorRangesMin.Count > 0 And Me.Visible Then modAppDefs.GraphMonitorRangesMin(12) = CInt(nudMonitorChannel13Min.Value)
    InitialiseMonitorChannel13Graph()
  End Sub

#Region "Common Function to show Diagnostics screens"
  ''' <summary>
  ''' Hides all Diagnostic panels on the Advanced Diagnostics screen
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub HideAllPanels()
    ' Every diagnostic panel is hidden so the caller can then show just one. A panel added to the
    ' form must also be hidden here, or it stays on screen on top of the selected one.
    Me.panLaserLimits.Visible = False
    Me.panAlarmLimits.Visible = False
    Me.panBurnBackProtection.Visible = False
    Me.panBackReflection.Visible = False
    Me.panModulatorStatus.Visible = False
    Me.panDiodeHistory.Visible = False
    Me.panCalibrationHistory.Visible = False
    Me.panTimers.Visible = False
    Me.panLaserCooling.Visible = False
    Me.panMonitors.Visible = False
    Me.panShutterStatus.Visible = False
    Me.panShutterDiagnostics.Visible = False
    Me.panHPFLModulatorStatus.Visible = False
    Me.panHPFLModulatorDiagnostics.Visible = False

    Me.panLaserModuleAnalogue.Visible = False
    Me.panLaserModuleDigital.Visible = False
    Me.panLaserModuleEnable.Visible = False
    Me.panSafetyCardDiagnostics.Visible = False
    Me.panRedPowerSerialToCAN.Visible = False
    Me.PanRawAnalogues.Visible = False
  End Sub
#End Region

  ''' <summary>
  ''' Updates the times the laser has been on at various power levels
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub UpdateRunTimesListView()
    Dim intIndex As Integer

    ' The list is cleared first so repeated updates do not append duplicate rows.
    Me.lvDiodeRunTimes.Items.Clear()

    ' Diode on-times are read from index 1 up to the segment count, so douDiodeOnTimes is used
    ' 1-based and must hold at least that many entries.
    For intIndex = 1 To intDiodeOnTimeSegmentCount
      Me.lvDiodeRunTimes.Items.Add(intIndex.ToString)
      ' Items.Count - 1 is the row just added, so the time is placed in the second column beside
      ' its segment number.
      Me.lvDiodeRunTimes.Items(Me.lvDiodeRunTimes.Items.Count - 1).SubItems.Add(douDiodeOnTimes(intIndex).ToString)
    Next

  End Sub

  ''' <summary>
  ''' Plots the old and new calibration data retrieved from the laser unit
  ''' </summary>
  ''' <param name="picOutputDisplay">Picture box to display graph on </param>
  ''' <param name="sfMaxXAxisValue">Maximum X Axis value to use</param>
  ''' <param name="sfMaxYAxisValue">Maximum Y Axis value to use</param>
  ''' <param name="intTargetLevel">Target level to display</param>
  ''' <param name="sinOldData">Old data series to plot</param>
  ''' <param name="sinNewData">New data series to plot</param>
  ''' <remarks></remarks>
  Private Sub PlotCalibrationHistory(ByVal frmCallingForm As Form, ByVal picOutputDisplay As PictureBox, ByVal sfMaxXAxisValue As Single, ByVal sfMaxYAxisValue As Single, ByVal intTargetLevel As Integer, ByVal sinOldData(,) As Single, ByVal sinNewData(,) As Single)
    Dim intYIndex As Integer 'Interator for number of Y divisions
    Dim intXIndex As Integer 'Interator for number of X divisions
    Dim intLeftMargin As Integer = 35
    Dim intRightMargin As Integer = 20
    Dim intBottomMargin As Integer = 16 'Needs to be big enough to hold the X Axis labels
    Dim intTopMargin As Integer = 7
    Dim intNumYDivisions As Integer = 5
    Dim intNumXDivisions As Integer = 5
    Dim intLabelTickLength As Integer = 5
    Dim intActualWidth As Integer 'The width of the drawing area from which the scaling factor comes
    Dim intActualHeight As Integer 'The height of the drawing area from which the scaling factor comes
    Dim sfXScalingFactor As Single 'Scaling factor for X Axis
    Dim sfYScalingFactor As Single 'Scaling factor for Y Axis
    Dim pointAxisEnd As Point
    Dim pointAxisStart As Point 'Co-ord of the start of the Axis being drawn
    Dim pointLabelTickStart As Point 'Co-ord of the start of the tick on the Y Axis
    Dim pointLabelTickEnd As Point 'Co-ord of the end of the tick on the Y Axis
    Dim intLabelOffsetFromZero As Integer
    Dim fontAxisLabel As Font 'Font for the Axis labels
    Dim fontStringSize As Font 'Font for the Axis label string size
    Dim labelXStepString As String
    Dim sfSourceToXPos As Single
    Dim sfSourceToYPos As Single


    Dim bmpPlotDisplay As Bitmap
    Dim gphPlotDisplay As Graphics
    ' Pen colours come from form-level colour settings, so the chart legend and these lines stay
    ' in step only if both use the same fields.
    Dim penNewData As New Pen(colNewCalibrationData, 2)
    Dim penOldData As New Pen(colOldCalibrationData, 1)
    Dim penBlackData As New Pen(Color.Black, 1)
    Dim penDashedData As New Pen(Color.WhiteSmoke, 1)
    Dim penTargetOutputPower As New Pen(colTargetOutputPower, 1)
    Dim sfXPtScaleFactor As Single
    Dim sfYPtScaleFactor As Single

    'Setup a new image to be displayed
    bmpPlotDisplay = New Bitmap(picOutputDisplay.Width, picOutputDisplay.Height)

    'Setup a graphic object for drawing
    gphPlotDisplay = Graphics.FromImage(bmpPlotDisplay)

    'Create some pens for drawing
    penNewData.LineJoin = Drawing2D.LineJoin.Miter
    ' The old series is drawn dashed and 1 pixel wide, and the new series solid and 2 pixels wide,
    ' so the two stay distinguishable where they overlap.
    penOldData.DashStyle = Drawing2D.DashStyle.Dash
    penDashedData.DashStyle = Drawing2D.DashStyle.Dash
    penTargetOutputPower.DashStyle = Drawing2D.DashStyle.Dash

    'Calculate size of drawing area
    intActualWidth = picOutputDisplay.Width - (intLeftMargin + intRightMargin)
    ' For example, a 300 x 200 picture box leaves a drawing area of 245 x 177 pixels once the
    ' 35/20 side margins and 16/7 bottom/top margins are removed.
    intActualHeight = picOutputDisplay.Height - (intBottomMargin + intTopMargin)

    'Calculate the scaling factors
    sfXScalingFactor = intActualWidth / sfMaxXAxisValue
    ' These give pixels per data unit. With a 245 pixel width and an X maximum of 10, one unit is
    ' 24.5 pixels. A zero maximum gives an infinite Single factor rather than an exception.
    sfYScalingFactor = intActualHeight / sfMaxYAxisValue

    'Draw the axis
    'Draw the Y Axis
    pointAxisStart = New Point(intLeftMargin, picOutputDisplay.Height - intBottomMargin) 'Start just above the bottom of the display (Origin)
    pointAxisEnd = New Point(intLeftMargin, intTopMargin) 'End of the Y axis
    ' Dividing with / gives a Double, which is rounded when stored in an Integer. For example, a
    ' drawing height of 177 gives 35.4, stored as 35, so the five ticks reach 175 and the top tick
    ' sits 2 pixels below the top of the axis.
    intLabelOffsetFromZero = intActualHeight / intNumYDivisions
    ' The first tick sits one division above the origin, so no tick or label is drawn at zero. The
    ' loop labels 1/5 up to 5/5 of the maximum.
    pointLabelTickStart = New Point(intLeftMargin - intLabelTickLength, pointAxisStart.Y - intLabelOffsetFromZero) 'Start of the Y axis label tick
    pointLabelTickEnd = New Point(intLeftMargin, pointAxisStart.Y - intLabelOffsetFromZero) 'End of the Y axis label tick
    fontAxisLabel = New Font("Arial", 8, FontStyle.Regular)
    gphPlotDisplay.DrawLine(penBlackData, pointAxisStart, pointAxisEnd)
    For intYIndex = 1 To intNumYDivisions
      'Draw the tick on the label
      gphPlotDisplay.DrawLine(penBlackData, pointLabelTickStart, pointLabelTickEnd)
      'Draw the label
      gphPlotDisplay.DrawString(Format(sfMaxYAxisValue * (intYIndex / intNumYDivisions), "0.0"), fontAxisLabel, System.Drawing.Brushes.Black, 0, pointLabelTickStart.Y - intLabelTickLength)
      'Draw the grid
      gphPlotDisplay.DrawLine(penDashedData, pointLabelTickEnd.X, pointLabelTickEnd.Y, intLeftMargin + intActualWidth, pointLabelTickEnd.Y)
      ' Y decreases upward in the bitmap, so each tick and grid line moves up by one division.
      pointLabelTickStart.Y = pointLabelTickStart.Y - intLabelOffsetFromZero
      pointLabelTickEnd.Y = pointLabelTickEnd.Y - intLabelOffsetFromZero
    Next
    'Draw the X Axis
    pointAxisStart = New Point(intLeftMargin, picOutputDisplay.Height - intBottomMargin) 'Start just above the bottom of the display (Origin)
    pointAxisEnd = New Point(intLeftMargin + intActualWidth, picOutputDisplay.Height - intBottomMargin) 'End of the X axis
    intLabelOffsetFromZero = intActualWidth / intNumXDivisions
    ' As on the Y axis, the first tick is one division right of the origin, so zero is not
    ' labelled.
    pointLabelTickStart = New Point(intLeftMargin + intLabelOffsetFromZero, pointAxisStart.Y)
    pointLabelTickEnd = New Point(intLeftMargin + intLabelOffsetFromZero, pointAxisStart.Y + intLabelTickLength)
    fontStringSize = New Font("Arial", 8, FontStyle.Regular)
    gphPlotDisplay.DrawLine(penBlackData, pointAxisStart, pointAxisEnd)
    For intXIndex = 1 To intNumXDivisions
      'Draw the tick on the label
      gphPlotDisplay.DrawLine(penBlackData, pointLabelTickStart, pointLabelTickEnd)
      'Draw the label
      labelXStepString = Format(sfMaxXAxisValue * (intXIndex / intNumXDivisions), "0.0")
      ' The label width is measured with a Graphics taken from the calling form, which is created
      ' and disposed on each pass. The Single width is rounded to an Integer so half of it can
      ' centre the label under its tick.
      Dim PictureBoxGraphics As Graphics = frmCallingForm.CreateGraphics()
      Dim sringWidth As Integer = PictureBoxGraphics.MeasureString(labelXStepString, fontStringSize).Width
      PictureBoxGraphics.Dispose()
      gphPlotDisplay.DrawString(labelXStepString, fontStringSize, System.Drawing.Brushes.Black, pointLabelTickStart.X - (sringWidth / 2), pointLabelTickEnd.Y)
      'Draw the grid
      gphPlotDisplay.DrawLine(penDashedData, pointLabelTickStart.X, pointLabelTickStart.Y, pointLabelTickStart.X, intTopMargin)
      ' X increases to the right, so each tick and grid line moves right by one division.
      pointLabelTickStart.X = pointLabelTickStart.X + intLabelOffsetFromZero
      pointLabelTickEnd.X = pointLabelTickEnd.X + intLabelOffsetFromZero
    Next

    'Draw the target output power 
    gphPlotDisplay.DrawLine(penTargetOutputPower, intLeftMargin, picOutputDisplay.Height - intBottomMargin - (intTargetLevel * sfYScalingFactor), (intLeftMargin + intActualWidth), picOutputDisplay.Height - intBottomMargin - (intTargetLevel * sfYScalingFactor))

    'Draw the sinOldData first so it appears at the back
    sfXPtScaleFactor = intLeftMargin + (sinOldData(1, 0) * sfXScalingFactor)
    sfYPtScaleFactor = picOutputDisplay.Height - intBottomMargin - (sinOldData(1, 1) * sfYScalingFactor)
    sfSourceToXPos = intLeftMargin + (sinOldData(2, 0) * sfXScalingFactor)
    sfSourceToYPos = picOutputDisplay.Height - intBottomMargin - (sinOldData(2, 1) * sfYScalingFactor)
    gphPlotDisplay.DrawLine(penOldData, sfXPtScaleFactor, sfYPtScaleFactor, sfSourceToXPos, sfSourceToYPos)

    'Draw the sinNewData
    sfXPtScaleFactor = intLeftMargin + (sinNewData(1, 0) * sfXScalingFactor)
    sfYPtScaleFactor = picOutputDisplay.Height - intBottomMargin - (sinNewData(1, 1) * sfYScalingFactor)
    sfSourceToXPos = intLeftMargin + (sinNewData(2, 0) * sfXScalingFactor)
    sfSourceToYPos = picOutputDisplay.Height - intBottomMargin - (sinNewData(2, 1) * sfYScalingFactor)
    gphPlotDisplay.DrawLine(penNewData, sfXPtScaleFactor, sfYPtScaleFactor, sfSourceToXPos, sfSourceToYPos)

    'Display the image
    Dim imgPreviousDisplay As Image = picOutputDisplay.Image
    picOutputDisplay.Image = bmpPlotDisplay
    If imgPreviousDisplay IsNot Nothing Then imgPreviousDisplay.Dispose()

    'Tidy up
    penNewData.Dispose()
    penOldData.Dispose()
    penBlackData.Dispose()
    penDashedData.Dispose()
    penTargetOutputPower.Dispose()
    fontAxisLabel.Dispose()
    fontStringSize.Dispose()
    ' The drawing Graphics is released last, after all drawing on the bitmap is finished.
    gphPlotDisplay.Dispose()

  End Sub

  ''' <summary>
  ''' Initialise Monitor Channel #1 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel1Graph()
    'Set value displayed on graph
    MonitorChannel1Graph.Size = picMonitorChannel1.Size
    MonitorChannel1Graph.Maximum = nudMonitorChannel1Max.Value
    MonitorChannel1Graph.Minimum = nudMonitorChannel1Min.Value
    ' Alarm and warning levels are both pinned to the spin box maximum, so both lines sit at the
    ' top of the range and move whenever the maximum changes.
    MonitorChannel1Graph.AlarmLevel = nudMonitorChannel1Max.Value
    MonitorChannel1Graph.WarningLevel = nudMonitorChannel1Max.Value
    ' When a recorded history exists the graph is loaded with all of it. Otherwise it only gets
    ' the single latest value.
    If sinMonitorChannel1Record.Count > 0 Then
      MonitorChannel1Graph.SetInitialValues(sinMonitorChannel1Record)
    Else
      MonitorChannel1Graph.Value = sinMonitorChannel1Value
    End If
    MonitorChannel1Graph.Refresh()
    ' This routine runs again on every spin box change for the channel, so the same graph is
    ' passed here each time its range changes.
    picMonitorChannel1.Controls.Add(MonitorChannel1Graph)
    ' The label always shows the latest single value, even when the graph was loaded from the
    ' recorded history.
    labMonitorChannel1Val.Text = sinMonitorChannel1Value.ToString
  End Sub

  ''' <summary>
  ''' Initialise Monitor Channel #2 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel2Graph()
    'Set value displayed on graph
    MonitorChannel2Graph.Size = picMonitorChannel2.Size
    MonitorChannel2Graph.Maximum = nudMonitorChannel2Max.Value
    MonitorChannel2Graph.Minimum = nudMonitorChannel2Min.Value
    MonitorChannel2Graph.AlarmLevel = nudMonitorChannel2Max.Value
    MonitorChannel2Graph.WarningLevel = nudMonitorChannel2Max.Value
    If sinMonitorChannel2Record.Count > 0 Then
      MonitorChannel2Graph.SetInitialValues(sinMonitorChannel2Record)
    Else
      MonitorChannel2Graph.Value = sinMonitorChannel2Value
    End If
    MonitorChannel2Graph.Refresh()
    picMonitorChannel2.Controls.Add(MonitorChannel2Graph)
    labMonitorChannel2Val.Text = sinMonitorChannel2Value.ToString
  End Sub

  ''' <summary>
  ''' Initialise Monitor Channel #3 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel3Graph()
    'Set value displayed on graph
    MonitorChannel3Graph.Size = picMonitorChannel3.Size
    MonitorChannel3Graph.Maximum = nudMonitorChannel3Max.Value
    MonitorChannel3Graph.Minimum = nudMonitorChannel3Min.Value
    MonitorChannel3Graph.AlarmLevel = nudMonitorChannel3Max.Value
    MonitorChannel3Graph.WarningLevel = nudMonitorChannel3Max.Value
    If sinMonitorChannel3Record.Count > 0 Then
      MonitorChannel3Graph.SetInitialValues(sinMonitorChannel3Record)
    Else
      MonitorChannel3Graph.Value = sinMonitorChannel3Value
    End If
    MonitorChannel3Graph.Refresh()
    picMonitorChannel3.Controls.Add(MonitorChannel3Graph)
    labMonitorChannel3Val.Text = sinMonitorChannel3Value.ToString
  End Sub


  ''' <summary>
  ''' Initialise Monitor Channel #4 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel4Graph()
    'Set value displayed on graph
    MonitorChannel4Graph.BackColor = System.Drawing.SystemColors.Control
    ' Only channel 4 sets its background colour here. The other channels keep whatever colour the
    ' graph already has.
    MonitorChannel4Graph.Size = picMonitorChannel4.Size
    MonitorChannel4Graph.Maximum = nudMonitorChannel4Max.Value
    MonitorChannel4Graph.Minimum = nudMonitorChannel4Min.Value
    MonitorChannel4Graph.AlarmLevel = nudMonitorChannel4Max.Value
    MonitorChannel4Graph.WarningLevel = nudMonitorChannel4Max.Value
    If sinMonitorChannel4Record.Count > 0 Then
      MonitorChannel4Graph.SetInitialValues(sinMonitorChannel4Record)
    Else
      MonitorChannel4Graph.Value = sinMonitorChannel4Value
    End If
    MonitorChannel4Graph.Refresh()
    picMonitorChannel4.Controls.Add(MonitorChannel4Graph)
    labMonitorChannel4Val.Text = sinMonitorChannel4Value.ToString
  End Sub

  ''' <summary>
  ''' Initialise Monitor Channel #5 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel5Graph()
    'Set value displayed on graph
    MonitorChannel5Graph.Size = picMonitorChannel5.Size
    MonitorChannel5Graph.Maximum = nudMonitorChannel5Max.Value
    MonitorChannel5Graph.Minimum = nudMonitorChannel5Min.Value
    MonitorChannel5Graph.AlarmLevel = nudMonitorChannel5Max.Value
    MonitorChannel5Graph.WarningLevel = nudMonitorChannel5Max.Value
    If sinMonitorChannel5Record.Count > 0 Then
      MonitorChannel5Graph.SetInitialValues(sinMonitorChannel5Record)
    Else
      MonitorChannel5Graph.Value = sinMonitorChannel5Value
    End If
    MonitorChannel5Graph.Refresh()
    picMonitorChannel5.Controls.Add(MonitorChannel5Graph)
    labMonitorChannel5Val.Text = sinMonitorChannel5Value.ToString
  End Sub

  ''' <summary>
  ''' Initialise Monitor Channel #6 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel6Graph()
    'Set value displayed on graph
    MonitorChannel6Graph.Size = picMonitorChannel6.Size
    MonitorChannel6Graph.Maximum = nudMonitorChannel6Max.Value
    MonitorChannel6Graph.Minimum = nudMonitorChannel6Min.Value
    MonitorChannel6Graph.AlarmLevel = nudMonitorChannel6Max.Value
    MonitorChannel6Graph.WarningLevel = nudMonitorChannel6Max.Value
    If sinMonitorChannel6Record.Count > 0 Then
      MonitorChannel6Graph.SetInitialValues(sinMonitorChannel6Record)
    Else
      MonitorChannel6Graph.Value = sinMonitorChannel6Value
    End If
    MonitorChannel6Graph.Refresh()
    picMonitorChannel6.Controls.Add(MonitorChannel6Graph)
    labMonitorChannel6Val.Text = sinMonitorChannel6Value.ToString
  End Sub

  ''' <summary>
  ''' Initialise Monitor Channel #7 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel7Graph()
    'Set value displayed on graph
    MonitorChannel7Graph.Size = picMonitorChannel7.Size
    MonitorChannel7Graph.Maximum = nudMonitorChannel7Max.Value
    MonitorChannel7Graph.Minimum = nudMonitorChannel7Min.Value
    MonitorChannel7Graph.AlarmLevel = nudMonitorChannel7Max.Value
    MonitorChannel7Graph.WarningLevel = nudMonitorChannel7Max.Value
    If sinMonitorChannel7Record.Count > 0 Then
      MonitorChannel7Graph.SetInitialValues(sinMonitorChannel7Record)
    Else
      MonitorChannel7Graph.Value = sinMonitorChannel7Value
    End If
    MonitorChannel7Graph.Refresh()
    picMonitorChannel7.Controls.Add(MonitorChannel7Graph)
    labMonitorChannel7Val.Text = sinMonitorChannel7Value.ToString
  End Sub

  ''' <summary>
  ''' Initialise Monitor Channel #8 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel8Graph()
    'Set value displayed on graph
    MonitorChannel8Graph.Size = picMonitorChannel8.Size
    MonitorChannel8Graph.Maximum = nudMonitorChannel8Max.Value
    MonitorChannel8Graph.Minimum = nudMonitorChannel8Min.Value
    MonitorChannel8Graph.AlarmLevel = nudMonitorChannel8Max.Value
    MonitorChannel8Graph.WarningLevel = nudMonitorChannel8Max.Value
    If sinMonitorChannel8Record.Count > 0 Then
      MonitorChannel8Graph.SetInitialValues(sinMonitorChannel8Record)
    Else
      MonitorChannel8Graph.Value = sinMonitorChannel8Value
    End If
    MonitorChannel8Graph.Refresh()
    picMonitorChannel8.Controls.Add(MonitorChannel8Graph)
    labMonitorChannel8Val.Text = sinMonitorChannel8Value.ToString
  End Sub

  ''' <summary>
  ''' Initialise Monitor Channel #9 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel9Graph()
    'Set value displayed on graph
    MonitorChannel9Graph.Size = picMonitorChannel9.Size
    MonitorChannel9Graph.Maximum = nudMonitorChannel9Max.Value
    MonitorChannel9Graph.Minimum = nudMonitorChannel9Min.Value
    MonitorChannel9Graph.AlarmLevel = nudMonitorChannel9Max.Value
    MonitorChannel9Graph.WarningLevel = nudMonitorChannel9Max.Value
    If sinMonitorChannel9Record.Count > 0 Then
      MonitorChannel9Graph.SetInitialValues(sinMonitorChannel9Record)
    Else
      MonitorChannel9Graph.Value = sinMonitorChannel9Value
    End If
    MonitorChannel9Graph.Refresh()
    picMonitorChannel9.Controls.Add(MonitorChannel9Graph)
    labMonitorChannel9Val.Text = sinMonitorChannel9Value.ToString
  End Sub

  ''' <summary>
  ''' Initialise Monitor Channel #10 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel10Graph()
    'Set value displayed on graph
    MonitorChannel10Graph.Size = picMonitorChannel10.Size
    MonitorChannel10Graph.Maximum = nudMonitorChannel10Max.Value
    MonitorChannel10Graph.Minimum = nudMonitorChannel10Min.Value
    MonitorChannel10Graph.AlarmLevel = nudMonitorChannel10Max.Value
    MonitorChannel10Graph.WarningLevel = nudMonitorChannel10Max.Value
    If sinMonitorChannel10Record.Count > 0 Then
      MonitorChannel10Graph.SetInitialValues(sinMonitorChannel10Record)
    Else
      MonitorChannel10Graph.Value = sinMonitorChannel10Value
    End If
    MonitorChannel10Graph.Refresh()
    picMonitorChannel10.Controls.Add(MonitorChannel10Graph)
    labMonitorChannel10Val.Text = sinMonitorChannel10Value.ToString
  End Sub

  ''' <summary>
  ''' Initialise Monitor Channel #11 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel11Graph()
    'Set value displayed on graph
    MonitorChannel11Graph.Size = picMonitorChannel11.Size
    MonitorChannel11Graph.Maximum = nudMonitorChannel11Max.Value
    MonitorChannel11Graph.Minimum = nudMonitorChannel11Min.Value
    MonitorChannel11Graph.AlarmLevel = nudMonitorChannel11Max.Value
    MonitorChannel11Graph.WarningLevel = nudMonitorChannel11Max.Value
    If sinMonitorChannel11Record.Count > 0 Then
      MonitorChannel11Graph.SetInitialValues(sinMonitorChannel11Record)
    Else
      MonitorChannel11Graph.Value = sinMonitorChannel11Value
    End If
    MonitorChannel11Graph.Refresh()
    picMonitorChannel11.Controls.Add(MonitorChannel11Graph)
    labMonitorChannel11Val.Text = sinMonitorChannel11Value.ToString
  End Sub

  ''' <summary>
  ''' Initialise Monitor Channel #12 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel12Graph()
    'Set value displayed on graph
    MonitorChannel12Graph.Size = picMonitorChannel12.Size
    MonitorChannel12Graph.Maximum = nudMonitorChannel12Max.Value
    MonitorChannel12Graph.Minimum = nudMonitorChannel12Min.Value
    MonitorChannel12Graph.AlarmLevel = nudMonitorChannel12Max.Value
    MonitorChannel12Graph.WarningLevel = nudMonitorChannel12Max.Value
    If sinMonitorChannel12Record.Count > 0 Then
      MonitorChannel12Graph.SetInitialValues(sinMonitorChannel12Record)
    Else
      MonitorChannel12Graph.Value = sinMonitorChannel12Value
    End If
    MonitorChannel12Graph.Refresh()
    picMonitorChannel12.Controls.Add(MonitorChannel12Graph)
    labMonitorChannel12Val.Text = sinMonitorChannel12Value.ToString
  End Sub

  ''' <summary>
  ''' Initialise Monitor Channel #13 Graph with default values
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub InitialiseMonitorChannel13Graph()
    'Set value displayed on graph
    MonitorChannel13Graph.Size = picMonitorChannel13.Size
    ' Only channel 13 turns on the grid and the alarm and warning level display here. The other
    ' channels leave these settings as they already are.
    MonitorChannel13Graph.DisplayGrid = True
    MonitorChannel13Graph.Maximum = nudMonitorChannel13Max.Value
    MonitorChannel13Graph.Minimum = nudMonitorChannel13Min.Value
    MonitorChannel13Graph.DisplayAlarmLevel = True
    MonitorChannel13Graph.DisplayWarningLevel = True
    MonitorChannel13Graph.AlarmLevel = nudMonitorChannel13Max.Value
    MonitorChannel13Graph.WarningLevel = nudMonitorChannel13Max.Value
    If sinMonitorChannel13Record.Count > 0 Then
      MonitorChannel13Graph.SetInitialValues(sinMonitorChannel13Record)
    Else
      MonitorChannel13Graph.Value = sinMonitorChannel13Value
    End If
    MonitorChannel13Graph.Refresh()
    picMonitorChannel13.Controls.Add(MonitorChannel13Graph)
    labMonitorChannel13Val.Text = sinMonitorChannel13Value.ToString
  End Sub

  ''' <summary>
  ''' Initialize Shutter Parameters screen with default value 
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub IntialiseShutterParam()
    Dim intListIndex As Integer
    For intListIndex = 0 To 7
      ' Parameters 0 to 7 go into grid rows 1 to 8 of column 0, so the grid needs at least nine
      ' rows. Row 0 is left for the status text that each button handler writes after this call.
      Me.dataGridVwShutterAdvDiagnostics(0, intListIndex + 1).Value = clsShutterParameters(intshutterDiagnosticsSelection, intListIndex).ToString
    Next

    'Set default Button Back Color
    Me.btnshutterPICWarnings.BackColor = System.Drawing.SystemColors.Control
    Me.btnShutterSensorInputs.BackColor = System.Drawing.SystemColors.Control
    Me.btnShutterCPLDAlarms.BackColor = System.Drawing.SystemColors.Control
    Me.btnShutterCPLDWarnings.BackColor = System.Drawing.SystemColors.Control
    Me.btnShutterHouseDiag1.BackColor = System.Drawing.SystemColors.Control
    Me.btnShutterHouseDiag2.BackColor = System.Drawing.SystemColors.Control
  End Sub

  ''' <summary>
  ''' Initialise the shutter diagnostics screen with value for selected command 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub btnshutterPICWarnings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnshutterPICWarnings.Click
    ' The selection must be set before IntialiseShutterParam runs, because that routine uses it to
    ' pick the row of clsShutterParameters to show.
    intshutterDiagnosticsSelection = 1
    Call IntialiseShutterParam()
    'Set selected button Back color
    Me.btnshutterPICWarnings.BackColor = System.Drawing.Color.White
    ' Row 0 of the grid holds the status message for the chosen category, above the eight
    ' parameter rows.
    Me.dataGridVwShutterAdvDiagnostics(0, 0).Value = "Reading PIC Warnings..."
    Exit Sub
  End Sub

  ''' <summary>
  ''' Initialise the shutter diagnostics screen with value for selected command 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub btnShutterSensorInputs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutterSensorInputs.Click
    intshutterDiagnosticsSelection = 2
    Call IntialiseShutterParam()
    'Set selected button Back color
    Me.btnShutterSensorInputs.BackColor = System.Drawing.Color.White
    Me.dataGridVwShutterAdvDiagnostics(0, 0).Value = "Reading Sensor inputs..."
    Exit Sub
  End Sub

  ''' <summary>
  ''' Initialise the shutter diagnostics screen with value for selected command 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub btnShutterCPLDAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutterCPLDAlarms.Click
    intshutterDiagnosticsSelection = 3
    Call IntialiseShutterParam()
    'Set selected button Back color
    Me.btnShutterCPLDAlarms.BackColor = System.Drawing.Color.White
    Me.dataGridVwShutterAdvDiagnostics(0, 0).Value = "Reading CPLD Alarms..."
    Exit Sub
  End Sub

  ''' <summary>
  ''' Initialise the shutter diagnostics screen with value for selected command 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub btnShutterCPLDWarnings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutterCPLDWarnings.Click
    intshutterDiagnosticsSelection = 4
    Call IntialiseShutterParam()
    'Set selected button Back color
    Me.btnShutterCPLDWarnings.BackColor = System.Drawing.Color.White
    Me.dataGridVwShutterAdvDiagnostics(0, 0).Value = "Reading CPLD Warnings..."
    Exit Sub
  End Sub

  ''' <summary>
  ''' Initialise the shutter diagnostics screen with value for selected command 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub btnShutterHouseDiag1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutterHouseDiag1.Click
    intshutterDiagnosticsSelection = 5
    Call IntialiseShutterParam()
    'Set selected button Back color
    Me.btnShutterHouseDiag1.BackColor = System.Drawing.Color.White
    Me.dataGridVwShutterAdvDiagnostics(0, 0).Value = "Reading In house Diagnostics#1..."
    Exit Sub
  End Sub

End Class
