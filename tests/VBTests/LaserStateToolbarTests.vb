Imports PRIRIVIK
Imports Xunit

''' <summary>
''' The main toolbar's Laser Off, Standby, On and Reset Alarm against the simulated laser.
''' </summary>
Public Class LaserStateToolbarTests

    ' The toolbar as the main window's display timer draws it from the status the start form reads.
    Private Shared Function Offered(ByVal main As FiberView.frmMain, ByVal item As String) As Boolean
        ReadStatus()
        Run(main, "UpdateToolStrip")
        Return DirectCast(Member(main, item), ToolStripItem).Enabled
    End Function

    ' Every laser but the TC build of style 129 (configuration 0 or 3) and the VHP is offered Laser
    ' On in standby: the Cased model (style 129, named TC_Cased, configuration 2) goes on from the
    ' toolbar and off again, and Reset Alarm reaches the laser, which answers the reset (0x05) by
    ' going back to off.
    <Fact>
    Public Sub ToolbarSwitchesTheLaserAndResetsIt()
        Dim server As LaserServer = Connect("Cased", "TOOLBAR")
        Dim main As New FiberView.frmMain
        For Each pair As Object() In {New Object() {"tsmbtnLaserStandby", 2}, New Object() {"tsmbtnLaserOn", 3},
                                      New Object() {"tsmbtnLaserOff", 0}, New Object() {"tsmbtnLaserStandby", 2}}
            Assert.True(WaitFor(Function() Offered(main, pair(0)), 5000), pair(0))
            Click(main, pair(0))
            Assert.True(WaitFor(Function() LaserState(server) = pair(1), 5000), pair(0))
        Next
        ' The simulated laser raises no alarm: one in the status the program holds offers the reset.
        SetSetting("modAppDefs", "shoAlarmNum", "1")
        Run(main, "UpdateToolStrip")
        Click(main, "tsmbtnResetAlarm")
        Assert.True(WaitFor(Function() LaserState(server) = 0, 5000))
        main.Dispose()
    End Sub

    ' A laser that has not reported the demanded state by the state transition timer's 300th tick
    ' (150 s) is demanded off: Laser On clicked in standby, the ticks run before any status comes
    ' in, and the laser goes from standby to off, not on.
    <Fact>
    Public Sub LaserNotReportingTheDemandedStateIsSwitchedOff()
        Dim server As LaserServer = Connect("Cased", "TOOLBAROFF")
        Dim main As New FiberView.frmMain
        Assert.True(WaitFor(Function() Offered(main, "tsmbtnLaserStandby"), 5000))
        Click(main, "tsmbtnLaserStandby")
        Assert.True(WaitFor(Function() LaserState(server) = 2, 5000))
        Assert.True(WaitFor(Function() Offered(main, "tsmbtnLaserOn"), 5000))
        Click(main, "tsmbtnLaserOn")
        For tick As Integer = 1 To 300
            Run(main, "tmrStateTransition_Tick", Nothing, EventArgs.Empty)
        Next
        Assert.True(WaitFor(Function() LaserState(server) = 0, 5000), "laser state " & LaserState(server))
        main.Dispose()
    End Sub
End Class
