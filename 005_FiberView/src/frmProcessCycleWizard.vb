' Builds a process cycle with a wizard: a product name, then for each step a parameter set, an
' output mode, a mode value and an auto-step choice, and finally optional saving to a file and to
' a numbered laser location. The Previous and Next buttons only change eCurrentWizardState and
' copy control values into clsTempProcessCycle. A display timer watches that state and redraws the
' matching panel, loading the current step's stored values back into the controls. Saving runs on
' a second timer, one stage per tick, and ends in SaveComplete. The Exit button and window closing
' apply the same rule for asking before unsaved edits are dropped.
Imports FLCONST2.LaserConstants
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports Scripting
Imports FiberViewClassLib
Imports FiberView.My.Resources

Public Class frmProcessCycleWizard
    ''' <summary>
    ''' Wizard pages in forward order; the timer redraws whenever the stored state differs from the
    ''' last one drawn, and NoState is never shown.
    ''' </summary>
    Private Enum WizardStates As Integer
        NoState = 0
        SelectProductName = 1
        SelectParameterSet = 2
        SelectOutputMode = 3
        SelectModeData = 4
        SelectAutoStep = 5
        DoAnotherStep = 6
        SaveLocationSelection = 7
        Saving = 8
        SaveComplete = 9
    End Enum

    ''' <summary>
    ''' Set by the Previous and Next buttons, by btnExit and by tmrSave; read by tmrUpdateDisplay,
    ''' which owns all page drawing.
    ''' </summary>
    Private eCurrentWizardState As WizardStates = WizardStates.NoState
    ''' <summary>
    ''' Stage index for tmrSave, 0 to 3; reset to 0 when the Saving page is entered and again at the
    ''' end.
    ''' </summary>
    Private intSaveStateCount As Integer = 0
    ''' <summary>
    ''' Number of steps already confirmed, so the step in progress is shown as "of intTotalStepCount
    ''' + 1". It stays at 0 until the first "add another step" answer, which is what lets the name
    ''' page close without a prompt.
    ''' </summary>
    Private intTotalStepCount As Integer = 0
    ''' <summary>
    ''' One-based index into clsProcessCycleStep for the step on screen; set to 1 whenever Next is
    ''' pressed on the name page.
    ''' </summary>
    Private intEditingStepNumber As Integer = 0
    ''' <summary>
    ''' Holds the whole design while the pages are visited, and is the object serialised to file or
    ''' placed in clsProcessCycleData at save time.
    ''' </summary>
    Private clsTempProcessCycle As New clsProcessCycle

    'form specific code runs on language change
    Private Sub WriteLanguageStringsAuto()
        ' Header texts set here are replaced by tmrUpdateDisplay on its first tick, because Load
        ' sets SelectProductName before enabling the timer.
        Me.Text = FiberViewResource.rs_frmProcessCycleWizard_frmProcessCycleWizard_T
        Me.labHeader2.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader2_T
        Me.labHeader1.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader1_T
        Me.pbSave.Text = FiberViewResource.rs_frmProcessCycleWizard_pbSave_T
        Me.labMaxProductNameLength.Text = FiberViewResource.rs_frmProcessCycleWizard_labMaxProductNameLength_T
        Me.labProductName.Text = FiberViewResource.rs_frmProcessCycleWizard_labProductName_T
        Me.StatusStrip1.Text = FiberViewResource.rs_frmProcessCycleWizard_StatusStrip1_T
        Me.btnExit.Text = FiberViewResource.rs_frmProcessCycleWizard_btnExit_T
        Me.btnNext.Text = FiberViewResource.rs_frmProcessCycleWizard_btnNext_T
        Me.btnPrevious.Text = FiberViewResource.rs_frmProcessCycleWizard_btnPrevious_T
        Me.labParameterSetNumber.Text = FiberViewResource.rs_frmProcessCycleWizard_labParameterSetNumber_T
        Me.labOutputMode.Text = FiberViewResource.rs_frmProcessCycleWizard_labOutputMode_T
        Me.labOutputModeData.Text = FiberViewResource.rs_frmProcessCycleWizard_labOutputModeData_T
        Me.labAutoStep.Text = FiberViewResource.rs_frmProcessCycleWizard_labAutoStep_T
        Me.labAddAnotherStep.Text = FiberViewResource.rs_frmProcessCycleWizard_labAddAnotherStep_T
        Me.btnSelectFileSaveLocation.Text = FiberViewResource.rs_frmProcessCycleWizard_btnSelectFileSaveLocation_T
        Me.labComputerStorageLocation.Text = FiberViewResource.rs_frmProcessCycleWizard_labComputerStorageLocation_T
        Me.labLaserStorageLocation.Text = FiberViewResource.rs_frmProcessCycleWizard_labLaserStorageLocation_T
        Me.chkSaveToComputer.Text = FiberViewResource.rs_frmProcessCycleWizard_chkSaveToComputer_T
        Me.chkSaveToLaser.Text = FiberViewResource.rs_frmProcessCycleWizard_chkSaveToLaser_T
    End Sub

    ''' <summary>
    ''' Runs for btnExit's Close and for the window's own close box alike, so the prompt logic
    ''' mirrors btnExit_Click.
    ''' </summary>
    Private Sub frmProcessCycleWizard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim bCancel As Boolean = e.Cancel
        bCancel = False
        'If we are in save complete, or on the name page before any step was finished,
        'then we can close without asking
        If (Me.eCurrentWizardState = WizardStates.SaveComplete) Or (Me.eCurrentWizardState = WizardStates.SelectProductName And Me.intTotalStepCount = 0) Then
            ' Once a step is finished, intTotalStepCount is above 0, so closing from the name page
            ' asks as the other pages do.
            Me.Dispose()
            'Else, ask them if they want to exit without saving
        Else
            ' Answering No sets e.Cancel, which keeps the form open with all wizard state intact.
            If MessageBox.Show(FiberViewResource.rs_frmProcessCycleWizard_Edits_have_not_been_saved_ & Environment.NewLine & FiberViewResource.rs_frmProcessCycleWizard_Do_you_want_to_continue_without_saving_, FiberViewResource.rs_frmProcessCycleWizard_Edits_Not_Saved, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                bCancel = False
            Else
                bCancel = True
            End If
        End If
        e.Cancel = bCancel
    End Sub

    Private Sub frmProcessCycleWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'set up multi-language strings
        WriteLanguageStringsAuto()

        ' The state must be set before the timer starts, because the Static prevState in the tick
        ' handler begins at NoState and only a difference triggers drawing.
        Me.eCurrentWizardState = WizardStates.SelectProductName
        InitialiseControls()
        ' Run after InitialiseControls and before the timer, so the first page is drawn with its
        ' panel already sized.
        SetInitialSizeAndPositionOfPanels()
        tmrUpdateDisplay.Enabled = True
    End Sub

    Private Sub tmrUpdateDisplay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick
        ' Keeps its value between ticks, so each page is rebuilt once on entry rather than on
        ' every tick; this also means control values the user changes are not overwritten while
        ' the page stays open.
        Static prevState As WizardStates
        If Me.eCurrentWizardState <> prevState Then

            Select Case Me.eCurrentWizardState
                Case WizardStates.SelectProductName
                    Me.labHeader1.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader1_T_Welcome_to_the_Process_Cycle_creation_wizard_
                    Me.labHeader2.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader2_T_Please_enter_a_name_for_your_product_
                    HideAllPanels()
                    Me.panSelectProductName.Visible = True
                    Me.btnPrevious.Enabled = False
                    Me.btnNext.Enabled = True
                    Me.btnExit.Enabled = True
                Case WizardStates.SelectParameterSet
                    ' For example, when editing the first step with none confirmed, this reads
                    ' "Step 1 of 1"; after going back from step 2 to step 1 it reads "Step 1 of
                    ' 2".
                    Me.labHeader1.Text = FiberViewResource.rs_frmProcessCycleWizard_Process_Cycle_Step_ & intEditingStepNumber.ToString & FiberViewResource.rs_frmProcessCycleWizard__of_ & (intTotalStepCount + 1).ToString
                    Me.labHeader2.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader2_T_Please_select_the_parameter_set_number_to_be_used_for_this_step_
                    HideAllPanels()
                    Me.panSelectParameterSetNumber.Visible = True
                    Me.btnPrevious.Enabled = True
                    Me.btnNext.Enabled = True
                    Me.btnExit.Enabled = True
                    'If the step says to use the current config then the value is 0, but the control range starts at 1, otherwise we need the value
                    If clsTempProcessCycle.clsProcessCycleStep(intEditingStepNumber).ParameterSetNumber.objActual <> 0 Then
                        ' The stored value is the Decimal written by btnNext, converted back for
                        ' the 1..50 control.
                        Me.nudParameterSetNumber.Value = CDec(clsTempProcessCycle.clsProcessCycleStep(intEditingStepNumber).ParameterSetNumber.objActual)
                    Else
                        Me.nudParameterSetNumber.Value = Me.nudParameterSetNumber.Minimum
                    End If
                Case WizardStates.SelectOutputMode
                    Me.labHeader1.Text = FiberViewResource.rs_frmProcessCycleWizard_Process_Cycle_Step_ & intEditingStepNumber.ToString & FiberViewResource.rs_frmProcessCycleWizard__of_ & (intTotalStepCount + 1).ToString
                    Me.labHeader2.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader2_T_Please_select_the_output_mode_to_be_used_for_this_step_
                    HideAllPanels()
                    Me.panSelectOutputMode.Visible = True
                    Me.btnPrevious.Enabled = True
                    Me.btnNext.Enabled = True
                    Me.btnExit.Enabled = True
                    ' Index 0 is Duration (TimedPulse) and index 1 is Shots, matching the item
                    ' order in InitialiseControls; any mode other than TimedPulse shows as Shots.
                    If clsTempProcessCycle.clsProcessCycleStep(intEditingStepNumber).OutputMode.objActual = ProcessCycleMode.TimedPulse Then
                        Me.cboOutputMode.SelectedIndex = 0
                    Else
                        Me.cboOutputMode.SelectedIndex = 1
                    End If
                Case WizardStates.SelectModeData
                    Me.labHeader1.Text = FiberViewResource.rs_frmProcessCycleWizard_Process_Cycle_Step_ & intEditingStepNumber.ToString & FiberViewResource.rs_frmProcessCycleWizard__of_ & (intTotalStepCount + 1).ToString
                    ' The same numeric control holds either milliseconds or a shot count, so only
                    ' the labels change with the step's mode.
                    If clsTempProcessCycle.clsProcessCycleStep(intEditingStepNumber).OutputMode.objActual = ProcessCycleMode.TimedPulse Then
                        Me.labHeader2.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader2_T_Please_select_output_duration__milliseconds__to_be_used_for_this_step_
                        Me.labOutputModeData.Text = FiberViewResource.rs_frmProcessCycleWizard_labOutputModeData_T_Duration__
                    Else
                        Me.labHeader2.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader2_T_Please_select_the_number_of_shots_to_be_used_for_this_step_
                        Me.labOutputModeData.Text = FiberViewResource.rs_frmProcessCycleWizard_labOutputModeData_T_Shots__
                    End If
                    HideAllPanels()
                    Me.panSelectOutputModeData.Visible = True
                    Me.btnPrevious.Enabled = True
                    Me.btnNext.Enabled = True
                    Me.btnExit.Enabled = True
                    Try
                        ' Falls back to 1 when the stored value cannot be converted or lies
                        ' outside the control's 1..10000 range, which the NumericUpDown rejects by
                        ' throwing.
                        Me.nudOutputModeData.Value = CDec(clsTempProcessCycle.clsProcessCycleStep(intEditingStepNumber).OutputData.objActual)
                    Catch
                        Me.nudOutputModeData.Value = 1
                    End Try
                Case WizardStates.SelectAutoStep
                    Me.labHeader1.Text = FiberViewResource.rs_frmProcessCycleWizard_Process_Cycle_Step_ & intEditingStepNumber.ToString & FiberViewResource.rs_frmProcessCycleWizard__of_ & (intTotalStepCount + 1).ToString
                    Me.labHeader2.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader2_T_Do_you_want_to_automatically_transition_from_this_step_to_the_next_
                    HideAllPanels()
                    Me.panSelectAutoStep.Visible = True
                    Me.btnPrevious.Enabled = True
                    Me.btnNext.Enabled = True
                    Me.btnExit.Enabled = True
                    ' cboAutoStep lists Yes at index 0 and No at index 1; any state other than On
                    ' shows as No.
                    If clsTempProcessCycle.clsProcessCycleStep(intEditingStepNumber).AutoStep.objActual = OnOffStates.On Then
                        Me.cboAutoStep.SelectedIndex = 0
                    Else
                        Me.cboAutoStep.SelectedIndex = 1
                    End If
                Case WizardStates.DoAnotherStep
                    Me.labHeader1.Text = FiberViewResource.rs_frmProcessCycleWizard_Process_Cycle_Step_ & intEditingStepNumber.ToString & FiberViewResource.rs_frmProcessCycleWizard__of_ & (intTotalStepCount + 1).ToString & FiberViewResource.rs_frmProcessCycleWizard__Complete
                    ' Editing step equal to total + 1 means a new step at the end; a smaller
                    ' number means an earlier step reached again through Previous, hence the
                    ' wording about the remaining steps.
                    If intEditingStepNumber = (intTotalStepCount + 1) Then
                        Me.labHeader2.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader2_T_Do_you_want_to_add_another_step_to_the_sequence_
                    Else
                        Me.labHeader2.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader2_T_Do_you_want_to_continue_editing_the_remaining_steps_in_the_sequence_
                    End If
                    HideAllPanels()
                    Me.panAddAnotherStep.Visible = True
                    Me.btnPrevious.Enabled = True
                    Me.btnNext.Enabled = True
                    Me.btnExit.Enabled = True
                Case WizardStates.SaveLocationSelection
                    Me.labHeader1.Text = FiberViewResource.rs_frmProcessCycleWizard_Process_Cycle_Design_Complete___ & intTotalStepCount.ToString & FiberViewResource.rs_frmProcessCycleWizard__Steps_
                    Me.labHeader2.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader2_T_Please_select_save_options_below_
                    HideAllPanels()
                    ' The chosen path is cleared each time this page is entered, so after going
                    ' back and returning, a file must be picked again or tmrSave skips the file
                    ' write.
                    Me.txtFileSaveLocation.Text = ""
                    Me.panSelectSaveLocations.Visible = True
                    Me.btnPrevious.Enabled = True
                    Me.btnNext.Enabled = True
                    Me.btnExit.Enabled = True
                Case WizardStates.Saving
                    Me.labHeader1.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader1_T_Saving_Data_
                    Me.labHeader2.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader2_T_Please_wait_____
                    HideAllPanels()
                    Me.panSaving.Visible = True
                    Me.btnPrevious.Enabled = False
                    Me.btnNext.Enabled = False
                    Me.btnExit.Enabled = False
                    ' Enabling tmrSave hands control to its stages; all buttons are disabled so
                    ' the state cannot change while it runs.
                    Me.tmrSave.Enabled = True
                    Me.intSaveStateCount = 0
                Case WizardStates.SaveComplete
                    Me.labHeader1.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader1_T_All_Done_
                    Me.labHeader2.Text = FiberViewResource.rs_frmProcessCycleWizard_labHeader2_T_Process_Cycle_has_been_saved_as_requested_and_is_ready_for_use_
                    HideAllPanels()
                    Me.btnPrevious.Enabled = False
                    Me.btnNext.Enabled = False
                    Me.btnExit.Enabled = True
            End Select
            prevState = Me.eCurrentWizardState
        End If
    End Sub

    Private Sub tmrSave_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSave.Tick
        ' Each tick does one stage and returns to the message loop, so the Saving page and
        ' progress bar can repaint between the file write and the laser transfer.
        Select Case Me.intSaveStateCount
            Case 0
                Me.pbSave.PositionMin = 0
                Me.pbSave.PositionMax = 2
                Me.intSaveStateCount += 1
                Me.pbSave.Position = Me.intSaveStateCount
            Case 1
                ' A file is written only when the box is checked and a path came from the dialog;
                ' FileMode.Create replaces any existing file of that name.
                If (Me.chkSaveToComputer.Checked = True And Me.txtFileSaveLocation.Text <> "") Then
                    Dim fs As FileStream = New FileStream(Me.txtFileSaveLocation.Text, FileMode.Create)
                    Dim formatter As BinaryFormatter = New BinaryFormatter
                    ' BinaryFormatter writes the whole clsTempProcessCycle object graph, so its
                    ' type must be serialisable for this to succeed.
                    formatter.Serialize(fs, Me.clsTempProcessCycle)
                    fs.Close()
                End If
                Me.intSaveStateCount += 1
                Me.pbSave.Position = Me.intSaveStateCount
            Case 2
                If Me.chkSaveToLaser.Checked Then
                    ' The design is placed in clsProcessCycleData at the chosen 1..50 location
                    ' before the two frmStart calls that are given that same location number.
                    clsProcessCycleData(CInt(Me.nudLaserStorageLocation.Value)) = Me.clsTempProcessCycle
                    frmStart.WriteEntireProcessCycleStatusToServer(CByte(Me.nudLaserStorageLocation.Value))
                    ' The command text is "SetProcessCycle," followed by the location, for example
                    ' "SetProcessCycle,3".
                    frmStart.ExecuteSingleCommunicationsTask("SetProcessCycle," & Me.nudLaserStorageLocation.Value.ToString)
                End If
                Me.intSaveStateCount += 1
                Me.pbSave.Position = Me.intSaveStateCount
            Case 3
                Me.intSaveStateCount = 0
                Me.pbSave.Position = Me.intSaveStateCount
                ' Switching state here lets tmrUpdateDisplay show the All Done page with only Exit
                ' enabled.
                Me.eCurrentWizardState = WizardStates.SaveComplete
                Me.tmrSave.Enabled = False
        End Select
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        ' States without a case here (the name page, Saving and SaveComplete) are reached only
        ' with Previous disabled, so nothing happens for them.
        Select Case Me.eCurrentWizardState
            Case WizardStates.SelectParameterSet
                ' From the first page of step N above 1, Previous returns to the auto-step page of
                ' step N - 1 and skips the "another step" page; intTotalStepCount is not changed.
                If Me.intEditingStepNumber = 1 Then
                    Me.eCurrentWizardState = WizardStates.SelectProductName
                Else
                    Me.eCurrentWizardState = WizardStates.SelectAutoStep
                    Me.intEditingStepNumber -= 1
                End If
            Case WizardStates.SelectOutputMode
                Me.eCurrentWizardState = WizardStates.SelectParameterSet
            Case WizardStates.SelectModeData
                Me.eCurrentWizardState = WizardStates.SelectOutputMode
            Case WizardStates.SelectAutoStep
                Me.eCurrentWizardState = WizardStates.SelectModeData
            Case WizardStates.DoAnotherStep
                Me.eCurrentWizardState = WizardStates.SelectAutoStep
            Case WizardStates.SaveLocationSelection
                Me.eCurrentWizardState = WizardStates.DoAnotherStep
        End Select
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Select Case Me.eCurrentWizardState
            Case WizardStates.SelectProductName
                ' Editing always restarts at step 1 from the name page, while intTotalStepCount
                ' keeps any steps already confirmed.
                Me.intEditingStepNumber = 1
                Me.clsTempProcessCycle.clsSaveName.objActual = Me.txtProductName.Text
                Me.eCurrentWizardState = WizardStates.SelectParameterSet
            Case WizardStates.SelectParameterSet
                ' Stored as the control's Decimal value, 1..50; the value 0, which means current
                ' configuration, is never written from this page.
                Me.clsTempProcessCycle.clsProcessCycleStep(intEditingStepNumber).ParameterSetNumber.objActual = Me.nudParameterSetNumber.Value
                Me.eCurrentWizardState = WizardStates.SelectOutputMode
            Case WizardStates.SelectOutputMode
                '0 | 1
                If Me.cboOutputMode.SelectedIndex = 0 Then
                    Me.clsTempProcessCycle.clsProcessCycleStep(intEditingStepNumber).OutputMode.objActual = ProcessCycleMode.TimedPulse
                Else
                    Me.clsTempProcessCycle.clsProcessCycleStep(intEditingStepNumber).OutputMode.objActual = ProcessCycleMode.Shots
                End If
                Me.eCurrentWizardState = WizardStates.SelectModeData
            Case WizardStates.SelectModeData
                'can be anything
                Me.clsTempProcessCycle.clsProcessCycleStep(intEditingStepNumber).OutputData.objActual = Me.nudOutputModeData.Value
                Me.eCurrentWizardState = WizardStates.SelectAutoStep
            Case WizardStates.SelectAutoStep
                If Me.cboAutoStep.SelectedIndex = 0 Then
                    Me.clsTempProcessCycle.clsProcessCycleStep(intEditingStepNumber).AutoStep.objActual = OnOffStates.On
                Else
                    Me.clsTempProcessCycle.clsProcessCycleStep(intEditingStepNumber).AutoStep.objActual = OnOffStates.Off
                End If
                Me.eCurrentWizardState = WizardStates.DoAnotherStep
            Case WizardStates.DoAnotherStep
                '1 | 0
                If Me.cboAnotherStep.SelectedIndex = 1 Then
                    'If we are editing the next step in the sequence then we have to increase the step total count by 1. Otherwise, just continue as normal
                    If intEditingStepNumber = (intTotalStepCount + 1) Then
                        ' Example: on step 1 with a total of 0, Yes raises the total to 1 and
                        ' moves to step 2, shown as "Step 2 of 2"; the same answer on a step
                        ' reached by going back only moves the editing number.
                        intTotalStepCount += 1
                    End If
                    intEditingStepNumber += 1
                    eCurrentWizardState = WizardStates.SelectParameterSet
                Else
                    'no more, set the count then go to save
                    intTotalStepCount = intEditingStepNumber
                    eCurrentWizardState = WizardStates.SaveLocationSelection
                End If
            Case WizardStates.SaveLocationSelection
                'make sure the number of steps is set
                Me.clsTempProcessCycle.NumberOfSteps.objActual = intEditingStepNumber
                eCurrentWizardState = WizardStates.Saving
        End Select
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        'If we are in save complete, or on the name page before any step was finished, then we can close without asking
        If (Me.eCurrentWizardState = WizardStates.SaveComplete) Or (Me.eCurrentWizardState = WizardStates.SelectProductName And Me.intTotalStepCount = 0) Then
            ' The FormClosing handler sees the same condition and closes without a second prompt.
            Me.Close()
        Else
            If MessageBox.Show(FiberViewResource.rs_frmProcessCycleWizard_Edits_have_not_been_saved_ & Environment.NewLine & FiberViewResource.rs_frmProcessCycleWizard_Do_you_want_to_continue_without_saving_, FiberViewResource.rs_frmProcessCycleWizard_Edits_Not_Saved, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Setting SaveComplete first makes FormClosing skip its own prompt, so the user is
                ' asked only once.
                eCurrentWizardState = WizardStates.SaveComplete
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared with InitialiseControls, which sets the same Enabled values directly because
    ''' assigning False to an already unchecked box raises no CheckedChanged event.
    ''' </summary>
    Private Sub chkSaveToLaser_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSaveToLaser.CheckedChanged
        'if the checkbox is checked then show hte controls to enter a value for the save location
        Me.labLaserStorageLocation.Enabled = Me.chkSaveToLaser.Checked
        Me.nudLaserStorageLocation.Enabled = Me.chkSaveToLaser.Checked
    End Sub

    Private Sub chkSaveToComputer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSaveToComputer.CheckedChanged
        'if the checkbox is checked then show hte controls to enter a value for the save location
        Me.labComputerStorageLocation.Enabled = Me.chkSaveToComputer.Checked
        Me.txtFileSaveLocation.Enabled = Me.chkSaveToComputer.Checked
        Me.btnSelectFileSaveLocation.Enabled = Me.chkSaveToComputer.Checked
    End Sub

    ''' <summary>
    ''' The file path can only come from btnSelectFileSaveLocation, which keeps txtFileSaveLocation
    ''' either empty or set to a name chosen in the dialog.
    ''' </summary>
    Private Sub txtFileSaveLocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFileSaveLocation.KeyPress
        'no typing in the field
        e.Handled = True
    End Sub

    Private Sub btnSelectFileSaveLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectFileSaveLocation.Click
        Dim fso As New FileSystemObject
        ' Creates the ProcessCycles folder under strApplicationFileFolder so the dialog can start
        ' there even on first use.
        If fso.FolderExists(strApplicationFileFolder & "\ProcessCycles") = False Then
            MkDir(strApplicationFileFolder & "\ProcessCycles")
        End If
        fso = Nothing

        Me.SaveFileDialog1.Title = FiberViewResource.rs_frmProcessCycleWizard_Process_Cycle_Save_Location
        Me.SaveFileDialog1.FileName = ""
        ' AddExtension with the single .fpc filter appends .fpc when the typed name has no
        ' extension.
        Me.SaveFileDialog1.AddExtension = True
        Me.SaveFileDialog1.InitialDirectory = strApplicationFileFolder & "\ProcessCycles"
        Me.SaveFileDialog1.Filter = "Fiber Laser Process Cycles (*.fpc)|*.fpc"
        Me.SaveFileDialog1.OverwritePrompt = True

        Dim UserResponse As DialogResult = Me.SaveFileDialog1.ShowDialog()

        ' Any result other than Cancel is taken as a chosen file; Cancel clears the path, so the
        ' file stage of the save does nothing.
        If UserResponse <> Windows.Forms.DialogResult.Cancel Then
            Me.txtFileSaveLocation.Text = Me.SaveFileDialog1.FileName
        Else
            Me.txtFileSaveLocation.Text = ""
        End If
    End Sub

    Private Sub HideAllPanels()
        ' Only panels directly on the form are hidden; panHeader stays visible on every page, and
        ' panels nested inside other containers are not reached.
        For Each ctlPanel As Control In Me.Controls
            If TypeOf ctlPanel Is Panel And ctlPanel.Name <> "panHeader" Then
                ctlPanel.Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Called once, from Load; each call inserts the combo items again, so calling it a second time
    ''' would duplicate them.
    ''' </summary>
    Private Sub InitialiseControls()
        'Initialise controls to sensible values so that most users can just hit next or previous without entering data
        'Select product name
        Me.txtProductName.Text = ""

        'select parameter set number
        Me.nudParameterSetNumber.Maximum = 50
        ' Minimum is set after Maximum and before Value, so every value assigned stays within the
        ' control's range, here 1..50.
        Me.nudParameterSetNumber.Minimum = 1
        Me.nudParameterSetNumber.Value = 1

        'select output mode
        Me.cboOutputMode.DropDownStyle = ComboBoxStyle.DropDownList
        ' The item order defines the index mapping used both when drawing and when saving the
        ' output mode: 0 is Duration, 1 is Shots.
        Me.cboOutputMode.Items.Insert(0, FiberViewResource.rs_frmProcessCycleWizard_Duration)
        Me.cboOutputMode.Items.Insert(1, FiberViewResource.rs_frmProcessCycleWizard_Shots)
        Me.cboOutputMode.SelectedIndex = 0

        'enter output mode data
        Me.nudOutputModeData.Maximum = 10000
        ' Range 1..10000 also limits what the SelectModeData page can show, and the timer falls
        ' back to 1 outside it.
        Me.nudOutputModeData.Minimum = 1
        Me.nudOutputModeData.Value = 1

        'select auto step
        Me.cboAutoStep.DropDownStyle = ComboBoxStyle.DropDownList
        ' Yes at index 0 maps to OnOffStates.On in btnNext_Click.
        Me.cboAutoStep.Items.Insert(0, FiberViewResource.rs_frmProcessCycleWizard_Yes)
        Me.cboAutoStep.Items.Insert(1, FiberViewResource.rs_frmProcessCycleWizard_No)
        Me.cboAutoStep.SelectedIndex = 0

        'select do another step
        Me.cboAnotherStep.DropDownStyle = ComboBoxStyle.DropDownList
        ' Defaults to No, so pressing Next at the end of a step goes to the save page unless the
        ' user picks Yes.
        Me.cboAnotherStep.Items.Insert(0, FiberViewResource.rs_frmProcessCycleWizard_No)
        Me.cboAnotherStep.Items.Insert(1, FiberViewResource.rs_frmProcessCycleWizard_Yes)
        Me.cboAnotherStep.SelectedIndex = 0

        'select save locations
        'save to laser
        Me.chkSaveToLaser.Checked = False
        ' Disabled until chkSaveToLaser is checked; the location range 1..50 is the index used in
        ' clsProcessCycleData at save time.
        Me.labLaserStorageLocation.Enabled = False
        Me.nudLaserStorageLocation.Enabled = False
        Me.nudLaserStorageLocation.Maximum = 50
        Me.nudLaserStorageLocation.Minimum = 1
        Me.nudLaserStorageLocation.Value = 1

        'save to computer
        Me.chkSaveToComputer.Checked = False
        ' The file controls start disabled and with an empty path, so an unchanged save page
        ' writes no file.
        Me.labComputerStorageLocation.Enabled = False
        Me.txtFileSaveLocation.Enabled = False
        Me.txtFileSaveLocation.Text = ""
        Me.btnSelectFileSaveLocation.Enabled = False

        'buttons
        Me.btnExit.BringToFront()
        Me.btnNext.BringToFront()
        Me.btnPrevious.BringToFront()
    End Sub

    ''' <summary>
    ''' Places every wizard panel in the same 85-pixel-down, 190-pixel-high band across the form, so
    ''' which page shows depends only on Visible.
    ''' </summary>
    Private Sub SetInitialSizeAndPositionOfPanels()
        For Each ctlPanel As Control In Me.Controls
            If TypeOf ctlPanel Is Panel And ctlPanel.Name <> "panHeader" Then
                ctlPanel.Top = 85
                ctlPanel.Left = 0
                ctlPanel.Width = Me.Width
                ctlPanel.Height = 190
            End If
        Next
    End Sub
End Class
