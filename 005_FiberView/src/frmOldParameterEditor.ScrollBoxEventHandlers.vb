#Region "Option Statements"

Option Explicit On
Option Infer Off

#End Region

#Region "Imports Statements"

Imports FLCONST2.LaserConstants

#End Region

#Region "FiberView Namespace"
Partial Public Class frmOldParameterEditor
    Inherits System.Windows.Forms.Form

#Region "Window Control Declarations"

#End Region

#Region "Form Level Variable Declarations"


#End Region

#Region "Window Control Event Handlers"

#Region "Peak Demand Scroll Box Event Handlers"

    '****************************************************************************************************
    'The nudPeakDemand_MouseDown event will occur when a mouse button in pressed while the mouse
    'pointer is over the nudPeakDemand numeric up/down control.
    '
    'First a test is made to ensure that the current access level is sufficient to allow the 
    'Peak Demand to be changed.  If there is no permission to change the Peak Demand, then the focus is
    'set to the picOutputDisplay picture box, and the nudPeakDemand numeric updown control will
    'not receive focus.  This means that the Peak Demand is not changed.
    '****************************************************************************************************
    Private Sub nudPeakDemand_MouseDown(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.MouseEventArgs) _
                                        Handles nudPeakDemand.MouseDown

        ' When access is refused, focus moves away before the control can take it, so the mouse
        ' press does not start an edit.
        If NoPermisionAtThisAccessLevel(2, Me) Then picOutputDisplay.Focus()

    End Sub

    '****************************************************************************************************
    'The nudPeakDemand_ValueChanged event is triggered when the scroll box in the numeric updown control is
    'used, and by pressing the up and down arrows.  It is not triggered when data is entered from the 
    'keyboard, but once the focus is lost from the control, the event is triggered.
    '
    'The peak demand parameter data structure is updated with the new demand value.
    'The remote laser data structure is updated with the new demand value.
    'The output display gets a dose of focus to prevent the nudPeakDemand numeric updown control from getting
    'focus.
    'The update delay timer is restarted, to prevent a loop of nudPeakDemand_ValueChanged events.
    '****************************************************************************************************
    Private Sub nudPeakDemand_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                            Handles nudPeakDemand.ValueChanged

        '****************************************************************************************************
        'If the Fiber Pierce feature is enabled, then a text is made to check if the peak demand has 
        'dropped below the mean demand.  If this has happened, then the peak demand is manually reset
        'to the mean demand level.
        '****************************************************************************************************
        If clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objActual = FeatureStatus.Present Then
            If nudPeakDemand.Value < nudMeanDemand.Value Then
                ' The limits are set before Value, so the mean demand is assigned inside the new
                ' range. Raising Minimum alone would already pull Value up and raise ValueChanged.
                ' On that second pass peak equals mean, so this branch is not entered again.
                nudPeakDemand.Maximum = CDec(sinMaxPeakDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor)
                ' With Fibre Pierce present, the peak may not go below the mean. The upper limit
                ' is widened by sinFibrePierceScaleFactor.
                nudPeakDemand.Minimum = nudMeanDemand.Value
                nudPeakDemand.Value = nudMeanDemand.Value
            End If
        End If

        'Setting a parameter using the multiplier for the numeric up/down control will result in
        'an invalid demand value being transmitted to the laser.  The control becomes limited by the
        'maximum and minimum which do not scale with the change in multiplier value (because they can't).
        'Therefore, the returned value from changing the control does not represent the intended increment
        'or decrement.  The correct demand value must be calculated.
        clsParameterSetData(CInt(clsActiveSet.objActual)).clsPeakCurrentDemand.objDemand = _
             (CSng(nudPeakDemand.Value / 100) * clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal)

        ' The local parameter set and the laser server's copy are both updated. arySetAssignments
        ' maps the active local set number to the set number used on the server.
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(arySetAssignments(CInt(clsActiveSet.objActual))).clsPeakCurrentDemand.varDemand = _
            clsParameterSetData(CInt(clsActiveSet.objActual)).clsPeakCurrentDemand.objDemand

        ' Either demand above 100 % turns red-lining on. In Fiber_Pierce mode the flag is left as
        ' it was rather than set.
        If (nudMeanDemand.Value > 100) Or (nudPeakDemand.Value > 100) Then
            If eLaserOutputMode <> OutputMode.Fiber_Pierce Then booRedLining = True
        Else
            ' Red-lining is cleared only when both demands are 100 % or less.
            booRedLining = False
        End If

        'As the peakdemand or other modulation parameter has changed, the graph must be recalculated
        'and redrawn as the displayed peak value cannot be relied upon to indicate the peak output without
        'this analysis.
        DrawExpectedLaserOutputGraphDisplay(Me, _
                                            picOutputDisplay, _
                                            intYAxisGraphScaleFactor, _
                                            eLaserOutputMode, _
                                            CSng(clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationWidth.objDemand / clsParameterLimits.clsModulationWidth.lonScaleFactor), _
                                            CSng(clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor), _
                                            nudMeanDemand.Value, _
                                            nudPeakDemand.Value, _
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
                                            eEPCMode.cEPCOff)

        'Give panOutputParameters the focus, to prevent the numudPeakDemand numeric up/down control gaining focus.
        panOutputParameters.Focus()

        ' The graph metrics are updated before the delay timer restarts. The timer then holds off
        ' the readback that would overwrite the operator's new value.
        UpdateGraphMetrics()
        RestartUpdateDelayTimer()

    End Sub

    '****************************************************************************************************
    'The purpose of the UpdatePeakDemandDisplay procedure is to ensure that the peak demand is shown at
    'the correct value in the numeric up/down display during the run mode (external modulation).
    '
    'Firstly, the procedure checks to see if the update delay timer has expired AND the nudPeakDemand
    'numeric up/down control does not have focus.
    'Next, the actual peak and mean demand levels are examined.
    '****************************************************************************************************
    Private Sub UpdatePeakDemandDisplay()

        ' The display is only refreshed from the laser's actual values when no edit is in
        ' progress. The timer is idle only after the delay started by RestartUpdateDelayTimer has
        ' run out, and the control must not hold focus. Setting Value below raises ValueChanged,
        ' which sends the value back as a demand and restarts the timer. Later refreshes are
        ' therefore held off until it expires.
        If tmrUpdateDelay.Enabled = False And nudPeakDemand.Focused = False Then

            Select Case clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objActual

                Case FeatureStatus.Absent
                    ' Without Fibre Pierce, the peak runs from 0 up to sinMaxPeakDemandPercentage
                    ' with no pierce scaling.
                    nudPeakDemand.Maximum = CDec(sinMaxPeakDemandPercentage)
                    nudPeakDemand.Minimum = 0
                    nudPeakDemand.Value = CDec((clsParameterSetData(clsActiveSet.objActual).clsPeakCurrentDemand.objActual / clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal) * 100)

                Case FeatureStatus.Present
                    'If the peak demand level is below the previously set mean demand level, then the minimum
                    'peak demand level must be set to the mean demand level.
                    If nudPeakDemand.Value < nudMeanDemand.Value Then
                        nudPeakDemand.Maximum = CDec(sinMaxPeakDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor)
                        nudPeakDemand.Minimum = nudMeanDemand.Value
                        nudPeakDemand.Value = nudMeanDemand.Value
                    Else
                        nudPeakDemand.Maximum = CDec(sinMaxPeakDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor)
                        nudPeakDemand.Minimum = 0
                        ' This is the inverse of the demand calculation in
                        ' nudPeakDemand_ValueChanged. For example, an actual value of 10 with
                        ' sinScaledMaxVal of 20 displays as 50.0 %.
                        nudPeakDemand.Value = CDec((clsParameterSetData(clsActiveSet.objActual).clsPeakCurrentDemand.objActual / clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal) * 100)
                    End If

            End Select

            'A multiplier menu exists for the numeric up/down control.  If the mutiplier is used, then
            'the increment should be scaled by the multiplier.
            nudPeakDemand.Increment = CDec(0.1 * intPeakDemandMultiplier)
            'The peakdemand value is only displayed to 1 decimal place.
            nudPeakDemand.DecimalPlaces = 1

        End If

    End Sub

    '****************************************************************************************************
    'The cMenuPeakDemandMultiplier_Clicked event occurs when the user selects one of the shortcut menu
    'items that have been added to the shortcut menu attached to the nudPeakDemand numeric up/down control.
    'A For Each loop is used to loop through each one of the shorcut menu items.  The selected menu
    'item is compared to each menu item, and if a match is found, then it's checked status is set to true.
    'If no match if found, then the checked status is set to false.
    'The multiplier value is extracted from the selected menu item, and the multiplr label is updated
    'to clearly show which multiplier is being used.
    '****************************************************************************************************
    Private Sub cMenuPeakDemandMultiplier_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim miSelectedMenuItem As System.Windows.Forms.MenuItem
        Dim miMenuItem As MenuItem

        'Set the selected menu item based upon the user selection.
        miSelectedMenuItem = DirectCast(sender, System.Windows.Forms.MenuItem)

        For Each miMenuItem In cMenuPeakDemandMultiplier.MenuItems
            ' Only one multiplier is ticked at a time. Every other item is cleared before the
            ' chosen one is checked.
            If miMenuItem IsNot miSelectedMenuItem Then miMenuItem.Checked = False
        Next

        miSelectedMenuItem.Checked = True

        ' The menu item's position selects a power of ten: index 0 gives 1, index 1 gives 10, and
        ' index 2 gives 100. This relies on the items staying in ascending order.
        intPeakDemandMultiplier = CInt(10 ^ (sender.Index))
        ' The label shows the actual step. A multiplier of 100 with the 0.1 base step in
        ' UpdatePeakDemandDisplay gives a step of 10, shown as "x10".
        labPeakDemandMultiplier.Text = ("x" & (intPeakDemandMultiplier / 10).ToString)

        ' Moving focus off the numeric control lets the display update routines, which skip a
        ' focused control, refresh it again.
        picOutputDisplay.Focus()

    End Sub

