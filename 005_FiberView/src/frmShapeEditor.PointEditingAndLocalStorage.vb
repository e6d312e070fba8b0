Option Explicit On

Imports FiberView.My.Resources

Partial Public Class frmShapeEditor
    Inherits System.Windows.Forms.Form

    Private Sub nudSelectedPointNumber_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSelectedPointNumber.ValueChanged

        Dim k As objDataPoint

        ' Any exception raised inside this block is caught and discarded, so the handler simply
        ' stops partway. One example is a Duration or Power outside the range of its numeric
        ' control.
        Try
            ' A value n selects collection index n + 1, so point number 1 is the second entry. The
            ' first entry is the start point that StartNewDrawing creates. Zero, or an empty list,
            ' takes the no-selection branch.
            If nudSelectedPointNumber.Value <> 0 And colDataPoints.Count <> 0 Then
                m_intSelectedDataPoint = CInt(nudSelectedPointNumber.Value + 1)
                nudDuration.Value = colDataPoints(m_intSelectedDataPoint).Duration
                nudPower.Value = colDataPoints(m_intSelectedDataPoint).Power
                ShowCurrentlySelectedDataPoint(m_intSelectedDataPoint)
            Else
                ' -1 marks that nothing is selected. The loop clears every flag so no point is
                ' drawn emphasized when the canvas repaints after the Invalidate below.
                m_intSelectedDataPoint = -1
                For Each k In colDataPoints
                    k.Selected = False
                Next k
                nudDuration.Value = 0
                nudPower.Value = 0
                picCanvas.Invalidate()
            End If
        Catch
        End Try

    End Sub

    Private Sub cboDisplayMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDisplayMode.SelectedIndexChanged

        ' Index 0 switches relative display off at once. Any other index is stored as the required
        ' parameter set number, and the loading is left to tmrLoadParameterSet rather than done
        ' inside this event.
        If cboDisplayMode.SelectedIndex = 0 Then
            booDisplayRelative = False
        Else
            bytRequiredRelativeParameterSet = CByte(cboDisplayMode.SelectedIndex)
            tmrLoadParameterSet.Enabled = True
        End If

    End Sub

    Private Sub lvLibraryShapeSummary_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvLibraryShapeSummary.SelectedIndexChanged

        Dim strShapeNumber As String
        Dim sinShapeNumber As Single
        Dim sometthing As Control

        ' When the selection is cleared, this event fires with no selected items, and the current
        ' preview is left as it is.
        If lvLibraryShapeSummary.SelectedItems.Count > 0 Then
            strShapeNumber = GetNumberFromString(lvLibraryShapeSummary.SelectedItems(0).Text)
            ' Val returns 0 for text that does not start with a number, so an item without a shape
            ' number falls into the no-preview branch.
            sinShapeNumber = Val(strShapeNumber)
            If Not sinShapeNumber = 0 Then
                ' For example, shape 5 gives slot 10 + 5 - 1 = 14. The slot stays in
                ' bytLibraryShapeRequiredForPreview so a later double-click can load the same
                ' shape.
                bytLibraryShapeRequiredForPreview = CByte(10 + sinShapeNumber - 1)      'So positions 10 to 29 are reserved for pre-defined library shapes, see Page 1.20
                ' The load state is reset before the timer is enabled, so the state the timer sees
                ' already belongs to the newly chosen shape.
                eLibraryShapeLoadState = LibraryShapeLoadStates.InitialState
                tmrDisplayLibraryShapeSummary.Enabled = True        ' Ensures we only do the display after the optional loading of this shape has taken place
            Else
                ' Only children of type LibraryShapeDisplayPanel1 are disposed; any other child of
                ' the panel stays.
                For Each sometthing In panLibraryShapeDisplay.Controls
                    If TypeOf sometthing Is LibraryShapeDisplayPanel.LibraryShapeDisplayPanel1 Then
                        sometthing.Dispose()
                    End If
                Next
                labSelectShapeForPreview.Visible = True
                labSelectShapeForPreview.Text = FiberViewResource.rs_frmShapeEditor_labSelectShapeForPreview_T_No_Preview_Available
            End If
        End If

    End Sub

    Private Sub lvParameterSetSummary_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvParameterSetSummary.SelectedIndexChanged

        Dim strShapeNumber As String
        Dim sinShapeNumber As Single
        Dim sometthing As Control


        If lvParameterSetSummary.SelectedItems.Count > 0 Then
            ' The shape number is read from the item's second column instead of its text. The same
            ' preview slot variable, load state and timer are used as for the library list.
            strShapeNumber = GetNumberFromString(lvParameterSetSummary.SelectedItems(0).SubItems(1).Text)
            sinShapeNumber = Val(strShapeNumber)
            If Not sinShapeNumber = 0 Then
                bytLibraryShapeRequiredForPreview = CByte(10 + sinShapeNumber - 1)      'So positions 10 to 29 are reserved for pre-defined library shapes, see Page 1.20
                eLibraryShapeLoadState = LibraryShapeLoadStates.InitialState
                tmrDisplayLibraryShapeSummary.Enabled = True        ' Ensures we only do the display after the optional loading of this shape has taken place
            Else
                ' The cleanup here works on panUsageShapeDisplay and its own prompt label, leaving
                ' the library tab's preview untouched.
                For Each sometthing In panUsageShapeDisplay.Controls
                    If TypeOf sometthing Is LibraryShapeDisplayPanel.LibraryShapeDisplayPanel1 Then
                        sometthing.Dispose()
                    End If
                Next
                labSelectSetForPreview.Visible = True
                labSelectSetForPreview.Text = FiberViewResource.rs_frmShapeEditor_labSelectSetForPreview_T_No_Preview_Available
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switching tabs removes the previews on both tabs and restores both prompt labels to their
    ''' click-to-preview text.
    ''' </summary>
    Private Sub tabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabMain.SelectedIndexChanged

        Dim sometthing As Control

        For Each sometthing In panLibraryShapeDisplay.Controls
            If TypeOf sometthing Is LibraryShapeDisplayPanel.LibraryShapeDisplayPanel1 Then
                sometthing.Dispose()
            End If
        Next
        labSelectShapeForPreview.Visible = True
        labSelectShapeForPreview.Text = FiberViewResource.rs_frmShapeEditor_labSelectShapeForPreview_T_Click_on_Shape_for_preview
        For Each sometthing In panUsageShapeDisplay.Controls
            If TypeOf sometthing Is LibraryShapeDisplayPanel.LibraryShapeDisplayPanel1 Then
                sometthing.Dispose()
            End If
        Next
        labSelectSetForPreview.Visible = True
        labSelectSetForPreview.Text = FiberViewResource.rs_frmShapeEditor_labSelectSetForPreview_T_Click_on_Set_Number_for_preview
        ' Zeroing the preview slot makes all three double-click handlers ignore double-clicks
        ' until a list item is selected again.
        bytLibraryShapeRequiredForPreview = 0

    End Sub

    Private Sub panLibraryShapeDisplay_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panLibraryShapeDisplay.MouseDoubleClick

        ' When ProceedWithoutSaving returns True the load is abandoned. The check comes first, so
        ' nothing has been changed by then.
        If ProceedWithoutSaving() Then Exit Sub
        ' Slot 0 means no preview is chosen: it is set by tabMain_SelectedIndexChanged and never
        ' produced by the list handlers for a real shape. In that case there is nothing to load.
        If Not bytLibraryShapeRequiredForPreview = 0 Then
            bytRequiredLibraryShapeNumber = bytLibraryShapeRequiredForPreview
            ' The load itself runs from tmrLoadLibraryShape, after this handler has returned.
            tmrLoadLibraryShape.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same steps as panLibraryShapeDisplay_MouseDoubleClick, for the panel previewed from
    ''' lvParameterSetSummary.
    ''' </summary>
    Private Sub panUsageShapeDisplay_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panUsageShapeDisplay.MouseDoubleClick

        If ProceedWithoutSaving() Then Exit Sub
        If Not bytLibraryShapeRequiredForPreview = 0 Then
            bytRequiredLibraryShapeNumber = bytLibraryShapeRequiredForPreview
            tmrLoadLibraryShape.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same steps again. This method has no Handles clause, so it runs only for events it is
    ''' attached to at run time.
    ''' </summary>
    Private Sub ShapePreview_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs)

        If ProceedWithoutSaving() Then Exit Sub
        If Not bytLibraryShapeRequiredForPreview = 0 Then
            bytRequiredLibraryShapeNumber = bytLibraryShapeRequiredForPreview
            tmrLoadLibraryShape.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Derives the plot area as the canvas size minus fixed margins, then the pixels per unit on
    ''' each axis. Example: a canvas 400 pixels high with top and base margins totalling 60 gives a
    ''' 340-pixel Y axis, and with sinYAxisPower at 100 that is 3.4 pixels per percent. Rerun after
    ''' a resize or a change of axis maximum, or the ratios still describe the old size.
    ''' </summary>
    Private Sub CalculateAxisLengthsAndScaling()

        intYAxisLength = picCanvas.Height - (cBaseMargin + cTopMargin)
        ' An Integer divided by a Single gives a Single, so a zero axis maximum yields an infinite
        ' ratio rather than an exception.
        sinPixelsPerPercent = intYAxisLength / sinYAxisPower  'Page 4.2.3
        intXAxisLength = picCanvas.Width - cRightMargin - cLeftMargin
        sinPixelsPerUnitDuration = intXAxisLength / sinXAxisDuration

    End Sub

    ''' <summary>
    ''' Adds a point at the clicked canvas position, deriving its duration and power from the
    ''' pixels, and selects it. Clicks left of the last point insert into the existing outline.
    ''' Clicks to its right extend the outline and bring it back to zero power.
    ''' </summary>
    Private Sub InsertPoint(ByVal RequiredPointLocation As Point)

        Dim RequiredDataPoint As objDataPoint
        Dim intRequiredDataPoint As Integer
        Dim pntNewDataPoint As Point

        ' An invalid location leaves the point list and undo history unchanged.
        If Not ValidPointInsertionLocation(RequiredPointLocation) Then Exit Sub

        ' colDataPoints is indexed from 1, so colDataPoints(Count) is the last point, the
        ' right-hand end of the outline.
        If RequiredPointLocation.X < colDataPoints(colDataPoints.Count).Location.X Then
            ' OK, so this is just the normal situation, where the user clicks on the diagram somewhere between the start and
            ' the end points (not in the dead space at the far right end)
            RequiredDataPoint = New objDataPoint(RequiredPointLocation, True, ConvertXCanvasLocationToDurationValue(RequiredPointLocation.X), ConvertYCanvasLocationToPowerValue(RequiredPointLocation.Y), False)
            colDataPoints.Add(RequiredDataPoint)
            ' The new point is appended and then put into X order. The index returned is where it
            ' ended up, and that index is selected at the end of the method.
            intRequiredDataPoint = CheckDataPointPositionsAndReorderIfNecessary(colDataPoints.Count)
            SaveUndoInformation()
        Else

            If colDataPoints.Count > 1 Then
                ' But this is more involved. In this case, the user has clicked in the dead space to the far right of the most recently added point.
                ' Normally, if this routine is invoked in the dead space to the right of the last added point, what we do is move that last added point to the required location,
                ' and then add a new point back at the start point location. OK. But in this code we have to treat another special case, and that is when there is only one
                ' pre-loaded point on the plot area. In this restricted case, we don't want to move this point, but instead insert the required point between the pre-loaded
                ' point and the end point.
                intRequiredDataPoint = colDataPoints.Count
                ' Example with three points: point 3 moves to the click, and a new zero-power
                ' point at the same X becomes point 4. Point 3, held in intRequiredDataPoint, is
                ' then selected.
                pntNewDataPoint.X = RequiredPointLocation.X
                pntNewDataPoint.Y = RequiredPointLocation.Y
                colDataPoints(colDataPoints.Count).Location = pntNewDataPoint
                colDataPoints(colDataPoints.Count).Duration = ConvertXCanvasLocationToDurationValue(pntNewDataPoint.X)
                colDataPoints(colDataPoints.Count).Power = ConvertYCanvasLocationToPowerValue(pntNewDataPoint.Y)
                pntNewDataPoint.X = RequiredPointLocation.X
                ' ConvertPowerValueToYCanvasLocation(0) gives the Y of the zero-power line, so the
                ' outline drops vertically back to zero at the clicked X.
                pntNewDataPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(0))
                RequiredDataPoint = New objDataPoint(pntNewDataPoint, True, ConvertXCanvasLocationToDurationValue(pntNewDataPoint.X), ConvertYCanvasLocationToPowerValue(pntNewDataPoint.Y), False)
                colDataPoints.Add(RequiredDataPoint)
                SaveUndoInformation()
            Else

                ' With only the start point, that point is kept. The click becomes point 2 and is
                ' selected, and point 3 is added below it at zero power.
                RequiredDataPoint = New objDataPoint(RequiredPointLocation, True, ConvertXCanvasLocationToDurationValue(RequiredPointLocation.X), ConvertYCanvasLocationToPowerValue(RequiredPointLocation.Y), False)
                colDataPoints.Add(RequiredDataPoint)
                intRequiredDataPoint = colDataPoints.Count
                pntNewDataPoint.X = RequiredPointLocation.X
                pntNewDataPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(0))
                RequiredDataPoint = New objDataPoint(pntNewDataPoint, True, ConvertXCanvasLocationToDurationValue(pntNewDataPoint.X), ConvertYCanvasLocationToPowerValue(pntNewDataPoint.Y), False)
                colDataPoints.Add(RequiredDataPoint)
                SaveUndoInformation()

            End If

        End If

        ShowCurrentlySelectedDataPoint(intRequiredDataPoint)

    End Sub

    ''' <summary>
    ''' Adds a rectangular pulse: a vertical rise to the clicked height, a flat top ending at the
    ''' clicked X, and a vertical fall back to zero power there.
    ''' </summary>
    Private Sub InsertPulse(ByVal RequiredPulseLocation As Point)

        Dim RequiredDataPoint As objDataPoint
        Dim pntNewDataPoint As Point

        If Not ValidPulseInsertionLocation(RequiredPulseLocation) Then Exit Sub

        ' The last point keeps its X and is lifted to the pulse height, forming the rising edge at
        ' the current end of the outline.
        If colDataPoints.Count > 1 Then
            ' Only move the end point if we already have inserted a pulse, ramp, level and there is no more dead space to the right
            pntNewDataPoint.X = colDataPoints(colDataPoints.Count).Location.X
            pntNewDataPoint.Y = RequiredPulseLocation.Y
            colDataPoints(colDataPoints.Count).Location = pntNewDataPoint
            colDataPoints(colDataPoints.Count).Duration = ConvertXCanvasLocationToDurationValue(pntNewDataPoint.X)
            colDataPoints(colDataPoints.Count).Power = ConvertYCanvasLocationToPowerValue(pntNewDataPoint.Y)
            ' The clicked point becomes the top right corner. A zero-power point at the same X
            ' then forms the falling edge.
            RequiredDataPoint = New objDataPoint(RequiredPulseLocation, True, ConvertXCanvasLocationToDurationValue(RequiredPulseLocation.X), ConvertYCanvasLocationToPowerValue(RequiredPulseLocation.Y), False)
            colDataPoints.Add(RequiredDataPoint)
            pntNewDataPoint.X = RequiredPulseLocation.X
            pntNewDataPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(0))
            RequiredDataPoint = New objDataPoint(pntNewDataPoint, True, ConvertXCanvasLocationToDurationValue(pntNewDataPoint.X), ConvertYCanvasLocationToPowerValue(pntNewDataPoint.Y), False)
            colDataPoints.Add(RequiredDataPoint)
            ' Count - 1 is the top right corner of the pulse, so that is the point handed to the
            ' numerics for editing.
            ShowCurrentlySelectedDataPoint(colDataPoints.Count - 1)
            SaveUndoInformation()
        Else
            ' With only the start point, a new point at the left margin and the pulse height is
            ' added instead of moving the start point. The list then holds four points: start,
            ' left top, clicked top and the zero point below the click.
            RequiredDataPoint = New objDataPoint(New Point(cLeftMargin, RequiredPulseLocation.Y), True, ConvertXCanvasLocationToDurationValue(cLeftMargin), ConvertYCanvasLocationToPowerValue(RequiredPulseLocation.Y), False)
            colDataPoints.Add(RequiredDataPoint)
            RequiredDataPoint = New objDataPoint(RequiredPulseLocation, True, ConvertXCanvasLocationToDurationValue(RequiredPulseLocation.X), ConvertYCanvasLocationToPowerValue(RequiredPulseLocation.Y), False)
            colDataPoints.Add(RequiredDataPoint)
            pntNewDataPoint.X = RequiredPulseLocation.X
            pntNewDataPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(0))
            RequiredDataPoint = New objDataPoint(pntNewDataPoint, True, ConvertXCanvasLocationToDurationValue(pntNewDataPoint.X), ConvertYCanvasLocationToPowerValue(pntNewDataPoint.Y), False)
            colDataPoints.Add(RequiredDataPoint)
            ShowCurrentlySelectedDataPoint(colDataPoints.Count - 1)
            SaveUndoInformation()
        End If

    End Sub

    ''' <summary>
    ''' Appends the clicked point, so the outline runs as a straight slope from the current last
    ''' point up to it, then drops vertically to zero power at the same X. There is no dead-space
    ''' case here; ValidRampInsertionLocation alone decides where a ramp may go. The peak, at Count
    ''' - 1, is selected.
    ''' </summary>
    Private Sub InsertRamp(ByVal RequiredRampLocation As Point)

        Dim RequiredDataPoint As objDataPoint
        Dim pntNewDataPoint As Point

        If Not ValidRampInsertionLocation(RequiredRampLocation) Then Exit Sub

        RequiredDataPoint = New objDataPoint(RequiredRampLocation, True, ConvertXCanvasLocationToDurationValue(RequiredRampLocation.X), ConvertYCanvasLocationToPowerValue(RequiredRampLocation.Y), False)
        colDataPoints.Add(RequiredDataPoint)
        pntNewDataPoint.X = RequiredRampLocation.X
        pntNewDataPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(0))
        RequiredDataPoint = New objDataPoint(pntNewDataPoint, True, ConvertXCanvasLocationToDurationValue(pntNewDataPoint.X), ConvertYCanvasLocationToPowerValue(pntNewDataPoint.Y), False)
        colDataPoints.Add(RequiredDataPoint)
        ShowCurrentlySelectedDataPoint(colDataPoints.Count - 1)
        SaveUndoInformation()

    End Sub

    ''' <summary>
    ''' Adds a flat level at the clicked height ending at the clicked X, followed by a drop to zero
    ''' power.
    ''' </summary>
    Private Sub InsertLevel(ByVal RequiredLevelLocation As Point)

        Dim RequiredDataPoint As objDataPoint
        Dim pntNewDataPoint As Point

        If Not ValidLevelInsertionLocation(RequiredLevelLocation) Then Exit Sub

        If colDataPoints.Count > 1 Then
            ' This is really convoluted: Something obviously missing from my original design. This bit sort of contradicts what we did in the Preset command button
            ' Where we moved the previously most recent point to the required location and added a new point back at the start. Here we assume that the required X position
            ' is always going to be the required new point position. And we can vary the Y position of most recent, if we come here twice in succession
            pntNewDataPoint.X = RequiredLevelLocation.X
            ' Index Count - 1 is the point before the last, so the moved last point takes that
            ' point's height, and only the click's X is used. Example: points 2 at (x1, y) and 3
            ' at (x1, zero); a click at x2 moves point 3 to (x2, y) and adds point 4 at (x2,
            ' zero), extending the same flat top.
            pntNewDataPoint.Y = colDataPoints(colDataPoints.Count - 1).Location.Y
            colDataPoints(colDataPoints.Count).Location = pntNewDataPoint
            colDataPoints(colDataPoints.Count).Duration = ConvertXCanvasLocationToDurationValue(pntNewDataPoint.X)
            colDataPoints(colDataPoints.Count).Power = ConvertYCanvasLocationToPowerValue(pntNewDataPoint.Y)
            ' This reads back the X just stored, which equals RequiredLevelLocation.X.
            pntNewDataPoint.X = colDataPoints(colDataPoints.Count).Location.X
            pntNewDataPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(0))
            RequiredDataPoint = New objDataPoint(pntNewDataPoint, True, ConvertXCanvasLocationToDurationValue(pntNewDataPoint.X), ConvertYCanvasLocationToPowerValue(pntNewDataPoint.Y), False)
            colDataPoints.Add(RequiredDataPoint)
            SaveUndoInformation()
        Else
            ' With only the start point, that point is raised to the level height at its own X.
            ' The clicked point then ends the level, and a zero-power point below it closes the
            ' shape.
            pntNewDataPoint.X = colDataPoints(colDataPoints.Count).Location.X
            pntNewDataPoint.Y = RequiredLevelLocation.Y
            colDataPoints(colDataPoints.Count).Location = pntNewDataPoint
            colDataPoints(colDataPoints.Count).Duration = ConvertXCanvasLocationToDurationValue(pntNewDataPoint.X)
            colDataPoints(colDataPoints.Count).Power = ConvertYCanvasLocationToPowerValue(pntNewDataPoint.Y)
            RequiredDataPoint = New objDataPoint(RequiredLevelLocation, True, ConvertXCanvasLocationToDurationValue(RequiredLevelLocation.X), ConvertYCanvasLocationToPowerValue(RequiredLevelLocation.Y), False)
            colDataPoints.Add(RequiredDataPoint)
            pntNewDataPoint.X = RequiredLevelLocation.X
            pntNewDataPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(0))
            RequiredDataPoint = New objDataPoint(pntNewDataPoint, True, ConvertXCanvasLocationToDurationValue(pntNewDataPoint.X), ConvertYCanvasLocationToPowerValue(pntNewDataPoint.Y), False)
            colDataPoints.Add(RequiredDataPoint)
            SaveUndoInformation()
        End If

        ' Both branches leave the right end of the level at Count - 1, and that point is selected.
        ShowCurrentlySelectedDataPoint(colDataPoints.Count - 1)

    End Sub

    ''' <summary>
    ''' Makes the given 1-based index the only selected point and brings the three numerics into
    ''' line with it.
    ''' </summary>
    Private Sub ShowCurrentlySelectedDataPoint(ByVal intDataPointNumber As Integer)

        Dim objDataPoint As objDataPoint

        ' First ensure that all points are not selected, so they are drawn as regular data points
        m_intSelectedDataPoint = intDataPointNumber
        For Each objDataPoint In colDataPoints
            objDataPoint.Selected = False
        Next
        ' Now make the required point selected so that it is drawn with emphasis
        colDataPoints(m_intSelectedDataPoint).Selected = True
        ' Ensure that the user can only increment or decrement the power or duration values of the selected point by appropriate amounts
        SetUpSelectedPointNumericControls()
        ' Synchronize the duration and power numerics with the selected point
        nudSelectedPointNumber.Value = intDataPointNumber - 1
        nudDuration.Value = colDataPoints(m_intSelectedDataPoint).Duration
        nudPower.Value = colDataPoints(m_intSelectedDataPoint).Power

    End Sub

    ''' <summary>
    ''' Records the state after an edit. The current points are gathered into a new ArrayList,
    ''' passed to SerializeBinary, and the result is appended to colHistory. The insert methods
    ''' above call this after changing the list, so the newest entry matches the outline as that
    ''' edit left it.
    ''' </summary>
    Private Sub SaveUndoInformation()

        Dim colUndoInfo As ArrayList
        Dim objDataPointHistory As objDataPoint

        colUndoInfo = New ArrayList
        For Each objDataPointHistory In colDataPoints
            colUndoInfo.Add(objDataPointHistory)
        Next
        colHistory.Add(SerializeBinary(colUndoInfo))
        tslbtnUndo.Enabled = True
        ' Marks the form as having unsaved changes; within this file only SaveToLocalStorage
        ' clears the flag.
        booFormActionsPending = True

    End Sub

    ''' <summary>
    ''' Used where the whole list is replaced, in StartNewDrawing and OpenFromLocalStorage, so undo
    ''' cannot step back into the previous drawing.
    ''' </summary>
    Private Sub ClearUndoInformation()

        colHistory.Clear()      ' Not technically necessary to free up space here, but if we don't, then object will hog the space until program end
        tslbtnUndo.Enabled = False

    End Sub

    ''' <summary>
    ''' Recomputes every point's X from its stored Duration for a new X scale; the durations hold
    ''' the values and the pixels follow them. With only the start point the list is left as it is.
    ''' In relative mode, the peak markers span the axis from 0 to sinXAxisDuration, and the width
    ''' markers keep their own durations.
    ''' </summary>
    Private Sub ModifyDataPointLocationsAccordingToTimebase()

        Dim objDataPoint As objDataPoint

        If colDataPoints.Count > 1 Then
            For Each objDataPoint In colDataPoints
                objDataPoint.Location.X = ConvertDurationValueToXCanvasLocation(objDataPoint.Duration)
            Next
        End If
        If booDisplayRelative Then
            objRelativeModePeakStartPoint.Location.X = ConvertDurationValueToXCanvasLocation(0)
            objRelativeModePeakEndPoint.Location.X = ConvertDurationValueToXCanvasLocation(sinXAxisDuration)
            objRelativeModeWidthStartPoint.Location.X = ConvertDurationValueToXCanvasLocation(objRelativeModeWidthStartPoint.Duration)
            objRelativeModeWidthEndPoint.Location.X = ConvertDurationValueToXCanvasLocation(objRelativeModeWidthEndPoint.Duration)
        End If

    End Sub

    ''' <summary>
    ''' Y counterpart of the timebase method: pixels are recomputed from each stored Power. In
    ''' relative mode, the width markers span the full height from 0 to sinYAxisPower, while the
    ''' peak markers follow their own powers.
    ''' </summary>
    Private Sub ModifyDataPointLocationsAccordingToYAxisLength()

        Dim objDataPoint As objDataPoint

        If colDataPoints.Count > 1 Then
            For Each objDataPoint In colDataPoints
                objDataPoint.Location.Y = CInt(ConvertPowerValueToYCanvasLocation(objDataPoint.Power))
            Next
        End If
        If booDisplayRelative Then
            objRelativeModePeakStartPoint.Location.Y = CInt(ConvertPowerValueToYCanvasLocation(objRelativeModePeakStartPoint.Power))
            objRelativeModePeakEndPoint.Location.Y = CInt(ConvertPowerValueToYCanvasLocation(objRelativeModePeakEndPoint.Power))
            objRelativeModeWidthStartPoint.Location.Y = CInt(ConvertPowerValueToYCanvasLocation(0))
            objRelativeModeWidthEndPoint.Location.Y = CInt(ConvertPowerValueToYCanvasLocation(sinYAxisPower))
        End If

    End Sub

    ''' <summary>
    ''' Replaces the drawing with a single start point at the plot origin, at the left margin and
    ''' base margin. Its duration and power are converted from those pixels.
    ''' </summary>
    Private Sub StartNewDrawing()

        Dim objDataPoint As objDataPoint

        ' If ProceedWithoutSaving returns True, the method stops and the drawing and undo history
        ' stay as they were.
        If ProceedWithoutSaving() Then Exit Sub
        colDataPoints.Clear()
        ClearUndoInformation()
        objDataPoint = New objDataPoint(New Point(cLeftMargin, picCanvas.Height - cBaseMargin), False, ConvertXCanvasLocationToDurationValue(cLeftMargin), ConvertYCanvasLocationToPowerValue(picCanvas.Height - cBaseMargin), False)
        colDataPoints.Add(objDataPoint)
        ' Nothing is selected and no undo entry is recorded for the new drawing, so undo stays
        ' disabled until the first edit.
        m_intSelectedDataPoint = -1
        picCanvas.Invalidate()

    End Sub

    ''' <summary>
    ''' Writes the drawing to a .fps file that the user picks. The file holds one binary-serialized
    ''' ArrayList: element 0 is the product ID text, and the remaining elements are the points in
    ''' list order. OpenFromLocalStorage reads this same layout.
    ''' </summary>
    Private Sub SaveToLocalStorage()

        Dim objFileSystemObject As Scripting.FileSystemObject
        Dim DialogResult As System.Windows.Forms.DialogResult
        Dim colForFileSave As ArrayList
        Dim objPointForFileSave As objDataPoint
        Dim objDataFileStream As IO.FileStream
        Dim objBinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter

        objFileSystemObject = New Scripting.FileSystemObject
        ' The PulseShapes folder is created when missing, so the dialog can start in it.
        If Not objFileSystemObject.FolderExists(strApplicationFileFolder & "\PulseShapes") Then MkDir(strApplicationFileFolder & "\PulseShapes")
        objFileSystemObject = Nothing

        SaveFileDialog1.Title = FiberViewResource.rs_frmShapeEditor_Save_Pulse_Shape_Data_File
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.InitialDirectory = strApplicationFileFolder & "\PulseShapes"
        SaveFileDialog1.Filter = "Fiber Laser Pulse Shapes (*.fps)|*.fps"
        SaveFileDialog1.OverwritePrompt = True
        DialogResult = SaveFileDialog1.ShowDialog()
        ' Only Cancel exits. In that case nothing is written and the unsaved-changes flag stays
        ' set.
        If DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub

        colForFileSave = New ArrayList
        colForFileSave.Add(txtProductIDVal.Text)
        For Each objPointForFileSave In colDataPoints
            colForFileSave.Add(objPointForFileSave)
        Next

        ' FileMode.Create replaces an existing file of the same name; the dialog has already asked
        ' the user to confirm overwriting.
        objDataFileStream = New IO.FileStream(SaveFileDialog1.FileName, IO.FileMode.Create)
        Try
            objBinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            objBinaryFormatter.Serialize(objDataFileStream, colForFileSave)     'It's possible to serialize and pass a data object, eg, the entire contents of a database, to this format
        Finally
            objDataFileStream.Close()
        End Try
        booFormActionsPending = False

    End Sub

    ''' <summary>
    ''' Loads a file in the layout SaveToLocalStorage writes and makes it the current drawing, with
    ''' no point selected and an empty undo history.
    ''' </summary>
    Private Sub OpenFromLocalStorage()

        Dim objFileSystemObject As Scripting.FileSystemObject
        Dim DialogResult As System.Windows.Forms.DialogResult
        Dim objObjectForFileTransfer As Object
        Dim objCollectionSideFromFile As ArrayList
        Dim objBinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim objPointFromFile As objDataPoint

        objFileSystemObject = New Scripting.FileSystemObject
        ' The folder is created before the unsaved-changes check, so it can appear even when the
        ' user then abandons the open.
        If Not objFileSystemObject.FolderExists(strApplicationFileFolder & "\PulseShapes") Then MkDir(strApplicationFileFolder & "\PulseShapes")
        objFileSystemObject = Nothing

        If ProceedWithoutSaving() Then Exit Sub

        OpenFileDialog1.Title = FiberViewResource.rs_frmShapeEditor_Open_Pulse_Shape_Data_File
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.InitialDirectory = strApplicationFileFolder & "\PulseShapes"
        OpenFileDialog1.Filter = "Fiber Laser Pulse Shapes (*.fps)|*.fps"
        DialogResult = OpenFileDialog1.ShowDialog()
        If DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' The stream is held in an Object variable, so the close call below is resolved at run
        ' time.
        objObjectForFileTransfer = New IO.FileStream(OpenFileDialog1.FileName, IO.FileMode.Open)
        Try
            objBinaryFormatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            ' The whole file is read before the current drawing is touched. If Deserialize throws,
            ' the stream is closed and the existing points and history stay intact.
            objCollectionSideFromFile = objBinaryFormatter.Deserialize(objObjectForFileTransfer)
        Finally
            objObjectForFileTransfer.close()
        End Try

        colDataPoints.Clear()
        m_intSelectedDataPoint = -1
        ClearUndoInformation()

        ' A leading string is taken as the product ID and removed, so only points remain. A list
        ' without one gets the unnamed text, and all of its elements are read as points.
        If TypeOf objCollectionSideFromFile(0) Is String Then
            txtProductIDVal.Text = objCollectionSideFromFile(0)
            objCollectionSideFromFile.RemoveAt(0)
        Else
            txtProductIDVal.Text = FiberViewResource.rs_frmShapeEditor_labEditingVal_T_Unnamed
        End If

        ' Each remaining element is converted to objDataPoint. An element of another type raises
        ' an exception here, after the old drawing has already been cleared.
        For Each objPointFromFile In objCollectionSideFromFile
            colDataPoints.Add(objPointFromFile)
        Next
        ' booFormActionsPending is left unchanged by the load.
        picCanvas.Invalidate()
        labEditing.Text = FiberViewResource.rs_frmShapeEditor_Editing__Local_File___
        ' The label shows the file name without its folder or extension.
        labEditingVal.Text = System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName).ToString

    End Sub

End Class
