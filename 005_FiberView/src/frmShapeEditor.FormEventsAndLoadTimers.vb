' Localises and initialises the shape editor form, guards closing, and runs two timer-driven
' loaders that fetch data from the laser through frmStart. On load, captions and window style are
' set, the display-mode list is filled, library association and status reads are queued, and
' tmrLoadLibraryShape is started when bytRequiredLibraryShapeNumber is non-zero. Each loader takes
' a snapshot of a datLastUpdated timestamp, queues a read, then polls until that timestamp moves
' forward, and finally turns the received data into canvas points or relative-mode markers. Their
' progress lives in Static locals that persist across ticks and are reset to the initial state on
' completion or timeout, so the next enable starts a fresh read.
Option Explicit On
Imports LaserControlInterface
Imports System.Timers
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.Compatibility
Imports System.Threading
Imports System.Math
Imports System.ComponentModel
Imports FiberView.My.Resources.FiberViewResource

Partial Public Class frmShapeEditor
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Set the language strings of all the controls on this form.
	''' </summary>
	''' <remarks></remarks>
	Private Sub WriteLanguageStringsAuto()
		' Every caption comes from the resource strings. Load calls this first, so later
		' assignments such as the title and the editing labels replace these defaults.
		Me.Text = rs_frmShapeEditor_frmShapeEditor_T
		ToolStrip1.Text = rs_frmShapeEditor_ToolStrip1_T
		tslbtnNew.Text = rs_frmShapeEditor_tslbtnNew_T
		tslbtnOpenFromLocal.Text = rs_frmShapeEditor_tslbtnOpenFromLocal_T
		tslbtnOpenFromLocal.ToolTipText = rs_frmShapeEditor_tslbtnOpenFromLocal_TTT
		tslbtnSaveToLocal.Text = rs_frmShapeEditor_tslbtnSaveToLocal_T
		tslbtnSaveToLocal.ToolTipText = rs_frmShapeEditor_tslbtnSaveToLocal_TTT
		tslbtnDeleteLaserShape.Text = rs_frmShapeEditor_tslbtnDeleteLaserShape_T
		tslbtnDeleteLaserShape.ToolTipText = rs_frmShapeEditor_tslbtnDeleteLaserShape_TTT
		tslbtnOpenFromLaser.Text = rs_frmShapeEditor_tslbtnOpenFromLaser_T
		tslbtnSaveToLaser.Text = rs_frmShapeEditor_tslbtnSaveToLaser_T
		tslbtnUndo.Text = rs_frmShapeEditor_tslbtnUndo_T
		tslsbtnInsertObjectType.Text = rs_frmShapeEditor_tslsbtnInsertObjectType_T
		tslsbtnInsertObjectType.ToolTipText = rs_frmShapeEditor_tslsbtnInsertObjectType_TTT
		tslsbtnInsertObjectType_Point.Text = rs_frmShapeEditor_tslsbtnInsertObjectType_Point_T
		tslsbtnInsertObjectType_Pulse.Text = rs_frmShapeEditor_tslsbtnInsertObjectType_Pulse_T
		tslsbtnInsertObjectType_Ramp.Text = rs_frmShapeEditor_tslsbtnInsertObjectType_Ramp_T
		tslsbtnInsertObjectType_Level.Text = rs_frmShapeEditor_tslsbtnInsertObjectType_Level_T
		tslbtnZoomInX.Text = rs_frmShapeEditor_tslbtnZoomInX_T
		tsllabXZoomLabel.Text = rs_frmShapeEditor_tsllabXZoomLabel_T
		tslbtnZoomOutX.Text = rs_frmShapeEditor_tslbtnZoomOutX_T
		tslbtnZoomInY.Text = rs_frmShapeEditor_tslbtnZoomInY_T
		tsllabYZoomLabel.Text = rs_frmShapeEditor_tsllabYZoomLabel_T
		tslbtnZoomOutY.Text = rs_frmShapeEditor_tslbtnZoomOutY_T
		tsllabDuration.Text = rs_frmShapeEditor_tsllabDuration_T
		tsllabPower.Text = rs_frmShapeEditor_tsllabPower_T
		MenuStrip1.Text = rs_frmShapeEditor_MenuStrip1_T
		mslFile.Text = rs_frmShapeEditor_mslFile_T
		mslFile_New.Text = rs_frmShapeEditor_mslFile_New_T
		mslFile_Open.Text = rs_frmShapeEditor_mslFile_Open_T
		mslFile_Open_FromLocal.Text = rs_frmShapeEditor_mslFile_Open_FromLocal_T
		mslFile_Open_FromLaser.Text = rs_frmShapeEditor_mslFile_Open_FromLaser_T
		mslFile_Save.Text = rs_frmShapeEditor_mslFile_Save_T
		mslFile_Save_ToLocal.Text = rs_frmShapeEditor_mslFile_Save_ToLocal_T
		mslFile_Save_ToLaser.Text = rs_frmShapeEditor_mslFile_Save_ToLaser_T
		mslFile_DeleteLaserShape.Text = rs_frmShapeEditor_mslFile_DeleteLaserShape_T
		mslFile_Exit.Text = rs_frmShapeEditor_mslFile_Exit_T
		mslEdit.Text = rs_frmShapeEditor_mslEdit_T
		mslEdit_Insert.Text = rs_frmShapeEditor_mslEdit_Insert_T
		mslEdit_Insert_Point.Text = rs_frmShapeEditor_mslEdit_Insert_Point_T
		mslEdit_Insert_Pulse.Text = rs_frmShapeEditor_mslEdit_Insert_Pulse_T
		mslEdit_Insert_Ramp.Text = rs_frmShapeEditor_mslEdit_Insert_Ramp_T
		mslEdit_Insert_Level.Text = rs_frmShapeEditor_mslEdit_Insert_Level_T
		mslEdit_Undo.Text = rs_frmShapeEditor_mslEdit_Undo_T
		mslEdit_DeleteSelectedPoint.Text = rs_frmShapeEditor_mslEdit_DeleteSelectedPoint_T
		mslEdit_DeleteAllPoints.Text = rs_frmShapeEditor_mslEdit_DeleteAllPoints_T
		mslView.Text = rs_frmShapeEditor_mslView_T
		mslView_ZoomXPlus.Text = rs_frmShapeEditor_mslView_ZoomXPlus_T
		mslView_ZoomXMinus.Text = rs_frmShapeEditor_mslView_ZoomXMinus_T
		mslView_ZoomYPlus.Text = rs_frmShapeEditor_mslView_ZoomYPlus_T
		mslView_ZoomYMinus.Text = rs_frmShapeEditor_mslView_ZoomYMinus_T
		tabMainView.Text = rs_frmShapeEditor_tabMainView_T
		txtProductIDVal.Text = rs_frmShapeEditor_labProductIDVal_T
		labProductID.Text = rs_frmShapeEditor_labProductID_T
		labEditingVal.Text = rs_frmShapeEditor_labEditingVal_T
		labEditing.Text = rs_frmShapeEditor_labEditing_T
		labSelectedPoint.Text = rs_frmShapeEditor_labSelectedPoint_T
		labSelectedPointNumber.Text = rs_frmShapeEditor_labSelectedPointNumber_T
		labPointCount.Text = rs_frmShapeEditor_labPointCount_T
		labSegmentUsage.Text = rs_frmShapeEditor_labSegmentUsage_T
		labDisplayMode.Text = rs_frmShapeEditor_labDisplayMode_T
		cboDisplayMode.Text = rs_frmShapeEditor_cboDisplayMode_T
		labPower.Text = rs_frmShapeEditor_labPower_T
		labDuration.Text = rs_frmShapeEditor_labDuration_T
		tabLibrary.Text = rs_frmShapeEditor_tabLibrary_T
		labSelectShapeForPreview.Text = rs_frmShapeEditor_labSelectShapeForPreview_T
		labLibraryShapeSummary.Text = rs_frmShapeEditor_labLibraryShapeSummary_T
		tabUsage.Text = rs_frmShapeEditor_tabUsage_T
		labSelectSetForPreview.Text = rs_frmShapeEditor_labSelectSetForPreview_T
		labLibraryShapeUsage.Text = rs_frmShapeEditor_labLibraryShapeUsage_T
	End Sub

