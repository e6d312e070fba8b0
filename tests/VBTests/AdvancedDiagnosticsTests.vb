Imports PRIRIVIK
Imports Xunit

''' <summary>
''' Maintenance > Advanced Diagnostics on the simulated lasers: a node's panel shown as its tree
''' node is selected and filled from the laser, and the manual fan speed set on the laser.
''' </summary>
Public Class AdvancedDiagnosticsTests

    ' The window as the main window opens it, its tree node selected as a user's click selects it.
    Private Shared Function Diagnostics() As FiberView.frmAdvancedDiagnostics
        Dim window As New FiberView.frmAdvancedDiagnostics
        window.Show()
        Return window
    End Function

    Private Shared Sub SelectNode(ByVal window As FiberView.frmAdvancedDiagnostics, ByVal node As String)
        Dim tree As TreeView = Member(window, "trvAdvancedDiagnostics")
        tree.SelectedNode = tree.Nodes.Find(node, True).Single()
    End Sub

    Private Shared Function Shown(ByVal window As FiberView.frmAdvancedDiagnostics, ByVal panel As String) As Boolean
        Return DirectCast(Member(window, panel), Control).Visible
    End Function

    <Fact>
    Public Sub ShutterStatusShowsItsPanelInPlaceOfThePreviousNodes()
        Dim server As LaserServer = Connect("JK1000FL")
        Assert.True(WaitFor(Function() server.LaserData.boolShuttersFitted, 3000))
        ' The main window takes the laser's shutters on loading (frmMain.FormEventsAndRemoting.vb).
        GetType(FiberView.frmMain).GetMethod("CheckShutterSettings", AnyMember).Invoke(New FiberView.frmMain, Nothing)
        Dim window As FiberView.frmAdvancedDiagnostics = Diagnostics()
        Try
            SelectNode(window, "tv1Timers")
            Assert.True(Shown(window, "panTimers"))
            SelectNode(window, "tv1ShutterStatus")
            Assert.True(Shown(window, "panShutterStatus"))
            Assert.False(Shown(window, "panTimers"))
            ' A diode on-time of 7122 s is 119.7 minutes with the simulator's added minute: 1 h 59 min.
            SetSetting("modAppDefs", "booSimulatorOn", True)
            SetSetting("modLaserDefs", "douTotalDiodeOnTime", 7122.0)
            WaitFor(Function() Member(window, "labDiodeOnTimeTotalVal").Text = "00:01:59", 3000)
            Assert.Equal("00:01:59", Member(window, "labDiodeOnTimeTotalVal").Text)
        Finally
            CloseFiberView()
        End Try
    End Sub

    <Fact>
    Public Sub CoolingNodeShowsTheFanSpeedSetOnTheLaser()
        Dim server As LaserServer = Connect("200WAC")
        Dim window As FiberView.frmAdvancedDiagnostics = Diagnostics()
        Try
            SelectNode(window, "tv1LaserCooling")
            Assert.True(Shown(window, "panLaserCooling"))
            DirectCast(Member(window, "nudFanSpeedTest"), NumericUpDown).Value = 40
            DirectCast(Member(window, "btnManualFanSpeedSet"), Button).PerformClick()
            ' The laser runs its fan at 40 % and reports it in its status, which the node shows.
            Assert.True(WaitFor(Function() DirectCast(Member(window, "labFanSpeedDemandVal"), Label).Text = "40%", 5000))
            Assert.True(WaitFor(Function() CInt(server.SerialConnection.GetCommsController.LaserStatus.FanSpeedActual.varValue) = 40, 5000))
        Finally
            CloseFiberView()
        End Try
    End Sub
End Class
