#Region "Imports"
Imports System.Runtime.Remoting

Imports FiberView.modAppDefs
Imports FiberView.modLaserDefs
Imports FiberView.modFunctions
Imports FiberView.modCalibration
Imports FiberView.modSubroutines
Imports FiberView.modNDDB
Imports FiberView.modFilter

Imports MACTrackBarLib

Imports System.IO.Ports
#End Region

Partial Public Class frmOldParameterEditor
    Inherits System.Windows.Forms.Form

#Region "Ramp Down"

    ''' <summary>
    ''' Shows the ramp down time of the active set. It skips while the user is typing in the box or
    ''' the update delay timer runs, so a user edit is not overwritten.
    ''' </summary>
    Private Sub UpdateRampDownDisplay()

        'Only change the display if the update delay timer has elapsed and the user is not editing.
        If Not tmrUpdateDelay.Enabled And Not nudRampDown.Focused Then

            'Set limits from the parameter limits.
            nudRampDown.Maximum = clsParameterLimits.clsRampDownTime.sinScaledMaxVal
            nudRampDown.Minimum = clsParameterLimits.clsRampDownTime.sinScaledMinVal

            'Step size from the selected multiplier.
            nudRampDown.Increment = intRampDownMultiplier / 100

            'Ramp down off?
            If clsParameterSetData(clsActiveSet.objActual).clsRampDownTime.objActual = 0 Then
                nudRampDown.Minimum = 0
                nudRampDown.Value = 0
            Else
                ' The stored value is scaled, e.g. 250 with a scale factor of 100 shows 2.5. The
                ' result must lie within the limits set above or the assignment throws.
                nudRampDown.Value = clsParameterSetData(clsActiveSet.objActual).clsRampDownTime.objActual / clsParameterLimits.clsRampDownTime.lonScaleFactor
            End If

            ' Two decimal places show the smallest step of 0.01 (multiplier 1 divided by 100).
            nudRampDown.DecimalPlaces = 2

        End If

    End Sub

#End Region

#Region "Menu Item Clicked Subroutines"

    ''' <summary>
    ''' The multiplier is 10 to the power of the item's position in the menu. Positions 0, 1 and 2
    ''' give steps of 0.01, 0.1 and 1, and labels x0.01, x0.1 and x1.
    ''' </summary>
    Private Sub cMenuRampDownMultiplier_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Set rampdown multiplier x10,x100,x1000 etc

        Dim proItem As MenuItem = CType(sender, MenuItem)   'sender is the item that was clicked.
        Dim cItem As MenuItem

        'Make sure no other items are checked.
        For Each cItem In cMenuRampDownMultiplier.MenuItems
            ' Unchecks every other item so the menu behaves as a single choice.
            If cItem IsNot proItem Then cItem.Checked = False
        Next

        'Check this item.
        proItem.Checked = True

        'Set display format from clicked item.
        intRampDownMultiplier = 10 ^ sender.Index

        'Display new multiplier value.
        labRampDownMultiplier.Text = "x" & (intRampDownMultiplier / 100).ToString

        'Jump back to image display
        picOutputDisplay.Focus()


    End Sub
#End Region

