' Holds the parameter editor's helper routines. It loads a product parameter set file into the
' slot being edited and sends it to the server. It sets spinner ranges and enabled states for the
' current output mode, builds the right-click multiplier menus, and opens the pierce-detect and
' shape forms. The routines share form state: booLocallyLoadingParameterSet marks a local load,
' during which RestartUpdateDelayTimer does nothing. A load also hands control from
' tmrUpdateDisplay to tmrLoadParameterSet. The pierce-detect list is rebuilt only while
' tmrUpdateDelay is idle and no output-mode change is in progress.
Option Explicit On

Imports System.IO
Imports System.Threading
Imports LaserRemoting
Imports PRIRIVIK.modLaserDefs
Imports FLCONST2.LaserConstants
Imports FiberView.My.Resources


Partial Public Class frmParameterEditor
    Inherits System.Windows.Forms.Form

#Region " Declarations "



    ''' <summary>
    ''' Steps of a library shape load sequence, with values rising from InitialState to LastState;
    ''' the values have gaps rather than running consecutively.
    ''' </summary>
    Private Enum LibraryShapeLoadStates
        InitialState = 0
        TimeToGetDataFromServer = 10
        CheckParametersAreValidForChosenMode = 14
        ContinueAccordingToResults = 18
        LastState = 20
    End Enum

    Private Enum TriggerMode
        TriggerInternal
        TriggerExternalGated
        TriggerExternalEdge
    End Enum

    Private Enum ExternalPowerControlMode
        EPCOff
        EPCRelative
        EPCAbsolute
    End Enum

#End Region

#Region " Editing product parameter set routines "

    ''' <summary>
    ''' Lets the user pick a .pps file and confirm it, then replaces clsParameterSetData at
    ''' bytEditingParameterSetNumber with the file's contents. It then calls
    ''' MakeActualEqualDemandForParameterSet for that slot and writes the whole set to the server
    ''' through frmStart. Finally it hands refreshing over to tmrLoadParameterSet.
    ''' </summary>
    Private Sub OpenProductParameterSet()

        Dim dlgFileSaveAsResult As DialogResult

        Dim fso As New Scripting.FileSystemObject
        ' Creates the ParameterSetData folder under the application folder when it is missing, so
        ' the dialog's InitialDirectory points at an existing folder.
        If fso.FolderExists(strApplicationFileFolder & "\ParameterSetData") = False Then MkDir(strApplicationFileFolder & "\ParameterSetData")
        fso = Nothing

        OpenFileDialog1.Title = FiberViewResource.rs_frmParameterEditor_Open_Product_Parameter_Set
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.InitialDirectory = strApplicationFileFolder & "\ParameterSetData"
        OpenFileDialog1.Filter = "Product Parameter Sets (*.pps)|*.pps"
        dlgFileSaveAsResult = OpenFileDialog1.ShowDialog
        ' Only Cancel aborts; any other dialog result goes on to the Yes/No confirmation, which
        ' names the target slot number.
        If dlgFileSaveAsResult <> Windows.Forms.DialogResult.Cancel Then
            If System.Windows.Forms.MessageBox.Show(FiberViewResource.rs_frmParameterEditor_OK_to_download_Product_Parameter_Set_file_name___ & System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName.ToString) & " ' " & Environment.NewLine & FiberViewResource.rs_frmParameterEditor_to_Laser_storage_location_ & bytEditingParameterSetNumber.ToString & " ?", FiberViewResource.rs_frmParameterEditor_Confirm_Product_Parameter_Set_Download, System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = DialogResult.Yes Then
                ' The product name box is cleared before the new set is loaded into the slot.
                Me.txtProductNameVal.Text = ""
                clsParameterSetData(bytEditingParameterSetNumber) = OpenProductParameterSetFile(OpenFileDialog1.FileName, Me)
                MakeActualEqualDemandForParameterSet(bytEditingParameterSetNumber)
                frmStart.WriteEntireParameterSetStatusToServer(bytEditingParameterSetNumber)
                ' The flag is set and the display timer stopped before tmrLoadParameterSet starts.
                ' While the flag is True, RestartUpdateDelayTimer leaves tmrUpdateDelay alone.
                booLocallyLoadingParameterSet = True
                Me.tmrUpdateDisplay.Enabled = False
                Me.tmrLoadParameterSet.Enabled = True
            End If
        End If
    End Sub

#End Region

