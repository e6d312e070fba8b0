Option Explicit On
Option Compare Binary
Imports LaserRemoting
Imports LaserData
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports FiberView.My.Resources.FiberViewResource

Partial Public Class frmShapeEditor
    Inherits System.Windows.Forms.Form

    Private Sub SaveToLaserStorage()

        Dim dlgTmp As New dlgSelectUserShape
        dlgTmp.Text = rs_frmShapeEditor_Select_User_Shape
        dlgTmp.labMessage.Text = rs_frmShapeEditor_Please_select_Laser_User_Shape_location_to_be_used

        If bytRequiredLibraryShapeNumber >= 10 Then
            ' Only user slots (10 and up) preselect a combo entry. For fixed shapes the dialog
            ' keeps its own default.
            dlgTmp.intRequestedIndex = CInt(bytRequiredLibraryShapeNumber) - 10
        Else
            'Note: no need to change dlgTmp.intRequestedIndex so assumption is that it will remain set to the default value given to it
        End If


        dlgTmp.ShowDialog(Me)
        If dlgTmp.DialogResult = Windows.Forms.DialogResult.OK Then
            bytRequiredLibraryShapeNumber = CType(dlgTmp.cboUserShape.SelectedIndex + 10, Byte)

            'Test to see if this shape is currently in use
            If ThisLibraryShapeIsCurrentlyBeingUsed(bytRequiredLibraryShapeNumber) Then
                If MessageBox.Show(rs_frmShapeEditor_This_library_shape_is_currently_being_used_by_other_parameter_sets_ & Environment.NewLine & rs_frmShapeEditor_The_performance_of_these_parameter_sets_may_be_affected_ & Environment.NewLine & rs_frmShapeEditor_Parameter_limits_may_also_prevent_this_shape_from_being_saved_ & Environment.NewLine & rs_frmShapeEditor_Do_you_want_to_continue_, rs_frmShapeEditor_Shape_Already_In_Use, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            End If

            'Save data into the Laser memory
            clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsSaveName.objActual = Me.txtProductIDVal.Text

            'Link to required library shape stored in in the class module
            frmStart.LaserServerConnection.LaserData.clsLibraryShape(bytRequiredLibraryShapeNumber).ShapeName.varDemand = Me.txtProductIDVal.Text

            'Update the number of segments in array
            If colDataPoints.Count > 1 Then

                ' Declared outside the loop because its final value is used after the loop.
                Dim i As Integer

                ' Point 1 is the fixed start and the last point is handled after the loop. Point i
                ' becomes segment i-1. Durations are cumulative, so each segment length is the
                ' difference from the previous point, clamped to 0 if the points are out of order.
                For i = 2 To colDataPoints.Count - 1
                    clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsPulseShapeSegment(i - 1).SegmentEndPoint.objActual = colDataPoints.Item(i).Power 'Store the power level required at the end of this particular segment
                    If colDataPoints.Item(i).Duration - colDataPoints.Item(i - 1).Duration < 0 Then
                        clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsPulseShapeSegment(i - 1).SegmentDuration.objActual = 0
                    Else
                        clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsPulseShapeSegment(i - 1).SegmentDuration.objActual = colDataPoints.Item(i).Duration - colDataPoints.Item(i - 1).Duration
                    End If

                Next i

                'Update clsLaserParameter object holding this pulseshapes number of segments attribute to reflect the current number of segments
                clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).NumberOfSegments.objActual = colDataPoints.Count - 2

                'Check to see if final user defined datapoint already matches definition of laser pulseshapes' final datapoint
                If colDataPoints.Item(colDataPoints.Count - 1).Duration <> colDataPoints.Item(colDataPoints.Count).Duration Then
                    'If not, add new segment at end of pulseshape definition
                    clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsPulseShapeSegment(i - 1).SegmentEndPoint.objActual = colDataPoints.Item(i).Power 'Store the power level required at the end of this particular segment
                    ' Relies on i equalling colDataPoints.Count once the loop ends, so this writes
                    ' the last point as segment Count-1. Example: points at durations 0, 5 and 12
                    ' give segment 1 = 5, then here segment 2 = 7, and NumberOfSegments goes from
                    ' 1 to 2.
                    If colDataPoints.Item(i).Duration - colDataPoints.Item(i - 1).Duration < 0 Then
                        clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsPulseShapeSegment(i - 1).SegmentDuration.objActual = 0
                    Else
                        clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsPulseShapeSegment(i - 1).SegmentDuration.objActual = colDataPoints.Item(i).Duration - colDataPoints.Item(i - 1).Duration
                    End If

                    clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).NumberOfSegments.objActual += 1
                End If
            Else
                clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).NumberOfSegments.objActual = 0
            End If

            'Write entire pulseshape to laser memory
            frmStart.WriteEntireLibraryShapeStatusToServer(bytRequiredLibraryShapeNumber)
            ' The full definition must be written before SetLibraryShape, and the read-back comes
            ' after the set, so it sees the new definition.
            frmStart.ExecuteSingleCommunicationsTask("SetLibraryShape," & bytRequiredLibraryShapeNumber.ToString)
            frmStart.ExecuteSingleCommunicationsTask("ReadLibraryShape," & bytRequiredLibraryShapeNumber.ToString)

            ' The flag is set before restarting the suspend timer, so the timer's interval is
            ' counted from this save.
            booSuspendLibraryShapeDataDisplay = True
            RestartLibraryShapeDataDisplaySuspendTimer()

            'Update information displayed about the shape being edited
            Me.labEditing.Text = rs_frmShapeEditor_Editing__Laser_File___
            Me.labEditingVal.Text = dlgTmp.cboUserShape.Text

            'Unset the user action flag
            booFormActionsPending = False

            'Update shape summary screen
            Call UpdateShapeSummaryDisplays()
        End If

    End Sub
    Private Sub RestartLibraryShapeDataDisplaySuspendTimer()

        ' Setting Enabled to True on a timer that is already running does not restart its
        ' interval. Toggling it off first makes every call restart the full countdown.
        Me.tmrLibraryShapeDataDisplaySuspend.Enabled = False
        Me.tmrLibraryShapeDataDisplaySuspend.Enabled = True
    End Sub
    Private Sub OpenFromLaserStorage()

        'Exit sub if user refuses to proceed with chosen change 
        If ProceedWithoutSaving() Then Exit Sub

        Dim dlgTmp As New dlgSelectUserShape
        dlgTmp.Text = rs_frmShapeEditor_Select_User_Shape
        dlgTmp.labMessage.Text = rs_frmShapeEditor_Please_select_User_Shape_to_be_loaded_from_Laser
        dlgTmp.ShowDialog(Me)
        If dlgTmp.DialogResult = Windows.Forms.DialogResult.OK Then
            bytRequiredLibraryShapeNumber = CType(dlgTmp.cboUserShape.SelectedIndex + 10, Byte)
            ' The shape points are loaded when this timer fires, not here. Only the labels and the
            ' name below are set immediately.
            tmrLoadLibraryShape.Enabled = True

            Me.labEditing.Text = rs_frmShapeEditor_Editing__Laser_File___
            Me.labEditingVal.Text = dlgTmp.cboUserShape.Text
            ' The name is taken from the copy already held in LaserData.
            Me.txtProductIDVal.Text = frmStart.LaserServerConnection.LaserData.clsLibraryShape(bytRequiredLibraryShapeNumber).ShapeName.varActual.ToString
        End If
    End Sub
    Private Sub UndoLastAction()

        'Clear the current points collection
        colDataPoints.Clear()

        'Clear the point selected flag
        m_intSelectedDataPoint = -1

        'Deserialize top point information, store it and then pop it off history stack
        Dim objSerializor As New BinaryFormatter
        ' The collection is one-based and its top entry is the current state. That entry is
        ' removed and the one beneath it is restored. Undo is disabled at Count = 1, so the base
        ' entry is never removed.
        colHistory.Remove(colHistory.Count)
        Try

            ' If this fails, the exception is swallowed and colDataPoints stays empty.
            Dim arrPreviousPoints As ArrayList = CType(DeserializeBinary(CType(colHistory.Item(colHistory.Count), MemoryStream)), ArrayList)
            For Each objDataPoint As objDataPoint In arrPreviousPoints
                ' Nothing for key, before and after appends in stored order.
                colDataPoints.Add(objDataPoint, Nothing, Nothing, Nothing)
            Next objDataPoint
        Catch
        End Try

        'Disable further undo attempts if there is nothing left in the histore collection
        If colHistory.Count = 1 Then tslbtnUndo.Enabled = False

        'Refresh the main canvas
        picCanvas.Invalidate()
    End Sub

    Private Sub DeleteSelectedDataPoint(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Remove selected point from collection
        If m_intSelectedDataPoint <> -1 And m_intSelectedDataPoint <> 1 And m_intSelectedDataPoint <> colDataPoints.Count Then

            colDataPoints.Remove(m_intSelectedDataPoint)

            'Ensure no data points are selected
            m_intSelectedDataPoint = -1

            'Save ucurrent state so that undo is possible
            SaveUndoInformation()

            'Refresh the main canvas
            picCanvas.Invalidate()

        End If

    End Sub

    ''' <summary>
    ''' With one point or none, nothing is cleared and no undo entry is saved.
    ''' </summary>
    Private Sub DeleteAllDataPoints(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Check to see if there are at least two points; start and end
        If colDataPoints.Count > 1 Then

            'Clear the current points collection
            colDataPoints.Clear()

            'Clear the point selected flag
            m_intSelectedDataPoint = -1

            'Add current starting point to the collection
            Dim objDataPoint As New objDataPoint( _
            New Point(cLeftMargin, picCanvas.Height - cBaseMargin), _
            False, ConvertXCanvasLocationToDurationValue(cLeftMargin), _
            ConvertYCanvasLocationToPowerValue(picCanvas.Height - cBaseMargin), False)
            ' Only the start point at the canvas origin (left margin, bottom margin) remains after
            ' clearing.
            colDataPoints.Add(objDataPoint, Nothing, Nothing, Nothing)

            'Save current state so that undo is possible
            SaveUndoInformation()

            'Refresh the main canvas
            picCanvas.Invalidate()

        End If

    End Sub

    ''' <summary>
    ''' StartNewDrawing runs before the copy below, so the points written into the deleted slot are
    ''' those of the new drawing, not the shape that was being edited.
    ''' </summary>
    Private Sub DeleteLaserShape(ByVal bytShapeToBeDeleted As Byte)

        'Test to see if this shape is currently in use
        If ThisLibraryShapeIsCurrentlyBeingUsed(bytShapeToBeDeleted) Then
            If MessageBox.Show(rs_frmShapeEditor_This_library_shape_is_currently_being_used_by_other_parameter_sets_ & Environment.NewLine & rs_frmShapeEditor_The_performance_of_these_parameter_sets_may_be_affected_ & Environment.NewLine & rs_frmShapeEditor_Do_you_want_to_continue_, rs_frmShapeEditor_Shape_In_Use, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        'Exit if user refuses to proceed with irreversible action
        If MessageBox.Show(rs_frmShapeEditor_Are_you_sure_you_want_to_permanently_delete_this_shape_from_laser_memory_, rs_frmShapeEditor_Confirm_Delete, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        'Start a new drawing
        Call Me.StartNewDrawing()

        'Delete user shape from the laser memory
        frmStart.ExecuteSingleCommunicationsTask("DeleteLibraryShape," & bytShapeToBeDeleted.ToString)

        'Update the number of segments in array
        If colDataPoints.Count > 1 Then

            Dim i As Integer

            For i = 2 To colDataPoints.Count - 1
                clsUserDefinedShapeData(bytShapeToBeDeleted).clsPulseShapeSegment(i - 1).SegmentEndPoint.objActual = colDataPoints.Item(i).Power 'Store the power level required at the end of this particular segment
                If colDataPoints.Item(i).Duration - colDataPoints.Item(i - 1).Duration < 0 Then
                    clsUserDefinedShapeData(bytShapeToBeDeleted).clsPulseShapeSegment(i - 1).SegmentDuration.objActual = 0
                Else
                    clsUserDefinedShapeData(bytShapeToBeDeleted).clsPulseShapeSegment(i - 1).SegmentDuration.objActual = colDataPoints.Item(i).Duration - colDataPoints.Item(i - 1).Duration
                End If

            Next i

            'Update clsLaserParameter object holding this pulseshapes number of segments attribute to reflect the current number of segments
            clsUserDefinedShapeData(bytShapeToBeDeleted).NumberOfSegments.objActual = colDataPoints.Count - 2

            'Check to see if final user defined datapoint already matches definition of laser pulseshapes' final datapoint
            If colDataPoints.Item(colDataPoints.Count - 1).Duration <> colDataPoints.Item(colDataPoints.Count).Duration Then
                'If not, add new segment at end of pulseshape definition
                clsUserDefinedShapeData(bytShapeToBeDeleted).clsPulseShapeSegment(i - 1).SegmentEndPoint.objActual = colDataPoints.Item(i).Power 'Store the power level required at the end of this particular segment
                If colDataPoints.Item(i).Duration - colDataPoints.Item(i - 1).Duration < 0 Then
                    clsUserDefinedShapeData(bytShapeToBeDeleted).clsPulseShapeSegment(i - 1).SegmentDuration.objActual = 0
                Else
                    clsUserDefinedShapeData(bytShapeToBeDeleted).clsPulseShapeSegment(i - 1).SegmentDuration.objActual = colDataPoints.Item(i).Duration - colDataPoints.Item(i - 1).Duration
                End If

                clsUserDefinedShapeData(bytShapeToBeDeleted).NumberOfSegments.objActual += 1
            End If
        Else
            ' With one point or none, the slot is stored with zero segments.
            clsUserDefinedShapeData(bytShapeToBeDeleted).NumberOfSegments.objActual = 0
        End If

        'Write entire pulseshape to laser memory
        frmStart.WriteEntireLibraryShapeStatusToServer(bytShapeToBeDeleted)
        frmStart.ExecuteSingleCommunicationsTask("SetLibraryShape," & bytShapeToBeDeleted.ToString)

    End Sub

    ''' <summary>
    ''' Rows are rebuilt from scratch because the display routines append sub-items. Without the
    ''' Clear, each refresh would add another column of values.
    ''' </summary>
    Private Sub InitialiseLibraryShapeSummaryDisplays()

        'Set up the Library Shape Summary listview
        lvLibraryShapeSummary.Clear()
        lvLibraryShapeSummary.View = View.Details
        lvLibraryShapeSummary.Columns.Add(rs_frmShapeEditor_Shape, 110, HorizontalAlignment.Left)
        lvLibraryShapeSummary.Columns.Add(rs_frmShapeEditor_Defined, 70, HorizontalAlignment.Left)
        lvLibraryShapeSummary.GridLines = True

        'Add all fixed system library shape definitions to the appropriate rows
        For Each omTmp As OutputMode In [Enum].GetValues(GetType(OutputMode)).Cast(Of OutputMode).Distinct()
            ' A disabled fibre-pierce mode still gets a row, so later rows keep their positions.
            If omTmp = OutputMode.Fiber_Pierce And Not clsLaserSpec.booFibrePierceEnabled Then
                lvLibraryShapeSummary.Items.Add(My.Resources.FiberViewResource.rs_NotInUse)
            Else
                lvLibraryShapeSummary.Items.Add(GetDisplayTextFromOutputMode(omTmp))
            End If
        Next

        'Set up the Parameter Set Summary listview
        lvParameterSetSummary.Clear()
        lvParameterSetSummary.View = View.Details
        lvParameterSetSummary.Columns.Add(rs_frmShapeEditor_Set_Number, 70, HorizontalAlignment.Left)
        lvParameterSetSummary.Columns.Add(rs_frmShapeEditor_Using_Shape, 110, HorizontalAlignment.Left)
        lvParameterSetSummary.GridLines = True

        'Initialise all outputparameter rows
        For intCounter As Integer = 1 To 50
            lvParameterSetSummary.Items.Add(intCounter.ToString)
        Next

    End Sub
    Private Sub DisplayLibraryShapeSummaryData()

        'Display information on ever available shape
        For intCounter As Byte = 0 To 3
            ' Rows 0 to 3 are the fixed shapes, which have no Defined value.
            lvLibraryShapeSummary.Items(intCounter).SubItems.Add(rs_frmShapeEditor_N_A)
        Next

        'Display information on ever user shape
        For intCounter As Byte = 10 To 59
            If frmStart.LaserServerConnection.LaserData.clsLibraryShape(intCounter).InUse.varActual = CType(True, Object) Then
                ' User shape n is shown in row n - 6, so shape 10 is row 4 and shape 59 is row 53.
                ' This depends on the OutputMode values filling rows 0 to 3 before the user
                ' shapes.
                lvLibraryShapeSummary.Items(intCounter - 6).SubItems.Add(My.Resources.FiberViewResource.rs_frmShapeEditor_Yes)
            Else
                lvLibraryShapeSummary.Items(intCounter - 6).SubItems.Add(My.Resources.FiberViewResource.rs_frmShapeEditor_No)
            End If
        Next

    End Sub

    Private Sub DisplayParameterSetSummaryData()

        'Display information for the LibraryShapeAssociation(s)
        For intCounter As Integer = 1 To 50
            ' The local association array is refreshed here as well as the list.
            intLibraryShapeAssociation(CByte(intCounter)) = frmStart.LaserServerConnection.LaserData.intLibraryShapeAssociation(CByte(intCounter))
            lvParameterSetSummary.Items.Item(intCounter - 1).SubItems.Add(GetDisplayTextFromOutputMode(CType(intLibraryShapeAssociation(CByte(intCounter)), OutputMode)))
        Next

    End Sub

    Private Sub UpdateShapeSummaryDisplays()
        Call InitialiseLibraryShapeSummaryDisplays()
        frmStart.ExecuteSingleCommunicationsTask("ReadLibraryShapeAssociation")
        frmStart.ExecuteSingleCommunicationsTask("ReadShapeLibraryStatus")
        ' The reads above only queue the data. The summary lists are filled later, when this timer
        ' fires.
        tmrWaitForCommunications.Enabled = True
    End Sub

    Private Sub SetUpSelectedPointNumericControls()

        'Set up seleted Datapoint Power and Duration numeric controls
        nudSelectedPointNumber.Maximum = colDataPoints.Count - 1
        nudSelectedPointNumber.Minimum = 0
        nudSelectedPointNumber.Increment = 1
        nudSelectedPointNumber.DecimalPlaces = 0

        ' The duration and power limits follow the current zoom, so this is called again after
        ' every zoom.
        nudDuration.Maximum = CType(sinXAxisDuration, Decimal)
        nudDuration.Minimum = 0
        nudDuration.DecimalPlaces = 0
        nudDuration.Increment = 1


        nudPower.Maximum = CType(sinYAxisPower, Decimal)
        nudPower.Minimum = 0
        nudPower.Increment = CType(0.01, Decimal)
        nudPower.DecimalPlaces = 2
    End Sub

    Private Sub ZoomXPlus()

        'Turn off momentary visual selection of data points
        m_intSelectedDataPoint = -1 'No point selected

        For Each objDataPoint As objDataPoint In colDataPoints
            objDataPoint.Selected = False
        Next

        ' X zoom steps by a factor of 10, for example 1000 to 100. Using <= also disables zooming
        ' in if a step overshoots the minimum.
        sinXAxisDuration = CSng(sinXAxisDuration / 10)
        CalculateAxisLengthsAndScaling()
        ModifyDataPointLocationsAccordingToTimebase()

        If sinXAxisDuration <= sinMinXAxisDuration Then
            tslbtnZoomInX.Enabled = False
            mslView_ZoomXPlus.Enabled = False

        End If

        If sinXAxisDuration < sinMaxXAxisDuration Then
            tslbtnZoomOutX.Enabled = True
            mslView_ZoomXMinus.Enabled = True

        End If

        'Refresh the canvas
        picCanvas.Invalidate()

        'Refresh numeric controls
        SetUpSelectedPointNumericControls()

    End Sub

    Private Sub ZoomXMinus()

        'Turn off momentary visual selection of data points
        m_intSelectedDataPoint = -1 'No point selected

        For Each objDataPoint As objDataPoint In colDataPoints
            objDataPoint.Selected = False
        Next

        ' Zooming out multiplies by 10, for example 100 to 1000, and re-enables zooming in once
        ' above the minimum.
        sinXAxisDuration = CSng(sinXAxisDuration * 10)
        CalculateAxisLengthsAndScaling()
        ModifyDataPointLocationsAccordingToTimebase()

        If sinXAxisDuration >= sinMaxXAxisDuration Then
            tslbtnZoomOutX.Enabled = False
            mslView_ZoomXMinus.Enabled = False

        End If

        If sinXAxisDuration > sinMinXAxisDuration Then
            tslbtnZoomInX.Enabled = True
            mslView_ZoomXPlus.Enabled = True

        End If

        'Refresh the canvas
        picCanvas.Invalidate()

        'Refresh numeric controls
        SetUpSelectedPointNumericControls()

    End Sub

    Private Sub ZoomYPlus()

        'Turn off momentary visual selection of data points
        m_intSelectedDataPoint = -1 'No point selected

        For Each objDataPoint As objDataPoint In colDataPoints
            objDataPoint.Selected = False
        Next

        ' Y zoom moves in linear steps of 10, for example 100 to 90, unlike the factor-of-10 steps
        ' on X.
        sinYAxisPower = CSng(sinYAxisPower - 10)
        CalculateAxisLengthsAndScaling()
        ' Y zoom repositions points by axis length, while X zoom uses the timebase routine.
        ModifyDataPointLocationsAccordingToYAxisLength()

        If sinYAxisPower <= sinMinYAxisPower Then
            tslbtnZoomInY.Enabled = False

        End If

        If sinYAxisPower < sinMaxYAxisPower Then
            tslbtnZoomOutY.Enabled = True

        End If

        'Refresh the canvas
        picCanvas.Invalidate()

        'Refresh numeric controls
        SetUpSelectedPointNumericControls()

    End Sub

    Private Sub ZoomYMinus()

        'Turn off momentary visual selection of data points
        m_intSelectedDataPoint = -1 'No point selected

        For Each objDataPoint As objDataPoint In colDataPoints
            objDataPoint.Selected = False
        Next

        sinYAxisPower = CSng(sinYAxisPower + 10)
        CalculateAxisLengthsAndScaling()
        ModifyDataPointLocationsAccordingToYAxisLength()

        If sinYAxisPower >= sinMaxYAxisPower Then
            tslbtnZoomOutY.Enabled = False

        End If

        If sinYAxisPower > sinMinYAxisPower Then
            tslbtnZoomInY.Enabled = True

        End If

        'Refresh the canvas
        picCanvas.Invalidate()

        'Refresh numeric controls
        SetUpSelectedPointNumericControls()
    End Sub


    Private Sub ShowLibraryShapePreview(ByVal bytShapeNumber As Byte)

        Dim Pnl As Panel

        ' Any failure while building the preview is swallowed, and the panel keeps whatever was
        ' already added.
        Try

            Dim ShapePreview As New LibraryShapeDisplayPanel.LibraryShapeDisplayPanel1

            ' Tab 1 shows previews in the library panel, and every other tab uses the usage panel.
            If Me.tabMain.SelectedIndex = 1 Then
                Pnl = panLibraryShapeDisplay
            Else
                Pnl = panUsageShapeDisplay
            End If

            For Each ctrl As Control In Pnl.Controls
                If TypeOf (ctrl) Is LibraryShapeDisplayPanel.LibraryShapeDisplayPanel1 Then
                    ctrl.Dispose()
                End If
            Next

            Me.labSelectSetForPreview.Visible = False
            Me.labSelectShapeForPreview.Visible = False

            Pnl.Controls.Add(ShapePreview)

            AddHandler ShapePreview.DisplayAreaDoubleClick, AddressOf Me.ShapePreview_DoubleClick

            ShapePreview.MinimisedView = True
            ShapePreview.NoBorder = True
            ' Centres the preview. For example, a 300 wide panel and a 200 wide preview give Left
            ' = 50.
            ShapePreview.Left = CInt((Pnl.Width - ShapePreview.Width) / 2)
            ShapePreview.Top = CInt((Pnl.Height - ShapePreview.Height) / 2)

            ' Shape 10 is labelled 1, and shape 59 is labelled 50.
            ShapePreview.ShapeID = My.Resources.FiberViewResource.rs_frmShapeEditor_User_Defined_ & CStr(bytShapeNumber - 10 + 1).ToString

            ShapePreview.ShapeData = clsUserDefinedShapeData(bytShapeNumber)

            ShapePreview.WhereUsed = CreateStringArrayOfWhereShapeIsUsed(bytShapeNumber)

        Catch ex As Exception
            'to avoid custom shape view error
        End Try

    End Sub

    Private Function CreateStringArrayOfWhereShapeIsUsed(ByVal bytShapeNumber As Byte) As String()

        ' The array always ends with one unset entry. Use by sets 3 and 7 gives three elements,
        ' the last empty. An unused shape gives a single empty element.
        Dim arrWhereUsed(0) As String
        Dim bytTmp As Byte

        For intI As Integer = 1 To 50
            ' CByte throws if an association value is outside 0 to 255.
            bytTmp = CByte(frmStart.LaserServerConnection.LaserData.intLibraryShapeAssociation(CByte(intI)))
            If bytTmp = bytShapeNumber Then
                arrWhereUsed(arrWhereUsed.Length - 1) = rs_frmShapeEditor_Param_Set_ & intI.ToString
                Array.Resize(arrWhereUsed, arrWhereUsed.Length + 1)
            End If
        Next
        Return arrWhereUsed
    End Function
    Private Function SerializeBinary(ByVal obj As Object) As MemoryStream

        Dim msTmp As New MemoryStream
        Dim bf As New BinaryFormatter

        bf.Serialize(msTmp, obj)

        ' Serialize leaves the stream position at the end of the written data.
        Return msTmp

    End Function

End Class
