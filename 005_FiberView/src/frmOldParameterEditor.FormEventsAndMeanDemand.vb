#Region "Option Statements"

Option Explicit On

#End Region

#Region "Imports Statements"

Imports FiberView.modAppDefs
Imports FiberView.modFunctions
Imports FLCONST2.LaserConstants
Imports FiberView.modLaserDefs
Imports FiberView.modLaserCom

#End Region

#Region "frmParameterEditor"

Partial Public Class frmOldParameterEditor
    Inherits System.Windows.Forms.Form

    ' ********************************************************************************************************
    '                                  Class name: frmParameterEditor
    '
    '                             Description: Parameter Set Editor Form
    '
    ' *********************************************************************************************************

#Region "Language Sub Procedures"

    ' *********************************************************************************************************
    '                             Sub Procedure: WriteLanguageStringsAuto
    '
    '                 Description: Write the language strings to the form and its controls.
    '
    ' *********************************************************************************************************
    Private Sub WriteLanguageStringsAuto()
        Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_frmOldParameterEditor_T
        labParameterSetNumber.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labParameterSetNumber_T
        labProductNameVal.Text = My.Resources.FiberViewResource.rs_Dash
        labProductName.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labProductName_T
        labClosedLoopMode.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labClosedLoopMode_T
        labTriggerMode.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labTriggerMode_T
        tslbtnSave.ToolTipText = My.Resources.FiberViewResource.rs_frmOldParameterEditor_tslbtnSave_TTT
        tslbtnOpen.ToolTipText = My.Resources.FiberViewResource.rs_frmOldParameterEditor_tslbtnOpen_TTT
        tslbtnZoomPlus.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_tslbtnZoomPlus_T
        tslbtnZoomMinus.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_tslbtnZoomMinus_T
        mslFile_Open.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_mslFile_Open_T
        mslFile.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_mslFile_T
        mslFile_Save.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_mslFile_Save_T
        tsLocalToolStrip.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_tsLocalToolStrip_T
        msLocalMenuStrip.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_msLocalMenuStrip_T
        labRampDownMultiplier.Text = My.Resources.FiberViewResource.rs_x1
        labRampUpMultiplier.Text = My.Resources.FiberViewResource.rs_x1
        labRampDown.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labRampDown_T
        labRampUp.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labRampUp_T
        labMeanDemandMultiplier.Text = My.Resources.FiberViewResource.rs_x1
        labOutputMode.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labOutputMode_T
        labPeakDemandMultiplier.Text = My.Resources.FiberViewResource.rs_x1
        labPeakDemand.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labPeakDemand_T
        labWidthMultiplier.Text = My.Resources.FiberViewResource.rs_x1
        labFrequencyMultiplier.Text = My.Resources.FiberViewResource.rs_x1
        labWidth.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labWidth_T
        labFrequency.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labFrequency_T
        labMeanDemand.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labMeanDemand_T
        labDutyCycleVal.Text = My.Resources.FiberViewResource.rs_Dash
        labBaseDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
        labDutyCycle.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_labDutyCycle_T
        labBaseDemand.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labBaseDemand_T
        labEPCMode.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_labEPCMode_T
    End Sub

#End Region