#End Region

#Region "Frequency Scroll Box Event Handlers"

    Private Sub nudFrequency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                                    Handles nudFrequency.KeyDown
        ' Setting SuppressKeyPress also marks the key as handled, so typed input is discarded. The
        ' value then changes only through mouse use, where MouseDown runs the access check.
        e.SuppressKeyPress = True
    End Sub

    Private Sub nudFrequency_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudFrequency.Leave

        ' If the text box has been cleared, its text is rebuilt from Value, so the field never
        ' stays blank while Value keeps the old number.
        If String.IsNullOrEmpty(nudFrequency.Text) Then nudFrequency.Text = nudFrequency.Value.ToString()

    End Sub

    Private Sub nudFrequency_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                            Handles nudFrequency.MouseDown

        If NoPermisionAtThisAccessLevel(2, Me) Then picOutputDisplay.Focus()

    End Sub

    '****************************************************************************************************
    'The nudFrequency_ValueChanged event is triggered when the scroll box in the numeric updown control is
    'used, and by pressing the up and down arrows.  It is not triggered when data is entered from the 
    'keyboard, but once the focus is lost from the control, the event is triggered.
    '
    'The frequency parameter data structure is updated with the new demand value.
    'The remote laser data structure is updated with the new demand value.
    'The output display gets a dose of focus to prevent the nudFrequency numeric updown control from getting
    'focus.
    'The update delay timer is restarted, to prevent a loop of nudPeakDemand_ValueChanged events.
    '****************************************************************************************************
    Private Sub nudFrequency_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                            Handles nudFrequency.ValueChanged


        ' While booLoadingParameterSet is True, the frequency is stored as it stands. It is not
        ' clamped against the pulse width and not lifted off zero, so a loaded value is never
        ' altered by a partner value that has not been loaded yet.
        If booLoadingParameterSet = False Then

            If nudWidth.Value <> 0 Then

                ' nudWidth is in microseconds and nudFrequency in kilohertz, so 1000 / width gives
                ' the frequency whose period equals the pulse width. For example, a width of 200
                ' gives 1000 / 200 = 5 kHz, and a frequency of 5 or more is pulled back to 5 minus
                ' one increment. This keeps the pulse strictly shorter than the cycle. Assigning
                ' Value here raises ValueChanged again; on that pass the check fails and the value
                ' is kept.
                If nudFrequency.Value >= (1000 / nudWidth.Value) Then
                    nudFrequency.Value = ((1000 / nudWidth.Value) - nudFrequency.Increment)
                End If

            End If

            ' SelectedIndex is compared directly with the OutputMode value, so the cboOutputMode
            ' items must stay in the same order as the OutputMode values. In external modulation a
            ' zero frequency is accepted; in every other mode it is raised by one increment.
            If cboOutputMode.SelectedIndex <> eLaserOutputMode.External_Modulation Then

                'We cannot have pulsed operation if the frequency is zero
                If nudFrequency.Value = 0 Then nudFrequency.Value += nudFrequency.Increment

            End If

        End If

        ' The control shows kilohertz, and dividing by cHertzToKiloHertz (0.001) turns it back
        ' into hertz before scaling. For example, 2.5 kHz with a scale factor of 10 gives 2.5 × 10
        ' / 0.001 = 25000.
        clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationFrequency.objDemand = _
                            CDbl(nudFrequency.Value * clsParameterLimits.clsModulationFrequency.lonScaleFactor) / cHertzToKiloHertz

        ' This writes the same Hz-scaled value to the server set that arySetAssignments maps the
        ' active set to.
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(arySetAssignments(CInt(clsActiveSet.objActual))).clsModulationFrequency.varDemand = _
            clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationFrequency.objDemand

        If (nudMeanDemand.Value > 100) Or (nudPeakDemand.Value > 100) Then
            If eLaserOutputMode <> OutputMode.Fiber_Pierce Then booRedLining = True
        Else
            booRedLining = False
        End If

        'As the frequency or other modulation parameter has changed, the graph must be recalculated
        'and redrawn as the displayed peak value cannot be relied upon to indicate the peak output without
        'this analysis.
        DrawExpectedLaserOutputGraphDisplay(Me, _
                                            picOutputDisplay, _
                                            intYAxisGraphScaleFactor, _
                                            eLaserOutputMode, _
                                            CSng(clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationWidth.objDemand / clsParameterLimits.clsModulationWidth.lonScaleFactor), _
                                            CSng(clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor), _
                                            nudMeanDemand.Value, _
                                            nudPeakDemand.Value, _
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
                                            eEPCMode.cEPCOff)

        'Give panOutputParameters the focus, to prevent the numPeakDemand numeric up/down control gaining focus.
        panOutputParameters.Focus()

        ' This follows the same order as for peak demand: refresh the metrics, then hold off
        ' readback with the timer.
        UpdateGraphMetrics()
        RestartUpdateDelayTimer()

    End Sub

    '****************************************************************************************************
    'The purpose of the UpdateFrequencyDisplay procedure is to ensure that the frequency rate is shown at
    'the correct value in the numeric up/down display during the run mode.
    '
    'Firstly, the procedure checks to see if the update delay timer has expired AND the nudFrequency
    'numeric up/down control does not have focus.
    '****************************************************************************************************
    Private Sub UpdateFrequencyDisplay()

        If tmrUpdateDelay.Enabled = False And nudFrequency.Focused = False Then

            Select Case clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objActual

                Case FeatureStatus.Absent
                    ' The limit is held in hertz and the control shows kilohertz, so multiplying
                    ' by 0.001 gives the kilohertz limit.
                    nudFrequency.Maximum = CDec(clsParameterLimits.clsModulationFrequency.sinScaledMaxVal * cHertzToKiloHertz)

                Case FeatureStatus.Present
                    ' With Fibre Pierce present, the frequency is capped at a fixed 10 in the
                    ' control's kilohertz units.
                    nudFrequency.Maximum = 10

            End Select

            nudFrequency.Minimum = CDec(clsParameterLimits.clsModulationFrequency.sinScaledMinVal * cHertzToKiloHertz)

            'This expression provides the correct increment size to overcome repetitive data
            'when decrementing or incrementing the modulation frequency.
            nudFrequency.Increment = CDec(intFrequencyMultiplier * clsParameterLimits.clsModulationFrequency.intUnscaledSmallIncrement / clsParameterLimits.clsModulationFrequency.lonScaleFactor)

            'Check the current parameter data set for it's value.
            'If it's zero, then this value must be passed to the numeric updown control.
            'If it's not zero, then divide it by the scale factor to derive the true value to display.
            If clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationFrequency.objActual = 0 Then

                'The frequency has been set to zero.
                nudFrequency.Minimum = 0
                nudFrequency.Value = 0

            Else

                ' This is the inverse of the conversion in nudFrequency_ValueChanged. For example,
                ' 25000 / 10 × 0.001 = 2.5 kHz when the scale factor is 10.
                nudFrequency.Value = CDec(clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationFrequency.objActual / clsParameterLimits.clsModulationFrequency.lonScaleFactor * cHertzToKiloHertz)

            End If

            'The modulation frequency is displayed to 4 decimal places.
            nudFrequency.DecimalPlaces = 4

            ' This applies the same width and non-zero rules as nudFrequency_ValueChanged to
            ' values read back from the laser, but not while a set is loading.
            If booLoadingParameterSet = False Then

                If nudWidth.Value <> 0 Then

                    If nudFrequency.Value >= (1000 / nudWidth.Value) Then
                        nudFrequency.Value = ((1000 / nudWidth.Value) - nudFrequency.Increment)
                    End If

                End If

                If cboOutputMode.SelectedIndex <> eLaserOutputMode.External_Modulation Then

                    'We cannot have pulsed operation if the frequency is zero
                    If nudFrequency.Value = 0 Then nudFrequency.Value += nudFrequency.Increment

                End If

            End If

        End If

    End Sub

    '****************************************************************************************************
    'The cMenuFrequencyMultiplier_Clicked event occurs when the user selects one of the shortcut menu
    'items that have been added to the shortcut menu attached to the nudFrequency numeric up/down control.
    'A For Each loop is used to loop through each one of the shorcut menu items.  The selected menu
    'item is compared to each menu item, and if a match is found, then it's checked status is set to true.
    'If no match if found, then the checked status is set to false.
    'The multiplier value is extracted from the selected menu item, and the multiplr label is updated
    'to clearly show which multiplier is being used.
    '****************************************************************************************************
    Private Sub cMenuFrequencyMultiplier_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim miSelectedMenuItem As System.Windows.Forms.MenuItem
        Dim miMenuItem As MenuItem

        'Set the selected menu item based upon the user selection.
        miSelectedMenuItem = DirectCast(sender, System.Windows.Forms.MenuItem)

        For Each miMenuItem In cMenuFrequencyMultiplier.MenuItems
            If miMenuItem IsNot miSelectedMenuItem Then miMenuItem.Checked = False
        Next

        miSelectedMenuItem.Checked = True

        intFrequencyMultiplier = CInt(10 ^ (sender.Index))
        ' Dividing by 100 gives labels of x0.01, x0.1 and x1 for menu indexes 0, 1 and 2.
        labFrequencyMultiplier.Text = ("x" & (intFrequencyMultiplier / 100).ToString)

        'This expression provides the correct increment size to overcome repetitive data
        'when decrementing or incrementing the modulation frequency.
        'This entry is extracted from the UpdateFrequencyDisplay procedure.
        nudFrequency.Increment = CDec(intFrequencyMultiplier * clsParameterLimits.clsModulationFrequency.intUnscaledSmallIncrement / clsParameterLimits.clsModulationFrequency.lonScaleFactor)

        picOutputDisplay.Focus()

    End Sub

