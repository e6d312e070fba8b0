Imports PRIRIVIK
Imports Xunit

''' <summary>
''' Tools > Soak and Cycle Tests on the simulated 200WAC: a soak logging to its CSV file, a cycle
''' driving the laser, both started, paused and stopped from the window's buttons, and saved soak
''' and cycle tests opened again; a PSU Enable step on the Rapid JK1000FL.
''' </summary>
Public Class SoakAndCycleTests

    ' The window as the main window's Tools menu opens it.
    Private Shared Function SoakAndCycleWindow() As FiberView.FrmSoakAndCycle
        DirectCast(Member(New FiberView.frmMain, "msmTools_SoakAndCycle"), ToolStripItem).PerformClick()
        Return Application.OpenForms.OfType(Of FiberView.FrmSoakAndCycle).Single()
    End Function

    Private Shared Sub Press(ByVal window As FiberView.FrmSoakAndCycle, ByVal button As String)
        DirectCast(Member(window, button), ToolStripItem).PerformClick()
    End Sub

    <Fact>
    Public Sub SoakLogsToItsCsvWhilePlayingAndTheWindowShowsItsButtonsAndRows()
        Connect("200WAC")
        Dim window As FiberView.FrmSoakAndCycle = SoakAndCycleWindow()
        Try
            ' The play button draws its symbol, and both grids show rows below their headers.
            Dim play As Bitmap = DirectCast(Member(window, "soakPlay"), ToolStripItem).Image
            Assert.Contains(Enumerable.Range(0, play.Width * play.Height), Function(i) play.GetPixel(i Mod play.Width, i \ play.Width).A > 0)
            Assert.True(DirectCast(Member(window, "soakDataGrid"), DataGridView).DisplayedRowCount(False) > 5)
            Assert.True(DirectCast(Member(window, "cycleDataGrid"), DataGridView).DisplayedRowCount(False) > 5)

            DirectCast(Member(window, "txtSecs"), TextBox).Text = "1"
            Press(window, "soakPlay")
            Dim csv As String = DirectCast(Member(window, "foldertxtBx"), TextBox).Text
            Dim lines As Func(Of Integer) = Function() If(IO.File.Exists(csv), IO.File.ReadAllLines(csv).Length, 0)
            ' The laser's details, the headings, then a sample a second.
            Assert.True(WaitFor(Function() lines() >= 4, 5000))
            Assert.StartsWith("Date,Time,Laser State,Power,Energy,", IO.File.ReadAllLines(csv)(1))
            Dim heldFor As Func(Of Integer, Boolean) = Function(ms)
                                                          WaitFor(Function() False, 300)
                                                          Dim count As Integer = lines()
                                                          WaitFor(Function() False, ms)
                                                          Return lines() = count
                                                      End Function
            Press(window, "soakPause")
            Assert.True(heldFor(2500))
            Press(window, "soakPlay")
            Dim resumedAt As Integer = lines()
            Assert.True(WaitFor(Function() lines() > resumedAt, 3000))
            Press(window, "soakStop")
            Assert.True(heldFor(2500))
            IO.File.Delete(csv)
        Finally
            window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CycleRunsItsStepsOnTheLaserUntilPausedOrStopped()
        Dim server As LaserServer = Connect("200WAC")
        Dim window As FiberView.FrmSoakAndCycle = SoakAndCycleWindow()
        Try
            ' Step 1 Standby for 2 s, step 2 On for 2 s, then round again.
            Dim grid As DataGridView = Member(window, "cycleDataGrid")
            grid(2, 0).Value = "Standby" : grid(5, 0).Value = "2"
            grid(2, 1).Value = "On" : grid(5, 1).Value = "2"
            For Each row As Integer In {0, 1}
                ' Enabled as a click on the check box enables it, which shows it ticked.
                grid.CurrentCell = grid(6, row)
                grid(6, row).Value = True
                Assert.Equal(Of Object)(True, grid(6, row).FormattedValue)
            Next
            Press(window, "cyclePlay")
            Assert.True(WaitFor(Function() LaserState(server) = 2, 5000))
            Assert.True(WaitFor(Function() LaserState(server) = 3, 5000))
            Press(window, "cyclePause")
            WaitFor(Function() False, 3000)
            Assert.Equal(3, LaserState(server))
            Press(window, "cycleStop")
            Assert.True(WaitFor(Function() LaserState(server) = 0, 5000))
            ' Step 1 off and step 2 for 1 s: the cycle comes round to step 2 again and again.
            grid(6, 0).Value = False : grid(5, 1).Value = "1"
            Press(window, "cyclePlay")
            Assert.True(WaitFor(Function() CInt(Member(window, "cycleCount")) >= 4, 6000))
        Finally
            Press(window, "cycleStop")
            window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CyclePsuEnableStepEnablesThePsuOfARapidLaser()
        ' JK1000FL is a Rapid laser; without a shutter a PSU Enable step sets the laser's shutter-open word to 14.
        Dim server As LaserServer = Connect("JK1000FL")
        ' The program's shutter flag as for a laser without shutters (the status views set it from the laser).
        Setting("modAppDefs", "shutterControl").booShutterFitted = False
        Dim window As FiberView.FrmSoakAndCycle = SoakAndCycleWindow()
        Try
            Dim grid As DataGridView = Member(window, "cycleDataGrid")
            grid(2, 0).Value = "PSU Enable" : grid(5, 0).Value = "2"
            grid.CurrentCell = grid(6, 0)
            grid(6, 0).Value = True
            Press(window, "cyclePlay")
            Dim status As FLSCTL2.StatusRecords = server.SerialConnection.GetCommsController.LaserStatus
            Assert.True(WaitFor(Function()
                                    server.SerialConnection.ExecuteSingleCommunicationsTask("ReadShutterOpenState")
                                    Return WaitFor(Function() CInt(status.ShutterOpenState.varValue) = 14, 1000)
                                End Function, 8000))
        Finally
            Press(window, "cycleStop")
            window.Close()
        End Try
    End Sub

    ' Answers each file dialog with the next path, as a user types it and presses Enter (Mono's
    ' dialog is a modal form); any other modal window, a message, is closed.
    Private Shared Function Answering(ByVal ParamArray paths As String()) As Windows.Forms.Timer
        Dim queue As New Queue(Of String)(paths)
        Dim answer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each modal As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                        If modal.GetType().Name = "DialogForm" AndAlso queue.Count > 0 Then
                                            modal.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = queue.Dequeue()
                                            DirectCast(modal.AcceptButton, Button).PerformClick()
                                        Else
                                            modal.Close()
                                        End If
                                    Next
                                End Sub
        answer.Start()
        Return answer
    End Function

    <Fact>
    Public Sub SavedSoakAndCycleTestsOpenAgain()
        Connect("200WAC")
        Dim window As FiberView.FrmSoakAndCycle = SoakAndCycleWindow()
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        Dim soak As String = IO.Path.Combine(folder, "test.fst"), cycle As String = IO.Path.Combine(folder, "test.fct")
        Dim answer As Windows.Forms.Timer = Answering(soak, soak, cycle, cycle)
        Dim saved As Func(Of String, Boolean) = Function(path) WaitFor(Function() IO.File.Exists(path) AndAlso New IO.FileInfo(path).Length > 100, 3000)
        Try
            Dim soakGrid As DataGridView = Member(window, "soakDataGrid"), cycleGrid As DataGridView = Member(window, "cycleDataGrid")
            soakGrid(1, 1).Value = False
            Press(window, "SaveSoakTestToolStripMenuItem")
            Assert.True(saved(soak))
            soakGrid(1, 1).Value = True
            Press(window, "OpenSoakToolStripMenuItem")
            Assert.Equal(Of Object)(False, soakGrid(1, 1).FormattedValue)

            cycleGrid(2, 0).Value = "Standby" : cycleGrid(5, 0).Value = "7" : cycleGrid(6, 0).Value = True
            Press(window, "SaveCycleTestToolStripMenuItem")
            Assert.True(saved(cycle))
            cycleGrid(2, 0).Value = "Off" : cycleGrid(5, 0).Value = "1" : cycleGrid(6, 0).Value = False
            Press(window, "OpenCycleToolStripMenuItem")
            Assert.Equal(Of Object)("Standby", cycleGrid(2, 0).Value)
            Assert.Equal(Of Object)("7", cycleGrid(5, 0).Value)
            Assert.Equal(Of Object)(True, cycleGrid(6, 0).FormattedValue)
        Finally
            answer.Stop()
            window.Close()
            IO.Directory.Delete(folder, True)
        End Try
    End Sub
End Class
