' Keeps the parameter editor form in step with the active parameter set. It reads the set's actual
' values into the controls, writes the user's choices back as demand values, and copies each
' demand into frmStart.LaserServerConnection.LaserData. Status refreshes are skipped while
' tmrUpdateDelay is running, and edit handlers restart that timer, so a refresh cannot overwrite a
' selection the user is still making. Dragging the green line on the output scope changes
' nudMeanDemand, and .pps files are saved and loaded through the file dialogs. Safe mode disables
' editing, and leaving it re-enables only the controls that suit the output mode.
Imports System.IO
Imports FLCONST2
Imports FiberView.modLaserDefs
Imports FiberView.modSubroutines
Imports FiberView.modFunctions

Partial Public Class frmOldParameterEditor
    Inherits System.Windows.Forms.Form

#Region " Old Declarations Brought Across "

    'Variables used for dragging with the mouse when the cursor is on the green horizontal line
    'on the output scope display.

    Private Enum ClosedLoopControlMode As Integer
        ''' <summary>
        ''' The values are the item indexes of cboClosedLoopMode, so they are assigned straight to
        ''' SelectedIndex.
        ''' </summary>
        ClosedLoopControlOff = 0
        ClosedLoopControlMean = 1
        ClosedLoopControlPeak = 2
    End Enum

    ''' <summary>
    ''' Combo index order for cboEPCMode. Off leaves both flags disabled, Relative enables only the
    ''' enabled flag, and Absolute enables both the enabled flag and the mode flag.
    ''' </summary>
    Private Enum ExternalPowerControlMode As Integer
        EPCOff = 0
        EPCRelative = 1
        EPCAbsolute = 2
    End Enum

    ''' <summary>
    ''' Holds the x and y integers that GetCursorPos fills in for the cursor position.
    ''' </summary>
    Private Structure POINTAPI
        Public x As Integer
        Public y As Integer
    End Structure

    ''' <summary>
    ''' Releases the device context that the scope mouse handlers take with GetDC before each pixel
    ''' read.
    ''' </summary>
    Private Declare Function ReleaseDC Lib "user32" (ByVal hWnd As IntPtr, ByVal hDC As IntPtr) As Integer

    ''' <summary>
    ''' Values follow the item order of a trigger mode combo box.
    ''' </summary>
    Private Enum TriggerMode As Integer
        TriggerInternal = 0
        TriggerExternalGated = 1
        TriggerExternalEdge = 2
    End Enum
#End Region

#Region " Old Methods Brought Across "

#Region "Update Status Display Routines"
    ''' <summary>
    ''' Closed loop mode is derived from two actual flags. External vari mode and vari mode both
    ''' enabled selects Peak, external vari mode alone selects Mean, and anything else selects Off.
    ''' Nothing changes while the delay timer runs or the list is dropped down, so the user's
    ''' pending choice stays in place.
    ''' </summary>
    Private Sub UpdateClosedLoopDisplay()
        If Me.tmrUpdateDelay.Enabled = False Then
            If Not cboClosedLoopMode.DroppedDown Then
                ' The external flag is tested first, so vari mode on its own still shows Off.
                If clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.objActual = LaserConstants.FeatureStatus.enEnabled Then
                    If clsParameterSetData(clsActiveSet.objActual).clsVariMode.objActual = LaserConstants.FeatureStatus.enEnabled Then
                        cboClosedLoopMode.SelectedIndex = ClosedLoopControlMode.ClosedLoopControlPeak
                    Else
                        cboClosedLoopMode.SelectedIndex = ClosedLoopControlMode.ClosedLoopControlMean
                    End If
                Else
                    cboClosedLoopMode.SelectedIndex = ClosedLoopControlMode.ClosedLoopControlOff
                End If
            End If
        End If
    End Sub