#Region " Basic Routines "

    ''' <summary>
    ''' Disabling and then re-enabling tmrUpdateDelay restarts its interval from zero, so repeated
    ''' edits keep pushing the tick back. While it runs, UpdatePierceDetectDisplay skips its
    ''' refresh. Nothing happens before the form is loaded or during a local parameter set load.
    ''' </summary>
    Private Sub RestartUpdateDelayTimer()

        If booFormLoaded = True And booLocallyLoadingParameterSet = False Then
            tmrUpdateDelay.Enabled = False
            tmrUpdateDelay.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Sets spinner limits for eLaserOutputMode. Frequency maxima are multiplied by
    ''' cHertzToKiloHertz and width limits by 1.0E+06, so a scaled width maximum of 0.0001 becomes
    ''' 100. Fiber_Pierce caps mean demand at the peak percentage, scales peak demand by
    ''' sinFibrePierceScaleFactor and fixes the frequency maximum at 10. Modes not listed leave all
    ''' limits as they were, and no case sets nudFrequency.Minimum.
    ''' </summary>
    Private Sub SetInitialControlLimitsDependingOnOutputMode()

        Select Case eLaserOutputMode

            Case OutputMode.CW

                nudMeanDemand.Maximum = CDec(sinMaxMeanDemandPercentage)
                nudMeanDemand.Minimum = 0.0
                nudPeakDemand.Maximum = sinMaxPeakDemandPercentage
                nudPeakDemand.Minimum = 0.0

                nudFrequency.Maximum = CDec(clsParameterLimits.clsModulationFrequency.sinScaledMaxVal * cHertzToKiloHertz)
                nudWidth.Maximum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMaxVal * 1.0E+06F)
                nudWidth.Minimum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMinVal * 1.0E+06F)

            Case OutputMode.Fiber_Pierce

                nudMeanDemand.Maximum = sinMaxPeakDemandPercentage
                nudMeanDemand.Minimum = 0.0
                nudPeakDemand.Maximum = sinMaxPeakDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor
                nudPeakDemand.Minimum = 0.0

                nudFrequency.Maximum = 10
                nudWidth.Maximum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMaxVal * 1.0E+06F)
                nudWidth.Minimum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMinVal * 1.0E+06F)

            Case OutputMode.Sine

                nudMeanDemand.Maximum = CDec(sinMaxMeanDemandPercentage)
                nudMeanDemand.Minimum = 0.0
                nudPeakDemand.Maximum = sinMaxPeakDemandPercentage
                nudPeakDemand.Minimum = 0.0

                nudFrequency.Maximum = CDec(clsParameterLimits.clsModulationFrequency.sinScaledMaxVal * cHertzToKiloHertz)
                nudWidth.Maximum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMaxVal * 1.0E+06F)
                nudWidth.Minimum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMinVal * 1.0E+06F)

            Case OutputMode.Single_Sector_Pulse

                nudMeanDemand.Maximum = CDec(sinMaxMeanDemandPercentage)
                nudMeanDemand.Minimum = 0.0
                nudPeakDemand.Maximum = sinMaxPeakDemandPercentage
                nudPeakDemand.Minimum = 0.0

                nudFrequency.Maximum = CDec(clsParameterLimits.clsModulationFrequency.sinScaledMaxVal * cHertzToKiloHertz)
                nudWidth.Maximum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMaxVal * 1.0E+06F)
                nudWidth.Minimum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMinVal * 1.0E+06F)

            ' Covers every dynamic user mode from STARTDYNAMICUSER to ENDDYNAMICUSER inclusive,
            ' with the same limits as Sine and Single_Sector_Pulse.
            Case OutputMode.STARTDYNAMICUSER To OutputMode.ENDDYNAMICUSER

                nudMeanDemand.Maximum = CDec(sinMaxMeanDemandPercentage)
                nudMeanDemand.Minimum = 0.0
                nudPeakDemand.Maximum = sinMaxPeakDemandPercentage
                nudPeakDemand.Minimum = 0.0

                nudFrequency.Maximum = CDec(clsParameterLimits.clsModulationFrequency.sinScaledMaxVal * cHertzToKiloHertz)
                nudWidth.Maximum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMaxVal * 1.0E+06F)
                nudWidth.Minimum = CDec(clsParameterLimits.clsModulationWidth.sinScaledMinVal * 1.0E+06F)

        End Select

    End Sub

    ''' <summary>
    ''' Enables or disables spinners and their multiplier labels by mode. CW leaves only mean demand
    ''' editable. Fiber_Pierce and Sine allow frequency, mean and peak but not width.
    ''' Single_Sector_Pulse and the dynamic user modes allow frequency, width and peak but not mean.
    ''' Any other mode leaves the states unchanged.
    ''' </summary>
    Private Sub SetControlAvailabilityDependingOnOutputMode()

        Select Case eLaserOutputMode

            Case OutputMode.CW

                nudFrequency.Enabled = False
                labFrequencyMultiplier.Enabled = False
                nudWidth.Enabled = False
                labWidthMultiplier.Enabled = False
                nudPeakDemand.Enabled = False
                labMeanDemandMultiplier.Enabled = True
                nudMeanDemand.Enabled = True
                labPeakDemandMultiplier.Enabled = False

            Case OutputMode.Fiber_Pierce

                nudFrequency.Enabled = True
                labFrequencyMultiplier.Enabled = True

                nudWidth.Enabled = False
                labWidthMultiplier.Enabled = False
                labMeanDemandMultiplier.Enabled = True
                nudMeanDemand.Enabled = True
                nudPeakDemand.Enabled = True
                labPeakDemandMultiplier.Enabled = True

            Case OutputMode.Sine

                nudFrequency.Enabled = True
                labFrequencyMultiplier.Enabled = True

                nudWidth.Enabled = False
                labWidthMultiplier.Enabled = False
                labMeanDemandMultiplier.Enabled = True
                nudMeanDemand.Enabled = True
                nudPeakDemand.Enabled = True
                labPeakDemandMultiplier.Enabled = True

            Case OutputMode.Single_Sector_Pulse

                nudFrequency.Enabled = True
                labFrequencyMultiplier.Enabled = True

                nudWidth.Enabled = True
                labWidthMultiplier.Enabled = True
                labMeanDemandMultiplier.Enabled = False
                nudMeanDemand.Enabled = False
                nudPeakDemand.Enabled = True
                labPeakDemandMultiplier.Enabled = True

            Case OutputMode.STARTDYNAMICUSER To OutputMode.ENDDYNAMICUSER

                nudFrequency.Enabled = True
                labFrequencyMultiplier.Enabled = True

                nudWidth.Enabled = True
                labWidthMultiplier.Enabled = True
                labMeanDemandMultiplier.Enabled = False
                nudMeanDemand.Enabled = False
                nudPeakDemand.Enabled = True
                labPeakDemandMultiplier.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Locks or unlocks the set-number and output-mode selectors together while the output mode is
    ''' being changed.
    ''' </summary>
    Private Sub SetControlsEnabledStateWhileChangingOutputMode(ByVal booRequiredState As Boolean)

        nudParameterSetNumber.Enabled = booRequiredState
        cboOutputMode.enabled = booRequiredState

    End Sub