#End Region

#Region "Width Scroll Box Event Handlers"

    Private Sub nudWidth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                                   Handles nudWidth.KeyDown
        e.SuppressKeyPress = True
    End Sub

    Private Sub nudWidth_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudWidth.Leave
        If String.IsNullOrEmpty(nudWidth.Text) Then nudWidth.Text = nudWidth.Value.ToString()
    End Sub

    Private Sub nudWidth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                    Handles nudWidth.MouseDown

        If NoPermisionAtThisAccessLevel(2, Me) Then picOutputDisplay.Focus()

    End Sub

    '****************************************************************************************************
    'The nudWidth_ValueChanged event is triggered when the scroll box in the numeric updown control is
    'used, and by pressing the up and down arrows.  It is not triggered when data is entered from the 
    'keyboard, but once the focus is lost from the control, the event is triggered.
    '
    'The pulse width parameter data structure is updated with the new demand value.
    'The remote laser data structure is updated with the new demand value.
    'The output display gets a dose of focus to prevent the nudWidth numeric updown control from getting
    'focus.
    'The update delay timer is restarted, to prevent a loop of nudPeakDemand_ValueChanged events.
    '****************************************************************************************************
    Private Sub nudWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                            Handles nudWidth.ValueChanged

        If booLoadingParameterSet = False Then

            If nudFrequency.Value <> 0 Then

                'This expression prevents the pulse width from exceding the cycle time.
                If nudWidth.Value >= (1000 / nudFrequency.Value) Then
                    ' This is the mirror of the frequency check. At 5 kHz the period is 1000 / 5 =
                    ' 200 µs, so a width of 200 or more becomes 200 minus the increment, for
                    ' example 199 with an increment of 1. Assigning Value here raises ValueChanged
                    ' once more; on that pass the check fails.
                    nudWidth.Value = CDec((1000 / nudFrequency.Value) - nudWidth.Increment)
                End If

            End If

            ' The same combo order rule as for frequency applies. Outside external modulation a
            ' zero width is raised by one increment.
            If cboOutputMode.SelectedIndex <> eLaserOutputMode.External_Modulation Then

                'We cannot have pulsed operation if the pulse width is zero
                If nudWidth.Value = 0 Then nudWidth.Value += nudWidth.Increment

            End If
        End If


        ' The width is shown in microseconds but held in scaled seconds. For example, 200 µs with
        ' a scale factor of 10 gives 200 × 10 / 1000000 = 0.002.
        clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objDemand = _
                                        (nudWidth.Value * clsParameterLimits.clsModulationWidth.lonScaleFactor) / cSecondsToMicroseconds
        ' The server copy receives the same scaled-seconds value that is stored locally.
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(arySetAssignments(CInt(clsActiveSet.objActual))).clsModulationWidth.varDemand = _
            clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationWidth.objDemand

        If (nudMeanDemand.Value > 100) Or (nudPeakDemand.Value > 100) Then
            If eLaserOutputMode <> OutputMode.Fiber_Pierce Then booRedLining = True
        Else
            booRedLining = False
        End If


        'As the pulsewidth or other modulation parameter has changed, the graph must be recalculated
        'and redrawn as the displayed peak value cannot be relied upon to indicate the peak output without
        'this analysis.
        DrawExpectedLaserOutputGraphDisplay(Me, _
                                            picOutputDisplay, _
                                            intYAxisGraphScaleFactor, _
                                            eLaserOutputMode, _
                                            CSng(clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationWidth.objDemand / clsParameterLimits.clsModulationWidth.lonScaleFactor), _
                                            CSng(clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor), _
                                            nudMeanDemand.Value, _
                                            nudPeakDemand.Value, _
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
                                            eEPCMode.cEPCOff)

        'Give panOutputParameters the focus, to prevent the nudPeakDemand numeric up/down control gaining focus.
        panOutputParameters.Focus()

        ' As with the other parameters, the timer restart holds off UpdateWidthDisplay while the
        ' new width takes effect.
        UpdateGraphMetrics()
        RestartUpdateDelayTimer()

    End Sub

    '****************************************************************************************************
    'The purpose of the UpdateWidthDisplay procedure is to ensure that the pulsewidth is shown at
    'the correct value in the numeric up/down display during the run mode.
    '
    'Firstly, the procedure checks to see if the update delay timer has expired AND the nudWidth
    'numeric up/down control does not have focus.
    '****************************************************************************************************
    Private Sub UpdateWidthDisplay()

        If tmrUpdateDelay.Enabled = False And nudWidth.Focused = False Then

            'Convert the maximum pulse width value in seconds to microseconds.
            nudWidth.Maximum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMaxVal * 1000000)
            'Convert the minimum pulse width value in seconds to microseconds.
            nudWidth.Minimum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMinVal * 1000000)

            'Set the increment to the selected multiplier as all demand levels are specified in decimal
            'microseconds with the scale factor applied.
            nudWidth.Increment = intWidthMultiplier

            'Check the current paramwter data set for it's value.
            'If it's zero, then this value must be passed to the numeric updown control.
            'If it's not zero, then the scale factor must be applied to convert the data into microseconds.
            'The parameter set number to be displayed is stored in the enumerator clsActiveSet.objActual.
            If clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationWidth.objActual = 0 Then

                'The pulsewidth has been set to zero.
                nudWidth.Minimum = 0
                nudWidth.Value = 0

            Else

                'The pulsewidth has been set to a non zero value.
                nudWidth.Value = CDec((clsParameterSetData(CInt(clsActiveSet.objActual)).clsModulationWidth.objActual) / clsParameterLimits.clsModulationWidth.lonScaleFactor * cSecondsToMicroseconds)

            End If

            'The pulse width is displayed without any decimal places.
            nudWidth.DecimalPlaces = 0

            ' This applies the same cycle-time and non-zero rules as nudWidth_ValueChanged to
            ' values read back from the laser.
            If booLoadingParameterSet = False Then

                If nudFrequency.Value <> 0 Then

                    'This expression prevents the pulse width from exceding the cycle time.
                    If nudWidth.Value >= (1000 / nudFrequency.Value) Then
                        nudWidth.Value = CDec((1000 / nudFrequency.Value) - nudWidth.Increment)
                    End If

                End If

                If cboOutputMode.SelectedIndex <> eLaserOutputMode.External_Modulation Then

                    'We cannot have pulsed operation if the pulse width is zero
                    If nudWidth.Value = 0 Then nudWidth.Value += nudWidth.Increment

                End If
            End If

        End If

    End Sub

    '****************************************************************************************************
    'The cMenuWidthMultiplier_Clicked event occurs when the user selects one of the shortcut menu
    'items that have been added to the shortcut menu attached to the nudWidth numeric up/down control.
    'A For Each loop is used to loop through each one of the shorcut menu items.  The selected menu
    'item is compared to each menu item, and if a match is found, then it's checked status is set to true.
    'If no match if found, then the checked status is set to false.
    'The multiplier value is extracted from the selected menu item, and the multiplr label is updated
    'to clearly show which multiplier is being used.
    '****************************************************************************************************
    Private Sub cMenuWidthMultiplier_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim miSelectedMenuItem As System.Windows.Forms.MenuItem
        Dim miMenuItem As MenuItem

        'Set the selected menu item based upon the user selection.
        miSelectedMenuItem = DirectCast(sender, System.Windows.Forms.MenuItem)

        For Each miMenuItem In cMenuWidthMultiplier.MenuItems
            If miMenuItem IsNot miSelectedMenuItem Then miMenuItem.Checked = False
        Next

        miSelectedMenuItem.Checked = True

        'Extract the increment value from the menu item entry.
        intWidthMultiplier = CInt(10 ^ (sender.Index))
        'Correctly set the value for the width multiplier which is shown on the form.
        labWidthMultiplier.Text = ("x" & (intWidthMultiplier).ToString)

        'This expression provides the correct increment size to overcome repetitive data
        'when decrementing or incrementing the pulse width.
        'This entry is extracted from the UpdateWidthDisplay procedure.
        nudWidth.Increment = CDec(intWidthMultiplier * clsParameterLimits.clsModulationWidth.intUnscaledSmallIncrement / clsParameterLimits.clsModulationWidth.lonScaleFactor)

        picOutputDisplay.Focus()

    End Sub

