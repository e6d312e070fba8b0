' Lets the operator edit one parameter set, picked by bytEditingParameterSetNumber, through the
' trigger, VariMode, simmer and external power control combo boxes and by dragging lines on the
' output graph. It also shows duty cycle and mean demand, and saves the set to a file. Each
' selection handler writes objDemand into the form's local clsParameterSetData and copies it to
' the matching varDemand in frmStart.LaserServerConnection.LaserData, then calls
' RestartUpdateDelayTimer. The refresh methods redraw the controls from objActual only while
' tmrUpdateDelay is off and no output mode change is running, so a fresh user choice is not
' replaced before the laser reports it back. Graph dragging is a MouseDown, MouseMove, MouseUp
' sequence that shares start positions, scale factors and drag flags held in form fields.
Partial Public Class frmParameterEditor
    Inherits System.Windows.Forms.Form

    'INITIALISE VARIABLES

    Private Sub SetUpTriggerModeDisplay()

        ' The list is rebuilt on every call because modes offer two or three entries; Insert at
        ' fixed indices relies on the list being empty. Output modes matched by neither Case below
        ' leave the combo empty with no selection.
        cboTriggerMode.Items.Clear()

        Select Case eLaserOutputMode

            Case OutputMode.CW, OutputMode.Fiber_Pierce, OutputMode.Sine

                cboTriggerMode.Items.Insert(0, My.Resources.FiberViewResource.rs_frmParameterEditor_Internal)
                cboTriggerMode.Items.Insert(1, My.Resources.FiberViewResource.rs_frmParameterEditor_External_Gated)

                ' These modes offer no External Edge entry. If the laser reports trigger enabled
                ' with trigger mode off, which the pulsed branch shows as Edge, external trigger
                ' is demanded off and the delay timer restarted. The selection below still reads
                ' objActual, which may not yet reflect that demand.
                If clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.objActual = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn Then
                    If clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerMode.objActual = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff Then
                        clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.objDemand
                        RestartUpdateDelayTimer()
                    End If
                End If

                If clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.objActual = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff Then
                    cboTriggerMode.SelectedIndex = 0
                Else
                    cboTriggerMode.SelectedIndex = 1
                End If

            Case OutputMode.Single_Sector_Pulse, OutputMode.User_Profile_1 To OutputMode.User_Profile_50

                cboTriggerMode.Items.Insert(0, My.Resources.FiberViewResource.rs_frmParameterEditor_Internal)
                cboTriggerMode.Items.Insert(1, My.Resources.FiberViewResource.rs_frmParameterEditor_External_Gated)
                cboTriggerMode.Items.Insert(2, My.Resources.FiberViewResource.rs_frmParameterEditor_External_Edge)

                ' Mapping: enabled off gives 0 (Internal); enabled on with mode off gives 2
                ' (Edge); enabled on with any other mode gives 1 (Gated). For example, enabled on
                ' and mode on selects index 1.
                If clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.objActual = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff Then
                    cboTriggerMode.SelectedIndex = 0
                ElseIf clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerMode.objActual = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff Then
                    cboTriggerMode.SelectedIndex = 2
                Else
                    cboTriggerMode.SelectedIndex = 1
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Restarting the delay timer on focus holds off the periodic refresh while the operator works
    ''' with the combo.
    ''' </summary>
    Private Sub CboVariMode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboVariMode.GotFocus
        RestartUpdateDelayTimer()
    End Sub

    Private Sub cboVariMode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboVariMode.MouseDown
        ' When access level 2 is not granted, focus is moved to the graph picture box instead of
        ' staying on the combo.
        If NoPermisionAtThisAccessLevel(2, Me) Then
            picOutputDisplay.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Index 0 demands only external VariMode on and leaves the normal VariMode demand unchanged.
    ''' Indexes 1 and 2 turn external off and set normal VariMode off or on. Each local demand is
    ''' then copied to the server's varDemand. Any other index writes nothing.
    ''' </summary>
    Private Sub cboVariMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboVariMode.SelectedIndexChanged

        'demand required EXTERNAL VariMode setting
        Select Case cboVariMode.SelectedIndex
            Case 0  'External_VariMode

                'demand EXTERNAL VariMode
                clsParameterSetData(bytEditingParameterSetNumber).clsExternalVariMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalVariMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalVariMode.objDemand

            Case 1  'Fixed current (VariMode OFF)

                'demand that EXTERNAL VariMode is off
                clsParameterSetData(bytEditingParameterSetNumber).clsExternalVariMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalVariMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalVariMode.objDemand

                'demand that (normal) VariMode is off
                clsParameterSetData(bytEditingParameterSetNumber).clsVariMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsVariMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsVariMode.objDemand

            Case 2  'VariMode active

                'demand that EXTERNAL VariMode is off
                clsParameterSetData(bytEditingParameterSetNumber).clsExternalVariMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalVariMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalVariMode.objDemand

                'demand (normal) VariMode on 
                clsParameterSetData(bytEditingParameterSetNumber).clsVariMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsVariMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsVariMode.objDemand

        End Select
        ' Setting SelectedIndex from DoVariModeDisplayUpdate also raises this handler when the
        ' index changes, so a refresh re-demands the state it has just read and restarts the
        ' timer.
        RestartUpdateDelayTimer()
    End Sub
    Private Sub UpdateVariModeDisplay()
        ' Refresh is skipped while the delay timer runs, that is, shortly after user input, and
        ' while the output mode is being changed.
        If tmrUpdateDelay.Enabled = False And booChangingOutputMode = False Then
            DoVariModeDisplayUpdate()
        End If
    End Sub

    Private Sub DoVariModeDisplayUpdate()
        Dim x As Integer
        ' An open dropdown is left alone so the list does not jump under the operator.
        If cboVariMode.DroppedDown = False Then
            ' External VariMode takes precedence: external on gives 0 whatever the normal flag is;
            ' otherwise normal on gives 2 and off gives 1.
            If clsParameterSetData(bytEditingParameterSetNumber).clsExternalVariMode.objActual = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn Then
                x = 0
            Else
                If clsParameterSetData(bytEditingParameterSetNumber).clsVariMode.objActual = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn Then
                    x = 2
                Else
                    x = 1
                End If
            End If
            cboVariMode.SelectedIndex = x
        End If
    End Sub

    ''' <summary>
    ''' Same role as the VariMode focus handler: it delays refreshes during interaction.
    ''' </summary>
    Private Sub cboSimmerMode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSimmerMode.GotFocus
        RestartUpdateDelayTimer()
    End Sub

    Private Sub CboSimmerMode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboSimmerMode.MouseDown
        ' The access check and focus redirect match the VariMode combo.
        If NoPermisionAtThisAccessLevel(2, Me) Then
            picOutputDisplay.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Follows the VariMode pattern: 0 demands only external simmer on, while 1 and 2 turn external
    ''' off and set normal simmer off or on. Each value is mirrored to the server's varDemand.
    ''' </summary>
    Private Sub CboSimmerMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSimmerMode.SelectedIndexChanged

        'demand required EXTERNAL Simmer setting
        Select Case cboSimmerMode.SelectedIndex
            Case 0  'External_Simmer

                'demand EXTERNAL Simmer
                clsParameterSetData(bytEditingParameterSetNumber).clsExternalSimmerMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalSimmerMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalSimmerMode.objDemand

            Case 1  'Laser off

                'demand that EXTERNAL Simmer is off
                clsParameterSetData(bytEditingParameterSetNumber).clsExternalSimmerMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalSimmerMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalSimmerMode.objDemand

                'demand that (normal) Simmer is off
                clsParameterSetData(bytEditingParameterSetNumber).clsSimmerMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsSimmerMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsSimmerMode.objDemand

            Case 2  'Simmer active

                'demand that EXTERNAL Simmer is off
                clsParameterSetData(bytEditingParameterSetNumber).clsExternalSimmerMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalSimmerMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalSimmerMode.objDemand

                'demand (normal) Simmer on 
                clsParameterSetData(bytEditingParameterSetNumber).clsSimmerMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsSimmerMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsSimmerMode.objDemand

        End Select
        ' Programmatic index changes from DoSimmerModeDisplayUpdate also pass through here and
        ' re-send demands.
        RestartUpdateDelayTimer()
    End Sub
    Private Sub UpdateSimmerModeDisplay()
        ' Same guard as the VariMode refresh: nothing changes while the delay timer runs or the
        ' output mode is switching.
        If tmrUpdateDelay.Enabled = False And booChangingOutputMode = False Then
            DoSimmerModeDisplayUpdate()
        End If
    End Sub

    Private Sub DoSimmerModeDisplayUpdate()
        Dim x As Integer
        ' External simmer on gives 0; otherwise normal simmer on gives 2 and off gives 1. This is
        ' skipped while the list is open.
        If cboSimmerMode.DroppedDown = False Then
            If clsParameterSetData(bytEditingParameterSetNumber).clsExternalSimmerMode.objActual = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn Then
                x = 0
            Else
                If clsParameterSetData(bytEditingParameterSetNumber).clsSimmerMode.objActual = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn Then
                    x = 2
                Else
                    x = 1
                End If
            End If
            cboSimmerMode.SelectedIndex = x
        End If
    End Sub
    ''' <summary>
    ''' Focus restarts the delay timer so the EPC combo is not overwritten while in use.
    ''' </summary>
    Private Sub cboEPCMode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEPCMode.GotFocus
        RestartUpdateDelayTimer()
    End Sub

    Private Sub cboEPCMode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboEPCMode.MouseDown
        If NoPermisionAtThisAccessLevel(2, Me) Then
            picOutputDisplay.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Index to demand pairs (enabled, mode): 0 gives off/off, 1 (Relative) gives on/off, 2
    ''' (Absolute) gives on/on. The cases are written out of numeric order, but each index maps as
    ''' listed.
    ''' </summary>
    Private Sub cboEPCMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEPCMode.SelectedIndexChanged

        Select Case cboEPCMode.SelectedIndex
            Case 0  'Internal Control

                clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlEnabled.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlEnabled.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlEnabled.objDemand

                clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlMode.objDemand

            Case 2   'Absolute

                clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlEnabled.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlEnabled.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlEnabled.objDemand

                clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlMode.objDemand

            Case 1   'Relative

                clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlEnabled.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlEnabled.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlEnabled.objDemand

                clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.cFeatureOff
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlMode.objDemand

        End Select
        ' Restarting here also covers index changes made by DoEPCDisplayUpdate.
        RestartUpdateDelayTimer()
    End Sub
    Private Sub UpdateEPCDisplay()
        If tmrUpdateDelay.Enabled = False And booChangingOutputMode = False Then
            ' Unlike the VariMode and simmer refreshes, the dropdown check sits here rather than
            ' in the Do method, so DoEPCDisplayUpdate itself runs regardless of dropdown state.
            If cboEPCMode.DroppedDown = False Then
                DoEPCDisplayUpdate()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Besides the combo index, sets eCurrentEPCMode, form state that other code can read. Enabled
    ''' off gives cEPCOff whatever the mode flag is; enabled on gives Absolute or Relative by the
    ''' mode flag.
    ''' </summary>
    Private Sub DoEPCDisplayUpdate()

        If clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlEnabled.objActual = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn Then

            If clsParameterSetData(bytEditingParameterSetNumber).clsExternalPowerControlMode.objActual = FLCONST2.LaserConstants.FeatureStatus.cFeatureOn Then

                'Listen to Absolute Power Control
                cboEPCMode.SelectedIndex = 2
                eCurrentEPCMode = eEPCMode.cEPCAbsolute

            Else

                'Listen to Relative Power Control
                cboEPCMode.SelectedIndex = 1
                eCurrentEPCMode = eEPCMode.cEPCRelative

            End If

        Else

            'Ignore EPC
            cboEPCMode.SelectedIndex = 0
            eCurrentEPCMode = eEPCMode.cEPCOff

        End If

    End Sub


    ''' <summary>
    ''' The cursor returned by IsMouseOnDragLine selects the drag type: SizeNS starts a vertical
    ''' demand drag and SizeWE a horizontal width or frequency drag. Any other cursor sets no flag,
    ''' so MouseMove does nothing.
    ''' </summary>
    Private Sub picOutputDisplay_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutputDisplay.MouseDown

        'Start allowing waveform parameter drag

        'Check if mouse click is on waveform parameter control line and set/reset drag flags and set drag start positions

        'change cursor to match the type of parameter control which will be dragged
        picOutputDisplay.Cursor = IsMouseOnDragLine(New Point(e.X, e.Y), eLaserOutputMode)

        ''changing Y direction line - sets start position
        If picOutputDisplay.Cursor = Cursors.SizeNS Then
            ' Start Y for the incremental delta computed in MouseMove.
            intYStart = e.Y

            Dim intUsableGraphHeight As Integer = (picOutputDisplay.Height - (intGraphBaseMargin + intGraphTopMargin))
            ' Factor that MouseMove multiplies by the pixel delta. Example: height 400 with
            ' margins totalling 40 gives 360; with max demand 100 and scale factor 1, 360/100/1/4
            ' = 0.9, so a 10-pixel upward move adds 9 to the demand.
            sinPixelsPerYAxisGraphUnit = CSng(intUsableGraphHeight / sinMaximumDemandLevel / intYAxisGraphScaleFactor / 4)

            booDraggingYEnabled = True

            'changing X direction line - sets start position
        ElseIf picOutputDisplay.Cursor = Cursors.SizeWE Then
            intXStart = e.X

            Dim sinWaveLengthSeconds As Single
            ' Frequency demand is divided by its limit scale factor. A zero result sets the
            ' wavelength to 0 instead of dividing by zero.
            If (clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor) = 0 Then
                sinWaveLengthSeconds = 0
            Else
                ' Period as 1/frequency, scaled by cSecondsToMicroseconds. Example: demand 10000
                ' with scale factor 10 gives 1000, so the period is 1/1000 before scaling.
                sinWaveLengthSeconds = CSng(1 / ((clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor)) * cSecondsToMicroseconds)
            End If

            Dim intUsableGraphWidth As Integer = (picOutputDisplay.Width - (intGraphLeftMargin + intGraphRightMargin))
            ' Pixels per X unit across intCyclesToDisplayOnGraph periods. Example: usable width
            ' 500, scaled period 1000 and 2 cycles give 0.25 pixels per unit.
            sinPixelsPerXAxisGraphUnit = CSng(intUsableGraphWidth / (sinWaveLengthSeconds * intCyclesToDisplayOnGraph))


            ' The candidate width is held in this Single and accumulated across moves, separately
            ' from nudWidth. It keeps drifting even when it leaves the control's range.
            sinXDragPosition = nudWidth.Value
            booDraggingXEnabled = True

        End If
    End Sub

    ''' <summary>
    ''' The cursor is refreshed on every move, so it changes shape when hovering over drag lines
    ''' whether or not a drag is active.
    ''' </summary>
    Private Sub picOutputDisplay_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutputDisplay.MouseMove

        'Update parameter Control while waveform parameter drag is in progress

        'Show cursor whilst moving cursor over drag lines
        picOutputDisplay.Cursor = IsMouseOnDragLine(New Point(e.X, e.Y), eLaserOutputMode)

        'Update vertical drag lines if drag lines selected and dragging enabled
        If booDraggingYEnabled = True Then

            'dragging up and down - changes mean/peak demand

            Select Case eLaserOutputMode

                'If output mode is CW or Sine then update mean demand
                Case OutputMode.CW, OutputMode.Sine

                    ' Moving up (smaller e.Y) raises the value. Example: start 200, e.Y 190,
                    ' factor 0.9 gives current mean plus 9.
                    Dim sinMeanUseSetInterim As Single = CSng(nudMeanDemand.Value + (intYStart - e.Y) * sinPixelsPerYAxisGraphUnit)

                    ' Out-of-range results are ignored rather than clamped, so the value stops at
                    ' the last in-range step.
                    If sinMeanUseSetInterim >= CSng(nudMeanDemand.Minimum) And sinMeanUseSetInterim <= CSng(nudMeanDemand.Maximum) Then
                        nudMeanDemand.Value = CDec(sinMeanUseSetInterim)
                    End If

                    'If output mode is nor CW or Sine then update peak demand
                Case OutputMode.Fiber_Pierce, OutputMode.Single_Sector_Pulse, OutputMode.User_Profile_1 To OutputMode.User_Profile_50

                    ' The peak demand drag uses the same formula as the mean: current peak plus
                    ' pixel delta times the factor.
                    Dim sinPeakUseSetInterim As Single = CSng(nudPeakDemand.Value + (intYStart - e.Y) * sinPixelsPerYAxisGraphUnit)

                    If sinPeakUseSetInterim >= CSng(nudPeakDemand.Minimum) And sinPeakUseSetInterim <= CSng(nudPeakDemand.Maximum) Then
                        nudPeakDemand.Value = CDec(sinPeakUseSetInterim)
                    End If
            End Select
            ' The start point is reset each move so the next delta is incremental from here.
            intYStart = e.Y

            'dragging horizontal - changes width or frequency
        ElseIf booDraggingXEnabled = True Then
            ' Pixel delta is divided by pixels per unit. Example: 0.25 px/unit and a 5-pixel right
            ' move add 20 to the width position.
            sinXDragPosition = sinXDragPosition + (e.X - intXStart) / sinPixelsPerXAxisGraphUnit

            If sinXDragPosition >= CSng(nudWidth.Minimum) And sinXDragPosition <= CSng(nudWidth.Maximum) Then
                ' Left button drags width; right button drags frequency. A move with neither
                ' button changes nothing apart from the accumulated position.
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    'If left click pressed and mouse moved horizontally, set width variable
                    nudWidth.Value = CDec(sinXDragPosition)
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    'IF right click pressed track moused horizontally, set frequency variable
                    'The frequency associated with the chosen x axis position needs to be calculated
                    Dim sinFrequencyInterim As Single = CSng((sinXDragPosition * (10)) / ((picOutputDisplay.Width - (intGraphLeftMargin + intGraphRightMargin)) / sinPixelsPerXAxisGraphUnit))
                    ' Frequency is position × 10 divided by the units shown across the graph
                    ' (usable width / pixels per unit). Example: position 500, 500 px and 0.25
                    ' px/unit give 5000/2000 = 2.5. It is applied only when inside both nudWidth's
                    ' range and nudFrequency's range.
                    If sinFrequencyInterim >= CSng(nudFrequency.Minimum) And sinFrequencyInterim <= CSng(nudFrequency.Maximum) Then
                        nudFrequency.Value = CDec(sinFrequencyInterim)
                    End If
                End If
            End If
            ' Resets the X start so the next move adds only its own delta.
            intXStart = e.X
        End If

    End Sub

    Private Sub picOutputDisplay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutputDisplay.MouseUp

        'STOP ALLOWING WAVEFORM PARAMETER DRAG

        'Reset mouse pointer
        picOutputDisplay.Cursor = Cursors.Default

        'Reset drag flags
        booDraggingXEnabled = False
        ' Both flags are cleared whatever button was released, ending any drag.
        booDraggingYEnabled = False

    End Sub

    ''' <summary>
    ''' The active set comes from nudParameterSetNumber, not from bytEditingParameterSetNumber, and
    ''' is mirrored to the server's intActiveParameterSetNumber demand.
    ''' </summary>
    Private Sub btnMakeActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeActive.Click

        clsActiveSet.objDemand = nudParameterSetNumber.Value
        frmStart.LaserServerConnection.LaserData.intActiveParameterSetNumber.varDemand = clsActiveSet.objDemand

    End Sub

    Private Sub picTriggerModeInfo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTriggerModeInfo.MouseHover
        ' The tooltip text is rebuilt from four resource strings joined by newlines on each hover.
        ToolTip1.SetToolTip(picTriggerModeInfo, My.Resources.FiberViewResource.rs_frmParameterEditor_The_laser_is_under_Remote_Control & _
                            Environment.NewLine & My.Resources.FiberViewResource.rs_frmParameterEditor_and_the_Select_Trigger_Source_input_is_configured_ & _
                            Environment.NewLine & My.Resources.FiberViewResource.rs_frmParameterEditor_The_Select_Trigger_Source_input_state & _
                            Environment.NewLine & My.Resources.FiberViewResource.rs_frmParameterEditor_will_override_parameter_set_Trigger_Mode_settings_)
    End Sub

    ''' <summary>
    ''' UpdateGraphMetrics runs last so it reads the numeric controls after the calls above have
    ''' refreshed them.
    ''' </summary>
    Private Sub UpdateParameterStatusDisplay()

        UpdateProductNameDisplay()
        UpdateParameterSetNumberDisplay()
        UpdateMeanDemandDisplay()
        UpdatePeakDemandDisplay()
        UpdateWidthDisplay()
        UpdateRampUpDisplay()
        UpdateRampDownDisplay()
        UpdateFrequencyDisplay()
        UpdateEPCDisplay()
        UpdateVariModeDisplay()
        UpdateSimmerModeDisplay()
        UpdateOutputModeDisplay()
        UpdateTriggerModeDisplay()
        UpdatePierceDetectDisplay()
        UpdateGraphMetrics()

    End Sub
    ''' <summary>
    ''' Computes duty cycle and mean demand for the two labels, and derives
    ''' sinDeratedFiberPierceScaleFactor from the mean.
    ''' </summary>
    Private Sub UpdateGraphMetrics()

        Dim sinDutyCycle As Single
        Dim sinPulseWidth As Single
        Dim sinPeriod As Single
        Dim dblModulationWidth As Double
        Dim dblModulationFrequency As Double
        Dim sinMeanDemand As Single

        ' Demand is preferred over actual. Under VB value comparison a demand of 0 equals Nothing,
        ' so zero also falls back to objActual.
        If clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objDemand <> Nothing Then
            dblModulationWidth = CDbl(clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objDemand)
        Else
            dblModulationWidth = CDbl(clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objActual)
        End If

        If clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.objDemand <> Nothing Then
            dblModulationFrequency = CDbl(clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.objDemand)
        Else
            dblModulationFrequency = CDbl(clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.objActual)
        End If

        ' Width is converted with its limit scale factor, as frequency is below.
        sinPulseWidth = CSng(dblModulationWidth / clsParameterLimits.clsModulationWidth.lonScaleFactor)

        Select Case eLaserOutputMode

            Case OutputMode.CW
                ' CW is fixed at 100% and Sine at 50%; the period is computed only for other
                ' modes.
                sinDutyCycle = 1
            Case OutputMode.Sine
                sinDutyCycle = 0.5
            Case Else
                'Calculate Period
                If ((dblModulationFrequency / clsParameterLimits.clsModulationFrequency.lonScaleFactor) = 0) Then
                    sinPeriod = 0
                Else
                    ' Example: frequency 1000 with scale factor 10 gives 100, so the period is
                    ' 0.01.
                    sinPeriod = CSng(1 / (dblModulationFrequency / clsParameterLimits.clsModulationFrequency.lonScaleFactor))
                End If

                'DUTY CYCLE = modulation width(s) / (1/modulation frequency (s)) = modulation width(s) / period (s)


                If sinPulseWidth <> 0 And sinPeriod <> 0 Then
                    ' Example: width 50 with scale factor 10000 gives 0.005; 0.005/0.01 = 0.5,
                    ' shown as "50.0%".
                    sinDutyCycle = sinPulseWidth / sinPeriod
                Else
                    ' A zero width or period is treated as 100% duty.
                    sinDutyCycle = 1.0!
                End If
        End Select

        ' Duty cycle is shown as a percentage with one decimal.
        labDutyCycleVal.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_labDutyCycle_T & " " & (sinDutyCycle * 100).ToString("0.0") & "%"

        If eLaserOutputMode = OutputMode.CW Then
            ' Modes matched by no branch below leave the mean demand at 0.
            sinMeanDemand = CSng(nudMeanDemand.Value)
        ElseIf eLaserOutputMode = OutputMode.Single_Sector_Pulse Then
            sinMeanDemand = CSng(sinDutyCycle * CSng(nudPeakDemand.Value))
        ElseIf eLaserOutputMode = OutputMode.Fiber_Pierce Then
            ' Fiber pierce mean is the mean minus (peak − mean) × duty, floored at 0. Example:
            ' mean 40, peak 80, duty 0.25 give 40 − 10 = 30.
            Dim sinFiperPeirceIncrement As Single = CSng(nudPeakDemand.Value - nudMeanDemand.Value) * sinDutyCycle
            sinMeanDemand = CSng(nudMeanDemand.Value) - sinFiperPeirceIncrement
            If sinMeanDemand < 0 Then sinMeanDemand = 0
        ElseIf eLaserOutputMode = OutputMode.Sine Then
            sinMeanDemand = CSng(nudMeanDemand.Value)
        ElseIf eLaserOutputMode >= OutputMode.User_Profile_1 And eLaserOutputMode <= OutputMode.User_Profile_50 Then
            ' User profiles delegate to CalculateMeanValueOfUserDefinedShape, passing the current
            ' width, frequency, peak and graph geometry. Frequency is passed as nudFrequency × 10
            ' × its scale factor.
            sinMeanDemand = CalculateMeanValueOfUserDefinedShape(picOutputDisplay, CSng(nudWidth.Value / clsParameterLimits.clsModulationWidth.lonScaleFactor), CSng(nudFrequency.Value * 10 * clsParameterLimits.clsModulationFrequency.lonScaleFactor) _
                        , CSng(nudPeakDemand.Value), sinMaximumDemandLevel, intYAxisGraphScaleFactor, intYAxisGraphPercentageHeadroom, eLaserOutputMode, _
                        intGraphLeftMargin, intGraphRightMargin, intGraphTopMargin, intGraphBaseMargin, intCyclesToDisplayOnGraph)
        End If

        labBaseDemandVal.Text = labBaseDemand.Text & " " & sinMeanDemand.ToString("0.0") & "%"

        ' Linear in mean demand: 0 gives 2, 30 gives 1.85 and 100 gives 1.5.
        sinDeratedFiberPierceScaleFactor = CSng(2 - 0.005 * sinMeanDemand)
    End Sub

    ''' <summary>
    ''' Saves only the set being edited, through SaveProductParameterSetFile.
    ''' </summary>
    Private Sub SaveProductParameterSet()

        With New Scripting.FileSystemObjectClass
            ' Creates the ParameterSetData folder under the application folder if absent, so the
            ' dialog's initial directory exists.
            If .FolderExists(strApplicationFileFolder & "\ParameterSetData") = False Then
                MkDir(strApplicationFileFolder & "\ParameterSetData")
            End If
        End With

        SaveFileDialog1.Title = My.Resources.FiberViewResource.rs_frmParameterEditor_Save_Product_Parameter_Set
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.InitialDirectory = strApplicationFileFolder & "\ParameterSetData"
        SaveFileDialog1.Filter = "Product Parameter Sets (*.pps)|*.pps"
        SaveFileDialog1.OverwritePrompt = True
        ' Only Cancel aborts, before the timer restart; any other dialog result continues to the
        ' save.
        Select Case SaveFileDialog1.ShowDialog()
            Case Windows.Forms.DialogResult.Cancel
                Return
        End Select

        ' The delay timer restarts before writing so refreshes hold off during the save.
        RestartUpdateDelayTimer()
        With SaveFileDialog1
            Call SaveProductParameterSetFile(.FileName, clsParameterSetData(bytEditingParameterSetNumber), Me)
        End With

    End Sub


End Class