#Region "Output Mode"


    ''' <summary>
    ''' The combo box is refreshed from the laser while the delay timer is idle. Restarting the
    ''' timer on focus stops a refresh from replacing a keyboard selection in progress. The GotFocus
    ''' handlers for trigger and closed loop mode work the same way.
    ''' </summary>
    Private Sub cboOutputMode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOutputMode.GotFocus
        'Keyboard defeats .changed event.

        'Reset trigger timer
        RestartUpdateDelayTimer()

    End Sub
    ''' <summary>
    ''' A user below access level 2 has focus moved to the picture display before returning.
    ''' </summary>
    Private Sub cboOutputMode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboOutputMode.MouseDown
        'mouse click to open droplist defeats .changed event.

        'Access check : (OEMs, Service Engineers, Production Engineers) 
        If NoPermisionAtThisAccessLevel(2, Me) Then picOutputDisplay.Focus() : Exit Sub

        'Has to be here as the list is opened 

    End Sub


    ''' <summary>
    ''' This also fires when UpdateOutputModeDisplay sets SelectedIndex in code. Each change resends
    ''' the fibre pierce demand, redraws the graph and rebuilds the trigger list. Indexes 0, 1 and 2
    ''' must stay CW, single shot and fibre pierce, matching UpdateOutputModeDisplay.
    ''' </summary>
    Private Sub cboOutputMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOutputMode.SelectedIndexChanged

        Select Case cboOutputMode.SelectedIndex
            Case 0
                'CW
                eLaserOutputMode = OutputMode.CW

                'Set Fibre Pierce to off.
                clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objDemand = FLCONST2.LaserConstants.FeatureStatus.Disabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.varDemand = clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objDemand

                'Set label
                labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labBaseDemand_T_Mean_Output____

                'Set max demand level
                sinMaximumDemandLevel = sinMaxMeanDemandPercentage

                'Not for default parameter set as parameters don't load.
                If booFormLoaded And Not booLoadingParameterSet And clsActiveSet.objActual <> 0 Then
                    ' Defaults are written only for a user change on a loaded form, never while a
                    ' set is loading or for set 0. This keeps stored values from being
                    ' overwritten. Zero width and frequency match the CW test in
                    ' UpdateOutputModeDisplay.
                    nudMeanDemand.Value = 20
                    nudPeakDemand.Value = 0
                    nudWidth.Value = 0
                    nudFrequency.Value = 0
                End If

                'Disable unused controls that are set to zero.
                nudFrequency.Enabled = False
                labFrequencyMultiplier.Enabled = False
                nudWidth.Enabled = False
                labWidthMultiplier.Enabled = False
                nudPeakDemand.Enabled = False

                ' Only mean demand stays editable in CW. Peak, width and frequency stay at zero.
                labMeanDemandMultiplier.Enabled = True
                nudMeanDemand.Enabled = True
                labPeakDemandMultiplier.Enabled = False


            ' Fibre pierce is sent as Disabled, so with nonzero modulation UpdateOutputModeDisplay
            ' reads this set back as single shot.
            Case 1
                'Single Shot
                eLaserOutputMode = OutputMode.Single_Sector_Pulse

                'Set Fibre Pierce to off.
                clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objDemand = FLCONST2.LaserConstants.FeatureStatus.Disabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.varDemand = clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objDemand

                'Set label
                labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_Mean_Output____

                'Set max demand level
                sinMaximumDemandLevel = sinMaxMeanDemandPercentage

                'Set base demand to zero as not usefull for this output mode.
                If booFormLoaded And Not booLoadingParameterSet And clsActiveSet.objActual <> 0 Then
                    nudMeanDemand.Value = 0
                    nudPeakDemand.Value = 20
                    nudWidth.Value = 20
                    nudFrequency.Value = 5
                End If

                'Enable unused controls that are set to zero.
                nudFrequency.Enabled = True
                labFrequencyMultiplier.Enabled = True
                nudWidth.Enabled = True
                labWidthMultiplier.Enabled = True

                labMeanDemandMultiplier.Enabled = False
                nudMeanDemand.Enabled = False

                nudPeakDemand.Enabled = True
                labPeakDemandMultiplier.Enabled = True

            ' The peak maximum is set before the peak value below, so the new value always fits
            ' within it. Cases 0 and 1 do not set nudPeakDemand.Maximum.
            Case 2
                'Fibre Pierce
                eLaserOutputMode = OutputMode.Fiber_Pierce

                'Set Fibre Pierce to on.
                clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objDemand = FLCONST2.LaserConstants.FeatureStatus.Enabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.varDemand = clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objDemand


                'Set label
                labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labBaseDemand_T_Base_Demand____

                'Set max demand level
                sinMaximumDemandLevel = sinMaxMeanDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor

                'Set max peak demand level
                nudPeakDemand.Maximum = sinMaxPeakDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor

                'New base demand when enabling Fibre Pierce so set to 70 for convenience.
                If booFormLoaded And Not booLoadingParameterSet And clsActiveSet.objActual <> 0 Then
                    nudMeanDemand.Value = 70
                    'Set peak < max
                    If cDefaultFiberPiercePeak <= sinMaxPeakDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor Then
                        nudPeakDemand.Value = 140
                    Else
                        ' Clamps the default peak to the scaled limit. For example, a 100% peak
                        ' limit with a scale factor of 1.2 gives 120.
                        nudPeakDemand.Value = sinMaxPeakDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor
                    End If
                    nudWidth.Value = 10
                    nudFrequency.Value = 10
                End If

                'Enable unused controls that are set to zero.
                nudFrequency.Enabled = True
                labFrequencyMultiplier.Enabled = True

                'Disable used for Fibre pierce controls
                nudWidth.Enabled = False
                labWidthMultiplier.Enabled = False

                labMeanDemandMultiplier.Enabled = True
                nudMeanDemand.Enabled = True

                nudPeakDemand.Enabled = True
                labPeakDemandMultiplier.Enabled = True


        End Select

        'Check for redlining
        If (nudMeanDemand.Value > 100 Or nudPeakDemand.Value > 100) And eLaserOutputMode <> OutputMode.Fiber_Pierce Then
            ' Mean or peak above 100% counts as redlining except in fibre pierce, whose limits are
            ' scaled by sinFibrePierceScaleFactor. The flag only changes how the graph is drawn.
            booRedLining = True
        Else
            booRedLining = False
        End If

        'Call the subroutine that draws the graph image
        DrawExpectedLaserOutputGraphDisplay(Me, _
                                            picOutputDisplay, _
                                            intYAxisGraphScaleFactor, _
                                            eLaserOutputMode, _
                                            clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objDemand / clsParameterLimits.clsModulationWidth.lonScaleFactor, _
                                            clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor, _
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
                                            eEPCMode.cEPCOff, _
                                            0)

        'Trigger mode setup
        SetUpTriggerModeDisplay()

        'Reset trigger timer
        RestartUpdateDelayTimer()

    End Sub

    ''' <summary>
    ''' Reads actual values back from the laser and selects the matching output mode. Setting
    ''' SelectedIndex to a new value raises cboOutputMode_SelectedIndexChanged, which sends demands
    ''' again.
    ''' </summary>
    Private Sub UpdateOutputModeDisplay()

        'Access check 
        'All (OEM, Service Engineer, Production Engineers, Operators

        'Only change the display if the update delay timer has elapsed.
        If tmrUpdateDelay.Enabled Then Exit Sub

        'Only change display if NOT dropped down and we are off an event so we don't
        'trigger our own code. (deactivates items when dropped down)
        If cboOutputMode.DroppedDown Then Exit Sub

        'Is output CW?
        If clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objActual = 0 And clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objActual = 0 Then
            ' CW is tested first, so zero frequency and zero width mean CW whatever the fibre
            ' pierce status.
            eLaserOutputMode = OutputMode.CW
            cboOutputMode.SelectedIndex = 0
            Exit Sub
        End If

        'Is output Fibre Pierce?
        If clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objActual = FLCONST2.LaserConstants.FeatureStatus.Enabled Then
            eLaserOutputMode = OutputMode.Fiber_Pierce
            cboOutputMode.SelectedIndex = 2
            Exit Sub
        End If

        'Is output Single shot?
        If clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objActual = FLCONST2.LaserConstants.FeatureStatus.Disabled Then
            ' Reached only with nonzero modulation. If the fibre pierce status is neither Enabled
            ' nor Disabled, the selection is left as it is.
            eLaserOutputMode = OutputMode.Single_Sector_Pulse
            cboOutputMode.SelectedIndex = 1
            Exit Sub
        End If

    End Sub

