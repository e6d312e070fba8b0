Imports Xunit

''' <summary>
''' The parameter-set jobs against the simulated laser: the parameter status overview, the two
''' parameter editors, the pierce-detect parameters of a set and the shape usage monitor.
''' </summary>
Public Class ParameterJobTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseFiberView()
    End Sub

    <Fact>
    Public Sub ParameterStatusSetsTheActiveSetAndBurstModeAndRoundTripsAPpsFile()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        Dim laser As Object = SimulatedLaserState()
        laser.BurstModeDuration = "0x00,0x00,0x00,0x0A"
        ' The overview's Parameters tab.
        DirectCast(Member(Member(main, "frmPanSelectOverView"), "tabSelectOverview"), TabControl).SelectedIndex = 1
        Assert.True(WaitFor(Function() TypeOf Member(main, "frmPanOverView") Is FiberView.frmParameterStatus, 5000))
        Dim status As FiberView.frmParameterStatus = Member(main, "frmPanOverView")
        ' Opening the tab leaves the laser's burst duration as it was.
        WaitFor(Function() False, 3000)
        Assert.Equal("0x00,0x00,0x00,0x0A", laser.BurstModeDuration)
        DirectCast(Member(status, "nudParameterSetNumber"), NumericUpDown).Value = 7
        Assert.True(WaitFor(Function() laser.ActiveParamSet = 7, 5000))
        DirectCast(Member(status, "rbShotsMode"), RadioButton).Checked = True
        DirectCast(Member(status, "nudShotsMode"), NumericUpDown).Value = 25
        Assert.True(WaitFor(Function() laser.BurstMode = FLCONST2.LaserConstants.BurstModes.Shots AndAlso laser.BurstModeDuration = "0x00,0x00,0x00,0x19", 5000), laser.BurstModeDuration)
        ' Save the active set to a .pps file, clear the set on the laser, open the file: the set on
        ' the laser is the saved one again.
        laser.ParameterSets(7).MeanCurrentDemand = New Byte() {1, 44}
        Dim set7 As Object = Setting("modLaserDefs", "clsParameterSetData", 7).clsMeanCurrentDemand
        Assert.True(WaitFor(Function() Val(set7.objActual) = 30, 10000))
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "fv_set7.pps")
        IO.File.Delete(file)
        Using AnswerDialogs(file)
            DirectCast(Member(status, "tslbtnSaveToLocal"), ToolStripItem).PerformClick()
        End Using
        Assert.Equal("30", IO.File.ReadAllLines(file)(6).Trim())
        laser.ParameterSets(7).MeanCurrentDemand = New Byte() {0, 0}
        Assert.True(WaitFor(Function() Val(set7.objActual) = 0, 10000))
        Using AnswerDialogs(file)
            DirectCast(Member(status, "tslbtnOpenFromLocal"), ToolStripItem).PerformClick()
        End Using
        Assert.True(WaitFor(Function() laser.ParameterSets(7).MeanCurrentDemand(1) = 44, 10000))
        Assert.True(WaitFor(Function() Member(status, "labMeanDemandVal").Text = "30.0", 5000))
        ' Saved and opened under a culture whose decimal separator is a comma, a fraction comes back.
        laser.ParameterSets(7).MeanCurrentDemand = New Byte() {1, 45}
        set7 = Setting("modLaserDefs", "clsParameterSetData", 7).clsMeanCurrentDemand
        Assert.True(WaitFor(Function() Math.Abs(Val(set7.objActual) - 30.1) < 0.01, 10000))
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Using AnswerDialogs(file)
                DirectCast(Member(status, "tslbtnSaveToLocal"), ToolStripItem).PerformClick()
            End Using
            Assert.Equal("30,1", IO.File.ReadAllLines(file)(6).Trim())
            laser.ParameterSets(7).MeanCurrentDemand = New Byte() {0, 0}
            Assert.True(WaitFor(Function() Val(set7.objActual) = 0, 10000))
            Using AnswerDialogs(file)
                DirectCast(Member(status, "tslbtnOpenFromLocal"), ToolStripItem).PerformClick()
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        WaitFor(Function() LaserMean(laser, 7) = 301, 10000)
        Assert.Equal(301, LaserMean(laser, 7))
    End Sub

    ' The editor that View > Display > Advanced Parameter Programming puts in the main panel.
    Private Shared Function Editor(ByVal main As FiberView.frmMain) As Form
        DirectCast(Member(main, "msmView_Display_AdvancedParameterProgramming"), ToolStripItem).PerformClick()
        Dim panel As Func(Of Form) = Function() Member(main, "frmPanMainView")
        Assert.True(WaitFor(Function() panel().Name.Contains("ParameterEditor") AndAlso panel().Visible AndAlso DirectCast(Member(panel(), "nudParameterSetNumber"), Control).Enabled, 10000))
        Return panel()
    End Function

    ' A set's mean current demand as the laser holds it (two bytes, tenths of a percent).
    Private Shared Function LaserMean(ByVal laser As Object, ByVal setNumber As Integer) As Integer
        Dim bytes As Byte() = laser.ParameterSets(setNumber).MeanCurrentDemand
        Return bytes(0) * 256 + bytes(1)
    End Function

    <Fact>
    Public Sub ParameterEditorEditReachesTheLaserAndReadsBackAndMakesTheSetActive()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        Dim laser As Object = SimulatedLaserState()
        Dim edit As Form = Editor(main)
        Assert.IsType(Of FiberView.frmParameterEditor)(edit)
        Dim setNumber As NumericUpDown = Member(edit, "nudParameterSetNumber"), mean As NumericUpDown = Member(edit, "nudMeanDemand")
        setNumber.Value = 3
        Assert.True(WaitFor(Function() setNumber.Enabled, 10000))
        WaitFor(Function() False, 1500)
        mean.Value = 40
        Assert.True(WaitFor(Function() LaserMean(laser, 3) = 400, 10000))
        ' Another set shown, then set 3 again: the editor shows what the laser holds.
        setNumber.Value = 4
        Assert.True(WaitFor(Function() setNumber.Enabled AndAlso mean.Value = 0, 10000))
        setNumber.Value = 3
        Assert.True(WaitFor(Function() setNumber.Enabled AndAlso mean.Value = 40, 10000))
        DirectCast(Member(edit, "btnMakeActive"), Button).PerformClick()
        Assert.True(WaitFor(Function() laser.ActiveParamSet = 3, 5000))
    End Sub

    ' A set's peak that the editor did not enter (a .pps opened into it), on a laser whose demand is
    ' a percentage and on one whose demand is a current: the editor shows it, and showing another
    ' set and then this one leaves it on the laser.
    <Theory>
    <InlineData("Cased", 80)>
    <InlineData("JK1000FL", 66.5)>
    Public Sub ParameterEditorShowsASetsPeakAndSwitchingSetsLeavesItOnTheLaser(ByVal model As String, ByVal shown As Decimal)
        Dim main As FiberView.frmMain = MainWindowOnSimulator(model)
        Dim laser As Object = SimulatedLaserState()
        laser.ParameterSets(3).PeakCurrentDemand = New Byte() {3, 32}
        Dim edit As Form = Editor(main)
        Dim setNumber As NumericUpDown = Member(edit, "nudParameterSetNumber"), peak As NumericUpDown = Member(edit, "nudPeakDemand")
        For Each number As Integer In {3, 4, 3}
            setNumber.Value = number
            Assert.True(WaitFor(Function() setNumber.Enabled, 10000))
        Next
        Assert.True(WaitFor(Function() peak.Value = shown, 10000), peak.Value.ToString())
        WaitFor(Function() False, 1500)
        Assert.Equal(New Byte() {3, 32}, laser.ParameterSets(3).PeakCurrentDemand)
    End Sub

    ' A laser whose firmware has no library shapes gets the old editor, which edits the active set.
    <Fact>
    Public Sub OldParameterEditorEditReachesTheLaserAndItsSetNumberMakesTheSetActive()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        Dim laser As Object = SimulatedLaserState()
        Setting("modLaserDefs", "clsLaserSpec").booLibraryShapesSupported = False
        laser.ParameterSets(4).PeakCurrentDemand = New Byte() {2, 238}
        Dim edit As Form = Editor(main)
        Assert.IsType(Of FiberView.frmOldParameterEditor)(edit)
        Dim setNumber As NumericUpDown = Member(edit, "nudParameterSetNumber"), mean As NumericUpDown = Member(edit, "nudMeanDemand"), peak As NumericUpDown = Member(edit, "nudPeakDemand")
        setNumber.Value = 5
        Assert.True(WaitFor(Function() laser.ActiveParamSet = 5, 10000))
        WaitFor(Function() False, 1500)
        mean.Value = 30
        Assert.True(WaitFor(Function() LaserMean(laser, 5) > 0, 10000))
        ' Set 4 made active and shown, then set 5 again: the editor shows what the laser holds.
        setNumber.Value = 4
        Assert.True(WaitFor(Function() laser.ActiveParamSet = 4 AndAlso mean.Value = 0, 10000))
        Assert.True(WaitFor(Function() peak.Value = 50, 10000), peak.Value.ToString())
        setNumber.Value = 5
        Assert.True(WaitFor(Function() laser.ActiveParamSet = 5 AndAlso mean.Value = 30, 10000), mean.Value.ToString())
    End Sub

    <Fact>
    Public Sub PierceDetectParametersOfASetReachTheLaser()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Rack")
        Dim laser As Object = SimulatedLaserState()
        Dim edit As Form = Editor(main)
        ' The set shown in the editor, which FiberView reads from the laser while it is shown.
        Dim setNumber As NumericUpDown = Member(edit, "nudParameterSetNumber")
        setNumber.Value = 6
        Assert.True(WaitFor(Function() setNumber.Enabled, 10000))
        GetType(FiberView.frmParameterEditor).GetMethod("picPierceDetect_Click", AnyMember).Invoke(edit, {Nothing, EventArgs.Empty})
        Dim params As Form = Nothing
        Assert.True(WaitFor(Function()
                                params = Application.OpenForms.OfType(Of FiberView.frmPierceDetectParameters).FirstOrDefault()
                                Return params IsNot Nothing
                            End Function, 5000))
        DirectCast(params.Controls.Find("udPDThreshold6", True)(0), NumericUpDown).Value = 12.5D
        DirectCast(params.Controls.Find("udPDSampleTime6", True)(0), NumericUpDown).Value = 15
        DirectCast(params.Controls.Find("udPDTimeoutPeriod6", True)(0), NumericUpDown).Value = 2500
        DirectCast(params.Controls.Find("btnSet6", True)(0), Button).PerformClick()
        Dim word As Func(Of Byte(), Integer) = Function(b) b(0) * 256 + b(1)
        Assert.True(WaitFor(Function() word(laser.ParameterSets(6).MeanDerivativeGain) = 125 AndAlso word(laser.ParameterSets(6).HighPowerTrip) = 15 AndAlso word(laser.ParameterSets(6).LowPowerTrip) = 2500, 10000))
    End Sub

    <Fact>
    Public Sub ShapeUsageMonitorLoadsOnePanelPerShape()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        Dim edit As Form = Editor(main)
        DirectCast(Member(edit, "tslbtnShapeUsageMonitor"), ToolStripItem).PerformClick()
        Dim usage As FiberView.frmShapeUsage = Nothing
        Assert.True(WaitFor(Function()
                                usage = Application.OpenForms.OfType(Of FiberView.frmShapeUsage).FirstOrDefault()
                                Return usage IsNot Nothing
                            End Function, 5000))
        DirectCast(Member(usage, "tslbtnDetail"), ToolStripItem).PerformClick()
        Dim panels As Control.ControlCollection = DirectCast(Member(usage, "panLibraryShapeDisplay"), Panel).Controls
        Assert.True(WaitFor(Function() panels.Count >= 2, 15000))
        DirectCast(Member(usage, "tslbtnStopLoadingShapeData"), ToolStripItem).PerformClick()
        Assert.All(panels.Cast(Of Control), Sub(p) Assert.Equal("LibraryShapeDisplayPanel1", p.GetType().Name))
    End Sub

End Class
