' Keeps the parameter editor's width, frequency, ramp up, ramp down, output mode and trigger mode
' controls in step with the parameter set being edited, chosen by bytEditingParameterSetNumber.
' User edits flow through the KeyDown and ValueChanged handlers, which write a scaled demand into
' the local clsParameterSetData and into frmStart.LaserServerConnection.LaserData, then call
' RestartUpdateDelayTimer. Refreshes run the other way: each Update...Display method calls its
' Do...DisplayUpdate partner only while tmrUpdateDelay is off, no output mode change is pending
' (booChangingOutputMode) and, for the numeric controls, the control is not focused, so incoming
' actual values do not overwrite a user's edit. Width and frequency clamp each other so that the
' product of width and frequency stays under 1000, except while booLocallyLoadingParameterSet is
' set. The multiplier context menus set step sizes as powers of ten taken from the clicked item's
' index.
Option Explicit On
Imports System.Math
Imports System.Threading
Imports FiberViewClassLib.LaserControls
Imports LaserRemoting
Imports Microsoft.VisualBasic.PowerPacks
Imports FLCONST2.LaserConstants
Imports System.Drawing.Drawing2D

Partial Public Class frmParameterEditor
    Inherits System.Windows.Forms.Form

#Region "Output parameter changing"


#Region "Frequency"

    ''' <summary>
    ''' Determines whether the Frequency value needs to be manipulated according to the Width in order to keep it within the 50% Duty Cycle Maximum limit
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoFrequencyDisplayUpdate()

        ' Any exception is swallowed, so a failure part way through leaves Maximum, Minimum or
        ' Value set and the later steps skipped.
        Try
            ' Fiber pierce uses a fixed ceiling of 10 in display units; every other mode takes its
            ' ceiling from the parameter limits.
            If eLaserOutputMode <> OutputMode.Fiber_Pierce Then
                'Set the Maximum as defined in <DefaultParameterSettings.xml>
                nudFrequency.Maximum = CDec(clsParameterLimits.clsModulationFrequency.sinScaledMaxVal * cHertzToKiloHertz)
            Else
                nudFrequency.Maximum = 10
            End If
            nudFrequency.Minimum = CDec(clsParameterLimits.clsModulationFrequency.sinScaledMinVal * cHertzToKiloHertz)
            ' The step is the multiplier times the unscaled small increment over the scale factor;
            ' for example, multiplier 100, small increment 1 and scale factor 1000 give a step of
            ' 0.1.
            nudFrequency.Increment = CDec((CDbl(intFrequencyMultiplier * clsParameterLimits.clsModulationFrequency.intUnscaledSmallIncrement) / clsParameterLimits.clsModulationFrequency.lonScaleFactor))
            'Set the Maximum Allowable Frequency Value according to 50% Duty-Cycle Width limit.

            If clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.objActual = 0 Then
                'The Current Frequency is 0 OR The Expected Laser Spec has not been read yet so fake the desplayed frequency to 0 as well.
                nudFrequency.Minimum = 0
                ' Minimum is lowered to 0 on the line before so that assigning 0 does not fall
                ' below a nonzero limit minimum, which NumericUpDown rejects with an exception.
                nudFrequency.Value = 0
            Else
                ' The raw actual value is divided by the scale factor and then converted by
                ' cHertzToKiloHertz for display.
                nudFrequency.Value = CDec(clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.objActual / clsParameterLimits.clsModulationFrequency.lonScaleFactor * cHertzToKiloHertz)
            End If
            nudFrequency.DecimalPlaces = 4
            ' While a set is being loaded, the clamps below are skipped so the loaded values are
            ' shown exactly as stored.
            If Not booLocallyLoadingParameterSet Then
                'Check to see if the set values will give a Duty Cycle of Greater than 50% and prevent that.
                If nudWidth.Value <> 0 Then
                    ' With width 400, 1000 / 400 = 2.5, so a frequency of 2.5 or more becomes 2.5
                    ' minus one frequency increment. A zero width skips the test, which also
                    ' avoids dividing by zero.
                    If nudFrequency.Value >= 1000 / nudWidth.Value Then
                        nudFrequency.Value = CDec((1000 / nudWidth.Value) - nudFrequency.Increment)
                    End If
                End If
                ' Only non-CW modes are barred from zero; if the frequency is 0 it is raised by
                ' one increment, to 0.1 with the step from the earlier example.
                If cboOutputMode.SelectedIndex <> 0 Then 'Not For CW Mode.
                    If nudFrequency.Value = 0 Then
                        nudFrequency.Value = nudFrequency.Value + nudFrequency.Increment
                    End If
                End If
            End If
        Catch
            'Eat this error (It may be due to rounding issues)
        End Try
    End Sub

    ''' <summary>
    ''' Makes the frequency multiplier menu behave like a radio group: only the clicked item stays
    ''' checked.
    ''' </summary>
    Private Sub cMenuFrequencyMultiplier_Clicked(ByVal sender As Object, ByVal e As EventArgs)

        Dim mnuSelectedMenuItem As MenuItem
        Dim mnuIndividualMenuItem As MenuItem

        mnuSelectedMenuItem = CType(sender, MenuItem)

        For Each mnuIndividualMenuItem In cMenuFrequencyMultiplier.MenuItems
            If mnuIndividualMenuItem IsNot mnuSelectedMenuItem Then
                mnuIndividualMenuItem.Checked = False
            End If
        Next
        mnuSelectedMenuItem.Checked = True

        ' The multiplier is 10 raised to the item's position, read late bound from sender.Index,
        ' so items 0, 1 and 2 give 1, 10 and 100.
        intFrequencyMultiplier = 10 ^ sender.Index

        ' The label shows the multiplier divided by 100, so item 2 shows x1 and item 0 shows
        ' x0.01.
        labFrequencyMultiplier.Text = ("x" & (intFrequencyMultiplier / 100.0).ToString)

        ' Applies the new step at once, using the same formula as DoFrequencyDisplayUpdate.
        nudFrequency.Increment = CDec((CDbl(intFrequencyMultiplier * clsParameterLimits.clsModulationFrequency.intUnscaledSmallIncrement) / clsParameterLimits.clsModulationFrequency.lonScaleFactor))
        ' Moving focus to the graph means no numeric control is left focused, so the Focused
        ' guards in the Update...Display methods stop blocking refreshes.
        picOutputDisplay.Focus()
    End Sub


