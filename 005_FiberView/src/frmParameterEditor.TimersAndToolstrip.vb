' Runs the parameter editor's timed sequences, its toolstrip and menu actions, and its
' product-name box. A change of output mode runs as a tick-counted sequence on
' tmrChangeOutputMode: it requests the shape data, reads it, checks that the shape fits the
' parameter set, applies the mode and redraws the graph, keeping controls disabled throughout.
' Loading a parameter set runs as a four-state machine on tmrLoadParameterSet. It detects fresh
' data by comparing datLastUpdated timestamps and gives up after 30 ticks. Edits are written both
' to modLaserDefs.clsParameterSetData (objDemand) and to the server connection's LaserData
' (varDemand), so the two copies stay in step. The save and open actions are gated on access
' level, and zoom moves the graph's Y scale along a fixed ladder of factors.
Option Explicit On
Imports System.ComponentModel
Imports System.Math
Imports System.Threading
Imports Microsoft.VisualBasic
Imports System.Management
Imports Framework.Controls


Partial Public Class frmParameterEditor
    Inherits System.Windows.Forms.Form

#Region "Output Mode Timer"

    ''' <summary>
    ''' Runs one step of the output-mode change per tick, chosen by intChangingOutputModeTmrCounter.
    ''' Only counts 0, 10, 14, 18 and 20 or more do work. Case Else just advances the count, so the
    ''' idle ticks give the communications requests time to finish. The counts 0 to 20 map straight
    ''' onto the progress bar.
    ''' </summary>
    Private Sub tmrChangeOutputMode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrChangeOutputMode.Tick

        ' Progress follows the step count. On the very first tick the position is set before step
        ' 0 raises PositionMax to 20.
        pbLoad.Position = intChangingOutputModeTmrCounter

        Select Case intChangingOutputModeTmrCounter

            ' Step 0 freezes the combo selection into bytRequiredLibraryShapeNumber, and the later
            ' steps read that field instead of the combo. Reading the parameter set status first
            ' means the fit check works from current set data.
            Case 0

                ' open up progress form
                bytRequiredLibraryShapeNumber = CByte(GetOutputShapeFromCboOutputIndex(cboOutputMode.SelectedIndex))
                frmStart.ReadParameterSetStatus(bytEditingParameterSetNumber)
                ' Requests are passed as comma-separated command strings, task name then shape
                ' number. For example, shape 12 gives "ReadLibraryShape,12".
                frmStart.ExecuteSingleCommunicationsTask("ReadLibraryShape," & bytRequiredLibraryShapeNumber.ToString)
                pbLoad.Visible = True
                pbLoad.PositionMax = 20
                pbLoad.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_pbLoad_T_Loading_Data
                ' Controls stay disabled until the final step passes True back, so the selection
                ' cannot change mid-sequence.
                SetControlsEnabledStateWhileChangingOutputMode(False)

                ' set flags
                booShapeDoesNotFit = False
                ' Both flags are reset so that the outcome or warning of an earlier change does
                ' not carry into this one.
                booUserWarningDisplayed = False


                ' increment the counter
                intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1


            ' Step 10 reads in the shape that step 0 requested ten ticks earlier, so the segment
            ' data is present for the fit check at step 14.
            Case 10

                ' Read required library shape data
                frmStart.ReadLibraryShapeStatus(bytRequiredLibraryShapeNumber)

                ' increment the counter
                intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1


            ' Step 14 decides whether the new mode may be applied. booShapeDoesNotFit = True means
            ' apply it at step 18, and False means restore the previous mode's display there. The
            ' counter advances only inside the branches below, so every branch must increment it.
            Case 14


                ' The built-in shapes 0 to 3 always set the flag True. Only user-defined shapes 10
                ' to 59 can be refused.
                Select Case GetOutputShapeFromCboOutputIndex(cboOutputMode.SelectedIndex)

                    Case 0
                        ' CW output

                        booShapeDoesNotFit = True
                        intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1

                    Case 1
                        ' single sector pulse

                        booShapeDoesNotFit = True
                        intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1

                    Case 2
                        ' fiber pierce

                        ' limit the frequency and set the width
                        If nudFrequency.Value > 10 Then
                            ' Fiber pierce caps the frequency at 10 and writes the matching scaled
                            ' demand to both copies. Values of 10 or below are left as they are.
                            nudFrequency.Value = 10
                            modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.objDemand = 10 * modLaserDefs.clsParameterLimits.clsModulationFrequency.lonScaleFactor / cHertzToKiloHertz
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.varDemand = modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.objDemand
                        End If
                        ' Width is forced to exactly 10 whenever it differs. The stored demand is
                        ' in scaled units: 10 times the width scale factor divided by 1000000.0.
                        If nudWidth.Value <> 10 Then
                            nudWidth.Value = 10
                            modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objDemand = 10 * modLaserDefs.clsParameterLimits.clsModulationWidth.lonScaleFactor / 1000000.0
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.varDemand = modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objDemand
                        End If

                        booShapeDoesNotFit = True
                        intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1


                    Case 3
                        ' sine output

                        ' make sure that the peak demand is twice the mean demand
                        If modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsMeanCurrentDemand.objDemand * 2 < modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.objDemand Then
                            modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.objDemand = modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsMeanCurrentDemand.objDemand * 2
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.varDemand = modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.objDemand
                            nudPeakDemand.Value = CDec(GetPeakValueDemand(bytEditingParameterSetNumber))
                        End If
                        ' if the Peak demand  is lower than the mean demand then make the mean demand and peak demand the same
                        If modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.objDemand < modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsMeanCurrentDemand.objDemand Then
                            modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.objDemand = modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsMeanCurrentDemand.objDemand
                            frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.varDemand = modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.objDemand
                            nudPeakDemand.Value = CDec(GetPeakValueDemand(bytEditingParameterSetNumber))
                        End If

                        booShapeDoesNotFit = True
                        intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1

                    Case 10 To 59
                        ' user defined shapes

                        ' Work out the total segment duration
                        Dim intTotalSegmentDuration As Integer = 0

                        ' segment 0 does not exist therefore start from segment 1
                        Dim i As Integer
                        ' Segments run from 1 to NumberOfSegments inclusive. With zero segments
                        ' the loop is skipped and the total stays 0, which is treated as a missing
                        ' shape below. Example: durations 30, 20 and 50 total 100.
                        For i = 1 To CInt(modLaserDefs.clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).NumberOfSegments.objActual)
                            intTotalSegmentDuration = CInt(intTotalSegmentDuration + clsUserDefinedShapeData(bytRequiredLibraryShapeNumber).clsPulseShapeSegment(i).SegmentDuration.objActual)
                        Next

                        ' The shape is refused if it is longer than the set's actual width or has
                        ' no duration. A total of 100 against a width of 80 leads to the prompt,
                        ' while against 120 it is applied directly. Or evaluates both sides every
                        ' time.
                        If (intTotalSegmentDuration > clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objActual Or intTotalSegmentDuration = 0) Then

                            ' only display warning once
                            If Not booUserWarningDisplayed Then
                                ' The timer keeps ticking while a MessageBox is open, so
                                ' re-entrant ticks reach step 14 again. Setting this flag before
                                ' the dialog makes those ticks fall through without another prompt
                                ' and without moving the counter.
                                booUserWarningDisplayed = True

                                ' if no segment duration for this shape
                                If intTotalSegmentDuration = 0 Then
                                    ' display warning to the user
                                    MessageBox.Show(My.Resources.FiberViewResource.rs_frmStart_No_Segment_Data_Associated_With_Shape, My.Resources.FiberViewResource.rs_Error, MessageBoxButtons.OK, MessageBoxIcon.Error)

                                    ' A shape with no segment time is never applied, and step 18
                                    ' restores the previous mode display.
                                    booShapeDoesNotFit = False
                                    intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1
                                Else

                                    ' MessageBox.Show returns a DialogResult. It is held here as
                                    ' an Integer and compared with DialogResult.Yes.
                                    Dim intYesNoAnswer As Integer
                                    ' ask the user if they want to overwrite
                                    intYesNoAnswer = MessageBox.Show(My.Resources.FiberViewResource.rs_frmParameterEditor_The_selected_Shape_will_not_fit_in_the_current_parameter_set_ & Environment.NewLine & _
                                     My.Resources.FiberViewResource.rs_frmParameterEditor_Parameter_Set_Width___ & clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objActual.ToString & My.Resources.FiberViewResource.rs_frmParameterEditor__us & Environment.NewLine & _
                                     My.Resources.FiberViewResource.rs_frmParameterEditor_Minimum_Shape_Width___ & intTotalSegmentDuration.ToString & My.Resources.FiberViewResource.rs_frmParameterEditor__us & Environment.NewLine & _
                                     My.Resources.FiberViewResource.rs_frmParameterEditor_Do_you_want_to_increase_the_parameter_set_width_, _
                                     My.Resources.FiberViewResource.rs_frmParameterEditor_Confirm_Overwrite, _
                                     MessageBoxButtons.YesNo, _
                                     MessageBoxIcon.Question)

                                    ' if the user wants to increase the parameter set width
                                    If intYesNoAnswer = DialogResult.Yes Then

                                        ' Modify the parameter-set width so that the shape fits
                                        modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objDemand = intTotalSegmentDuration
                                        ' Yes widens the set to exactly the shape's total in both
                                        ' copies. nudWidth is then recomputed from that demand
                                        ' through the width scale factor and
                                        ' cSecondsToMicroseconds.
                                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.varDemand = modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objDemand
                                        ' update the width control
                                        nudWidth.Value = CDec(modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objDemand / modLaserDefs.clsParameterLimits.clsModulationWidth.lonScaleFactor * cSecondsToMicroseconds)

                                        ' With the width now long enough, the mode is applied at
                                        ' step 18.
                                        booShapeDoesNotFit = True
                                        ' increment the counter
                                        intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1

                                    Else
                                        ' if the user does not want to increase the parameter set width
                                        ' set flag so that all data is not modified by default
                                        booShapeDoesNotFit = False
                                        ' No leaves the width untouched and cancels the mode
                                        ' change.
                                        intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1

                                    End If

                                End If
                            End If

                        Else
                            ' The shape already fits, so it is applied without asking.
                            booShapeDoesNotFit = True
                            intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1

                        End If

                End Select

            ' Step 18 either applies the selected mode or, when step 14 refused it, restores the
            ' old mode's display through UpdateOutputModeDisplay.
            Case 18

                If booShapeDoesNotFit Then

                    Select Case GetOutputShapeFromCboOutputIndex(cboOutputMode.SelectedIndex)

                        Case 0

                            ' CW, single sector and sine share the mean-output label and the plain
                            ' maximum mean demand. They differ only in eLaserOutputMode.
                            eLaserOutputMode = OutputMode.CW
                            labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_labBaseDemand_T_Mean_Output____
                            sinMaximumDemandLevel = sinMaxMeanDemandPercentage

                        Case 1

                            eLaserOutputMode = OutputMode.Single_Sector_Pulse
                            labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_labBaseDemand_T_Mean_Output____
                            sinMaximumDemandLevel = sinMaxMeanDemandPercentage

                        Case 2

                            eLaserOutputMode = OutputMode.Fiber_Pierce
                            labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_labBaseDemand_T_Base_Demand____
                            ' Fiber pierce uses the base-demand label and scales both the maximum
                            ' demand level and the peak control's maximum by
                            ' sinFibrePierceScaleFactor.
                            sinMaximumDemandLevel = sinMaxMeanDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor
                            nudPeakDemand.Maximum = CDec(sinMaxPeakDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor)

                        Case 3

                            eLaserOutputMode = OutputMode.Sine
                            labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_labBaseDemand_T_Mean_Output____
                            sinMaximumDemandLevel = sinMaxMeanDemandPercentage

                        Case 10 To 59

                            ' For user shapes the enum value is the shape number itself. Selecting
                            ' shape 12 therefore gives OutputMode 12 and
                            ' bytRequestedUserShapeNumber 12.
                            eLaserOutputMode = CType(GetOutputShapeFromCboOutputIndex(cboOutputMode.SelectedIndex), OutputMode)
                            bytRequestedUserShapeNumber = CByte(eLaserOutputMode)
                            labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_labBaseDemand_T_Mean_Output____
                            sinMaximumDemandLevel = sinMaxMeanDemandPercentage

                    End Select

                    ' Both calls come after the mode fields above are set, so any use they make of
                    ' eLaserOutputMode or sinMaximumDemandLevel sees the new values.
                    SetControlAvailabilityDependingOnOutputMode()

                    SetInitialControlLimitsDependingOnOutputMode()

                    ' The chosen mode is stored as the shape library ID in both copies. For a user
                    ' shape this is the shape number.
                    modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.objDemand = eLaserOutputMode
                    frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.varDemand = eLaserOutputMode

                    SetUpTriggerModeDisplay()

                    intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1

                Else
                    ' reset output mode display
                    UpdateOutputModeDisplay()
                    ' The counter still advances on refusal, so the sequence reaches its final
                    ' step and re-enables the controls.
                    intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1
                End If


            ' This case sits before Case Else, so any count from 20 up ends the sequence rather
            ' than counting on. The step redraws the graph, stops the timer, re-enables controls,
            ' clears booChangingOutputMode and resets the count to 0 for the next change.
            Case Is >= 20

                ' clear the red lining flag
                booRedLining = False

                ' Red-lining flags a relevant demand above 100: the mean for CW, the peak for
                ' single sector and user shapes, and either one for sine. Fiber pierce has no test
                ' and stays False. For example, sine with mean 90 and peak 110 is red-lined. The
                ' flag is passed to the graph drawing.
                Select Case eLaserOutputMode

                    Case OutputMode.CW
                        If nudMeanDemand.Value > 100 Then
                            booRedLining = True
                        End If

                    Case OutputMode.Single_Sector_Pulse, OutputMode.User_Shape_1 To OutputMode.User_Shape_50
                        If nudPeakDemand.Value > 100 Then
                            booRedLining = True
                        End If

                    Case OutputMode.Sine
                        If nudMeanDemand.Value > 100 Or nudPeakDemand.Value > 100 Then
                            booRedLining = True
                        End If

                    Case OutputMode.Fiber_Pierce

                End Select

                ' update the graph display

                DrawExpectedLaserOutputGraphDisplay(Me, picOutputDisplay, intYAxisGraphScaleFactor, eLaserOutputMode, CSng(nudWidth.Value / modLaserDefs.clsParameterLimits.clsModulationWidth.lonScaleFactor), _
                                              CSng(nudFrequency.Value * 10 * modLaserDefs.clsParameterLimits.clsModulationFrequency.lonScaleFactor), _
                                              CSng(nudMeanDemand.Value), CSng(nudPeakDemand.Value), sinMaximumDemandLevel, _
                                              booRedLining, intYAxisGraphPercentageHeadroom, sinDeratedFiberPierceScaleFactor, intCyclesToDisplayOnGraph, _
                                              intGraphLeftMargin, intGraphRightMargin, intGraphBaseMargin, intGraphTopMargin, True, modLaserDefs.clsLaserSpec.sinOutputThreshold, booShowEPCLevel, eCurrentEPCMode, sinCurrentEPCLevel)

                ' turn the timer off again
                tmrChangeOutputMode.Enabled = False

                ' set controls enabled state back after changing the output mode
                SetControlsEnabledStateWhileChangingOutputMode(True)

                ' close up status bar
                pbLoad.Visible = False

                ' clear flag
                booChangingOutputMode = False

                ' reset counter
                intChangingOutputModeTmrCounter = 0

            ' Covers the idle counts 1–9, 11–13, 15–17 and 19, which only move the sequence on.
            Case Else

                intChangingOutputModeTmrCounter = intChangingOutputModeTmrCounter + 1

        End Select

    End Sub