#Region "Event Procedures"

    ' *********************************************************************************************************
    '                             Event Procedure: frmParameterEditor_Load
    '
    '                Description: Populate drop down lists and enable the display timer
    '
    ' *********************************************************************************************************
    Private Sub frmOldParameterEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The language strings must be written first, because the display-mode branch below
        ' replaces the form's Text with a mode-specific title.
        Call WriteLanguageStringsAuto()

        ' Initialise invisible controls.
        labClosedLoopMode.Visible = False
        ' The closed loop combo stays hidden but is still populated below.
        cboClosedLoopMode.Visible = False

        ' In Advanced mode the form is a fixed, borderless window kept out of the taskbar. In
        ' Basic mode it is an ordinary window whose title carries the laser serial number. For any
        ' other mode the designer settings stand.
        Select Case eProgramDisplayMode

            Case modAppDefs.eProgramDisplayModes.Advanced

                ShowInTaskbar = False
                ShowIcon = True
                FormBorderStyle = Windows.Forms.FormBorderStyle.None
                ControlBox = False
                MaximizeBox = False
                MinimizeBox = False
                StartPosition = Windows.Forms.FormStartPosition.CenterScreen

                Me.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_frmOldParameterEditor_T_Parameter_Set_Programming

                ' The position is recorded during Load for the Move handler to restore.
                intLockedTopPosition = Me.Top
                intLockedLeftPosition = Me.Left

            Case modAppDefs.eProgramDisplayModes.Basic

                ShowInTaskbar = True
                ShowIcon = True
                FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                ControlBox = True
                MaximizeBox = True
                MinimizeBox = True
                StartPosition = Windows.Forms.FormStartPosition.Manual

                ' Only Basic mode adds the laser serial number to the title.
                Me.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_frmOldParameterEditor_T_FiberView___Parameter_Set_Programming & " - " & My.Resources.FiberViewResource.rs_frmScratch_labLaserSerialNumber_T & " " & modLaserDefs.clsLaserSpec.strSerialNumber

        End Select

        ' Populate the OutputModeDemand combo box.
        cboOutputMode.Items.Add(My.Resources.FiberViewResource.rs_frmOldParameterEditor_CW)
        cboOutputMode.Items.Add(My.Resources.FiberViewResource.rs_frmOldParameterEditor_Single_Sector_Pulse)
        cboOutputMode.Items.Add(My.Resources.FiberViewResource.rs_frmOldParameterEditor_Fiber_Pierce)

        ' Populate the Closed Loop Mode combo box.
        cboClosedLoopMode.Items.Insert(0, My.Resources.FiberViewResource.rs_frmOldParameterEditor_Off)
        cboClosedLoopMode.Items.Insert(1, My.Resources.FiberViewResource.rs_frmOldParameterEditor_Mean_Power_Control)
        cboClosedLoopMode.Items.Insert(2, My.Resources.FiberViewResource.rs_frmOldParameterEditor_Peak_Power_Control)


        ' Populate the EPC (Energy Profile Control)combo box.
        cboEPCMode.Items.Insert(0, My.Resources.FiberViewResource.rs_frmOldParameterEditor_Off)
        cboEPCMode.Items.Insert(1, My.Resources.FiberViewResource.rs_frmOldParameterEditor_Relative)
        cboEPCMode.Items.Insert(2, My.Resources.FiberViewResource.rs_frmOldParameterEditor_Absolute)

        ' Now update all the parameter status displays.
        UpdateParameterStatusDisplay()

        'Reset the zoom factor
        intYAxisGraphScaleFactor = 1 'Default zoom level
        ' Zoom starts at 1, the lowest of the steps 1, 2, 5 and 10, so zoom out starts disabled.
        tslbtnZoomMinus.Enabled = False

        ' Draw the expected laser output graph
        If ((nudMeanDemand.Value > 100) Or (nudPeakDemand.Value > 100)) And (eLaserOutputMode <> OutputMode.Fiber_Pierce) Then
            ' Red lining applies when either demand is above 100 percent, but never in fibre
            ' pierce mode. The same test is made in the timer and mean demand handlers, and the
            ' three copies must agree.
            booRedLining = True
        Else
            booRedLining = False
        End If
        ' Width and frequency come from the stored demands divided by their scale factors, while
        ' mean and peak come from the up-down controls. EPC is always passed as off with 0.0,
        ' whatever cboEPCMode shows.
        Call DrawExpectedLaserOutputGraphDisplay(Me, picOutputDisplay, _
                                                    intYAxisGraphScaleFactor, _
                                                    eLaserOutputMode, _
                                                    CSng(clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objDemand / clsParameterLimits.clsModulationWidth.lonScaleFactor), _
                                                    CSng(clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor), _
                                                    Convert.ToSingle(nudMeanDemand.Value), _
                                                    Convert.ToSingle(nudPeakDemand.Value), _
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
                                                    0.0)

        ' These three locals are reused for every menu. Each Checked assignment applies to the
        ' menu populated just before it.
        Dim cMenuItem1 As MenuItem
        Dim cMenuItem2 As MenuItem
        Dim cMenuItem3 As MenuItem

        ' Populate the Mean Demand popup menu.
        cMenuItem1 = cMenuMeanDemandMultiplier.MenuItems.Add("x0.1", AddressOf cMenuMeanDemandMultiplier_Clicked)
        cMenuItem2 = cMenuMeanDemandMultiplier.MenuItems.Add("x1", AddressOf cMenuMeanDemandMultiplier_Clicked)
        cMenuItem3 = cMenuMeanDemandMultiplier.MenuItems.Add("x10", AddressOf cMenuMeanDemandMultiplier_Clicked)

        ' Associate the Mean Demand multiplier with the display controls.
        nudMeanDemand.ContextMenu = cMenuMeanDemandMultiplier
        labMeanDemandMultiplier.ContextMenu = cMenuMeanDemandMultiplier
        labMeanDemand.ContextMenu = cMenuMeanDemandMultiplier

        ' Set the default multiplier value.
        cMenuItem2.Checked = True

        ' The x1 item has index 1, so it starts at 10 ^ 1 = 10, giving a step of 1.0 on the
        ' one-decimal control. This must stay in step with the index formula in
        ' cMenuMeanDemandMultiplier_Clicked.
        intMeanDemandMultiplier = 10 ^ 1 'Define the incremnt size of the mean demand upper down control

        labMeanDemandMultiplier.Text = My.Resources.FiberViewResource.rs_x1

        ' Populate the Peak Demand popup menu.
        cMenuItem1 = cMenuPeakDemandMultiplier.MenuItems.Add("x0.1", AddressOf cMenuPeakDemandMultiplier_Clicked)
        cMenuItem2 = cMenuPeakDemandMultiplier.MenuItems.Add("x1", AddressOf cMenuPeakDemandMultiplier_Clicked)
        cMenuItem3 = cMenuPeakDemandMultiplier.MenuItems.Add("x10", AddressOf cMenuPeakDemandMultiplier_Clicked)

        ' Associate the Peak Demand multiplier with the display controls.
        nudPeakDemand.ContextMenu = cMenuPeakDemandMultiplier
        labPeakDemandMultiplier.ContextMenu = cMenuPeakDemandMultiplier
        labPeakDemand.ContextMenu = cMenuPeakDemandMultiplier

        ' Set the default multiplier value.
        cMenuItem2.Checked = True

        ' The same index-based scale as the mean demand applies here: 10 stands for the x1 item.
        intPeakDemandMultiplier = 10 ^ 1 'Define the incremnt size of the peak demand upper down control

        labPeakDemandMultiplier.Text = My.Resources.FiberViewResource.rs_x1

        ' Populate the Frequency multiplier popup menu.
        cMenuItem1 = cMenuFrequencyMultiplier.MenuItems.Add("x0.01", AddressOf cMenuFrequencyMultiplier_Clicked)
        cMenuItem2 = cMenuFrequencyMultiplier.MenuItems.Add("x0.1", AddressOf cMenuFrequencyMultiplier_Clicked)
        cMenuItem3 = cMenuFrequencyMultiplier.MenuItems.Add("x1", AddressOf cMenuFrequencyMultiplier_Clicked)

        ' Associate the Frequency multiplier with the display controls.
        nudFrequency.ContextMenu = cMenuFrequencyMultiplier
        labFrequencyMultiplier.ContextMenu = cMenuFrequencyMultiplier
        labFrequency.ContextMenu = cMenuFrequencyMultiplier

        ' Set the default multiplier value.
        cMenuItem3.Checked = True

        ' The checked item here is x1, the third entry. Its value of 100 is kept apart from the
        ' mean and peak scale.
        intFrequencyMultiplier = 100 'Define the incremnt size of the frequency upper down control

        labFrequencyMultiplier.Text = My.Resources.FiberViewResource.rs_x1

        ' Populate the Width multiplier popup menu.
        cMenuItem1 = cMenuWidthMultiplier.MenuItems.Add("x1", AddressOf cMenuWidthMultiplier_Clicked)
        cMenuItem2 = cMenuWidthMultiplier.MenuItems.Add("x10", AddressOf cMenuWidthMultiplier_Clicked)

        ' Associate the Width multiplier with the display controls.
        nudWidth.ContextMenu = cMenuWidthMultiplier
        labWidthMultiplier.ContextMenu = cMenuWidthMultiplier
        labWidth.ContextMenu = cMenuWidthMultiplier

        ' Set the default multiplier value.
        cMenuItem1.Checked = True

        ' Unlike the other labels, this one is built from the multiplier value itself, so the
        ' value and the label text must agree.
        intWidthMultiplier = 1

        labWidthMultiplier.Text = "x" & intWidthMultiplier.ToString

        ' Populate the Ramp Up multiplier popup menu.
        cMenuItem1 = cMenuRampUpMultiplier.MenuItems.Add("x0.01", AddressOf cMenuRampUpMultiplier_Clicked)
        cMenuItem2 = cMenuRampUpMultiplier.MenuItems.Add("x0.1", AddressOf cMenuRampUpMultiplier_Clicked)
        cMenuItem3 = cMenuRampUpMultiplier.MenuItems.Add("x1", AddressOf cMenuRampUpMultiplier_Clicked)

        ' Associate the Ramp Up multiplier with the display controls.
        nudRampUp.ContextMenu = cMenuRampUpMultiplier
        labRampUpMultiplier.ContextMenu = cMenuRampUpMultiplier
        labRampUp.ContextMenu = cMenuRampUpMultiplier

        ' Set the default multiplier value.
        cMenuItem3.Checked = True

        intRampUpMultiplier = 100

        labRampUpMultiplier.Text = My.Resources.FiberViewResource.rs_x1

        ' Populate the Ramp Down multiplier popup menu.
        cMenuItem1 = cMenuRampDownMultiplier.MenuItems.Add("x0.01", AddressOf cMenuRampDownMultiplier_Clicked)
        cMenuItem2 = cMenuRampDownMultiplier.MenuItems.Add("x0.1", AddressOf cMenuRampDownMultiplier_Clicked)
        cMenuItem3 = cMenuRampDownMultiplier.MenuItems.Add("x1", AddressOf cMenuRampDownMultiplier_Clicked)

        ' Associate the Ramp Down multiplier with the display controls.
        nudRampDown.ContextMenu = cMenuRampDownMultiplier
        labRampDownMultiplier.ContextMenu = cMenuRampDownMultiplier
        labRampDown.ContextMenu = cMenuRampDownMultiplier

        ' Set the default multiplier value.
        cMenuItem3.Checked = True

        intRampDownMultiplier = 100

        labRampDownMultiplier.Text = My.Resources.FiberViewResource.rs_x1

        ' Enable the auto-update timer
        tmrUpdateDisplay.Enabled = True

        ' This flag is set last, once every control, multiplier and timer has been initialised.
        booFormLoaded = True

    End Sub

    ' *********************************************************************************************************
    '                             Event Procedure: frmParameterEditor_Move
    '
    '              Description: Ensure the window cannot be moved in the advanced display mode
    '
    ' *********************************************************************************************************
    Private Sub frmOldParameterEditor_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' In Advanced mode the form is snapped back to the position recorded in Load. Setting Left
        ' and Top can raise Move again, but that pass assigns the same values, so it does not
        ' loop.
        If (eProgramDisplayMode = modAppDefs.eProgramDisplayModes.Advanced) Then
            Me.Enabled = False
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Me.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the controls in step with the laser's actual values, except while a demand is waiting
    ''' for the laser or a new set is being loaded.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick
        ' Keep ALL controls and info on display in sync with current laser actual parameters.

        ' Don't update controls if we are waiting for the laser to repsond to our demands.
        If Not tmrUpdateDelay.Enabled Then

            ' Only update the controls if we are not waiting for new parameter set data
            If (clsActiveSet.objActual <> 0) Then

                ' The flag makes sure the controls leave safe mode only once per set change, not
                ' on every tick.
                If (booControlsSetForSafeMode = True) Then
                    Call TakeControlsOutOfSafeMode()
                    ' Reset safe mode control flag
                    booControlsSetForSafeMode = False
                End If

                ' The status and graph are refreshed only when the loaded set matches the
                ' requested one, so values from the previous set are never drawn.
                If (clsActiveSet.objActual = clsActiveSet.objDemand) Then
                    Call UpdateParameterStatusDisplay()
                    ' Draw the expected output graph.

                    If ((nudMeanDemand.Value > 100) Or (nudPeakDemand.Value > 100)) And (eLaserOutputMode <> OutputMode.Fiber_Pierce) Then
                        booRedLining = True
                    Else
                        booRedLining = False
                    End If
                    Call DrawExpectedLaserOutputGraphDisplay(Me, picOutputDisplay, _
                                                             intYAxisGraphScaleFactor, _
                                                             eLaserOutputMode, _
                                                             CSng(clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objDemand / clsParameterLimits.clsModulationWidth.lonScaleFactor), _
                                                             CSng(clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor), _
                                                             Convert.ToSingle(nudMeanDemand.Value), _
                                                             Convert.ToSingle(nudPeakDemand.Value), _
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
                                                             0.0)
                End If
            Else
                ' We must be changing parameter sets, so disable all controls until the new set has been
                ' retreived from the laser
                If booControlsSetForSafeMode = False Then
                    ' Safe mode is entered once per set change, but the status display is still
                    ' refreshed on every tick while the set is loading.
                    Call PutControlsIntoSafeMode()
                    ' Set safe mode control flag
                    booControlsSetForSafeMode = True
                End If
                Call UpdateParameterStatusDisplay()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The delay timer fires once. Stopping it here lets the display updates read actual values
    ''' from the laser again.
    ''' </summary>
    Private Sub tmrUpdateDelay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrUpdateDelay.Tick
        ' Disable the global update delay timer so that the next unsuccessful attempt to change 
        ' a parameter will be forced to take the longer route before issueing a new command.
        tmrUpdateDelay.Enabled = False
    End Sub

#End Region

#Region "Toolbar Event Procedures"

    ' *********************************************************************************************************
    '                             Event Procedure: tslbtnSave_Click
    '
    '                 Description: Save all the current parameters to file.
    '
    ' *********************************************************************************************************
    Private Sub tslbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSave.Click
        ' If the current PIN does not have mimimum access level then exit
        If NoPermisionAtThisAccessLevel(2, Me) = True Then
            Exit Sub
        End If

        Call SaveProductParameterSet()
    End Sub

    ' *********************************************************************************************************
    '                             Event Procedure: tslbtnOpen_Click
    '
    '                 Description: Open the parameters from file.
    '
    ' *********************************************************************************************************
    Private Sub tslbtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnOpen.Click
        ' If the current PIN does not have mimimum access level then exit
        If NoPermisionAtThisAccessLevel(2, Me) = True Then
            Exit Sub
        End If

        ' Opening a file is also blocked in remote mode, while saving only needs the access level.
        If NoAdjustInRemote(Me) = True Then
            Exit Sub
        End If

        Call OpenProductParameterSet()
    End Sub

    ' *********************************************************************************************************
    '                             Event Procedure: tslbtnZoomMinus_Click
    '
    '                 Description: Zoom out of the laser output graph.
    '
    ' *********************************************************************************************************
    Private Sub tslbtnZoomMinus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tslbtnZoomMinus.Click

        ' These zoom handlers only change the factor and do not redraw. The new scale appears at
        ' the next redraw, which happens from the timer when actual and demand sets match, or when
        ' the mean demand changes. A factor outside 1, 2, 5 and 10 matches no case and is left
        ' unchanged.
        Select Case intYAxisGraphScaleFactor

            Case 2

                intYAxisGraphScaleFactor = 1
                tslbtnZoomMinus.Enabled = False

            Case 5

                intYAxisGraphScaleFactor = 2

            Case 10

                intYAxisGraphScaleFactor = 5
                ' The plus button is disabled only at a factor of 10, so leaving that step is the
                ' only place it needs re-enabling.
                tslbtnZoomPlus.Enabled = True

        End Select

    End Sub

    ' *********************************************************************************************************
    '                             Event Procedure: tslbtnZoomPlus_Click
    '
    '                 Description: Zoom into the laser output graph.
    '
    ' *********************************************************************************************************
    Private Sub tslbtnZoomPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnZoomPlus.Click

        Select Case intYAxisGraphScaleFactor

            Case 1

                intYAxisGraphScaleFactor = 2
                tslbtnZoomMinus.Enabled = True

            Case 2

                intYAxisGraphScaleFactor = 5

            Case 5

                intYAxisGraphScaleFactor = 10
                tslbtnZoomPlus.Enabled = False
        End Select

    End Sub

#End Region

#Region "Main Menu Event Procedures"

    ' *********************************************************************************************************
    '                             Event Procedure: mslFile_Save_Click
    '
    '                 Description: Save all the current parameters to file.
    '
    ' *********************************************************************************************************
    Private Sub mslFile_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslFile_Save.Click
        ' If the current PIN does not have mimimum access level then exit
        If NoPermisionAtThisAccessLevel(2, Me) = True Then
            Exit Sub
        End If

        Call SaveProductParameterSet()
    End Sub

    ' *********************************************************************************************************
    '                             Event Procedure: mslFile_Open_Click
    '
    '                 Description: Open the parameters from file.
    '
    ' *********************************************************************************************************
    Private Sub mslFile_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mslFile_Open.Click
        ' If the current PIN does not have mimimum access level then exit
        If NoPermisionAtThisAccessLevel(2, Me) = True Then
            Exit Sub
        End If

        If NoAdjustInRemote(Me) = True Then
            Exit Sub
        End If

        Call OpenProductParameterSet()
    End Sub
#End Region

#Region "Display Sub Procedures"

    ' *********************************************************************************************************
    '                             Sub Procedure: UpdateProductNameDisplay
    '
    '                 Description: Update the Product Name display.

    ' *********************************************************************************************************
    Private Sub UpdateProductNameDisplay()
        If Not tmrUpdateDelay.Enabled Then

            ' The name is read from the actual set, and an empty name is shown as the no-name text
            ' rather than a blank.
            labProductNameVal.Text = CStr(clsParameterSetData(clsActiveSet.objActual).clsSaveName.objActual)

            If labProductNameVal.Text = "" Then
                labProductNameVal.Text = My.Resources.FiberViewResource.rs_frmOldParameterEditor_No_Name
            End If
        End If
    End Sub
    ' *********************************************************************************************************
    '                             Sub Procedure: UpdateParameterSetNumberDisplay
    '
    '                 Description: Update the Parameter Set House Number and Parameter Set Charater displays.

    ' *********************************************************************************************************
    Private Sub nudParameterSetNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudParameterSetNumber.KeyDown

        ' Turn off the arrow key beep on the up-down controls, but not the keyboard entry beep
        If (e.KeyCode = System.Windows.Forms.Keys.Up) OrElse (e.KeyCode = System.Windows.Forms.Keys.Down) Then e.SuppressKeyPress = True

    End Sub

    Private Sub nudParameterSetNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudParameterSetNumber.Leave

        ' Check for the use of deleting the Up/Down controller default value in preperation for inserting their new choice.
        ' If they defocus out of the nud controller then replace the large manual input value with the Up/Down contoller value.
        If String.IsNullOrEmpty(nudParameterSetNumber.Text) = True Then
            ' Clearing the text leaves Value unchanged, so on leaving the control the last
            ' accepted value is shown again instead of a blank field.
            nudParameterSetNumber.Text = nudParameterSetNumber.Value.ToString
        End If

    End Sub

    ''' <summary>
    ''' Without the access level the focus is moved to the graph, so the control cannot be edited.
    ''' </summary>
    Private Sub nudParameterSetNumber_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nudParameterSetNumber.MouseDown

        ' Move the focus away from the control if the current PIN does not have the access level.
        If NoPermisionAtThisAccessLevel(2, Me) = True Then picOutputDisplay.Focus()

    End Sub

    ''' <summary>
    ''' Any change, whether typed or assigned by UpdateParameterSetNumberDisplay, marks a new set as
    ''' loading and asks the laser for that set.
    ''' </summary>
    Private Sub nudParameterSetNumber_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudParameterSetNumber.ValueChanged
        ' Update the demand variable and pass the demand on to the laser to process.

        clsActiveSet.objDemand = nudParameterSetNumber.Value
        ' The demand is stored locally and on the server connection before the read command is
        ' sent, so both hold the new set number when the laser replies.
        frmStart.LaserServerConnection.LaserData.intActiveParameterSetNumber.varDemand = clsActiveSet.objDemand
        ' Tell the Start form that we are loading a new parameter set.
        frmStart.LoadingNewParameterSet(True)

        ' Shift the focus away from the up/down control
        panOutputParameters.Focus()

        ' Send the Parameter Set Changed command.
        frmStart.ExecuteSingleCommunicationsTask("ReadParameterSet," & clsActiveSet.objDemand.ToString)

    End Sub

    Private Sub UpdateParameterSetNumberDisplay()

        ' This skips while the control has focus, so the user's typing is never overwritten. The
        ' ValueChanged handler moves focus away so that updates can resume.
        If (Not tmrUpdateDelay.Enabled) And (Not nudParameterSetNumber.Focused) And (booLoadingParameterSet = False) Then

            ' Now we can display the current values.
            If clsActiveSet.objActual = 0 Then
                ' The minimum of 0 is allowed only while the actual set number is 0, which is the
                ' state while a new set is being fetched. Once a set is loaded the range is 1 to
                ' 50.
                nudParameterSetNumber.Maximum = 50
                nudParameterSetNumber.Minimum = 0
            Else
                nudParameterSetNumber.Maximum = 50
                nudParameterSetNumber.Minimum = 1
            End If

            nudParameterSetNumber.Increment = 1
            nudParameterSetNumber.DecimalPlaces = 0
            ' Minimum and Maximum must be set before Value, because NumericUpDown throws
            ' ArgumentOutOfRangeException for a value outside its range. If the value differs,
            ' assigning it raises ValueChanged, which sends another ReadParameterSet request.
            nudParameterSetNumber.Value = clsActiveSet.objActual
        End If
    End Sub


    ' *********************************************************************************************************
    '                             Sub Procedure: UdateMeanDemandDisplay
    '
    '                 Description: Update the Mean Demand display.
    '
    ' *********************************************************************************************************


    Private Sub nudMeanDemand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudMeanDemand.KeyDown

        ' Turn off the arrow key beep on the up-down controls, but not the keyboard entry beep
        If (booAllowUserToEnterParameterValues = False) OrElse (e.KeyCode = System.Windows.Forms.Keys.Up) OrElse (e.KeyCode = System.Windows.Forms.Keys.Down) Then e.SuppressKeyPress = True

    End Sub

    Private Sub nudMeanDemand_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMeanDemand.Leave

        ' Check for the use deleting the Up/Down controller default value in preperation for inserting their new choice.
        ' If they defocus out of the nud controller then replace the large manual input value with the Up/Down contoller value.
        If String.IsNullOrEmpty(nudMeanDemand.Text) = True Then
            ' An empty field is restored from Value, as in the parameter set number control.
            nudMeanDemand.Text = nudMeanDemand.Value.ToString
        End If

    End Sub

    ''' <summary>
    ''' Without the access level the focus is moved to the graph, so the control cannot be edited.
    ''' </summary>
    Private Sub nudMeanDemand_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nudMeanDemand.MouseDown

        ' Move the focus away from the control if the current PIN does not have the access level.
        If NoPermisionAtThisAccessLevel(2, Me) = True Then Call picOutputDisplay.Focus()

    End Sub

    ''' <summary>
    ''' Sends the mean demand to the laser, clamped to the peak in fibre pierce, then redraws the
    ''' graph and holds off display updates.
    ''' </summary>
    Private Sub nudMeanDemand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMeanDemand.ValueChanged
        ' Update the demand variable and pass the demand on to the laser to process.

        ' Make sure that the mean demand, peak demand and base demand controls are always in step.
        ' If we are not in fibre pierce mode then the base demand will differ depending on the actual mean and peak demand

        If clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objActual = FeatureStatus.Enabled Then
            'limit the lower Demand for the peak current to meet the mean current demand
            If nudMeanDemand.Value > nudPeakDemand.Value Then
                ' In fibre pierce the mean may not exceed the peak. Maximum is lowered to the peak
                ' before Value is clamped, so the assignment stays in range. The assignment raises
                ' ValueChanged once more, but mean then equals peak, so it does not clamp again.
                ' Maximum stays at the peak until UpdateMeanDemandDisplay widens it.
                nudMeanDemand.Maximum = nudPeakDemand.Value
                nudMeanDemand.Minimum = 0
                nudMeanDemand.Value = nudPeakDemand.Value
            End If

        End If

        ' Calculate the mean current demand percentage based on the mean demand value.
        clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.objDemand = (nudMeanDemand.Value / sinMaxMeanDemandPercentage) * clsParameterLimits.clsMeanCurrentDemand.sinScaledMaxVal
        ' The demand sent is the displayed percentage scaled to the laser's range. For example, a
        ' value of half sinMaxMeanDemandPercentage gives half of sinScaledMaxVal.
        ' UpdateMeanDemandDisplay applies the reverse conversion.
        frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.varDemand = clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.objDemand


        If ((nudMeanDemand.Value > 100) Or (nudPeakDemand.Value > 100)) And (eLaserOutputMode <> OutputMode.Fiber_Pierce) Then
            booRedLining = True
        Else
            booRedLining = False
        End If
        Call DrawExpectedLaserOutputGraphDisplay(Me, picOutputDisplay, _
                                                 intYAxisGraphScaleFactor, _
                                                 eLaserOutputMode, _
                                                 CSng(clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objDemand / clsParameterLimits.clsModulationWidth.lonScaleFactor), _
                                                 CSng(clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor), _
                                                 Convert.ToSingle(nudMeanDemand.Value), _
                                                 Convert.ToSingle(nudPeakDemand.Value), _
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
                                                 0.0)

        ' Shift the focus away from the up/down control
        panOutputParameters.Focus()


        ' While the delay timer runs, the display updates skip, so the laser's older actual value
        ' does not overwrite this demand before the laser has answered it.
        Call UpdateGraphMetrics()
        ' Don't allow any mor edemand commands to go out until the laser has had time to respond to our last ones
        Call RestartUpdateDelayTimer()
    End Sub

    ''' <summary>
    ''' Shows the laser's actual mean demand as a percentage. In fibre pierce the value is held at
    ''' or below the peak.
    ''' </summary>
    Private Sub UpdateMeanDemandDisplay()
        ' Don't update the control if the laser is busy processing a request.
        If (Not tmrUpdateDelay.Enabled) And (Not nudMeanDemand.Focused) Then
            ' Now we can display the current values.

            If clsParameterSetData(clsActiveSet.objActual).clsFibrePierceEnabled.objActual = FeatureStatus.Disabled Then
                nudMeanDemand.Maximum = sinMaxMeanDemandPercentage
                nudMeanDemand.Minimum = 0
                nudMeanDemand.Value = (clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.objActual / clsParameterLimits.clsMeanCurrentDemand.sinScaledMaxVal) * sinMaxMeanDemandPercentage
            Else
                ' When the mean is within the peak, the full range is restored in case an earlier
                ' clamp lowered Maximum.
                If nudMeanDemand.Value > nudPeakDemand.Value Then
                    nudMeanDemand.Maximum = nudPeakDemand.Value
                    nudMeanDemand.Minimum = 0
                    nudMeanDemand.Value = nudPeakDemand.Value
                Else
                    nudMeanDemand.Maximum = sinMaxMeanDemandPercentage
                    nudMeanDemand.Minimum = 0
                    nudMeanDemand.Value = (clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.objActual / clsParameterLimits.clsMeanCurrentDemand.sinScaledMaxVal) * sinMaxMeanDemandPercentage
                End If

            End If
            ' With multipliers of 1, 10 and 100, the step is 0.1, 1 and 10, matching the single
            ' decimal place.
            nudMeanDemand.Increment = 0.1 * intMeanDemandMultiplier
            nudMeanDemand.DecimalPlaces = 1
        End If
    End Sub

    ''' <summary>
    ''' The menu index maps to the multiplier as 10 to the power of the index: x0.1, x1 and x10 give
    ''' 1, 10 and 100. The label shows the multiplier divided by 10, and UpdateMeanDemandDisplay
    ''' turns it into an increment of 0.1 times the multiplier.
    ''' </summary>
    Private Sub cMenuMeanDemandMultiplier_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim cMenuItem As MenuItem
        Dim cMenuItem2 As MenuItem

        ' Cast the sender as a menu item.
        cMenuItem = CType(sender, MenuItem)

        ' Select / deselect the other menu items.
        For Each cMenuItem2 In cMenuMeanDemandMultiplier.MenuItems
            ' The items behave as a radio group: only the clicked item stays checked.
            If cMenuItem2 IsNot cMenuItem Then
                cMenuItem2.Checked = False
            End If
        Next

        ' Select this menu item.
        cMenuItem.Checked = True

        ' Read the multiplier value.
        intMeanDemandMultiplier = 10 ^ sender.Index

        ' Display the new value.
        labMeanDemandMultiplier.Text = "x" & (intMeanDemandMultiplier / 10).ToString

        ' The focus moves to the graph so the up-down control is not left focused, since a focused
        ' control blocks its display updates.
        Call picOutputDisplay.Focus()

    End Sub


    ' *********************************************************************************************************
    '                             Sub Procedure: UpdatePeakDemandDisplay
    '
    '                 Description: Update the Peak Demand display.
    '
    ' *********************************************************************************************************

    Private Sub nudPeakDemand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudPeakDemand.KeyDown

        ' Turn off the arrow key beep on the up-down controls, but not the keyboard entry beep
        If (booAllowUserToEnterParameterValues = False) OrElse (e.KeyCode = System.Windows.Forms.Keys.Up) OrElse (e.KeyCode = System.Windows.Forms.Keys.Down) Then e.SuppressKeyPress = True

    End Sub

    Private Sub nudPeakDemand_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudPeakDemand.Leave

        ' Check for the use deleting the Up/Down controller default value in preperation for inserting their new choice.
        ' If they defocus out of the nud controller then replace the large manual input value with the Up/Down contoller value.
        If String.IsNullOrEmpty(nudPeakDemand.Text) = True Then
            ' An empty field is restored from Value, as in the parameter set number control.
            nudPeakDemand.Text = nudPeakDemand.Value.ToString
        End If

    End Sub

#End Region

End Class

#End Region