#End Region

#Region "Trigger Mode"

    Private Sub cboTriggerMode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTriggerMode.GotFocus
        'Keyboard defeats .changed event.

        'Reset trigger timer
        RestartUpdateDelayTimer()

    End Sub

    Private Sub cboTriggerMode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboTriggerMode.MouseDown
        'mouse click to open droplist defeats .changed event.

        'Access check : (OEMs, Service Engineers, Production Engineers) 
        If NoPermisionAtThisAccessLevel(2, Me) Then picOutputDisplay.Focus() : Exit Sub

        'Has to be here as the list is opened 

    End Sub

    Private Sub cboTriggerMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTriggerMode.SelectedIndexChanged
        ' External trigger enabled selects external triggering, and ExternalTriggerMode picks
        ' gated when Enabled or edge when Disabled. Internal sends both as Disabled.
        Select Case cboTriggerMode.SelectedIndex
            Case 0

                'Set Internal trigger mode
                clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objDemand = FLCONST2.LaserConstants.FeatureStatus.Disabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objDemand
                'Set Internal trigger mode
                clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.Disabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.objDemand

            Case 1
                'Set  External Gated trigger mode ON
                clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objDemand = FLCONST2.LaserConstants.FeatureStatus.Enabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objDemand
                'Set  External Gated trigger mode ON
                clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.Enabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.objDemand

            Case 2
                'Set  External Edge trigger mode
                clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objDemand = FLCONST2.LaserConstants.FeatureStatus.Enabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objDemand
                'Set  External Edge trigger mode 
                clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.Disabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.objDemand

        End Select

        'Reset trigger timer
        RestartUpdateDelayTimer()

    End Sub

    ''' <summary>
    ''' Index 2 is set only when external trigger is on and the mode is not gated. It relies on the
    ''' list holding three items, which is only the single shot list.
    ''' </summary>
    Private Sub UpdateTriggerModeDisplay()

        'Access check 
        'All (OEM, Service Engineer, Production Engineers, Operators

        'Only change the display if the update delay timer has elapsed.
        If tmrUpdateDelay.Enabled Then Exit Sub

        'Only change display if NOT dropped down and we are off an event so we don't
        'trigger our own code. (deactivates items when dropped down)
        If cboTriggerMode.DroppedDown Then Exit Sub

        'External Trigger mode ON ?
        If clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objActual = FLCONST2.LaserConstants.FeatureStatus.Enabled Then
            'Gated ?
            If clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.objActual = FLCONST2.LaserConstants.FeatureStatus.Enabled Then cboTriggerMode.SelectedIndex = 1 : Exit Sub
            'Edge ?
            cboTriggerMode.SelectedIndex = 2 : Exit Sub
        End If

        'Internal
        cboTriggerMode.SelectedIndex = 0

    End Sub

    Private Sub SetUpTriggerModeDisplay()
        'Calls form & dropdown resize when trigger modes change
        cboTriggerMode.Items.Clear()

        Select Case cboOutputMode.SelectedIndex
            Case 0, 2
                ' CW and fibre pierce offer only Internal and External Gated. With two items,
                ' index 2 is out of range, so only single shot can show External Edge.
                cboTriggerMode.Items.Insert(0, My.Resources.FiberViewResource.rs_frmOldParameterEditor_Internal)                '0 Active set no
                cboTriggerMode.Items.Insert(1, My.Resources.FiberViewResource.rs_frmOldParameterEditor_External_Gated)          '1 Active set yes

                'Are we in edge trigger mode?
                If clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objActual = FLCONST2.LaserConstants.FeatureStatus.Enabled Then
                    If clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.objActual = FLCONST2.LaserConstants.FeatureStatus.Disabled Then
                        ' Edge is not offered in this output mode, so a set in edge mode is sent
                        ' an external-trigger-off demand. The display below still reads objActual,
                        ' not this demand.
                        clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objDemand = FLCONST2.LaserConstants.FeatureStatus.Disabled
                        frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objDemand
                        ' The Update...Display routines skip while tmrUpdateDelay is enabled.
                        ' Restarting it stops them redrawing from stale actual values before the
                        ' laser has taken the new demand.
                        RestartUpdateDelayTimer()
                    End If
                End If

                'Are we in internal mode?
                If clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objActual = FLCONST2.LaserConstants.FeatureStatus.Disabled Then
                    ' Items were just cleared, so there is no selection and this always raises
                    ' cboTriggerMode_SelectedIndexChanged. That handler sends the trigger demands
                    ' for the chosen index.
                    cboTriggerMode.SelectedIndex = 0 'if so set display to 0 (internal)
                Else
                    cboTriggerMode.SelectedIndex = 1 'if not set display to 1 (External Gated)
                End If

            Case 1
                'Changed from 2 to 3 on 11 07 2011
                cboTriggerMode.Items.Insert(0, My.Resources.FiberViewResource.rs_frmOldParameterEditor_Internal)                '0 Active set no
                cboTriggerMode.Items.Insert(1, My.Resources.FiberViewResource.rs_frmOldParameterEditor_External_Gated)          '1 Active set yes
                cboTriggerMode.Items.Insert(2, My.Resources.FiberViewResource.rs_frmOldParameterEditor_External_Edge)           '2 Active set yes

                'Are we in internal mode?
                If clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objActual = FLCONST2.LaserConstants.FeatureStatus.Disabled Then
                    ' Items were just cleared, so setting the index always raises
                    ' cboTriggerMode_SelectedIndexChanged. That handler resends the demands for
                    ' the index chosen here.
                    cboTriggerMode.SelectedIndex = 0 'if so set display to 0 (internal)
                    Exit Sub

                End If

                'Are we in edge trigger mode?
                If clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.objActual = FLCONST2.LaserConstants.FeatureStatus.Disabled Then
                    cboTriggerMode.SelectedIndex = 2 'if so set display to 2 (External Edge)
                    Exit Sub
                End If

                cboTriggerMode.SelectedIndex = 1 'if not set display to 1 (External Gated)


        End Select

    End Sub

