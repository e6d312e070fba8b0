' Displays and edits which function each of seven machine-interface inputs and seven outputs on
' the laser carries, with a status LED for each line. frmMCIF_Load builds two "value,comboIndex"
' mapping lists, fills the combos and trims them for isFd88 or vhpConfiguration lasers, selects
' the actual values from modLaserDefs, and registers read tasks with frmStart's scheduler.
' tmrUpdateDisplay then repaints the LEDs from the status bytes and, while the combos are
' disabled, reloads them from the laser. Change Configuration enables the combos; Save turns their
' indices back into function values through GetInputs and GetOutputs, rejects a function used
' twice, writes varDemand on LaserData, and starts tmrUpdateDelay so the next ticks don't
' overwrite the new selection. Toolbar switches and closing go through EditsNotSaved and
' ProceedWithoutSaving, StopCollectingData removes the scheduler tasks on close, and text files
' hold the same function values that a save sends.
Imports FLCONST2
Imports LanguageStringsClass = FiberView.My.Resources.FiberViewResource

Public Class frmMCIF

#Region "Class declarations and variables definitions"
    ''' <summary>
    ''' Only switches on the Console dump of the two mapping lists after they are built; nothing
    ''' else reads it.
    ''' </summary>
    Private debug As Boolean = False

    ''' <summary>
    ''' Localised texts that RemoveUnwantedStrings takes out of all seven input combos. Items.Remove
    ''' matches by equality, so each string must equal the text getLanguageString gave that combo
    ''' item, and the array must stay in step with inputIdStr_Q2_FV372, whose ids set the index
    ''' shift.
    ''' </summary>
    Private inputStr_Q2_FV372() As String = {LanguageStringsClass.rs_BulkPsuDisable}
    ''' <summary>
    ''' Output texts removed only on an isFd88 laser without vhpConfiguration; the same equality
    ''' rule holds, and the order runs parallel to outputIdStr_Q2_FV372.
    ''' </summary>
    Private outputStr_Q2_FV372() As String = {LanguageStringsClass.rs_ReadyForBulkSupplyEnable, LanguageStringsClass.rs_BulkPsuDisabled, LanguageStringsClass.rs_PsuEnabled}
    ''' <summary>
    ''' Numeric text of each removed input function's value, as CStr of the enum gives it; the input
    ''' mapping compares these against CStr of every enum value to count how far later combo indices
    ''' shift.
    ''' </summary>
    Private inputIdStr_Q2_FV372() As String = {CStr(LaserConstants.MachineInterfaceInputFunctions.rs_BulkPsuDisable)}
    ''' <summary>
    ''' Three ids, so where they are removed a value above all three gets index value minus 3 in the
    ''' output mapping.
    ''' </summary>
    Private outputIdStr_Q2_FV372() As String = {CStr(LaserConstants.MachineInterfaceOutputFunctions.rs_ReadyForBulkSupplyEnable), CStr(LaserConstants.MachineInterfaceOutputFunctions.rs_BulkPsuDisabled), CStr(LaserConstants.MachineInterfaceOutputFunctions.rs_PsuEnabled)}
    ''' <summary>
    ''' Filled once in frmMCIF_Load; each entry is "value,comboIndex" as built by
    ''' InitialiseMcifInputIdMappings.
    ''' </summary>
    Private inputs_Q2_FV372 As New List(Of String)
    ''' <summary>
    ''' Output mapping in the same "value,comboIndex" form, filled once by
    ''' InitialiseMcifOutputIdMappings and read by DisplayCurrentIOConfiguration, GetOutputs and
    ''' tsOpenConfig_Click.
    ''' </summary>
    Private outputs_Q2_FV372 As New List(Of String)
    ''' <summary>
    ''' Screen position captured in frmMCIF_Load in Advanced display mode; frmMCIF_Move puts the
    ''' form back here after every move in that mode.
    ''' </summary>
    Private intLockedLeftPosition As Integer
    Private intLockedTopPosition As Integer

#End Region