#Region " EPC Method Brought Across "

    ''' <summary>
    ''' Fires before the list can open. When NoPermisionAtThisAccessLevel(2, Me) returns True, focus
    ''' moves to the scope picture box.
    ''' </summary>
    Private Sub cboEPCMode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboEPCMode.MouseDown
        'Draw focus to picture box so combo box cannot be double clicked by user and changed
        If NoPermisionAtThisAccessLevel(2, Me) = True Then picOutputDisplay.Focus()
    End Sub

    Private Sub cboEPCMode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEPCMode.GotFocus
        'Allow time for user to make changes to all parameters.
        Call RestartUpdateDelayTimer()
    End Sub

    ''' <summary>
    ''' Also fires when UpdateEPCDisplay changes SelectedIndex, so the same two flags are then
    ''' written back as demand. An index outside the three cases (such as -1) writes nothing but
    ''' still restarts the timer.
    ''' </summary>
    Private Sub cboEPCMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEPCMode.SelectedIndexChanged
        ' Each case sets both the local demand and the server-side varDemand for the enabled flag
        ' and the mode flag, so the two stores hold the same pair.
        Select Case cboEPCMode.SelectedIndex
            Case ExternalPowerControlMode.EPCOff
                clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.objDemand = LaserConstants.FeatureStatus.enDisabled
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.objDemand
                clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.objDemand = LaserConstants.FeatureStatus.enDisabled
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.objDemand
            Case ExternalPowerControlMode.EPCAbsolute
                clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.objDemand = LaserConstants.FeatureStatus.enEnabled
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.objDemand
                clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.objDemand = LaserConstants.FeatureStatus.enEnabled
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.objDemand
            Case ExternalPowerControlMode.EPCRelative 'EPC Relative
                clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.objDemand = LaserConstants.FeatureStatus.enEnabled
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.objDemand
                clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.objDemand = LaserConstants.FeatureStatus.enDisabled
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.varDemand = clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.objDemand
        End Select
        ' Delays the next status refresh so the actual values read back do not reset the combo
        ' before the laser has taken the new demand.
        Call RestartUpdateDelayTimer()
    End Sub

    ''' <summary>
    ''' Reverse of the mapping in cboEPCMode_SelectedIndexChanged, read from actual values. For
    ''' example, enabled plus mode disabled gives index 1 (Relative).
    ''' </summary>
    Private Sub UpdateEPCDisplay()
        If Me.tmrUpdateDelay.Enabled = False Then
            If Not cboEPCMode.DroppedDown Then
                If clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.objActual = LaserConstants.FeatureStatus.enEnabled Then
                    If clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.objActual = LaserConstants.FeatureStatus.enEnabled Then
                        cboEPCMode.SelectedIndex = ExternalPowerControlMode.EPCAbsolute
                    Else
                        cboEPCMode.SelectedIndex = ExternalPowerControlMode.EPCRelative
                    End If
                Else
                    cboEPCMode.SelectedIndex = ExternalPowerControlMode.EPCOff
                End If
            End If
        End If
    End Sub
#End Region

#Region "Output Scope"
    ''' <summary>
    ''' Starts a drag only when the pixel under the cursor is green and so are its neighbours.
    ''' Pixels 3 to the left and right mean a horizontal line, which starts a vertical (mean demand)
    ''' drag. Pixels 3 above and below mean a vertical line, which starts a horizontal drag.
    ''' </summary>
    Private Sub picOutputDisplay_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutputDisplay.MouseDown
        ' If you click and drag on the green horizonal line, you can set the
        ' Mean Demand on the output scope display.
        Dim point As POINTAPI
        ' Gets the cursor position that the pixel reads sample around; the grab points come from
        ' e.X and e.Y.
        GetCursorPos(point)
        Dim hDC As IntPtr = GetDC(0)
        Dim col As Color = ColorTranslator.FromOle(GetPixel(hDC, point.x, point.y))
        If col = Color.Green Then
            Dim col1 As Color = ColorTranslator.FromOle(GetPixel(hDC, point.x + 3, point.y))
            Dim col2 As Color = ColorTranslator.FromOle(GetPixel(hDC, point.x - 3, point.y))
            ' The horizontal test runs first, so where both lines meet the vertical drag wins.
            If col1 = Color.Green And col2 = Color.Green Then
                picOutputDisplay.Cursor = Cursors.SizeNS
                ' Holds the grab point; MouseMove measures each step from here.
                intYStart = e.Y
                booDraggingYEnabled = True
            Else
                Dim col3 As Color = ColorTranslator.FromOle(GetPixel(hDC, point.x, point.y + 3))
                Dim col4 As Color = ColorTranslator.FromOle(GetPixel(hDC, point.x, point.y - 3))
                If col3 = Color.Green And col4 = Color.Green Then
                    picOutputDisplay.Cursor = Cursors.SizeWE
                    intXStart = e.X
                    booDraggingXEnabled = True
                End If
            End If
        End If
        ' Runs on every path, so the device context is freed whether or not a drag starts.
        ReleaseDC(IntPtr.Zero, hDC)
    End Sub

    ''' <summary>
    ''' Performs the same pixel test as MouseDown, but only to choose the cursor shape. Then, if a
    ''' vertical drag is active, it applies the change in mouse position to the mean demand.
    ''' </summary>
    Private Sub picOutputDisplay_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutputDisplay.MouseMove
        Dim intXLength, intYLength As Integer
        Dim point As POINTAPI
        GetCursorPos(point)
        Dim hDC As IntPtr = GetDC(0)
        Dim col As Color = ColorTranslator.FromOle(GetPixel(hDC, point.x, point.y))
        If col = Color.Green Then
            Dim col1 As Color = ColorTranslator.FromOle(GetPixel(hDC, point.x + 3, point.y))
            Dim col2 As Color = ColorTranslator.FromOle(GetPixel(hDC, point.x - 3, point.y))
            If col1 = Color.Green And col2 = Color.Green Then
                picOutputDisplay.Cursor = Cursors.SizeNS
            Else
                Dim col3 As Color = ColorTranslator.FromOle(GetPixel(hDC, point.x, point.y + 3))
                Dim col4 As Color = ColorTranslator.FromOle(GetPixel(hDC, point.x, point.y - 3))
                If col3 = Color.Green And col4 = Color.Green Then
                    picOutputDisplay.Cursor = Cursors.SizeWE
                End If
            End If
        Else
            ' The cursor returns to default only when no drag is active, so the drag cursor
            ' remains when the pointer leaves the line mid-drag.
            If booDraggingXEnabled = False And booDraggingYEnabled = False Then
                picOutputDisplay.Cursor = Cursors.Default
            End If
        End If
        ReleaseDC(IntPtr.Zero, hDC)

        ' Screen Y grows downward, so intYStart - e.Y is positive when moving up, which raises the
        ' demand.
        If booDraggingYEnabled = True Then
            intXLength = 0
            intYLength = intYStart - e.Y
            ' Each pixel moved is worth 0.1 of demand, clamped to the control's range. For
            ' example, moving up 20 pixels from 40.0 gives 40 + 20 * 0.1 = 42.0, and moving down
            ' past Minimum stops at Minimum.
            nudMeanDemand.Value = Math.Max(nudMeanDemand.Minimum, Math.Min(nudMeanDemand.Maximum, nudMeanDemand.Value + CDec(intYLength * 0.1)))
            ' Moving the reference to the current Y makes each MouseMove apply only its own step,
            ' not the total since MouseDown.
            intYStart = e.Y
        ElseIf booDraggingXEnabled = True Then
            intXLength = e.X - intXStart
            intYLength = 0
        End If
    End Sub

    ''' <summary>
    ''' Ends any drag, whichever direction it was, and resets the cursor.
    ''' </summary>
    Private Sub picOutputDisplay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutputDisplay.MouseUp
        picOutputDisplay.Cursor = Cursors.Default
        booDraggingXEnabled = False
        booDraggingYEnabled = False
    End Sub
#End Region

    ''' <summary>
    ''' Refreshes every status control from the active set in turn. UpdateGraphMetrics runs last,
    ''' after the demand and output mode refresh calls.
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
        UpdateClosedLoopDisplay()
        UpdateOutputModeDisplay()
        UpdateTriggerModeDisplay()
        UpdateGraphMetrics()
    End Sub
