Option Explicit On
Option Infer Off

Imports FLCONST2
Imports FLCONST2.LaserConstants
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
''' <summary>
''' Form that edits one process cycle (a numbered list of steps, each naming a parameter set, an
''' auto-step flag, an output mode and a data value) in a grid, keeps it in clsTempProcessCycle, and
''' loads or saves it either as a local .fpc file or in a numbered process cycle slot on the laser.
''' A display timer also shows the live state of one chosen parameter set, draws its expected output
''' graph and shows how many process cycle steps remain free on the laser.
''' </summary>
Public Class frmProcessCycleEditor

#Region "Subroutine/function layout"

    '       To provide a method of viewing/editing processing cycle data
    '
    ' Form Events 
    ' frmProcessCycleEditor_FormClosing
    ' frmProcessCycleEditor_Load
    ' frmProcessCycleEditor_Move
    '
    ' Control Events
    ' tmrUpdateDisplay_Tick
    ' tmrLoadProcessCycle_Tick
    ' tmrAdjustDelay_Tick
    '
    ' tslbtnNew_Click
    ' tslbtnOpenFromLocal_Click
    ' tslbtnSaveToLocal_Click
    ' tslbtnPrint_Click
    ' tslbtnSaveToLaser_Click
    ' tslbtnOpenFromLaser_Click
    ' tslbtnUndo_Click
    ' tslbtnInsertStepBefore_Click
    ' tslbtnInsertStepAfter_Click
    ' tslbtnDeleteStep_Click
    ' tslbtnProcessCycleCreationWizard_Click
    ' dgvProcessCycle_CellBeginEdit
    ' dgvProcessCycle_CellEndEdit
    ' dgvProcessCycle_EditingControlShowing
    ' DGVComboBox_DropDownClosed
    ' txtProductNameVal_KeyPress
    ' nudParameterSetNumber_ValueChanged
    ' nudParameterSetNumber_Leave
    '
    ' Edit Control Functions
    ' SetUpDataGridView
    ' InsertAStepBeforeSelectedRow
    ' InsertAStepAfterSelectedRow
    ' InsertStepIntoProcessCycle
    ' DeleteSelectedRow
    '
    ' Data Storage Control Functions
    ' OpenFromLocalStorage
    ' SaveToLocalStorage
    ' OpenFromLaserStorage
    ' SaveToLaserStorage
    '
    ' Data Grid Manipulation Functions
    ' CreateGridRowDataFromProcessCycleStep
    ' PopulateDataGridViewWithProcessCycleData
    ' CreateDefaultProcessCycle
    ' CreateProcessCycleFromGridViewContents
    '
    ' Core Function
    ' ClearAllParameterDisplays
    ' UpdateParameterStatusDisplay
    '
    ' History Control
    ' ClearAllHistoryData
    ' SaveUndoInformation
    ' UndoLastAction
    '
    ' Serialization
    ' SerializeBinary
    ' DeserializeBinary
    '
    ' Miscellaneous Functions
    ' StartEditingNewProcessCycle
    ' ProceedWithoutSaving
    ' VerifyGridModeData
    ' CheckIfPositiveIntegerValue

#End Region

#Region "Constants"

    ''' <summary>
    ''' Demand percentage above which tmrUpdateDisplay_Tick sets booRedLining; it is also the base
    ''' for the maximum demand level, so with a headroom of 20 the graph limit starts at 120.
    ''' </summary>
    Private Const cRedLineLevel As Integer = 100
    ''' <summary>
    ''' Multiplier that turns a fraction of 1000 free steps into the percentage shown on
    ''' pbStepMonitor.
    ''' </summary>
    Private Const cToPercentage As Integer = 100
    ''' <summary>
    ''' Turns a modulation width in seconds into whole microseconds for labWidthVal, e.g. 0.0005 s
    ''' becomes "500".
    ''' </summary>
    Private Const cSecondsToMicroseconds As Integer = 1000000
    ''' <summary>
    ''' Turns a modulation frequency in hertz into kilohertz for labFrequencyVal, e.g. 20000 Hz
    ''' becomes "20.00".
    ''' </summary>
    Private Const cHertzToKiloHertz As Double = 0.001

    ''' <summary>
    ''' Values written into every new step, both by CreateDefaultProcessCycle and by
    ''' InsertStepIntoProcessCycle: parameter set 1, Data mode (shown as "Shots" in the grid), a
    ''' data value of 1 and auto step On (shown as "Yes").
    ''' </summary>
    Private Const cDefaultNumberOfSteps As Integer = 1
    Private Const cDefaultParameterSetNumber As Integer = 1
    Private Const cDefaultOutputMode As LaserConstants.ProcessCycleMode = ProcessCycleMode.Data
    Private Const cDefaultOutputModeData As Integer = 1
    Private Const cDefaultAutoStepMode As LaserConstants.OnOffStates = LaserConstants.OnOffStates.On

#End Region

#Region "Form Level variables"

    ''' <summary>
    ''' Screen position captured on load in Advanced display mode; the Move handler snaps the form
    ''' back to it, so the form cannot be dragged in that mode.
    ''' </summary>
    Private intLockedLeftPosition As Integer
    Private intLockedTopPosition As Integer

    ''' <summary>
    ''' Working copy of the cycle being edited. The grid and this object are kept in step by
    ''' CreateProcessCycleFromGridViewContents (grid to object) and
    ''' PopulateDataGridViewWithProcessCycleData (object to grid), and it is what gets snapshotted
    ''' for undo, written to file or copied to the laser.
    ''' </summary>
    Private clsTempProcessCycle As New FiberViewClassLib.clsProcessCycle
    Private intYAxisGraphScaleFactor As Integer = 1
    ''' <summary>
    ''' Headroom above 100 % passed to the graph drawing routine, taken from the laser
    ''' specification.
    ''' </summary>
    Private intYAxisGraphPercentageHeadroom As Integer = clsLaserSpec.shoOutputPowerHeadroom
    ''' <summary>
    ''' Limit passed to the graph; tmrUpdateDisplay_Tick recomputes it every tick from
    ''' sinMaxMeanDemandPercentage, scaling it down for Fiber_Pierce mode.
    ''' </summary>
    Private sinMaximumDemandLevel As Single = cRedLineLevel + clsLaserSpec.shoOutputPowerHeadroom
    Private sinMaxMeanDemandPercentage As Single = cRedLineLevel + clsLaserSpec.shoOutputPowerHeadroom
    ''' <summary>
    ''' Set only by tmrUpdateDisplay_Tick and ClearAllParameterDisplays and passed to the graph so
    ''' that it can mark output above cRedLineLevel.
    ''' </summary>
    Private booRedLining As Boolean = False
    Private sinDeratedFiberPierceScaleFactor As Single = clsLaserSpec.sinFibrePierceScaleFactor
    ''' <summary>
    ''' Output mode of the parameter set being shown, read from its shape library ID on each display
    ''' tick; UpdateParameterStatusDisplay picks which labels to enable from it.
    ''' </summary>
    Private eLaserOutputMode As OutputMode
    ' To change the editing undo feature from a one step undo system to a multi-step system, require a history list colHistory
    Private colHistory As New Collection
    ''' <summary>
    ''' Net number of steps inserted (minus those deleted) since the history was last cleared; it is
    ''' subtracted from the laser's free step count so that the step monitor reflects edits not yet
    ''' saved to the laser.
    ''' </summary>
    Private intLocalStepInsertionCount As Integer = 0
    ''' <summary>
    ''' Set after a Data cell edit or a combo drop-down closes; the next display tick moves the
    ''' selection back to column 0 of the current row and clears it.
    ''' </summary>
    Private booPointToFirstCell As Boolean
    ''' <summary>
    ''' Parameter set (1 to 50) whose status and graph are shown; it follows nudParameterSetNumber.
    ''' </summary>
    Private intParameterSetBeingShown As Integer = 1

    ''' <summary>
    ''' Margins in pixels around the graph drawn in picOutputDisplay, passed unchanged to every
    ''' DrawExpectedLaserOutputGraphDisplay call.
    ''' </summary>
    Private intGraphLeftMargin As Integer = 35
    Private intGraphRightMargin As Integer = 0
    Private intGraphBaseMargin As Integer = 16
    Private intGraphTopMargin As Integer = 7
    Private intCyclesToDisplayOnGraph As Integer = 1
    ''' <summary>
    ''' True from a parameter set number change until tmrAdjustDelay fires; while it is set the
    ''' display tick shows dashes and an empty graph instead of partly read data.
    ''' </summary>
    Private booLocallyLoadingParameterSet As Boolean
    ''' <summary>
    ''' Stages of tmrLoadProcessCycle_Tick when reading a cycle from the laser: send the request,
    ''' wait for fresher data, then copy it into the editor.
    ''' </summary>
    Private Enum ProcessCycleLoadStates
        InitialState
        WaitState
        LastState
    End Enum
#End Region

#Region "Sub/function/Auto Creation"

    ''' <summary>
    ''' Assigns every caption and tooltip from the localised resource file; the value labels start
    ''' as a dash until the first display tick fills them in.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()
        Me.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_frmProcessCycleEditor_T
        Me.tsLocalToolStrip.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tsLocalToolStrip_T
        Me.tslbtnNew.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnNew_T
        Me.tslbtnNew.ToolTipText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnNew_TTT
        Me.tslbtnOpenFromLocal.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnOpenFromLocal_T
        Me.tslbtnOpenFromLocal.ToolTipText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnOpenFromLocal_TTT
        Me.tslbtnSaveToLocal.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnSaveToLocal_T
        Me.tslbtnSaveToLocal.ToolTipText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnSaveToLocal_TTT
        Me.tslbtnPrint.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnPrint_T
        Me.tslbtnPrint.ToolTipText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnPrint_TTT
        Me.tslbtnProcessCycleCreationWizard.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnProcessCycleCreationWizard_T
        Me.tslbtnProcessCycleCreationWizard.ToolTipText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnProcessCycleCreationWizard_TTT
        Me.tslbtnInsertStepBefore.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnInsertStepBefore_T
        Me.tslbtnInsertStepBefore.ToolTipText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnInsertStepBefore_TTT
        Me.tslbtnInsertStepAfter.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnInsertStepAfter_T
        Me.tslbtnInsertStepAfter.ToolTipText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnInsertStepAfter_TTT
        Me.tslbtnUndo.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnUndo_T
        Me.tslbtnUndo.ToolTipText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnUndo_TTT
        Me.tslbtnDeleteStep.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnDeleteStep_T
        Me.tslbtnDeleteStep.ToolTipText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnDeleteStep_TTT
        Me.tslbtnSaveToLaser.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnSaveToLaser_T
        Me.tslbtnSaveToLaser.ToolTipText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnSaveToLaser_TTT
        Me.tslbtnOpenFromLaser.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnOpenFromLaser_T
        Me.tslbtnOpenFromLaser.ToolTipText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_tslbtnOpenFromLaser_TTT
        Me.labProductName.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labProductName_T
        Me.labProcessCycleOverview.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labProcessCycleOverview_T
        Me.labRampDownVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labRampDown.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labRampDown_T
        Me.labRampUpVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labRampUp.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labRampUp_T
        Me.labWidthVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labFrequencyVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labPeakDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labPeakDemand.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labPeakDemand_T
        Me.labOutputMode.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labOutputMode_T
        Me.labWidth.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labWidth_T
        Me.labMeanDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labOutputModeVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labMeanDemand.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labMeanDemand_T
        Me.labFrequency.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labFrequency_T
        Me.labParameterSet.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labParameterSet_T
        Me.labEditingVal.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labEditingVal_T
        Me.labEditing.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labEditing_T
        Me.labEditsNotSaved.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labEditsNotSaved_T
        Me.labStepMonitor.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labStepMonitor_T
        Me.labDurationInfo.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labDurationInfo_T
    End Sub
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Closing goes ahead unless there are unsaved edits and the user declines to discard them. On
    ''' every path that closes, the "ReadProcessCycleLibraryStatus" scheduler task added in the Load
    ''' handler is removed again.
    ''' </summary>
    Private Sub frmProcessCycleEditor_FormClosing(ByVal sender As Object, ByVal EventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        EventArgs.Cancel = False      ' If Cancel True then only continue onto exit if a valid condition is met

        If booFormActionsPending Then
            If ProceedWithoutSaving() = True Then
                frmStart.DeleteSchedulerTask("ReadProcessCycleLibraryStatus")
                booFormActionsPending = False
            Else
                ' Cancelling the close also clears booSwitchFormRequest, so a pending switch to
                ' another form is dropped along with the close.
                booSwitchFormRequest = False
                EventArgs.Cancel = True     ' Don't close
            End If
        Else
            frmStart.DeleteSchedulerTask("ReadProcessCycleLibraryStatus")
        End If

    End Sub

    ''' <summary>
    ''' Loads captions, sets the window style for the current display mode, registers the scheduler
    ''' task and builds the grid. SetUpDataGridView must run before StartEditingNewProcessCycle,
    ''' because filling the grid needs its five columns to exist.
    ''' </summary>
    Private Sub frmProcessCycleEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        WriteLanguageStringsAuto()
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ShowInTaskbar = False
                ShowIcon = True
                FormBorderStyle = FormBorderStyle.None
                ControlBox = False
                MaximizeBox = False
                MinimizeBox = False
                StartPosition = FormStartPosition.CenterScreen
                Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_frmProcessCycleEditor_T_Process_Cycle_Editor
                ' Position captured after the style is set; frmProcessCycleEditor_Move restores it
                ' whenever the form is moved in Advanced mode.
                intLockedTopPosition = Top
                intLockedLeftPosition = Left

            Case eProgramDisplayModes.Basic
                ShowInTaskbar = True
                ShowIcon = True
                FormBorderStyle = FormBorderStyle.FixedSingle
                ControlBox = True
                MaximizeBox = False
                MinimizeBox = True
                StartPosition = FormStartPosition.Manual
                Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_frmProcessCycleEditor_T_FiberView___Process_Cycle_Editor + " - " + My.Resources.FiberViewResource.rs_frmScratch_labLaserSerialNumber_T + " " + clsLaserSpec.strSerialNumber
        End Select

        Me.tsLocalToolStrip.Renderer = New modFunctions.ToolStripRenderer()

        ' Keeps process cycle library status being read while this editor is open; removed again
        ' in frmProcessCycleEditor_FormClosing.
        frmStart.AddSchedulerTask("ReadProcessCycleLibraryStatus")

        txtProductNameVal.MaxLength = intMaxParameterSetNameLength

        SetUpDataGridView()
        StartEditingNewProcessCycle()
        ' A new cycle starts with nothing to undo; StartEditingNewProcessCycle already clears the
        ' history, but it does nothing if the user refuses to discard pending edits.
        tslbtnUndo.Enabled = False

        ' The range 1 to 50 matches the parameter set choices listed in the grid's Parameter Set
        ' column.
        nudParameterSetNumber.Maximum = 50
        nudParameterSetNumber.Minimum = 1
        nudParameterSetNumber.Value = intParameterSetBeingShown
        tmrUpdateDisplay.Enabled = True
    End Sub

    ''' <summary>
    ''' Only Advanced mode locks the form; in Basic mode the form moves freely.
    ''' </summary>
    Private Sub frmProcessCycleEditor_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
            Enabled = False  ' to fix the form's position up - otherwise this would happen in the Resize event call, but the resize will be called loads of times, as the Move event is invoked.
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs periodically once the form has loaded. It refreshes the chosen parameter set's values
    ''' and graph, shows the unsaved-edits label, updates the free-step monitor, enables Delete only
    ''' when there is more than one row, and applies a pending return of the selection to column 0.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick
        Const cRedPercentageSteps As Integer = 50
        Const cYellowPercentageSteps As Integer = 100

        ' The parameter set status is read and drawn only when no change of parameter set number
        ' is settling; otherwise every value shows a dash.
        If booLocallyLoadingParameterSet = False Then
            frmStart.ReadParameterSetStatus(CByte(intParameterSetBeingShown))
            UpdateParameterStatusDisplay()
            eLaserOutputMode = CType(clsParameterSetData(intParameterSetBeingShown).clsShapeLibraryID.objActual, OutputMode)

            ' Red-lining depends on mode: CW checks mean demand only, pulse and user shape tables
            ' check peak only, Sine checks both, and Fiber_Pierce never red-lines. For example,
            ' Sine with mean 80 and peak 105 red-lines because the peak exceeds 100.
            booRedLining = False
            Select Case eLaserOutputMode
                Case OutputMode.CW
                    If GetMeanValueActual(intParameterSetBeingShown) > cRedLineLevel Then
                        booRedLining = True
                    End If
                Case OutputMode.Single_Sector_Pulse, OutputMode.User_1_Output_Shape_Table To OutputMode.User_10_Output_Shape_Table
                    If GetPeakValueActual(intParameterSetBeingShown) > cRedLineLevel Then
                        booRedLining = True
                    End If
                Case OutputMode.Sine
                    If (GetMeanValueActual(intParameterSetBeingShown) > cRedLineLevel) Or _
                       (GetPeakValueActual(intParameterSetBeingShown) > cRedLineLevel) Then
                        booRedLining = True
                    End If
                Case OutputMode.Fiber_Pierce

            End Select

            ' The graph limit is the usual maximum for every mode except Fiber_Pierce, where it is
            ' multiplied by the laser's fibre pierce scale factor.
            Select Case eLaserOutputMode
                Case OutputMode.CW, OutputMode.Single_Sector_Pulse, OutputMode.Sine, OutputMode.User_1_Output_Shape_Table To OutputMode.User_10_Output_Shape_Table
                    sinMaximumDemandLevel = sinMaxMeanDemandPercentage
                Case OutputMode.Fiber_Pierce
                    sinMaximumDemandLevel = sinMaxMeanDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor
            End Select

            ' Width and frequency are stored as scaled integers and are divided by their parameter
            ' limit scale factors before drawing; mean and peak come from the shared helper
            ' functions for the same parameter set.
            DrawExpectedLaserOutputGraphDisplay(Me, _
                                                picOutputDisplay, _
                                                intYAxisGraphScaleFactor, _
                                                eLaserOutputMode, _
                                                clsParameterSetData(intParameterSetBeingShown).clsModulationWidth.objActual / clsParameterLimits.clsModulationWidth.lonScaleFactor, _
                                                clsParameterSetData(intParameterSetBeingShown).clsModulationFrequency.objActual / clsParameterLimits.clsModulationFrequency.lonScaleFactor, _
                                                CType(GetMeanValueActual(intParameterSetBeingShown), Single), _
                                                CType(GetPeakValueActual(intParameterSetBeingShown), Single), _
                                                sinMaximumDemandLevel, _
                                                booRedLining, _
                                                intYAxisGraphPercentageHeadroom, _
                                                sinDeratedFiberPierceScaleFactor, _
                                                intCyclesToDisplayOnGraph, _
                                                intGraphLeftMargin, _
                                                intGraphRightMargin, _
                                                intGraphBaseMargin, _
                                                intGraphTopMargin, _
                                                True, _
                                                clsLaserSpec.sinOutputThreshold, _
                                                False, _
                                                modLaserDefs.eEPCMode.cEPCOff, _
                                                0)

        Else
            ' Clear all the displays
            ClearAllParameterDisplays()
        End If

        ' booFormActionsPending is set by any cell edit, undo snapshot or name key press and
        ' cleared by a save, so this label appears and disappears on the next tick.
        labEditsNotSaved.Visible = booFormActionsPending

        ' Free steps reported by the laser minus the net steps inserted locally since the history
        ' was last cleared; for example, 300 free with 2 inserted leaves 298.
        intProcessCycleStepsRemaining = frmStart.LaserServerConnection.LaserData.intNumberOfFreeProcessCycleSteps - intLocalStepInsertionCount
        ' Convert that into a percentage
        Dim sinPercentageAvailable As Single
        ' The remaining count is shown as a share of 1000 steps: 298 remaining gives 29.80 % and a
        ' bar position of 30.
        sinPercentageAvailable = CType((intProcessCycleStepsRemaining / 1000) * cToPercentage, Single)

        pbStepMonitor.Text = sinPercentageAvailable.ToString("N2") & " %"
        pbStepMonitor.Position = CInt(sinPercentageAvailable)

        ' The colours are chosen from the step count, not the percentage: fewer than 50 steps is
        ' red, 50 to 99 is yellow and 100 or more is green.
        If intProcessCycleStepsRemaining < cRedPercentageSteps Then
            pbStepMonitor.ColorBarCenter = Color.Red
            pbStepMonitor.ColorBarBorder = Color.Red
        ElseIf intProcessCycleStepsRemaining < cYellowPercentageSteps Then
            pbStepMonitor.ColorBarCenter = Color.Yellow
            pbStepMonitor.ColorBarBorder = Color.Yellow
        Else
            pbStepMonitor.ColorBarCenter = Color.Green
            pbStepMonitor.ColorBarBorder = Color.Green
        End If

        ' At least one row is always kept, so Delete is available only when two or more rows
        ' exist.
        If dgvProcessCycle.Rows.Count > 1 Then
            tslbtnDeleteStep.Enabled = True
        Else
            tslbtnDeleteStep.Enabled = False
        End If

        ' catch a flag to indicate that we require the selected row to be changed back to the first column
        If booPointToFirstCell = True Then
            ' Applied here, after the edit has finished, rather than in the edit events
            ' themselves, so that the grid's own selection handling has already completed.
            dgvProcessCycle.Rows(dgvProcessCycle.CurrentRow.Index).Cells(0).Selected = True
            booPointToFirstCell = False
        End If

    End Sub

    ''' <summary>
    ''' State of the laser read state machine, kept between ticks: the tick counter for the timeout,
    ''' the current stage, and the laser data's last-updated timestamp taken before the request was
    ''' sent.
    ''' </summary>
    Private bytWaitCount As Integer
    Private eLoadingState As ProcessCycleLoadStates
    Private datTimeLastUpdatedBeforeDataRequest As Date

    ''' <summary>
    ''' Started by OpenFromLaserStorage. On the first tick it clears the grid and sends a read
    ''' request, on later ticks it polls until the laser data's timestamp moves past the one
    ''' recorded, and then it copies the cycle into the editor and stops itself.
    ''' </summary>
    Private Sub tmrLoadProcessCycle_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrLoadProcessCycle.Tick
        Const bytMaxWaitLoops As Integer = 30

        ' Check for time out of the wait loop
        If Not eLoadingState = ProcessCycleLoadStates.LastState Then
            ' Every tick short of LastState counts towards the timeout and advances the progress
            ' bar; with 30 loops the bar fills on the 30th tick.
            bytWaitCount += 1
            If bytWaitCount <= bytMaxWaitLoops Then
                pbLoad.Position = bytWaitCount
            Else
                ' After 30 waiting ticks the read is abandoned: the counter and stage are reset,
                ' the timer is stopped and the user is told the data could not be read in time.
                pbLoad.Position = pbLoad.PositionMax
                bytWaitCount = 0
                eLoadingState = ProcessCycleLoadStates.InitialState
                tmrLoadProcessCycle.Enabled = False
                pbLoad.Visible = False
                MessageBox.Show(My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Failed_to_read_process_cycle_data_before_timeout_, My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Failed_to_Read_Data, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        Select Case eLoadingState
            ' Grid and name are cleared first, so nothing from the previous cycle stays on screen
            ' while the read is in progress.
            Case ProcessCycleLoadStates.InitialState
                dgvProcessCycle.Rows.Clear()
                txtProductNameVal.Text = My.Resources.FiberViewResource.rs_Dash
                pbLoad.Visible = True
                pbLoad.PositionMax = bytMaxWaitLoops
                pbLoad.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_pbLoad_T_Loading_Data

                ' Record current data and time
                datTimeLastUpdatedBeforeDataRequest = frmStart.LaserServerConnection.LaserData.clsProcessCycleData(bytRequiredProcessCycleNumber).datLastUpdated

                ' commence data read
                frmStart.ExecuteSingleCommunicationsTask("ReadProcessCycle," & bytRequiredProcessCycleNumber.ToString)
                ' The timestamp is recorded before the request so that any later update, and only
                ' that, counts as a reply.
                eLoadingState = ProcessCycleLoadStates.WaitState

            Case ProcessCycleLoadStates.WaitState
                frmStart.ReadProcessCycleStatus(bytRequiredProcessCycleNumber)
                ' A positive difference means the cycle's data was refreshed after the request;
                ' otherwise the request is sent again on every tick until the timeout.
                If frmStart.LaserServerConnection.LaserData.clsProcessCycleData(bytRequiredProcessCycleNumber).datLastUpdated.Subtract(datTimeLastUpdatedBeforeDataRequest).TotalSeconds > 0 Then
                    pbLoad.Position = pbLoad.PositionMax
                    eLoadingState = ProcessCycleLoadStates.LastState
                Else
                    ' Try again to initiate data request
                    frmStart.ExecuteSingleCommunicationsTask("ReadProcessCycle," & bytRequiredProcessCycleNumber.ToString)
                End If


            Case ProcessCycleLoadStates.LastState
                bytWaitCount = 0
                eLoadingState = ProcessCycleLoadStates.InitialState
                ' A round trip through binary serialisation produces a separate copy, so edits in
                ' the grid do not change the laser cycle collection until the cycle is saved to
                ' the laser.
                clsTempProcessCycle = CType(DeserializeBinary(SerializeBinary(clsProcessCycleData(bytRequiredProcessCycleNumber))), FiberViewClassLib.clsProcessCycle)
                PopulateDataGridViewWithProcessCycleData()
                txtProductNameVal.Text = CStr(clsTempProcessCycle.clsSaveName.objActual)
                labEditing.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labEditing_T_Editing__Laser_File___
                labEditingVal.Text = bytRequiredProcessCycleNumber.ToString()
                tmrLoadProcessCycle.Enabled = False
                pbLoad.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' One-shot timer: it ends the settling period started by a parameter set number change and
    ''' then disables itself.
    ''' </summary>
    Private Sub tmrAdjustDelay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrAdjustDelay.Tick
        booLocallyLoadingParameterSet = False
        tmrAdjustDelay.Enabled = False
    End Sub

#End Region

#Region "Button Events"

    Private Sub tslbtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnNew.Click
        StartEditingNewProcessCycle()
    End Sub

    Private Sub tslbtnOpenFromLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnOpenFromLocal.Click
        OpenFromLocalStorage()
    End Sub

    Private Sub tslbtnSaveToLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSaveToLocal.Click
        SaveToLocalStorage()
    End Sub

    ''' <summary>
    ''' Prints the grid as shown, titled with the name of the file or slot in labEditingVal.
    ''' </summary>
    Private Sub tslbtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnPrint.Click
        clsPrintDataGridView.Print(dgvProcessCycle, " ", My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Process_Cycle___ & labEditingVal.Text)
    End Sub

    Private Sub tslbtnSaveToLaser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSaveToLaser.Click
        SaveToLaserStorage()
    End Sub

    Private Sub tslbtnOpenFromLaser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnOpenFromLaser.Click
        OpenFromLaserStorage()
    End Sub

    Private Sub tslbtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnUndo.Click
        UndoLastAction()
    End Sub

    Private Sub tslbtnInsertStepBefore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnInsertStepBefore.Click
        InsertAStepBeforeSelectedRow()
    End Sub

    Private Sub tslbtnInsertStepAfter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnInsertStepAfter.Click
        InsertAStepAfterSelectedRow()
    End Sub

    Private Sub tslbtnDeleteStep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnDeleteStep.Click
        DeleteSelectedRow()
    End Sub

    ''' <summary>
    ''' The wizard opens modally, and only when NoPermisionAtThisAccessLevel does not refuse the
    ''' current login level.
    ''' </summary>
    Private Sub tslbtnProcessCycleCreationWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tslbtnProcessCycleCreationWizard.Click
        Const Password As Short = 2      ' For Service or above
        ' first check that the user is logged in with the appropriate level of password
        If NoPermisionAtThisAccessLevel(Password, Me) Then
            Exit Sub
        Else
            Dim frmProcessCycleWizard As New frmProcessCycleWizard
            frmProcessCycleWizard.ShowDialog()
        End If
    End Sub

#End Region

#Region "Data Grid Events"

    ''' <summary>
    ''' Every cell edit takes an undo snapshot and marks the form as having unsaved changes, even if
    ''' the value ends up unchanged.
    ''' </summary>
    Private Sub dgvProcessCycle_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvProcessCycle.CellBeginEdit
        SaveUndoInformation()
    End Sub

    Private Sub dgvProcessCycle_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProcessCycle.CellEndEdit

        ' Column 4 is the Data column. Its value is range-checked as soon as editing ends, and any
        ' problem is reported to the user by a message box.
        If e.ColumnIndex = 4 Then
            Dim DataOK As Boolean
            DataOK = VerifyGridModeData(e.RowIndex)
            booPointToFirstCell = True
        End If

    End Sub

    Private Sub dgvProcessCycle_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvProcessCycle.EditingControlShowing
        ' The grid reuses one editing control per column type, so the handler is removed before it
        ' is added; this keeps exactly one DropDownClosed handler attached, however many times the
        ' combo is shown.
        Dim combo As ComboBox = TryCast(e.Control, ComboBox)
        If combo IsNot Nothing Then
            ' Remove an existing event-handler, if present, to avoid 
            ' adding multiple handlers when the editing control is reused.
            RemoveHandler combo.DropDownClosed, _
                AddressOf Me.DGVComboBox_DropDownClosed
            ' Add the event handler.
            AddHandler combo.DropDownClosed, _
                AddressOf Me.DGVComboBox_DropDownClosed
        End If
    End Sub

    Private Sub DGVComboBox_DropDownClosed(ByVal sender As Object, _
                                           ByVal e As System.EventArgs)

        ' Closing a grid combo box asks the display tick to move the selection back to column 0.
        booPointToFirstCell = True

    End Sub

#End Region

#Region "Parameter Events"

    ''' <summary>
    ''' Any character typed into the product name counts as an unsaved edit.
    ''' </summary>
    Private Sub txtProductNameVal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductNameVal.KeyPress
        booFormActionsPending = True
    End Sub

    Private Sub nudParameterSetNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudParameterSetNumber.Leave
        ' Restores the displayed number if the box was left empty, so the text always matches
        ' Value.
        If String.IsNullOrEmpty(nudParameterSetNumber.Text) Then
            nudParameterSetNumber.Text = nudParameterSetNumber.Value.ToString
        End If
    End Sub

    Private Sub nudParameterSetNumber_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudParameterSetNumber.ValueChanged
        ' A change of number requests that parameter set from the laser and suppresses the display
        ' until tmrAdjustDelay fires. Disabling and then re-enabling the timer restarts its
        ' interval, so quick successive changes keep the display suppressed until the last one has
        ' settled.
        intParameterSetBeingShown = Convert.ToInt32(nudParameterSetNumber.Value)
        booLocallyLoadingParameterSet = True
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSet," & intParameterSetBeingShown.ToString)
        tmrAdjustDelay.Enabled = False
        tmrAdjustDelay.Enabled = True
    End Sub

#End Region

#Region "Edit functions"


    ''' <summary>
    ''' Builds the five unsortable columns that the rest of the form addresses by index: 0 Step
    ''' (read-only), 1 Parameter Set, 2 Auto Step, 3 Mode, 4 Data.
    ''' CreateGridRowDataFromProcessCycleStep produces row values in this same order.
    ''' </summary>
    Private Sub SetUpDataGridView()
        dgvProcessCycle.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        dgvProcessCycle.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        dgvProcessCycle.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        dgvProcessCycle.CellBorderStyle = DataGridViewCellBorderStyle.Single
        dgvProcessCycle.GridColor = Color.DimGray
        dgvProcessCycle.DefaultCellStyle.SelectionBackColor = SystemColors.ControlDark

        ' Single-cell selection keeps CurrentRow to one row, which the insert, delete and undo
        ' routines use to work out step positions.
        dgvProcessCycle.SelectionMode = DataGridViewSelectionMode.CellSelect
        dgvProcessCycle.MultiSelect = False

        ' creates the graphical output that the user sees and edits on the Process Cycle DataGridView. 
        ' Adds a read-only text field, three drop down combo boxes, and a text field for data input
        With dgvProcessCycle

            ' Step
            Dim colProcessCycleStep As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
            colProcessCycleStep.HeaderText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Step
            colProcessCycleStep.Name = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Step

            colProcessCycleStep.ReadOnly = True

            ' Parameter Set
            Dim colParameterSet As DataGridViewComboBoxColumn = New DataGridViewComboBoxColumn()
            colParameterSet.HeaderText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Parameter_Set
            colParameterSet.Name = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Parameter_Set

            ' populate the comboboxes with their options
            Dim bytParameterSet As Integer
            ' Items are the strings "1" to "50"; values placed in this column must match one of
            ' them exactly, which is why step data with parameter set 0 is shown as "1".
            For bytParameterSet = 1 To 50
                colParameterSet.Items.Add(bytParameterSet.ToString)
            Next

            ' Auto Step
            Dim colAutoStep As DataGridViewComboBoxColumn = New DataGridViewComboBoxColumn()
            colAutoStep.HeaderText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Auto_Step
            colAutoStep.Name = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Auto_Step
            ' The Yes and No texts are the localised resource strings that
            ' CreateProcessCycleFromGridViewContents and CreateGridRowDataFromProcessCycleStep
            ' compare against.
            colAutoStep.Items.AddRange(My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Yes, My.Resources.FiberViewResource.rs_frmProcessCycleEditor_No)

            ' Output Mode
            Dim colMode As DataGridViewComboBoxColumn = New DataGridViewComboBoxColumn()
            colMode.HeaderText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Mode
            colMode.Name = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Mode
            ' "Shots" maps to ProcessCycleMode.Data and "Duration" to ProcessCycleMode.Counter
            ' when the grid and the object are converted into each other.
            colMode.Items.AddRange(My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Shots, My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Duration)

            ' Output Data
            Dim colOutputData As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
            ' Trailing spaces on the header text make the auto-sized Data column wider than its
            ' heading alone would.
            colOutputData.HeaderText = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Data & "      "
            colOutputData.Name = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Data

            .Columns.AddRange(New DataGridViewColumn() {colProcessCycleStep, colParameterSet, colAutoStep, colMode, colOutputData})

            Dim column As Integer
            ' Sorting is turned off so that row order always equals step order; the row index plus
            ' one is used as the step number throughout the form.
            For column = 0 To 4
                .Columns(column).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Shades the read-only Step column so it looks different from the editable columns.
            .Columns(0).DefaultCellStyle.BackColor = SystemColors.ButtonFace

            .AutoResizeColumns()
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds every row from clsTempProcessCycle. Any grid content not yet copied back by
    ''' CreateProcessCycleFromGridViewContents is lost, so callers copy the grid into the object
    ''' first when they need to keep edits.
    ''' </summary>
    Private Sub PopulateDataGridViewWithProcessCycleData()
        Dim intNumberOfSteps As Integer
        Dim intStepNumber As Integer

        ' clear the DataGridView
        dgvProcessCycle.Rows.Clear()

        ' Steps are numbered from 1 in the object; with a step count of 0 the loop does not run
        ' and the grid stays empty.
        intNumberOfSteps = CInt(clsTempProcessCycle.NumberOfSteps.objActual)

        ' copy the data from object to the DataGridView     
        For intStepNumber = 1 To intNumberOfSteps
            dgvProcessCycle.Rows.Add(CreateGridRowDataFromProcessCycleStep(intStepNumber))
        Next
    End Sub

    ' the setting of Parameter Set to 1 to ensure that the drop down boxes in the Grid Data are automatically that 
    ' also each new Process Cycle is set to run on a single cycle only (its only got one step)
    Private Sub CreateDefaultProcessCycle()
        ' Only step 1 is written; data in higher steps is left as it was, but with a step count of
        ' 1 only step 1 is shown or saved.
        clsTempProcessCycle.NumberOfSteps.objActual = cDefaultNumberOfSteps

        ' Set default data on laser
        clsTempProcessCycle.clsProcessCycleStep(1).ParameterSetNumber.objActual = cDefaultParameterSetNumber
        clsTempProcessCycle.clsProcessCycleStep(1).OutputMode.objActual = cDefaultOutputMode
        clsTempProcessCycle.clsProcessCycleStep(1).OutputData.objActual = cDefaultOutputModeData
        clsTempProcessCycle.clsProcessCycleStep(1).AutoStep.objActual = CInt(cDefaultAutoStepMode)
    End Sub

    ''' <summary>
    ''' Used on load and by the New button. If the user keeps pending edits nothing changes;
    ''' otherwise the history is cleared and the grid shows a single default step.
    ''' </summary>
    Private Sub StartEditingNewProcessCycle()

        ' Prompt the user that no changes have been saved
        If ProceedWithoutSaving() = False Then
            Exit Sub
        Else
            ' Clear history data
            ClearAllHistoryData()

            ' update clsTempProcessCycle to default values, which is one step, with parameter set 1
            CreateDefaultProcessCycle()

            ' refresh the GridView to be consistent with clsTempProcessCycle data
            PopulateDataGridViewWithProcessCycleData()

        End If

    End Sub

    ''' <summary>
    ''' Inserts a default step at the position of the selected row, so the selected step and every
    ''' step after it move down one.
    ''' </summary>
    Private Sub InsertAStepBeforeSelectedRow()

        Dim intStepLocation As Integer

        ' With an empty grid the new step becomes step 1.
        If dgvProcessCycle.Rows.Count = 0 Then
            intStepLocation = 1
        Else
            ' The zero-based row index plus one is the selected step's number; with row 2 selected
            ' the new step becomes step 3 and the old step 3 becomes step 4.
            intStepLocation = dgvProcessCycle.CurrentRow.Index + 1
        End If

        ' The snapshot is taken before the grid is copied into the object and the step is
        ' inserted, so Undo returns to the state before the insertion.
        SaveUndoInformation()
        CreateProcessCycleFromGridViewContents()
        InsertStepIntoProcessCycle(intStepLocation)
        PopulateDataGridViewWithProcessCycleData()
        ' Selects the new step, which sits at row index step number minus one.
        dgvProcessCycle.Rows(intStepLocation - 1).Cells(0).Selected = True
        intLocalStepInsertionCount += 1

    End Sub

    ''' <summary>
    ''' Inserts a default step directly below the selected row; with the last row selected it is
    ''' added at the end.
    ''' </summary>
    Private Sub InsertAStepAfterSelectedRow()
        Dim intStepLocation As Integer

        If dgvProcessCycle.Rows.Count = 0 Then
            intStepLocation = 1
        Else
            ' Index plus two places the new step after the selected one; with row 2 (step 3)
            ' selected the new step becomes step 4.
            intStepLocation = dgvProcessCycle.CurrentRow.Index + 2
        End If

        SaveUndoInformation()
        CreateProcessCycleFromGridViewContents()
        InsertStepIntoProcessCycle(intStepLocation)
        PopulateDataGridViewWithProcessCycleData()
        dgvProcessCycle.Rows(intStepLocation - 1).Cells(0).Selected = True
        intLocalStepInsertionCount += 1

    End Sub

    ''' <summary>
    ''' Shifts steps up by one from the end down to intStepLocation, writes default values into the
    ''' freed slot and adds one to the step count. For 3 steps with insertion at 2, step 3 is copied
    ''' to 4, then step 2 to 3, then step 2 gets the defaults and the count becomes 4.
    ''' </summary>
    Private Sub InsertStepIntoProcessCycle(ByVal intStepLocation As Integer)
        Dim intNumberOfSteps As Integer
        Dim intStepNumber As Integer

        intNumberOfSteps = CInt(clsTempProcessCycle.NumberOfSteps.objActual)

        ' If the StepLocation is not the very last step then
        ' copy contents of current step to the next higher number. 
        ' Do this for all steps before the current step being inserted
        For intStepNumber = intNumberOfSteps To intStepLocation Step -1
            ' Copying runs from the highest step downwards so that each step is moved before it is
            ' overwritten. When intStepLocation is one past the last step the loop does not run.
            clsTempProcessCycle.clsProcessCycleStep(intStepNumber + 1).ParameterSetNumber.objActual = clsTempProcessCycle.clsProcessCycleStep(intStepNumber).ParameterSetNumber.objActual
            clsTempProcessCycle.clsProcessCycleStep(intStepNumber + 1).OutputMode.objActual = clsTempProcessCycle.clsProcessCycleStep(intStepNumber).OutputMode.objActual
            clsTempProcessCycle.clsProcessCycleStep(intStepNumber + 1).OutputData.objActual = clsTempProcessCycle.clsProcessCycleStep(intStepNumber).OutputData.objActual
            clsTempProcessCycle.clsProcessCycleStep(intStepNumber + 1).AutoStep.objActual = clsTempProcessCycle.clsProcessCycleStep(intStepNumber).AutoStep.objActual
        Next

        ' Set default data on laser
        clsTempProcessCycle.clsProcessCycleStep(intStepLocation).ParameterSetNumber.objActual = cDefaultParameterSetNumber
        ' The inserted step gets the same defaults as a new cycle: parameter set 1, Data mode,
        ' data 1, auto step On.
        clsTempProcessCycle.clsProcessCycleStep(intStepLocation).OutputMode.objActual = cDefaultOutputMode
        clsTempProcessCycle.clsProcessCycleStep(intStepLocation).OutputData.objActual = cDefaultOutputModeData
        clsTempProcessCycle.clsProcessCycleStep(intStepLocation).AutoStep.objActual = CInt(cDefaultAutoStepMode)

        ' The step count is raised only after the shift, because the loop starts from the old
        ' count.
        clsTempProcessCycle.NumberOfSteps.objActual += 1

    End Sub

    ''' <summary>
    ''' Deletes the selected step unless it is the first row, so a cycle always keeps at least step
    ''' 1. After the delete the grid is rebuilt and the row above the removed one is selected;
    ''' removing row index 3 selects row index 2.
    ''' </summary>
    Private Sub DeleteSelectedRow()
        ' use CurrentRow property to identify the current row

        Dim intStepLocation As Integer

        ' Only remove a row if it is not the first row of the Data Grid View
        ' If only Data Grid View contains one row, then the following code will not find a valid row if the first criteria is not satisfied
        If dgvProcessCycle.CurrentRow.Index > 0 AndAlso _
            dgvProcessCycle.CurrentRow.Index <> dgvProcessCycle.Rows.Count Then

            ' Get the current row number in order that the correct row can be highlighted after the
            ' data grid has been re-populated
            intStepLocation = dgvProcessCycle.CurrentRow.Index

            ' The snapshot is taken before the row is removed, so Undo restores it.
            SaveUndoInformation()

            ' remove current row from datagrid view
            dgvProcessCycle.Rows.RemoveAt(dgvProcessCycle.CurrentRow.Index)
            CreateProcessCycleFromGridViewContents()
            PopulateDataGridViewWithProcessCycleData()
            ' intStepLocation holds the removed row's index, and the row above it always exists
            ' because index 0 is never removed.
            dgvProcessCycle.Rows(intStepLocation - 1).Cells(0).Selected = True
            ' Deleting balances an insertion for the free-step monitor; after a save or load the
            ' count restarts from zero, so it can go negative.
            intLocalStepInsertionCount -= 1
        Else
            Exit Sub
        End If
    End Sub

#End Region

#Region "History"

    ''' <summary>
    ''' Pushes a serialised copy of clsTempProcessCycle onto colHistory, so each call adds one undo
    ''' level. Callers call it before changing the object or the grid.
    ''' </summary>
    Private Sub SaveUndoInformation()
        ' add current state of object to history list (colHistory)
        colHistory.Add(SerializeBinary(clsTempProcessCycle))

        ' Then enable the UndoLastAction button 
        tslbtnUndo.Enabled = True

        ' Data will consequently be edited so prompt the user to save before exiting
        booFormActionsPending = True
    End Sub

    ''' <summary>
    ''' Restores the most recent snapshot and removes it from colHistory, then rebuilds the grid and
    ''' reselects the previous row if it still exists.
    ''' </summary>
    Private Sub UndoLastAction()
        Dim intCurrentRow As Integer

        ' The row is read before the grid is rebuilt, because rebuilding resets the current row.
        intCurrentRow = dgvProcessCycle.CurrentRow.Index

        ' sent the current object state to the last saved one in the collection
        clsTempProcessCycle = CType(DeserializeBinary(CType(colHistory(colHistory.Count), MemoryStream)), FiberViewClassLib.clsProcessCycle)

        ' remove that saved state from the history
        colHistory.Remove(colHistory.Count)

        ' Disable Undo button if no other data is saved
        If colHistory.Count = 0 Then
            tslbtnUndo.Enabled = False
        End If

        ' rebuild the display to reflect changes
        PopulateDataGridViewWithProcessCycleData()

        ' After undoing an insertion the grid can be shorter, so the old row index is reselected
        ' only if it is still in range.
        If intCurrentRow <= (dgvProcessCycle.Rows.Count - 1) Then
            dgvProcessCycle.Rows(intCurrentRow).Cells(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Called after every save or load and when a new cycle is started, so Undo never reaches back
    ''' past a point where the cycle was stored or replaced.
    ''' </summary>
    Private Sub ClearAllHistoryData()
        ' clear current state of object to history list (colHistory)
        colHistory.Clear()

        ' Then disable the UndoLastAction button 
        tslbtnUndo.Enabled = False

        ' Resetting the insertion count makes the step monitor match the free step count reported
        ' by the laser again.
        intLocalStepInsertionCount = 0

    End Sub

#End Region

#Region "Data Storage Control Functions"

    ''' <summary>
    ''' Validates every row, asks for a file name, copies the grid and product name into
    ''' clsTempProcessCycle and writes it as a binary-serialised .fpc file. Any invalid row stops
    ''' the save before the dialog opens, and Cancel leaves the pending edits unsaved.
    ''' </summary>
    Private Sub SaveToLocalStorage()
        ' check for and create (if it doesn't exist) a 'ProcessCycles' folder
        Dim objFileSystem As New Scripting.FileSystemObject

        ' The ProcessCycles folder under the application folder is created on first use so that
        ' the dialog can open in it.
        If objFileSystem.FolderExists(strApplicationFileFolder & "\ProcessCycles") = False Then
            MkDir(strApplicationFileFolder & "\ProcessCycles")
        End If
        objFileSystem = Nothing

        ' Prompt user for name of file to save to
        Dim DialogResult As DialogResult

        ' check data is valid before saving locally
        Dim intStep As Integer
        ' VerifyGridModeData shows its own message for the first bad row; no further rows are
        ' checked after that.
        For intStep = 0 To dgvProcessCycle.Rows.Count - 1
            If VerifyGridModeData(intStep) = False Then
                Exit Sub
            End If
        Next

        ' OverwritePrompt asks for confirmation before an existing file is replaced.
        With SaveFileDialog1
            .Title = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Save_Process_Cycle
            .FileName = ""
            .AddExtension = True
            .InitialDirectory = strApplicationFileFolder & "\ProcessCycles"
            .Filter = "Fiber Laser Process Cycles (*.fpc)|*.fpc"
            .OverwritePrompt = True
            DialogResult = .ShowDialog
        End With


        ' Grid contents are copied into the object only after the user confirms, so cancelling
        ' leaves clsTempProcessCycle as it was.
        If Not DialogResult = DialogResult.Cancel Then

            ' first get the latest grid data
            CreateProcessCycleFromGridViewContents()

            ' The product name is saved in the object with the steps, and the open routines put it
            ' back into the text box.
            clsTempProcessCycle.clsSaveName.objActual = txtProductNameVal.Text

            ' Create a file stream & binary formatter
            Dim fs As New FileStream(SaveFileDialog1.FileName, FileMode.Create)
            ' The Finally block closes the file even if serialising throws; the exception itself
            ' is not caught here.
            Dim formatter As New BinaryFormatter

            ' Serialize the object into the file stream, closing it whether or not that succeeds
            Try
                formatter.Serialize(fs, clsTempProcessCycle)
            Finally
                fs.Close()
            End Try

            'Reset the prompt value since the data are no longer 'on-screen', i.e. no edits are pending
            booFormActionsPending = False

            ' And clear the history to prevent an attempted undo of this feature
            ClearAllHistoryData()

        End If
    End Sub

    ''' <summary>
    ''' Asks before discarding pending edits, lets the user pick an .fpc file, deserialises it into
    ''' clsTempProcessCycle and shows it. A read error is reported in frmMsgBox and leaves the grid
    ''' unchanged.
    ''' </summary>
    Private Sub OpenFromLocalStorage()
        ' check for and create (if it doesn't exist) a 'ProcessCycles' folder
        Dim objFileSystem As New Scripting.FileSystemObject

        If objFileSystem.FolderExists(strApplicationFileFolder & "\ProcessCycles") = False Then
            MkDir(strApplicationFileFolder & "\ProcessCycles")
        End If
        objFileSystem = Nothing

        ' Proceed only if the user is prepared to scrap any changes
        If ProceedWithoutSaving() = False Then
            Exit Sub
        End If

        Dim DialogResult As DialogResult

        With OpenFileDialog1
            .Title = "Open Process Cycle Data File"
            .FileName = ""
            .AddExtension = True
            .InitialDirectory = strApplicationFileFolder & "\ProcessCycles"
            .Filter = "Fiber Laser Process Cycles (*.fpc)|*.fpc"
            DialogResult = .ShowDialog
        End With


        If Not DialogResult = DialogResult.Cancel Then
            ' Errors from opening the file, deserialising or updating the display are all caught
            ' here and reported to the user.
            Try
                ' Create a file stream & binary formatter
                Dim fs As Object = New FileStream(OpenFileDialog1.FileName, FileMode.Open)
                ' The binder set on the formatter decides which types the names stored in the file
                ' are resolved to during deserialisation.
                Dim formatter As New BinaryFormatter With {.Binder = New FiberViewClassLib.clsProcessCycleBinder}

                ' Deserialize the object from the file stream, closing it whether or not that succeeds
                Try
                    ' clsTempProcessCycle is replaced only if Deserialize returns; if it throws,
                    ' the previous cycle stays in place.
                    clsTempProcessCycle = CType(formatter.Deserialize(fs), FiberViewClassLib.clsProcessCycle)
                Finally
                    fs.close()
                End Try

                ' refresh the GridView to be consistent with clsTempProcessCycle data
                PopulateDataGridViewWithProcessCycleData()

                ' update the product name on the form
                txtProductNameVal.Text = CStr(clsTempProcessCycle.clsSaveName.objActual)

                ' And clear the history
                ClearAllHistoryData()

                ' show so user knows which file is currently being edited
                labEditing.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_labEditing_T_Editing__Local_File___
                labEditingVal.Text = System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName).ToString

            Catch ex As Exception
                ' Whoops! Error...
                Dim frmMsgBox As New frmMsgBox
                ' The exception's message is passed to frmMsgBox together with localised title and
                ' heading texts.
                frmMsgBox.ShowDialog(My.Resources.FiberViewResource.rs_Error, My.Resources.FiberViewResource.rs_OpeningBinaryFile + " " + My.Resources.FiberViewResource.rs_Error, ex.Message, "", MessageBoxButtons.OK)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Validates every row, then lets the user choose a laser process cycle slot. The edited cycle
    ''' is copied into that slot of the local collection, written to the server and applied with a
    ''' SetProcessCycle command, and the form records the slot as the one being edited.
    ''' </summary>
    Private Sub SaveToLaserStorage()
        ' Display a list of the Process Cycle Storage locations on the laser, 
        ' allow the user to choose which location to save the current file to and then from locally are both 
        ' kept on the server so the user can stop editing the current file and continue at a later time.
        With New dlgSelectProcessCycle

            ' check data is valid before saving to laser
            Dim intStep As Integer
            ' Validation runs before the slot dialog is shown; a bad row ends the save without any
            ' dialog.
            For intStep = 0 To dgvProcessCycle.Rows.Count - 1
                If VerifyGridModeData(intStep) = False Then
                    Exit Sub
                End If
            Next

            .Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Select_Process_Cycle
            .labMessage.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Please_select_Laser_Process_Cycle_location_to_be_used

            ' preselect the last used process cycle location
            If bytRequiredProcessCycleNumber > 0 Then
                ' Slot numbers start at 1 and combo indices at 0, so slot 3 preselects index 2; a
                ' number of 0 leaves the dialog's own default selection.
                .intRequestedIndex = bytRequiredProcessCycleNumber - 1
            End If

            ' we start by displaying the next free process cycle location,
            ' otherwise, we display the last one that was used (that is stored in the variable <bytRequiredProcessCycleNumber>)
            .ShowDialog(Me)
            If .DialogResult = DialogResult.OK Then
                ' The chosen slot is stored in bytRequiredProcessCycleNumber, which the load timer
                ' and later dialogs also use.
                bytRequiredProcessCycleNumber = CByte(.cboProcessCycle.SelectedIndex + 1)

                ' transfer data from grid to object
                CreateProcessCycleFromGridViewContents()

                ' Set the name according to the field on the edit screen
                clsTempProcessCycle.clsSaveName.objActual = txtProductNameVal.Text

                ' Update the laser file collection to reflect the change
                clsProcessCycleData(bytRequiredProcessCycleNumber) = CType(DeserializeBinary(SerializeBinary(clsTempProcessCycle)), FiberViewClassLib.clsProcessCycle)

                ' transfer from object to the Laser server and hence to the laser itself
                frmStart.WriteEntireProcessCycleStatusToServer(bytRequiredProcessCycleNumber)
                ' The whole cycle is written to the server first and then the SetProcessCycle
                ' command for that slot is sent.
                frmStart.ExecuteSingleCommunicationsTask("SetProcessCycle," & bytRequiredProcessCycleNumber.ToString)

                ' show so user knows which file is currently being edited
                labEditing.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Editing__Laser_File___
                labEditingVal.Text = CStr(.cboProcessCycle.SelectedIndex + 1)

                'Reset the prompt value since the data is no longer 'on-screen', i.e. no edits are pending
                booFormActionsPending = False

                ' And clear the history
                ClearAllHistoryData()

                ' If the process cycle being edited here is also running on the laser then ensure main form updates the laser process cycle status
                If bytRequiredProcessCycleNumber = clsActiveProcessCycle.objActual Then
                    ' Raises booActiveProcessCycleHasChanged when the saved slot is the laser's
                    ' active process cycle, so the main form refreshes its status for it.
                    booActiveProcessCycleHasChanged = True
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Asks before discarding pending edits and lets the user pick a laser slot; the reading itself
    ''' happens in tmrLoadProcessCycle_Tick, which this method only starts.
    ''' </summary>
    Private Sub OpenFromLaserStorage()
        ' Proceed only if the user is prepared to scrap any changes
        If ProceedWithoutSaving() = False Then
            Exit Sub
        End If

        With New dlgSelectProcessCycle

            .Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Select_Process_Cycle
            .labMessage.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Please_select_Process_Cycle_to_be_loaded_from_Laser

            ' preselect the last used process cycle location
            If bytRequiredProcessCycleNumber > 0 Then
                .intRequestedIndex = bytRequiredProcessCycleNumber - 1
            End If

            ' we start by displaying the next free process cycle location,
            ' otherwise, we display the last one that was used (that is stored in the variable <bytRequiredProcessCycleNumber>)
            .ShowDialog(Me)
            If .DialogResult = DialogResult.OK Then
                ' The slot number must be set before the timer runs, because every stage of the
                ' load reads it.
                bytRequiredProcessCycleNumber = CByte(.cboProcessCycle.SelectedIndex + 1)
                ' Enable timer to commence data upload to the laser server
                tmrLoadProcessCycle.Enabled = True

                ' show so user knows which file is currently being edited
                labEditing.Text = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Editing__Laser_File___
                labEditingVal.Text = CStr(.cboProcessCycle.SelectedIndex + 1)

                ' And clear the history
                ClearAllHistoryData()
            End If

        End With
    End Sub

#End Region

#Region "Data Grid Manipulation Functions"
    ''' <summary>
    ''' Copies every grid row into the step of the same number in clsTempProcessCycle and sets the
    ''' step count to the row count. Step slots above the new count keep their old contents but fall
    ''' outside the count.
    ''' </summary>
    Private Sub CreateProcessCycleFromGridViewContents()
        Dim intNumberOfSteps As Integer
        Dim intStepNumber As Integer

        ' Row index i holds step i + 1, which relies on the columns being unsortable.
        intNumberOfSteps = dgvProcessCycle.Rows.Count

        ' Read the data from the DataGridView input and place into the temporary object for future storage
        For intStepNumber = 1 To intNumberOfSteps

            ' Parameter Set
            clsTempProcessCycle.clsProcessCycleStep(intStepNumber).ParameterSetNumber.objActual = dgvProcessCycle.Rows(intStepNumber - 1).Cells(1).Value

            ' Auto Step
            If dgvProcessCycle.Rows(intStepNumber - 1).Cells(2).Value.ToString = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Yes Then
                ' Any Auto Step text other than the localised Yes is stored as Off.
                clsTempProcessCycle.clsProcessCycleStep(intStepNumber).AutoStep.objActual = CInt(LaserConstants.OnOffStates.On)
            Else
                clsTempProcessCycle.clsProcessCycleStep(intStepNumber).AutoStep.objActual = CInt(LaserConstants.OnOffStates.Off)
            End If

            ' Output Mode
            If dgvProcessCycle.Rows(intStepNumber - 1).Cells(3).Value.ToString = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Shots Then
                ' "Shots" is stored as Data mode; any other Mode text is stored as Counter mode.
                clsTempProcessCycle.clsProcessCycleStep(intStepNumber).OutputMode.objActual = LaserConstants.ProcessCycleMode.Data
            Else
                clsTempProcessCycle.clsProcessCycleStep(intStepNumber).OutputMode.objActual = LaserConstants.ProcessCycleMode.Counter
            End If

            ' Output Data
            clsTempProcessCycle.clsProcessCycleStep(intStepNumber).OutputData.objActual = dgvProcessCycle.Rows(intStepNumber - 1).Cells(4).Value
        Next

        ' update the number of steps element too (end of the DataGridView)
        clsTempProcessCycle.NumberOfSteps.objActual = dgvProcessCycle.Rows.Count
    End Sub

    ''' <summary>
    ''' Shows a dash in every value label and redraws the graph with zero width, frequency, mean and
    ''' peak, with red-lining off, so nothing from the previous parameter set remains on screen
    ''' while a new one loads.
    ''' </summary>
    Private Sub ClearAllParameterDisplays()
        ' Display a null (-) value to indicate no state
        labOutputModeVal.Text = My.Resources.FiberViewResource.rs_Dash
        labMeanDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
        labPeakDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
        labFrequencyVal.Text = My.Resources.FiberViewResource.rs_Dash
        labWidthVal.Text = My.Resources.FiberViewResource.rs_Dash
        labRampUpVal.Text = My.Resources.FiberViewResource.rs_Dash
        labRampDownVal.Text = My.Resources.FiberViewResource.rs_Dash

        booRedLining = False


        ' Passes the same limits, margins and flags as the live drawing in tmrUpdateDisplay_Tick,
        ' so only the output values differ.
        DrawExpectedLaserOutputGraphDisplay(Me, _
                                            picOutputDisplay, _
                                            intYAxisGraphScaleFactor, _
                                            eLaserOutputMode, _
                                            0, _
                                            0, _
                                            0, _
                                            0, _
                                            sinMaximumDemandLevel, _
                                            booRedLining, _
                                            intYAxisGraphPercentageHeadroom, _
                                            sinDeratedFiberPierceScaleFactor, _
                                            intCyclesToDisplayOnGraph, _
                                            intGraphLeftMargin, _
                                            intGraphRightMargin, _
                                            intGraphBaseMargin, _
                                            intGraphTopMargin, _
                                            True, _
                                            clsLaserSpec.sinOutputThreshold, _
                                            False, _
                                            modLaserDefs.eEPCMode.cEPCOff, _
                                            0)

    End Sub

    ''' <summary>
    ''' Fills the value labels for the parameter set being shown. Each value is enabled only for the
    ''' modes where it applies and otherwise shows a dash; ramp times are always shown.
    ''' </summary>
    Private Sub UpdateParameterStatusDisplay()

        ' The mode label is read directly from the parameter set, but the Select blocks below test
        ' eLaserOutputMode, which tmrUpdateDisplay_Tick updates after this call, so they follow a
        ' mode change one tick later.
        labOutputModeVal.Text = GetDisplayTextFromOutputMode(CType(clsParameterSetData(intParameterSetBeingShown).clsShapeLibraryID.objActual, OutputMode))

        ' Update Mean Demand (%)
        Select Case eLaserOutputMode
            ' Mean demand applies to every mode except Fiber_Pierce and is shown with one decimal
            ' place.
            Case OutputMode.CW, OutputMode.Single_Sector_Pulse, OutputMode.Sine, OutputMode.User_1_Output_Shape_Table To OutputMode.User_10_Output_Shape_Table
                labMeanDemandVal.Enabled = True
                labMeanDemandVal.Text = Format(GetMeanValueActual(intParameterSetBeingShown), "0.0")
            Case Else
                labMeanDemandVal.Enabled = False
                labMeanDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
        End Select

        Select Case eLaserOutputMode
            Case OutputMode.Single_Sector_Pulse, OutputMode.Fiber_Pierce, OutputMode.Sine, OutputMode.User_1_Output_Shape_Table To OutputMode.User_10_Output_Shape_Table
                labPeakDemandVal.Enabled = True
                labPeakDemandVal.Text = Format(GetPeakValueActual(intParameterSetBeingShown), "0.0")
            Case Else
                labPeakDemandVal.Enabled = False
                labPeakDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
        End Select

        Select Case eLaserOutputMode
            Case OutputMode.Single_Sector_Pulse, OutputMode.Fiber_Pierce, OutputMode.Sine, OutputMode.User_1_Output_Shape_Table To OutputMode.User_10_Output_Shape_Table
                labFrequencyVal.Enabled = True
                ' The scaled integer is divided by its scale factor to get hertz and then
                ' converted to kilohertz; for example, a stored 200000 with a scale factor of 10
                ' gives "20.00".
                labFrequencyVal.Text = Format(CDbl(clsParameterSetData(intParameterSetBeingShown).clsModulationFrequency.objActual) / CDbl(clsParameterLimits.clsModulationFrequency.lonScaleFactor) * cHertzToKiloHertz, "0.00")
            Case Else
                labFrequencyVal.Enabled = False
                labFrequencyVal.Text = My.Resources.FiberViewResource.rs_Dash
        End Select

        Select Case eLaserOutputMode
            Case OutputMode.Single_Sector_Pulse, OutputMode.User_1_Output_Shape_Table To OutputMode.User_10_Output_Shape_Table
                labWidthVal.Enabled = True
                ' Width applies only to single-sector pulse and the user shape tables; the value
                ' in seconds is shown in microseconds with no decimals.
                labWidthVal.Text = Format(CDbl(clsParameterSetData(intParameterSetBeingShown).clsModulationWidth.objActual) / CDbl(clsParameterLimits.clsModulationWidth.lonScaleFactor) * cSecondsToMicroseconds, "0")
            Case Else
                labWidthVal.Enabled = False
                labWidthVal.Text = My.Resources.FiberViewResource.rs_Dash
        End Select

        ' Ramp times are shown as the stored value divided by the parameter limit scale factor, to
        ' two decimal places.
        labRampUpVal.Text = Format(CDbl(clsParameterSetData(intParameterSetBeingShown).clsRampUpTime.objActual) / CDbl(clsParameterLimits.clsRampUpTime.lonScaleFactor), "0.00")
        labRampDownVal.Text = Format(CDbl(clsParameterSetData(intParameterSetBeingShown).clsRampDownTime.objActual) / CDbl(clsParameterLimits.clsRampDownTime.lonScaleFactor), "0.00")
    End Sub

    ''' <summary>
    ''' Produces the five cell strings for one step in grid column order: step number, parameter
    ''' set, Yes/No, Shots/Duration and data. The strings used must match the combo column items
    ''' exactly.
    ''' </summary>
    Private Function CreateGridRowDataFromProcessCycleStep(ByVal intStepNumber As Integer) As String()
        ' convert the integer contents of this step to a string
        Dim strStepNumber As String
        Dim strParameterSet As String
        Dim strAutoStep As String
        Dim strOutputMode As String
        Dim strOutputData As String

        strStepNumber = intStepNumber.ToString

        ' set the Parameter Set to 1 if absent from the process cycle definition
        strParameterSet = clsTempProcessCycle.clsProcessCycleStep(intStepNumber).ParameterSetNumber.objActual.ToString
        ' A parameter set of 0, as in a step that was never set, is shown as "1" because "0" is
        ' not one of the combo column's items.
        If CDbl(strParameterSet) = 0 Then
            strParameterSet = CStr(1)
        End If

        ' Only OnOffStates.On is shown as Yes; any other stored value is shown as No.
        If clsTempProcessCycle.clsProcessCycleStep(intStepNumber).AutoStep.objActual = LaserConstants.OnOffStates.On Then
            strAutoStep = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Yes
        Else
            strAutoStep = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_No
        End If

        If clsTempProcessCycle.clsProcessCycleStep(intStepNumber).OutputMode.objActual = LaserConstants.ProcessCycleMode.Data Then
            strOutputMode = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Shots
        Else
            strOutputMode = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Duration
        End If

        strOutputData = clsTempProcessCycle.clsProcessCycleStep(intStepNumber).OutputData.objActual.ToString

        ' The order here must match the column order set up in SetUpDataGridView.
        Return New String() {strStepNumber, strParameterSet, strAutoStep, strOutputMode, strOutputData}

    End Function

#End Region

#Region "Serialisation"
    ''' <summary>
    ''' Serialises any serialisable object into a new memory stream and leaves the stream open. Used
    ''' for undo snapshots and, together with DeserializeBinary, to make separate copies of process
    ''' cycles.
    ''' </summary>
    Private Function SerializeBinary(ByVal obj As Object) As MemoryStream
        Dim binaryFmt As New BinaryFormatter
        Dim memStrm As New MemoryStream()
        ' After writing, the stream's position is at its end, which is why DeserializeBinary moves
        ' it back to the start before reading.
        binaryFmt.Serialize(memStrm, obj)
        Return memStrm
    End Function

    ''' <summary>
    ''' Rebuilds an object from a stream written by SerializeBinary; callers cast the result to
    ''' clsProcessCycle.
    ''' </summary>
    Private Function DeserializeBinary(ByVal memStrm As MemoryStream) As Object
        memStrm.Position = 0 'If the stream is being read, you don't want to start at the end
        Dim binaryFmt As BinaryFormatter = New BinaryFormatter
        ' This formatter has no binder set, unlike the one used for opening local files.
        Dim obj As Object = binaryFmt.Deserialize(memStrm)
        Return obj
    End Function
#End Region

#Region "Miscellaneous functions"
    ''' <summary>
    ''' Returns True when there are no unsaved edits, or when the user answers Yes to discarding
    ''' them; a Yes also clears booFormActionsPending. A No returns False and leaves the flag set,
    ''' and every caller then stops what it was doing.
    ''' </summary>
    Private Function ProceedWithoutSaving() As Boolean
        If booFormActionsPending Then
            If MessageBox.Show(My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Edits_have_not_been_saved_ + Environment.NewLine + My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Do_you_want_to_continue_without_saving_, My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Edits_Not_Saved, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Clearing the flag here stops the prompt appearing a second time, for example
                ' when a later close follows a load.
                ProceedWithoutSaving = True
                booFormActionsPending = False
            Else
                ProceedWithoutSaving = False
            End If
        Else
            ProceedWithoutSaving = True
        End If
    End Function

    ''' <summary>
    ''' Checks one row's Data cell: it must be a non-negative whole number, and in both Shots and
    ''' Duration mode it may not exceed 10000. Zero passes, and the messages describe it as
    ''' infinite. Each failure shows a message naming the step number (row index plus one) and
    ''' returns False.
    ''' </summary>
    Private Function VerifyGridModeData(ByVal intRowToBeChecked As Integer) As Boolean

        ' The result starts as True, and each failed check sets it to False.
        VerifyGridModeData = True

        ' Verify that a positive integer is present in the Data field
        If CheckIfPositiveIntegerValue(dgvProcessCycle.Rows(intRowToBeChecked).Cells(4).Value.ToString) = True Then

            ' if positive then check that it is within range for the operating mode
            If dgvProcessCycle.Rows(intRowToBeChecked).Cells(3).Value.ToString = My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Shots Then
                ' Both modes share the limit of 10000; only the message wording and the ms unit
                ' differ between them.
                If dgvProcessCycle.Rows(intRowToBeChecked).Cells(4).Value > 10000S Then
                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Value_entered_for_number_of_shots__ + dgvProcessCycle.Rows(intRowToBeChecked).Cells(4).Value.ToString + My.Resources.FiberViewResource.rs_frmProcessCycleEditor___for_step_number_ + (intRowToBeChecked + 1).ToString + Environment.NewLine + My.Resources.FiberViewResource.rs_frmProcessCycleEditor_is_greater_than_the_maximum_allowable__ + CShort(10000).ToString + ")" + Environment.NewLine + Environment.NewLine + My.Resources.FiberViewResource.rs_frmProcessCycleEditor_For_infinite_number_of_shots_enter_zero, My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Bad_Data_Value, MessageBoxButtons.OK, MessageBoxIcon.Question)
                    VerifyGridModeData = False
                ElseIf dgvProcessCycle.Rows(intRowToBeChecked).Cells(4).Value < 0 Then
                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Value_entered_for_number_of_shots__ + dgvProcessCycle.Rows(intRowToBeChecked).Cells(4).Value.ToString + My.Resources.FiberViewResource.rs_frmProcessCycleEditor___for_step_number_ + (intRowToBeChecked + 1).ToString + Environment.NewLine + My.Resources.FiberViewResource.rs_frmProcessCycleEditor_is_less_than_the_minimum_allowable__1_ + Environment.NewLine + Environment.NewLine + My.Resources.FiberViewResource.rs_frmProcessCycleEditor_For_infinite_number_of_shots_enter_zero, My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Bad_Data_Value, MessageBoxButtons.OK, MessageBoxIcon.Question)
                    VerifyGridModeData = False
                End If
            Else
                If dgvProcessCycle.Rows(intRowToBeChecked).Cells(4).Value > 10000S Then
                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Value_entered_for_step_duration__ + dgvProcessCycle.Rows(intRowToBeChecked).Cells(4).Value.ToString + My.Resources.FiberViewResource.rs_frmProcessCycleEditor__ms__for_step_number_ + (intRowToBeChecked + 1).ToString + Environment.NewLine + My.Resources.FiberViewResource.rs_frmProcessCycleEditor_is_greater_than_the_maximum_allowable__ + CShort(10000).ToString + My.Resources.FiberViewResource.rs_frmProcessCycleEditor__ms_ + Environment.NewLine + Environment.NewLine + My.Resources.FiberViewResource.rs_frmProcessCycleEditor_For_infinite_duration_enter_zero, My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Bad_Data_Value, MessageBoxButtons.OK, MessageBoxIcon.Question)
                    VerifyGridModeData = False
                ElseIf dgvProcessCycle.Rows(intRowToBeChecked).Cells(4).Value < 0 Then
                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Value_entered_for_step_duration__ + dgvProcessCycle.Rows(intRowToBeChecked).Cells(4).Value.ToString + My.Resources.FiberViewResource.rs_frmProcessCycleEditor__ms__for_step_number_ + (intRowToBeChecked + 1).ToString + Environment.NewLine + My.Resources.FiberViewResource.rs_frmProcessCycleEditor_is_less_than_the_minimum_allowable__1_ms_ + Environment.NewLine + Environment.NewLine + My.Resources.FiberViewResource.rs_frmProcessCycleEditor_For_infinite_duration_enter_zero, My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Bad_Data_Value, MessageBoxButtons.OK, MessageBoxIcon.Question)
                    VerifyGridModeData = False
                End If
            End If
        Else
            ' Reached for text that is not a whole number or is negative, for example "abc", "2.5"
            ' or "-3".
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Value_entered_for_for_step_number_ + (intRowToBeChecked + 1).ToString + Environment.NewLine + My.Resources.FiberViewResource.rs_frmProcessCycleEditor_is_not_a_positive_integer, My.Resources.FiberViewResource.rs_frmProcessCycleEditor_Bad_Data_Value, MessageBoxButtons.OK, MessageBoxIcon.Question)
            VerifyGridModeData = False
        End If
    End Function

    ''' <summary>
    ''' Returns False when the text does not parse as an Integer or when Val reads it as negative.
    ''' "0" and "42" return True, while "", "2.5" and "-1" return False.
    ''' </summary>
    Private Function CheckIfPositiveIntegerValue(ByVal strValueToBeTested As String) As Boolean
        Dim intOutput As Integer
        CheckIfPositiveIntegerValue = True

        ' An empty string or a value outside the Integer range fails here.
        If Integer.TryParse(strValueToBeTested, intOutput) = False Then
            CheckIfPositiveIntegerValue = False
        End If

        ' Negative values parse successfully, so this second check is what rejects them.
        If Val(strValueToBeTested) < 0 Then
            CheckIfPositiveIntegerValue = False
        End If
    End Function

#End Region

#Region "Constructor"

    ''' <summary>
    ''' InitializeComponent creates the controls that the Load handler and SetUpDataGridView then
    ''' configure.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

    ''' <summary>
    ''' The auto-size modes are set again each time the grid's visibility changes, so its columns
    ''' and rows are re-fitted to their contents when it is shown.
    ''' </summary>
    Private Sub dgvProcessCycle_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvProcessCycle.VisibleChanged
        dgvProcessCycle.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        dgvProcessCycle.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
    End Sub

End Class