#End Region

#Region "Update Delay Timer"

    ' Used to delay display updates when a user has changed a certain value

    Private Sub tmrUpdateDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDelay.Tick
        ' The delay ends on the first tick, and disabling the timer is the whole action.
        ' UpdateProductNameDisplay tests tmrUpdateDelay.Enabled, so name refreshes resume once
        ' this has run.
        tmrUpdateDelay.Enabled = False

    End Sub

#End Region

#Region "Parameter Set Loading Timer"

    ''' <summary>
    ''' Loads a parameter set one state per tick: InitialState, ParameterSetReadWaitState,
    ''' LibraryShapeReadWaitState, then LastState. Each wait compares a timestamp snapshot taken
    ''' before the request with the current datLastUpdated. With booSimulatorOn the waits pass at
    ''' once.
    ''' </summary>
    Private Sub tmrLoadParameterSet_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLoadParameterSet.Tick

        ' Thirty ticks is both the timeout and the progress maximum, so the bar shows elapsed
        ' ticks out of the timeout.
        Const intTIMEOUT_TICKS As Integer = 30


        ' Count the ticks until the load times out
        If frmParameterEditor_State <> ParameterSetLoadStates.LastState Then
            ' Counting starts on the first tick and runs until LastState. The tick that handles
            ' InitialState already shows position 1.
            intTimeoutCounter += 1
            If intTimeoutCounter > intTIMEOUT_TICKS Then

                ' Timeout returns the form to idle much as LastState does, but it clears
                ' booLocallyLoadingParameterSet and skips the display refresh. Exit Sub stops the
                ' state switch from running.
                pbLoad.Position = pbLoad.PositionMax
                intTimeoutCounter = 0
                frmParameterEditor_State = ParameterSetLoadStates.InitialState
                tmrLoadParameterSet.Enabled = False
                tmrUpdateDisplay.Enabled = True
                pbLoad.Visible = False
                nudParameterSetNumber.Enabled = True
                booLocallyLoadingParameterSet = False
                MessageBox.Show(My.Resources.FiberViewResource.rs_frmParameterEditor_Failed_to_read_parameter_set_data_before_timeout_, My.Resources.FiberViewResource.rs_frmParameterEditor_Failed_to_Read_Data, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                pbLoad.Position = intTimeoutCounter
            End If
        End If

        ' Check which state the loading state machine is in
        Select Case frmParameterEditor_State

            ' The snapshot is taken before the read is scheduled, so any update that arrives after
            ' the request carries a later timestamp than the stored one.
            Case ParameterSetLoadStates.InitialState

                'Set up the status bar message and progress form bounds
                pbLoad.Visible = True
                pbLoad.PositionMax = intTIMEOUT_TICKS
                pbLoad.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_Loading_Data


                'Use the last update time as a threshold value to monitor the set update 
                datEditingParameterSet = frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).datLastUpdated


                ' Add the request to read the parameter-set to the communications Scheduler
                frmStart.AddSchedulerTask("ReadParameterSet," & Me.bytEditingParameterSetNumber.ToString)


                frmParameterEditor_State = ParameterSetLoadStates.ParameterSetReadWaitState


            ' DateTime.Compare(snapshot, current) < 0 means the snapshot is earlier, so the set
            ' has been refreshed. Until then this state simply repeats each tick.
            Case ParameterSetLoadStates.ParameterSetReadWaitState

                ' update the parameter set status to see if the loading is complete
                frmStart.ReadParameterSetStatus(Me.bytEditingParameterSetNumber)

                Dim datTimeThreshold As DateTime = frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).datLastUpdated

                'If the data is newer than the threshold time stamp.
                If DateTime.Compare(datEditingParameterSet, datTimeThreshold) < 0 Or booSimulatorOn Then
                    frmStart.ReadParameterSetStatus(Me.bytEditingParameterSetNumber)

                    ' use the library shape time stamp as the new threshold
                    datEditingParameterSet = frmStart.LaserServerConnection.LaserData.clsLibraryShape(CByte(clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.objActual)).datLastUpdated

                    ' The shape to load comes from the library ID of the freshly read set, and the
                    ' snapshot above is moved to that shape's timestamp.
                    Dim bytRequiredShapeNumber As Byte = CByte(clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.objActual)

                    ' now read the library shape
                    frmStart.ExecuteSingleCommunicationsTask("ReadLibraryShape," & bytRequiredShapeNumber.ToString)
                    ' The shape read is requested only once on entry here. Repeats happen in the
                    ' next state.
                    frmParameterEditor_State = ParameterSetLoadStates.LibraryShapeReadWaitState

                End If

            ' While the shape's timestamp is not newer than the snapshot, the read is re-requested
            ' on every tick until it arrives or the timeout fires.
            Case ParameterSetLoadStates.LibraryShapeReadWaitState


                ' update the library shape that is to be used status to see if the loading is complete
                frmStart.ReadLibraryShapeStatus(CByte(clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.objActual))

                Dim datLibraryShapeTimeThreshold As DateTime = frmStart.LaserServerConnection.LaserData.clsLibraryShape(CByte(clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.objActual)).datLastUpdated

                'If the data is newer than the threshold time stamp.
                If DateTime.Compare(datEditingParameterSet, datLibraryShapeTimeThreshold) < 0 Or booSimulatorOn Then

                    frmStart.ReadLibraryShapeStatus(CByte(clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.objActual))
                    ' The bar jumps to full on success, whatever the tick count.
                    pbLoad.Position = pbLoad.PositionMax
                    frmParameterEditor_State = ParameterSetLoadStates.LastState

                Else
                    ' reload the data
                    frmStart.ExecuteSingleCommunicationsTask("ReadLibraryShape," & CByte(clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.objActual).ToString)

                End If

            ' The counter is reset and the state returned to InitialState, so the next enable of
            ' the timer starts a fresh load.
            Case ParameterSetLoadStates.LastState

                ' reset time out counter
                intTimeoutCounter = 0

                frmParameterEditor_State = ParameterSetLoadStates.InitialState
                tmrLoadParameterSet.Enabled = False
                pbLoad.Visible = False

                ' clear the mean and peak residues
                sinMeanCurrentDemandResidue = 0
                ' Both residues are zeroed so that values carried from the previous set do not
                ' reach the new one.
                sinPeakCurrentDemandResidue = 0


                ' Every display is refilled from the newly loaded data. SetUpTriggerModeDisplay
                ' runs before DoTriggerModeDisplayUpdate.
                DoProductNameDisplayUpdate()
                DoParameterSetNumberDisplayUpdate()
                DoOutputModeDisplayUpdate()
                DoMeanDemandDisplayUpdate()
                DoPeakDemandDisplayUpdate()
                DoWidthDisplayUpdate()
                DoRampUpDisplayUpdate()
                DoRampDownDisplayUpdate()
                DoFrequencyDisplayUpdate()
                DoEPCDisplayUpdate()
                DoVariModeDisplayUpdate()
                DoSimmerModeDisplayUpdate()
                SetUpTriggerModeDisplay()
                DoTriggerModeDisplayUpdate()
                ' calculate graph metrics
                UpdateGraphMetrics()

                ' set control limits depending on output mode to the correct control
                SetControlAvailabilityDependingOnOutputMode()
                ' eLaserOutputMode is taken from the loaded library ID after these calls, not
                ' before.
                SetInitialControlLimitsDependingOnOutputMode()

                ' Update the editing Output-Mode.
                eLaserOutputMode = CType(clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.objActual, OutputMode)

                ' clear the red lining flag
                booRedLining = False

                ' Same red-lining rule as the output-mode sequence, applied to the loaded mode.
                Select Case eLaserOutputMode

                    Case OutputMode.CW
                        If nudMeanDemand.Value > 100 Then
                            booRedLining = True
                        End If

                    Case OutputMode.Single_Sector_Pulse, OutputMode.User_Shape_1 To OutputMode.User_Shape_50
                        If nudPeakDemand.Value > 100 Then
                            booRedLining = True
                        End If

                    Case OutputMode.Sine
                        If nudMeanDemand.Value > 100 Or nudPeakDemand.Value > 100 Then
                            booRedLining = True
                        End If

                    Case OutputMode.Fiber_Pierce

                End Select

                ' update the graph display

                DrawExpectedLaserOutputGraphDisplay(Me, picOutputDisplay, intYAxisGraphScaleFactor, eLaserOutputMode, CSng(nudWidth.Value / modLaserDefs.clsParameterLimits.clsModulationWidth.lonScaleFactor), _
                                              CSng(nudFrequency.Value * 10 * modLaserDefs.clsParameterLimits.clsModulationFrequency.lonScaleFactor), _
                                              CSng(nudMeanDemand.Value), CSng(nudPeakDemand.Value), sinMaximumDemandLevel, _
                                              booRedLining, intYAxisGraphPercentageHeadroom, sinDeratedFiberPierceScaleFactor, intCyclesToDisplayOnGraph, _
                                              intGraphLeftMargin, intGraphRightMargin, intGraphBaseMargin, intGraphTopMargin, True, modLaserDefs.clsLaserSpec.sinOutputThreshold, booShowEPCLevel, eCurrentEPCMode, sinCurrentEPCLevel)

                ' enable the parameter set number again
                nudParameterSetNumber.Enabled = True
                ' Parameter-set selection and the display timer are re-enabled at the end,
                ' matching the timeout path.
                tmrUpdateDisplay.Enabled = True


        End Select

    End Sub


    ''' <summary>
    ''' Listed in the order tmrLoadParameterSet_Tick steps through them. InitialState is also the
    ''' resting state between loads.
    ''' </summary>
    Private Enum ParameterSetLoadStates
        InitialState
        ParameterSetReadWaitState
        LibraryShapeReadWaitState
        LastState
    End Enum