#Region "Initialise Configuration Data"
    ''' <summary>
    ''' Builds one "value,comboIndex" string per input function, in enum order. The shift is the
    ''' count of ids in inputIdStr_Q2_FV372 at or before that value, counted only where
    ''' RemoveUnwantedStrings removes them. Each listed id therefore moves every later value down
    ''' one index. Example: if the enum ran 0 to 5 and the only listed id were 3, the list would
    ''' read "0,0", "1,1", "2,2", "3,2", "4,3", "5,4".
    ''' </summary>
    Private Sub InitialiseMcifInputIdMappings()
        ' Running count, never reset inside the loop, so the shift for a value includes every
        ' listed id at or below it, not only the one equal to it.
        Dim incr As Integer = 0
        ' Enum.GetValues returns the members sorted by value, so entries are appended in ascending
        ' value order.
        For Each inputId As LaserConstants.MachineInterfaceInputFunctions In System.Enum.GetValues(GetType(LaserConstants.MachineInterfaceInputFunctions))

            ' CStr on an enum yields its numeric text, which is the form inputIdStr_Q2_FV372 holds
            ' and what Convert.ToInt32 parses below.
            Dim id As String = CStr(inputId)

            For Each str As String In inputIdStr_Q2_FV372
                ' The test repeats the outer condition of RemoveUnwantedStrings; if the two drift
                ' apart, indices in the list stop matching the combo items.
                If str = id AndAlso (frmStart.LaserServerConnection.LaserData.isFd88 Or clsLaserSpec.vhpConfiguration) Then
                    incr = incr + 1
                End If
            Next

            ' DisplayCurrentIOConfiguration indexes this list by function value. List position
            ' matches the first field only while the enum values run from 0 without gaps.
            inputs_Q2_FV372.Add(id + "," + (Convert.ToInt32(id) - incr).ToString)
        Next

        ' Console dump for checking the mapping by hand; silent unless debug is set.
        If debug = True Then
            For Each str As String In inputs_Q2_FV372
                Console.WriteLine(str)
            Next
        End If


    End Sub

    ''' <summary>
    ''' Same scheme as the input mapping, with outputIdStr_Q2_FV372 supplying the shift, counted
    ''' only where RemoveUnwantedStrings removes the outputs (isFd88 without vhpConfiguration).
    ''' </summary>
    Private Sub InitialiseMcifOutputIdMappings()
        ' Running shift for outputs, accumulated exactly as for inputs.
        Dim incr As Integer = 0
        For Each outputId As LaserConstants.MachineInterfaceOutputFunctions In System.Enum.GetValues(GetType(LaserConstants.MachineInterfaceOutputFunctions))
            Dim id As String = CStr(outputId)

            For Each str As String In outputIdStr_Q2_FV372
                ' Differs from the input test: under vhpConfiguration RemoveUnwantedStrings
                ' renames an output item instead of removing any, so no shift is counted and every
                ' entry reads "n,n".
                If str = id AndAlso frmStart.LaserServerConnection.LaserData.isFd88 AndAlso clsLaserSpec.vhpConfiguration = 0 Then
                    incr = incr + 1
                End If
            Next

            ' Example: if outputs ran 0 to 6 and the listed ids were 2 and 4, the entries would
            ' read "0,0", "1,1", "2,1", "3,2", "4,2", "5,3", "6,4".
            outputs_Q2_FV372.Add(id + "," + (Convert.ToInt32(id) - incr).ToString)
        Next

        If debug = True Then

            For Each str As String In outputs_Q2_FV372
                Console.WriteLine(str)
            Next
        End If

    End Sub

#End Region

#Region "WriteLanguageStrings"

    ''' <summary>
    ''' Sets the title and the captions and tooltips from the resource strings. frmMCIF_Load calls
    ''' it first and then overwrites Me.Text in both the Advanced and Basic branches, so the title
    ''' set here stays only for a display mode that is neither.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()
        Me.Text = LanguageStringsClass.rs_frmMCIF_frmMCIF_T

        'Do not show Power Test menu option for DTS or FDMR laser
        If clsLaserSpec.byLaserStyle = LaserConstants.LaserTypes.Qualified20 Or clsLaserSpec.byLaserStyle = LaserConstants.LaserTypes.Qualified40 Or clsLaserSpec.byLaserStyle = LaserConstants.LaserTypes.Qualified70 Then
            ' Hidden for the three Qualified laser styles; nothing in this form makes it visible
            ' again, though its captions are still set below.
            Me.tslbtnPowerTest.Visible = False
        End If
        Me.tslbtnPowerTest.Text = LanguageStringsClass.rs_frmMCIF_tslbtnPowerTest_T
        Me.tslbtnPowerTest.ToolTipText = LanguageStringsClass.rs_frmMCIF_tslbtnPowerTest_TTT
        Me.tslbtnInterlockStatus.Text = LanguageStringsClass.rs_frmMCIF_tslbtnInterlockStatus_T
        Me.tslbtnInterlockStatus.ToolTipText = LanguageStringsClass.rs_frmMCIF_tslbtnInterlockStatus_TTT
        Me.tslbtnSoftwareVersions.Text = LanguageStringsClass.rs_frmMCIF_tslbtnSoftwareVersions_T
        Me.tslbtnSoftwareVersions.ToolTipText = LanguageStringsClass.rs_frmMCIF_tslbtnSoftwareVersions_TTT
        Me.tslbtnCommunicationsMonitor.Text = LanguageStringsClass.rs_frmMCIF_tslbtnCommunicationsMonitor_T
        Me.tslbtnCommunicationsMonitor.ToolTipText = LanguageStringsClass.rs_frmMCIF_tslbtnCommunicationsMonitor_TTT
        Me.tslbtnMachineInterface.Text = LanguageStringsClass.rs_frmMCIF_tslbtnMachineInterface_T
        Me.tslbtnMachineInterface.ToolTipText = LanguageStringsClass.rs_frmMCIF_tslbtnMachineInterface_TTT
        Me.tslbtnAdvancedDiagnostics.Text = LanguageStringsClass.rs_frmMCIF_tslbtnAdvancedDiagnostics_T
        Me.tslbtnAdvancedDiagnostics.ToolTipText = LanguageStringsClass.rs_frmMCIF_tslbtnAdvancedDiagnostics_TTT
        Me.tslbtnSave.ToolTipText = LanguageStringsClass.rs_frmMCIF_tslbtnSave_TTT

        ' The change-configuration button and the two restore buttons take their captions from the
        ' action-menu resource strings.
        Me.tslbtnChangeConfig.Text = LanguageStringsClass.rs_frmMCIF_mslAction_ChangeConfiguration_T
        Me.restoreDefaultInpBtn.Text = LanguageStringsClass.rs_frmMCIF_mslAction_RestoreDefaultInputFunctions_T
        Me.restoreDefaultOutBtn.Text = LanguageStringsClass.rs_frmMCIF_mslAction_RestoreDefaultOutputFunctions_T

        Me.labInputs.Text = LanguageStringsClass.rs_frmMCIF_labInputs_T
        Me.labInputsSeparator.Text = LanguageStringsClass.rs_frmMCIF_labInputsSeparator_T
        Me.labInputNumber.Text = LanguageStringsClass.rs_frmMCIF_labInputNumber_T
        Me.labInputFunction.Text = LanguageStringsClass.rs_frmMCIF_labInputFunction_T
        Me.labInputStatus.Text = LanguageStringsClass.rs_frmMCIF_labInputStatus_T
        Me.labOutputs.Text = LanguageStringsClass.rs_frmMCIF_labOutputs_T
        Me.labOutputsSeparator.Text = LanguageStringsClass.rs_frmMCIF_labOutputsSeparator_T
        Me.labOutputNumber.Text = LanguageStringsClass.rs_frmMCIF_labOutputNumber_T
        Me.labOutputFunction.Text = LanguageStringsClass.rs_frmMCIF_labOutputFunction_T
        Me.labOutputStatus.Text = LanguageStringsClass.rs_frmMCIF_labOutputStatus_T

        Me.labPowerApplied.Text = LanguageStringsClass.rs_frmMCIF_labPowerApplied_T
        Me.labEPCLevel.Text = LanguageStringsClass.rs_frmMCIF_labEPCLevel_T

        Me.tsSaveConfig.ToolTipText = LanguageStringsClass.rs_SaveToFile
        Me.tsOpenConfig.ToolTipText = LanguageStringsClass.rs_Open



    End Sub

#End Region

#Region "Form Events Handlers"
    ''' <summary>
    ''' booFormActionsPending is refreshed by each display tick from EditsNotSaved, so it reflects
    ''' the combos as of the last tick, not this instant.
    ''' </summary>
    Private Sub frmMCIF_FormClosing(ByVal sender As Object,
                                 ByVal EventArgs As FormClosingEventArgs) Handles MyBase.FormClosing
        'Prevent the form unloading if edits have not been saved
        Dim cancel As Boolean = EventArgs.Cancel

        'resets Cancel to False, so that the form will close after it runs through the procedure 
        'when the user clicks the close button.

        cancel = False
        'If edits not saved, ask the question and act on the answer
        If booFormActionsPending Then
            ' ProceedWithoutSaving prompts here because the flag is set; answering Yes also clears
            ' the flag inside it.
            If ProceedWithoutSaving() Then
                StopCollectingData()
                booFormActionsPending = False
                ' already releases form to close
            Else
                'Cancel the closedown of this form
                booSwitchFormRequest = False
                ' Clearing booSwitchFormRequest withdraws a form-switch request set by a toolbar
                ' click along with the close, so the user stays on this screen with the edits.
                cancel = True
            End If
        Else
            ' With nothing pending the form closes without a prompt once collection has stopped.
            StopCollectingData()
        End If
        ' cancel was reset to False above, so a Cancel set by an earlier handler is replaced by
        ' this method's decision.
        EventArgs.Cancel = cancel
    End Sub

    ''' <summary>
    ''' The timer goes off first so no tick repaints or reloads combos while the scheduler tasks are
    ''' removed. The task strings are built exactly as in frmMCIF_Load, so each delete names a task
    ''' that Load added.
    ''' </summary>
    Private Sub StopCollectingData()
        Me.tmrUpdateDisplay.Enabled = False


        frmStart.DeleteSchedulerTask("ReadZoneDigitalIOBlock," & Format(LaserConstants.LaserControlZones.LzIoCtrlr, "") & ",1," & Format(LaserConstants.DigitalIOBlocks.BlockMachineInterface, ""))
        frmStart.DeleteSchedulerTask("ReadZoneConfiguration," & Format(LaserConstants.LaserControlZones.LzIoCtrlr, "") & ",1")

        'Stop collecting EPC Level sagging status
        If clsLaserSpec.booEPCLevelReportingSupported Then
            Me.labEPCLevel.Visible = True
            Me.labEPCLevelVal.Visible = True
            Dim epcDialogIsActive As Boolean = False
            ' The EPC parameter read stays scheduled while a frmParameterEditor or
            ' frmParameterStatus is open; only the form types are checked, not what they show.
            If Application.OpenForms.OfType(Of frmParameterEditor).Any() Or Application.OpenForms.OfType(Of frmParameterStatus).Any() Then epcDialogIsActive = True
            If epcDialogIsActive = False Then
                frmStart.DeleteSchedulerTask("ReadVariableZoneParameter," & Format(LaserConstants.LaserControlZones.LzIoCtrlr, "") & ",1," & Format(LaserConstants.VariableZoneParametersMCIF.SaggingControlStatus, ""))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters: captions first, then the mapping lists that DisplayCurrentIOConfiguration
    ''' indexes; the combos are filled and trimmed before any current value is selected;
    ''' DisableAllFunctionComboBoxes leaves the screen read-only, which is the state in which each
    ''' tick reloads the combos; the timer starts only after the scheduler tasks exist.
    ''' </summary>
    Private Sub frmMCIF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call WriteLanguageStringsAuto()

        ' The lists are only appended to, so they are filled once per form instance here.
        InitialiseMcifInputIdMappings()
        InitialiseMcifOutputIdMappings()

        ' A mode other than Advanced or Basic leaves the designer window settings and the title
        ' from WriteLanguageStringsAuto.
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ' advanced mode selected 
                Me.ShowInTaskbar = False 'main form is hidden in advanced mode
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
                Me.MaximizeBox = False
                Me.MinimizeBox = False
                Me.StartPosition = FormStartPosition.CenterScreen
                Me.Text = LanguageStringsClass.rs_frmMCIF_frmMCIF_T_Maintenance___Machine_Interface
                ' Captures Top and Left as they stand during Load; frmMCIF_Move restores exactly
                ' these values.
                intLockedTopPosition = Me.Top
                intLockedLeftPosition = Me.Left


            Case eProgramDisplayModes.Basic
                ' basic mode selected
                Me.ShowInTaskbar = True
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = True
                Me.MaximizeBox = False
                Me.MinimizeBox = True
                ' Manual start position keeps the designer Location instead of centring the
                ' window.
                Me.StartPosition = FormStartPosition.Manual
                Me.Text = LanguageStringsClass.rs_frmMCIF_frmMCIF_T_FiberView___Maintenance___Machine_Interface + " - " + LanguageStringsClass.rs_frmScratch_labLaserSerialNumber_T + " " + clsLaserSpec.strSerialNumber

        End Select

        ' Otherwise both controls keep their designer visibility, and the tick updates the LED
        ' only under the same flag.
        If clsLaserSpec.booMCIFPowerOnStatusReportingSupported Then
            Me.picPowerApplied.Visible = True
            Me.labPowerApplied.Visible = True
        End If

        If clsLaserSpec.booEPCLevelReportingSupported Then
            Me.labEPCLevel.Visible = True
            Me.labEPCLevelVal.Visible = True
            ' Paired with the delete in StopCollectingData, which keeps this task while a
            ' parameter form is open.
            frmStart.AddSchedulerTask("ReadVariableZoneParameter," & Format(LaserConstants.LaserControlZones.LzIoCtrlr, "") & ",1," & Format(LaserConstants.VariableZoneParametersMCIF.SaggingControlStatus, ""))
        End If


        Call SetInitialStateOfMenuAndToolbarControls()
        Call InitialiseIOComboBoxes()
        Call DisplayCurrentIOConfiguration()
        ' Starts the screen read-only; Change Configuration is the way into edit mode.
        Call DisableAllFunctionComboBoxes()

        ' Polls the digital I/O block and the zone configuration through frmStart's scheduler;
        ' StopCollectingData removes both.
        frmStart.AddSchedulerTask("ReadZoneDigitalIOBlock," & Format(LaserConstants.LaserControlZones.LzIoCtrlr, "") & ",1," & Format(LaserConstants.DigitalIOBlocks.BlockMachineInterface, ""))
        frmStart.AddSchedulerTask("ReadZoneConfiguration," & Format(LaserConstants.LaserControlZones.LzIoCtrlr, "") & ",1")
        'Start the looping display update programme
        Me.tmrUpdateDisplay.Enabled = True

    End Sub

    ''' <summary>
    ''' In Advanced mode any move is undone. Setting Left and Top can raise Move again; the nested
    ''' call assigns the same locked values, which no longer change the position, so it stops there.
    ''' The form is disabled around the reset to block input meanwhile.
    ''' </summary>
    Private Sub frmMCIF_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
            Me.Enabled = False
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Me.Enabled = True
        End If
    End Sub

#End Region

#Region "Menu and Toolbar Button Control Click handlers"
    ''' <summary>
    ''' EditsNotSaved is evaluated live, but ProceedWithoutSaving asks only when
    ''' booFormActionsPending was set by the last tick; declining leaves everything as it is. Each
    ''' toolbar handler below follows this pattern and only records eRequiredForm and
    ''' booSwitchFormRequest; none of them closes this form.
    ''' </summary>
    Private Sub tslbtnPowerTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnPowerTest.Click
        If EditsNotSaved() Then
            If Not ProceedWithoutSaving() Then Exit Sub
        End If
        eRequiredForm = eDisplayForms.PowerTest
        booSwitchFormRequest = True
    End Sub

    Private Sub tslbtnInterlockStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnInterlockStatus.Click
        If EditsNotSaved() Then
            If Not ProceedWithoutSaving() Then Exit Sub
        End If
        eRequiredForm = eDisplayForms.InterlockStatus
        booSwitchFormRequest = True
    End Sub

    Private Sub tslbtnSoftwareVersions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSoftwareVersions.Click
        If EditsNotSaved() Then
            If Not ProceedWithoutSaving() Then Exit Sub
        End If
        eRequiredForm = eDisplayForms.SoftwareVersions
        booSwitchFormRequest = True

    End Sub

    Private Sub tslbtnCommunicationsMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnCommunicationsMonitor.Click
        If EditsNotSaved() Then
            If Not ProceedWithoutSaving() Then Exit Sub
        End If
        eRequiredForm = eDisplayForms.CommunicationsMonitor
        booSwitchFormRequest = True
    End Sub

    ''' <summary>
    ''' SetInitialStateOfMenuAndToolbarControls disables this button, so its handler doesn't run
    ''' from this form unless the button is enabled again.
    ''' </summary>
    Private Sub tslbtnMachineInterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnMachineInterface.Click
        If EditsNotSaved() Then
            If Not ProceedWithoutSaving() Then Exit Sub
        End If
        eRequiredForm = eDisplayForms.MachineInterface
        booSwitchFormRequest = True
    End Sub

    Private Sub tslbtnAdvancedDiagnostics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnAdvancedDiagnostics.Click
        If EditsNotSaved() Then
            If Not ProceedWithoutSaving() Then Exit Sub
        End If
        eRequiredForm = eDisplayForms.AdvancedDiagnostics
        booSwitchFormRequest = True
    End Sub


    ''' <summary>
    ''' The button is enabled only after Change Configuration; SaveMachineInterfaceConfiguration
    ''' still checks that the laser is off.
    ''' </summary>
    Private Sub tslbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSave.Click
        Call SaveMachineInterfaceConfiguration()
    End Sub
#End Region

#Region "tmrUpdateDisplay_Tick"
    ''' <summary>
    ''' Bit n-1 of each status byte drives LED n. Example: an input status of 5 (bits 0 and 2)
    ''' lights inputs 1 and 3 and leaves the other five black.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick
        If (modLaserDefs.bytMachineInterfaceInputStatus And 1) <> 0I Then
            Me.picInput1.Image = My.Resources.led_green
        Else
            Me.picInput1.Image = My.Resources.led_black
        End If
        If (modLaserDefs.bytMachineInterfaceInputStatus And 2) <> 0I Then
            Me.picInput2.Image = My.Resources.led_green
        Else
            Me.picInput2.Image = My.Resources.led_black
        End If
        If (modLaserDefs.bytMachineInterfaceInputStatus And 4) <> 0I Then
            Me.picInput3.Image = My.Resources.led_green
        Else
            Me.picInput3.Image = My.Resources.led_black
        End If
        If (modLaserDefs.bytMachineInterfaceInputStatus And 8) <> 0I Then
            Me.picInput4.Image = My.Resources.led_green
        Else
            Me.picInput4.Image = My.Resources.led_black
        End If
        If (modLaserDefs.bytMachineInterfaceInputStatus And 16) <> 0I Then
            Me.picInput5.Image = My.Resources.led_green
        Else
            Me.picInput5.Image = My.Resources.led_black
        End If
        If (modLaserDefs.bytMachineInterfaceInputStatus And 32) <> 0I Then
            Me.picInput6.Image = My.Resources.led_green
        Else
            Me.picInput6.Image = My.Resources.led_black
        End If
        If (modLaserDefs.bytMachineInterfaceInputStatus And 64) <> 0I Then
            Me.picInput7.Image = My.Resources.led_green
        Else
            Me.picInput7.Image = My.Resources.led_black
        End If


        ' Outputs use the same bit layout; bit 7 (128) drives the power-applied indicator below
        ' rather than an output LED.
        If (modLaserDefs.bytMachineInterfaceOutputStatus And 1) <> 0I Then
            Me.picOutput1.Image = My.Resources.led_green
        Else
            Me.picOutput1.Image = My.Resources.led_black
        End If
        If (modLaserDefs.bytMachineInterfaceOutputStatus And 2) <> 0I Then
            Me.picOutput2.Image = My.Resources.led_green
        Else
            Me.picOutput2.Image = My.Resources.led_black
        End If
        If (modLaserDefs.bytMachineInterfaceOutputStatus And 4) <> 0I Then
            Me.picOutput3.Image = My.Resources.led_green
        Else
            Me.picOutput3.Image = My.Resources.led_black
        End If
        If (modLaserDefs.bytMachineInterfaceOutputStatus And 8) <> 0I Then
            Me.picOutput4.Image = My.Resources.led_green
        Else
            Me.picOutput4.Image = My.Resources.led_black
        End If
        If (modLaserDefs.bytMachineInterfaceOutputStatus And 16) <> 0I Then
            Me.picOutput5.Image = My.Resources.led_green
        Else
            Me.picOutput5.Image = My.Resources.led_black
        End If
        If (modLaserDefs.bytMachineInterfaceOutputStatus And 32) <> 0I Then
            Me.picOutput6.Image = My.Resources.led_green
        Else
            Me.picOutput6.Image = My.Resources.led_black
        End If
        If (modLaserDefs.bytMachineInterfaceOutputStatus And 64) <> 0I Then
            Me.picOutput7.Image = My.Resources.led_green
        Else
            Me.picOutput7.Image = My.Resources.led_black
        End If

        ' Gated by the same flag that makes the indicator visible in frmMCIF_Load.
        If clsLaserSpec.booMCIFPowerOnStatusReportingSupported Then
            If (modLaserDefs.bytMachineInterfaceOutputStatus And 128) <> 0I Then
                Me.picPowerApplied.Image = My.Resources.led_green
            Else
                Me.picPowerApplied.Image = My.Resources.led_black
            End If
        End If

        ' cboInput1 stands in for all the function combos: it is disabled whenever the screen is
        ' not in change mode. Outside editing, the combos are therefore reloaded from the laser on
        ' every tick, except during the 2 s after a save or restore. A modal box disables the whole
        ' screen under Mono, which is no end of editing: the combos are kept then.
        If Not tmrUpdateDelay.Enabled() Then
            'Check if a configuration change was in progress
            If Not cboInput1.Enabled() AndAlso Me.Enabled() Then
                'This control was disabled and a config change was in progress
                'Refresh the display with the latest data
                DisplayCurrentIOConfiguration()
            End If
        End If

        ' Shown as the plain CStr text of sinEPCLevel, with no rounding or units added.
        If clsLaserSpec.booEPCLevelReportingSupported Then
            labEPCLevelVal.Text = CStr(frmStart.LaserServerConnection.LaserData.sinEPCLevel)
        End If

        ' Refreshed on every tick; FormClosing and ProceedWithoutSaving read this value. Outside
        ' edit mode the combos were just reloaded from the laser above, so it normally comes out
        ' False.
        booFormActionsPending = EditsNotSaved()
    End Sub
