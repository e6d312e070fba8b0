' Shows the laser's active parameter set as read-only values with an expected-output graph. Users
' with enough access can pick another set, switch burst mode, and load or save a set as a .pps
' file. Load styles the window for the display mode, registers scheduler reads and starts
' tmrUpdateDisplay, whose ticks refresh the labels through UpdateParameterStatusDisplay and redraw
' the graph through DrawExpectedLaserOutputGraphDisplay. Choosing a new set number starts
' tmrLoadActiveParameterSet, a three-stage loop that re-requests the set until its timestamp moves
' or the wait runs out. Burst edits send commands at once and restart tmrAdjustDelay, which stops
' the display from overwriting those controls until it lapses.
Imports FiberView.modLaserDefs
Imports FLCONST2

Public Class frmParameterStatus

#Region "Constants"
    ''' <summary>
    ''' Multiplier from seconds to microseconds for the width label: a width of 0.0002 s shows as
    ''' 200.
    ''' </summary>
    Const cSecondsToMicroseconds As Integer = 1000000
    ''' <summary>
    ''' Multiplier from hertz to kilohertz for the frequency label: 2500 Hz shows as 2.50.
    ''' </summary>
    Const cHertzToKiloHertz As Double = 1 / 1000
    ''' <summary>
    ''' One hundred percent. It is also the threshold above which a mean or peak demand turns on
    ''' red-lining in the graph.
    ''' </summary>
    Const cToPercentage As Integer = 100
    Const cRedLineLevel As Integer = 100
    ''' <summary>
    ''' Pixel size applied to picOutputDisplay at Load, before the first graph is drawn.
    ''' </summary>
    Const OutputGraphWidth As Integer = 230
    Const OutputGraphHeight As Integer = 144
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Only runs the designer setup. All laser-dependent setup waits for Load.
    ''' </summary>
    Sub New()

        InitializeComponent()
    End Sub
#End Region

#Region "Fields"
    ''' <summary>
    ''' Passed unchanged to every graph draw. Nothing in this form alters it.
    ''' </summary>
    Private intYAxisGraphScaleFactor As Integer = 1
    ''' <summary>
    ''' Headroom percentage from the laser spec, handed to each graph draw.
    ''' </summary>
    Private intYAxisGraphPercentageHeadroom As Integer = clsLaserSpec.shoOutputPowerHeadroom
    ''' <summary>
    ''' Top demand level handed to the graph. It starts at 100 plus headroom and is reset on each
    ''' update tick. For most shapes it equals sinMaxMeanDemandPercentage. For Fiber_Pierce it is
    ''' multiplied by the fibre pierce scale factor: with a headroom of 10 and a factor of 1.5, that
    ''' gives 110 or 165.
    ''' </summary>
    Private sinMaximumDemandLevel As Single = cToPercentage + clsLaserSpec.shoOutputPowerHeadroom
    ''' <summary>
    ''' Fixed 100-plus-headroom ceiling. It scales the mean demand in UpdateGraphMetrics and is the
    ''' base that sinMaximumDemandLevel is derived from.
    ''' </summary>
    Private sinMaxMeanDemandPercentage As Single = cToPercentage + clsLaserSpec.shoOutputPowerHeadroom
    ''' <summary>
    ''' Window position captured at Load in Advanced mode. The Move handler snaps the form back to
    ''' it.
    ''' </summary>
    Private intLockedLeftPosition As Integer
    Private intLockedTopPosition As Integer
    ''' <summary>
    ''' True when the current demand exceeds 100 percent under the active shape's rule. It is
    ''' recomputed on every refresh and reset to False when the displays are cleared.
    ''' </summary>
    Private booRedLining As Boolean = False
    ''' <summary>
    ''' Starts at the spec's fibre pierce factor. It is replaced by 2 - 0.005 × power level each
    ''' time UpdateGraphMetrics runs.
    ''' </summary>
    Private sinDeratedFiberPierceScaleFactor As Single = clsLaserSpec.sinFibrePierceScaleFactor
    ''' <summary>
    ''' Shape of the active set, read from its shape library ID on each update tick. It steers which
    ''' labels, red-line rule and burst options apply. Until the first tick it holds the enum's
    ''' default value.
    ''' </summary>
    Private eLaserOutputMode As OutputMode
    ''' <summary>
    ''' Pixel margins around the plot area inside picOutputDisplay, passed to each draw call.
    ''' </summary>
    Private intGraphLeftMargin As Integer = 35
    Private intGraphRightMargin As Integer = 0
    Private intGraphBaseMargin As Integer = 16
    Private intGraphTopMargin As Integer = 7
    Private intCyclesToDisplayOnGraph As Integer = 1
    ''' <summary>
    ''' EPC mode derived from the active set in UpdateParameterStatusDisplay and passed to the graph
    ''' on update ticks.
    ''' </summary>
    Private eCurrentEPCMode As eEPCMode = eEPCMode.cEPCOff
    ''' <summary>
    ''' Set at Load from the spec. When False, the graph is drawn without an EPC level.
    ''' </summary>
    Private booShowEPCLevel As Boolean = False
    ''' <summary>
    ''' Latest EPC level read from the server connection, or 0 when the spec does not report it.
    ''' </summary>
    Private sinCurrentEPCLevel As Single
#End Region

#Region " Loading & Closing "

    ''' <summary>
    ''' Fills every caption, value placeholder and tooltip from the localised resources, with value
    ''' labels starting as a dash until real data arrives. It must run before the Load code that
    ''' sets the title for the display mode, or that title would be overwritten.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()
        Me.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_frmParameterStatus_T
        Me.labParameterSetNumber.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labParameterSetNumber_T
        Me.labProductNameVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.tsLocalToolStrip.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_tsLocalToolStrip_T
        Me.tslbtnOpenFromLocal.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_tslbtnOpenFromLocal_T
        Me.tslbtnOpenFromLocal.ToolTipText = My.Resources.FiberViewResource.rs_frmParameterStatus_tslbtnOpenFromLocal_TTT
        Me.tslbtnSaveToLocal.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_tslbtnSaveToLocal_T
        Me.tslbtnSaveToLocal.ToolTipText = My.Resources.FiberViewResource.rs_frmParameterStatus_tslbtnSaveToLocal_TTT
        Me.labBurstModeVal.Text = My.Resources.FiberViewResource.rs_Dash
        ' Tooltips repeat each value label's text. Every later rewrite of a value label repeats
        ' the SetToolTip call to keep the two matched.
        Me.ToolTip1.SetToolTip(Me.labBurstModeVal, Me.labBurstModeVal.Text)
        Me.labBurstMode.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labBurstMode_T
        Me.tpWaveform.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_tpWaveform_T
        Me.labRampDownVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.ToolTip1.SetToolTip(Me.labRampDownVal, Me.labRampDownVal.Text)
        Me.labRampDown.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labRampDown_T
        Me.labRampUpVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.ToolTip1.SetToolTip(Me.labRampUpVal, Me.labRampUpVal.Text)
        Me.labRampUp.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labRampUp_T
        Me.labWidthVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.ToolTip1.SetToolTip(Me.labWidthVal, Me.labWidthVal.Text)
        Me.labFrequencyVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.ToolTip1.SetToolTip(Me.labFrequencyVal, Me.labFrequencyVal.Text)
        Me.labPeakDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.ToolTip1.SetToolTip(Me.labPeakDemandVal, Me.labPeakDemandVal.Text)
        Me.labPeakDemand.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labPeakDemand_T
        Me.labOutputShape.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labOutputShape_T
        Me.labWidth.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labWidth_T
        Me.labMeanDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.ToolTip1.SetToolTip(Me.labMeanDemandVal, Me.labMeanDemandVal.Text)
        Me.labOutputShapeVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labMeanDemand.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labMeanDemand_T
        Me.labFrequency.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labFrequency_T
        Me.tpOutputMode.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_tpOutputMode_T
        Me.labDuration.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labDuration_T
        Me.rbTimedMode.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_rbTimedMode_T
        Me.rbShotsMode.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_rbShotsMode_T
        Me.rbNormalMode.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_rbNormalMode_T
        Me.tpControl.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_tpControl_T
        Me.labEPCModeVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labEPCMode.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labEPCMode_T
        Me.labVariModeVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labVariMode.Text = My.Resources.FiberViewResource.rs_VariMode
        Me.labSimmerModeVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labSimmerMode.Text = My.Resources.FiberViewResource.rs_Simmer
        Me.labTriggerModeVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labTriggerMode.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labTriggerMode_T
        Me.lblActiveSet.Text = My.Resources.FiberViewResource.rs_ActiveSet
        Me.labBurstModeVal.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labBurstModeVal_T_Normal
        Me.ToolTip1.SetToolTip(Me.labBurstModeVal, Me.labBurstModeVal.Text)
        Me.labBurstModeVal.Text = Me.nudShotsMode.Value.ToString & " " & My.Resources.FiberViewResource.rs_frmParameterStatus__Shots
        Me.ToolTip1.SetToolTip(Me.labBurstModeVal, Me.labBurstModeVal.Text)
        Me.labBurstModeVal.Text = Me.nudTimedMode.Value.ToString & My.Resources.FiberViewResource.rs_frmParameterStatus__ms_Burst
        Me.ToolTip1.SetToolTip(Me.labBurstModeVal, Me.labBurstModeVal.Text)

    End Sub

    ''' <summary>
    ''' Removes the periodic reads this form registered. Each string is built exactly as the
    ''' matching AddSchedulerTask string in Load or Shown. A task is left in place while frmMCIF or
    ''' frmParameterEditor is open.
    ''' </summary>
    Private Sub frmParameterStatus_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If clsLaserSpec.booEPCLevelReportingSupported Then
            Dim booNoService As Boolean
            booNoService = False
            If Application.OpenForms().OfType(Of frmMCIF).Any Or _
                Application.OpenForms().OfType(Of frmParameterEditor).Any Then
                booNoService = True
            End If
            If Not booNoService Then
                ' Same string as the EPC level task added in Load, built from 5 cast to
                ' LaserControlZones.
                frmStart.DeleteSchedulerTask("ReadVariableZoneParameter," & Format(CType(5, LaserConstants.LaserControlZones), "") & "," & 1 & "," & Format(LaserConstants.VariableZoneParametersMCIF.cEPCLevel, ""))
            End If
        End If
        If clsLaserSpec.booBurstModeSupported Then
            If Not (Application.OpenForms().OfType(Of frmMCIF).Any Or _
                Application.OpenForms().OfType(Of frmParameterEditor).Any) Then
                ' Matches the burst duration task added in Shown.
                frmStart.DeleteSchedulerTask("ReadVariableZoneParameter," & Format(LaserConstants.LaserControlZones.cVariableZone, "") & "," & 1 & "," & Format(LaserConstants.VariableZoneParameters.cBurstModeDuration, ""))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the window in a fixed order: localised text, display-mode styling, hiding features
    ''' the laser lacks, control ranges, then a first display and graph. tmrUpdateDisplay is started
    ''' last, so ticks only arrive once everything above is set.
    ''' </summary>
    Private Sub frmParameterStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        WriteLanguageStringsAuto()

        'Select the look of the display at Load
        Select Case eProgramDisplayMode
            ' Advanced mode shows the form as a borderless, fixed panel. Its position is recorded
            ' here for the Move handler.
            Case eProgramDisplayModes.Advanced
                Me.ShowInTaskbar = False
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
                Me.MaximizeBox = False
                Me.MinimizeBox = False
                Me.StartPosition = FormStartPosition.CenterScreen
                Me.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_frmParameterStatus_T_Active_Parameter_Set
                intLockedTopPosition = Me.Top
                intLockedLeftPosition = Me.Left

            ' Basic mode gives a normal movable window, titled with the laser's serial number.
            Case eProgramDisplayModes.Basic
                Me.ShowInTaskbar = True
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = True
                Me.MaximizeBox = False
                Me.MinimizeBox = True
                Me.StartPosition = FormStartPosition.Manual
                Me.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_frmParameterStatus_T & " - " & My.Resources.FiberViewResource.rs_Serial_Number & " " & clsLaserSpec.strSerialNumber
        End Select

        ' Without burst support, the burst labels are hidden and the second tab is disabled. The
        ' burst handlers check the same flag, so they send no burst command.
        If Not clsLaserSpec.booBurstModeSupported Then
            Me.labBurstMode.Visible = False
            Me.labBurstModeVal.Visible = False
            Me.tabParameterSelect.TabPages(1).Enabled = False
        End If

        ' Registers a repeating read of the EPC level. FormClosing removes the same task.
        If clsLaserSpec.booEPCLevelReportingSupported Then
            frmStart.AddSchedulerTask("ReadVariableZoneParameter," & Format(CType(5, LaserConstants.LaserControlZones), "") & "," & 1 & "," & Format(LaserConstants.VariableZoneParametersMCIF.cEPCLevel, ""))
            booShowEPCLevel = True
        Else
            booShowEPCLevel = False
        End If

        ' VariMode labels stay visible only for the two listed build configurations. They are
        ' hidden again whenever a VHP option is present, whatever the build.
        If clsLaserSpec.intBuildConfiguration <> LaserConstants.BuildConfiguration.cInternalDualControl And _
            clsLaserSpec.intBuildConfiguration <> LaserConstants.BuildConfiguration.cRemoteTouch Then
            Me.labVariMode.Visible = False
            Me.labVariModeVal.Visible = False
        End If

        If clsLaserSpec.vhpConfiguration <> LaserConstants.VHPSelection.cNotPresent Then
            Me.labVariMode.Visible = False
            Me.labVariModeVal.Visible = False
        End If

        ' Simmer labels are only ever made visible here. When the spec lacks simmer they keep
        ' their designer visibility.
        If clsLaserSpec.booSimmerModeAvailable Then
            Me.labSimmerMode.Visible = True
            Me.labSimmerModeVal.Visible = True
        End If

        ' Set numbers run from 1 to 50. UpdateParameterStatusDisplay writes clsActiveSet.objActual
        ' into this control, and a value outside this range would make the NumericUpDown throw.
        Me.nudParameterSetNumber.Maximum = 50
        Me.nudParameterSetNumber.Minimum = 1

        ' Handlers are detached while the ranges are set. Raising Minimum above the current Value
        ' moves Value, which raises ValueChanged, and the handler would then send a burst duration
        ' command to the laser. They are reattached once both ranges are in place.
        RemoveHandler Me.nudShotsMode.ValueChanged, AddressOf nudShotsMode_ValueChanged
        RemoveHandler Me.nudTimedMode.ValueChanged, AddressOf nudTimedMode_ValueChanged
        Me.nudShotsMode.Maximum = 10000
        Me.nudShotsMode.Minimum = 1

        Me.nudTimedMode.Maximum = 10000
        Me.nudTimedMode.Minimum = 1
        AddHandler Me.nudShotsMode.ValueChanged, AddressOf nudShotsMode_ValueChanged
        AddHandler Me.nudTimedMode.ValueChanged, AddressOf nudTimedMode_ValueChanged

        Me.picOutputDisplay.Width = OutputGraphWidth
        Me.picOutputDisplay.Height = OutputGraphHeight

        ' A set number of 0 means no set is active, so the labels keep their dashes.
        If clsActiveSet.objActual <> 0 Then UpdateParameterStatusDisplay()

        booRedLining = False

        ' Red-line rule by shape: CW checks the mean, pulsed shapes check the peak, Sine checks
        ' either, and Fiber_Pierce never red-lines. A CW set with mean 105 gives True. A pulsed
        ' set with mean 105 but peak 95 gives False.
        Select Case eLaserOutputMode
            Case OutputMode.CW
                If GetMeanValueActual(clsActiveSet.objActual) > cToPercentage Then
                    booRedLining = True
                End If
            Case OutputMode.Single_Sector_Pulse, OutputMode.Fixed_Rep_Rate To OutputMode.VariPulse_Frequency_Control
                If GetPeakValueActual(clsActiveSet.objActual) > cToPercentage Then
                    booRedLining = True
                End If
            Case OutputMode.Sine
                If GetMeanValueActual(clsActiveSet.objActual) > cToPercentage Or GetPeakValueActual(clsActiveSet.objActual) > cToPercentage Then
                    booRedLining = True
                End If
            Case OutputMode.Fiber_Pierce
        End Select

        ' Width and frequency are divided by their limit scale factors, the same division the
        ' labels use before converting to microseconds and kilohertz. This first draw always
        ' leaves out the EPC level; update ticks include it later.
        DrawExpectedLaserOutputGraphDisplay(Me, Me.picOutputDisplay, intYAxisGraphScaleFactor, eLaserOutputMode, clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objActual / clsParameterLimits.clsModulationWidth.lonScaleFactor, clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objActual / clsParameterLimits.clsModulationFrequency.lonScaleFactor, GetMeanValueActual(clsActiveSet.objActual), GetPeakValueActual(clsActiveSet.objActual), sinMaximumDemandLevel, booRedLining, intYAxisGraphPercentageHeadroom, sinDeratedFiberPierceScaleFactor, intCyclesToDisplayOnGraph, intGraphLeftMargin, intGraphRightMargin, intGraphBaseMargin, intGraphTopMargin, True, clsLaserSpec.sinOutputThreshold, False, eEPCMode.cEPCOff, 0)

        ' Hidden until the first update tick decides whether remote control and a trigger-source
        ' input are both active.
        picTriggerModeInfo.Visible = False
        ' One-off zone configuration read, sent once per load rather than scheduled.
        frmStart.ExecuteSingleCommunicationsTask("ReadZoneConfiguration," & Format(CType(5, LaserConstants.LaserControlZones), "") & "," & 1)
        Me.tmrUpdateDisplay.Enabled = True

    End Sub
    ''' <summary>
    ''' In Advanced mode any move is undone by setting Left and Top back to the position captured at
    ''' Load. The form is disabled while it is repositioned.
    ''' </summary>
    Private Sub frmParameterStatus_Move(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Move
        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
            Me.Enabled = False
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Me.Enabled = True
        End If
    End Sub
#End Region

#Region " Server/Display Update "

    ''' <summary>
    ''' Main refresh loop. With an active set and no load in progress, it refreshes the labels,
    ''' reads the shape, works out red-lining and the graph ceiling, fetches the EPC level and
    ''' redraws. A load in progress or suspended shape display blanks everything instead. No active
    ''' set also locks the set selector.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrUpdateDisplay.Tick

        If clsActiveSet.objActual <> 0 Then
            If Not booLoadingParameterSet And Not tmrLoadActiveParameterSet.Enabled And Not booSuspendLibraryShapeDataDisplay Then
                ' This runs before eLaserOutputMode is refreshed below, so the label branches
                ' inside it follow the shape read on the previous tick.
                UpdateParameterStatusDisplay()

                eLaserOutputMode = clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objActual
                booRedLining = False
                Select Case eLaserOutputMode
                    Case OutputMode.CW
                        If GetMeanValueActual(clsActiveSet.objActual) > cToPercentage Then
                            booRedLining = True
                        End If
                    Case OutputMode.Single_Sector_Pulse, OutputMode.Fixed_Rep_Rate To OutputMode.VariPulse_Frequency_Control
                        If GetPeakValueActual(clsActiveSet.objActual) > cToPercentage Then
                            booRedLining = True
                        End If
                    Case OutputMode.Sine
                        If GetMeanValueActual(clsActiveSet.objActual) > cToPercentage Or GetPeakValueActual(clsActiveSet.objActual) > cToPercentage Then
                            booRedLining = True
                        End If
                    Case OutputMode.Fiber_Pierce
                End Select

                ' Fiber_Pierce gets a taller ceiling: 110 × a scale factor of 1.5 gives 165.
                ' Shapes outside both lists keep the previous value.
                Select Case eLaserOutputMode
                    Case OutputMode.CW, OutputMode.Single_Sector_Pulse, _
                    OutputMode.Sine, OutputMode.Fixed_Rep_Rate To OutputMode.VariPulse_Frequency_Control
                        sinMaximumDemandLevel = sinMaxMeanDemandPercentage
                    Case OutputMode.Fiber_Pierce
                        sinMaximumDemandLevel = sinMaxMeanDemandPercentage * clsLaserSpec.sinFibrePierceScaleFactor

                End Select
                ' Read from the server connection's laser data, and forced to 0 when the spec does
                ' not report an EPC level.
                If clsLaserSpec.booEPCLevelReportingSupported Then
                    sinCurrentEPCLevel = frmStart.LaserServerConnection.LaserData.sinEPCLevel
                Else
                    sinCurrentEPCLevel = 0
                End If
                DrawExpectedLaserOutputGraphDisplay(Me, Me.picOutputDisplay, intYAxisGraphScaleFactor, eLaserOutputMode, clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objActual / clsParameterLimits.clsModulationWidth.lonScaleFactor, clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objActual / clsParameterLimits.clsModulationFrequency.lonScaleFactor, GetMeanValueActual(clsActiveSet.objActual), GetPeakValueActual(clsActiveSet.objActual), sinMaximumDemandLevel, booRedLining, intYAxisGraphPercentageHeadroom, sinDeratedFiberPierceScaleFactor, intCyclesToDisplayOnGraph, intGraphLeftMargin, intGraphRightMargin, intGraphBaseMargin, intGraphTopMargin, True, clsLaserSpec.sinOutputThreshold, booShowEPCLevel, eCurrentEPCMode, sinCurrentEPCLevel)
            Else
                ClearAllParameterDisplays()
            End If
        Else
            ClearAllParameterDisplays()
            nudParameterSetNumber.Enabled = False
        End If

        ' The info icon appears only when remote control is on and at least one machine interface
        ' input is set to select the trigger source. Its hover text says that input overrides the
        ' set's trigger mode.
        If booRemoteControlOn And TriggerSourceSelectEnabled() Then
            Me.picTriggerModeInfo.Visible = True
        Else
            Me.picTriggerModeInfo.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' One-shot hold-off that turns itself off on its first tick. While it runs,
    ''' UpdateParameterStatusDisplay leaves the burst radio buttons and spinners alone, so a change
    ''' the user just sent is not overwritten by the older actual value.
    ''' </summary>
    Private Sub tmrAdjustDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAdjustDelay.Tick
        tmrAdjustDelay.Enabled = False
    End Sub

    ''' <summary>
    ''' Stages of a parameter set load: send the request, wait for fresher data, then tidy up.
    ''' </summary>
    Private Enum ParameterSetLoadStates
        InitialState
        WaitState
        LastState
    End Enum
    ''' <summary>
    ''' Drives a set load one step per tick. Static locals keep the tick count, stage and timestamp
    ''' snapshot between calls, and are reset on success or timeout. A successful load takes at
    ''' least three ticks: InitialState sends the read, WaitState sees a newer timestamp, and
    ''' LastState re-enables the selector and stops the timer.
    ''' </summary>
    Private Sub tmrLoadActiveParameterSet_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrLoadActiveParameterSet.Tick

        Static intLockWaitSeconds As Integer
        Static selParameterSetLoadState As ParameterSetLoadStates
        Static datStartTime As DateTime
        Dim intReadTimeOut As Integer = 30

        ' The count is not advanced in LastState, so the closing tick always runs even if the wait
        ' used its whole budget.
        If selParameterSetLoadState <> ParameterSetLoadStates.LastState Then
            intLockWaitSeconds = intLockWaitSeconds + 1
            ' The progress bar counts ticks against a limit of 30. On the 31st tick without
            ' reaching LastState, the load is abandoned: the timer stops, the stage resets and a
            ' message is shown.
            If intLockWaitSeconds <= intReadTimeOut Then
                Me.pbLoad.Position = intLockWaitSeconds
            Else
                'Out of time, bug out
                Me.pbLoad.Position = Me.pbLoad.PositionMax
                Me.nudParameterSetNumber.Enabled = True
                intLockWaitSeconds = 0

                selParameterSetLoadState = ParameterSetLoadStates.InitialState
                Me.tmrLoadActiveParameterSet.Enabled = False
                Me.pbLoad.Visible = False
                MessageBox.Show(My.Resources.FiberViewResource.rs_frmParameterStatus_Failed_to_read_parameter_set_data_before_timeout_, My.Resources.FiberViewResource.rs_frmParameterStatus_Failed_to_Read_Data, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        Select Case selParameterSetLoadState
            Case ParameterSetLoadStates.InitialState
                Me.nudParameterSetNumber.Enabled = False
                ClearAllParameterDisplays()
                Me.pbLoad.Visible = True
                Me.pbLoad.PositionMax = intReadTimeOut
                Me.pbLoad.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_pbLoad_T_Loading_Data

                ' Timestamp of the requested set before the read. WaitState compares against it to
                ' tell new data from old.
                datStartTime = frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objDemand).datLastUpdated

                frmStart.ExecuteSingleCommunicationsTask("ReadParameterSet," & clsActiveSet.objDemand.ToString)
                selParameterSetLoadState = ParameterSetLoadStates.WaitState

            Case ParameterSetLoadStates.WaitState
                ' Each wait tick asks the start form to read the set's status. If the timestamp
                ' has not moved, it sends the read request again, so the request repeats every
                ' tick until data arrives or the limit runs out.
                frmStart.ReadParameterSetStatus(clsActiveSet.objDemand)
                Dim datWaitTime As System.DateTime
                datWaitTime = frmStart.LaserServerConnection.LaserData.clsParameterSetData(clsActiveSet.objDemand).datLastUpdated
                ' Any newer timestamp than the snapshot ends the wait. With booSimulatorOn the wait
                ' ends on the first WaitState tick.
                If (datWaitTime.Subtract(datStartTime)).Ticks > 0 Or booSimulatorOn Then
                    Me.pbLoad.Position = Me.pbLoad.PositionMax
                    selParameterSetLoadState = ParameterSetLoadStates.LastState
                Else
                    frmStart.ExecuteSingleCommunicationsTask("ReadParameterSet," & clsActiveSet.objDemand.ToString)
                End If

            ' Apart from the timeout, this is the only place that stops tmrLoadActiveParameterSet.
            ' Until then, tmrUpdateDisplay blanks the labels because this timer is enabled.
            Case ParameterSetLoadStates.LastState
                Me.nudParameterSetNumber.Enabled = True
                intLockWaitSeconds = 0
                selParameterSetLoadState = ParameterSetLoadStates.InitialState
                Me.tmrLoadActiveParameterSet.Enabled = False
                Me.pbLoad.Visible = False

        End Select

    End Sub
    Private Sub tslbtnOpenFromLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnOpenFromLocal.Click
        OpenFromLocalStorage()
    End Sub
    Private Sub tslbtnSaveToLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSaveToLocal.Click
        SaveToLocalStorage()
    End Sub
    ''' <summary>
    ''' Each burst radio handler sets both demand and actual, so the display shows the new mode at
    ''' once. It then sends the mode to the laser and restarts tmrAdjustDelay.
    ''' UpdateParameterStatusDisplay also checks these buttons, which raises CheckedChanged and
    ''' resends the mode.
    ''' </summary>
    Private Sub rbNormalMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNormalMode.CheckedChanged
        If clsLaserSpec.booBurstModeSupported Then
            If rbNormalMode.Checked Then
                Me.nudShotsMode.Enabled = False
                Me.nudTimedMode.Enabled = False
                clsBurstModeSetting.objDemand = LaserConstants.BurstModes.cNormalOutput
                clsBurstModeSetting.objActual = clsBurstModeSetting.objDemand
                frmStart.LaserServerConnection.LaserData.intBurstModeSetting.varDemand = clsBurstModeSetting.objDemand
                frmStart.ExecuteSingleCommunicationsTask("SetVariableZoneParameter," & Format(LaserConstants.LaserControlZones.cVariableZone, "") & "," & 1 & "," & Format(LaserConstants.VariableZoneParameters.cOutputMode, "") & "," & Format(LaserConstants.BurstModes.cNormalOutput, ""))
                ' Disabling then enabling restarts the timer's interval, so the hold-off is
                ' measured from the latest change.
                tmrAdjustDelay.Enabled = False
                tmrAdjustDelay.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shots mode sends the mode first and then the shot count from nudShotsMode, so the laser
    ''' receives a duration along with the mode.
    ''' </summary>
    Private Sub rbShotsMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbShotsMode.CheckedChanged
        If clsLaserSpec.booBurstModeSupported Then
            If rbShotsMode.Checked Then
                Me.nudShotsMode.Enabled = True
                Me.nudTimedMode.Enabled = False
                clsBurstModeSetting.objDemand = LaserConstants.BurstModes.cBurstShots
                clsBurstModeSetting.objActual = clsBurstModeSetting.objDemand
                frmStart.LaserServerConnection.LaserData.intBurstModeSetting.varDemand = clsBurstModeSetting.objDemand

                frmStart.ExecuteSingleCommunicationsTask("SetVariableZoneParameter," & Format(LaserConstants.LaserControlZones.cVariableZone, "") & "," & 1 & "," & Format(LaserConstants.VariableZoneParameters.cOutputMode, "") & "," & Format(LaserConstants.BurstModes.cBurstShots, ""))
                frmStart.LaserServerConnection.LaserData.intBurstModeRequiredDuration.varDemand = Me.nudShotsMode.Value
                frmStart.ExecuteSingleCommunicationsTask("SetVariableZoneParameter," & Format(LaserConstants.LaserControlZones.cVariableZone, "") & "," & 1 & "," & Format(LaserConstants.VariableZoneParameters.cBurstModeDuration, "") & "," & Format(Me.nudShotsMode.Value, ""))
                tmrAdjustDelay.Enabled = False
                tmrAdjustDelay.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Timed mode does the same with the value in nudTimedMode, which the label shows as a
    ''' millisecond burst.
    ''' </summary>
    Private Sub rbTimedMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTimedMode.CheckedChanged
        If clsLaserSpec.booBurstModeSupported Then
            If rbTimedMode.Checked Then
                Me.nudShotsMode.Enabled = False
                Me.nudTimedMode.Enabled = True
                clsBurstModeSetting.objDemand = LaserConstants.BurstModes.cBurstTimed
                clsBurstModeSetting.objActual = clsBurstModeSetting.objDemand
                frmStart.LaserServerConnection.LaserData.intBurstModeSetting.varDemand = clsBurstModeSetting.objDemand
                frmStart.ExecuteSingleCommunicationsTask("SetVariableZoneParameter," & Format(LaserConstants.LaserControlZones.cVariableZone, "") & "," & 1 & "," & Format(LaserConstants.VariableZoneParameters.cOutputMode, "") & "," & Format(LaserConstants.BurstModes.cBurstTimed, ""))
                frmStart.LaserServerConnection.LaserData.intBurstModeRequiredDuration.varDemand = Me.nudTimedMode.Value
                frmStart.ExecuteSingleCommunicationsTask("SetVariableZoneParameter," & Format(LaserConstants.LaserControlZones.cVariableZone, "") & "," & 1 & "," & Format(LaserConstants.VariableZoneParameters.cBurstModeDuration, "") & "," & Format(Me.nudTimedMode.Value, ""))
                tmrAdjustDelay.Enabled = False
                tmrAdjustDelay.Enabled = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sends a new burst duration on every value change, including those caused by
    ''' UpdateParameterStatusDisplay copying the laser's value in. Only the demand side is updated
    ''' here. Load detaches this handler while it sets the range.
    ''' </summary>
    Private Sub nudShotsMode_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudShotsMode.ValueChanged
        If clsLaserSpec.booBurstModeSupported Then
            clsBurstModeRequiredDuration.objDemand = Me.nudShotsMode.Value
            frmStart.LaserServerConnection.LaserData.intBurstModeRequiredDuration.varDemand = Me.nudShotsMode.Value
            frmStart.ExecuteSingleCommunicationsTask("SetVariableZoneParameter," & Format(LaserConstants.LaserControlZones.cVariableZone, "") & "," & 1 & "," & Format(LaserConstants.VariableZoneParameters.cBurstModeDuration, "") & "," & Format(Me.nudShotsMode.Value, ""))
            tmrAdjustDelay.Enabled = False
            tmrAdjustDelay.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same as the shots handler, for the timed value. Both write the one shared burst duration
    ''' setting.
    ''' </summary>
    Private Sub nudTimedMode_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTimedMode.ValueChanged
        If clsLaserSpec.booBurstModeSupported Then
            clsBurstModeRequiredDuration.objDemand = Me.nudTimedMode.Value
            frmStart.LaserServerConnection.LaserData.intBurstModeRequiredDuration.varDemand = Me.nudTimedMode.Value
            frmStart.ExecuteSingleCommunicationsTask("SetVariableZoneParameter," & Format(LaserConstants.LaserControlZones.cVariableZone, "") & "," & 1 & "," & Format(LaserConstants.VariableZoneParameters.cBurstModeDuration, "") & "," & Format(Me.nudTimedMode.Value, ""))
            tmrAdjustDelay.Enabled = False
            tmrAdjustDelay.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' If the user clears the text and leaves the box, the current Value is written back so the box
    ''' is not left blank.
    ''' </summary>
    Private Sub nudParameterSetNumber_Leave(ByVal Sender As Object, ByVal e As EventArgs) Handles nudParameterSetNumber.Leave
        If String.IsNullOrEmpty(Me.nudParameterSetNumber.Text) Then
            Me.nudParameterSetNumber.Text = Me.nudParameterSetNumber.Value.ToString()
        End If
    End Sub
    ''' <summary>
    ''' Any change of set number requests that set and starts the load timer. This includes a change
    ''' written by UpdateParameterStatusDisplay when the laser's active set differs from the shown
    ''' one. The selector stays locked until the load finishes or times out.
    ''' </summary>
    Private Sub nudParameterSetNumber_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudParameterSetNumber.ValueChanged
        clsActiveSet.objDemand = Me.nudParameterSetNumber.Value
        frmStart.LaserServerConnection.LaserData.intActiveParameterSetNumber.varDemand = clsActiveSet.objDemand

        frmStart.LoadingNewParameterSet(True)
        tmrLoadActiveParameterSet.Enabled = True
        nudParameterSetNumber.Enabled = False
    End Sub

    Private Sub picTriggerModeInfo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTriggerModeInfo.MouseHover
        Me.ToolTip1.SetToolTip(Me.picTriggerModeInfo, My.Resources.FiberViewResource.rs_frmParameterStatus_The_laser_is_under_Remote_Control + System.Environment.NewLine + My.Resources.FiberViewResource.rs_frmParameterStatus_and_the_Select_Trigger_Source_input_is_configured_ + System.Environment.NewLine + My.Resources.FiberViewResource.rs_frmParameterStatus_The_Select_Trigger_Source_input_state + System.Environment.NewLine + My.Resources.FiberViewResource.rs_frmParameterStatus_will_override_parameter_set_Trigger_Mode_settings_)
    End Sub

    ''' <summary>
    ''' Copies the active set's values into the labels and decides which controls are enabled.
    ''' Precondition: clsActiveSet.objActual is a set number from 1 to 50. UpdateGraphMetrics runs
    ''' first, so the derated factor is current for the next draw.
    ''' </summary>
    Private Sub UpdateParameterStatusDisplay()
        UpdateGraphMetrics()

        Me.labProductNameVal.Text = CStr(clsParameterSetData(clsActiveSet.objActual).clsSaveName.objActual)

        ' NumericUpDown raises ValueChanged only when the value differs. So this starts a new set
        ' load only when the laser's active set has moved away from the shown number.
        Me.nudParameterSetNumber.Value = clsActiveSet.objActual
        Me.labOutputShapeVal.Text = GetDisplayTextFromOutputMode(clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objActual)
        ' Mean shows for CW, Single_Sector_Pulse and Fiber_Pierce. Peak and frequency show for the
        ' pulsed shapes, Sine and Fiber_Pierce, and width only for Single_Sector_Pulse and the
        ' rep-rate range. Labels for shapes outside a list are greyed and show a dash.
        Select Case eLaserOutputMode
            Case OutputMode.CW, OutputMode.Single_Sector_Pulse, OutputMode.Fiber_Pierce
                Me.labMeanDemandVal.Enabled = True
                Me.labMeanDemandVal.Text = Format(GetMeanValueActual(clsActiveSet.objActual), "0.0")
                Me.ToolTip1.SetToolTip(Me.labMeanDemandVal, Me.labMeanDemandVal.Text)
            Case Else
                Me.labMeanDemandVal.Enabled = False
                Me.labMeanDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
                Me.ToolTip1.SetToolTip(Me.labMeanDemandVal, Me.labMeanDemandVal.Text)
        End Select
        Select Case eLaserOutputMode
            Case OutputMode.Single_Sector_Pulse, OutputMode.Fiber_Pierce, OutputMode.Sine, OutputMode.Fixed_Rep_Rate To OutputMode.VariPulse_Frequency_Control
                Me.labPeakDemandVal.Enabled = True
                Me.labPeakDemandVal.Text = Format(GetPeakValueActual(clsActiveSet.objActual), "0.0")
                Me.ToolTip1.SetToolTip(Me.labPeakDemandVal, Me.labPeakDemandVal.Text)
            Case Else
                Me.labPeakDemandVal.Enabled = False
                Me.labPeakDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
                Me.ToolTip1.SetToolTip(Me.labPeakDemandVal, Me.labPeakDemandVal.Text)
        End Select


        Select Case eLaserOutputMode
            Case OutputMode.Single_Sector_Pulse, OutputMode.Fiber_Pierce, OutputMode.Sine, OutputMode.Fixed_Rep_Rate To OutputMode.VariPulse_Frequency_Control
                Me.labFrequencyVal.Enabled = True
                ' Raw frequency ÷ scale factor gives hertz, and × 1/1000 gives kilohertz. For
                ' example, a raw 250000 with a factor of 100 is 2500 Hz, shown as 2.50.
                Me.labFrequencyVal.Text = Format((clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objActual / clsParameterLimits.clsModulationFrequency.lonScaleFactor) * cHertzToKiloHertz, "0.00")
                Me.ToolTip1.SetToolTip(Me.labFrequencyVal, Me.labFrequencyVal.Text)
            Case Else
                Me.labFrequencyVal.Enabled = False
                Me.labFrequencyVal.Text = My.Resources.FiberViewResource.rs_Dash
                Me.ToolTip1.SetToolTip(Me.labFrequencyVal, Me.labFrequencyVal.Text)
        End Select
        Select Case eLaserOutputMode
            Case OutputMode.Single_Sector_Pulse, OutputMode.Fixed_Rep_Rate To OutputMode.VariPulse_Frequency_Control
                Me.labWidthVal.Enabled = True
                ' Width ÷ scale factor gives seconds, and × 1,000,000 gives whole microseconds:
                ' 0.00015 s shows as 150.
                Me.labWidthVal.Text = Format((clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objActual / clsParameterLimits.clsModulationWidth.lonScaleFactor) * cSecondsToMicroseconds, "0")
                Me.ToolTip1.SetToolTip(Me.labWidthVal, Me.labWidthVal.Text)
            Case Else
                Me.labWidthVal.Enabled = False
                Me.labWidthVal.Text = My.Resources.FiberViewResource.rs_Dash
                Me.ToolTip1.SetToolTip(Me.labWidthVal, Me.labWidthVal.Text)
        End Select

        ' Ramp times are shown in their scaled units to two decimals, without the unit conversion
        ' used for width.
        Me.labRampUpVal.Text = Format(clsParameterSetData(clsActiveSet.objActual).clsRampUpTime.objActual / clsParameterLimits.clsRampUpTime.lonScaleFactor, "0.00")
        Me.ToolTip1.SetToolTip(Me.labRampUpVal, Me.labRampUpVal.Text)
        Me.labRampDownVal.Text = Format(clsParameterSetData(clsActiveSet.objActual).clsRampDownTime.objActual / clsParameterLimits.clsRampDownTime.lonScaleFactor, "0.00")
        Me.ToolTip1.SetToolTip(Me.labRampDownVal, Me.labRampDownVal.Text)

        ' With external trigger enabled, gated mode shows Gated and any other mode shows Edge.
        ' With external trigger disabled, the label shows Internal.
        If clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objActual = LaserConstants.FeatureStatus.cDemandEnabled Then
            If clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerMode.objActual = LaserConstants.FeatureStatus.cDemandEnabled Then
                Me.labTriggerModeVal.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labTriggerModeVal_T_External_Gated
            Else
                Me.labTriggerModeVal.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labTriggerModeVal_T_External_Edge
            End If
        Else
            Me.labTriggerModeVal.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labTriggerModeVal_T_Internal
        End If

        ' An external source wins over the internal flag for both VariMode and simmer. Otherwise
        ' the internal flag picks High or Low BPP, or Enabled or Disabled.
        If clsParameterSetData(clsActiveSet.objActual).clsExternalVariMode.objActual = LaserConstants.FeatureStatus.cDemandEnabled Then
            Me.labVariModeVal.Text = My.Resources.FiberViewResource.rs_external
        Else
            If clsParameterSetData(clsActiveSet.objActual).clsVariMode.objActual = LaserConstants.FeatureStatus.cDemandEnabled Then
                Me.labVariModeVal.Text = My.Resources.FiberViewResource.rs_internal & " " & My.Resources.FiberViewResource.rs_HighBpp
            Else
                Me.labVariModeVal.Text = My.Resources.FiberViewResource.rs_internal & " " & My.Resources.FiberViewResource.rs_LowBpp
            End If
        End If

        If clsParameterSetData(clsActiveSet.objActual).clsExternalSimmerMode.objActual = LaserConstants.FeatureStatus.cDemandEnabled Then
            Me.labSimmerModeVal.Text = My.Resources.FiberViewResource.rs_external
        Else
            If clsParameterSetData(clsActiveSet.objActual).clsSimmerMode.objActual = LaserConstants.FeatureStatus.cDemandEnabled Then
                Me.labSimmerModeVal.Text = My.Resources.FiberViewResource.rs_internal & " " & My.Resources.FiberViewResource.rs_Enabled
            Else
                Me.labSimmerModeVal.Text = My.Resources.FiberViewResource.rs_internal & " " & My.Resources.FiberViewResource.rs_Disabled
            End If
        End If

        ' Sets both the label and eCurrentEPCMode, which the next graph draw on an update tick
        ' uses.
        If clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlEnabled.objActual = LaserConstants.FeatureStatus.cDemandEnabled Then
            If clsParameterSetData(clsActiveSet.objActual).clsExternalPowerControlMode.objActual = LaserConstants.FeatureStatus.cDemandEnabled Then
                Me.labEPCModeVal.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labEPCModeVal_T_Absolute
                eCurrentEPCMode = eEPCMode.cEPCAbsolute
            Else
                Me.labEPCModeVal.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labEPCModeVal_T_Relative
                eCurrentEPCMode = eEPCMode.cEPCRelative
            End If
        Else
            Me.labEPCModeVal.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_labEPCModeVal_T_Off
            eCurrentEPCMode = eEPCMode.cEPCOff
        End If

        ' When False, the burst block below leaves the spinners' enabled state alone, so locked
        ' access levels stay locked.
        Dim booBurstModeImplemented As Boolean = False

        ' Access level decides which controls are live. No-interaction and operator lock all of
        ' them. Program and engineer unlock the set selector when a set is active, Normal and
        ' Timed always, and Shots only for pulsed and Fiber_Pierce shapes. Any other level leaves
        ' the enabled states as they were.
        Select Case shoCurrentAccessLevel

            Case LaserConstants.AccessLevels.cNoInteraction

                Me.nudParameterSetNumber.Enabled = False

                Me.nudShotsMode.Enabled = False
                Me.nudTimedMode.Enabled = False
                Me.rbNormalMode.Enabled = False
                Me.rbShotsMode.Enabled = False
                Me.rbTimedMode.Enabled = False
                booBurstModeImplemented = False

            Case LaserConstants.AccessLevels.cOperator

                Me.nudParameterSetNumber.Enabled = False

                Me.nudShotsMode.Enabled = False
                Me.nudTimedMode.Enabled = False
                Me.rbNormalMode.Enabled = False
                Me.rbShotsMode.Enabled = False
                Me.rbTimedMode.Enabled = False
                booBurstModeImplemented = False

            Case LaserConstants.AccessLevels.cProgram
                Select Case clsActiveSet.objActual
                    Case Is <> 0
                        Me.nudParameterSetNumber.Enabled = True
                    Case Else
                        Me.nudParameterSetNumber.Enabled = False
                End Select
                Me.rbNormalMode.Enabled = True
                Me.rbTimedMode.Enabled = True
                Select Case eLaserOutputMode
                    Case OutputMode.CW, OutputMode.Sine
                        Me.rbShotsMode.Enabled = False
                    Case OutputMode.Fiber_Pierce, OutputMode.Single_Sector_Pulse, OutputMode.Fixed_Rep_Rate To OutputMode.VariPulse_Frequency_Control
                        Me.rbShotsMode.Enabled = True
                End Select
                booBurstModeImplemented = True

            Case LaserConstants.AccessLevels.cEngineer
                Select Case clsActiveSet.objActual
                    Case Is <> 0
                        Me.nudParameterSetNumber.Enabled = True
                    Case Else
                        Me.nudParameterSetNumber.Enabled = False
                End Select
                Me.rbNormalMode.Enabled = True
                Me.rbTimedMode.Enabled = True
                Select Case eLaserOutputMode
                    Case OutputMode.CW, OutputMode.Sine
                        Me.rbShotsMode.Enabled = False
                    Case OutputMode.Fiber_Pierce, OutputMode.Single_Sector_Pulse, OutputMode.Fixed_Rep_Rate To OutputMode.VariPulse_Frequency_Control
                        Me.rbShotsMode.Enabled = True
                End Select
                booBurstModeImplemented = True

        End Select

        ' Skipped while tmrAdjustDelay runs after a user change. Otherwise the laser's actual
        ' burst mode picks the radio button and label text, and the matching spinner is loaded
        ' from the actual duration.
        If Not tmrAdjustDelay.Enabled Then

            Select Case clsBurstModeSetting.objActual
                Case LaserConstants.BurstModes.cNormalOutput
                    Me.rbNormalMode.Checked = True
                    Me.labBurstModeVal.Text = My.Resources.FiberViewResource.rs_frmParameterStatus_Normal
                    If booBurstModeImplemented Then
                        Me.nudShotsMode.Enabled = False
                        Me.nudTimedMode.Enabled = False
                    End If
                Case LaserConstants.BurstModes.cBurstShots
                    Me.rbShotsMode.Checked = True
                    Me.labBurstModeVal.Text = clsBurstModeRequiredDuration.objActual.ToString & " " & My.Resources.FiberViewResource.rs_frmParameterStatus__Shots
                    If booBurstModeImplemented Then
                        Me.nudShotsMode.Enabled = True
                        Me.nudTimedMode.Enabled = False
                    End If
                    ' Copied only when it lies within the spinner's 1 to 10000 range, because
                    ' assigning an out-of-range value would throw. If the value differs, the copy
                    ' raises nudShotsMode_ValueChanged, which sends the duration back.
                    If clsBurstModeRequiredDuration.objActual >= Me.nudShotsMode.Minimum And clsBurstModeRequiredDuration.objActual <= Me.nudShotsMode.Maximum Then
                        Me.nudShotsMode.Value = clsBurstModeRequiredDuration.objActual
                    End If
                Case LaserConstants.BurstModes.cBurstTimed
                    Me.rbTimedMode.Checked = True
                    Me.labBurstModeVal.Text = clsBurstModeRequiredDuration.objActual.ToString & My.Resources.FiberViewResource.rs_frmParameterStatus__ms_Burst
                    If booBurstModeImplemented Then
                        Me.nudShotsMode.Enabled = False
                        Me.nudTimedMode.Enabled = True
                    End If
                    If clsBurstModeRequiredDuration.objActual >= Me.nudTimedMode.Minimum And clsBurstModeRequiredDuration.objActual <= Me.nudTimedMode.Maximum Then
                        Me.nudTimedMode.Value = clsBurstModeRequiredDuration.objActual
                    End If
            End Select
            Me.ToolTip1.SetToolTip(Me.labBurstModeVal, Me.labBurstModeVal.Text)
        End If
    End Sub
    ''' <summary>
    ''' Blanks every value label to a dash and redraws the graph with zero width, frequency, mean
    ''' and peak, no red-line and no EPC level. It is used while loading, when no set is active, and
    ''' before a file load.
    ''' </summary>
    Private Sub ClearAllParameterDisplays()

        Me.labOutputShapeVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labOutputShapeVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labMeanDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.ToolTip1.SetToolTip(Me.labMeanDemandVal, Me.labMeanDemandVal.Text)
        Me.labPeakDemandVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.ToolTip1.SetToolTip(Me.labPeakDemandVal, Me.labPeakDemandVal.Text)
        Me.labFrequencyVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.ToolTip1.SetToolTip(Me.labFrequencyVal, Me.labFrequencyVal.Text)
        Me.labWidthVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.ToolTip1.SetToolTip(Me.labWidthVal, Me.labWidthVal.Text)
        Me.labRampUpVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.ToolTip1.SetToolTip(Me.labRampUpVal, Me.labRampUpVal.Text)
        Me.labRampDownVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.ToolTip1.SetToolTip(Me.labRampDownVal, Me.labRampDownVal.Text)
        Me.labProductNameVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labTriggerModeVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labVariModeVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labSimmerModeVal.Text = My.Resources.FiberViewResource.rs_Dash
        Me.labEPCModeVal.Text = My.Resources.FiberViewResource.rs_Dash

        booRedLining = False
        DrawExpectedLaserOutputGraphDisplay(Me, Me.picOutputDisplay, intYAxisGraphScaleFactor, eLaserOutputMode, 0, 0, 0, 0, sinMaximumDemandLevel, booRedLining, intYAxisGraphPercentageHeadroom, sinDeratedFiberPierceScaleFactor, intCyclesToDisplayOnGraph, intGraphLeftMargin, intGraphRightMargin, intGraphBaseMargin, intGraphTopMargin, True, clsLaserSpec.sinOutputThreshold, False, eEPCMode.cEPCOff, 0)
    End Sub
    ''' <summary>
    ''' Recomputes sinDeratedFiberPierceScaleFactor from the active set. Width and frequency come
    ''' from demand values, mean and peak from actual values. The frequency is turned into its
    ''' period, and duty cycle is width ÷ period; a zero width or frequency gives a duty cycle of 1.
    ''' Example: width 0.0001 s at 1000 Hz has period 0.001 s and duty 0.1.
    ''' </summary>
    Private Sub UpdateGraphMetrics()
        ' Mean is scaled against its limit maximum onto 0 to 100 plus headroom. Peak is scaled
        ' onto 0 to 100.
        Dim sinScaledPercentageMeanDemand As Single = (clsParameterSetData(clsActiveSet.objActual).clsMeanCurrentDemand.objActual / clsParameterLimits.clsMeanCurrentDemand.sinScaledMaxVal) * sinMaxMeanDemandPercentage
        Dim sinScaledPercentagePeakDemand As Single = (clsParameterSetData(clsActiveSet.objActual).clsPeakCurrentDemand.objActual / clsParameterLimits.clsPeakCurrentDemand.sinScaledMaxVal) * cToPercentage
        Dim sinDutyCycle As Single

        Dim sinModulationWidth As Single = clsParameterSetData(clsActiveSet.objActual).clsModulationWidth.objDemand / clsParameterLimits.clsModulationWidth.lonScaleFactor
        Dim sinModulationFrequency As Single
        If clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor = 0 Then
            sinModulationFrequency = 0
        Else
            sinModulationFrequency = 1 / (clsParameterSetData(clsActiveSet.objActual).clsModulationFrequency.objDemand / clsParameterLimits.clsModulationFrequency.lonScaleFactor)
        End If
        If (sinModulationWidth <> 0) And (sinModulationFrequency <> 0) Then
            sinDutyCycle = sinModulationWidth / sinModulationFrequency
        Else
            sinDutyCycle = 1
        End If

        Dim sinPowerLevel As Single

        ' CW uses duty × mean, and pulsed shapes use duty × peak. Fiber_Pierce subtracts (peak −
        ' mean) × duty from the mean, floored at 0: mean 50, peak 80 and duty 0.5 give 50 − 15 =
        ' 35. Sine and other shapes leave the level at 0.
        Select Case eLaserOutputMode
            Case OutputMode.CW
                sinPowerLevel = sinDutyCycle * sinScaledPercentageMeanDemand
            Case OutputMode.Single_Sector_Pulse, OutputMode.Fixed_Rep_Rate To OutputMode.VariPulse_Frequency_Control
                sinPowerLevel = sinDutyCycle * sinScaledPercentagePeakDemand
            Case OutputMode.Fiber_Pierce
                Dim sinLeakRate As Single = (sinScaledPercentagePeakDemand - sinScaledPercentageMeanDemand) * sinDutyCycle
                sinPowerLevel = sinScaledPercentageMeanDemand - sinLeakRate
                If sinPowerLevel < 0 Then sinPowerLevel = 0
        End Select

        ' Power 0 gives 2, power 35 gives 1.825 and power 100 gives 1.5, so the factor falls as
        ' power rises.
        sinDeratedFiberPierceScaleFactor = 2 - 0.005 * sinPowerLevel

    End Sub
    ''' <summary>
    ''' Replaces the active set with a chosen .pps file after a Yes to the overwrite prompt. The
    ''' order is: store the loaded data locally, write the whole set to the server, then make its
    ''' actual values equal to demand. ClearAllParameterDisplays resets the product name just set to
    ''' a dash until the next update tick.
    ''' </summary>
    Private Sub OpenFromLocalStorage()
        OpenFileDialog1.Title = My.Resources.FiberViewResource.rs_frmParameterStatus_Open_Product_Parameter_Set
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.AddExtension = True
        ' Both file dialogs start in the ParameterSetData folder under the application folder and
        ' filter to .pps files.
        OpenFileDialog1.InitialDirectory = strApplicationFileFolder & "\ParameterSetData"
        OpenFileDialog1.Filter = "Product Parameter Sets (*.pps)|*.pps"
        Dim dr As DialogResult = OpenFileDialog1.ShowDialog()
        If Not dr = System.Windows.Forms.DialogResult.Cancel Then
            If MessageBox.Show(My.Resources.FiberViewResource.rs_frmParameterStatus_Do_you_want_to_overwrite_the_active_parameter_set__ & clsActiveSet.objActual.ToString & ")" & Environment.NewLine & My.Resources.FiberViewResource.rs_frmParameterStatus_with_ & OpenFileDialog1.FileName & My.Resources.FiberViewResource.rs_frmParameterStatus___, My.Resources.FiberViewResource.rs_frmParameterStatus_Confirm_Action, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Me.labProductNameVal.Text = System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
                ClearAllParameterDisplays()
                clsParameterSetData(clsActiveSet.objActual) = OpenProductParameterSetFile(OpenFileDialog1.FileName, Me)
                frmStart.WriteEntireParameterSetStatusToServer(clsActiveSet.objActual)
                MakeActualEqualDemandForParameterSet(clsActiveSet.objActual)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the active set to a .pps file. The dialog's own overwrite prompt is turned off, and a
    ''' FileSystemObject existence check asks instead; answering No leaves the file untouched. The
    ''' product name label is updated only when an existing file is overwritten.
    ''' </summary>
    Private Sub SaveToLocalStorage()
        Dim fso As Scripting.FileSystemObject
        fso = New Scripting.FileSystemObject
        SaveFileDialog1.Title = My.Resources.FiberViewResource.rs_frmParameterStatus_Save_Product_Parameter_Set
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.InitialDirectory = strApplicationFileFolder & "\ParameterSetData"
        SaveFileDialog1.Filter = "Product Parameter Sets (*.pps)|*.pps"
        SaveFileDialog1.OverwritePrompt = False

        Dim dr As DialogResult = SaveFileDialog1.ShowDialog()
        If Not dr = Windows.Forms.DialogResult.Cancel Then
            fso = CreateObject("Scripting.FileSystemObject")
            If fso.FileExists(SaveFileDialog1.FileName) Then
                If MessageBox.Show(My.Resources.FiberViewResource.rs_frmParameterStatus_Product_parameter_set_ & System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName).ToString() & My.Resources.FiberViewResource.rs_frmParameterStatus__already_exists__OK_to_overwrite__, My.Resources.FiberViewResource.rs_frmParameterStatus_Confirm_Overwrite, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    Me.labProductNameVal.Text = System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName).ToString()
                    SaveProductParameterSetFile(SaveFileDialog1.FileName, clsParameterSetData(clsActiveSet.objActual), Me)
                End If
            Else
                SaveProductParameterSetFile(SaveFileDialog1.FileName, clsParameterSetData(clsActiveSet.objActual), Me)
            End If
        End If
        fso = Nothing
    End Sub
    ''' <summary>
    ''' True if any of machine interface inputs 1 to 7 is set to select the trigger source. The loop
    ''' checks all seven without stopping early, and index 0 is not read.
    ''' </summary>
    Private Function TriggerSourceSelectEnabled() As Boolean

        TriggerSourceSelectEnabled = False

        For i As Integer = 1 To 7
            If intMachineInterfaceInputFunctions(i).objActual = LaserConstants.MachineInterfaceInputFunctions.rs_SelectTriggerSource Then
                TriggerSourceSelectEnabled = True
            End If
        Next


    End Function
    ''' <summary>
    ''' Adds the repeating burst duration read when the form is shown visible. The other branch
    ''' mirrors FormClosing and removes the task unless frmMCIF or frmParameterEditor is open.
    ''' </summary>
    Private Sub frmParameterStatus_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Me.Visible = True Then
            If clsLaserSpec.booBurstModeSupported Then
                frmStart.AddSchedulerTask("ReadVariableZoneParameter," & Format(LaserConstants.LaserControlZones.cVariableZone, "") & "," & 1 & "," & Format(LaserConstants.VariableZoneParameters.cBurstModeDuration, ""))
            End If
        Else
            If clsLaserSpec.booBurstModeSupported Then
                Dim booNoService As Boolean
                booNoService = False
                If Application.OpenForms().OfType(Of frmMCIF).Any Or _
                    Application.OpenForms().OfType(Of frmParameterEditor).Any Then
                    booNoService = True
                End If
                If Not booNoService Then
                    frmStart.DeleteSchedulerTask("ReadVariableZoneParameter," & Format(LaserConstants.LaserControlZones.cVariableZone, "") & "," & 1 & "," & Format(LaserConstants.VariableZoneParameters.cBurstModeDuration, ""))
                End If
            End If
        End If
    End Sub

#End Region

End Class
