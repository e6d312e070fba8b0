#Region "Imports"

Imports System.Drawing.Drawing2D

Imports FiberView.FiberViewClassLib.Libraries
Imports FiberView.FLCONST2
Imports FiberView.PRIRIVIK

#End Region

Partial Public Class frmParameterEditor
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Dividing by this constant multiplies by 1000.
    ''' </summary>
    Const cHertzToKiloHertz As Double = 0.001

#End Region

#Region "Product Name textbox events"

    Private Sub txtProductNameVal_Validated(sender As Object, e As EventArgs) Handles txtProductNameVal.Validated
        ' Save the update
        If Not booLocallyLoadingParameterSet Then
            ' The actual name is set to the demand locally, so it does not wait for a read-back
            ' before the server copy is updated.
            clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objDemand = txtProductNameVal.Text
            clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objActual = clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objDemand
            frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsSaveName.objDemand
        End If
    End Sub

#End Region

#Region "Parameter set number numeric up/down events"

    Private Sub nudParameterSetNumber_KeyDown(sender As Object, e As KeyEventArgs) Handles nudParameterSetNumber.KeyDown
    End Sub


    Private Sub nudParameterSetNumber_Leave(sender As Object, e As EventArgs) Handles nudParameterSetNumber.Leave
        ' Check if blank and if so, re-insert last valid value
        If String.IsNullOrEmpty(nudParameterSetNumber.Text) Then
            ' A cleared text box is refilled from Value, so the control never shows a blank value.
            nudParameterSetNumber.Text = nudParameterSetNumber.Value.ToString
        End If
    End Sub


    ''' <summary>
    ''' When the access check fails, focus is moved to the picture box so this control does not keep
    ''' it.
    ''' </summary>
    Private Sub nudParameterSetNumber_MouseDown(sender As Object, e As MouseEventArgs) Handles nudParameterSetNumber.MouseDown
        ' Check current user level and if not sufficient access level then display a warning message
        If (NoPermisionAtThisAccessLevel(2, Me) = True) Then picOutputDisplay.Focus()
    End Sub


    ''' <summary>
    ''' The pending read for the set being left is cancelled unless that set is the active set,
    ''' whose reads are kept.
    ''' </summary>
    Private Sub nudParameterSetNumber_ValueChanged(sender As Object, e As EventArgs) Handles nudParameterSetNumber.ValueChanged
        ' Cease any current displays and change working set
        If nudParameterSetNumber.Value <> bytEditingParameterSetNumber Then
            ' Cancel any scheduled read set data tasks for the current editing set
            If bytEditingParameterSetNumber <> clsActiveSet.objActual Then frmStart.DeleteSchedulerTask("ReadParameterSet," & bytEditingParameterSetNumber.ToString)
        End If

        ' This must come after the scheduler task is deleted, because that call needs the number
        ' of the set being left.
        bytEditingParameterSetNumber = nudParameterSetNumber.Value
        ' The selector stays disabled and the loading flag stays set until tmrLoadParameterSet has
        ' run. While the flag is set, the name is not saved, the set number display is not
        ' refreshed, and the mean/peak cross-limits are skipped.
        nudParameterSetNumber.Enabled = False
        booLocallyLoadingParameterSet = True
        tmrUpdateDisplay.Enabled = False
        tmrLoadParameterSet.Enabled = True

        ' Clear demand text box for product name
        txtProductNameVal.Text = ""
    End Sub

    ''' <summary>
    ''' A set-number refresh is skipped while an edit delay is running, during an output mode
    ''' change, while the user has focus on the control, or while a set is loading. Otherwise a
    ''' refresh could overwrite a value the user is entering.
    ''' </summary>
    Private Sub UpdateParameterSetNumberDisplay()
        ' Update the current set number control (only when the set has changed programmatically i.e. not by the user)
        If tmrUpdateDelay.Enabled = False And _
        booChangingOutputMode = False And _
        nudParameterSetNumber.Focused = False And _
        booLocallyLoadingParameterSet = False Then
            ' Update value and ranges of parameters
            DoParameterSetNumberDisplayUpdate()
        End If
    End Sub

    Private Sub DoParameterSetNumberDisplayUpdate()
        ' Update the current set number control
        nudParameterSetNumber.Maximum = 50
        nudParameterSetNumber.Minimum = 1
        nudParameterSetNumber.Increment = 1
        nudParameterSetNumber.DecimalPlaces = 0
        ' Setting Value outside Minimum..Maximum throws, so the range is set first and
        ' bytEditingParameterSetNumber must already be 1 to 50. A changed Value also raises
        ' nudParameterSetNumber_ValueChanged, which starts a reload of that set.
        nudParameterSetNumber.Value = bytEditingParameterSetNumber
    End Sub