#End Region

#Region " Multiplier Context Menu "

    ''' <summary>
    ''' Builds one context menu per quantity, attached to the spinner, its multiplier label and its
    ''' caption label, with one click handler shared by all items. The stored integer for the
    ''' checked item differs by quantity: 10 for demands, 100 for frequency and ramps, 1 for width.
    ''' Every label still reads x1. MenuItems.Add appends, so calling this twice would duplicate the
    ''' entries.
    ''' </summary>
    Private Sub InitialiseContextMenu()

        Dim cMenuItem1 As MenuItem
        Dim cMenuItem2 As MenuItem
        Dim cMenuItem3 As MenuItem

        cMenuItem1 = cMenuMeanDemandMultiplier.MenuItems.Add("x0.1", AddressOf cMenuMeanDemandMultiplier_Clicked)
        cMenuItem2 = cMenuMeanDemandMultiplier.MenuItems.Add("x1", AddressOf cMenuMeanDemandMultiplier_Clicked)
        cMenuItem3 = cMenuMeanDemandMultiplier.MenuItems.Add("x10", AddressOf cMenuMeanDemandMultiplier_Clicked)
        nudMeanDemand.ContextMenu = cMenuMeanDemandMultiplier
        labMeanDemandMultiplier.ContextMenu = cMenuMeanDemandMultiplier
        labMeanDemand.ContextMenu = cMenuMeanDemandMultiplier
        ' The cMenuItem variables are reused for every menu; they are kept only to tick the
        ' starting item.
        cMenuItem2.Checked = True
        intMeanDemandMultiplier = 10
        labMeanDemandMultiplier.Text = FiberViewResource.rs_x1

        cMenuItem1 = cMenuPeakDemandMultiplier.MenuItems.Add("x0.1", AddressOf cMenuPeakDemandMultiplier_Clicked)
        cMenuItem2 = cMenuPeakDemandMultiplier.MenuItems.Add("x1", AddressOf cMenuPeakDemandMultiplier_Clicked)
        cMenuItem3 = cMenuPeakDemandMultiplier.MenuItems.Add("x10", AddressOf cMenuPeakDemandMultiplier_Clicked)
        nudPeakDemand.ContextMenu = cMenuPeakDemandMultiplier
        labPeakDemandMultiplier.ContextMenu = cMenuPeakDemandMultiplier
        labPeakDemand.ContextMenu = cMenuPeakDemandMultiplier
        cMenuItem2.Checked = True
        intPeakDemandMultiplier = 10
        labPeakDemandMultiplier.Text = FiberViewResource.rs_x1

        cMenuItem1 = cMenuFrequencyMultiplier.MenuItems.Add("x0.01", AddressOf cMenuFrequencyMultiplier_Clicked)
        cMenuItem2 = cMenuFrequencyMultiplier.MenuItems.Add("x0.1", AddressOf cMenuFrequencyMultiplier_Clicked)
        cMenuItem3 = cMenuFrequencyMultiplier.MenuItems.Add("x1", AddressOf cMenuFrequencyMultiplier_Clicked)
        nudFrequency.ContextMenu = cMenuFrequencyMultiplier
        labFrequencyMultiplier.ContextMenu = cMenuFrequencyMultiplier
        labFrequency.ContextMenu = cMenuFrequencyMultiplier
        cMenuItem3.Checked = True
        intFrequencyMultiplier = 100
        labFrequencyMultiplier.Text = FiberViewResource.rs_x1

        cMenuItem1 = cMenuWidthMultiplier.MenuItems.Add("x1", AddressOf cMenuWidthMultiplier_Clicked)
        cMenuItem2 = cMenuWidthMultiplier.MenuItems.Add("x10", AddressOf cMenuWidthMultiplier_Clicked)
        nudWidth.ContextMenu = cMenuWidthMultiplier
        labWidthMultiplier.ContextMenu = cMenuWidthMultiplier
        labWidth.ContextMenu = cMenuWidthMultiplier
        cMenuItem1.Checked = True
        intWidthMultiplier = 1
        ' The width label is built from the integer rather than a resource string, giving "x1".
        labWidthMultiplier.Text = "x" & intWidthMultiplier.ToString

        cMenuItem1 = cMenuRampUpMultiplier.MenuItems.Add("x0.01", AddressOf cMenuRampUpMultiplier_Clicked)
        cMenuItem2 = cMenuRampUpMultiplier.MenuItems.Add("x0.1", AddressOf cMenuRampUpMultiplier_Clicked)
        cMenuItem3 = cMenuRampUpMultiplier.MenuItems.Add("x1", AddressOf cMenuRampUpMultiplier_Clicked)
        nudRampUp.ContextMenu = cMenuRampUpMultiplier
        labRampUpMultiplier.ContextMenu = cMenuRampUpMultiplier
        labRampUp.ContextMenu = cMenuRampUpMultiplier
        cMenuItem3.Checked = True
        intRampUpMultiplier = 100
        labRampUpMultiplier.Text = FiberViewResource.rs_x1

        cMenuItem1 = cMenuRampDownMultiplier.MenuItems.Add("x0.01", AddressOf cMenuRampDownMultiplier_Clicked)
        cMenuItem2 = cMenuRampDownMultiplier.MenuItems.Add("x0.1", AddressOf cMenuRampDownMultiplier_Clicked)
        cMenuItem3 = cMenuRampDownMultiplier.MenuItems.Add("x1", AddressOf cMenuRampDownMultiplier_Clicked)
        nudRampDown.ContextMenu = cMenuRampDownMultiplier
        labRampDownMultiplier.ContextMenu = cMenuRampDownMultiplier
        labRampDown.ContextMenu = cMenuRampDownMultiplier
        cMenuItem3.Checked = True
        intRampDownMultiplier = 100
        labRampDownMultiplier.Text = FiberViewResource.rs_x1

    End Sub

#End Region

#Region " Control External Power Functions "

    ''' <summary>
    ''' Returns True if any of machine interface input functions 1 to 7 has rs_SelectTriggerSource
    ''' as its actual value, and False otherwise; index 0 is not examined.
    ''' </summary>
    Private Function TriggerSourceSelectEnabled() As Boolean

        TriggerSourceSelectEnabled = False

        For bytFunctionCount As Byte = 1 To 7
            If intMachineInterfaceInputFunctions(bytFunctionCount).objActual = MachineInterfaceInputFunctions.rs_SelectTriggerSource Then
                TriggerSourceSelectEnabled = True
            End If
        Next bytFunctionCount

    End Function

#End Region

#Region " Show Laser Form Routines "

    ''' <summary>
    ''' Creates the pierce-detect form the first time. Later it is replaced only when it is not
    ''' visible, for example after being closed, by disposing the old instance and showing a new
    ''' one. A visible instance is left as it is.
    ''' </summary>
    Private Sub picPierceDetect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPierceDetect.Click

        If frmPierceDetectParams Is Nothing Then

            frmPierceDetectParams = New frmPierceDetectParameters
            frmPierceDetectParams.Show()

        Else

            If frmPierceDetectParams.Visible = False Then
                frmPierceDetectParams.Dispose()
                frmPierceDetectParams = New frmPierceDetectParameters
                frmPierceDetectParams.Show()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Passes the current output mode as the library shape number before showing the shape editor.
    ''' CByte throws if the mode value exceeds 255.
    ''' </summary>
    Private Sub picOutputShape_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picOutputShape.Click

        bytRequiredLibraryShapeNumber = CByte(eLaserOutputMode)
        frmShapeEditor.Show()

    End Sub

