Option Explicit On

Imports FLCONST2.LaserConstants

Partial Public Class frmParameterEditor
    Inherits System.Windows.Forms.Form

    'Text box which set waveform demand levels set a flag True when loading the display items so that the controls updating routine does not capture the change as an operator driven event

    Private Sub frmParameterEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Load the language defined in the initialisaton file
        WriteLanguageStringsAuto()

        'Adjust form appearance depending on version of the program being run
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                Me.ShowInTaskbar = False
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
                Me.MaximizeBox = False
                Me.MinimizeBox = False
                Me.StartPosition = FormStartPosition.CenterScreen
                Me.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_frmParameterEditor_T_Parameter_Editor
                ' In Advanced mode the Move handler snaps back to these two values, so wherever
                ' the form sits at this point becomes its fixed position.
                intLockedTopPosition = Me.Top
                intLockedLeftPosition = Me.Left
            Case eProgramDisplayModes.Basic 'form does not appear with style, move or size buttons for Basic mode
                Me.ShowInTaskbar = True
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = True
                Me.MaximizeBox = False
                Me.MinimizeBox = True
                Me.StartPosition = FormStartPosition.Manual
                Me.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_frmParameterEditor_T_FiberView___Parameter_Editor & " - " & My.Resources.FiberViewResource.rs_frmScratch_labLaserSerialNumber_T & " " & clsLaserSpec.strSerialNumber
        End Select
        tsLocalToolStrip.Renderer = New ToolStripProfessionalRenderer()

        'Set all controls to the right, default linked, enabled and visible settings for the loaded application
        If ((clsLaserSpec.intBuildConfiguration <> 1) And (clsLaserSpec.intBuildConfiguration <> 0)) Then
            labVariMode.Visible = False
            cboVariMode.Visible = False
        End If

        'disable VARI when VHP
        If clsLaserSpec.vhpConfiguration <> vhpConfiguration.notVHP Then
            labVariMode.Visible = False
            cboVariMode.Visible = False
        End If

        If clsLaserSpec.booSimmerModeAvailable = True Then
            labSimmerMode.Visible = True
            cboSimmerMode.Visible = True
        Else
            labSimmerMode.Visible = False
            cboSimmerMode.Visible = False
        End If

        cboOutputMode.DropDownStyle = ComboBoxStyle.DropDownList
        cboTriggerMode.DropDownStyle = ComboBoxStyle.DropDownList
        cboEPCMode.DropDownStyle = ComboBoxStyle.DropDownList
        cboVariMode.DropDownStyle = ComboBoxStyle.DropDownList
        cboSimmerMode.DropDownStyle = ComboBoxStyle.DropDownList
        cboPierceDetect.DropDownStyle = ComboBoxStyle.DropDownList

        cboOutputMode.FlatStyle = FlatStyle.Flat
        cboTriggerMode.FlatStyle = FlatStyle.Flat
        cboEPCMode.FlatStyle = FlatStyle.Flat
        cboVariMode.FlatStyle = FlatStyle.Flat
        cboSimmerMode.FlatStyle = FlatStyle.Flat
        cboPierceDetect.FlatStyle = FlatStyle.Flat

        tslbtnShapeEditor.Enabled = clsLaserSpec.booLibraryShapesSupported
        tslbtnShapeUsageMonitor.Enabled = clsLaserSpec.booLibraryShapesSupported
        picOutputShape.Visible = clsLaserSpec.booLibraryShapesSupported 'Disable displayed shape data for early Evolution style lasers

        'Identify if this laser supports EPC level reporting and set the display flag accordingly
        If clsLaserSpec.booEPCLevelReportingSupported = True Then
            ' The task text is comma-separated: command name, zone number, 1, and parameter
            ' number. Format with an empty pattern writes the plain number.
            frmStart.AddSchedulerTask("ReadVariableZoneParameter," & Format(LaserControlZones.cZoneEPC, "") & "," & _
            "1" & "," & Format(VariableZoneParametersMCIF.cZoneEPCLevel, ""))
            booShowEPCLevel = True
        Else
            booShowEPCLevel = False
        End If

        'Set the parameter status to default
        If clsActiveSet.objActual <> 0 Then
            'There is a waveform loaded into the laser processor
            bytEditingParameterSetNumber = CType(clsActiveSet.objActual, Byte)
            ' During progressive scanning both the active-set label and Make Active are hidden,
            ' whichever set is being edited.
            If clsProcessingMode.objActual = ProcessingMode.cPScanning Then 'Progressive scan mode running
                labActiveSetIdentification.Visible = False
                btnMakeActive.Visible = False
            Else
                labActiveSetIdentification.Visible = True
                btnMakeActive.Visible = False
            End If
            nudParameterSetNumber.Value = bytEditingParameterSetNumber

        Else
            'The processor has powered up with no waveform in memory
            bytEditingParameterSetNumber = 1
            If clsProcessingMode.objActual = ProcessingMode.cPScanning Then 'Progressive scan mode running
                labActiveSetIdentification.Visible = False
                btnMakeActive.Visible = False
            Else
                labActiveSetIdentification.Visible = False
                btnMakeActive.Visible = True
            End If
            ' This stays disabled while no set is active, and the tick handler keeps it that way.
            btnMakeActive.Enabled = False
        End If

        txtProductNameVal.MaxLength = intMaxParameterSetNameLength 'Set the length of the textbox to the maximum allowed for the parameter set name

        'Add Output modes to the combo box for this laser

        If (clsLaserSpec.byLaserStyle = 129) Or (clsLaserSpec.byLaserStyle = 130) Then 'Restriced output mode set supported
            For Each eOutputMode As OutputMode In [Enum].GetValues(GetType(OutputMode)).Cast(Of OutputMode).Distinct()
                If eOutputMode <> OutputMode.Fiber_Pierce Then
                    cboOutputMode.Items.Add(GetDisplayTextFromOutputMode(eOutputMode))
                End If
            Next
        Else
            If clsLaserSpec.booLibraryShapesSupported = True Then 'Full set of output modes supported
                For Each eOutputMode As OutputMode In [Enum].GetValues(GetType(OutputMode)).Cast(Of OutputMode).Distinct()
                    If eOutputMode <> OutputMode.Fiber_Pierce Then
                        cboOutputMode.Items.Add(GetDisplayTextFromOutputMode(eOutputMode))
                    Else 'Fiber pierce is supported on this laser
                        If clsLaserSpec.booFibrePierceEnabled Then
                            cboOutputMode.Items.Add(GetDisplayTextFromOutputMode(eOutputMode))
                        End If
                    End If
                Next

            Else
                ' Only two or three entries are listed here, so item positions differ from the
                ' full list built above.
                cboOutputMode.Items.Add(My.Resources.FiberViewResource.rs_frmParameterEditor_CW) 'Older 1.0, 1.5 and 2.0 Evolution only modes
                cboOutputMode.Items.Add(My.Resources.FiberViewResource.rs_frmParameterEditor_Single_Sector_Pulse)
                If clsLaserSpec.booFibrePierceEnabled Then
                    cboOutputMode.Items.Add(My.Resources.FiberViewResource.rs_frmParameterEditor_Fiber_Pierce)
                End If
            End If
        End If

        'Find the output mode of the loaded waveform set
        eLaserOutputMode = CType(clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.objActual, OutputMode)

        'Set up the control configuration depending on the output mode found
        SetInitialControlLimitsDependingOnOutputMode()
        ' These two run before any items are added to the VARI, simmer and EPC combo boxes below,
        ' so they see those lists empty.
        SetControlAvailabilityDependingOnOutputMode()

        'Set the options for the VARI and EPC mode dropped downs. These are the same for all varieties of Evolution lasers
        cboVariMode.Items.Insert(0, My.Resources.FiberViewResource.rs_external)
        cboVariMode.Items.Insert(1, My.Resources.FiberViewResource.rs_internal & " " & My.Resources.FiberViewResource.rs_LowBpp)
        cboVariMode.Items.Insert(2, My.Resources.FiberViewResource.rs_internal & " " & My.Resources.FiberViewResource.rs_HighBpp)

        cboSimmerMode.Items.Insert(0, My.Resources.FiberViewResource.rs_external)
        cboSimmerMode.Items.Insert(1, My.Resources.FiberViewResource.rs_internal & " " & My.Resources.FiberViewResource.rs_Disabled)
        cboSimmerMode.Items.Insert(2, My.Resources.FiberViewResource.rs_internal & " " & My.Resources.FiberViewResource.rs_Enabled)

        cboEPCMode.Items.Insert(0, My.Resources.FiberViewResource.rs_frmParameterEditor_Off)
        cboEPCMode.Items.Insert(1, My.Resources.FiberViewResource.rs_frmParameterEditor_Relative)
        cboEPCMode.Items.Insert(2, My.Resources.FiberViewResource.rs_frmParameterEditor_Absolute)

        'Set the items in the PD threshold drop down according to the type of laser style
        'Low spec laser values are "cReflectionThresholdDefault = 100, cSampleTimeDefault = 20, cTimePeriodDefault = 5000"
        'Highter spec laser values are "cReflectionThresholdDefault = 100, cSampleTimeDefault = 500, cTimePeriodDefault = 60000"
        If clsLaserSpec.booHighSpecPierceDetectAvailable Then
            ' These entries are display text only. The numbers are the fixed defaults given in the
            ' comment above and are not read from the laser.
            cboPierceDetect.Items.Insert(0, My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labThreshold_T & ": 100")
            cboPierceDetect.Items.Insert(1, My.Resources.FiberViewResource.rs_SampleTimeMs & ": 500")
            cboPierceDetect.Items.Insert(2, My.Resources.FiberViewResource.rs_TimePeriodMs & ": 60000")
        Else
            cboPierceDetect.Items.Insert(0, My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labThreshold_T & ": 100")
            cboPierceDetect.Items.Insert(1, My.Resources.FiberViewResource.rs_SampleTimeMs & ": 20")
            cboPierceDetect.Items.Insert(2, My.Resources.FiberViewResource.rs_TimePeriodMs & ": 5000")
        End If


        If Not clsLaserSpec.booPsetPierceDetectAvailable Then
            lblPierceDetect.Visible = False
            cboPierceDetect.Visible = False
            picPierceDetect.Visible = False
        End If

        SetUpTriggerModeDisplay()

        'Update the parameter status display
        UpdateParameterStatusDisplay()

        'Set up the laser output display
        picOutputDisplay.Width = OutputGraphWidth
        picOutputDisplay.Height = OutputGraphHeight
        ' A factor of 1 means no Y magnification. Zoom minus starts disabled at this level.
        intYAxisGraphScaleFactor = 1 'Default to no Y scale magnification
        tslbtnZoomMinus.Enabled = False 'Y scale magnification minus disabled

        booRedLining = False 'Preset the redlining flag to false

        'Action according to the laser output type
        Select Case eLaserOutputMode
            ' The test is strictly greater than 100, so a demand of 100 does not redline and 100.5
            ' does.
            Case OutputMode.CW 'Detect if the waveform is redlining above 100% when only sinMeanDemand is in CW mode
                If nudMeanDemand.Value > 100 Then booRedLining = True
            ' This matches on enum value, not on name: any OutputMode whose value lies between
            ' Analogue_Server and Modulated_Square is checked on peak demand. Reordering or adding
            ' enum members changes which modes fall in this range.
            Case OutputMode.Single_Sector_Pulse, OutputMode.Analogue_Server To OutputMode.Modulated_Square 'Detect if the waveform is redlining above 100% when only sinPeakDemand is a sqare modulated waveform
                If nudPeakDemand.Value > 100 Then booRedLining = True
            ' A sine wave redlines if either mean or peak demand exceeds 100.
            Case OutputMode.Sine 'Detect if the waveform is redlining above 100% when this sinusoidal modulated waveform is progressivly increased
                'Simply detect if either sinMeanDemand or sinPeakDemand are >100%
                If nudMeanDemand.Value > 100 Or nudPeakDemand.Value > 100 Then booRedLining = True
            Case OutputMode.Fiber_Pierce
                'Fibre Pierce does not red line the output display
        End Select

        'Update the output display as necessary for this output mode
        Try
            ' Width is divided by its scale factor and frequency is multiplied by 10 and then by
            ' its scale factor. For example, width 500 with scale 1000 gives 0.5, and frequency 5
            ' with scale 100 gives 5 * 10 * 100 = 5000. The EPC overlay is forced off here and is
            ' first drawn by the timer.
            DrawExpectedLaserOutputGraphDisplay(Me, picOutputDisplay, intYAxisGraphScaleFactor, eLaserOutputMode, _
            CType(nudWidth.Value / clsParameterLimits.clsModulationWidth.lonScaleFactor, Single), _
            CType(((nudFrequency.Value * 10) * clsParameterLimits.clsModulationFrequency.lonScaleFactor), Single), _
            CType(nudMeanDemand.Value, Single), CType(nudPeakDemand.Value, Single), _
            sinMaximumDemandLevel, booRedLining, _
            intYAxisGraphPercentageHeadroom, sinDeratedFiberPierceScaleFactor, _
            intCyclesToDisplayOnGraph, _
            intGraphLeftMargin, intGraphRightMargin, intGraphBaseMargin, intGraphTopMargin, True, clsLaserSpec.sinOutputThreshold, False, eEPCMode.cEPCOff, 0)

        Catch
        End Try

        picTriggerModeInfo.Visible = False 'Hide the trigger mode information flag

        'Update values on the form to the current parameter set(s) read fromt the laser
        frmStart.ExecuteSingleCommunicationsTask("ReadZoneConfiguration," & Format(LaserControlZones.cZoneEPC, "") & "," & _
        "1")

        InitialiseContextMenu()

        ' Windows Forms timer ticks run on the UI thread, so no tick can run before Load returns,
        ' even though the timer starts before the flag is set.
        tmrUpdateDisplay.Enabled = True 'Set the timer for periodically updating the laser output display
        ' This is set last, so it is True only after every setup step above has completed.
        booFormLoaded = True 'Flag that this form is now initialised

    End Sub

    Private Sub frmParameterEditor_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        'Lock this form into position for Advanced interface
        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
            ' Assigning Left and Top raises Move again. On that second pass the values already
            ' match, so the location does not change and nothing repeats.
            Me.Enabled = False
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Me.Enabled = True
        End If
    End Sub

    Private Sub tmrUpdateDisplay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick

        'Request a status update from the laser communications program
        frmStart.ReadParameterSetStatus(bytEditingParameterSetNumber)

        ' Any one of these conditions skips the status refresh and the redraw for this tick, while
        ' the status request above is still sent every tick. And does not short-circuit, so every
        ' condition is evaluated each time.
        If tmrUpdateDelay.Enabled = False And booChangingOutputMode = False And cboOutputMode.DroppedDown = False And booSuspendLibraryShapeDataDisplay = False Then 'The output mode not being changed

            UpdateParameterStatusDisplay() 'Update the parameter display

            'Check for redlining
            booRedLining = False 'Preset the redlining flag to false

            'Action according to the laser output type
            Select Case eLaserOutputMode
                Case OutputMode.CW 'Detect if the waveform is redlining above 100% when only sinMeanDemand is in CW mode
                    If nudMeanDemand.Value > 100 Then booRedLining = True
                Case OutputMode.Single_Sector_Pulse, OutputMode.Analogue_Server To OutputMode.Modulated_Square 'Detect if the waveform is redlining above 100% when only sinPeakDemand is a sqare modulated waveform
                    If nudPeakDemand.Value > 100 Then booRedLining = True
                Case OutputMode.Sine 'Detect if the waveform is redlining above 100% when this sinusoidal modulated waveform is progressivly increased
                    'Simply detect if either sinMeanDemand or sinPeakDemand are >100%
                    If nudMeanDemand.Value > 100 Or nudPeakDemand.Value > 100 Then booRedLining = True
                Case OutputMode.Fiber_Pierce
                    'Fibre Pierce does not red line the output display
            End Select
            ' When reporting is not supported the level keeps its previous value, which is 0
            ' unless it was set elsewhere. It is not drawn in that case, because booShowEPCLevel
            ' is False.
            If clsLaserSpec.booEPCLevelReportingSupported = True Then
                sinCurrentEPCLevel = frmStart.LaserServerConnection.LaserData.sinEPCLevel
            End If

            'Update the output display as necessary for this output mode
            DrawExpectedLaserOutputGraphDisplay(Me, picOutputDisplay, intYAxisGraphScaleFactor, eLaserOutputMode, _
            CType(nudWidth.Value / clsParameterLimits.clsModulationWidth.lonScaleFactor, Single), _
            CType(((nudFrequency.Value * 10) * clsParameterLimits.clsModulationFrequency.lonScaleFactor), Single), _
            CType(nudMeanDemand.Value, Single), CType(nudPeakDemand.Value, Single), _
            sinMaximumDemandLevel, booRedLining, _
            intYAxisGraphPercentageHeadroom, sinDeratedFiberPierceScaleFactor, _
            intCyclesToDisplayOnGraph, _
            intGraphLeftMargin, intGraphRightMargin, intGraphBaseMargin, intGraphTopMargin, True, clsLaserSpec.sinOutputThreshold, _
            booShowEPCLevel, eCurrentEPCMode, sinCurrentEPCLevel)


        End If

        'Set the visibility of cosmetic items on the form
        If clsActiveSet.objActual = 0 Then
            If clsProcessingMode.objActual = ProcessingMode.cPScanning Then 'Progressive scan mode running
                labActiveSetIdentification.Visible = False
                btnMakeActive.Visible = False
            Else
                labActiveSetIdentification.Visible = False
                btnMakeActive.Visible = True
            End If
            btnMakeActive.Enabled = False
        Else
            ' Make Active is enabled whenever any set is active. When the edited set is itself
            ' active the button is hidden instead, so it cannot be used.
            If bytEditingParameterSetNumber = clsActiveSet.objActual Then 'The set being edited is active
                If clsProcessingMode.objActual = ProcessingMode.cPScanning Then 'Progressive scan mode running
                    labActiveSetIdentification.Visible = False
                    btnMakeActive.Visible = False
                Else
                    labActiveSetIdentification.Visible = True
                    btnMakeActive.Visible = False
                End If
                btnMakeActive.Enabled = True
            Else 'The set being edited is not active
                If clsProcessingMode.objActual = ProcessingMode.cPScanning Then 'Progressive scan mode running
                    labActiveSetIdentification.Visible = False
                    btnMakeActive.Visible = False
                Else
                    labActiveSetIdentification.Visible = False
                    btnMakeActive.Visible = True
                End If
                btnMakeActive.Enabled = True
            End If

        End If

        'Set the shape display visible flag according to the laser output mode
        Select Case eLaserOutputMode
            ' This replaces the visibility set at load from booLibraryShapesSupported: from the
            ' first tick on, the shape picture shows for every mode in the Analogue_Server to
            ' Modulated_Square range, whatever the laser supports.
            Case OutputMode.Analogue_Server To OutputMode.Modulated_Square 'The shape ID is only displayed for analogue mode with this output mode
                picOutputShape.Visible = True
            Case Else
                picOutputShape.Visible = False
        End Select

        'Enable or disable the trigger mode information flag according to whether remote control is on or there is a trigger source available for selection
        If booRemoteControlOn And TriggerSourceSelectEnabled() = True Then
            picTriggerModeInfo.Visible = True
        Else
            picTriggerModeInfo.Visible = False
        End If

        ' This is cleared at the end of every tick, even when the refresh above was skipped, so
        ' the flag lasts at most until the next tick.
        booLocallyLoadingParameterSet = False

    End Sub

End Class
