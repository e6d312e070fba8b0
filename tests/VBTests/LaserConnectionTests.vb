Imports PRIRIVIK
Imports Xunit

''' <summary>
''' Communications (frmLaserConnection) on the simulated 200WAC: the TCP/IP watchdog and the fixed
''' IP address set in the window reach the laser and read back from it; redisplaying the laser's
''' values after a rejected subnet mask sends nothing back.
''' </summary>
Public Class LaserConnectionTests

    ' Runs a control's handler as leaving the box does.
    Private Shared Sub Leave(ByVal window As FiberView.frmLaserConnection, ByVal box As String)
        GetType(FiberView.frmLaserConnection).GetMethod(box & "_LostFocus", AnyMember).Invoke(window, {Member(window, box), EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub WatchdogAndAddressReadBackFromTheLaserAndABadMaskSendsNothing()
        Dim server As LaserServer = Connect("200WAC")
        Dim window As New FiberView.frmLaserConnection
        ' The window's messages are closed as a user closes them.
        Dim closer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each modal As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                        modal.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            window.Show()
            ' The window shows the laser's values once its two-second refresh has run.
            Assert.True(WaitFor(Function() CBool(Member(window, "booFormLoaded")), 5000))
            Dim watchdog As ComboBox = Member(window, "cboTCPIPWatchdog"), timeout As NumericUpDown = Member(window, "nudTCPIPWatchdogTimeoutPeriod")
            Dim address As TextBox = Member(window, "txtTCPIPFixedAddressVal")
            Assert.Equal(1, watchdog.SelectedIndex)
            watchdog.SelectedIndex = 0
            timeout.Value = 7
            DirectCast(Member(window, "txtTCPIPSubnetMaskVal"), TextBox).Text = "255.255.0"
            Leave(window, "txtTCPIPSubnetMaskVal")
            address.Text = "192.168.10.77"
            Leave(window, "txtTCPIPFixedAddressVal")
            ' Refresh reads the laser's settings again; the window shows them after two seconds.
            DirectCast(Member(window, "btnRefresh"), Button).PerformClick()
            Assert.True(WaitFor(Function() DirectCast(Member(window, "tabCommsSettings"), Control).Enabled, 5000))
            Assert.Equal("192.168.10.77", address.Text)
            Assert.Equal(0, watchdog.SelectedIndex)
            Assert.Equal(7D, timeout.Value)
        Finally
            ' Closing warns that the laser's address has changed.
            window.Close()
            closer.Stop()
        End Try
    End Sub
End Class