#End Region

#Region "Toolstrip Buttons"

    ''' <summary>
    ''' Saving needs access level 2. If NoPermisionAtThisAccessLevel returns True, the handler stops
    ''' before saving.
    ''' </summary>
    Private Sub tslbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSave.Click

        ' Select case current access level
        If NoPermisionAtThisAccessLevel(2, Me) Then Exit Sub
        SaveProductParameterSet()
    End Sub

    ''' <summary>
    ''' Opening also checks NoAdjustInRemote after the access level, and stops when either check
    ''' returns True.
    ''' </summary>
    Private Sub tslbtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnOpen.Click

        ' Select case current access level
        If NoPermisionAtThisAccessLevel(2, Me) Then Exit Sub

        If NoAdjustInRemote(Me) Then Exit Sub

        OpenProductParameterSet()
    End Sub

    ''' <summary>
    ''' The scale moves along the ladder 1, 2, 5, 10. Zoom minus steps down one rung, disables
    ''' itself on reaching 1 and re-enables zoom plus when leaving 10. Other values leave the scale
    ''' unchanged, and nothing is redrawn here.
    ''' </summary>
    Private Sub tslbtnZoomMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnZoomMinus.Click
        ' Adjust the Y-scale of the display
        Select Case intYAxisGraphScaleFactor

            Case 2
                intYAxisGraphScaleFactor = 1
                tslbtnZoomMinus.Enabled = False       ' disable the zoom - button

            Case 5
                intYAxisGraphScaleFactor = 2

            Case 10
                intYAxisGraphScaleFactor = 5
                tslbtnZoomPlus.Enabled = True        ' enable the zoom + button

        End Select

    End Sub

    ''' <summary>
    ''' Mirror of zoom minus: steps up one rung, re-enables zoom minus when leaving 1 and disables
    ''' itself on reaching 10.
    ''' </summary>
    Private Sub tslbtnZoomPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnZoomPlus.Click
        ' Adjust the Y-scale of the display
        Select Case intYAxisGraphScaleFactor

            Case 1
                intYAxisGraphScaleFactor = 2
                tslbtnZoomMinus.Enabled = True        ' enable the zoom - button

            Case 2
                intYAxisGraphScaleFactor = 5

            Case 5
                intYAxisGraphScaleFactor = 10
                tslbtnZoomPlus.Enabled = False       ' disable the zoom + button

        End Select


    End Sub

    ''' <summary>
    ''' bytRequiredLibraryShapeNumber is cleared before the modal shape editor opens. ShowDialog
    ''' blocks this handler until the editor closes.
    ''' </summary>
    Private Sub tslbtnShapeEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnShapeEditor.Click
        ' When the user clicks on the shape editor button

        bytRequiredLibraryShapeNumber = 0
        frmShapeEditor.ShowDialog()

    End Sub

    ''' <summary>
    ''' Show is modeless, so the usage monitor stays open beside the editor.
    ''' </summary>
    Private Sub tslbtnShapeUsageMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnShapeUsageMonitor.Click
        frmShapeUsage.Show()

    End Sub

