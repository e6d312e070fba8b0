' Drives the shape editor's toolbar, menus, timers and drawing canvas. Toolbar and menu items
' mostly forward to shared editor routines, so most actions have two or three entry points with
' the same effect. Insert commands only arm a one-shot insertion mode, which the next left click
' on the canvas consumes. The canvas repaints from colDataPoints, and mouse drags and the duration
' and power spin boxes all edit that same collection, keeping each point's pixel Location and its
' Duration and Power in step through the canvas conversion routines. One timer-driven state
' machine fetches one library shape from the laser and shows its preview, while another timer
' polls library space and refreshes counts and button states.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Timers
Imports System.Threading
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Globalization.CultureInfo
Imports System.Collections.Generic

Imports PRIRIVIK
Imports FLCONST2
Imports clsLaserData
Imports FiberView.modLaserDefs
Imports FiberView.clsiGearGrid
Imports CncIComm

Partial Public Class frmShapeEditor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts ticks of tmrDisplayLibraryShapeSummary while a load is in progress; it doubles as the
    ''' progress bar position and is reset to 0 on both success and timeout.
    ''' </summary>
    Dim intLoadTickCount As Integer 'Local counter used with pbLoad
    ''' <summary>
    ''' Holds the datLastUpdated stamp taken just before the read command is sent, so the wait state
    ''' can tell fresh data from the copy already held.
    ''' </summary>
    Dim datLibraryShapeUpdatedBefore As Date 'Local copy of library shape date before update command
    ''' <summary>
    ''' Runs one step per tick of a three-state load: InitialState sends the read, WaitState polls
    ''' until the shape's timestamp moves past the saved one, and LastState shows the preview and
    ''' stops the timer. The state returns to InitialState on both success and timeout, so
    ''' re-enabling the timer starts a new load for bytLibraryShapeRequiredForPreview.
    ''' </summary>
    Private Sub tmrDisplayLibraryShapeSummary_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDisplayLibraryShapeSummary.Tick
        'Displays data read from Library Shape until valid data ready
        Dim intTimeOutTicks As Integer = 30
        Dim datCurrent As Date  'Local copy of library shape date for comparison


        'Add a global time out to prevent infinite loop
        If eLibraryShapeLoadState <> LibraryShapeLoadStates.LastState Then
            intLoadTickCount = intLoadTickCount + 1
            If intLoadTickCount > intTimeOutTicks Then 'Total timeout duration
                pbLoad.Position = pbLoad.PositionMax
                intLoadTickCount = 0
                eLibraryShapeLoadState = LibraryShapeLoadStates.InitialState
                tmrDisplayLibraryShapeSummary.Enabled = False
                pbLoad.Visible = False
                MessageBox.Show(My.Resources.FiberViewResource.rs_frmShapeEditor_Failed_to_read_library_shape_data_before_timeout_, My.Resources.FiberViewResource.rs_frmShapeEditor_Failed_to_Read_Data, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ' Leaving here skips the Select, so no further read is sent once the timeout has
                ' fired.
                Exit Sub
            Else
                pbLoad.Position = intLoadTickCount
            End If
        End If

        Select Case eLibraryShapeLoadState
            Case LibraryShapeLoadStates.InitialState
                pbLoad.Visible = True
                pbLoad.PositionMax = intTimeOutTicks
                pbLoad.Text = My.Resources.FiberViewResource.rs_frmShapeEditor_pbLoad_T_Loading_Data
                ' The stamp must be captured before the command is issued; taken afterwards, a
                ' fast reply could already be in it and the wait state would never see a change.
                datLibraryShapeUpdatedBefore = frmStart.LaserServerConnection.LaserData.clsLibraryShape(bytLibraryShapeRequiredForPreview).datLastUpdated
                ' The read command carries the shape number as text after a comma.
                frmStart.ExecuteSingleCommunicationsTask("ReadLibraryShape," & bytLibraryShapeRequiredForPreview.ToString)
                eLibraryShapeLoadState = LibraryShapeLoadStates.WaitState
            Case LibraryShapeLoadStates.WaitState

                ' Status is polled first so that datLastUpdated below reflects any reply that has
                ' arrived since the last tick.
                frmStart.ReadLibraryShapeStatus(bytLibraryShapeRequiredForPreview)

                datCurrent = frmStart.LaserServerConnection.LaserData.clsLibraryShape(bytLibraryShapeRequiredForPreview).datLastUpdated
                ' Only a later timestamp, measured in whole seconds, counts as new data.
                If DateDiff(DateInterval.Second, datLibraryShapeUpdatedBefore, datCurrent) > 0 Then
                    pbLoad.Position = pbLoad.PositionMax
                    ' The preview is not shown here; the next tick takes the LastState branch, so
                    ' the display lags the data by one timer interval.
                    eLibraryShapeLoadState = LibraryShapeLoadStates.LastState
                Else
                    ' Each unchanged poll sends the read again, so one command can go out per tick
                    ' until the stamp moves or the timeout hits.
                    frmStart.ExecuteSingleCommunicationsTask("ReadLibraryShape," & bytLibraryShapeRequiredForPreview.ToString)
                End If
            Case LibraryShapeLoadStates.LastState
                intLoadTickCount = 0
                eLibraryShapeLoadState = LibraryShapeLoadStates.InitialState
                ShowLibraryShapePreview(bytLibraryShapeRequiredForPreview)
                tmrDisplayLibraryShapeSummary.Enabled = False
                pbLoad.Visible = False
        End Select
    End Sub


    ''' <summary>
    ''' Fires once: both summaries are drawn from whatever data communications have delivered so
    ''' far, then the timer disables itself.
    ''' </summary>
    Private Sub tmrWaitForCommunications_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrWaitForCommunications.Tick
        DisplayLibraryShapeSummaryData()
        DisplayParameterSetSummaryData()
        tmrWaitForCommunications.Enabled = False
    End Sub

    ''' <summary>
    ''' Polls library status on every tick and refreshes the free-space bar, the point count and the
    ''' delete-shape commands.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick
        Dim intPercentageAlarmSetting1 As Integer = 95
        Dim intPercentageAlarmSetting2 As Integer = 90

        'Read latest status
        frmStart.ExecuteSingleCommunicationsTask("ReadShapeLibraryStatus")

        'Display current space available in Library 
        intLibraryShapeSegmentsRemaining = frmStart.LaserServerConnection.LaserData.intNumberOfFreeLibraryShapeSegments
        Dim sngPercent As Single
        ' The free segment count is taken as a share of 1000 segments; for example 80 free gives
        ' 8.00 %, so 92 % is in use and the bar turns yellow, while 30 free gives 3.00 % and turns
        ' it red.
        sngPercent = CSng(intLibraryShapeSegmentsRemaining / 1000 * 100)
        pbSegmentUsage.Text = sngPercent.ToString("N2") & " %"
        ' CInt rounds the percentage for the bar, so 8.50 % becomes position 8 under banker's
        ' rounding while the label still shows both decimals.
        pbSegmentUsage.Position = CInt(sngPercent)
        ' The colour is chosen from the share in use, 100 less the unrounded value shown in the
        ' label, not from the rounded bar position.
        If 100 - sngPercent > intPercentageAlarmSetting1 Then
            pbSegmentUsage.ColorBarCenter = System.Drawing.Color.Red
            pbSegmentUsage.ColorBarBorder = System.Drawing.Color.Red
        ElseIf 100 - sngPercent > intPercentageAlarmSetting2 Then
            pbSegmentUsage.ColorBarCenter = System.Drawing.Color.Yellow
            pbSegmentUsage.ColorBarBorder = System.Drawing.Color.Yellow
        Else
            pbSegmentUsage.ColorBarCenter = System.Drawing.Color.Green
            pbSegmentUsage.ColorBarBorder = System.Drawing.Color.Green
        End If

        'Update point count label
        labPointCountVal.Text = (colDataPoints.Count - 1).ToString

        'Update toolstrip Delete Laser Shape button status
        If labEditing.Text = My.Resources.FiberViewResource.rs_frmShapeEditor_Editing__Laser_File___ And colDataPoints.Count > 1 Then
            tslbtnDeleteLaserShape.Enabled = True
            mslFile_DeleteLaserShape.Enabled = True
        Else
            tslbtnDeleteLaserShape.Enabled = False
            mslFile_DeleteLaserShape.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Ends the suspension of library shape data display; the handler does not disable its timer,
    ''' so it sets the flag to False on each tick while the timer runs.
    ''' </summary>
    Private Sub tmrLibraryShapeDataDisplaySuspend_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrLibraryShapeDataDisplaySuspend.Tick
        booSuspendLibraryShapeDataDisplay = False
    End Sub

    ''' <summary>
    ''' These context-menu insert handlers, like their toolbar and menu twins below, arm an
    ''' insertion mode only in FreeHand graphs; in other graph types the choice is ignored and
    ''' canvas clicks keep selecting and dragging points.
    ''' </summary>
    Private Sub ContextMenuInsertPoint(ByVal sender As Object, ByVal e As System.EventArgs)
        If eGraphType = GraphTypes.FreeHand Then eInsertionObject = InsertionObjects.Point
    End Sub
    Private Sub ContextMenuInsertPulse(ByVal sender As Object, ByVal e As System.EventArgs)
        If eGraphType = GraphTypes.FreeHand Then eInsertionObject = InsertionObjects.Pulse
    End Sub
    Private Sub ContextMenuInsertRamp(ByVal sender As Object, ByVal e As System.EventArgs)
        If eGraphType = GraphTypes.FreeHand Then eInsertionObject = InsertionObjects.Ramp
    End Sub
    Private Sub ContextMenuInsertLevel(ByVal sender As Object, ByVal e As System.EventArgs)
        If eGraphType = GraphTypes.FreeHand Then eInsertionObject = InsertionObjects.Level
    End Sub
    Private Sub tslbtnInsertObjectType_Point_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslsbtnInsertObjectType_Point.Click
        If eGraphType = GraphTypes.FreeHand Then eInsertionObject = InsertionObjects.Point
    End Sub

    Private Sub tslbtnInsertObjectType_Pulse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslsbtnInsertObjectType_Pulse.Click
        If eGraphType = GraphTypes.FreeHand Then eInsertionObject = InsertionObjects.Pulse
    End Sub

    Private Sub tslbtnInsertObjectType_Ramp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslsbtnInsertObjectType_Ramp.Click
        If eGraphType = GraphTypes.FreeHand Then eInsertionObject = InsertionObjects.Ramp
    End Sub
    Private Sub tslbtnInsertObjectType_Level_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslsbtnInsertObjectType_Level.Click
        If eGraphType = GraphTypes.FreeHand Then eInsertionObject = InsertionObjects.Level
    End Sub


    ''' <summary>
    ''' The zoom buttons and the matching View menu items call the same four zoom routines.
    ''' </summary>
    Private Sub tslbtnZoomInX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnZoomInX.Click
        ZoomXPlus()
    End Sub

    Private Sub tslbtnZoomOutX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnZoomOutX.Click
        ZoomXMinus()
    End Sub

    Private Sub tslbtnZoomInY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnZoomInY.Click
        ZoomYPlus()
    End Sub
    Private Sub tslbtnZoomOutY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnZoomOutY.Click
        ZoomYMinus()
    End Sub

    ''' <summary>
    ''' Starting a new drawing also relabels the editor as an unnamed local file; tmrUpdateDisplay
    ''' reads that label, so laser shape deletion is switched off on its next tick.
    ''' </summary>
    Private Sub tslbtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnNew.Click
        StartNewDrawing()
        labEditing.Text = My.Resources.FiberViewResource.rs_frmShapeEditor_Editing__Local_File___
        labEditingVal.Text = My.Resources.FiberViewResource.rs_frmShapeEditor_Unnamed
    End Sub

    Private Sub tslbtnSaveToLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSaveToLocal.Click
        SaveToLocalStorage()
    End Sub
    ''' <summary>
    ''' The open and save buttons mirror the File menu entries and call the same routines.
    ''' </summary>
    Private Sub tslbtnOpenFromLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnOpenFromLocal.Click
        OpenFromLocalStorage()
    End Sub
    Private Sub tslbtnOpenFromLaser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnOpenFromLaser.Click
        OpenFromLaserStorage()
    End Sub
    Private Sub tslbtnSaveToLaser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSaveToLaser.Click
        SaveToLaserStorage()
    End Sub
    Private Sub tslbtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnUndo.Click
        UndoLastAction()
    End Sub

    ''' <summary>
    ''' Deletes the library shape whose number is held in bytRequiredLibraryShapeNumber, the same
    ''' target the File menu entry uses.
    ''' </summary>
    Private Sub tslbtnDeleteLaserShape_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnDeleteLaserShape.Click
        DeleteLaserShape(bytRequiredLibraryShapeNumber)
    End Sub
    ''' <summary>
    ''' Same steps as the toolbar New button, so both paths leave the labels identical.
    ''' </summary>
    Private Sub mslNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslFile_New.Click
        StartNewDrawing()
        labEditing.Text = My.Resources.FiberViewResource.rs_frmShapeEditor_Editing__Local_File___
        labEditingVal.Text = My.Resources.FiberViewResource.rs_frmShapeEditor_Unnamed
    End Sub
    Private Sub mslOpenFromLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslFile_Open_FromLocal.Click
        OpenFromLocalStorage()
    End Sub

    Private Sub mslOpenFromLaser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslFile_Open_FromLaser.Click
        OpenFromLaserStorage()
    End Sub
    Private Sub mslSaveToLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslFile_Save_ToLocal.Click
        SaveToLocalStorage()
    End Sub
    Private Sub mslSaveToLaser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslFile_Save_ToLaser.Click
        SaveToLaserStorage()
    End Sub
    Private Sub mslUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslEdit_Undo.Click
        UndoLastAction()
    End Sub


    ''' <summary>
    ''' Passes its own sender and arguments through, so the delete routines see the menu item as
    ''' their sender.
    ''' </summary>
    Private Sub mslDeleteSelectedPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslEdit_DeleteSelectedPoint.Click
        DeleteSelectedDataPoint(sender, e)
    End Sub
    Private Sub mslDeleteAllPoints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslEdit_DeleteAllPoints.Click
        DeleteAllDataPoints(sender, e)
    End Sub

    Private Sub mslEdit_Insert_Point_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslEdit_Insert_Point.Click
        If eGraphType = GraphTypes.FreeHand Then eInsertionObject = InsertionObjects.Point
    End Sub
    Private Sub mslEdit_Insert_Pulse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslEdit_Insert_Pulse.Click
        If eGraphType = GraphTypes.FreeHand Then eInsertionObject = InsertionObjects.Pulse
    End Sub

    Private Sub mslEdit_Insert_Ramp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslEdit_Insert_Ramp.Click
        If eGraphType = GraphTypes.FreeHand Then eInsertionObject = InsertionObjects.Ramp
    End Sub
    Private Sub mslEdit_Insert_Level_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslEdit_Insert_Level.Click
        If eGraphType = GraphTypes.FreeHand Then eInsertionObject = InsertionObjects.Level
    End Sub

    Private Sub mslView_ZoomXPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslView_ZoomXPlus.Click
        ZoomXPlus()
    End Sub

    Private Sub mslView_ZoomXMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslView_ZoomXMinus.Click
        ZoomXMinus()
    End Sub
    Private Sub mslView_ZoomYPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslView_ZoomYPlus.Click
        ZoomYPlus()
    End Sub
    Private Sub mslView_ZoomYMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslView_ZoomYMinus.Click
        ZoomYMinus()
    End Sub

    Private Sub mslFile_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mslFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub mslFile_DeleteLaserShape_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslFile_DeleteLaserShape.Click
        DeleteLaserShape(bytRequiredLibraryShapeNumber)
    End Sub

    ''' <summary>
    ''' Builds the whole picture in an off-screen bitmap and copies it to the control in one call,
    ''' then disposes the pens, fonts, graphics and bitmap it made. Drawing order matters: grid and
    ''' axes, filled area, point markers, shape line, relative-mode guides, and last the margin
    ''' cover that hides anything drawn beyond the plot's top and right edges.
    ''' </summary>
    Private Sub picCanvas_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picCanvas.Paint
        ' A new bitmap is made on each paint at the current client size.
        Dim myPaintBitmap As New Bitmap(picCanvas.ClientSize.Width, picCanvas.ClientSize.Height)

        Dim myPaintGraphics As Graphics = Graphics.FromImage(myPaintBitmap)
        Dim myGraphPen As New Pen(Color.Green, 2)
        Dim myAxisPen As New Pen(Color.Black, 1)
        Dim myGridPen As New Pen(Color.WhiteSmoke, 1)
        myGridPen.DashStyle = Drawing2D.DashStyle.Dash
        Dim myAxisHighlightDashedPen As New Pen(Color.Red, 1)
        myAxisHighlightDashedPen.DashStyle = Drawing2D.DashStyle.Dash
        Dim myRelativeModePen As New Pen(Color.Black, 1)
        Dim myCanvasColor As Color
        Dim myGraphTopGradientColour As Color = Color.White
        Dim myGraphBottomGradientColour As Color = Color.Green
        Dim i As Integer = 1
        Dim n As Integer = 10
        Dim m As Integer = 10
        Dim txtMarkerLen As Integer = 5
        ' Must run first, because it sets intXAxisLength, intYAxisLength and the axis scales that
        ' every coordinate below depends on.
        CalculateAxisLengthsAndScaling()

        Dim arrPoints() As Point
        Dim objData As objDataPoint

        'Draw vertical axis------------------------------------------------------------------------------------------------------------
        Dim pntVertBaseLeft As New Point(cLeftMargin, picCanvas.Height - cBaseMargin)
        Dim pntVertBaseRight As New Point(cLeftMargin, cTopMargin)
        myPaintGraphics.DrawLine(myAxisPen, pntVertBaseLeft, pntVertBaseRight)
        ' The division yields a Double that is rounded into the Integer, so a 305 pixel axis gives
        ' 30 pixels per step (30.5 rounds to even).
        Dim intSegmentSize As Integer = intYAxisLength / n 'Length between each marker line
        'Draw first segment
        Dim pntTxtMarkerLeft As New Point(cLeftMargin - txtMarkerLen, pntVertBaseLeft.Y - intSegmentSize)
        Dim pntTxtMarkerRight As New Point(cLeftMargin, pntVertBaseLeft.Y - intSegmentSize)

        'Setup Font
        Dim fntVerticalLabels As New Font("Arial", 8, FontStyle.Regular Or FontStyle.Regular)
        ' n is fixed at 10, so ten markers are drawn, each labelled with its fraction of
        ' sinYAxisPower; with sinYAxisPower at 100 the labels read 10.0 up to 100.0.
        For i = 1 To n
            'Write the corresponding marker line
            myPaintGraphics.DrawLine(myAxisPen, pntTxtMarkerLeft, pntTxtMarkerRight)
            'Write the corresponding text marker
            Dim strMarkerText As String = (sinYAxisPower * (i / n)).ToString("N1")

            myPaintGraphics.SmoothingMode = SmoothingMode.HighQuality
            myPaintGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
            myPaintGraphics.CompositingQuality = CompositingQuality.HighQuality
            ' Labels start at x = 2 inside the left margin and are raised by the marker length so
            ' the text sits level with its tick.
            myPaintGraphics.DrawString(strMarkerText, fntVerticalLabels, System.Drawing.Brushes.Black, 2, pntTxtMarkerLeft.Y - txtMarkerLen)

            'Draw corresponding grid line
            myPaintGraphics.DrawLine(myGridPen, pntTxtMarkerRight.X, pntTxtMarkerRight.Y, cLeftMargin + intXAxisLength, pntTxtMarkerRight.Y)
            pntTxtMarkerLeft.Y = pntTxtMarkerLeft.Y - intSegmentSize
            pntTxtMarkerRight.Y = pntTxtMarkerRight.Y - intSegmentSize
        Next i

        'Draw horizontal axis and markers----------------------------------------------------------------------------------------
        Dim pntHorizBaseLeft As New Point(cLeftMargin, picCanvas.Height - cBaseMargin)
        Dim pntHorizBaseRight As New Point(picCanvas.Width - cRightMargin, picCanvas.Height - cBaseMargin)
        myPaintGraphics.DrawLine(myAxisPen, pntHorizBaseLeft, pntHorizBaseRight)

        'Draw first segment
        intSegmentSize = intXAxisLength / n 'Length between each marker line
        ' The first tick is one segment right of the origin, so no label is drawn at zero
        ' duration.
        Dim pntTxtMarkerTop As New Point(cLeftMargin + intSegmentSize, pntHorizBaseLeft.Y)
        Dim pntTxtMarkerBottom As New Point(cLeftMargin + intSegmentSize, pntHorizBaseLeft.Y + txtMarkerLen)

        'Draw the rest of the Lines
        Dim fntHorizontalLabels As New Font("Arial", 8, FontStyle.Regular Or FontStyle.Regular)

        ' m is also 10; labels show sinXAxisDuration times i/m with no decimals, so a duration of
        ' 2000 gives 200 up to 2000 in steps of 200.
        For i = 1 To m
            'Draw Marker Line
            myPaintGraphics.DrawLine(myAxisPen, pntTxtMarkerTop, pntTxtMarkerBottom)
            'Write the corresponding text marker
            Dim strMarkerText As String = (sinXAxisDuration * (i / m)).ToString("N0")
            'use drawing objects to find the width of the marker's string
            Dim objGraphicsDrawer As Graphics = CreateGraphics()
            ' The text width comes from a Graphics of the form, created and disposed per label,
            ' and is used to centre each label under its tick.
            Dim iTextLength As Integer = objGraphicsDrawer.MeasureString(strMarkerText, fntHorizontalLabels).Width
            objGraphicsDrawer.Dispose()
            'x value = line start - 1/2 marker length
            'y value = base of canvas
            myPaintGraphics.DrawString(strMarkerText, fntHorizontalLabels, System.Drawing.Brushes.Black, (pntTxtMarkerTop.X - iTextLength / 2), (pntTxtMarkerBottom.Y))
            'Draw corresponding grid line
            myPaintGraphics.DrawLine(myGridPen, pntTxtMarkerTop.X, pntTxtMarkerTop.Y, pntTxtMarkerTop.X, cTopMargin)
            pntTxtMarkerTop.X = pntTxtMarkerTop.X + intSegmentSize
            pntTxtMarkerBottom.X = pntTxtMarkerBottom.X + intSegmentSize
        Next i

        'Sketch gradients for data points the shape under the shape drawing from graph bottom to top
        Dim recBackGround As New Rectangle(cLeftMargin, cTopMargin, intXAxisLength, intYAxisLength)
        ' A fill needs more than two points; with fewer, the area under the shape is left
        ' unpainted.
        If colDataPoints.Count > 2 Then
            'Create an extra point to allow the background shape to be filled if there are enough points
            Dim intOffset As Integer = 0 'For free drawing graphs with only one curve

            ' FreeHand gets Count+1 slots, the first being the bottom-left corner of the plot, and
            ' the polygon closes from the last data point straight back to it. Other graph types
            ' get Count+2 slots, adding the bottom-right corner at the end so the area closes
            ' along the base line; with 4 points that is 5 and 6 slots.
            If eGraphType = GraphTypes.FreeHand Then
                ReDim arrPoints(colDataPoints.Count)
                arrPoints(0) = New Point(cLeftMargin + 1, picCanvas.Height - cBaseMargin)

                intOffset = intOffset + 1
            Else
                ReDim arrPoints(colDataPoints.Count + 1)
                arrPoints(0) = New Point(cLeftMargin + 1, picCanvas.Height - cBaseMargin)
                arrPoints(colDataPoints.Count + 1) = New Point(picCanvas.Width - cRightMargin, picCanvas.Height - cBaseMargin)

                intOffset = intOffset + 1
            End If
            ' Data points are copied in collection order after the corner slot, so intOffset
            ' starts at 1 for both layouts.
            For Each objData In colDataPoints
                'Next data points
                arrPoints(intOffset) = objData.Location
                intOffset = intOffset + 1
            Next
            'Define background shape with a vertical gradient
            Dim gbGradientGreen As New LinearGradientBrush(recBackGround, myGraphBottomGradientColour, myGraphTopGradientColour, _
             LinearGradientMode.Vertical)
            ' The brush spans the whole plot rectangle, so the gradient depends on the plot size
            ' and not on the height of the shape.
            myPaintGraphics.FillPolygon(gbGradientGreen, arrPoints)
            gbGradientGreen.Dispose()
        End If

        'Draw data points and the connecting line
        'Draw data point rectangle markers--------------------------------------------------------------------------------------
        'Setup dimension arrays from collection data
        Dim arrDataPoints(colDataPoints.Count - 1) As Point
        ' All three arrays get one slot per point; each marker array fills only as many slots as
        ' there are moveable points of its kind, and the remaining slots keep default zero-size
        ' rectangles.
        Dim arrDrawingRectangles(colDataPoints.Count - 1) As Rectangle
        Dim arrSelectedDrawingRectangles(colDataPoints.Count - 1) As Rectangle
        Dim intArrPointsOffset As Integer = 0 'Offset for arrDataPoints array
        Dim intUnSelectedDrawingRectOffset As Integer = 0 'Offset for arrDrawingRectangles array
        Dim intSelectedDrawingRectOffset As Integer = 0 'Offset for arrSelectedDrawingRectangles array
        'Read collection list data points into dimension arrays
        For Each objData In colDataPoints
            arrDataPoints(intArrPointsOffset) = objData.Location
            intArrPointsOffset += 1

            ' Points that are not Moveable get no marker but still join the line; moveable ones
            ' get a 6 by 6 square centred on the point, white when unselected and green when
            ' selected.
            If objData.Moveable And Not objData.Selected Then
                'Create a rectangle
                arrDrawingRectangles(intUnSelectedDrawingRectOffset).X = objData.Location.X - 3
                arrDrawingRectangles(intUnSelectedDrawingRectOffset).Y = objData.Location.Y - 3
                arrDrawingRectangles(intUnSelectedDrawingRectOffset).Width = 6
                arrDrawingRectangles(intUnSelectedDrawingRectOffset).Height = 6
                intUnSelectedDrawingRectOffset += 1
            ElseIf objData.Moveable And objData.Selected Then
                'Create a rectangle
                arrSelectedDrawingRectangles(intSelectedDrawingRectOffset).X = objData.Location.X - 3
                arrSelectedDrawingRectangles(intSelectedDrawingRectOffset).Y = objData.Location.Y - 3
                arrSelectedDrawingRectangles(intSelectedDrawingRectOffset).Width = 6
                arrSelectedDrawingRectangles(intSelectedDrawingRectOffset).Height = 6
                intSelectedDrawingRectOffset += 1
            End If
        Next
        'draw markers
        If colDataPoints.Count > 0 Then
            ' When colDataPoints is empty the arrays have no elements, and the rectangle calls are
            ' skipped.
            myPaintGraphics.FillRectangles(Brushes.White, arrDrawingRectangles)
            myPaintGraphics.DrawRectangles(myRelativeModePen, arrDrawingRectangles)
            myPaintGraphics.FillRectangles(Brushes.Green, arrSelectedDrawingRectangles)
            myPaintGraphics.DrawRectangles(myRelativeModePen, arrSelectedDrawingRectangles)
        End If

        'Draw arrDataPoint lines
        'draw the actual shape
        If colDataPoints.Count > 1 Then myPaintGraphics.DrawLines(myGraphPen, arrDataPoints)

        'Add line in Relative mode
        If booDisplayRelative Then
            ' The four relative-mode points are read only when booDisplayRelative is set, and are
            ' drawn as red dashed lines over the shape.
            myPaintGraphics.DrawLine(myAxisHighlightDashedPen, objRelativeModePeakStartPoint.Location, objRelativeModePeakEndPoint.Location)
            myPaintGraphics.DrawLine(myAxisHighlightDashedPen, objRelativeModeWidthStartPoint.Location, objRelativeModeWidthEndPoint.Location)
        End If

        'Now paint the area round the picCanvasBox so that shape does not overlap the visible margins-----------------------------------
        Dim arrClearPolygon(5) As Point 'Setup new array
        'Points : 1 top left - top - top right - bottom right - bottom right(off screen) - bottom left(off screen)
        'Define complete picCanvas polygon
        arrClearPolygon(0) = New Point(cLeftMargin + 1, 0)
        arrClearPolygon(1) = New Point(cLeftMargin + 1, cTopMargin + 1)
        arrClearPolygon(2) = New Point(picCanvas.Width - cRightMargin + 1, cTopMargin + 1)
        arrClearPolygon(3) = New Point(picCanvas.Width - cRightMargin + 1, picCanvas.Height - cBaseMargin)
        arrClearPolygon(4) = New Point(picCanvas.Width, picCanvas.Height - cBaseMargin)
        arrClearPolygon(5) = New Point(picCanvas.Width, 0)
        ' Painting in the canvas colour hides any fill or line that strays into the top or right
        ' margin; the left and bottom margins are not covered, which keeps the axis labels
        ' visible.
        myCanvasColor = picCanvas.BackColor
        Using brCanvas As New System.Drawing.SolidBrush(myCanvasColor)
            myPaintGraphics.FillPolygon(brCanvas, arrClearPolygon)
        End Using
        ' Drawn unscaled at the origin, the bitmap matches the client size it was created with.
        e.Graphics.DrawImageUnscaled(myPaintBitmap, 0, 0)

        myAxisPen.Dispose()
        myGraphPen.Dispose()
        myGridPen.Dispose()
        myAxisHighlightDashedPen.Dispose()
        myRelativeModePen.Dispose()
        myPaintGraphics.Dispose()
        myPaintBitmap.Dispose()
        fntVerticalLabels.Dispose()
        fntHorizontalLabels.Dispose()
    End Sub

    ''' <summary>
    ''' A left click either picks a point for dragging or, when an insertion mode is armed, inserts
    ''' one object at the click and disarms the mode; the canvas is repainted for any button.
    ''' </summary>
    Private Sub picCanvas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCanvas.MouseDown
        Dim sngX As Single = 0
        Dim sngY As Single = 0
        Dim objData As objDataPoint
        ' Counts from 1, and the value found is used to index colDataPoints in the move, up and
        ' spin-box handlers.
        Dim intIndexCount As Integer = 1
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'Check if a new data point is required
            If eInsertionObject = InsertionObjects.None Then
                'Look through all the points to check if a point has been clicked
                For Each objData In colDataPoints
                    If objData.Moveable Then
                        ' A hit means both offsets are under 3 pixels, that is within 2 pixels
                        ' each way; the first moveable point in collection order wins. Points that
                        ' are not moveable are skipped but still advance the counter.
                        If Abs(objData.Location.X - e.X) < 3 And Abs(objData.Location.Y - e.Y) < 3 Then 'Change this resolution (+/-2) if required
                            m_intDraggingHandle = intIndexCount 'Allow the pts to be dragged
                            picCanvas.Cursor = Cursors.SizeAll
                            'Display accompanying information
                            ShowCurrentlySelectedDataPoint(m_intDraggingHandle) 'Display numerical data associated with the point
                            Exit For
                        End If
                    End If
                    intIndexCount += 1 'Increment index counter by one
                Next
            Else
                'Insert a new point
                Select Case eInsertionObject
                    Case InsertionObjects.Point
                        InsertPoint(New Point(e.X, e.Y))
                    Case InsertionObjects.Pulse
                        InsertPulse(New Point(e.X, e.Y))
                    Case InsertionObjects.Ramp
                        InsertRamp(New Point(e.X, e.Y))
                    Case InsertionObjects.Level
                        InsertLevel(New Point(e.X, e.Y))
                End Select
                ' Each armed mode inserts once; the next click selects again unless another insert
                ' command is chosen.
                eInsertionObject = InsertionObjects.None
            End If
        End If
        'Redraw background graph with new graph point dimension 
        picCanvas.Invalidate()

    End Sub

    Private Sub picCanvas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCanvas.MouseMove
        'Move mouse over point to get cursor to move - status bar to display co-ordinates - mouse down to lock on to near point allow drag
        Dim bolMouseOver As Boolean
        Dim objData As objDataPoint
        Dim ptNewPoint As Point
        ' The duration and power readouts change only while the pointer is over the plot area and
        ' otherwise keep their last values. Any exception from the conversions, the validation or
        ' the spin-box updates is swallowed, and the rest of the handler is skipped for that move.
        Try
            'Display duration and power based on mouse positions
            If e.X >= cLeftMargin And e.X <= (cLeftMargin + intXAxisLength) And e.Y >= cTopMargin And e.Y <= (cTopMargin + intYAxisLength) Then
                'Inside graph
                tsllabDuration.Text = ConvertXCanvasLocationToDurationValue(e.X).ToString("N0")
                tsllabPower.Text = ConvertYCanvasLocationToPowerValue(e.Y).ToString("N2") & " %"

            End If
            'Is the mouse being used to drag a point
            If m_intDraggingHandle <> -1 Then
                ' ValidateDragLocation decides the allowed position; Duration and Power are then
                ' derived from the resulting pixels, so the stored values agree with what is
                ' drawn.
                ptNewPoint = ValidateDragLocation(New Point(e.X, e.Y), m_intDraggingHandle)
                'Move points
                'Move it if we've gotten this far, just pass through the Data Point Entry Validation routine if required
                colDataPoints(m_intDraggingHandle).Location = New Point(ptNewPoint.X, ptNewPoint.Y)
                colDataPoints(m_intDraggingHandle).Duration = ConvertXCanvasLocationToDurationValue(colDataPoints(m_intDraggingHandle).Location.X)
                colDataPoints(m_intDraggingHandle).Power = ConvertYCanvasLocationToPowerValue(colDataPoints(m_intDraggingHandle).Location.Y)
                ' The tooltip is hidden while dragging so it does not trail behind a stale
                ' position.
                ToolTip1.Hide(picCanvas)
                picCanvas.Invalidate()
            Else
                'Check if we have a data point
                'Is the mouse over a moveable point marker
                bolMouseOver = False
                ' Unlike MouseDown, the search stops at the first point within 2 pixels even if it
                ' is not moveable, so a fixed point found first leaves the cursor at its default
                ' and shows no tip.
                For Each objData In colDataPoints
                    If Abs(objData.Location.X - e.X) < 3 And Abs(objData.Location.Y - e.Y) < 3 Then 'Change this resolution (+/-2) if required
                        If objData.Moveable Then
                            bolMouseOver = True
                            ToolTip1.Show(ConvertCanvasLocationToPointDataString(objData), picCanvas, New Point(objData.Location.X + 10, objData.Location.Y), 5000) 'Show tip for 5 seconds
                        End If
                        Exit For
                    End If
                Next
                If bolMouseOver = True Then
                    picCanvas.Cursor = Cursors.SizeAll
                Else
                    picCanvas.Cursor = Cursors.Default
                    ToolTip1.Hide(picCanvas)

                End If
            End If
            ' Copying the selected point into the spin boxes raises their ValueChanged handlers
            ' whenever a value differs, which re-validates and repositions the point.
            If m_intSelectedDataPoint <> -1 Then
                nudDuration.Value = colDataPoints(m_intSelectedDataPoint).Duration
                nudPower.Value = colDataPoints(m_intSelectedDataPoint).Power
            End If
        Catch

        End Try
    End Sub


    ''' <summary>
    ''' An undo snapshot is saved only when a drag was in progress, so one drag produces one undo
    ''' step however many moves it had.
    ''' </summary>
    Private Sub picCanvas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCanvas.MouseUp
        If m_intDraggingHandle <> -1 Then
            'Save edited shape to undo state
            SaveUndoInformation()
        End If
        'Stop drag
        picCanvas.Cursor = Cursors.Default
        ' -1 is the no-drag marker that MouseMove and MouseUp test.
        m_intDraggingHandle = -1
    End Sub

    ''' <summary>
    ''' Maps the typed duration to an X pixel, validates that position at the point's current Y, and
    ''' maps the result back, so the spin box ends up holding the allowed duration. Writing
    ''' nudDuration.Value here raises this handler again when the value changed.
    ''' </summary>
    Private Sub nudDuration_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDuration.ValueChanged
        'ValueChanged event also called during control initialisation
        'Prevent use of this event during control initialisation
        If m_intSelectedDataPoint <> -1 Then

            Dim ptNewPoint As Point
            'Drag to change duration only allowed in x direction
            ptNewPoint = ValidateDragLocation(New Point(ConvertDurationValueToXCanvasLocation(nudDuration.Value), colDataPoints(m_intSelectedDataPoint).Location.Y), m_intSelectedDataPoint)
            nudDuration.Value = ConvertXCanvasLocationToDurationValue(ptNewPoint.X)
            colDataPoints(m_intSelectedDataPoint).Duration = nudDuration.Value
            ' Location is rebuilt from the stored value rather than taken from ptNewPoint, so the
            ' pixel position and the duration come from the same number.
            colDataPoints(m_intSelectedDataPoint).Location = New Point(ConvertDurationValueToXCanvasLocation(nudDuration.Value), colDataPoints(m_intSelectedDataPoint).Location.Y)
            picCanvas.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Only power is edited here: X stays put and Y is recomputed from the power that
    ''' ValidatePointDataEntryPosition returns, not from the typed value.
    ''' </summary>
    Private Sub nudPower_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudPower.ValueChanged
        'ValueChanged event also called during control initialisation
        'Prevent use of this event during control initialisation
        If m_intSelectedDataPoint <> -1 Then
            Dim dataPoint As objDataPoint
            Dim ValidationDataPoint As objDataPoint
            dataPoint = colDataPoints(m_intSelectedDataPoint)
            dataPoint.Power = nudPower.Value
            'Validate change
            ValidationDataPoint = (ValidatePointDataEntryPosition(dataPoint, m_intSelectedDataPoint))
            'If OK move point
            colDataPoints(m_intSelectedDataPoint).Power = ValidationDataPoint.Power
            colDataPoints(m_intSelectedDataPoint).Location = New Point(colDataPoints(m_intSelectedDataPoint).Location.X, ConvertPowerValueToYCanvasLocation(ValidationDataPoint.Power))
            picCanvas.Invalidate()
        End If
    End Sub

End Class