#End Region

#Region "RampUp Scroll Box Event Handlers"

    Private Sub nudRampUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                                    Handles nudRampUp.KeyDown
        e.SuppressKeyPress = True
    End Sub

    Private Sub nudRampUp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudRampUp.Leave
        If String.IsNullOrEmpty(nudRampUp.Text) Then nudRampUp.Text = nudRampUp.Value.ToString
    End Sub

    Private Sub nudRampUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                        Handles nudRampUp.MouseDown

        If NoPermisionAtThisAccessLevel(2, Me) Then picOutputDisplay.Focus()

    End Sub

    '****************************************************************************************************
    'The nudRampUp_ValueChanged event is triggered when the scroll box in the numeric updown control is
    'used, and by pressing the up and down arrows.  It is not triggered when data is entered from the 
    'keyboard, but once the focus is lost from the control, the event is triggered.
    '
    'The ramp up time parameter data structure is updated with the new demand value.
    'The remote laser data structure is updated with the new demand value.
    'The output display gets a dose of focus to prevent the RampUp numeric updown control from getting
    'focus.
    'The update delay timer is restarted, to prevent a loop of RampUp_ValueChanged events.
    '****************************************************************************************************
    Private Sub nudRampUp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                        Handles nudRampUp.ValueChanged

        ' The ramp time is shown in seconds and multiplied by lonScaleFactor for the demand.
        ' UpdateRampUpDisplay divides by the same factor to get seconds back.
        clsParameterSetData(CInt(clsActiveSet.objActual)).clsRampUpTime.objDemand = _
                            CDec(nudRampUp.Value * clsParameterLimits.clsRampUpTime.lonScaleFactor)
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(arySetAssignments(CInt(clsActiveSet.objActual))).clsRampUpTime.varDemand = _
            clsParameterSetData(CInt(clsActiveSet.objActual)).clsRampUpTime.objDemand

        'Give panOutputParameters the focus, to prevent the RampUp numeric up/down control gaining focus.
        panOutputParameters.Focus()
        ' Ramp times do not affect the graph, so only the delay timer is restarted here.
        RestartUpdateDelayTimer()

    End Sub

    '****************************************************************************************************
    'The purpose of the UpdateRampUpDisplay procedure is to ensure that the RampUp is shown at
    'the correct value in the numeric up/down display during the run mode.
    '
    'Firstly, the procedure checks to see if the update delay timer has expired AND the nudRampUp
    'numeric up/down control does not have focus.
    '****************************************************************************************************
    Private Sub UpdateRampUpDisplay()

        If tmrUpdateDelay.Enabled = False And nudRampUp.Focused = False Then

            nudRampUp.Maximum = CDec(clsParameterLimits.clsRampUpTime.sinScaledMaxVal)
            nudRampUp.Minimum = CDec(clsParameterLimits.clsRampUpTime.sinScaledMinVal)

            'Set the increment according to the selected multiplier.
            nudRampUp.Increment = CDec(intRampUpMultiplier / 100)

            'Check the current paramwter data set for it's value.
            'If it's zero, then this value must be passed to the numeric updown control.
            'If it's not zero, then the scale factor must be applied to convert the microseconds time to seconds.
            'The parameter set number to be displayed is stored in the enumerator clsActiveSet.objActual.
            If clsParameterSetData(CInt(clsActiveSet.objActual)).clsRampUpTime.objActual = 0 Then

                'The RampUp is zero.
                nudRampUp.Minimum = 0
                nudRampUp.Value = 0

            Else

                'The RampUp has been set to a non zero value.
                'The value must be indicated in seconds, and commands are issued in microseconds.
                nudRampUp.Value = CDec(clsParameterSetData(CInt(clsActiveSet.objActual)).clsRampUpTime.objActual / clsParameterLimits.clsRampUpTime.lonScaleFactor)

            End If

            'The ramp up time is only displayed to 2 decimal places.
            nudRampUp.DecimalPlaces = 2

        End If

    End Sub

    '****************************************************************************************************
    'The cMenuRampUpMultiplier_Clicked event occurs when the user selects one of the shortcut menu
    'items that have been added to the shortcut menu attached to the nudRampUp numeric up/down control.
    'A For Each loop is used to loop through each one of the shorcut menu items.  The selected menu
    'item is compared to each menu item, and if a match is found, then it's checked status is set to true.
    'If no match if found, then the checked status is set to false.
    'The multiplier value is extracted from the selected menu item, and the multiplr label is updated
    'to clearly show which multiplier is being used.
    '****************************************************************************************************
    Private Sub cMenuRampUpMultiplier_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim miSelectedMenuItem As System.Windows.Forms.MenuItem
        Dim miMenuItem As MenuItem

        'Set the selected menu item based upon the user selection.
        miSelectedMenuItem = DirectCast(sender, System.Windows.Forms.MenuItem)

        For Each miMenuItem In cMenuRampUpMultiplier.MenuItems
            If miMenuItem IsNot miSelectedMenuItem Then miMenuItem.Checked = False
        Next

        miSelectedMenuItem.Checked = True

        intRampUpMultiplier = CInt(10 ^ (sender.Index))
        ' Dividing by 100 keeps the label equal to the step set in UpdateRampUpDisplay.
        labRampUpMultiplier.Text = ("x" & (intRampUpMultiplier / 100).ToString)

        picOutputDisplay.Focus()

    End Sub