#End Region

#Region "Closed loop mode"

    Private Sub cboClosedLoopMode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboClosedLoopMode.GotFocus
        'Keyboard defeats .changed event.

        'Reset trigger timer
        RestartUpdateDelayTimer()

    End Sub
    Private Sub cboClosedLoopMode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboClosedLoopMode.MouseDown
        'mouse click to open droplist defeats .changed event.

        'Access check : (OEMs, Service Engineers, Production Engineers) 
        If NoPermisionAtThisAccessLevel(2, Me) Then picOutputDisplay.Focus() : Exit Sub

        'Has to be here as the list is opened 

    End Sub

    Private Sub cboClosedLoopMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboClosedLoopMode.SelectedIndexChanged
        ' 0 turns both vari modes off, 1 turns only external vari on, and 2 turns both on.
        Select Case cboClosedLoopMode.SelectedIndex
            Case 0

                'Set External vari off
                clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.Disabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.objDemand
                'Set Vari off
                clsParameterSetData(clsActiveSet.objActual).clsVariMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.Disabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsVariMode.varDemand = clsParameterSetData(clsActiveSet.objActual).clsVariMode.objDemand

            Case 1
                'Set  External vari ON
                clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.Enabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.objDemand
                'Set Vari off
                clsParameterSetData(clsActiveSet.objActual).clsVariMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.Disabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsVariMode.varDemand = clsParameterSetData(clsActiveSet.objActual).clsVariMode.objDemand

            Case 2
                'Set  External vari ON
                clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.Enabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.objDemand
                'Set Vari ON
                clsParameterSetData(clsActiveSet.objActual).clsVariMode.objDemand = FLCONST2.LaserConstants.FeatureStatus.Enabled
                'Send parameter
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsVariMode.varDemand = clsParameterSetData(clsActiveSet.objActual).clsVariMode.objDemand
        End Select
        'Reset trigger timer
        RestartUpdateDelayTimer()

    End Sub

#End Region


End Class