#End Region

#Region " Update Pierce Detect Display "

    Private Sub UpdatePierceDetectDisplay()

        ' Skips the refresh while edits are still settling (tmrUpdateDelay running) or while the
        ' output mode is being changed.
        If tmrUpdateDelay.Enabled = False And booChangingOutputMode = False Then
            DoPierceDetectDisplayUpdate()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the pierce-detect dropdown for the slot being edited. Any laser style other than
    ''' AdvancedLaser is left with an empty list after Clear.
    ''' </summary>
    Private Sub DoPierceDetectDisplayUpdate()
        Dim strMeanDerivGain As String
        Dim strThresholdVal As String
        Dim strSampleTimeMs As String

        cboPierceDetect.Items.Clear()

        If clsLaserSpec.byLaserStyle = LaserStyles.AdvancedLaser Then
            strMeanDerivGain = "100"
            ' Defaults depend on whether high-spec pierce detect is available. IIf returns Object,
            ' which is converted to String on assignment.
            strThresholdVal = IIf(clsLaserSpec.booHighSpecPierceDetectAvailable, "500", "20")
            strSampleTimeMs = IIf(clsLaserSpec.booHighSpecPierceDetectAvailable, "60000", "5000")

            Try
                ' The stored gain is divided by 10, so an actual value of 1000 shows as "100". If
                ' any of the three reads throws, all three fall back to the defaults together.
                strMeanDerivGain = (Convert.ToSingle(clsParameterSetData(bytEditingParameterSetNumber).clsMeanDerivGain.objActual) / 10.0!).ToString
                strThresholdVal = clsParameterSetData(bytEditingParameterSetNumber).clsHighPowerTrip.objActual.ToString
                strSampleTimeMs = clsParameterSetData(bytEditingParameterSetNumber).clsLowPowerTrip.objActual.ToString
            Catch
                strMeanDerivGain = "100"
                strThresholdVal = IIf(clsLaserSpec.booHighSpecPierceDetectAvailable, "500", "20")
                strSampleTimeMs = IIf(clsLaserSpec.booHighSpecPierceDetectAvailable, "60000", "5000")
            End Try

            ' Item 0 combines all three values separated by commas; it is the selected item,
            ' followed by three labelled entries.
            cboPierceDetect.Items.Add(strMeanDerivGain + ", " + strThresholdVal + ", " + strSampleTimeMs)
            cboPierceDetect.Items.Add(FiberViewResource.rs_frmAdvancedDiagnostics_labThreshold_T + " " + strMeanDerivGain)
            cboPierceDetect.Items.Add(FiberViewResource.rs_SampleTimeMs + " " + strThresholdVal)
            cboPierceDetect.Items.Add(FiberViewResource.rs_TimePeriodMs + " " + strSampleTimeMs)

            cboPierceDetect.SelectedIndex = 0
        End If

    End Sub

#End Region

    Private Sub frmParameterEditor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Limits the dropdown to five visible rows, with height set to five rows plus 2 pixels;
        ' for example, an ItemHeight of 15 gives 77.
        cboOutputMode.MaxDropDownItems = 5
        cboOutputMode.DropDownHeight = cboOutputMode.MaxDropDownItems * cboOutputMode.ItemHeight + 2

    End Sub

    ''' <summary>
    ''' Reloads the current set from the same handoff OpenProductParameterSet uses, without reading
    ''' a file. Toggling tmrLoadParameterSet restarts its interval even if it was already running.
    ''' </summary>
    Private Sub tsBtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBtnRefresh.Click

        booLocallyLoadingParameterSet = True
        tmrLoadParameterSet.Enabled = False
        tmrLoadParameterSet.Enabled = True
        tmrUpdateDisplay.Enabled = False

    End Sub

End Class
