Imports System.Reflection
Imports System.Threading
Imports PRIRIVIK
Imports Xunit

''' <summary>
''' frmMain's menu and toolbar items against the simulated laser: the items that open a form, the
''' display choices the status screen reads, and the interlock reset.
''' </summary>
Public Class FrmMainMenuTests

    <Fact>
    Public Sub DisplayChoicesChangeTheStatusScreen()
        Dim main As FiberView.frmMain = MainOn("200WAC")
        Dim status As New FiberView.frmStatusViewAdvanced
        ' The figures as the laser's status gives them (the status poll runs beside).
        Dim shown As Func(Of String) = Function()
                                           Setting("modLaserDefs", "clsLaserPower").objActual = 12.34F
                                           Setting("modLaserDefs", "clsLaserEnergy1").objActual = 0.5F
                                           GetType(FiberView.frmStatusViewAdvanced).GetMethod("UpdatePowerDisplay", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(status, Nothing)
                                           Return status.Controls.Find("lblPowerDisplay", True)(0).Text.Trim()
                                       End Function
        Click(main, "msmView_DisplayValue_Power")
        Click(main, "msmView_NoDecimalPlaces")
        Assert.Equal("12", shown())
        Click(main, "msmView_DecimalPlaces")
        Assert.Equal("12.3", shown())
        Click(main, "msmView_DisplayValue_Energy")
        Click(main, "msmView_Display3DecimalPlaces")
        Assert.Equal("0.500", shown())
        Click(main, "msmView_Display2DecimalPlaces")
        Assert.Equal("0.50", shown())
    End Sub

    <Fact>
    Public Sub MenuItemsOpenTheirForms()
        Dim main As FiberView.frmMain = MainOn("200WAC")
        ' Modal forms are closed by this timer once they are up; it notes which ones it saw.
        Dim seen As New List(Of String)
        Dim closer As New Windows.Forms.Timer With {.Interval = 100}
        ' The newest modal form is closed once the tick is over, so that a question it asks on closing
        ' comes up as a window of its own, which the next tick answers Yes.
        AddHandler closer.Tick, Sub()
                                    Dim open As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                    If open.Count = 0 Then Exit Sub
                                    seen.AddRange(open.Select(Function(x) x.GetType().Name))
                                    Dim f As Form = open.Last()
                                    Dim yes As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                    f.BeginInvoke(If(yes Is Nothing, New MethodInvoker(AddressOf f.Close), New MethodInvoker(AddressOf yes.PerformClick)))
                                End Sub
        closer.Start()
        For Each pair As String() In {New String() {"tsTempCompConfig", "frmTempCompConfig"}, New String() {"msmTools_PierceDetect", "frmPierceDetect"},
                                      New String() {"tsPowerCalibration", "frmPowerCal"}, New String() {"msmView_Display_LaserStatus", "frmLaserStatus"},
                                      New String() {"msmEventLogs", "frmEventLogs"}, New String() {"tsPowerCalibrationSettings", "frmPowerCalSettings"},
                                      New String() {"msmTools_BackUpLaser", "cloneLaserUserSettings"}, New String() {"msmFile_Open", "cloneLaserUserSettings"},
                                      New String() {"tsDevelopmentTools", "DebugOutput"}}
            seen.Clear()
            Click(main, pair(0))
            Assert.True(WaitFor(Function() seen.Contains(pair(1)) OrElse Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = pair(1)), 3000), pair(0))
        Next
        closer.Stop()
        FiberView.frmStart.LaserServerConnection.SerialConnection.EnableDebug(False)
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Namespace = "FiberView").ToList()
            f.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub InterlockResetReachesTheLaser()
        Dim main As FiberView.frmMain = MainOn("200WAC")
        Dim server As LaserServer = FiberView.frmStart.LaserServerConnection
        server.SerialConnection.ExecuteSingleCommunicationsTask("SetLaserStandby")
        Assert.True(WaitFor(Function() LaserState(server) = 2, 3000))
        Click(main, "tsmBtnInterlockReset")
        ' The simulated laser answers the reset (0x05) by going back to Off.
        Assert.True(WaitFor(Function() LaserState(server) = 0, 3000))
    End Sub
End Class
