Imports System.Reflection
Imports System.Threading
Imports PRIRIVIK
Imports Xunit

''' <summary>
''' frmMain's menu and toolbar items against the simulated laser: the items that open a form, the
''' display choices the status screen reads, and the interlock reset.
''' </summary>
Public Class FrmMainMenuTests

    Private Shared ReadOnly Fv As Assembly = GetType(FiberView.frmMain).Assembly

    ' A property of one of FiberView's modules (they are Friend).
    Private Shared Function Prop(ByVal moduleName As String, ByVal name As String) As PropertyInfo
        Return Fv.GetType("FiberView." & moduleName).GetProperty(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
    End Function

    Private Shared Sub Click(ByVal main As FiberView.frmMain, ByVal item As String)
        CType(GetType(FiberView.frmMain).GetProperty(item, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), ToolStripItem).PerformClick()
    End Sub

    ' frmMain on the simulated 200WAC (style 130), at Maintenance level.
    Private Shared Function MainOnSimulator() As FiberView.frmMain
        Dim server As New LaserServer
        server.SerialConnection.StartSimulator("200WAC", server)
        Assert.True(WaitFor(Function() server.SerialConnection.GetCommsController.LaserStatus.ConnectedLaserNumber.varValue = 1, 5000))
        server.SerialConnection.ExecuteSingleCommunicationsTask("ReadVersionNumber,2,1,2")
        Assert.True(WaitFor(Function() server.LaserData.FLCC_DSP_Software(1).strVersion IsNot Nothing AndAlso server.LaserData.FLCC_DSP_Software(1).strVersion <> "0", 5000))
        FiberView.frmStart.LaserServerConnection = server
        Dim spec As Object = Prop("modLaserDefs", "clsLaserSpec").GetValue(Nothing)
        spec.byLaserStyle = 130
        spec.strSerialNumber = "SIM130"
        Prop("modAppDefs", "shoCurrentAccessLevel").SetValue(Nothing, CShort(3))
        Return New FiberView.frmMain
    End Function

    <Fact>
    Public Sub DisplayChoicesChangeTheStatusScreen()
        Dim main As FiberView.frmMain = MainOnSimulator()
        Prop("modLaserDefs", "clsLaserPower").GetValue(Nothing).objActual = 12.34F
        Prop("modLaserDefs", "clsLaserEnergy1").GetValue(Nothing).objActual = 0.5F
        Dim status As New FiberView.frmStatusViewAdvanced
        Dim shown As Func(Of String) = Function()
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
        Dim main As FiberView.frmMain = MainOnSimulator()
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

    ' The state the simulated laser reports in its zone status.
    Private Shared Function LaserState(ByVal server As LaserServer) As Integer
        Dim status As FLSCTL2.StatusRecords = server.SerialConnection.GetCommsController.LaserStatus
        status.LaserState.varValue = -1
        server.SerialConnection.ExecuteSingleCommunicationsTask("ReadZoneStatus,1,1")
        Assert.True(WaitFor(Function() status.LaserState.varValue <> -1, 3000))
        Return CInt(status.LaserState.varValue)
    End Function

    <Fact>
    Public Sub InterlockResetReachesTheLaser()
        Dim main As FiberView.frmMain = MainOnSimulator()
        Dim server As LaserServer = FiberView.frmStart.LaserServerConnection
        server.SerialConnection.ExecuteSingleCommunicationsTask("SetLaserStandby")
        Assert.True(WaitFor(Function() LaserState(server) = 2, 3000))
        Click(main, "tsmBtnInterlockReset")
        ' The simulated laser answers the reset (0x05) by going back to Off.
        Assert.True(WaitFor(Function() LaserState(server) = 0, 3000))
    End Sub
End Class