#End Region

#Region "tmrUpdateDelay_Tick"
    ''' <summary>
    ''' One-shot: save and restore enable it and its first tick turns it off, so it stays enabled
    ''' for one interval, during which the display tick skips reloading the combos.
    ''' </summary>
    Private Sub tmrUpdateDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDelay.Tick
        'Stop the looping delay whilst the laser configuration changes
        Me.tmrUpdateDelay.Enabled = False
    End Sub
#End Region


    ''' <summary>
    ''' Save stays off until Change Configuration enables it, and the Machine Interface button stays
    ''' off so its click handler does not run from here.
    ''' </summary>
    Private Sub SetInitialStateOfMenuAndToolbarControls()
        'Disable action buttons that are not yet appropriate and set initial tooltips

        Me.tslbtnMachineInterface.Enabled = False
        Me.tslbtnSave.Enabled = False

    End Sub

    ''' <summary>
    ''' DropDownList makes each combo selection-only, so SelectedIndex is either -1 or the index of
    ''' a listed item, which GetInputs and GetOutputs depend on.
    ''' </summary>
    Private Sub InitialiseIOComboBoxes()

        Me.cboInput1.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboInput2.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboInput3.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboInput4.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboInput5.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboInput6.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboInput7.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboOutput1.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboOutput2.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboOutput3.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboOutput4.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboOutput5.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboOutput6.DropDownStyle = ComboBoxStyle.DropDownList

        Me.cboOutput7.DropDownStyle = ComboBoxStyle.DropDownList

        'Populate the combo boxes
        For Each mcifFunction As LaserConstants.MachineInterfaceInputFunctions In System.Enum.GetValues(GetType(LaserConstants.MachineInterfaceInputFunctions))
            ' Items go in enum order with the localised text of each member name; before
            ' RemoveUnwantedStrings runs, the seven input combos hold identical lists, and an
            ' item's index is its position in that order.
            Me.cboInput1.Items.Add(getLanguageString(mcifFunction.ToString()))
            Me.cboInput2.Items.Add(getLanguageString(mcifFunction.ToString()))
            Me.cboInput3.Items.Add(getLanguageString(mcifFunction.ToString()))
            Me.cboInput4.Items.Add(getLanguageString(mcifFunction.ToString()))
            Me.cboInput5.Items.Add(getLanguageString(mcifFunction.ToString()))
            Me.cboInput6.Items.Add(getLanguageString(mcifFunction.ToString()))
            Me.cboInput7.Items.Add(getLanguageString(mcifFunction.ToString()))
        Next
        ' The output combos are filled the same way from the output enum, again identically for
        ' all seven.
        For Each mcifFunction As LaserConstants.MachineInterfaceOutputFunctions In System.Enum.GetValues(GetType(LaserConstants.MachineInterfaceOutputFunctions))
            Me.cboOutput1.Items.Add(getLanguageString(mcifFunction.ToString()))
            Me.cboOutput2.Items.Add(getLanguageString(mcifFunction.ToString()))
            Me.cboOutput3.Items.Add(getLanguageString(mcifFunction.ToString()))
            Me.cboOutput4.Items.Add(getLanguageString(mcifFunction.ToString()))
            Me.cboOutput5.Items.Add(getLanguageString(mcifFunction.ToString()))
            Me.cboOutput6.Items.Add(getLanguageString(mcifFunction.ToString()))
            Me.cboOutput7.Items.Add(getLanguageString(mcifFunction.ToString()))
        Next

        'Remove strings that are not utilised in this laser - by removing them from the combo boxes
        Call RemoveUnwantedStrings()

    End Sub

    ''' <summary>
    ''' Removes or renames combo items for isFd88 or vhpConfiguration lasers. The body sits in a Try
    ''' with an empty Catch, so an exception stops the remaining changes silently and leaves the
    ''' combos as far as they got.
    ''' </summary>
    Private Sub RemoveUnwantedStrings()
        'Strings that are not utilised are removed from the combo boxes

        Try
            'Bulk PSU Disable Input should be removed from input list unless it is an FD200/300
            'PSU Disabled should be removed from input list unless it is an FD200/300
            'PSU Disabled should be removed from output list unless it is an FD200/300

            If frmStart.LaserServerConnection.LaserData.isFd88 Or clsLaserSpec.vhpConfiguration Then
                ' Inputs are trimmed under exactly the condition InitialiseMcifInputIdMappings
                ' uses to count its shift.
                For Each item As String In inputStr_Q2_FV372
                    Me.cboInput1.Items.Remove(item)
                    Me.cboInput2.Items.Remove(item)
                    Me.cboInput3.Items.Remove(item)
                    Me.cboInput4.Items.Remove(item)
                    Me.cboInput5.Items.Remove(item)
                    Me.cboInput6.Items.Remove(item)
                    Me.cboInput7.Items.Remove(item)
                Next
                If clsLaserSpec.vhpConfiguration Then
                    ' FindString does a case-insensitive prefix search and returns -1 when no item
                    ' starts with the text, and indexing Items with -1 then throws into the empty
                    ' Catch. The index found in cboOutput1 is reused for the other six because all
                    ' seven were filled identically.
                    Dim indx As Integer = Me.cboOutput1.FindString("PSU Safe")
                    'Some languages replace "Charged" with "Safe"
                    Me.cboOutput1.Items(indx) = "PSU Charged"
                    ' Renaming keeps the item count, so output indices need no shift in this case.
                    Me.cboOutput2.Items(indx) = "PSU Charged"
                    Me.cboOutput3.Items(indx) = "PSU Charged"
                    Me.cboOutput4.Items(indx) = "PSU Charged"
                    Me.cboOutput5.Items(indx) = "PSU Charged"
                    Me.cboOutput6.Items(indx) = "PSU Charged"
                    Me.cboOutput7.Items(indx) = "PSU Charged"
                Else
                    ' Outputs are removed only on isFd88 without vhpConfiguration, matching the
                    ' output mapping's condition.
                    For Each item As String In outputStr_Q2_FV372
                        Me.cboOutput1.Items.Remove(item)
                        Me.cboOutput2.Items.Remove(item)
                        Me.cboOutput3.Items.Remove(item)
                        Me.cboOutput4.Items.Remove(item)
                        Me.cboOutput5.Items.Remove(item)
                        Me.cboOutput6.Items.Remove(item)
                        Me.cboOutput7.Items.Remove(item)
                    Next
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Where RemoveUnwantedStrings removes items (isFd88 or vhpConfiguration) each actual function
    ''' value is looked up in the mapping list, and its second field becomes the combo index.
    ''' Example, using the list from the mapping example: an actual value of 4 selects index 3. A
    ''' removed value selects the item before it. A value with no list entry throws, and nothing
    ''' here catches it.
    ''' </summary>
    Private Sub DisplayCurrentIOConfiguration()
        'Must be called after InitialiseIOComboBoxes
        'Set the current function for each MCIF input and output
        If frmStart.LaserServerConnection.LaserData.isFd88 Or clsLaserSpec.vhpConfiguration Then

            ' Slots 1 to 7 of the actual-function arrays feed cboInput1 to cboInput7; slot 0 is
            ' not read.
            Me.cboInput1.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceInputFunctions(1).objActual)), ",")(1))
            Me.cboInput2.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceInputFunctions(2).objActual)), ",")(1))
            Me.cboInput3.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceInputFunctions(3).objActual)), ",")(1))
            Me.cboInput4.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceInputFunctions(4).objActual)), ",")(1))
            Me.cboInput5.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceInputFunctions(5).objActual)), ",")(1))
            Me.cboInput6.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceInputFunctions(6).objActual)), ",")(1))
            Me.cboInput7.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceInputFunctions(7).objActual)), ",")(1))

            ' On a vhpConfiguration laser every output entry reads "n,n", so the selected index
            ' equals the function value.
            Me.cboOutput1.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceOutputFunctions(1).objActual)), ",")(1))
            Me.cboOutput2.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceOutputFunctions(2).objActual)), ",")(1))
            Me.cboOutput3.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceOutputFunctions(3).objActual)), ",")(1))
            Me.cboOutput4.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceOutputFunctions(4).objActual)), ",")(1))
            Me.cboOutput5.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceOutputFunctions(5).objActual)), ",")(1))
            Me.cboOutput6.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceOutputFunctions(6).objActual)), ",")(1))

            Me.cboOutput7.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(modLaserDefs.intMachineInterfaceOutputFunctions(7).objActual)), ",")(1))
        Else

            ' With nothing removed the function value is used directly as the index. SelectedIndex
            ' throws for a value at or above the item count, and this method has no Catch.
            Me.cboInput1.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceInputFunctions(1).objActual)
            Me.cboInput2.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceInputFunctions(2).objActual)
            Me.cboInput3.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceInputFunctions(3).objActual)
            Me.cboInput4.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceInputFunctions(4).objActual)
            Me.cboInput5.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceInputFunctions(5).objActual)
            Me.cboInput6.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceInputFunctions(6).objActual)
            Me.cboInput7.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceInputFunctions(7).objActual)

            Me.cboOutput1.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceOutputFunctions(1).objActual)
            Me.cboOutput2.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceOutputFunctions(2).objActual)
            Me.cboOutput3.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceOutputFunctions(3).objActual)
            Me.cboOutput4.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceOutputFunctions(4).objActual)
            Me.cboOutput5.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceOutputFunctions(5).objActual)
            Me.cboOutput6.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceOutputFunctions(6).objActual)

            Me.cboOutput7.SelectedIndex = CInt(modLaserDefs.intMachineInterfaceOutputFunctions(7).objActual)
        End If
    End Sub

    ''' <summary>
    ''' tmrUpdateDisplay_Tick takes a disabled cboInput1 as the sign that no editing is under way,
    ''' so all fourteen combos are disabled together. The restore buttons go off as well, so
    ''' defaults can be restored only in change mode.
    ''' </summary>
    Private Sub DisableAllFunctionComboBoxes()
        Me.restoreDefaultInpBtn.Enabled = False
        Me.restoreDefaultOutBtn.Enabled = False
        'Disables all combo boxes that contain additional information
        Me.cboInput1.Enabled = False
        Me.cboInput2.Enabled = False
        Me.cboInput3.Enabled = False
        Me.cboInput4.Enabled = False
        Me.cboInput5.Enabled = False
        Me.cboInput6.Enabled = False
        Me.cboInput7.Enabled = False
        Me.cboOutput1.Enabled = False
        Me.cboOutput2.Enabled = False
        Me.cboOutput3.Enabled = False
        Me.cboOutput4.Enabled = False
        Me.cboOutput5.Enabled = False
        Me.cboOutput6.Enabled = False
        Me.cboOutput7.Enabled = False
    End Sub

    ''' <summary>
    ''' Only tslbtnChangeConfig_Click calls this; it is the way into edit mode.
    ''' </summary>
    Private Sub EnableAllFunctionComboBoxes()
        Me.restoreDefaultInpBtn.Enabled = True
        Me.restoreDefaultOutBtn.Enabled = True
        'Enables all combo boxes that contain additional information
        Me.cboInput1.Enabled = True
        Me.cboInput2.Enabled = True
        Me.cboInput3.Enabled = True
        Me.cboInput4.Enabled = True
        Me.cboInput5.Enabled = True
        Me.cboInput6.Enabled = True
        Me.cboInput7.Enabled = True
        Me.cboOutput1.Enabled = True
        Me.cboOutput2.Enabled = True
        Me.cboOutput3.Enabled = True
        Me.cboOutput4.Enabled = True
        Me.cboOutput5.Enabled = True
        Me.cboOutput6.Enabled = True
        Me.cboOutput7.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds an 8-byte demand array; slot 0 is unused and slots 1 to 7 follow cboInput1 to
    ''' cboInput7. Each combo's SelectedIndex picks the first entry in inputs_Q2_FV372 whose second
    ''' field equals it. Where the entry's two fields match, the index itself is sent; otherwise the
    ''' first field is sent. Example, using the list from the mapping example: index 3 finds "4,3",
    ''' the fields differ, and 4 is sent. A combo with no selection has index -1, finds no entry,
    ''' and reading the second field then throws.
    ''' </summary>
    Private Function GetInputs() As Byte()
        ' Interprets the settings of the Input combo boxes and builds an array of values that can be sent to the laser
        Dim intInputDemand(7) As Byte
        Dim inputParams() As String

        ' The "," prefix keeps index 1 from matching an entry ending in ",11". Find returns the
        ' first hit, so where a removed value shares its index with the value before it, as in
        ' "2,2" then "3,2", index 2 finds "2,2" and the removed value is never sent.
        inputParams = Split(inputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboInput1.SelectedIndex)), ",") ' as list is comma separated, split using this character

        Select Case inputParams(0) = inputParams(1)
            Case True
                intInputDemand(1) = CType(cboInput1.SelectedIndex, Byte)
            Case False
                ' CByte throws OverflowException for a value above 255.
                intInputDemand(1) = CByte(Convert.ToInt32(inputParams(0)))
        End Select

        inputParams = Split(inputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboInput2.SelectedIndex)), ",")

        Select Case inputParams(0) = inputParams(1)
            Case True
                intInputDemand(2) = CType(cboInput2.SelectedIndex, Byte)
            Case False
                intInputDemand(2) = CByte(Convert.ToInt32(inputParams(0)))
        End Select

        inputParams = Split(inputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboInput3.SelectedIndex)), ",")

        Select Case inputParams(0) = inputParams(1)
            Case True
                intInputDemand(3) = CType(cboInput3.SelectedIndex, Byte)
            Case False
                intInputDemand(3) = CByte(Convert.ToInt32(inputParams(0)))
        End Select

        inputParams = Split(inputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboInput4.SelectedIndex)), ",")

        Select Case inputParams(0) = inputParams(1)
            Case True
                intInputDemand(4) = CType(cboInput4.SelectedIndex, Byte)
            Case False
                intInputDemand(4) = CByte(Convert.ToInt32(inputParams(0)))
        End Select

        inputParams = Split(inputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboInput5.SelectedIndex)), ",")

        Select Case inputParams(0) = inputParams(1)
            Case True
                intInputDemand(5) = CType(cboInput5.SelectedIndex, Byte)
            Case False
                intInputDemand(5) = CByte(Convert.ToInt32(inputParams(0)))
        End Select


        inputParams = Split(inputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboInput6.SelectedIndex)), ",")

        Select Case inputParams(0) = inputParams(1)
            Case True
                intInputDemand(6) = CType(cboInput6.SelectedIndex, Byte)
            Case False
                intInputDemand(6) = CByte(Convert.ToInt32(inputParams(0)))
        End Select

        inputParams = Split(inputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboInput7.SelectedIndex)), ",")

        Select Case inputParams(0) = inputParams(1)
            Case True
                intInputDemand(7) = CType(cboInput7.SelectedIndex, Byte)
            Case False
                intInputDemand(7) = CByte(Convert.ToInt32(inputParams(0)))
        End Select

        'Return the array
        GetInputs = intInputDemand
    End Function

    ''' <summary>
    ''' Mirrors GetInputs on the output combos and outputs_Q2_FV372; slot 0 stays 0 and is not sent
    ''' by the save.
    ''' </summary>
    Private Function GetOutputs() As Byte()

        'Declare a local variable to hold the array of values to be used when sending commands to the laser
        Dim intOutputDemand(7) As Byte

        Dim outputParams() As String

        ' With no shift every entry reads "n,n", the two fields match and SelectedIndex goes out
        ' as it is.
        outputParams = Split(outputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboOutput1.SelectedIndex)), ",") ' as list is comma separated, split using this character

        Select Case outputParams(0) = outputParams(1)
            Case True
                intOutputDemand(1) = CType(cboOutput1.SelectedIndex, Byte)
            Case False
                intOutputDemand(1) = CByte(Convert.ToInt32(outputParams(0)))
        End Select

        outputParams = Split(outputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboOutput2.SelectedIndex)), ",")

        Select Case outputParams(0) = outputParams(1)
            Case True
                intOutputDemand(2) = CType(cboOutput2.SelectedIndex, Byte)
            Case False
                intOutputDemand(2) = CByte(Convert.ToInt32(outputParams(0)))
        End Select

        outputParams = Split(outputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboOutput3.SelectedIndex)), ",")

        Select Case outputParams(0) = outputParams(1)
            Case True
                intOutputDemand(3) = CType(cboOutput3.SelectedIndex, Byte)
            Case False
                intOutputDemand(3) = CByte(Convert.ToInt32(outputParams(0)))
        End Select

        outputParams = Split(outputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboOutput4.SelectedIndex)), ",")

        Select Case outputParams(0) = outputParams(1)
            Case True
                intOutputDemand(4) = CType(cboOutput4.SelectedIndex, Byte)
            Case False
                intOutputDemand(4) = CByte(Convert.ToInt32(outputParams(0)))
        End Select

        outputParams = Split(outputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboOutput5.SelectedIndex)), ",")

        Select Case outputParams(0) = outputParams(1)
            Case True
                intOutputDemand(5) = CType(cboOutput5.SelectedIndex, Byte)
            Case False
                intOutputDemand(5) = CByte(Convert.ToInt32(outputParams(0)))
        End Select

        outputParams = Split(outputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboOutput6.SelectedIndex)), ",")

        Select Case outputParams(0) = outputParams(1)
            Case True
                intOutputDemand(6) = CType(cboOutput6.SelectedIndex, Byte)
            Case False
                intOutputDemand(6) = CByte(Convert.ToInt32(outputParams(0)))
        End Select

        outputParams = Split(outputs_Q2_FV372.Find(Function(s) s.EndsWith("," & cboOutput7.SelectedIndex)), ",")

        Select Case outputParams(0) = outputParams(1)
            Case True
                intOutputDemand(7) = CType(cboOutput7.SelectedIndex, Byte)
            Case False
                intOutputDemand(7) = CByte(Convert.ToInt32(outputParams(0)))
        End Select

        'Return the array
        GetOutputs = intOutputDemand
    End Function

    ''' <summary>
    ''' True once any slot 1 to 7 differs from the reported objActual. A function result never
    ''' assigned stays False, and the empty Catch turns any exception, such as a combo with no
    ''' selection reaching GetInputs, into False. Example: cboInput2 showing function 4 while the
    ''' laser reports 5 gives True.
    ''' </summary>
    Private Function EditsNotSaved() As Boolean
        'Returns TRUE if any settings in the various combo boxes do not match the current laser settings
        Dim intInputActual(), intOutputActual() As Byte
        Dim intCounter As Byte

        Try
            'Check all active Inputs (7 in total)
            intInputActual = GetInputs()
            ' Exit For leaves only this loop; the result stays True and the outputs are still
            ' compared.
            For intCounter = 1 To 7
                If intInputActual(intCounter) <> modLaserDefs.intMachineInterfaceInputFunctions(intCounter).objActual Then
                    EditsNotSaved = True : Exit For
                End If
            Next intCounter

            'Check all the active Outputs (7 in total)
            intOutputActual = GetOutputs()
            For intCounter = 1 To 7
                If intOutputActual(intCounter) <> modLaserDefs.intMachineInterfaceOutputFunctions(intCounter).objActual Then
                    EditsNotSaved = True : Exit For
                End If
            Next intCounter
        Catch
        End Try
    End Function

    ''' <summary>
    ''' With nothing pending it returns True without asking. Yes clears the flag; No returns False
    ''' and leaves it set.
    ''' </summary>
    Private Function ProceedWithoutSaving() As Boolean
        If booFormActionsPending Then
            If (MessageBox.Show(LanguageStringsClass.rs_frmMCIF_Changes_made_to_the_machine_interface_configuration_have_not_been_saved_ + Environment.NewLine + LanguageStringsClass.rs_frmMCIF_Are_you_sure_you_want_to_exit_without_saving_, LanguageStringsClass.rs_frmMCIF_Exit_Without_Saving_Changes, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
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
    ''' Needs the laser off. Both demand arrays are built and checked for repeats before anything is
    ''' written, so a refused save changes no demand.
    ''' </summary>
    Private Sub SaveMachineInterfaceConfiguration()

        If Not booLaserOFF Then
            MessageBox.Show(LanguageStringsClass.rs_frmMCIF_Laser_must_be_off_to_make_changes_, LanguageStringsClass.rs_frmMCIF_Laser_Not_Off, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'Get the current I/O values based on the current combo box settings
        Dim intInputDemand() As Byte = GetInputs()
        Dim intOutputDemand() As Byte = GetOutputs()


        ' The largest input function value sizes booInputDone so that any demand byte can index
        ' it.
        Dim maxInputId As Integer = 0

        'Check if they are all OK - i.e. that no function is duplicated

        For Each fn As LaserConstants.MachineInterfaceInputFunctions In System.Enum.GetValues(GetType(LaserConstants.MachineInterfaceInputFunctions))
            If fn > maxInputId Then
                maxInputId = fn
            End If
        Next


        Dim booInputDone(maxInputId) As Boolean

        For n As Byte = 1 To 7
            ' Value 0 is exempt, so several inputs may hold it. Example: demands 2, 5, 2 in slots
            ' 1 to 3 mark 2 at slot 1 and stop at slot 3 with the message.
            If booInputDone(intInputDemand(n)) And intInputDemand(n) <> 0 Then
                ' Duplicate function, cannot allow the save to proceed
                MessageBox.Show(LanguageStringsClass.rs_frmMCIF_The_same_function_may_not_be_allocated_to_more_than_one_input_, LanguageStringsClass.rs_frmMCIF_Duplicate_Input_Functions, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            booInputDone(intInputDemand(n)) = True
        Next


        ' Same sizing and repeat check for outputs, against the output enum's largest value.
        Dim maxOutputId As Integer = 0

        For Each fn As LaserConstants.MachineInterfaceOutputFunctions In [Enum].GetValues(GetType(LaserConstants.MachineInterfaceOutputFunctions))
            If fn > maxOutputId Then
                maxOutputId = fn
            End If
        Next

        Dim outputDone(maxOutputId) As Boolean
        For n As Byte = 1 To 7
            If outputDone(intOutputDemand(n)) And intOutputDemand(n) <> 0 Then
                ' Duplicate function, cannot allow the save to proceed
                MessageBox.Show(LanguageStringsClass.rs_frmMCIF_The_same_function_may_not_be_allocated_to_more_than_one_output_, LanguageStringsClass.rs_frmMCIF_Duplicate_Output_Functions, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            outputDone(intOutputDemand(n)) = True
        Next

        ' Inputs and outputs go to varDemand only after both checks have passed.
        For n As Byte = 1 To 7
            frmStart.LaserServerConnection.LaserData.intMachineInterfaceInputFunctions(n).varDemand = intInputDemand(n)
        Next

        For n As Byte = 1 To 7
            frmStart.LaserServerConnection.LaserData.intMachineInterfaceOutputFunctions(n).varDemand = intOutputDemand(n)
        Next

        'Start the looping delay whilst the laser configuration changes
        Me.tmrUpdateDelay.Enabled = False
        ' Off then on restarts the interval even if one is already running, so the combos keep the
        ' new selection until the laser has had time to report it.
        Me.tmrUpdateDelay.Enabled = True

        'Disable the save button
        Me.tslbtnSave.Enabled = False
        ' Back to read-only; once the delay ends the tick reloads the combos from the laser's
        ' actual values.
        Me.tslbtnChangeConfig.Enabled = True

        'Disable all the function combo boxes
        Call DisableAllFunctionComboBoxes()
    End Sub

    ''' <summary>
    ''' Enters edit mode only with the laser off; Save stays enabled and Change Configuration
    ''' disabled until a save returns the screen to read-only.
    ''' </summary>
    Private Sub tslbtnChangeConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnChangeConfig.Click
        If Not booLaserOFF Then
            MessageBox.Show(LanguageStringsClass.rs_frmMCIF_Laser_must_be_off_to_make_changes_, LanguageStringsClass.rs_frmMCIF_Laser_Not_Off, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            'Enable all the function combo boxes
            Call EnableAllFunctionComboBoxes()

            'Disable the Change Configuration button and enable save button
            Me.tslbtnSave.Enabled = True
            Me.tslbtnChangeConfig.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' After the laser-off check and a Yes answer, the input defaults are written to the laser
    ''' straight away rather than waiting for Save.
    ''' </summary>
    Private Sub restoreDefaultInpBtn_Click(sender As Object, e As EventArgs) Handles restoreDefaultInpBtn.Click
        Dim intCounter As Byte
        Dim msgBoxResult As DialogResult


        'Check if laser is off before permitting restore of defaults
        If Not booLaserOFF Then
            MessageBox.Show(LanguageStringsClass.rs_frmMCIF_Laser_must_be_off_to_make_changes_, LanguageStringsClass.rs_frmMCIF_Laser_Not_Off, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            msgBoxResult = MessageBox.Show(LanguageStringsClass.rs_frmMCIF_Are_you_sure_you_want_to_restore_the_default_machine_interface_input_functions_, LanguageStringsClass.rs_frmMCIF_Confirmation_Required, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgBoxResult = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        'Restore default input configuration
        Dim def() As Byte = FLCONST2.LaserConstants.DefaultMachineInterfaceInputConfiguration
        ' Each default byte serves both as combo index and as demand value; unlike GetInputs, no
        ' mapping list is consulted here, and no repeat check runs.
        cboInput1.SelectedIndex = def(1)
        cboInput2.SelectedIndex = def(2)
        cboInput3.SelectedIndex = def(3)
        cboInput4.SelectedIndex = def(4)
        cboInput5.SelectedIndex = def(5)
        cboInput6.SelectedIndex = def(6)
        cboInput7.SelectedIndex = def(7)

        'Save default input configuration
        For intCounter = 1 To 7
            frmStart.LaserServerConnection.LaserData.intMachineInterfaceInputFunctions(intCounter).varDemand = def(intCounter)
        Next intCounter

        'Start the looping delay whilst the laser configuration changes
        tmrUpdateDelay.Enabled = False
        ' Restarts the delay interval as Save does; the combos stay enabled, so the screen remains
        ' in edit mode.
        tmrUpdateDelay.Enabled = True

    End Sub

    ''' <summary>
    ''' Output counterpart of restoreDefaultInpBtn_Click, using
    ''' DefaultMachineInterfaceOutputConfiguration.
    ''' </summary>
    Private Sub restoreDefaultOutBtn_Click(sender As Object, e As EventArgs) Handles restoreDefaultOutBtn.Click
        Dim intCounter As Byte
        Dim msgBoxResult As DialogResult

        'Check if laser is off before permitting restore of defaults
        If Not booLaserOFF Then
            MessageBox.Show(LanguageStringsClass.rs_frmMCIF_Laser_must_be_off_to_make_changes_, LanguageStringsClass.rs_frmMCIF_Laser_Not_Off, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            msgBoxResult = MessageBox.Show(LanguageStringsClass.rs_frmMCIF_Are_you_sure_you_want_to_restore_the_default_machine_interface_output_functions_, LanguageStringsClass.rs_frmMCIF_Confirmation_Required, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgBoxResult = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        ' The same byte again acts as both combo index and demand value, without the output
        ' mapping list.
        Dim def() As Byte = FLCONST2.LaserConstants.DefaultMachineInterfaceOutputConfiguration
        cboOutput1.SelectedIndex = def(1)
        cboOutput2.SelectedIndex = def(2)
        cboOutput3.SelectedIndex = def(3)
        cboOutput4.SelectedIndex = def(4)
        cboOutput5.SelectedIndex = def(5)
        cboOutput6.SelectedIndex = def(6)
        cboOutput7.SelectedIndex = def(7)

        'Save default output configuration
        For intCounter = 1 To 7
            frmStart.LaserServerConnection.LaserData.intMachineInterfaceOutputFunctions(intCounter).varDemand = def(intCounter)
        Next intCounter

        'Start the looping delay whilst the laser configuration changes
        tmrUpdateDelay.Enabled = False
        tmrUpdateDelay.Enabled = True
    End Sub


    ''' <summary>
    ''' Writes a 16-line text file: the localised Inputs caption, seven input values, the localised
    ''' Outputs caption and seven output values, the last without a trailing newline. The values
    ''' come from GetInputs and GetOutputs, so they are function values as a save would send them,
    ''' not combo indices.
    ''' </summary>
    Private Sub tsSaveConfig_Click(sender As Object, e As EventArgs) Handles tsSaveConfig.Click
        Dim strFilePath = strApplicationFileFolder + "\MCIF"
        Dim wildcard = "txt files (*.txt)|*.txt"


        Dim dialog As New SaveFileDialog
        Try
            dialog.Filter = wildcard
            ' DefaultExt adds ".txt" when the user types a name without an extension.
            dialog.DefaultExt = "txt"
            dialog.FilterIndex = 2
            dialog.RestoreDirectory = True
            dialog.FileName = "MCIF " + LanguageStringsClass.rs_Configuration + " " + LanguageStringsClass.rs_Laser + " " + LanguageStringsClass.rs_SerialNumber + " " + clsLaserSpec.strSerialNumber
            dialog.OverwritePrompt = True

            ' The MCIF folder under strApplicationFileFolder is created first so the dialog can
            ' open in it.
            If Not IO.Directory.Exists(strFilePath) Then
                IO.Directory.CreateDirectory(strFilePath)
            End If

            If (IO.Directory.Exists(strFilePath)) Then
                dialog.InitialDirectory = strFilePath
            End If

            If dialog.ShowDialog = DialogResult.OK Then
                ' The whole text is built in memory before the file is opened, so a failure in
                ' GetInputs or GetOutputs leaves any existing file untouched.
                Dim str As String = ""
                Dim inputdemand() As Byte


                inputdemand = GetInputs()

                str &= LanguageStringsClass.rs_frmMCIF_labInputs_T + vbNewLine
                str &= inputdemand(1).ToString + vbNewLine
                str &= inputdemand(2).ToString + vbNewLine
                str &= inputdemand(3).ToString + vbNewLine
                str &= inputdemand(4).ToString + vbNewLine
                str &= inputdemand(5).ToString + vbNewLine
                str &= inputdemand(6).ToString + vbNewLine
                str &= inputdemand(7).ToString + vbNewLine

                Dim outputdemand() As Byte

                outputdemand = GetOutputs()

                str &= LanguageStringsClass.rs_frmMCIF_labOutputs_T + vbNewLine
                str &= outputdemand(1).ToString + vbNewLine
                str &= outputdemand(2).ToString + vbNewLine
                str &= outputdemand(3).ToString + vbNewLine
                str &= outputdemand(4).ToString + vbNewLine
                str &= outputdemand(5).ToString + vbNewLine
                str &= outputdemand(6).ToString + vbNewLine
                str &= outputdemand(7).ToString

                ' The writer replaces an existing file's contents; OverwritePrompt has already
                ' asked about that.
                Dim sw As IO.StreamWriter = New IO.StreamWriter(dialog.FileName)
                sw.Write(str)
                sw.Close()
            End If
        Catch ex As Exception
            ' Any failure is reported only as the exception message; no other state changes here.
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Loads a file in the Save Config layout into the combos only; nothing goes to the laser until
    ''' Save. Outside change mode the combos are disabled, so the next display tick reloads them
    ''' from the laser unless the delay timer is running, which makes a load lasting only in change
    ''' mode.
    ''' </summary>
    Private Sub tsOpenConfig_Click(sender As Object, e As EventArgs) Handles tsOpenConfig.Click
        Dim strFilePath = strApplicationFileFolder + "\MCIF"
        Dim wildcard = "txt files (*.txt)|*.txt"

        Dim dialog As New OpenFileDialog

        Try
            dialog.Filter = wildcard
            dialog.DefaultExt = "txt"
            dialog.FilterIndex = 2
            dialog.RestoreDirectory = True

            If Not IO.Directory.Exists(strFilePath) Then
                IO.Directory.CreateDirectory(strFilePath)
            End If

            If (IO.Directory.Exists(strFilePath)) Then
                dialog.InitialDirectory = strFilePath
            End If

            If dialog.ShowDialog = DialogResult.OK Then
                If MessageBox.Show(LanguageStringsClass.rs_frmCycleTest_Confirm_Overwrite + " " + LanguageStringsClass.rs_frmAdvancedDiagnostics_MCIF) Then
                    Dim sr As IO.StreamReader = New IO.StreamReader(dialog.FileName)
                    Dim line As String
                    ' The caption lines are read and discarded without checking their text, so a
                    ' file saved under another language loads the same way.
                    line = sr.ReadLine 'Inputs
                    ' Each number is a function value, as Save Config writes it, and is mapped to
                    ' its combo index as DisplayCurrentIOConfiguration does. A missing line reads as
                    ' Nothing, which Convert.ToInt32 turns into 0. A non-numeric or out-of-range
                    ' line throws, leaving the earlier combos already changed.
                    cboInput1.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    cboInput2.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    cboInput3.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    cboInput4.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    cboInput5.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    cboInput6.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    cboInput7.SelectedIndex = CInt(Split(inputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    ' Second caption line, skipped like the first.
                    sr.ReadLine() 'Outputs
                    cboOutput1.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    cboOutput2.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    cboOutput3.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    cboOutput4.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    cboOutput5.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    cboOutput6.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    cboOutput7.SelectedIndex = CInt(Split(outputs_Q2_FV372(Convert.ToInt32(sr.ReadLine)), ",")(1))
                    sr.Close()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