#End Region

#Region "Mean demand numeric up/down events"

    Private Sub nudMeanDemand_KeyDown(sender As Object, e As KeyEventArgs) Handles nudMeanDemand.KeyDown
        ' Check if any value can be typed in the text box from the keyboard
        If booAllowUserToEnterParameterValues = False Then
            ' Suppress the pressed key
            e.SuppressKeyPress = True
            ' Suppressed keys leave the delay timer alone, so a blocked keystroke does not hold
            ' off display refreshes.
            Exit Sub
        End If

        ' Each keystroke keeps tmrUpdateDelay running, which holds off the display refresh that
        ' would otherwise overwrite the typed text.
        RestartUpdateDelayTimer()
    End Sub


    Private Sub nudMeanDemand_Leave(sender As Object, e As EventArgs) Handles nudMeanDemand.Leave
        ' Check if blank and if so, re-insert last valid value
        If String.IsNullOrEmpty(nudMeanDemand.Text) Then
            nudMeanDemand.Text = nudMeanDemand.Value.ToString
        End If
    End Sub


    Private Sub nudMeanDemand_MouseDown(sender As Object, e As MouseEventArgs) Handles nudMeanDemand.MouseDown
        ' Check current user level and if not sufficient access level then display a warning message
        If (NoPermisionAtThisAccessLevel(2, Me) = True) Then picOutputDisplay.Focus()
    End Sub


    Private Sub nudMeanDemand_ValueChanged(sender As Object, e As EventArgs) Handles nudMeanDemand.ValueChanged
        ' Update the local parameter data and local server
        If Not booLocallyLoadingParameterSet Then
            ' Ensure that the mean cannot exceed the peak value
            Select Case eLaserOutputMode
                ' The "A To B" range follows the enum's underlying values, so inserting an
                ' OutputMode member between those two adds it to this case without any edit here.
                Case OutputMode.CW, OutputMode.Single_Sector_Pulse, OutputMode.Pulse_Train_with_Intra_Pulse_Attenuation To OutputMode.Pulse_Train_with_Profile_5_Intra_Pulse_Attenuation
                    ' Do nothing

                Case OutputMode.Fiber_Pierce
                    If nudMeanDemand.Value > nudPeakDemand.Value Then
                        ' Lowering Maximum below the current Value makes the control pull Value
                        ' down to it and raise ValueChanged again from inside this handler. On
                        ' that inner pass mean equals peak, so it does not clamp a second time.
                        nudMeanDemand.Maximum = nudPeakDemand.Value
                        nudMeanDemand.Minimum = 0
                        nudMeanDemand.Value = nudPeakDemand.Value
                    End If

                Case OutputMode.Sine
                    ' Raising the peak Minimum above the peak Value lifts the peak and fires
                    ' nudPeakDemand_ValueChanged, which sets the mean Minimum to half the peak.
                    ' Together they keep peak/2 <= mean <= peak, e.g. mean 40 gives a peak floor
                    ' of 40, and peak 60 gives a mean floor of 30.
                    nudPeakDemand.Minimum = nudMeanDemand.Value
            End Select
        End If

        If clsLaserSpec.booPowerInPercentage Then
            ' Percentage power demands to be displayed
            clsParameterSetData(bytEditingParameterSetNumber).clsMeanCurrentDemand.objDemand = nudMeanDemand.Value
            ' Percentage mode stores and sends the displayed value unchanged.
            frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsMeanCurrentDemand.varDemand = nudMeanDemand.Value
        Else
            ' Actual current demands to be displayed
            clsParameterSetData(bytEditingParameterSetNumber).clsMeanCurrentDemand.objDemand = ConvertPercentagePowerDemandToMeanCurrent(nudMeanDemand.Value, sinMaxMeanDemandPercentage, clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept)
            frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsMeanCurrentDemand.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsMeanCurrentDemand.objDemand
        End If

        ' Check if the selected level causes the laser to redline
        booRedLining = False
        ' The same redline rules appear in all three ValueChanged handlers and must be kept alike.
        ' CW checks the mean, pulse modes check the peak, Sine checks both, and Fiber_Pierce never
        ' redlines. The limit is 100 percent.
        Select Case eLaserOutputMode
            Case OutputMode.CW
                If nudMeanDemand.Value > 100 Then
                    booRedLining = True
                End If

            Case OutputMode.Single_Sector_Pulse, OutputMode.Pulse_Train_with_Intra_Pulse_Attenuation To OutputMode.Pulse_Train_with_Profile_5_Intra_Pulse_Attenuation
                If nudPeakDemand.Value > 100 Then
                    booRedLining = True
                End If

            Case OutputMode.Sine
                If nudMeanDemand.Value > 100 Or nudPeakDemand.Value > 100 Then
                    booRedLining = True
                End If

            Case OutputMode.Fiber_Pierce
                ' Don't redline
        End Select

        ' Draw the expected output on the graph
        DrawExpectedLaserOutputGraphDisplay(Me, picOutputDisplay, intYAxisGraphScaleFactor, eLaserOutputMode, _
        nudWidth.Value / clsParameterLimits.clsModulationWidth.lonScaleFactor, nudFrequency.Value * 10 * _
        clsParameterLimits.clsModulationFrequency.lonScaleFactor, nudMeanDemand.Value, nudPeakDemand.Value, _
        sinMaximumDemandLevel, booRedLining, intYAxisGraphPercentageHeadroom, sinDeratedFiberPierceScaleFactor, _
        intCyclesToDisplayOnGraph, intGraphLeftMargin, intGraphRightMargin, intGraphBaseMargin, intGraphTopMargin, True, _
        clsLaserSpec.sinOutputThreshold, booShowEPCLevel, eCurrentEPCMode, sinCurrentEPCLevel)

        ' Force focus away from the numeric up/down panel to avoid problems if the left arrow is clicked when not needed
        lblEditingSet.Focus()

        ' Draw the graph axes and labels and prepare the metrics and conversion factors for drawing the output
        UpdateGraphMetrics()

        ' Update the simulation mean demand
        simMeanDemand = nudMeanDemand.Value
        ' The array is indexed by set number 1 to 50, so it needs at least 51 elements.
        simMeanDemandArr(bytEditingParameterSetNumber) = nudMeanDemand.Value

        ' Restart update delay tmr
        RestartUpdateDelayTimer()
    End Sub


    Private Sub UpdateMeanDemandDisplay()
        ' Update the display of the Mean Demand numeric up/down control
        Try
            ' The value and range are refreshed only when the control is not focused and no edit
            ' delay or mode change is in progress. The increment is updated every time.
            If tmrUpdateDelay.Enabled = False And _
           booChangingOutputMode = False And _
           nudMeanDemand.Focused = False Then
                DoMeanDemandDisplayUpdate()
            End If

            ' Update the increment between numbers
            nudMeanDemand.Increment = 0.1 * intMeanDemandMultiplier
            nudMeanDemand.DecimalPlaces = 1
        Catch
        End Try
    End Sub


    Private Sub DoMeanDemandDisplayUpdate()
        ' Update the Mean Demand numeric up/down control
        Try
            Select Case eLaserOutputMode
                Case OutputMode.CW, OutputMode.Single_Sector_Pulse, OutputMode.Pulse_Train_with_Intra_Pulse_Attenuation To OutputMode.Pulse_Train_with_Profile_5_Intra_Pulse_Attenuation
                    nudMeanDemand.Maximum = sinMaxMeanDemandPercentage
                    nudMeanDemand.Minimum = 0

                Case OutputMode.Fiber_Pierce
                    ' Check if peak is < mean
                    If nudMeanDemand.Value > nudPeakDemand.Value Then
                        nudMeanDemand.Maximum = nudPeakDemand.Value
                        nudMeanDemand.Minimum = 0
                        nudMeanDemand.Value = nudPeakDemand.Value
                    Else
                        nudMeanDemand.Maximum = sinMaxMeanDemandPercentage
                        nudMeanDemand.Minimum = 0
                    End If

                Case OutputMode.Sine
                    Dim objTempPeakCurrent = GetPeakValueActual(bytEditingParameterSetNumber)
                    Dim objTempMeanCurrent = GetMeanValueActual(bytEditingParameterSetNumber)

                    ' In Sine mode the mean may not fall below half the peak, e.g. peak 80 and
                    ' mean 30 give a minimum of 40 and the value is raised to 40.
                    If objTempMeanCurrent < objTempPeakCurrent / 2 Then
                        nudMeanDemand.Maximum = sinMaxMeanDemandPercentage
                        nudMeanDemand.Minimum = objTempPeakCurrent / 2
                        ' Make sure that the actual value is no lower than the minimum value that has been set
                        nudMeanDemand.Value = nudMeanDemand.Minimum
                    Else
                        nudMeanDemand.Maximum = sinMaxMeanDemandPercentage
                        nudMeanDemand.Minimum = objTempPeakCurrent / 2
                    End If
            End Select

            ' This runs after the range has been set above, so the new value is checked against
            ' the limits for this output mode.
            If clsLaserSpec.booPowerInPercentage Then
                ' Percentage power values to be displayed
                nudMeanDemand.Value = clsParameterSetData(bytEditingParameterSetNumber).clsMeanCurrentDemand.objActual
            Else
                ' Convert from current to percentage power value
                nudMeanDemand.Value = ConvertMeanCurrentDemandToPercentagePower(clsParameterSetData(bytEditingParameterSetNumber).clsMeanCurrentDemand.objActual, clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this runs only if it is wired with AddHandler. sender.Index
    ''' is a late-bound call on Object.
    ''' </summary>
    Private Sub cMenuMeanDemandMultiplier_Clicked(sender As Object, e As EventArgs)
        ' React to the clicking of a menu item
        Dim mnuClicked As MenuItem = CType(sender, MenuItem)
        Dim i As IEnumerator
        i = cMenuMeanDemandMultiplier.MenuItems.GetEnumerator

        ' The items act as a single choice, so every item except the clicked one is unchecked.
        Do While i.MoveNext
            With CType(i.Current, MenuItem)
                If Not Object.ReferenceEquals(i.Current, mnuClicked) Then
                    ' Set all menu items except the clicked one to unchecked state
                    .Checked = False
                End If
            End With
        Loop

        ' Check only the clicked item (this is to deal with switching programmatically between states)
        mnuClicked.Checked = True

        ' Update the multiplier
        intMeanDemandMultiplier = 10 ^ sender.Index

        ' Update the label showing the multiplier
        labMeanDemandMultiplier.Text = "x" + (intMeanDemandMultiplier / 10).ToString

        ' Remove focus from the menu item
        picOutputDisplay.Focus()
    End Sub

#End Region

#Region "Peak demand numeric up/down events"

    Private Sub nudPeakDemand_KeyDown(sender As Object, e As KeyEventArgs) Handles nudPeakDemand.KeyDown
        ' Check if any value can be typed in the numeric up/down from the keyboard
        If booAllowUserToEnterParameterValues = False Then
            ' Suppress the pressed key
            e.SuppressKeyPress = True
            Exit Sub
        End If

        RestartUpdateDelayTimer()
    End Sub


    Private Sub nudPeakDemand_Leave(sender As Object, e As EventArgs) Handles nudPeakDemand.Leave
        ' Check if blank and if so, re-insert last valid value
        If String.IsNullOrEmpty(nudPeakDemand.Text) Then
            nudPeakDemand.Text = nudPeakDemand.Value.ToString
        End If
    End Sub


    Private Sub nudPeakDemand_MouseDown(sender As Object, e As MouseEventArgs) Handles nudPeakDemand.MouseDown
        ' Check current user level and if not sufficient access level then display a warning message
        If (NoPermisionAtThisAccessLevel(2, Me) = True) Then picOutputDisplay.Focus()
    End Sub


    Private Sub nudPeakDemand_ValueChanged(sender As Object, e As EventArgs) Handles nudPeakDemand.ValueChanged
        ' Update the local parameter data and local server
        If Not booLocallyLoadingParameterSet Then
            ' Ensure that the peak cannot fall below the mean value
            Select Case eLaserOutputMode
                Case OutputMode.CW, OutputMode.Single_Sector_Pulse, OutputMode.Pulse_Train_with_Intra_Pulse_Attenuation To OutputMode.Pulse_Train_with_Profile_5_Intra_Pulse_Attenuation
                    ' Do nothing

                Case OutputMode.Fiber_Pierce
                    If nudPeakDemand.Value < nudMeanDemand.Value Then
                        ' Fibre pierce lets the peak go past the normal peak limit by
                        ' clsLaserSpec.sinFibrePierceScaleFactor, e.g. a limit of 100 with a
                        ' factor of 1.5 gives 150.
                        nudPeakDemand.Maximum = sinMaxPeakDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor
                        ' Raising Minimum above Value lifts Value to the mean and raises
                        ' ValueChanged again from inside this handler. That inner pass finds peak
                        ' equal to mean and does not clamp again.
                        nudPeakDemand.Minimum = nudMeanDemand.Value
                        nudPeakDemand.Value = nudMeanDemand.Value
                    End If

                Case OutputMode.Sine
                    ' Keeps the Sine mean at half the peak or more, e.g. peak 70 sets the mean
                    ' floor to 35. Raising the floor lifts the mean and fires
                    ' nudMeanDemand_ValueChanged.
                    nudMeanDemand.Minimum = nudPeakDemand.Value / 2
            End Select
        End If

        If clsLaserSpec.booPowerInPercentage Then
            ' Percentage power values to be displayed
            clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.objDemand = nudPeakDemand.Value
            frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.objDemand
        Else
            ' Actual current demands to be displayed
            clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.objDemand = ConvertPercentagePowerDemandToPeakCurrent(nudPeakDemand.Value, sinMaxMeanDemandPercentage, clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept)
            frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.objDemand
        End If

        ' Check if the selected level causes the laser to redline
        booRedLining = False
        Select Case eLaserOutputMode
            Case OutputMode.CW
                If nudMeanDemand.Value > 100 Then
                    booRedLining = True
                End If

            Case OutputMode.Single_Sector_Pulse, OutputMode.Pulse_Train_with_Intra_Pulse_Attenuation To OutputMode.Pulse_Train_with_Profile_5_Intra_Pulse_Attenuation
                If nudPeakDemand.Value > 100 Then
                    booRedLining = True
                End If

            Case OutputMode.Sine
                If nudMeanDemand.Value > 100 Or nudPeakDemand.Value > 100 Then
                    booRedLining = True
                End If

            Case OutputMode.Fiber_Pierce
                ' Don't redline
        End Select

        ' Draw the expected output on the graph
        DrawExpectedLaserOutputGraphDisplay(Me, picOutputDisplay, intYAxisGraphScaleFactor, eLaserOutputMode, _
        nudWidth.Value / clsParameterLimits.clsModulationWidth.lonScaleFactor, nudFrequency.Value * 10 * _
        clsParameterLimits.clsModulationFrequency.lonScaleFactor, nudMeanDemand.Value, nudPeakDemand.Value, _
        sinMaximumDemandLevel, booRedLining, intYAxisGraphPercentageHeadroom, sinDeratedFiberPierceScaleFactor, _
        intCyclesToDisplayOnGraph, intGraphLeftMargin, intGraphRightMargin, intGraphBaseMargin, intGraphTopMargin, True, _
        clsLaserSpec.sinOutputThreshold, booShowEPCLevel, eCurrentEPCMode, sinCurrentEPCLevel)

        ' Force focus away from the numeric up/down panel to avoid problems if the left arrow is clicked when not needed
        lblEditingSet.Focus()

        ' Draw the graph axes and labels and prepare the metrics and conversion factors for drawing the output
        UpdateGraphMetrics()

        ' Update the simulation peak demand
        simPeakDemand = nudPeakDemand.Value
        ' The array is indexed by set number 1 to 50, so it needs at least 51 elements.
        simPeakDemandArr(bytEditingParameterSetNumber) = nudPeakDemand.Value

        ' Restart update delay tmr
        RestartUpdateDelayTimer()
    End Sub


    Private Sub UpdatePeakDemandDisplay()
        ' Update the display of the Peak Demand numeric up/down control
        Try
            ' The value and range are refreshed only when the control is not focused and no edit
            ' delay or mode change is in progress. The increment is updated every time.
            If tmrUpdateDelay.Enabled = False And _
           booChangingOutputMode = False And _
           nudPeakDemand.Focused = False Then
                DoPeakDemandDisplayUpdate()
            End If

            ' Set increment
            nudPeakDemand.Increment = 0.1 * intPeakDemandMultiplier
            nudPeakDemand.DecimalPlaces = 1
        Catch
        End Try
    End Sub


    Private Sub DoPeakDemandDisplayUpdate()
        ' Update the Peak Demand numeric up/down control
        Try
            Select Case eLaserOutputMode
                Case OutputMode.CW, OutputMode.Single_Sector_Pulse, OutputMode.Pulse_Train_with_Intra_Pulse_Attenuation To OutputMode.Pulse_Train_with_Profile_5_Intra_Pulse_Attenuation
                    nudPeakDemand.Maximum = sinMaxPeakDemandPercentage
                    nudPeakDemand.Minimum = 0

                Case OutputMode.Fiber_Pierce
                    ' Check if peak is < mean
                    If nudPeakDemand.Value < nudMeanDemand.Value Then
                        nudPeakDemand.Maximum = sinMaxPeakDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor
                        nudPeakDemand.Minimum = nudMeanDemand.Value
                        nudPeakDemand.Value = nudMeanDemand.Value
                    Else
                        nudPeakDemand.Maximum = sinMaxPeakDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor
                        nudPeakDemand.Minimum = 0
                        nudPeakDemand.Value = GetPeakValueActual(bytEditingParameterSetNumber)
                    End If

                Case OutputMode.Sine
                    ' The peak actual is turned into a percentage of the scaled maximum, e.g. 50
                    ' of 200 is 25. The range is rebuilt when that is under the current floor or
                    ' the floor is below the mean.
                    If nudPeakDemand.Minimum < nudMeanDemand.Value Or (clsParameterSetData(bytEditingParameterSetNumber).clsPeakCurrentDemand.objActual / clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal) * 100 < nudPeakDemand.Minimum Then
                        nudPeakDemand.Maximum = sinMaxPeakDemandPercentage
                        nudPeakDemand.Minimum = nudMeanDemand.Value
                        ' Make sure that the actual value is no lower than the minimum value that has been set
                        nudPeakDemand.Value = nudPeakDemand.Minimum
                    Else
                        nudPeakDemand.Maximum = sinMaxPeakDemandPercentage
                        nudPeakDemand.Minimum = nudMeanDemand.Value
                    End If
            End Select

            ' Display the peak value from the active set
            nudPeakDemand.Value = GetPeakValueActual(bytEditingParameterSetNumber)

        Catch ex As Exception
            ' Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this runs only if it is wired with AddHandler. sender.Index
    ''' is a late-bound call on Object.
    ''' </summary>
    Private Sub cMenuPeakDemandMultiplier_Clicked(sender As Object, e As EventArgs)
        ' React to the clicking of a menu item
        Dim mnuClicked As MenuItem = CType(sender, MenuItem)
        Dim i As IEnumerator
        i = cMenuPeakDemandMultiplier.MenuItems.GetEnumerator

        ' The items act as a single choice, so every item except the clicked one is unchecked.
        Do While i.MoveNext
            With CType(i.Current, MenuItem)
                If Not Object.ReferenceEquals(i.Current, mnuClicked) Then
                    ' Set all menu items except the clicked one to unchecked state
                    .Checked = False
                End If
            End With
        Loop

        ' Check only the clicked item (this is to deal with switching programmatically between states)
        mnuClicked.Checked = True

        ' Update the multiplier
        intPeakDemandMultiplier = 10 ^ sender.Index

        ' Update the label showing the multiplier
        labPeakDemandMultiplier.Text = "x" + (intPeakDemandMultiplier / 10).ToString

        ' Remove focus from the menu item
        picOutputDisplay.Focus()
    End Sub

#End Region

#Region "Frequency numeric up/down events"

    Private Sub nudFrequency_KeyDown(sender As Object, e As KeyEventArgs) Handles nudFrequency.KeyDown
        ' Check if any value can be typed in the numeric up/down from the keyboard
        If booAllowUserToEnterParameterValues = False Then
            ' Suppress the pressed key
            e.SuppressKeyPress = True
            Exit Sub
        End If

        RestartUpdateDelayTimer()
    End Sub


    Private Sub nudFrequency_Leave(sender As Object, e As EventArgs) Handles nudFrequency.Leave
        ' Check if blank and if so, re-insert last valid value
        If String.IsNullOrEmpty(nudFrequency.Text) Then
            nudFrequency.Text = nudFrequency.Value.ToString
        End If
    End Sub


    Private Sub nudFrequency_MouseDown(sender As Object, e As MouseEventArgs) Handles nudFrequency.MouseDown
        ' Check current user level and if not sufficient access level then display a warning message
        If NoPermisionAtThisAccessLevel(2, Me) Then picOutputDisplay.Focus()
    End Sub


    ''' <summary>
    ''' The stored frequency is the display value times lonScaleFactor divided by 0.001, e.g. 5 with
    ''' a scale factor of 1 stores 5000. The graph is given Value * 10 * lonScaleFactor instead. The
    ''' set number for timed tasks is recorded only after the redraw.
    ''' </summary>
    Private Sub nudFrequency_ValueChanged(sender As Object, e As EventArgs) Handles nudFrequency.ValueChanged
        ' Update the local parameter data and local server
        clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.objDemand = nudFrequency.Value * _
        clsParameterLimits.clsModulationFrequency.lonScaleFactor / cHertzToKiloHertz
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.varDemand = clsParameterSetData(bytEditingParameterSetNumber).clsModulationFrequency.objDemand

        ' Check if the selected level causes the laser to redline
        booRedLining = False
        ' This is recomputed here even though the frequency does not affect it, because
        ' booRedLining is passed to the graph redraw.
        Select Case eLaserOutputMode
            Case OutputMode.CW
                If nudMeanDemand.Value > 100 Then
                    booRedLining = True
                End If

            Case OutputMode.Single_Sector_Pulse, OutputMode.Pulse_Train_with_Intra_Pulse_Attenuation To OutputMode.Pulse_Train_with_Profile_5_Intra_Pulse_Attenuation
                If nudPeakDemand.Value > 100 Then
                    booRedLining = True
                End If

            Case OutputMode.Sine
                If nudMeanDemand.Value > 100 Or nudPeakDemand.Value > 100 Then
                    booRedLining = True
                End If

            Case OutputMode.Fiber_Pierce
                ' Don't redline
        End Select

        ' Draw the expected output on the graph
        DrawExpectedLaserOutputGraphDisplay(Me, picOutputDisplay, intYAxisGraphScaleFactor, eLaserOutputMode, _
        nudWidth.Value / clsParameterLimits.clsModulationWidth.lonScaleFactor, nudFrequency.Value * 10 * _
        clsParameterLimits.clsModulationFrequency.lonScaleFactor, nudMeanDemand.Value, nudPeakDemand.Value, _
        sinMaximumDemandLevel, booRedLining, intYAxisGraphPercentageHeadroom, sinDeratedFiberPierceScaleFactor, _
        intCyclesToDisplayOnGraph, intGraphLeftMargin, intGraphRightMargin, intGraphBaseMargin, intGraphTopMargin, True, _
        clsLaserSpec.sinOutputThreshold, booShowEPCLevel, eCurrentEPCMode, sinCurrentEPCLevel)

        ' Force focus away from the numeric up/down panel to avoid problems if the left arrow is clicked when not needed
        lblEditingSet.Focus()

        ' Draw the graph axes and labels and prepare the metrics and conversion factors for drawing the output
        UpdateGraphMetrics()

        ' Restart update delay tmr
        RestartUpdateDelayTimer()

        ' Update the parameter set that needs to be updated by the timed event tasks
        intThisParameterSetNumberTimingDataHasChanged = bytEditingParameterSetNumber
    End Sub


    Private Sub UpdateFrequencyDisplay()
        ' Update the display of the Frequency numeric up/down control
        If tmrUpdateDelay.Enabled = False And _
       booChangingOutputMode = False And _
       nudFrequency.Focused = False Then
            ' Update value and ranges of parameters
            DoFrequencyDisplayUpdate()
        End If
    End Sub

#End Region

End Class