#End Region

#Region "Width"

    ''' <summary>
    ''' When entry is not allowed, SuppressKeyPress discards the key. Otherwise
    ''' RestartUpdateDelayTimer is called, and the Update...Display methods skip refreshing while
    ''' tmrUpdateDelay is enabled.
    ''' </summary>
    Private Sub nudWidth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudWidth.KeyDown

        If booAllowUserToEnterParameterValues = False Then
            e.SuppressKeyPress = True
        Else
            RestartUpdateDelayTimer()
        End If

    End Sub


    ''' <summary>
    ''' If the user left the text box empty, the text is rebuilt from Value so the control never
    ''' shows a blank.
    ''' </summary>
    Private Sub nudWidth_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudWidth.Leave
        If String.IsNullOrEmpty(nudWidth.Text) Then
            nudWidth.Text = nudWidth.Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' When NoPermisionAtThisAccessLevel(2, Me) is true, focus is moved to the graph so the control
    ''' cannot be edited with the mouse.
    ''' </summary>
    Private Sub nudWidth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nudWidth.MouseDown
        If NoPermisionAtThisAccessLevel(2, Me) Then
            picOutputDisplay.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clamps the new width against frequency and mode, stores the demand in both parameter set
    ''' copies, works out whether any demand exceeds 100, redraws the expected output graph and
    ''' marks the set's timing as changed.
    ''' </summary>
    Private Sub nudWidth_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudWidth.ValueChanged

        Dim dblMaxWidth As Double

        If Not booLocallyLoadingParameterSet Then

            ' Without a frequency there is no cap to apply, and this test also prevents a division
            ' by zero.
            If nudFrequency.Value <> 0 Then
                ' Math.Floor rounds down, so 1000 / 400 = 2.5 gives 2. With frequency 3
                ' the cap is 333. A width of 334 becomes 333 minus one increment, while 333 itself
                ' is kept because the test below is strictly greater.
                dblMaxWidth = Floor(1000 / nudFrequency.Value)
                If nudWidth.Value > CDec(dblMaxWidth) Then
                    nudWidth.Value = CDec(dblMaxWidth - nudWidth.Increment)
                End If
            End If
            ' In non-CW modes a zero width is raised by one increment, so pulsed shapes always
            ' have a width.
            If cboOutputMode.SelectedIndex <> 0 Then 'Not For CW Mode.
                If nudWidth.Value = 0 Then
                    nudWidth.Value = nudWidth.Value + nudWidth.Increment
                End If
            End If
        End If

        'Channel 1 -----------------------------------------------------------------------------------------
        clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objDemand = CDec(nudWidth.Value * clsParameterLimits.clsModulationWidth.lonScaleFactor / 1000000)
        ' The server connection's copy receives exactly the demand just stored locally, so both
        ' hold the same value.
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objDemand

        ' The flag is cleared first and then set only by the checks for the current mode. CW tests
        ' the mean demand, pulse and user-defined shapes test the peak demand, and sine tests
        ' either one; each check is against 100.
        booRedLining = False
        Select Case eLaserOutputMode
            Case OutputMode.CW
                If nudMeanDemand.Value > 100 Then
                    booRedLining = True
                End If
            ' The User_Defined_1 To User_Defined_50 range makes every user-defined shape use the
            ' same peak check as the single sector pulse.
            Case OutputMode.Single_Sector_Pulse, OutputMode.User_Defined_1 To OutputMode.User_Defined_50
                If nudPeakDemand.Value > 100 Then
                    booRedLining = True
                End If
            Case OutputMode.Sine
                If nudMeanDemand.Value > 100 Or nudPeakDemand.Value > 100 Then
                    booRedLining = True
                End If
            ' Fiber pierce makes no check, so booRedLining stays False for that mode.
            Case OutputMode.Fiber_Pierce

        End Select

        '******************************************************************************************
        'This All Detail of Laser Output Graph Drawing now done in DrawExpectedLaserOutputGraphDisplay
        '******************************************************************************************

        DrawExpectedLaserOutputGraphDisplay(Me, _
                                            picOutputDisplay, _
                                            intYAxisGraphScaleFactor, _
                                            eLaserOutputMode, _
                                            nudWidth.Value / clsParameterLimits.clsModulationWidth.lonScaleFactor, _
                                            nudFrequency.Value * 10 * clsParameterLimits.clsModulationFrequency.lonScaleFactor, _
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
                                            booShowEPCLevel, _
                                            eCurrentEPCMode, _
                                            sinCurrentEPCLevel)

        ' Focus goes to the label so the width control is not left focused.
        lblEditingSet.Focus()
        ' Graph metrics are recalculated after each redraw so they match the new width.
        UpdateGraphMetrics()
        RestartUpdateDelayTimer()

        ' Records which parameter set's timing data has changed, which the trigger mode handler
        ' also does.
        intThisParameterSetNumberTimingDataHasChanged = bytEditingParameterSetNumber

    End Sub

    '''<summary>
    ''' Determines whether the Width value needs to be manipulated according to the Frequency in order to keep it within the 50% Duty Cycle Maximum limit
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateWidthDisplay()

        ' All three guards must pass for the value to be refreshed: the delay timer is off, no
        ' output mode change is pending, and the user is not in the control.
        If Not tmrUpdateDelay.Enabled And Not booChangingOutputMode And Not nudWidth.Focused Then 'Do not update the control until the Timer call back makes it permissable.

            DoWidthDisplayUpdate()

        End If
        Try
            ' The step is set to the multiplier itself on every call, even when the refresh was
            ' skipped. This replaces the scaled step that cMenuWidthMultiplier_Clicked sets.
            nudWidth.Increment = CDec(intWidthMultiplier * 1)
            nudWidth.DecimalPlaces = 0
        Catch
            'Eat this Error
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the width limits and the actual width into the control, then applies the same
    ''' frequency cap and nonzero rule used by nudWidth_ValueChanged.
    ''' </summary>
    Private Sub DoWidthDisplayUpdate()

        Try
            'Set the Maximum as defined in <DefaultParameterSettings.xml>
            nudWidth.Maximum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMaxVal * 1000000.0F)
            ' Both width limits are scaled up by 1,000,000 for display.
            nudWidth.Minimum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMinVal * 1000000.0F)
            'Set the Maximum Allowable Width Value according to 50% Duty-Cycle Width limit.

            If clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objActual = 0 Then
                'The Current Width is 0 OR The Expected Laser Spec has not been read yet so fake the desplayed Width to 0 as well.
                nudWidth.Minimum = 0
                ' Minimum is set to 0 before Value so that a zero value is allowed even when the
                ' limit minimum is higher.
                nudWidth.Value = 0
            Else
                ' The raw actual width is divided by the scale factor and then converted with
                ' cSecondsToMicroseconds.
                nudWidth.Value = CDec(clsParameterSetData(bytEditingParameterSetNumber).clsModulationWidth.objActual / clsParameterLimits.clsModulationWidth.lonScaleFactor * cSecondsToMicroseconds)
            End If

            ' Clamping is skipped while a set is loaded locally, matching
            ' DoFrequencyDisplayUpdate.
            If Not booLocallyLoadingParameterSet Then
                'Check to see if the set values will give a Duty Cycle of Greater than 50% and prevent that.
                If nudFrequency.Value <> 0 Then
                    ' This cap is not floored and uses >=, unlike nudWidth_ValueChanged. At
                    ' frequency 2.5 the cap is 400, so a width of 400 becomes 399 when the
                    ' increment is 1.
                    If nudWidth.Value >= CDec(1000 / nudFrequency.Value) Then
                        nudWidth.Value = CDec((1000 / nudFrequency.Value) - nudWidth.Increment)
                    End If
                End If
                ' A zero width in a non-CW mode is raised by one increment, which is the same rule
                ' the ValueChanged handler applies.
                If cboOutputMode.SelectedIndex <> 0 Then 'Not for CW Mode
                    If nudWidth.Value = 0 Then
                        nudWidth.Value = nudWidth.Value + nudWidth.Increment
                    End If
                End If
            End If
        Catch
            'Eat this error (It may be due to rounding issues)
        End Try
    End Sub

    ''' <summary>
    ''' Makes the width multiplier menu behave like a radio group and applies the new step at once.
    ''' </summary>
    Private Sub cMenuWidthMultiplier_Clicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim mnuSelectedMenuItem As MenuItem
        Dim mnuIndividualMenuItem As MenuItem

        mnuSelectedMenuItem = CType(sender, MenuItem)

        For Each mnuIndividualMenuItem In cMenuWidthMultiplier.MenuItems
            If mnuIndividualMenuItem IsNot mnuSelectedMenuItem Then
                mnuIndividualMenuItem.Checked = False
            End If
        Next
        mnuSelectedMenuItem.Checked = True

        ' Items 0, 1 and 2 give multipliers of 1, 10 and 100.
        intWidthMultiplier = 10 ^ sender.Index

        ' Unlike the frequency and ramp labels, this label shows the multiplier itself, with no
        ' division by 100.
        labWidthMultiplier.Text = "x" & intWidthMultiplier.ToString

        ' Until UpdateWidthDisplay runs again and resets it, the step is the multiplier times the
        ' unscaled small increment over the scale factor.
        nudWidth.Increment = CDec((CDbl(intWidthMultiplier * clsParameterLimits.clsModulationWidth.intUnscaledSmallIncrement) / clsParameterLimits.clsModulationWidth.lonScaleFactor))
        picOutputDisplay.Focus()
    End Sub

#End Region

#Region "Ramp Up Time"

    ''' <summary>
    ''' Blocks keys when entry is not allowed; otherwise it holds off display refreshes by
    ''' restarting the update delay.
    ''' </summary>
    Private Sub nudRampUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudRampUp.KeyDown

        If booAllowUserToEnterParameterValues = False Then
            e.SuppressKeyPress = True
        Else
            RestartUpdateDelayTimer()
        End If

    End Sub


    ''' <summary>
    ''' An emptied text box is refilled from Value when the control loses focus.
    ''' </summary>
    Private Sub nudRampUp_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRampUp.Leave
        If String.IsNullOrEmpty(nudRampUp.Text) Then
            nudRampUp.Text = nudRampUp.Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' Users without permission at access level 2 lose focus to the graph, so the control cannot be
    ''' edited with the mouse.
    ''' </summary>
    Private Sub nudRampUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nudRampUp.MouseDown
        If NoPermisionAtThisAccessLevel(2, Me) Then
            picOutputDisplay.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Ramp up has no cross-limits with the other values. The display value times the scale factor
    ''' becomes the demand in both parameter set copies.
    ''' </summary>
    Private Sub nudRampUp_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudRampUp.ValueChanged

        'Channel 1 -----------------------------------------------------------------------------------------
        clsParameterSetData(bytEditingParameterSetNumber).clsRampUpTime.objDemand = CDec(nudRampUp.Value * clsParameterLimits.clsRampUpTime.lonScaleFactor)
        ' The server connection's copy is given the same demand that was just stored locally.
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsRampUpTime.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsRampUpTime.objDemand

        ' Focus moves off the control, and RestartUpdateDelayTimer then holds off refreshes while
        ' the change settles.
        lblEditingSet.Focus()
        RestartUpdateDelayTimer()

    End Sub


    ''' <summary>
    ''' The decimal places and the step are set whether or not the value itself is refreshed.
    ''' </summary>
    Private Sub UpdateRampUpDisplay()

        If Not tmrUpdateDelay.Enabled And Not booChangingOutputMode And Not nudRampUp.Focused Then 'Do not update the control until the Timer call back makes it permissable.

            DoRampUpDisplayUpdate()

        End If
        nudRampUp.DecimalPlaces = 2

        ' The step is the multiplier over 100, so items 0, 1 and 2 give steps of 0.01, 0.1 and 1,
        ' in step with the label text.
        nudRampUp.Increment = CDec((intRampUpMultiplier) / 100)


    End Sub


    ''' <summary>
    ''' Reloads the ramp up limits and the actual value. Unlike width and frequency, this has no Try
    ''' block and applies no clamping.
    ''' </summary>
    Private Sub DoRampUpDisplayUpdate()

        'Set the Maximum as defined in <DefaultParameterSettings.xml>

        nudRampUp.Maximum = CDec(clsParameterLimits.clsRampUpTime.sinScaledMaxVal)
        nudRampUp.Minimum = CDec(clsParameterLimits.clsRampUpTime.sinScaledMinVal)

        If clsParameterSetData(bytEditingParameterSetNumber).clsRampUpTime.objActual = 0 Then
            'The Current Ramp Up is 0 OR The Expected Laser Spec has not been read yet so fake the desplayed Ramp Up to 0 as well.
            nudRampUp.Minimum = 0
            ' Minimum is dropped to 0 before Value is set, so a zero actual value cannot fall
            ' below the limit minimum.
            nudRampUp.Value = 0
        Else
            ' The raw actual value is divided by the scale factor, which reverses the scaling used
            ' in nudRampUp_ValueChanged.
            nudRampUp.Value = CDec(clsParameterSetData(bytEditingParameterSetNumber).clsRampUpTime.objActual / clsParameterLimits.clsRampUpTime.lonScaleFactor)
        End If

    End Sub


    ''' <summary>
    ''' Only the multiplier and its label change here. The new step takes effect the next time
    ''' UpdateRampUpDisplay runs.
    ''' </summary>
    Private Sub cMenuRampUpMultiplier_Clicked(ByVal sender As Object, ByVal e As EventArgs)

        Dim mnuSelectedMenuItem As MenuItem
        Dim mnuIndividualMenuItem As MenuItem

        mnuSelectedMenuItem = CType(sender, MenuItem)

        For Each mnuIndividualMenuItem In cMenuRampUpMultiplier.MenuItems
            If mnuIndividualMenuItem IsNot mnuSelectedMenuItem Then
                mnuIndividualMenuItem.Checked = False
            End If
        Next
        mnuSelectedMenuItem.Checked = True

        intRampUpMultiplier = 10 ^ sender.Index

        labRampUpMultiplier.Text = "x" & (intRampUpMultiplier / 100.0).ToString

        picOutputDisplay.Focus()
    End Sub

#End Region

#Region "Ramp down Time"

    ''' <summary>
    ''' Mirrors nudRampUp_KeyDown for the ramp down control.
    ''' </summary>
    Private Sub nudRampDown_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudRampDown.KeyDown
        If booAllowUserToEnterParameterValues = False Then
            e.SuppressKeyPress = True
        Else
            RestartUpdateDelayTimer()
        End If
    End Sub


    ''' <summary>
    ''' An emptied text box is refilled from Value when focus leaves.
    ''' </summary>
    Private Sub nudRampDown_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRampDown.Leave
        If String.IsNullOrEmpty(nudRampDown.Text) Then
            nudRampDown.Text = nudRampDown.Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' Without level 2 permission, focus is moved away so the control cannot be edited with the
    ''' mouse.
    ''' </summary>
    Private Sub nudRampDown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nudRampDown.MouseDown
        If NoPermisionAtThisAccessLevel(2, Me) Then
            picOutputDisplay.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The ramp down demand is the display value times the scale factor, written to both parameter
    ''' set copies.
    ''' </summary>
    Private Sub nudRampDown_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudRampDown.ValueChanged

        'Channel 1 -----------------------------------------------------------------------------------------
        clsParameterSetData(bytEditingParameterSetNumber).clsRampDownTime.objDemand = CDec(nudRampDown.Value * clsParameterLimits.clsRampDownTime.lonScaleFactor)
        ' The server connection's copy is given the same demand that was just stored locally.
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsRampDownTime.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsRampDownTime.objDemand

        lblEditingSet.Focus()
        RestartUpdateDelayTimer()

    End Sub

    ''' <summary>
    ''' The refresh obeys the same three guards as the other numeric controls, and the step and two
    ''' decimal places are set on every call.
    ''' </summary>
    Private Sub UpdateRampDownDisplay()

        If Not tmrUpdateDelay.Enabled And Not booChangingOutputMode And Not nudRampDown.Focused Then 'Do not update the control until the Timer call back makes it permissable.

            DoRampDownDisplayUpdate()

        End If
        nudRampDown.DecimalPlaces = 2

        ' Items 0, 1 and 2 give steps of 0.01, 0.1 and 1.
        nudRampDown.Increment = CDec((intRampDownMultiplier) / 100)
    End Sub

    ''' <summary>
    ''' Reloads the ramp down limits and value using the same zero handling as
    ''' DoRampUpDisplayUpdate.
    ''' </summary>
    Private Sub DoRampDownDisplayUpdate()

        'Set the Maximum as defined in <DefaultParameterSettings.xml>

        nudRampDown.Maximum = CDec(clsParameterLimits.clsRampDownTime.sinScaledMaxVal)
        nudRampDown.Minimum = CDec(clsParameterLimits.clsRampDownTime.sinScaledMinVal)

        If clsParameterSetData(bytEditingParameterSetNumber).clsRampDownTime.objActual = 0 Then
            'The Current Ramp Down is 0 OR The Expected Laser Spec has not been read yet so fake the desplayed Ramp Down to 0 as well.
            nudRampDown.Minimum = 0
            ' Lowering Minimum first lets a zero actual value be shown even when the limit minimum
            ' is higher.
            nudRampDown.Value = 0
        Else
            nudRampDown.Value = CDec(clsParameterSetData(bytEditingParameterSetNumber).clsRampDownTime.objActual / clsParameterLimits.clsRampDownTime.lonScaleFactor)
        End If

    End Sub

    ''' <summary>
    ''' Only the multiplier and label change here. The step is applied by the next call to
    ''' UpdateRampDownDisplay.
    ''' </summary>
    Private Sub cMenuRampDownMultiplier_Clicked(ByVal sender As Object, ByVal e As EventArgs)

        Dim mnuSelectedMenuItem As MenuItem
        Dim mnuIndividualMenuItem As MenuItem

        mnuSelectedMenuItem = CType(sender, MenuItem)

        For Each mnuIndividualMenuItem In cMenuRampDownMultiplier.MenuItems
            If mnuIndividualMenuItem IsNot mnuSelectedMenuItem Then
                mnuIndividualMenuItem.Checked = False
            End If
        Next
        mnuSelectedMenuItem.Checked = True

        intRampDownMultiplier = 10 ^ sender.Index

        labRampDownMultiplier.Text = "x" & (intRampDownMultiplier / 100.0).ToString

        picOutputDisplay.Focus()
    End Sub

#End Region

#Region "Output Mode"


    ''' <summary>
    ''' Entering the combo restarts the update delay, so a refresh does not change the selection
    ''' while the user is choosing.
    ''' </summary>
    Private Sub cboOutputMode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOutputMode.GotFocus
        RestartUpdateDelayTimer()
    End Sub


    ''' <summary>
    ''' Without level 2 permission, focus is moved away before the list can be used.
    ''' </summary>
    Private Sub cboOutputMode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboOutputMode.MouseDown
        If NoPermisionAtThisAccessLevel(2, Me) Then
            picOutputDisplay.Focus()
        End If
    End Sub

    Private Sub cboOutputMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOutputMode.SelectedIndexChanged

        'Do not use this event to cascade a change in a control. You cannot control the order that events are
        'fired in. The actual output mode change is done by tmrChangeOutputMode.

        'Only set this flag if the form has been fully loaded
        If booFormLoaded And Not booLocallyLoadingParameterSet Then

            ' While this flag is set, every Update...Display method here skips its refresh until
            ' the flag is cleared again.
            booChangingOutputMode = True                             'Added to help handle update time delay.
            ' The timer performs the mode change later, so the change does not depend on the order
            ' in which events fire.
            tmrChangeOutputMode.Enabled = True

        End If


    End Sub

    ''' <summary>
    ''' The focus guard is not needed here, because DoOutputModeDisplayUpdate itself skips the
    ''' update while the list is open.
    ''' </summary>
    Private Sub UpdateOutputModeDisplay()

        If Not tmrUpdateDelay.Enabled And Not booChangingOutputMode Then 'Do not update the control until the Timer call back makes it permissable.

            DoOutputModeDisplayUpdate()

        End If

    End Sub

    ''' <summary>
    ''' Maps the actual shape library ID to eLaserOutputMode, a combo index and the base demand
    ''' label text.
    ''' </summary>
    Private Sub DoOutputModeDisplayUpdate()
        Dim intShapeLibSel As Integer

        ' Leaves the selection alone while the drop-down is open.
        If Not cboOutputMode.DroppedDown Then
            intShapeLibSel = CInt(clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.objActual)
            ' The converted value is used only for the Sine and user-defined combo indices; the
            ' Select tests the raw ID.
            intShapeLibSel = GetOutputShapeFromclsShapeLibraryID(intShapeLibSel)

            Select Case (clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.objActual)
                Case OutputMode.CW
                    eLaserOutputMode = OutputMode.CW
                    cboOutputMode.SelectedIndex = 0
                    labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_Mean_Output____
                Case OutputMode.Fiber_Pierce
                    eLaserOutputMode = OutputMode.Fiber_Pierce
                    ' Fiber pierce is the only mode that uses the Base Demand label; CW, single
                    ' sector pulse, sine and the user-defined shapes all show Mean Output.
                    cboOutputMode.SelectedIndex = 2
                    labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_Base_Demand____
                Case OutputMode.Single_Sector_Pulse
                    eLaserOutputMode = OutputMode.Single_Sector_Pulse
                    cboOutputMode.SelectedIndex = 1
                    labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_Mean_Output____
                Case OutputMode.Sine
                    eLaserOutputMode = OutputMode.Sine
                    cboOutputMode.SelectedIndex = intShapeLibSel
                    labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_Mean_Output____
                Case OutputMode.User_Defined_1 To OutputMode.User_Defined_50
                    ' When library shapes are not supported, a user-defined ID changes nothing, so
                    ' the previous mode and selection remain.
                    If clsLaserSpec.booLibraryShapesSupported Then
                        eLaserOutputMode = CType(CInt(clsParameterSetData(bytEditingParameterSetNumber).clsShapeLibraryID.objActual), OutputMode)
                        ' The combo index is the converted shape value minus 6.
                        cboOutputMode.SelectedIndex = intShapeLibSel - 6
                        labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_Mean_Output____
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Restarts the update delay when the combo gets focus, so the trigger mode selection is not
    ''' refreshed while the user picks.
    ''' </summary>
    Private Sub cboTriggerMode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTriggerMode.GotFocus
        RestartUpdateDelayTimer()
    End Sub

    ''' <summary>
    ''' Without level 2 permission, focus is moved away before the list can be used.
    ''' </summary>
    Private Sub cboTriggerMode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboTriggerMode.MouseDown
        If NoPermisionAtThisAccessLevel(2, Me) Then
            picOutputDisplay.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Each index sets two flags, each stored locally and on the server connection: None disables
    ''' both, Normal enables both, and DivThenTrig enables triggering with the mode flag disabled.
    ''' </summary>
    Private Sub cboTriggerMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTriggerMode.SelectedIndexChanged

        Select Case cboTriggerMode.SelectedIndex
            Case 0 'None
                clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.objDemand = FeatureStatus.Disabled
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.objDemand

                clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerMode.objDemand = FeatureStatus.Disabled
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerMode.objDemand

            Case 1 'Normal
                clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.objDemand = FeatureStatus.Enabled
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.objDemand

                clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerMode.objDemand = FeatureStatus.Enabled
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerMode.objDemand

            Case 2 'DivThenTrig
                clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.objDemand = FeatureStatus.Enabled
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.objDemand

                clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerMode.objDemand = FeatureStatus.Disabled
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerMode.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerMode.objDemand

        End Select

        ' Restarts the update delay, and the set's timing data is then marked as changed, as in
        ' nudWidth_ValueChanged.
        RestartUpdateDelayTimer()
        intThisParameterSetNumberTimingDataHasChanged = bytEditingParameterSetNumber
    End Sub

    ''' <summary>
    ''' Any exception raised by the refresh is ignored here.
    ''' </summary>
    Private Sub UpdateTriggerModeDisplay()

        Try

            If Not tmrUpdateDelay.Enabled And Not booChangingOutputMode Then 'Do not update the control until the Timer call back makes it permissable.

                DoTriggerModeDisplayUpdate()

            End If

        Catch ex As Exception
            'Ignore this error
        End Try
    End Sub

    ''' <summary>
    ''' Reverses the mapping in cboTriggerMode_SelectedIndexChanged. When triggering is enabled but
    ''' the mode flag is not, index 2 is chosen only if the combo has more than two entries;
    ''' otherwise the selection is left unchanged.
    ''' </summary>
    Private Sub DoTriggerModeDisplayUpdate()

        Try
            If Not cboTriggerMode.DroppedDown Then
                'The combo allows selection of 0=None, 1=Normal, 2=DivThenTrig.
                If (clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerEnabled.objActual = FeatureStatus.Enabled) Then
                    If clsParameterSetData(bytEditingParameterSetNumber).clsExternalTriggerMode.objActual = FeatureStatus.Enabled Then
                        cboTriggerMode.SelectedIndex = 1
                    Else
                        'The third entry does not exist on every device.
                        If cboTriggerMode.Items.Count > 2 Then cboTriggerMode.SelectedIndex = 2
                    End If
                Else
                    cboTriggerMode.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            'IndexOutOfRange error may occur on devices without the third entry
        End Try


    End Sub
#End Region

#End Region

End Class