#End Region

#Region "Menu Strip Clicks"

    ''' <summary>
    ''' Same access check and save call as the toolstrip button.
    ''' </summary>
    Private Sub mslFile_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Select case current access level
        If NoPermisionAtThisAccessLevel(2, Me) Then Exit Sub

        SaveProductParameterSet()

    End Sub

    ''' <summary>
    ''' Same checks, in the same order, as the toolstrip open button.
    ''' </summary>
    Private Sub mslFile_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Select case current access level
        If NoPermisionAtThisAccessLevel(2, Me) Then Exit Sub

        If NoAdjustInRemote(Me) Then Exit Sub

        OpenProductParameterSet()

    End Sub


    ''' <summary>
    ''' Same as the toolstrip shape editor button.
    ''' </summary>
    Private Sub mslView_ShapeEditor_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When the user clicks on the shape editor button, 
        ' clear the shape library number to enable the shape you were working on previously to be cleared
        bytRequiredLibraryShapeNumber = 0

        frmShapeEditor.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same as the toolstrip shape-usage button.
    ''' </summary>
    Private Sub mslView_ShapeUsage_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        frmShapeUsage.Show()
    End Sub

#End Region

#Region "Display Routines"

    '*******************************************************************************
    'Purpose: Updates the Product name control location and display
    'Inputs:  None
    'Outputs: None
    '********************************************************************************
    Private Sub UpdateProductNameDisplay()

        ' The name is refreshed only when no update delay is running, no output-mode change is in
        ' progress and the box is not focused, so text being typed is not overwritten.
        If tmrUpdateDelay.Enabled = False And booChangingOutputMode = False And Me.txtProductNameVal.Focused = False Then
            DoProductNameDisplayUpdate()
        End If


    End Sub

    Private Sub DoProductNameDisplayUpdate()

        ' Text is assigned only when it differs, so an unchanged name is not set again.
        If txtProductNameVal.Text <> CStr(clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objActual) Then

            txtProductNameVal.Text = CStr(clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objActual)

        End If

        ' If the name is not set then display "No Name"
        If txtProductNameVal.Text = "" Or txtProductNameVal.Text = "No Name" Or txtProductNameVal.Text = "Kein Name" Or txtProductNameVal.Text = "未命名" Or txtProductNameVal.Text = "名前無" Then
            ' Empty text, or any of the listed placeholder names, is replaced by the current
            ' resource's no-name text. That text is also written as the local demand, but not to
            ' the server copy.
            txtProductNameVal.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_No_Name
            clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objDemand = My.Resources.FiberViewResource.rs_frmOldParameterEditor_No_Name


        End If

    End Sub

    Private Sub txtProductNameVal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProductNameVal.KeyDown
        ' store the new name when the user presses return
        If e.KeyCode = Keys.Return Then
            ' Return commits the typed name as local demand and actual, and as the server demand.
            modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objDemand = txtProductNameVal.Text
            modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objActual = modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objDemand
            frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.varDemand = modLaserDefs.clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objDemand
        End If
    End Sub

    Private Sub txtProductNameVal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProductNameVal.LostFocus
        ' Section added to ensure parameter set is updated if new name is entered too fast
        ' Skip set data 

        If Not booLocallyLoadingParameterSet Then
            ' Skipped while booLocallyLoadingParameterSet is set, so focus leaving the box during
            ' a load does not write its text back over the data being loaded.
            clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objDemand = txtProductNameVal.Text
            clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objActual = txtProductNameVal.Text
            frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.varDemand = txtProductNameVal.Text

        End If

    End Sub


#End Region

End Class