#Region "Forms Designer Declarations (must remain within the class signature)"
	''' <summary>
	''' WithEvents lets Handles clauses elsewhere in the class bind to these menu items' events.
	''' </summary>
	Public WithEvents menuItemInsertPoint As System.Windows.Forms.MenuItem
	Public WithEvents menuItemInsertPulse As System.Windows.Forms.MenuItem
	Public WithEvents menuItemInsertRamp As System.Windows.Forms.MenuItem
	Public WithEvents menuItemInsertLevel As System.Windows.Forms.MenuItem
	Public WithEvents menuItemDeleteSelectedDataPoint As System.Windows.Forms.MenuItem
	Public WithEvents menuItemDeleteAllDataPoints As System.Windows.Forms.MenuItem
#End Region

#Region "Event Handlers"

	''' <summary>
	''' Tidy up on form closing. Must save any changes if required and ensure background processes are disabled.
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="eventArgs"></param>
	''' <remarks></remarks>
	Private Sub frmShapeEditor_FormClosing(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		'Make sure not to disturb any changes unless this is okay
		'Then make sure routines in other tabs are disconnected from this form
		booSuspendLibraryShapeDataDisplay = False

		' The close is cancelled when ProceedWithoutSaving returns True and allowed otherwise. The
		' library display suspension flag above is cleared whatever the outcome.
		If ProceedWithoutSaving() = True Then
			'Save in accordance with users preference
			eventArgs.Cancel = True
		Else
			eventArgs.Cancel = False
		End If
	End Sub

	''' <summary>
	''' Initialise this form whilst it is loaded.
	''' </summary>
	Private Sub frmShapeEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Set the language strings for this form at startup
		WriteLanguageStringsAuto()

		' Set the form properties here if it is complicated in the designer view
		Me.ShowInTaskbar = True
		Me.ShowIcon = True
		' A fixed single border with the maximize box off means the user cannot resize or maximise
		' the form.
		Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
		Me.ControlBox = True
		Me.MaximizeBox = False
		Me.MinimizeBox = True
		Me.StartPosition = FormStartPosition.CenterParent
		Me.Text = rs_frmShapeEditor_frmShapeEditor_T_FiberView___Shape_Editor
		' In Basic display mode the laser serial number is appended to the title, separated by a
		' dash.
		If eProgramDisplayMode = modAppDefs.eProgramDisplayModes.Basic Then Me.Text &= " - " & rs_frmScratch_labLaserSerialNumber_T & " " & clsLaserSpec.strSerialNumber

		' DropDownList stops typed text, so the selection is always one of the added items and
		' SelectedIndex maps directly to a mode.
		cboDisplayMode.DropDownStyle = ComboBoxStyle.DropDownList
		eGraphType = GraphTypes.FreeHand

		'Initialise top level form display conditions
		CalculateAxisLengthsAndScaling()
		' Axis scaling is worked out before the drawing starts and before any loader converts
		' durations and powers to canvas coordinates with the conversion functions.
		StartNewDrawing()

		'Fill list-box with dynamically selectable choices
		cboDisplayMode.Items.Add(rs_frmShapeEditor_Absolute)
		' The entries give 51 items in all. Index 0 is absolute, and index k from 1 to 50 reads as
		' relative to parameter set k.
		For intIndex As Integer = 1 To 50
			cboDisplayMode.Items.Add(rs_frmShapeEditor_Rel_to_PSet_ & intIndex.ToString)
		Next intIndex
		' Selecting index 0 starts the editor in absolute mode.
		cboDisplayMode.SelectedIndex = 0

		'Read the library shape association table and the shape library status
		frmStart.ExecuteSingleCommunicationsTask("ReadLibraryShapeAssociation")
		' Both reads are only queued here. tmrWaitForCommunications is enabled straight after, so
		' its ticks follow these requests.
		frmStart.ExecuteSingleCommunicationsTask("ReadShapeLibraryStatus")
		tmrWaitForCommunications.Enabled = True

		'Setup the library shape summary tables
		InitialiseLibraryShapeSummaryDisplays()

		' If a library shape has been requested from another form, load results from the associated shape
		' table and change the display to show absolute values of that table.
		If bytRequiredLibraryShapeNumber <> 0 Then
			' The loader timer fetches the shape asynchronously. The labels below are filled at
			' once from the data already held for that shape number, before the fresh read
			' completes.
			tmrLoadLibraryShape.Enabled = True
			labEditing.Text = rs_frmShapeEditor_labEditing_T_Editing__Laser_File___
			' The shape number is cast to OutputMode to obtain its display text.
			labEditingVal.Text = GetDisplayTextFromOutputMode(CType(bytRequiredLibraryShapeNumber, OutputMode))
			txtProductIDVal.Text = clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsSaveName.objActual.ToString
		Else
			labEditing.Text = rs_frmShapeEditor_labEditing_T_Editing__Local_File___
			labEditingVal.Text = rs_frmShapeEditor_labEditingVal_T_Unnamed
		End If

		'Setup the progress bar controls
		pbSegmentUsage.PositionMax = cToPercentage
		' The segment usage bar spans 0 to cToPercentage.
		pbSegmentUsage.PositionMin = 0

		SetUpSelectedPointNumericControls()

		'Ensure background real-time data display is operational (as its flicker-free would be nice)

		tmrUpdateDisplay.Enabled = True
	End Sub


#End Region

	''' <summary>
	''' State machine driven by timer ticks: InitialState queues the read, WaitState polls until the
	''' shape's timestamp moves forward, and LastState builds the points. Reaching LastState takes
	''' one tick and building happens on the next, so a load takes at least three ticks. The Static
	''' locals keep their values between ticks. intNumberOfTries and lonXDuration are ordinary
	''' locals, set again on every tick.
	''' </summary>
	Private Sub tmrLoadLibraryShape_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrLoadLibraryShape.Tick
		Dim intNumberOfTries As Int32 = 40
		Static intTryNumber As Int32
		Static eLibraryShapeLoadState As LibraryShapeLoadStates
		Static udtLastStartTime As Date
		Dim objDataPoint As objDataPoint
		Dim lonXDuration As Int32 = 0

		' Ticks are only counted outside LastState, so the building step never times out. With 40
		' tries, the 41st counted tick aborts.
		If eLibraryShapeLoadState <> LibraryShapeLoadStates.LastState Then
			intTryNumber += 1
			'Check for timeout
			If intTryNumber > intNumberOfTries Then
				'Failed to read data within [intNumberOfTries]
				pbLoad.Position = pbLoad.PositionMax
				'Pause for [intNumberOfTries] then start again
				intTryNumber = 0
				' Resetting the static counter and state means a later enable begins with a fresh
				' read, not where the failed attempt stopped.
				eLibraryShapeLoadState = LibraryShapeLoadStates.InitialState
				tmrLoadLibraryShape.Enabled = False
				pbLoad.Visible = False
				MessageBox.Show(rs_frmShapeEditor_Failed_to_read_library_shape_data_before_timeout_, _
								rs_frmShapeEditor_Failed_to_Read_Data, _
								MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			Else
				' The progress bar advances one step per tick against PositionMax, which
				' InitialState sets to the try limit.
				pbLoad.Position = intTryNumber
			End If
		End If

		Select Case eLibraryShapeLoadState

			Case LibraryShapeLoadStates.InitialState		'Start flow by reading stuff

				' The drawing is restarted at the start of each load, before this shape's points
				' are appended in LastState.
				StartNewDrawing()
				pbLoad.Visible = True
				pbLoad.PositionMax = intNumberOfTries
				pbLoad.Text = rs_frmShapeEditor_pbLoad_T_Loading_Data

				' The timestamp is captured before the read is queued. Only an update stamped
				' later than this snapshot will count as the reply.
				udtLastStartTime = frmStart.LaserServerConnection.LaserData.clsLibraryShape(bytRequiredLibraryShapeNumber).datLastUpdated
				frmStart.ExecuteSingleCommunicationsTask("ReadLibraryShape," & bytRequiredLibraryShapeNumber.ToString)
				eLibraryShapeLoadState = LibraryShapeLoadStates.WaitState

			Case LibraryShapeLoadStates.WaitState			'Continue reading stuff

				' Each waiting tick asks frmStart for the shape's status again and then compares
				' timestamps.
				frmStart.ReadLibraryShapeStatus(bytRequiredLibraryShapeNumber)

				' Any update after the snapshot counts (the whole time difference, so a reply that
				' lands a whole number of minutes later is seen too); until then the timer keeps polling.
				If frmStart.LaserServerConnection.LaserData.clsLibraryShape(bytRequiredLibraryShapeNumber).datLastUpdated.Subtract(udtLastStartTime).TotalSeconds > 0 Then
					'New values have been delivered for library shape
					pbLoad.Position = pbLoad.PositionMax
					eLibraryShapeLoadState = LibraryShapeLoadStates.LastState
				Else
					'Would like to update library shape table again
					frmStart.ReadLibraryShapeStatus(bytRequiredLibraryShapeNumber)
				End If

			Case LibraryShapeLoadStates.LastState
				' Segments are indexed from 1. Each point sits at the running total of segment
				' durations, with that segment's end power. For example, durations 10, 20 and 30
				' with end powers 50, 80 and 40 give points at 10 (50), 30 (80) and 60 (40).
				For i As Integer = 1 To clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).NumberOfSegments.objActual

					'Loop through and add in the corresponding pulse shapes
					lonXDuration += clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsPulseShapeSegment(i).SegmentDuration.objActual
					' A fresh Point is created on each pass, so every data point gets its own
					' coordinates.
					Dim gptAddPoint As New Point
					gptAddPoint.X = ConvertDurationValueToXCanvasLocation(lonXDuration)
					gptAddPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsPulseShapeSegment(i).SegmentEndPoint.objActual))
					objDataPoint = New objDataPoint(gptAddPoint, True, lonXDuration, clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsPulseShapeSegment(i).SegmentEndPoint.objActual, False)
					colDataPoints.Add(objDataPoint)
				Next i

				'Display the shape or show the shape has ended with a spike to zero power
				If clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsPulseShapeSegment(clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).NumberOfSegments.objActual).SegmentEndPoint.objActual <> 0 Then
					Dim gptAddPoint As New Point
					gptAddPoint.X = ConvertDurationValueToXCanvasLocation(lonXDuration)
					gptAddPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(0))
					objDataPoint = New objDataPoint(gptAddPoint, True, lonXDuration, 0, False)
					colDataPoints.Add(objDataPoint)
				End If

				' The canvas is invalidated so the next paint shows the new points.
				picCanvas.Invalidate()

				' Resetting the statics and stopping the timer means the next enable of
				' tmrLoadLibraryShape reads the shape again from the start.
				intTryNumber = 0
				eLibraryShapeLoadState = LibraryShapeLoadStates.InitialState
				tmrLoadLibraryShape.Enabled = False
				pbLoad.Visible = False
		End Select
	End Sub

	''' <summary>
	''' Works like the library shape loader but with a 30-try limit. On timeout it falls back to
	''' absolute display by selecting index 0 and clearing booDisplayRelative. While waiting, it
	''' queues the parameter set read again, not just a status read.
	''' </summary>
	Private Sub tmrLoadParameterSet_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrLoadParameterSet.Tick
		Dim intNumberOfTries As Int32 = 30
		Static intTryNumber As Int32
		Static eParameterSetLoadState As ParameterSetLoadStates
		Static udtLastStartTime As Date

		If eParameterSetLoadState = ParameterSetLoadStates.LastState Then
			'Dont update marker
		Else
			intTryNumber += 1
			'Check for timeout
			If intTryNumber > intNumberOfTries Then
				'Failed to read data within [intNumberOfTries]
				pbLoad.Position = pbLoad.PositionMax
				' On failure the combo returns to Absolute so the selection matches the display,
				' which stays non-relative.
				cboDisplayMode.SelectedIndex = 0
				booDisplayRelative = False
				'Pause for [intNumberOfTries] then start again
				intTryNumber = 0
				eParameterSetLoadState = ParameterSetLoadStates.InitialState
				tmrLoadParameterSet.Enabled = False
				pbLoad.Visible = False
				picCanvas.Invalidate()
				MessageBox.Show(rs_frmShapeEditor_Failed_to_read_parameter_set_data_before_timeout_, _
								rs_frmShapeEditor_Failed_to_Read_Data, _
								MessageBoxButtons.OK, MessageBoxIcon.Information)
				Exit Sub
			Else
				' Progress counts ticks against the 30-try maximum set in InitialState.
				pbLoad.Position = intTryNumber
			End If
		End If

		Select Case eParameterSetLoadState

			Case ParameterSetLoadStates.InitialState		'Start flow by reading stuff
				pbLoad.Visible = True
				pbLoad.PositionMax = intNumberOfTries
				pbLoad.Text = rs_frmShapeEditor_Loading_Data

				' The snapshot is taken before the read is queued, so only a later update ends the
				' wait.
				udtLastStartTime = frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytRequiredRelativeParameterSet).datLastUpdated
				frmStart.ExecuteSingleCommunicationsTask("ReadParameterSet," & bytRequiredRelativeParameterSet.ToString)
				eParameterSetLoadState = ParameterSetLoadStates.WaitState

			Case ParameterSetLoadStates.WaitState			'Continue reading stuff

				frmStart.ReadParameterSetStatus(bytRequiredRelativeParameterSet)

				' With the simulator on, the wait ends on the first polling tick whatever the
				' timestamp.
				If frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytRequiredRelativeParameterSet).datLastUpdated.Subtract(udtLastStartTime).TotalSeconds > 0 _
					Or booSimulatorOn = True Then
					'New values have been delivered for laser status in serial/parallel setup, and parameter range limits, rev-code
					pbLoad.Position = pbLoad.PositionMax
					eParameterSetLoadState = ParameterSetLoadStates.LastState
				Else
					'Would like to update parameter set status pane again
					frmStart.ExecuteSingleCommunicationsTask("ReadParameterSet," & bytRequiredRelativeParameterSet.ToString)
				End If

			Case ParameterSetLoadStates.LastState

				'''''''''''''''''''''''''''''''''''
				'Display the parameter set limits top-left hand corner
				'''''''''''''''''''''''''''''''''''
				If clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal <> 0 Then
					sinAbsoluteDisplayPeakPower = CSng((frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytRequiredRelativeParameterSet).clsPeakCurrentDemand.varActual / clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal) * cToPercentage)
				Else
					sinAbsoluteDisplayPeakPower = CSng(frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytRequiredRelativeParameterSet).clsPeakCurrentDemand.varActual)
				End If
				If clsParameterLimits.clsModulationWidth.lonScaleFactor <> 0 Then
					' Width is the demand divided by the scale factor, then multiplied by
					' cSecondsToMicroseconds. A zero scale factor falls back to the raw demand.
					sinAbsoluteDisplayWidth = CSng((frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytRequiredRelativeParameterSet).clsModulationWidth.varDemand / clsParameterLimits.clsModulationWidth.lonScaleFactor) * cSecondsToMicroseconds)
				Else
					sinAbsoluteDisplayWidth = CSng(frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytRequiredRelativeParameterSet).clsModulationWidth.varDemand)
				End If
				If clsParameterLimits.clsModulationFrequency.lonScaleFactor <> 0 Then
					' Frequency is divided by its scale factor with no further multiplier, and the
					' raw value is used when the factor is zero.
					sinAbsoluteDisplayFrequency = CSng(frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytRequiredRelativeParameterSet).clsModulationFrequency.varActual / clsParameterLimits.clsModulationFrequency.lonScaleFactor)
				Else
					sinAbsoluteDisplayFrequency = CSng(frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytRequiredRelativeParameterSet).clsModulationFrequency.varActual)
				End If

				' Four markers are built. A horizontal line at peak power runs from duration 0 to
				' sinXAxisDuration, and a vertical line at the width runs from power 0 to
				' sinYAxisPower.
				Dim objPoint As New Point

				objPoint.X = ConvertDurationValueToXCanvasLocation(0)
				objPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(sinAbsoluteDisplayPeakPower))
				Dim objDataPoint As New objDataPoint(objPoint, False, 0, sinAbsoluteDisplayPeakPower, False)
				' Point is a value type, so objPoint's coordinates are copied when used here.
				' Reusing objPoint for the next marker therefore leaves this one unchanged.
				objRelativeModePeakStartPoint = objDataPoint

				objPoint.X = ConvertDurationValueToXCanvasLocation(sinXAxisDuration)
				objPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(sinAbsoluteDisplayPeakPower))
				objDataPoint = New objDataPoint(objPoint, False, sinXAxisDuration, sinAbsoluteDisplayPeakPower, False)
				objRelativeModePeakEndPoint = objDataPoint

				objPoint.X = ConvertDurationValueToXCanvasLocation(sinAbsoluteDisplayWidth)
				objPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(0))
				objDataPoint = New objDataPoint(objPoint, False, sinAbsoluteDisplayWidth, 0, False)
				objRelativeModeWidthStartPoint = objDataPoint

				objPoint.X = ConvertDurationValueToXCanvasLocation(sinAbsoluteDisplayWidth)
				objPoint.Y = CInt(ConvertPowerValueToYCanvasLocation(sinYAxisPower))
				objDataPoint = New objDataPoint(objPoint, False, sinAbsoluteDisplayWidth, sinYAxisPower, False)
				objRelativeModeWidthEndPoint = objDataPoint

				picCanvas.Invalidate()
				' Invalidate only queues a repaint, which runs after this tick handler returns.
				' The flag is therefore already set when the relative markers are painted.
				booDisplayRelative = True

				' The statics are reset so a later change of relative parameter set triggers a
				' full new read.
				intTryNumber = 0
				eParameterSetLoadState = ParameterSetLoadStates.InitialState
				tmrLoadParameterSet.Enabled = False
				pbLoad.Visible = False
		End Select
	End Sub

End Class
