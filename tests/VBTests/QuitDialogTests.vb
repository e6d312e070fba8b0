Imports Xunit

''' <summary>
''' File > Exit with the simulated laser in Standby: the quit dialog's three answers.
''' </summary>
Public Class QuitDialogTests
    Implements IDisposable

    ' The main window's closing ended the application's message loop.
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseFiberView()
    End Sub

    <Fact>
    Public Sub QuitDialogCancelsLeavesTheLaserOrTurnsItOff()
        For Each choice As String() In {New String() {"cancelBut", "open", "2"}, New String() {"onButton", "closed", "2"}, New String() {"offButton", "closed", "0"}}
            Dim main As FiberView.frmMain = MainWindowOnSimulator("Cased")
            Dim laser As Object = SimulatedLaserState()
            Click(main, "tsmbtnLaserStandby")
            Assert.True(WaitFor(Function() CInt(laser.LaserState) = 2 AndAlso Not CBool(Setting("modLaserDefs", "booLaserOFF")), 10000))
            Answer(Act(Of FiberView.DiaFrmQuitFiberView)(Sub(d) Click(d, choice(0))))
            Click(main, "msmFile_Exit")
            Assert.Equal(choice(1), If(main.IsDisposed, "closed", "open"))
            Assert.True(WaitFor(Function() CInt(laser.LaserState) = CInt(choice(2)), 3000), choice(0))
        Next
    End Sub

End Class