#End Region

#Region " Graph Methods Brought Across "

    ''' <summary>
    ''' Derives the duty cycle from demand width and frequency, each divided by its limit scale
    ''' factor. It then derives the base demand percentage for the current output mode and the
    ''' derated fiber pierce scale factor from that percentage.
    ''' </summary>
    Private Sub UpdateGraphMetrics()
        Dim sinDutyCycle As Single
        Dim sinFrequency As Single
        Dim sinWidth As Single

        ' Scaled width. It must share time units with the period from the frequency for the ratio
        ' to be meaningful.
        sinWidth = CSng(clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objDemand / clsParameterLimits.clsModulationWidth.lonScaleFactor)
        ' A zero frequency gives a zero period here rather than a division by zero.
        If clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor = 0 Then
            sinFrequency = 0
        Else
            ' Period is the reciprocal of frequency. For example, a scaled frequency of 100 gives
            ' a period of 0.01.
            sinFrequency = CSng(1 / (clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor))
        End If
        ' For example, width 0.002 with period 0.01 gives a duty cycle of 0.2, shown as 20.0%. A
        ' zero width or a zero period falls back to 1 (100%).
        If sinWidth <> 0 And sinFrequency <> 0 Then
            sinDutyCycle = sinWidth / sinFrequency
        Else
            sinDutyCycle = 1
        End If

        labDutyCycleVal.Text = My.Resources.FiberViewResource.rs_frmParameterEditor_labDutyCycle_T & " " & (sinDutyCycle * 100).ToString("0.0") & "%"

        Dim labBaseDemandPercent As Single
        ' For an output mode not listed here, the base demand stays 0.
        Select Case eLaserOutputMode
            Case modLaserDefs.OutputMode.CW
                labBaseDemandPercent = sinDutyCycle * nudMeanDemand.Value
            Case modLaserDefs.OutputMode.Single_Sector_Pulse
                labBaseDemandPercent = sinDutyCycle * nudPeakDemand.Value
            Case modLaserDefs.OutputMode.Fiber_Pierce
                Dim sinBaseDemandPeakDiff As Single
                ' In fiber pierce, the mean drops by the peak-over-mean excess weighted by duty.
                ' For example, mean 40, peak 80 and duty 0.25 give 40 - 40 * 0.25 = 30.
                sinBaseDemandPeakDiff = CSng((nudPeakDemand.Value - nudMeanDemand.Value)) * sinDutyCycle
                labBaseDemandPercent = CSng(nudMeanDemand.Value) - sinBaseDemandPeakDiff
                ' A high peak or duty can push the result below zero, so it is clamped at 0.
                If labBaseDemandPercent < 0 Then labBaseDemandPercent = 0
        End Select
        labBaseDemandVal.Text = labBaseDemand.Text & " " & labBaseDemandPercent.ToString("0.0") & "%"
        ' Falls linearly from 2.0 at 0% base demand to 1.5 at 100%. For example, 30% gives 2 -
        ' 0.15 = 1.85.
        sinDeratedFiberPierceScaleFactor = CSng(2 - 0.005 * labBaseDemandPercent)
    End Sub
#End Region

#Region " Parameter Set File Handling Brought Across "

    ''' <summary>
    ''' Asks for a .pps name and rejects names longer than intMaxParameterSetNameLength. It confirms
    ''' an overwrite itself, then sets the product name label, the local demand and actual save
    ''' name, and the server save name before writing the active set to the file.
    ''' </summary>
    Private Sub SaveProductParameterSet()
        Dim fso As New Scripting.FileSystemObject
        Dim intDialogResult As DialogResult
        Dim intFileNumber As Integer

        SaveFileDialog1.Title = My.Resources.FiberViewResource.rs_frmOldParameterEditor_Save_Product_Parameter_Set
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.InitialDirectory = strApplicationFileFolder & "\ParameterSetData"
        SaveFileDialog1.Filter = "Product Parameter Sets (*.pps)|*.pps"
        ' Switched off because the method asks its own overwrite question after the length check.
        SaveFileDialog1.OverwritePrompt = False
        intDialogResult = SaveFileDialog1.ShowDialog()
        If intDialogResult <> DialogResult.Cancel Then
            ' Only the name without extension is measured, so the .pps extension does not count
            ' toward the limit.
            If Len(System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)) > intMaxParameterSetNameLength Then
                MessageBox.Show(My.Resources.FiberViewResource.rs_frmOldParameterEditor_Maximum_parameter_set_filename_length_is_ & _
                                           intMaxParameterSetNameLength.ToString & My.Resources.FiberViewResource.rs_frmOldParameterEditor__characters_, My.Resources.FiberViewResource.rs_frmOldParameterEditor_Filename_Too_Long, _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The object is used only for the existence test below.
            fso = CreateObject("Scripting.FileSystemObject")
            If fso.FileExists(SaveFileDialog1.FileName) = True Then
                intDialogResult = MessageBox.Show(My.Resources.FiberViewResource.rs_frmOldParameterEditor_Product_parameter_set_ & System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName).ToString _
                               & My.Resources.FiberViewResource.rs_frmOldParameterEditor__already_exists__OK_to_overwrite__, My.Resources.FiberViewResource.rs_frmOldParameterEditor_Confirm_Overwrite, _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' Answering No changes nothing, leaving the label, the save name and the file as
                ' they were.
                If intDialogResult = DialogResult.Yes Then
                    labProductNameVal.Text = System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName).ToString

                    'Allow time for user/serial communication updates.
                    RestartUpdateDelayTimer()

                    'Update product name in demand used for screen realtime updates and to log into the Laser server.
                    clsParameterSetData(clsActiveSet.objActual).clsSaveName.objDemand = labProductNameVal.Text
                    ' Setting actual as well as demand lets later refreshes show the new name at
                    ' once.
                    clsParameterSetData(clsActiveSet.objActual).clsSaveName.objActual = clsParameterSetData(clsActiveSet.objActual).clsSaveName.objDemand
                    'Update product name in demand used for screen realtime updates and to log into the Laser server.
                    frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsSaveName.varDemand = clsParameterSetData(clsActiveSet.objActual).clsSaveName.objDemand

                    'Write laser parameter data to file.
                    SaveProductParameterSetFile(SaveFileDialog1.FileName, clsParameterSetData(clsActiveSet.objActual), Me)
                End If
            Else
                labProductNameVal.Text = System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)

                'Allow time for user/serial communication updates.
                RestartUpdateDelayTimer()

                'Update product name in demand used for screen realtime updates and to log into the Laser server.
                clsParameterSetData(clsActiveSet.objActual).clsSaveName.objDemand = labProductNameVal.Text
                clsParameterSetData(clsActiveSet.objActual).clsSaveName.objActual = clsParameterSetData(clsActiveSet.objActual).clsSaveName.objDemand
                'Update product name in demand used for screen realtime updates and to log into the Laser server.
                frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objActual).clsSaveName.varDemand = clsParameterSetData(clsActiveSet.objActual).clsSaveName.objDemand
                'Write laser parameter data to file.
                SaveProductParameterSetFile(SaveFileDialog1.FileName, clsParameterSetData(clsActiveSet.objActual), Me)
            End If
            fso = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Asks for a .pps file and confirms the download to the active storage location. It then loads
    ''' the file into the active set, writes that whole set to the server and copies demand into
    ''' actual for it.
    ''' </summary>
    Private Sub OpenProductParameterSet()
        Dim intDialogResult As DialogResult
        Dim intFileNumber As Integer

        OpenFileDialog1.Title = My.Resources.FiberViewResource.rs_frmOldParameterEditor_Open_Product_Parameter_Set
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.InitialDirectory = strApplicationFileFolder & "\ParameterSetData"
        OpenFileDialog1.Filter = "Product Parameter Sets (*.pps)|*.pps"
        intDialogResult = OpenFileDialog1.ShowDialog()
        If intDialogResult <> DialogResult.Cancel Then
            intDialogResult = MessageBox.Show(My.Resources.FiberViewResource.rs_frmOldParameterEditor_OK_to_download_Product_Parameter_Set___ & System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName).ToString & " ' " & Environment.NewLine & _
                                              My.Resources.FiberViewResource.rs_frmOldParameterEditor_to_Laser_storage_location_ & clsActiveSet.objActual.ToString & My.Resources.FiberViewResource.rs_frmOldParameterEditor___, My.Resources.FiberViewResource.rs_frmOldParameterEditor_Confirm_Product_Parameter_Set_Download, _
                                              MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If intDialogResult = DialogResult.Yes Then
                labProductNameVal.Text = System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)

                ' The loaded object replaces the active slot entry. It must be in place before the
                ' server write and the demand-to-actual copy, which both work from the set number.
                clsParameterSetData(clsActiveSet.objActual) = modSubroutines.OpenProductParameterSetFile((OpenFileDialog1.FileName), Me)
                'Write settings to the server.
                frmStart.WriteEntireParameterSetStatusToServer(clsActiveSet.objActual)
                'Update actual values with demand values for selected parameter set number.
                modSubroutines.MakeActualEqualDemandForParameterSet(clsActiveSet.objActual)
            End If
        End If
    End Sub
#End Region

#Region " Enable/Disable Times Subs Brought Across "
    ''' <summary>
    ''' Restarts the countdown from its full interval, during which the Update display routines
    ''' leave the controls alone. It does nothing until the form has loaded or while a parameter set
    ''' is loading.
    ''' </summary>
    Private Sub RestartUpdateDelayTimer()
        If booFormLoaded = True And booLoadingParameterSet = False Then
            ' Disabling and then re-enabling the timer resets any time already elapsed, so each
            ' edit extends the delay.
            tmrUpdateDelay.Enabled = False
            tmrUpdateDelay.Enabled = True
        End If
    End Sub
