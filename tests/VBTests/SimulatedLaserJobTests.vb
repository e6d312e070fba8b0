Imports System.IO
Imports System.Reflection
Imports PRIRIVIK
Imports Xunit
Imports Res = My.Resources.FiberViewResource

''' <summary>
''' Jobs that rest on what the simulated laser answers: the power test, the controller
''' event log, lockout and primary user, temperature compensation.
''' </summary>
Public Class SimulatedLaserJobTests

    ' A simulated laser of the model, connected as the start form connects one, its variables kept
    ' up to date by the start form's update timer.
    Friend Shared Function Connect(ByVal model As String) As LaserServer
        Dim server As LaserServer = SimulatedLaserConnection.Connect(model)
        SetSetting("modAppDefs", "booSimulatorOn", True)
        Member(Start(), "tmrUpdateVariables").Enabled = True
        Return server
    End Function

    ' Runs the action while a timer answers each message box with its first button (Yes or OK)
    ' and hands any other modal window to the given handler.
    Friend Shared Sub Answering(ByVal action As Action, Optional ByVal dialog As Action(Of Form) = Nothing)
        Dim answer As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler answer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            f.Controls.OfType(Of Button).First().PerformClick()
                                        ElseIf dialog IsNot Nothing Then
                                            dialog(f)
                                        End If
                                    Next
                                End Sub
        answer.Start()
        Try
            action()
        Finally
            answer.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub PowerTestRunsToItsEndAndSavesItsResults()
        Dim server As LaserServer = Connect("JK1000FL")
        Try
            ' The parameter editor, the main panel's first form, keeps the set it edits read.
            Start().AddSchedulerTask("ReadParameterSet,1")
            Dim test As New FiberView.frmPowerTest_New
            test.Show()
            Dim timer As Windows.Forms.Timer = Member(test, "tmrPowerTest")
            timer.Interval = 400
            Dim results As ListView = Member(test, "lvPowerTestResults")
            Dim save As Button = Member(test, "btnSaveCalibrationResults")
            Answering(Sub()
                          Member(test, "tabTestType").SelectedIndex = 0
                          Assert.True(WaitFor(Function() Member(test, "tslbtnStartTest").Enabled, 3000))
                          Member(test, "tslbtnStartTest").PerformClick()
                          ' The model's 1000 W plus 2 % headroom is reached below its 11 A absolute maximum.
                          WaitFor(Function() save.Enabled OrElse Not timer.Enabled, 90000)
                          Assert.True(save.Enabled, Member(test, "sslabStatus").Text & " " & results.Items(results.Items.Count - 1).SubItems(2).Text)
                          save.PerformClick()
                          Assert.True(WaitFor(Function() Not timer.Enabled, 10000))
                      End Sub)
            Dim watts As Double() = Enumerable.Range(0, 3).Select(Function(i) CDbl(results.Items(i).SubItems(2).Text)).ToArray()
            Assert.True(watts(0) > 0 AndAlso watts(1) > watts(0) AndAlso watts(2) > watts(1), String.Join(" ", watts))
            ' Saved: the current that meets the target (A x 100), below the 11 A maximum, is the new limit.
            Dim limit As Single = CSng(Member(test, "sfCurrentRequiredToMeetSpec")) * 100
            Assert.True(limit > 0 AndAlso limit < 1100, limit.ToString())
            Assert.Equal(limit, CSng(Setting("modLaserDefs", "clsLaserSpec").sinMaxDiodeCurrent))
            ' ... and the laser holds it: its configuration, read again, reports it.
            Dim status As FLSCTL2.StatusRecords = server.SerialConnection.GetCommsController.LaserStatus
            status.MaxDiodeCurrent.varValue = -1
            server.SerialConnection.ExecuteSingleCommunicationsTask("ReadZoneConfiguration,1,1")
            Assert.True(WaitFor(Function() status.MaxDiodeCurrent.varValue <> -1, 3000))
            Assert.Equal(CInt(limit), CInt(status.MaxDiodeCurrent.varValue))
        Finally
            CloseFiberView()
        End Try
    End Sub

    <Fact>
    Public Sub ControllerEventLogNamesTheLaserStatesAndSavesThemAsCsv()
        Dim server As LaserServer = Connect("Cased")
        Dim csv As String = Path.Combine(Path.GetTempPath(), "fv_controller_log.csv")
        Try
            For Each task As String In {"SetLaserStandby", "SetLaserOn", "SetLaserOff"}
                Start().ExecuteSingleCommunicationsTask(task)
            Next
            Dim logs As New FiberView.frmEventLogs
            logs.Show()
            Dim grid As DataGridView = Member(logs, "dgLogs")
            Assert.True(WaitFor(Function() grid.Rows.Count = 60, 20000))
            Dim states As List(Of String) = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)).ToList()
            Assert.Contains(Res.rs_Standby, states)
            Assert.Contains(Res.rs_ON, states)
            Assert.Contains(Res.rs_OFF, states)
            File.Delete(csv)
            Answering(Sub() Member(logs, "tsSave").PerformClick(),
                      Sub(dialog)
                          dialog.Controls.OfType(Of ComboBox).First(Function(c) c.Text.StartsWith("LaserEventLogs_")).Text = csv
                          dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                      End Sub)
            ' The file is written in the background.
            Assert.True(WaitFor(Function() File.Exists(csv) AndAlso File.ReadAllLines(csv).Length = 61, 5000))
            Assert.Contains(File.ReadAllLines(csv), Function(l) l.Split(","c)(3) = Res.rs_Standby)
            ' An entry the laser has not given leaves its row out, not the rest of the table.
            Dim entries As List(Of List(Of String)) = server.SerialConnection.GetCommsController.LaserStatus.EventLogs
            entries(0) = New List(Of String)
            Member(logs, "tsRefresh").PerformClick()
            Assert.True(WaitFor(Function() entries(0).Count = 5, 5000))
            entries(0) = New List(Of String)
            Assert.True(WaitFor(Function() grid.Rows.Count = 59, 20000), grid.Rows.Count.ToString())
        Finally
            CloseFiberView()
            File.Delete(csv)
        End Try
    End Sub

    ' The lock status that opens the simulated laser's interlocks stays as it is.
    Private Shared Function AnInterlockIsOpen(ByVal server As LaserServer) As Boolean
        Start().ExecuteSingleCommunicationsTask("ReadLaserHPFLInterlockStatus")
        WaitFor(Function() False, 1000)
        Run(Start(), "ReadInterlockStatus")
        Return CBool(Run("modFunctions", "AnInterlockIsOpen"))
    End Function

    <Fact>
    Public Sub LockoutAndPrimaryUserFollowTheLaserAndLeaveTheInterlocksClosed()
        Dim server As LaserServer = Connect("Cased")
        Dim main As New FiberView.frmMain
        Try
            Member(main, "tmrOneSecond").Enabled = True
            Dim lockout As ToolStripItem = Member(main, "tsmbtnLockout"), primary As ToolStripItem = Member(main, "tsmbtnPrimaryUser")
            Assert.True(WaitFor(Function() lockout.Text = Res.rs_Unlocked AndAlso primary.Text = Res.rs_Primary_User, 5000))
            lockout.PerformClick()
            Assert.True(WaitFor(Function() lockout.Text = Res.rs_Locked, 5000))
            Assert.False(AnInterlockIsOpen(server))
            primary.PerformClick()
            Assert.True(WaitFor(Function() primary.Text = Res.rs_Secondary_User AndAlso lockout.Text = Res.rs_Locked, 5000))
            lockout.PerformClick()
            primary.PerformClick()
            Assert.True(WaitFor(Function() lockout.Text = Res.rs_Unlocked AndAlso primary.Text = Res.rs_Primary_User, 5000))
        Finally
            Member(main, "tmrOneSecond").Enabled = False
            main.Dispose()
            CloseFiberView()
        End Try
    End Sub

    <Fact>
    Public Sub TempCompSettingsAndPointsReadBackAndShow()
        Dim server As LaserServer = Connect("200WAC")
        ' FiberView's application start renders text as GDI does.
        Application.SetCompatibleTextRenderingDefault(False)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture, uiCulture = Threading.Thread.CurrentThread.CurrentUICulture
        Dim language As Object = Setting("modAppDefs", "eLanguage")
        Try
            Dim config As New FiberView.frmTempCompConfig
            config.Show()
            Dim shown As Func(Of String, Label) = Function(name) Member(config, name)
            Assert.True(WaitFor(Function() shown("lblTempCompVal").Text = Res.rs_Disabled, 5000))
            ' Each read-back fits inside its label (Mono draws no text that does not).
            For Each name As String In {"lblTempCompVal", "lblUserSimmerVal", "LblPowerCalOffset", "lbl_HighestTemp"}
                Dim value As Label = shown(name)
                Assert.True(value.Text <> "" AndAlso value.ClientSize.Height - value.Padding.Vertical >= value.Font.Height, name & " " & value.Size.ToString())
            Next
            Member(config, "cmdTempCompOn").PerformClick()
            Assert.True(WaitFor(Function() shown("lblTempCompVal").Text = Res.rs_Enabled, 5000))
            Dim points As Decimal() = {6.0D, 6.5D, 7.0D, 7.5D}
            For i As Integer = 1 To 4
                Member(config, "SimVal" & i).Value = points(i - 1)
            Next
            Member(config, "cmdSetTemp").PerformClick()
            Assert.True(WaitFor(Function() Enumerable.Range(1, 4).All(Function(i) shown("lblTemp" & i & "SimVal").Text = Format(points(i - 1), "0.0") & "%"), 5000))
            ' In German the simmer level is still sent to the laser in whole tenths.
            SetSetting("modAppDefs", "eLanguage", [Enum].Parse(language.GetType(), "German"))
            Member(config, "udSimmerLevel").Text = "2,55"
            Member(config, "cmdSetSimmerLevel").PerformClick()
            Assert.True(WaitFor(Function() SimulatedLaserState().simmerLevel = 26, 5000))
        Finally
            CloseFiberView()
            Application.SetCompatibleTextRenderingDefault(True)
            SetSetting("modAppDefs", "eLanguage", language)
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Threading.Thread.CurrentThread.CurrentUICulture = uiCulture
        End Try
    End Sub

End Class
