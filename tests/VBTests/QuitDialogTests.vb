Imports PRIRIVIK
Imports Xunit

''' <summary>
''' File > Exit with the simulated laser in Standby: the quit dialog's three answers.
''' </summary>
Public Class QuitDialogTests

    <Fact>
    Public Sub QuitDialogCancelsLeavesTheLaserOrTurnsItOff()
        For Each choice As String() In {New String() {"cancelBut", "open", "2"}, New String() {"onButton", "closed", "2"}, New String() {"offButton", "closed", "0"}}
            Dim main As FiberView.frmMain = MainOn("Cased")
            Dim server As LaserServer = FiberView.frmStart.LaserServerConnection
            server.SerialConnection.ExecuteSingleCommunicationsTask("SetLaserStandby")
            Assert.True(WaitFor(Function() LaserState(server) = 2, 3000))
            ' A window of its own (Close raises FormClosing), without the Load that needs the status font.
            Assert.NotEqual(IntPtr.Zero, main.Handle)
            SetSetting("modLaserDefs", "booLaserOFF", False)
            SetSetting("modLaserDefs", "booLaserInStandby", True)
            Answer(Act(Of FiberView.DiaFrmQuitFiberView)(Sub(d) Click(d, choice(0))))
            Click(main, "msmFile_Exit")
            Assert.Equal(choice(1), If(main.IsDisposed, "closed", "open"))
            Dim sim As Object = Member(Member(Member(server.SerialConnection.GetCommsController, "MINETRODLL"), "simLaser"), "SimLaserComms")
            Assert.True(WaitFor(Function() CInt(Member(Member(sim, "laser"), "LaserState")) = CInt(choice(2)), 3000), choice(0))
            If Not main.IsDisposed Then main.Dispose()
        Next
        ' The main window's closing ended the application's message loop.
        CloseFiberView()
    End Sub

End Class