#End Region

#Region " Safe Mode Routines Brought Across "
    ''' <summary>
    ''' Disables every editing control and both open and save commands, and shows the safe mode text
    ''' in place of the product name.
    ''' </summary>
    Private Sub PutControlsIntoSafeMode()
        labProductNameVal.Text = My.Resources.FiberViewResource.rs_SAFE_MODE
        nudParameterSetNumber.Enabled = False
        cboOutputMode.Enabled = False
        nudMeanDemand.Enabled = False
        nudPeakDemand.Enabled = False
        nudFrequency.Enabled = False
        nudWidth.Enabled = False
        nudRampUp.Enabled = False
        nudRampDown.Enabled = False
        cboTriggerMode.Enabled = False
        cboClosedLoopMode.Enabled = False
        cboEPCMode.Enabled = False
        tslbtnOpen.Enabled = False
        tslbtnSave.Enabled = False
        mslFile_Open.Enabled = False
        mslFile_Save.Enabled = False
    End Sub

    ''' <summary>
    ''' Re-enables the controls shared by all modes, then enables only the demand, frequency and
    ''' width controls that suit the output mode. The product name is cleared, to be filled by a
    ''' later refresh.
    ''' </summary>
    Private Sub TakeControlsOutOfSafeMode()
        labProductNameVal.Text = ""
        nudParameterSetNumber.Enabled = True
        cboOutputMode.Enabled = True
        nudRampUp.Enabled = True
        nudRampDown.Enabled = True
        cboTriggerMode.Enabled = True

        cboClosedLoopMode.Enabled = True
        cboEPCMode.Enabled = True
        tslbtnOpen.Enabled = True
        tslbtnSave.Enabled = True
        mslFile_Open.Enabled = True
        mslFile_Save.Enabled = True

        ' Index 0 is CW, 1 is single pulse and 2 is fiber pierce. For any other index, including
        ' -1, the demand, frequency and width controls keep the disabled state set by
        ' PutControlsIntoSafeMode.
        Select Case cboOutputMode.SelectedIndex
            Case 0 'CW
                nudFrequency.Enabled = False
                labFrequencyMultiplier.Enabled = False
                nudWidth.Enabled = False
                labWidthMultiplier.Enabled = False

                nudPeakDemand.Enabled = False
                labMeanDemandMultiplier.Enabled = True
                nudMeanDemand.Enabled = True
                labPeakDemandMultiplier.Enabled = False
            Case 1 'Single Pulse
                nudFrequency.Enabled = True
                labFrequencyMultiplier.Enabled = True
                nudWidth.Enabled = True
                labWidthMultiplier.Enabled = True
                labMeanDemandMultiplier.Enabled = False
                nudMeanDemand.Enabled = False
                nudPeakDemand.Enabled = True
                labPeakDemandMultiplier.Enabled = True
            Case 2 'Fiber Pierce
                nudFrequency.Enabled = True
                labFrequencyMultiplier.Enabled = True
                nudWidth.Enabled = False
                labWidthMultiplier.Enabled = False

                labMeanDemandMultiplier.Enabled = True
                nudMeanDemand.Enabled = True
                nudPeakDemand.Enabled = True
                labPeakDemandMultiplier.Enabled = True
        End Select
    End Sub
#End Region

#End Region

End Class