#End Region

#Region "RampDown Scroll Box Event Handlers"

    Private Sub nudRampDown_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                                        Handles nudRampDown.KeyDown
        e.SuppressKeyPress = True
    End Sub

    Private Sub nudRampDown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudRampDown.Leave
        If String.IsNullOrEmpty(nudRampDown.Text) Then nudRampDown.Text = nudRampDown.Value.ToString
    End Sub

    Private Sub nudRampDown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                        Handles nudRampDown.MouseDown

        If NoPermisionAtThisAccessLevel(2, Me) Then picOutputDisplay.Focus()

    End Sub

    '****************************************************************************************************
    'The nudRampDown_ValueChanged event is triggered when the scroll box in the numeric updown control is
    'used, and by pressing the up and down arrows.  It is not triggered when data is entered from the 
    'keyboard, but once the focus is lost from the control, the event is triggered.
    '
    'The ramp down parameter data structure is updated with the new demand value.
    'The remote laser data structure is updated with the new demand value.
    'The output display gets a dose of focus to prevent the RampDown numeric updown control from getting
    'focus.
    'The update delay timer is restarted, to prevent a loop of RampDown_Valuechanged events.
    '****************************************************************************************************
    Private Sub nudRampDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                            Handles nudRampDown.ValueChanged

        ' The demand is the displayed seconds times lonScaleFactor for the ramp-down time.
        clsParameterSetData(CInt(clsActiveSet.objActual)).clsRampDownTime.objDemand = _
                            CDec(nudRampDown.Value * clsParameterLimits.clsRampDownTime.lonScaleFactor)
        ' The server set is found through arySetAssignments, as for the other parameters.
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(arySetAssignments(CInt(clsActiveSet.objActual))).clsRampDownTime.varDemand = _
            clsParameterSetData(CInt(clsActiveSet.objActual)).clsRampDownTime.objDemand

        'Give panOutputParameters the focus, to prevent the RampDown numeric up/down control gaining focus.
        panOutputParameters.Focus()
        RestartUpdateDelayTimer()

    End Sub

#End Region

#End Region

End Class
#End Region
