Imports Microsoft.Win32
Imports Xunit
Imports Res = My.Resources.FiberViewResource

''' <summary>
''' The main window's jobs on a simulated laser opened through the start form: navigation, shutters,
''' control source and pointing diode, parameter mode, access level, About, the status grid and
''' monitors, and the debug window.
''' </summary>
Public Class MainWindowJobTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance of this class for each test and disposes it afterwards, so
    ''' CloseFiberView runs after every test here, whether it passed or failed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseFiberView()
    End Sub

    ''' <summary>
    ''' The laser values the program holds through the start form's server connection; tests set
    ''' them against SimulatedLaserState, the simulator's own record.
    ''' </summary>
    Private Shared Function Data() As PRIRIVIK.LaserData
        Return FiberView.frmStart.LaserServerConnection.LaserData
    End Function

    <Fact>
    Public Sub EachMainStripTabPutsItsFormInTheMainPanel()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Rack")
        Dim tabs As TabControl = FiberView.frmSelectMainView.GetTabPages
        ' Parameters opens the editor of the laser's kind (library shapes or not).
        Dim editor As String = If(Setting("modLaserDefs", "clsLaserSpec").booLibraryShapesSupported, "frmParameterEditor", "frmOldParameterEditor")
        ' Each pair is a tab index and the form name that should appear; System (index 0) is
        ' visited last, after the seven panel forms.
        For Each page As String() In {New String() {"1", "frmSystemOverView"}, New String() {"2", editor}, New String() {"3", "frmProcessCycleEditor"},
                                      New String() {"4", "frmLogs"}, New String() {"5", "frmInterlockStatus"}, New String() {"6", "frmLaserModules"},
                                      New String() {"7", "frmEventLogs"}, New String() {"0", "frmLaserStatus"}}
            tabs.SelectedIndex = CInt(page(0))
            ' Setting SelectedIndex alone raises no Click; the protected OnClick is invoked by
            ' reflection so the strip's Click handlers run as they do for a user's click.
            GetType(Control).GetMethod("OnClick", AnyMember).Invoke(tabs, {EventArgs.Empty})
            If page(1) = "frmLaserStatus" Then
                ' System acts as a button: laser status opens in a window of its own.
                Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of FiberView.frmLaserStatus).Any(Function(f) f.Visible), 10000))
            Else
                ' Both the name and the parent are checked, so a form of the right name not yet
                ' placed in panMainView keeps the wait going; the null-conditional covers an empty
                ' panel.
                Assert.True(WaitFor(Function() Member(main, "frmPanMainView")?.Name = page(1) AndAlso DirectCast(Member(main, "frmPanMainView"), Form).Parent Is Member(main, "panMainView"), 10000), page(1))
            End If
        Next
    End Sub

    <Fact>
    Public Sub ShuttersEnableOpenAndClose()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("JK1000FL")
        ' The simulator's state, so the checks below see what reached the laser and not only what
        ' the window shows.
        Dim laser As Object = SimulatedLaserState()
        ' Shutter 1 configured (enabled) in the laser.
        FiberView.frmStart.LaserServerConnection.SerialConnection.ExecuteSingleCommunicationsTask("SetShutterEnabledState,2")
        Dim status As Form = Member(main, "frmPanStatusView")
        Dim shutter1 As Button = Member(status, "btnShutter1Select")
        Assert.True(WaitFor(Function() shutter1.Enabled, 10000), "configured")
        ' The order matters: the shutter is selected, then enabled, and only then does Click find
        ' Open offered.
        shutter1.PerformClick()
        Dim enable As ToolStripItem = Member(main, "tsmbtnShutterEnable")
        Assert.True(WaitFor(Function() enable.Enabled, 10000), "enable")
        enable.PerformClick()
        Click(main, "tsmbtnShutterOpen")
        ' The simulator holds 2 here and 0 after Close; the next wait also needs the window's own
        ' state, so Close is clicked only once the window offers it.
        Assert.True(WaitFor(Function() laser.ShutterOpenState = 2, 10000), "open")
        ' The laser's report reaches the main window.
        Assert.True(WaitFor(Function() Setting("modAppDefs", "shutterControl").boolShutterOpen AndAlso DirectCast(Member(main, "tsmbtnShutterClose"), ToolStripItem).Enabled, 10000), "reported")
        Click(main, "tsmbtnShutterClose")
        Assert.True(WaitFor(Function() laser.ShutterOpenState = 0, 10000), "close")
    End Sub

    <Fact>
    Public Sub ControlSourceAndPointingDiodeFollowTheToolbar()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("JK1000FL")
        Dim laser As Object = SimulatedLaserState()
        Dim source As ToolStripItem = Member(main, "tsmbtnControlSource")
        ' Reads a Boolean by name from the program's laser definitions, which each wait checks
        ' alongside the simulator's field.
        Dim reported As Func(Of String, Boolean) = Function(name) CBool(Setting("modLaserDefs", name))
        ' Each click toggles the source: the first pass expects remote, the second local, leaving
        ' the laser as it started.
        For Each remote As Boolean In {True, False}
            source.PerformClick()
            Assert.True(WaitFor(Function() (laser.ControlMode <> 0) = remote AndAlso reported("booRemoteControlOn") = remote, 10000))
            ' The button text is checked after both sides agree, by its ending, against the remote
            ' or local resource string.
            Assert.True(WaitFor(Function() source.Text.EndsWith(If(remote, Res.rs_frmMain_msmMode_ControlMode_Remote_T, Res.rs_frmMain_msmMode_ControlMode_Local_T)), 2000))
        Next
        ' The same toggle for the pointing diode: on, then off, through AlignmentLaserState and
        ' booHeNeON.
        For Each diodeOn As Boolean In {True, False}
            Click(main, "tsmbtnDiode")
            Assert.True(WaitFor(Function() (laser.AlignmentLaserState <> 0) = diodeOn AndAlso reported("booHeNeON") = diodeOn, 10000))
        Next
    End Sub

    <Fact>
    Public Sub ParameterModeSwapsTheOverview()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        Dim laser As Object = SimulatedLaserState()
        Click(main, "msmMode_ParameterMode_ProcessCycles")
        ' One menu pick must change both the simulator's ProcessingMode and the overview form's
        ' type; the next line also checks the program's recorded actual mode.
        Assert.True(WaitFor(Function() laser.ProcessingMode = 1 AndAlso TypeOf Member(main, "frmPanOverView") Is FiberView.frmProcessCycles, 10000))
        Assert.True(WaitFor(Function() Data().intProcessingMode.varActual = FLCONST2.LaserConstants.ProcessingMode.ProcessCycles, 10000))
        Click(main, "msmMode_ParameterMode_ParameterSets")
        Assert.True(WaitFor(Function() laser.ProcessingMode = 0 AndAlso TypeOf Member(main, "frmPanOverView") Is FiberView.frmParameterStatus, 10000))
    End Sub

    <Fact>
    Public Sub AccessLevelChangesOnlyWithItsPassword()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        ' CreateSubKey opens the key or creates it; the passwords are read from this
        ' per-serial-number key rather than written into the test.
        Dim config As RegistryKey = Registry.CurrentUser.CreateSubKey(FiberViewClassLib.clsBrandingStrings.SoftwareSubKey & Data().strSerialNumber & "\Config")
        Try
            ' Level 3 is what Maintenance gives (asserted below) and 1 is Operator.
            Assert.Equal(3S, Setting("modAppDefs", "shoCurrentAccessLevel"))
            ' The wrong password is answered, then OK on the incorrect-password message; refused
            ' gathers message boxes, unanswered notes and errors, and Assert.Single later shows
            ' that message was the only entry.
            Dim refused As List(Of String) = Answer(Enter("wrong"), Press(Res.rs_frmMain_Incorrect_Password, "OK"))
            Click(main, "msmConfiguration_AccessLevel_Operator")
            Assert.Equal(3S, Setting("modAppDefs", "shoCurrentAccessLevel"))
            Answer(Enter(CStr(config.GetValue("OperatorPassword"))))
            Click(main, "msmConfiguration_AccessLevel_Operator")
            Assert.Equal(1S, Setting("modAppDefs", "shoCurrentAccessLevel"))
            ' The maintenance screens are gated at Operator level.
            Dim maintenance As ToolStripItem = Member(main, "msmView_Display_Maintenance")
            ' Waited for because the menu's state follows the level change later, not within the
            ' click.
            Assert.True(WaitFor(Function() Not maintenance.Enabled, 10000))
            Answer(Enter(CStr(config.GetValue("MaintenancePassword"))))
            Click(main, "msmConfiguration_AccessLevel_Maintenance")
            Assert.Equal(3S, Setting("modAppDefs", "shoCurrentAccessLevel"))
            Assert.True(WaitFor(Function() maintenance.Enabled, 10000))
            Assert.Single(refused)
        Finally
            ' Restores level 3 both in the program and in the registry, so a failure midway does
            ' not leave later tests at Operator.
            SetSetting("modAppDefs", "shoCurrentAccessLevel", 3S)
            config.SetValue("CurrentAccessLevel", 3S)
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramVersion()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        Dim shown As String = Nothing
        ' The action runs after the timer's tick, reads the label and closes the window; Click
        ' returns only after the modal window closes, so shown is set by the assertion.
        Answer(Act(Of FiberView.frmAbout)(Sub(f)
                                               shown = Member(f, "LabelVersion").Text
                                               f.Close()
                                           End Sub))
        Click(main, "msmAbout_About")
        Assert.Equal(Res.rs_Version & " " & Fv.GetName().Version.ToString(), shown)
    End Sub

    <Fact>
    Public Sub StatusGridAndMonitorsFollowTheLaserOnAtADemand()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("VHP QUBE2")
        Dim grid As DataGridView = Member(Member(main, "frmPanOverView"), "dgSysStatus")
        ' Column 2 of every status row, trimmed: row 0 is power, row 1 ends in J, and at least one
        ' row is a temperature.
        Dim cells As Func(Of String()) = Function() grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value).Trim()).ToArray()
        Assert.True(WaitFor(Function() cells()(0) = "0W", 10000), cells()(0))
        Assert.EndsWith("J", cells()(1))
        Assert.Contains(cells(), Function(c) c.EndsWith("°C"))
        ' Standby, On, then mean demand 5 % in the parameter editor (the main panel's first form).
        Click(main, "tsmbtnLaserStandby")
        Dim laserOn As ToolStripItem = Member(main, "tsmbtnLaserOn")
        Assert.True(WaitFor(Function() laserOn.Enabled, 10000))
        laserOn.PerformClick()
        Assert.True(WaitFor(Function() CBool(Setting("modLaserDefs", "booLaserON")), 10000))
        ' Changing Value raises the editor's own change handling, as a user's entry would.
        DirectCast(Member(Member(main, "frmPanMainView"), "nudMeanDemand"), NumericUpDown).Value = 5
        ' 5 % of the model's 20 kW.
        Assert.True(WaitFor(Function() cells()(0) = "1000W", 10000), cells()(0))
        Dim tabs As TabControl = FiberView.frmSelectMainView.GetTabPages
        ' Tab 1 opens frmSystemOverView, whose label shows the same 1000 but with a space, unlike
        ' the grid's 1000W.
        tabs.SelectedIndex = 1
        GetType(Control).GetMethod("OnClick", AnyMember).Invoke(tabs, {EventArgs.Empty})
        Assert.True(WaitFor(Function() TypeOf Member(main, "frmPanMainView") Is FiberView.frmSystemOverView AndAlso DirectCast(Member(Member(main, "frmPanMainView"), "labOutputPowerVal"), Label).Text.Trim() = "1000 W", 10000))
        Click(main, "tsmbtnLaserOff")
        ' Laser Off brings the power cell back to 0W.
        Assert.True(WaitFor(Function() cells()(0) = "0W", 10000), cells()(0))
    End Sub

    <Fact>
    Public Sub DebugPanelShowsTheTraffic()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        Dim traffic As String = ""
        Answer(Act(Of FiberView.frmFibreViewSettings)(Sub(f)
                                                  Dim debug As CheckBox = Member(f, "chkDebugWindow")
                                                  ' OnClick toggles the check box as a user's click
                                                  ' does; the first shows the debug window, the
                                                  ' second, after the traffic is seen, hides it.
                                                  GetType(Control).GetMethod("OnClick", AnyMember).Invoke(debug, {EventArgs.Empty})
                                                  ' WaitFor's result is ignored here; traffic keeps
                                                  ' the last text read, and the asserts after Click
                                                  ' decide.
                                                  WaitFor(Function()
                                                              Dim window As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType().Name = "DebugOutput" AndAlso x.Visible)
                                                              traffic = If(window Is Nothing, "", DirectCast(Member(window, "txtOutput"), RichTextBox).Text)
                                                              Return traffic.Contains("Tx [") AndAlso traffic.Contains("Rx [")
                                                          End Function, 10000)
                                                  GetType(Control).GetMethod("OnClick", AnyMember).Invoke(debug, {EventArgs.Empty})
                                                  f.Close()
                                              End Sub))
        Click(main, "msmTools_Options")
        Assert.Contains("Tx [", traffic)
        Assert.Contains("Rx [", traffic)
        ' Confirms the second toggle hid the debug window before the options window closed.
        Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(x) x.GetType().Name = "DebugOutput" AndAlso x.Visible))
    End Sub

End Class
