Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' The status, maintenance and tool screens against the simulated laser: laser status report,
''' system-tray mode, comms monitor, laser settings, pierce detect, power calibration and its
''' settings, and remote control over the remoting contract.
''' </summary>
Public Class ToolJobTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of this class for each test and disposes it afterwards, so
    ''' CloseFiberView runs after every test, pass or fail, and windows left open by one test do not
    ''' carry into the next.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseFiberView()
    End Sub

    ''' <summary>
    ''' Looks up the named member on owner and clicks it; a member that is not a ToolStripItem fails
    ''' the DirectCast with an InvalidCastException instead of being skipped.
    ''' </summary>
    Private Shared Sub Click(ByVal owner As Object, ByVal item As String)
        DirectCast(Member(owner, item), ToolStripItem).PerformClick()
    End Sub

    ' The open window of the given type.
    Private Shared Function Opened(Of T As Form)() As T
        ' The lambda stores the form it finds in f as a side effect, so once the wait succeeds f
        ' holds that window. If no window of type T appears within 5000 ms, the assert fails and
        ' reports the type's name.
        Dim f As T = Nothing
        Assert.True(WaitFor(Function()
                                f = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                Return f IsNot Nothing
                            End Function, 5000), GetType(T).Name)
        Return f
    End Function

    <Fact>
    Public Sub LaserStatusSavesItsGridToATextFile()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        Click(main, "msmView_Display_LaserStatus")
        Dim status As FiberView.frmLaserStatus = Opened(Of FiberView.frmLaserStatus)()
        Dim grid As DataGridView = Member(status, "laserItemsFittedDataGrd")
        ' The grid fills after the window opens, so the test waits for at least one row; otherwise
        ' it could compare an empty grid with the file.
        Assert.True(WaitFor(Function() grid.Rows.Count > 0, 5000))
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "fv_laserstatus.txt")
        ' Removing any file left by an earlier run means ReadAllLines can only see what this save
        ' writes. File.Delete does not throw when the file is absent.
        IO.File.Delete(file)
        ' The Using block covers only the click, so whatever AnswerDialogs sets up with this path
        ' applies just to the save.
        Using AnswerDialogs(file)
            DirectCast(Member(status, "saveToTextFileBtn"), Button).PerformClick()
        End Using
        Dim lines As String() = IO.File.ReadAllLines(file)
        ' The file has exactly one line per grid row, and each line starts with that row's first
        ' cell and a tab. For example, a row whose first cell is "DSP" must give a line beginning
        ' "DSP" & vbTab.
        Assert.Equal(grid.Rows.Count, lines.Length)
        For i As Integer = 0 To grid.Rows.Count - 1
            Assert.StartsWith(CStr(grid.Rows(i).Cells(0).Value) & vbTab, lines(i))
        Next
    End Sub

    ' A status window built before the versions are read has no version rows, and its info tick
    ' after the versions arrive leaves row 0 as it was.
    <Fact>
    Public Sub LaserStatusBuiltBeforeTheVersionsKeepsRowZero()
        MainWindowOnSimulator("Cased")
        ' Clearing strVersion on both entries before the window exists puts it in the state where
        ' the versions have not been read.
        Setting("modLaserDefs", "FLCC_DSP_Software", CByte(1)).strVersion = Nothing
        Setting("modLaserDefs", "FLCC_FPGA_Software", CByte(1)).strVersion = Nothing
        ' The window is created with New rather than from the menu, so it is built while the
        ' versions are still Nothing.
        Dim status As New FiberView.frmLaserStatus
        status.Show()
        Dim grid As DataGridView = Member(status, "laserItemsFittedDataGrd")
        ReadStatus()
        ' The condition never holds, so this call only lets 2000 ms pass. During that time the
        ' versions read by ReadStatus arrive and the window's tick runs.
        WaitFor(Function() False, 2000)
        ' grid(2, 0) is column 2 of row 0. It must still hold the simulation text after that tick.
        Assert.Equal(Global.My.Resources.FiberViewResource.rs_Simulation, CStr(grid(2, 0).Value))
        status.Dispose()
    End Sub

    <Fact>
    Public Sub SystemTrayDisplayModeOpensTheTrayWindow()
        MainWindowOnSimulator("Cased")
        ' The key is the branding base key, then the laser's serial number, then "\Config". The
        ' Finally block at the end of the last test builds the same key.
        Dim key As String = FiberViewClassLib.clsBrandingStrings.BaseCurrentUserKey & Setting("modLaserDefs", "clsLaserSpec").strSerialNumber & "\Config"
        ' The current value is saved so the Finally block can put it back. "Advanced" is returned
        ' when the value is absent.
        Dim old As Object = Registry.GetValue(key, "ProgramDisplayMode", "Advanced")
        Try
            Registry.SetValue(key, "ProgramDisplayMode", "SystemTray")
            ' In SystemTray mode, starting again gives no main window. The tray form is then
            ' looked up by its Name, and Single requires exactly one such form.
            Assert.Null(MainWindowOnSimulator("Cased"))
            Dim tray As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Name = "frmSysTray")
            Assert.True(tray.Visible)
            ' The tray menu's check mark is set some time after the window shows, so the test
            ' waits for it.
            Assert.True(WaitFor(Function() DirectCast(Member(tray, "mnuView_DisplayMode_SysTray"), ToolStripMenuItem).Checked, 3000))
            Assert.Equal("TC_Cased", DirectCast(Member(tray, "LabModel"), Label).Text)
            Assert.Empty(Application.OpenForms.OfType(Of FiberView.frmMain))
        Finally
            Registry.SetValue(key, "ProgramDisplayMode", old)
        End Try
    End Sub

    <Fact>
    Public Sub CommsMonitorShowsTheTrafficCounts()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        Click(main, "msmView_Display_Maintenance_Comms")
        ' The comms monitor is shown inside the main window's frmPanMainView member rather than as
        ' its own form, so the test waits on that member's type.
        Assert.True(WaitFor(Function() TypeOf Member(main, "frmPanMainView") Is FiberView.frmCommsMonitor, 5000))
        Dim rows As ListView.ListViewItemCollection = DirectCast(Member(Member(main, "frmPanMainView"), "lvCommsMonitor"), ListView).Items
        ' sent re-reads row 2's second column on every call, so later calls see the count as it
        ' grows.
        Dim sent As Func(Of Double) = Function() CDbl(rows(2).SubItems(1).Text)
        Dim first As Double = sent()
        Assert.True(first > 0)
        ' The count must rise within 5000 ms of the first reading, which shows traffic keeps
        ' flowing.
        Assert.True(WaitFor(Function() sent() > first, 5000))
        ' At least one row must show the exact text "ReadZoneStatus,1,1".
        Assert.Contains(rows.Cast(Of ListViewItem), Function(r) r.SubItems(1).Text = "ReadZoneStatus,1,1")
    End Sub

    <Fact>
    Public Sub LaserSettingsSetThePointingDiodeBrightnessAndTheSolenoid()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        ' laser is typed as Object, so members such as AlignmentBrightness are resolved at run
        ' time.
        Dim laser As Object = SimulatedLaserState()
        Click(main, "msmConfiguration_Laser")
        Dim settings As FiberView.frmLaserSettings = Opened(Of FiberView.frmLaserSettings)()
        Dim tree As TreeView = Member(settings, "trvLaserSettings")
        ' Selecting a tree node brings up the matching settings page. Each page below is reached
        ' this way before its controls are used.
        tree.SelectedNode = tree.Nodes("tv1PointingDiode")
        DirectCast(Member(settings, "nudPDBrightness"), NumericUpDown).Value = 60
        Assert.True(WaitFor(Function() laser.AlignmentBrightness = 60, 5000))
        Dim state As Label = Member(settings, "lblCurrentSolenoidState")
        tree.SelectedNode = tree.Nodes("tv1SolenoidSettings")
        ' The Open button may start disabled, so the test allows up to 10000 ms for it to become
        ' enabled.
        Assert.True(WaitFor(Function() DirectCast(Member(settings, "btnOpenSolenoid"), Button).Enabled, 10000))
        DirectCast(Member(settings, "btnOpenSolenoid"), Button).PerformClick()
        Assert.True(WaitFor(Function() state.Text.Contains(Global.My.Resources.FiberViewResource.rs_Open), 10000), state.Text)
        Assert.Equal(1, CInt(laser.SolenoidState))
        DirectCast(Member(settings, "numUpDnSolenoidSetPoint"), NumericUpDown).Value = 23.5D
        DirectCast(Member(settings, "btnUpdateSetPoint"), Button).PerformClick()
        ' The set point entered as 23.5 must reach the laser as 235, ten times the value shown.
        Assert.True(WaitFor(Function() laser.SolenoidSetPoint = 235, 5000))
        ' Closing and reopening the window shows that the 60 checked at the end comes from the
        ' laser, not from the first window.
        settings.Close()
        ' A new window reads the brightness back from the laser.
        Click(main, "msmConfiguration_Laser")
        settings = Opened(Of FiberView.frmLaserSettings)()
        Assert.True(WaitFor(Function() DirectCast(Member(settings, "nudPDBrightness"), NumericUpDown).Value = 60, 5000))
    End Sub

    ' Low Power Mode (Rack, firmware 8B7): after Set the panel shows the mode the laser reads back.
    <Fact>
    Public Sub LaserSettingsLowPowerModeShowsTheModeSet()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Rack")
        Click(main, "msmConfiguration_Laser")
        Dim settings As FiberView.frmLaserSettings = Opened(Of FiberView.frmLaserSettings)()
        Dim tree As TreeView = Member(settings, "trvLaserSettings")
        tree.SelectedNode = tree.Nodes("tv1LowPowerMode")
        Dim enable As CheckBox = Member(settings, "chkEnableLowPowerMode")
        Dim status As Label = Member(settings, "lblLowPowerModeEnabled")
        ' The test sets True and then False, so the Disabled text on the second pass cannot be
        ' left over from the starting state.
        For Each mode As Boolean In {True, False}
            enable.Checked = mode
            DirectCast(Member(settings, "btnSetLowPowerModuleIds"), Button).PerformClick()
            Dim shown As String = If(mode, Global.My.Resources.FiberViewResource.rs_Enabled, Global.My.Resources.FiberViewResource.rs_Disabled)
            ' Both the label and the checkbox are checked, because the panel shows what the laser
            ' reads back, and that could overwrite either control.
            Assert.True(WaitFor(Function() status.Text = shown AndAlso enable.Checked = mode, 10000), status.Text)
        Next
    End Sub

    <Fact>
    Public Sub PierceDetectConfigurationIsSetAndReadBack()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Rack")
        Click(main, "msmTools_PierceDetect")
        Dim pierce As FiberView.frmPierceDetect = Opened(Of FiberView.frmPierceDetect)()
        ' The inputs take the laser's values first.
        Assert.True(WaitFor(Function() Not DirectCast(Member(pierce, "tmrUpdateSetValues"), Timer).Enabled, 5000))
        DirectCast(Member(pierce, "udPDThreshold"), NumericUpDown).Value = 42
        DirectCast(Member(pierce, "udPDSampleTime"), NumericUpDown).Value = 7
        DirectCast(Member(pierce, "udPDTimeoutPeriod"), NumericUpDown).Value = 1234
        DirectCast(Member(pierce, "btnSetPierceDetect"), Button).PerformClick()
        ' The labels show the values read back from the laser. If they do not match, the failure
        ' message lists all three.
        Assert.True(WaitFor(Function() DirectCast(Member(pierce, "lblPDThreshold"), Label).Text = "42" AndAlso DirectCast(Member(pierce, "lblPDSampleTime"), Label).Text = "7" AndAlso DirectCast(Member(pierce, "lblPDTimeoutPeriod"), Label).Text = "1234", 5000),
                    DirectCast(Member(pierce, "lblPDThreshold"), Label).Text & " " & DirectCast(Member(pierce, "lblPDSampleTime"), Label).Text & " " & DirectCast(Member(pierce, "lblPDTimeoutPeriod"), Label).Text)
    End Sub

    ' The power calibration run is licensed: an unlock code that was not issued for this laser,
    ' and the request code itself sent back, leave it locked.
    <Fact>
    Public Sub PowerCalibrationRefusesAMadeUpUnlockCode()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        Click(main, "tsPowerCalibration")
        Dim cal As FiberView.frmPowerCal = Opened(Of FiberView.frmPowerCal)()
        DirectCast(Member(cal, "btnUnlockPowerCal"), Button).PerformClick()
        Dim request As FiberView.frmEncyptionRequest = Opened(Of FiberView.frmEncyptionRequest)()
        Dim code As TextBox = Member(request, "txtUnlockCode")
        ' Two attempts are made: a fixed made-up code, then the request code copied from
        ' txtCodeRequest. Each must be refused and must leave a message.
        For Each attempt As String In {"0123456789ABCDEF0123456789ABCDEF", DirectCast(Member(request, "txtCodeRequest"), TextBox).Text}
            code.Text = attempt
            DirectCast(Member(request, "btnValidate"), Button).PerformClick()
            Assert.False(request.UnlockCodeAccepted())
            Assert.NotEqual("", DirectCast(Member(request, "txtMessages"), TextBox).Text)
        Next
        ' After a 500 ms pause, the calibration window must still have its Start button and
        ' warning checkbox disabled.
        WaitFor(Function() False, 500)
        Assert.False(DirectCast(Member(cal, "btnStart"), Button).Enabled)
        Assert.False(DirectCast(Member(cal, "chbxWarning"), CheckBox).Enabled)
    End Sub

    <Fact>
    Public Sub PowerCalibrationSettingsSetTheMonitorGain()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
        Dim shown As String = Nothing
        ' The settings window is modal: its steps run once it is up.
        Dim steps As New Timer With {.Interval = 200}
        AddHandler steps.Tick, Sub()
                                   Dim f As FiberView.frmPowerCalSettings = Application.OpenForms.OfType(Of FiberView.frmPowerCalSettings).FirstOrDefault()
                                   ' Ticks before the dialog is visible do nothing, and the timer
                                   ' keeps polling.
                                   If f Is Nothing OrElse Not f.Visible Then Return
                                   ' Stopping the timer first keeps later ticks from re-entering
                                   ' while the nested waits below are running.
                                   steps.Stop()
                                   ' The gain's own Set button (the offset row and its button stay hidden while locked).
                                   Dim setButton As Button = Member(f, "btnSetPowerMonitors2")
                                   WaitFor(Function() setButton.Enabled, 5000)
                                   DirectCast(Member(f, "udPowerMonGain"), NumericUpDown).Value = 37
                                   setButton.PerformClick()
                                   Dim label As Label = Member(f, "lblPowerMonGainValue")
                                   WaitFor(Function() label.Text = "37", 5000)
                                   ' shown takes the label's text whether or not the wait
                                   ' succeeded, so a mismatch shows up in the final assert.
                                   shown = label.Text
                                   ' Setting DialogResult closes the modal dialog, which lets the
                                   ' Click below return.
                                   f.DialogResult = DialogResult.Cancel
                               End Sub
        steps.Start()
        Using AnswerDialogs("")
            Click(main, "tsPowerCalibrationSettings")
        End Using
        steps.Dispose()
        Assert.Equal("37", shown)
    End Sub

    ' The scan-head program's side of the remoting contract, on a thread of its own as in that
    ' program: a laser command reaches frmMain and the laser, and the parameter set asked for comes
    ' back with what the laser holds.
    <Fact>
    Public Sub RemoteControlCommandsTheLaserAndReadsAParameterSet()
        Dim main As FiberView.frmMain = MainWindowOnSimulator("JK200FL")
        Dim laser As Object = SimulatedLaserState()
        ' The test expects this byte pair to come back as "300" in the seventh comma-separated
        ' field of parameter set 4.
        laser.ParameterSets(4).MeanCurrentDemand = New Byte() {1, 44}
        ' Configuration > Laser > Beam Delivery Scanner: Scanner Fitted, Set. Tools > Scan Head
        ' Interface then opens the remoting channel (and says the scan-head program is missing).
        Click(main, "msmConfiguration_Laser")
        Dim settings As FiberView.frmLaserSettings = Opened(Of FiberView.frmLaserSettings)()
        Dim tree As TreeView = Member(settings, "trvLaserSettings")
        tree.SelectedNode = tree.Nodes("tv1BeamDelivery_Scanner")
        DirectCast(Member(settings, "chkScannerFitted"), CheckBox).Checked = True
        DirectCast(Member(settings, "btnSaveScannerSettings"), Button).PerformClick()
        settings.Close()
        Try
            Dim scanHead As ToolStripItem = Member(main, "msmTools_ScanHeadInterface")
            ' The Scan Head Interface item is only waited on after the scanner-fitted setting is
            ' saved, allowing up to 3000 ms for it to become available.
            Assert.True(WaitFor(Function() scanHead.Available, 3000))
            Using AnswerDialogs("")
                scanHead.PerformClick()
            End Using
            Dim port As Integer = Member(main, "remotingControl").PortNumber
            ' Activator.GetObject builds a proxy for the TCP URL made from the port and the object
            ' URI. Nothing is sent until the first remote call.
            Dim remote As FiberView.LaserControlByRemoting.RemoteLaserControl = Activator.GetObject(GetType(FiberView.LaserControlByRemoting.RemoteLaserControl), "tcp://localhost:" & port & "/" & FiberView.LaserControlByRemoting.RemoteObjectUri)
            ' Each remote call runs on a thread-pool task, and this thread waits up to 10000 ms
            ' for it. If the request threw, task.Result throws an AggregateException.
            Dim remoteCall As Func(Of Func(Of Object), Object) = Function(request)
                                                                Dim task As Threading.Tasks.Task(Of Object) = Threading.Tasks.Task.Run(request)
                                                                Assert.True(WaitFor(Function() task.IsCompleted, 10000))
                                                                Return task.Result
                                                            End Function
            Assert.True(remoteCall(Function() remote.IsFiberViewReady()))
            remoteCall(Function()
                     remote.SendLaserCommand("Standby")
                     Return Nothing
                 End Function)
            ' After the Standby command, the simulated laser must reach LaserState 2.
            Assert.True(WaitFor(Function() laser.LaserState = 2, 5000))
            remoteCall(Function()
                     remote.SetParameterIndex(4)
                     Return Nothing
                 End Function)
            Dim parameterSet As String = ""
            ' GetParameterSet may return an empty string at first, so each poll makes a new remote
            ' call until text arrives.
            Assert.True(WaitFor(Function()
                                    parameterSet = remoteCall(Function() remote.GetParameterSet(4))
                                    Return parameterSet <> ""
                                End Function, 10000))
            ' Set number, name, shape, targets, then the mean current demand as the laser holds it. The
            ' set asked for comes back, also once FiberView has read the active set 1 again since.
            For Each attempt As Integer In {1, 2}
                ' Field 0 is the set number and field 6 is the mean current demand. Each pass
                ' checks both values, pauses 1500 ms, then fetches again, so the second check
                ' covers an answer given after FiberView has read set 1 again.
                Assert.Equal("4", parameterSet.Split(","c)(0))
                Assert.Equal("300", parameterSet.Split(","c)(6))
                WaitFor(Function() False, 1500)
                parameterSet = remoteCall(Function() remote.GetParameterSet(4))
            Next
        Finally
            ' Clearing ScannerFitted under the same serial-number key resets the scanner setting,
            ' so later tests do not start with it set.
            Registry.SetValue(FiberViewClassLib.clsBrandingStrings.BaseCurrentUserKey & laser.SerialNumber & "\Config", "ScannerFitted", False)
        End Try
    End Sub

End Class
