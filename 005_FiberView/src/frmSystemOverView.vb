' Shows live graphs and readouts for laser output power, monitored energy, and three or four
' temperatures, each drawn by a Tracker placed inside a picture box. On Load, the form sets its
' window style from the program display mode and computes one shared graph size. It then
' initialises the graphs that fit the laser style and build configuration, hides the table rows
' that are not used, and finally starts the update timer. Each timer tick pushes the newest
' values, taken from global records and the laser server connection, into each Tracker's Value and
' its label. Several initialisers also write the alarm and warning limits back into global
' variables.
Option Explicit On
Imports System.Drawing.Drawing2D

Public Class frmSystemOverView

    ''' <summary>
    ''' Screen position captured on Load in Advanced mode; the Move handler snaps the form back to
    ''' it.
    ''' </summary>
    Dim intLockedLeftPosition As Integer
    Dim intLockedTopPosition As Integer
    Dim GraphGridPenColour As Pen = Pens.White
    Private temp4Graph As New Tracker
    Private CaseTemperatureGraph As New Tracker
    Private EnergyMonitorGraph As New Tracker
    Private OutputPowerGraph As New Tracker
    Private CMSTemperatureGraph As New Tracker
    Private SpareTemperatureGraph As New Tracker
    Private sinCalculatedMaximumEnergy As Single = 1
    ''' <summary>
    ''' Size shared by every graph except the fourth temperature graph, which takes its picture
    ''' box's size. Load must fill it before any Initialise method runs, or the graphs get a zero
    ''' size.
    ''' </summary>
    Private graphSize As Size


    ''' <summary>
    ''' Write language strings to controls at runtime.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()
        ' Every limit value label starts as a dash. The Initialise methods called later from Load
        ' overwrite the labels for the graphs they set up.
        Me.Text = My.Resources.FiberViewResource.rs_frmSystemOverView_frmSystemOverView_T
        labOutputPower.Text = My.Resources.FiberViewResource.rs_frmSystemOverView_labOutputPower_T
        labMaxOutputPowerVal.Text = My.Resources.FiberViewResource.rs_Dash
        labEnergyMonitor.Text = My.Resources.FiberViewResource.rs_frmSystemOverView_labEnergyMonitor_T
        labWarnLaserTrayTemperatureVal.Text = My.Resources.FiberViewResource.rs_Dash
        labAlarmLaserTrayTemperatureVal.Text = My.Resources.FiberViewResource.rs_Dash
        labWarnDiodeTrayTemperatureVal.Text = My.Resources.FiberViewResource.rs_Dash
        labAlarmDiodeTrayTemperatureVal.Text = My.Resources.FiberViewResource.rs_Dash
        labWarnCMSTemperatureVal.Text = My.Resources.FiberViewResource.rs_Dash
        labAlarmCMSTemperatureVal.Text = My.Resources.FiberViewResource.rs_Dash

        'RP 2000
        If clsLaserSpec.byLaserStyle = 129 Then
            'water cooled red power
            If clsLaserSpec.intBuildConfiguration = 2 Or clsLaserSpec.intBuildConfiguration = 3 Then
                labCaseTemperature.Text = My.Resources.FiberViewResource.rs_Dew_Point_Temperature
                labSpareTemperature.Text = My.Resources.FiberViewResource.rs_InletWaterTemp
                labCMSTemperature.Text = My.Resources.FiberViewResource.rs_PumpsTemp
            Else  'air cooled
                labCaseTemperature.Text = My.Resources.FiberViewResource.rs_frmSystemOverView_labCaseTemperature_T
                labSpareTemperature.Text = My.Resources.FiberViewResource.rs_frmSystemOverView_labSpareTemperatureRedPower_T
                labCMSTemperature.Text = My.Resources.FiberViewResource.rs_frmSystemOverView_labCMSTemperatureRedPower_T
            End If
        ElseIf clsLaserSpec.byLaserStyle = 130 Then
            labCaseTemperature.Text = My.Resources.FiberViewResource.rs_Optics1Temperature
            labSpareTemperature.Text = My.Resources.FiberViewResource.rs_Optics2Temperature
            labCMSTemperature.Text = My.Resources.FiberViewResource.rs_PumpsTemperature
            ' The fourth graph's alarm caption is copied from the case temperature alarm caption,
            ' whatever that label holds at this point.
            labAlarmTemp4.Text = labAlarmLaserTrayTemperature.Text
            labAlarmTemp4Val.Text = My.Resources.FiberViewResource.rs_Dash
            labWarnTemp4Val.Text = My.Resources.FiberViewResource.rs_Dash
            labLowAlarmTemp4Val.Text = My.Resources.FiberViewResource.rs_Dash
            labLowWarnTemp4Val.Text = My.Resources.FiberViewResource.rs_Dash
        Else
            labCaseTemperature.Text = My.Resources.FiberViewResource.rs_frmSystemOverView_labCaseTemperature_T
            labSpareTemperature.Text = My.Resources.FiberViewResource.rs_frmSystemOverView_labSpareTemperature_T
            labCMSTemperature.Text = My.Resources.FiberViewResource.rs_frmSystemOverView_labCMSTemperature_T
        End If
    End Sub

    ''' <summary>
    ''' Order matters here: captions first, then window style, then graph size, then the graphs, and
    ''' the timer last. The tick then only ever writes to graphs that have already been given a
    ''' scale.
    ''' </summary>
    Private Sub frmSystemOverView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        WriteLanguageStringsAuto()

        ' Modes other than Advanced and Basic leave the window settings as the designer set them.
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                'show them as a separate topmost frame
                ShowInTaskbar = False
                ShowIcon = False
                FormBorderStyle = Windows.Forms.FormBorderStyle.None
                ControlBox = False
                MaximizeBox = False
                MinimizeBox = False
                StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                Text = My.Resources.FiberViewResource.rs_frmSystemOverView_frmSystemOverView_T_Laser_Monitors
                'just in case they have somehow been moved, position the monitor and shapes frame in the correct positions
                intLockedTopPosition = Top
                intLockedLeftPosition = Left

            Case eProgramDisplayModes.Basic
                'reset all the system overviews etc back to default and allow the user to move them
                ShowInTaskbar = True
                ShowIcon = True
                FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                ControlBox = True
                MaximizeBox = False
                MinimizeBox = True
                StartPosition = Windows.Forms.FormStartPosition.Manual
                Text = My.Resources.FiberViewResource.rs_frmSystemOverView_frmSystemOverView_T_FiberView___Laser_Monitors _
                & " - " & My.Resources.FiberViewResource.rs_frmScratch_labLaserSerialNumber_T & " " & clsLaserSpec.strSerialNumber
        End Select

        ' The height comes from the case temperature table and the width from the control in cell
        ' (1,1) of the container table, so changing that layout resizes every graph that uses
        ' graphSize.
        graphSize.Height = tblCaseTemperature.Height
        graphSize.Width = tblContainer.GetControlFromPosition(1, 1).Width

        Call InitialiseOutputPowerGraph()
        Call InitialiseEnergyMonitorGraph()
        'RP 2000
        If clsLaserSpec.byLaserStyle = 129 And (clsLaserSpec.intBuildConfiguration = 2 Or clsLaserSpec.intBuildConfiguration = 3) Then
            ' For build configuration 3, no temperature graph is initialised or added. Only output
            ' power and energy get a configured scale.
            If clsLaserSpec.intBuildConfiguration = 3 Then
                'do nothing yet
            Else
                'water/air cooled red power
                If Not clsLaserSpec.booWaterCooled Then
                    ShowHideFeatures(4, False)
                    ShowHideFeatures(6, False)
                End If
                Call InitialiseCaseTemperatureGraph()
                Call InitialiseSpareTemperatureGraph()
                Call InitialiseCMSTemperatureGraph()
            End If
            ' Rows 10 and 11 are collapsed in every branch except style 130, which is the only one
            ' that initialises the fourth temperature graph.
            ShowHideFeatures(10, False)

        ElseIf clsLaserSpec.byLaserStyle = 130 Then
            Call InitialiseCaseTemperatureGraph()
            Call InitialiseSpareTemperatureGraph()
            Call InitialiseCMSTemperatureGraph()
            Call InitialiseTemperature4Graph()

        Else
            Call InitialiseCaseTemperatureGraph()
            Call InitialiseSpareTemperatureGraph()
            Call InitialiseCMSTemperatureGraph()
            ShowHideFeatures(10, False)
        End If
        tmrUpdateDisplay.Enabled = True
    End Sub

    ''' <summary>
    ''' Hide or show features
    ''' </summary>
    Private Sub ShowHideFeatures(ByVal row As Integer, ByVal Show As Boolean)
        Dim Height As Integer
        If Show Then
            ' Showing only changes the row styles: the caption row sizes to its content and the
            ' graph row gets a 17 percent share.
            tblContainer.RowStyles(row).SizeType = Windows.Forms.SizeType.AutoSize
            Height = 17
            tblContainer.RowStyles(row + 1).SizeType = Windows.Forms.SizeType.Percent
            tblContainer.RowStyles(row + 1).Height = Height
        Else
            tblContainer.GetControlFromPosition(0, row).Visible = False
            tblContainer.GetControlFromPosition(0, row + 1).Visible = False
            tblContainer.GetControlFromPosition(1, row + 1).Visible = False
            ' Hiding zeroes the absolute height of both rows, so the remaining rows take up the
            ' freed space.
            tblContainer.RowStyles(row).SizeType = Windows.Forms.SizeType.Absolute
            tblContainer.RowStyles(row).Height = 0
            tblContainer.RowStyles(row + 1).SizeType = Windows.Forms.SizeType.Absolute
            tblContainer.RowStyles(row + 1).Height = 0
        End If
    End Sub


    Private Sub frmSystemOverView_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Move
        ' In Basic mode the form may be moved freely. Setting Left and Top raises Move again, but
        ' the second pass assigns the same values.
        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
            'if the user has managed to move the system overview then return it to its locked position
            Enabled = False 'helps to stop a recursive move event
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Runs only after Load has enabled the timer. Each tick overwrites Value on every graph
    ''' relevant to the current style, whether or not that graph was added to a picture box.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick
        Dim OutputMode As OutputMode
        OutputPowerGraph.Value = CSng(clsLaserPower.objActual)
        labOutputPowerVal.Text = getFormattedLaserPower(clsLaserPower.objActual) & " " & My.Resources.FiberViewResource.rs_PowerInWattsSymbol

        ' The output mode is the shape library ID of the active parameter set, cast to OutputMode,
        ' and it is read fresh on every tick.
        OutputMode = CType(clsParameterSetData(CInt(clsActiveSet.objActual)).clsShapeLibraryID.objActual, OutputMode)

        If OutputMode <> RepRateMode Then
            ' The graph is fed ten times the measured energy, while the label shows the unscaled
            ' value. For example, 0.8 plots as 8 on the -3 to 20 scale set in
            ' InitialiseEnergyMonitorGraph and reads as 0.8 in the label.
            EnergyMonitorGraph.Value = CSng(clsLaserEnergy1.objActual * 10)
            labEnergyMonitorVal.Text = getFormattedLaserEnergy(clsLaserEnergy1.objActual) & " " & My.Resources.FiberViewResource.rs_EnergyInJoulesSymbol
        Else
            ' In rep rate mode the graph is held at zero and the label shows the not-applicable
            ' text.
            EnergyMonitorGraph.Value = 0
            labEnergyMonitorVal.Text = My.Resources.FiberViewResource.rs_frmSystemOverView_labEnergyMonitorVal_T_N_A
        End If

        'RP 2000
        If clsLaserSpec.byLaserStyle = 129 And (clsLaserSpec.intBuildConfiguration = 2 Or clsLaserSpec.intBuildConfiguration = 3) Then
            'water cooled red power
            CaseTemperatureGraph.Value = frmStart.LaserServerConnection.LaserData.RedPower_DewPoint(1)
            labCaseTemperatureVal.Text = Format(frmStart.LaserServerConnection.LaserData.RedPower_DewPoint(1), "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol

            ' Matches Load, which collapses the related rows when the laser is not water cooled.
            If clsLaserSpec.booWaterCooled Then
                SpareTemperatureGraph.Value = frmStart.LaserServerConnection.LaserData.RedPower_Therm5(1)
                labSpareTemperatureVal.Text = Format(frmStart.LaserServerConnection.LaserData.RedPower_Therm5(1), "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol
            End If

            CMSTemperatureGraph.Value = frmStart.LaserServerConnection.LaserData.RedPower_Therm4(1)
            labCMSTemperatureVal.Text = Format(frmStart.LaserServerConnection.LaserData.RedPower_Therm4(1), "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        ElseIf clsLaserSpec.byLaserStyle = 129 Then
            CaseTemperatureGraph.Value = sinCaseTemperature
            labCaseTemperatureVal.Text = Format(sinCaseTemperature, "0.0") & " " & My.Resources.FiberViewResource.rs_DegreesCSymbol

            SpareTemperatureGraph.Value = sinSpareTemperature
            labSpareTemperatureVal.Text = Format(sinSpareTemperature, "0.0") & " " & My.Resources.FiberViewResource.rs_DegreesCSymbol

            CMSTemperatureGraph.Value = sinCMSTemperature
            labCMSTemperatureVal.Text = Format(sinCMSTemperature, "0.0") & " " & My.Resources.FiberViewResource.rs_DegreesCSymbol
        ElseIf clsLaserSpec.byLaserStyle = 130 Then
            CaseTemperatureGraph.Value = frmStart.LaserServerConnection.LaserData.Optics1Temp
            labCaseTemperatureVal.Text = Format(frmStart.LaserServerConnection.LaserData.Optics1Temp, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol

            SpareTemperatureGraph.Value = frmStart.LaserServerConnection.LaserData.Optics2Temp
            labSpareTemperatureVal.Text = Format(frmStart.LaserServerConnection.LaserData.Optics2Temp, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol

            CMSTemperatureGraph.Value = frmStart.LaserServerConnection.LaserData.PumpsTemp
            labCMSTemperatureVal.Text = Format(frmStart.LaserServerConnection.LaserData.PumpsTemp, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol

            ' The fourth graph is updated only for style 130, the only style that initialises it.
            temp4Graph.Value = frmStart.LaserServerConnection.LaserData.AmbientTemp
            labTemp4Val.Text = Format(frmStart.LaserServerConnection.LaserData.AmbientTemp, "0.0") & My.Resources.FiberViewResource.rs_DegreesCSymbol
        Else
            CaseTemperatureGraph.Value = sinCaseTemperature
            labCaseTemperatureVal.Text = Format(sinCaseTemperature, "0.0") & " " & My.Resources.FiberViewResource.rs_DegreesCSymbol

            SpareTemperatureGraph.Value = sinSpareTemperature
            labSpareTemperatureVal.Text = Format(sinSpareTemperature, "0.0") & " " & My.Resources.FiberViewResource.rs_DegreesCSymbol

            CMSTemperatureGraph.Value = sinCMSTemperature
            labCMSTemperatureVal.Text = Format(sinCMSTemperature, "0.0") & " " & My.Resources.FiberViewResource.rs_DegreesCSymbol

        End If
    End Sub

    ''' <summary>
    ''' The scale top and the alarm line come from two different helpers. The warning line is
    ''' switched off.
    ''' </summary>
    Private Sub InitialiseOutputPowerGraph()
        OutputPowerGraph.Size = graphSize
        OutputPowerGraph.Maximum = GetMaxPowerAndHeadroomAndOffset()
        OutputPowerGraph.DisplayWarningLevel = False
        OutputPowerGraph.AlarmLevel = GetMaxPowerAndHeadroom()
        ' If the global power record already holds samples, the graph is seeded with that history.
        ' Otherwise it starts from the single current reading.
        If sinLaserPowerRecord.Count > 0 Then
            OutputPowerGraph.SetInitialValues(sinLaserPowerRecord)
        Else
            OutputPowerGraph.Value = CSng(clsLaserPower.objActual)
        End If
        OutputPowerGraph.Refresh()
        ' Adding the Tracker to the picture box is what puts it on screen. Refresh is called
        ' first, once its scale and data are set.
        picOutputPower.Controls.Add(OutputPowerGraph)
        labMaxOutputPowerVal.Text = GetMaxPowerAndHeadroom().ToString & " " & My.Resources.FiberViewResource.rs_PowerInWattsSymbol
    End Sub
    Private Sub InitialiseEnergyMonitorGraph()


        EnergyMonitorGraph.Size = graphSize
        ' The range -3 to 20 is in the scaled units the tick uses, energy times ten. Both alarm
        ' and warning lines are hidden.
        EnergyMonitorGraph.Minimum = -3
        EnergyMonitorGraph.Maximum = 20
        EnergyMonitorGraph.DisplayAlarmLevel = False
        EnergyMonitorGraph.DisplayWarningLevel = False

        Dim OutputMode As OutputMode
        OutputMode = CType(clsParameterSetData(CInt(clsActiveSet.objActual)).clsShapeLibraryID.objActual, OutputMode)

        ' Uses the same rep rate test as the tick. In rep rate mode any stored energy history is
        ' ignored and the graph starts at zero.
        If OutputMode <> RepRateMode Then
            If sinLaserEnergy1Record.Count > 0 Then
                EnergyMonitorGraph.SetInitialValues(sinLaserEnergy1Record)
            Else
                EnergyMonitorGraph.Value = CSng(clsLaserEnergy1.objActual * 10)
            End If
        Else
            EnergyMonitorGraph.Value = 0
        End If

        EnergyMonitorGraph.Refresh()

        picEnergyMonitor.Controls.Add(EnergyMonitorGraph)

    End Sub

    Private Sub InitialiseCaseTemperatureGraph()

        CaseTemperatureGraph.Size = graphSize

        'RP 2000
        If clsLaserSpec.byLaserStyle = 129 And (clsLaserSpec.intBuildConfiguration = 2 Or clsLaserSpec.intBuildConfiguration = 3) Then
            sinCaseTemperatureHiAlarm = 0
            sinCaseTemperatureHiWarning = 0
            Dim LowAlarm As Single = CSng(frmStart.LaserServerConnection.LaserData.RedPower_DewPointAlarmLimit(1))
            Dim LowWarning As Single = CSng(frmStart.LaserServerConnection.LaserData.RedPower_DewPointWarningLimit(1))
            ' A limit of zero or below counts as not set: its label is left blank, although the
            ' graph level is still assigned.
            labLowAlarmLaserTrayTempValue.Text = If(LowAlarm > 0, LowAlarm.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol, "")
            labLowWarnLaserTrayTempValue.Text = If(LowWarning > 0, LowWarning.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol, "")
            CaseTemperatureGraph.LowAlarmLevel = LowAlarm
            CaseTemperatureGraph.LowWarningLevel = LowWarning
            CaseTemperatureGraph.DisplayAlarmLevel = False
            CaseTemperatureGraph.DisplayWarningLevel = False
            CaseTemperatureGraph.DisplayLowAlarmLevel = True
            CaseTemperatureGraph.DisplayLowWarningLevel = True
            ' Fixed range of -10 to 20 instead of one derived from the alarm level.
            CaseTemperatureGraph.Minimum = -10
            CaseTemperatureGraph.Maximum = 20
            labAlarmLaserTrayTemperature.Visible = False
            labWarnLaserTrayTemperature.Visible = False
            labAlarmLaserTrayTemperatureVal.Visible = False
            labWarnLaserTrayTemperatureVal.Visible = False
        ElseIf clsLaserSpec.byLaserStyle = 130 Then
            ' For style 130 the high limits come from the server and are stored in the globals.
            ' Other styles keep whatever values the globals already hold.
            sinCaseTemperatureHiAlarm = frmStart.LaserServerConnection.LaserData.Optics1HighAlarmLimit
            sinCaseTemperatureHiWarning = frmStart.LaserServerConnection.LaserData.Optics1HighWarningLimit
            Call InitLaserTrayControls()
            Call HideLaserTrayControls()
        Else
            Call InitLaserTrayControls()
            Call HideLaserTrayControls()
        End If

        ' No single-value fallback here: with an empty record the graph starts with no data until
        ' the first tick.
        If sinCaseTemperatureRecord.Count > 0 Then
            CaseTemperatureGraph.SetInitialValues(sinCaseTemperatureRecord)
        End If
        CaseTemperatureGraph.Refresh()
        picCaseTemperature.Controls.Add(CaseTemperatureGraph)

    End Sub

    ''' <summary>
    ''' Applies the global high limits to the case temperature graph and its labels. The scale top
    ''' is 10 percent above the alarm level, rounded by CInt. For example, an alarm of 45 gives
    ''' about 49.5, which rounds to 50. An alarm of 0 gives a maximum of 0.
    ''' </summary>
    Private Sub InitLaserTrayControls()
        CaseTemperatureGraph.AlarmLevel = sinCaseTemperatureHiAlarm
        CaseTemperatureGraph.WarningLevel = sinCaseTemperatureHiWarning
        CaseTemperatureGraph.Maximum = CInt(sinCaseTemperatureHiAlarm * 1.1)
        labAlarmLaserTrayTemperatureVal.Text = sinCaseTemperatureHiAlarm.ToString & " " & My.Resources.FiberViewResource.rs_DegreesCSymbol
        labWarnLaserTrayTemperatureVal.Text = sinCaseTemperatureHiWarning.ToString & " " & My.Resources.FiberViewResource.rs_DegreesCSymbol
    End Sub

    ''' <summary>
    ''' Hides the low-limit captions and values, together with the two tables that hold them, for
    ''' styles that show only high limits.
    ''' </summary>
    Private Sub HideLaserTrayControls()
        labLowWarnLaserTrayTemp.Visible = False
        labLowAlarmLaserTrayTemp.Visible = False
        labLowWarnLaserTrayTempValue.Visible = False
        labLowAlarmLaserTrayTempValue.Visible = False
        TableLayoutPanel8.Visible = False
        TableLayoutPanel9.Visible = False
    End Sub

    Private Sub InitialiseSpareTemperatureGraph()

        SpareTemperatureGraph.Size = graphSize

        'RP 2000
        If clsLaserSpec.byLaserStyle = 129 And (clsLaserSpec.intBuildConfiguration = 2 Or clsLaserSpec.intBuildConfiguration = 3) Then
            sinSpareTemperatureHiAlarm = CSng(frmStart.LaserServerConnection.LaserData.RedPower_Therm5HighAlarmLimit(1))
            sinSpareTemperatureHiWarning = CSng(frmStart.LaserServerConnection.LaserData.RedPower_Therm5HighWarningLimit(1))
            Dim LowAlarm As Single = CSng(frmStart.LaserServerConnection.LaserData.RedPower_Therm5LowAlarmLimit(1))
            Dim LowWarning As Single = CSng(frmStart.LaserServerConnection.LaserData.RedPower_Therm5LowWarningLimit(1))
            ' As elsewhere, a low limit of zero or below leaves its label blank.
            labLowWarnDiodeTrayTemperatureVal.Text = If(LowWarning > 0, LowWarning.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol, "")
            labLowAlarmDiodeTrayTemperatureVal.Text = If(LowAlarm > 0, LowAlarm.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol, "")
            SpareTemperatureGraph.AlarmLevel = sinSpareTemperatureHiAlarm
            SpareTemperatureGraph.WarningLevel = sinSpareTemperatureHiWarning
            SpareTemperatureGraph.LowAlarmLevel = LowAlarm
            SpareTemperatureGraph.LowWarningLevel = LowWarning
            SpareTemperatureGraph.DisplayAlarmLevel = True
            SpareTemperatureGraph.DisplayWarningLevel = True
            SpareTemperatureGraph.DisplayLowAlarmLevel = True
            SpareTemperatureGraph.DisplayLowWarningLevel = True
            SpareTemperatureGraph.Maximum = 55

        ElseIf clsLaserSpec.byLaserStyle = 130 Then
            sinSpareTemperatureHiAlarm = frmStart.LaserServerConnection.LaserData.Optics2HighAlarmLimit
            sinSpareTemperatureHiWarning = frmStart.LaserServerConnection.LaserData.Optics2HighWarningLimit
            SpareTemperatureGraph.AlarmLevel = sinSpareTemperatureHiAlarm
            SpareTemperatureGraph.WarningLevel = sinSpareTemperatureHiWarning
            ' Same 10 percent headroom rule as the case temperature graph. The low-limit captions
            ' are hidden because this style sets no low limits here.
            SpareTemperatureGraph.Maximum = CInt(sinSpareTemperatureHiAlarm * 1.1)

            labLowWarnSpare.Visible = False
            labLowAlarmSpare.Visible = False
            labLowWarnDiodeTrayTemperatureVal.Visible = False
            labLowAlarmDiodeTrayTemperatureVal.Visible = False
        Else
            ' Unknown styles use the global high limits as they stand, with the same headroom
            ' rule.
            SpareTemperatureGraph.AlarmLevel = sinSpareTemperatureHiAlarm
            SpareTemperatureGraph.WarningLevel = sinSpareTemperatureHiWarning
            SpareTemperatureGraph.Maximum = CInt(sinSpareTemperatureHiAlarm * 1.1)

            labLowWarnSpare.Visible = False
            labLowAlarmSpare.Visible = False
            labLowWarnDiodeTrayTemperatureVal.Visible = False
            labLowAlarmDiodeTrayTemperatureVal.Visible = False
        End If

        If sinSpareTemperatureRecord.Count > 0 Then
            SpareTemperatureGraph.SetInitialValues(sinSpareTemperatureRecord)
        End If

        SpareTemperatureGraph.Refresh()

        picSpareTemperature.Controls.Add(SpareTemperatureGraph)

        ' The high-limit labels are written for every branch, after the graph is added.
        labAlarmDiodeTrayTemperatureVal.Text = sinSpareTemperatureHiAlarm.ToString & " " & My.Resources.FiberViewResource.rs_DegreesCSymbol
        labWarnDiodeTrayTemperatureVal.Text = sinSpareTemperatureHiWarning.ToString & " " & My.Resources.FiberViewResource.rs_DegreesCSymbol

    End Sub

    Private Sub InitialiseCMSTemperatureGraph()

        'RP 2000
        If clsLaserSpec.byLaserStyle = 129 And (clsLaserSpec.intBuildConfiguration = 2 Or clsLaserSpec.intBuildConfiguration = 3) Then
            sinBackReflectionProtectionAbsTempAlarm = CSng(frmStart.LaserServerConnection.LaserData.RedPower_Therm4HighAlarmLimit(1))
            sinBackReflectionProtectionAbsTempWarning = CSng(frmStart.LaserServerConnection.LaserData.RedPower_Therm4HighWarningLimit(1))
        ElseIf clsLaserSpec.byLaserStyle = 130 Then
            sinBackReflectionProtectionAbsTempAlarm = frmStart.LaserServerConnection.LaserData.PumpsHighAlarmLimit
            sinBackReflectionProtectionAbsTempWarning = frmStart.LaserServerConnection.LaserData.PumpsHighWarningLimit
        Else
            sinBackReflectionProtectionAbsTempAlarm = sinBackReflectionProtectionAbsTempAlarm
            sinBackReflectionProtectionAbsTempWarning = sinBackReflectionProtectionAbsTempWarning
        End If


        CMSTemperatureGraph.Size = graphSize

        ' Scale top is CInt of 1.1 times the alarm. For example, an alarm of 60 gives a maximum of
        ' 66. Setting the maximum before the alarm and warning levels follows the same order as
        ' the other graphs.
        CMSTemperatureGraph.Maximum = CInt(sinBackReflectionProtectionAbsTempAlarm * 1.1)
        CMSTemperatureGraph.AlarmLevel = sinBackReflectionProtectionAbsTempAlarm
        CMSTemperatureGraph.WarningLevel = sinBackReflectionProtectionAbsTempWarning

        If sinCMSTemperatureRecord.Count > 0 Then
            CMSTemperatureGraph.SetInitialValues(sinCMSTemperatureRecord)
        End If
        CMSTemperatureGraph.Refresh()

        picCMSTemperature.Controls.Add(CMSTemperatureGraph)

        labAlarmCMSTemperatureVal.Text = sinBackReflectionProtectionAbsTempAlarm.ToString & " " & My.Resources.FiberViewResource.rs_DegreesCSymbol
        labWarnCMSTemperatureVal.Text = sinBackReflectionProtectionAbsTempWarning.ToString & " " & My.Resources.FiberViewResource.rs_DegreesCSymbol

    End Sub

    ''' <summary>
    ''' Only style 130 fills in the limits and the caption. For any other style all four limits stay
    ''' at zero, giving a maximum of 0, and the low-limit lines keep the Tracker's default
    ''' visibility. The current temperature is read but not used.
    ''' </summary>
    Private Sub InitialiseTemperature4Graph()
        Dim currentTemp As Single
        Dim highAlarm As Single
        Dim highWarning As Single
        Dim lowAlarm As Single
        Dim lowWarning As Single
        If clsLaserSpec.byLaserStyle = 130 Then
            labTemp4Name.Text = My.Resources.FiberViewResource.rs_AmbientTemperature
            currentTemp = frmStart.LaserServerConnection.LaserData.AmbientTemp
            highAlarm = frmStart.LaserServerConnection.LaserData.AmbientHighAlarmLimit
            highWarning = frmStart.LaserServerConnection.LaserData.AmbientHighWarningLimit
            lowAlarm = frmStart.LaserServerConnection.LaserData.AmbientLowAlarmLimit
            lowWarning = frmStart.LaserServerConnection.LaserData.AmbientLowWarningLimit
            temp4Graph.DisplayLowAlarmLevel = True
            temp4Graph.DisplayLowWarningLevel = True
        End If

        ' Sized from its own picture box rather than from graphSize.
        temp4Graph.Size = picTemp4Graph.Size
        temp4Graph.Maximum = CInt(highAlarm * 1.1)
        temp4Graph.AlarmLevel = highAlarm
        temp4Graph.WarningLevel = highWarning
        temp4Graph.LowAlarmLevel = lowAlarm
        temp4Graph.LowWarningLevel = lowWarning
        If temp4Record.Count > 0 Then
            temp4Graph.SetInitialValues(temp4Record)
        End If
        temp4Graph.Refresh()
        picTemp4Graph.Controls.Add(temp4Graph)

        ' Low limits of zero or below give blank labels. The high limits are always shown, with no
        ' space before the degree symbol.
        labLowAlarmTemp4Val.Text = If(lowAlarm > 0, lowAlarm.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol, "")
        labAlarmTemp4Val.Text = highAlarm.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
        labLowWarnTemp4Val.Text = If(lowWarning > 0, lowWarning.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol, "")
        labWarnTemp4Val.Text = highWarning.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
    End Sub


End Class
