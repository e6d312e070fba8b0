Imports System.Threading
Imports PRIRIVIK
Imports Xunit

''' <summary>
''' LaserServer against the simulated laser: the hidden comms form's 250 ms tick sends LaserData
''' demands and copies the laser's read-backs into LaserData.
''' </summary>
Public Class PRIRIVIKTests

    ' Reads the brightness the laser reports into its status record.
    Private Shared Function ReadBrightness(ByVal server As LaserServer) As Object
        Dim status As FLSCTL2.StatusRecords = server.SerialConnection.GetCommsController.LaserStatus
        status.PointingDiodeBrightness.varValue = -1
        server.SerialConnection.ExecuteSingleCommunicationsTask("ReadPointingDiodeBrightness")
        Assert.True(WaitFor(Function() status.PointingDiodeBrightness.varValue <> -1, 3000))
        Return status.PointingDiodeBrightness.varValue
    End Function

    <Fact>
    Public Sub DemandSetThroughLaserDataReachesTheLaserAndReadsBack()
        Dim server As LaserServer = Connect("Rack")
        Assert.NotEqual(77, CInt(ReadBrightness(server)))

        server.LaserData.byPointingDiodeBrightness.varDemand = 77
        Assert.True(WaitFor(Function() server.LaserData.byPointingDiodeBrightness.varActual = 77, 3000))

        Assert.Equal(77, CInt(ReadBrightness(server)))
        ' Once the delay has run out, LaserData takes what the laser reported.
        Assert.True(WaitFor(Function() server.LaserData.byPointingDiodeBrightness.intUpdateDelay = 0, 3000))
        WaitFor(Function() False, 600)
        Assert.Equal(77, CInt(server.LaserData.byPointingDiodeBrightness.varActual))
        Assert.Equal(77, CInt(server.LaserData.byPointingDiodeBrightness.varDemand))
    End Sub

    <Fact>
    Public Sub UpdateDelayKeepsAFreshDemandFromAnOlderReadBack()
        Dim server As LaserServer = Connect("Rack")
        Dim intOld As Integer = CInt(ReadBrightness(server))
        Dim intNew As Integer = If(intOld = 50, 60, 50)

        server.LaserData.byPointingDiodeBrightness.varDemand = intNew
        Assert.True(WaitFor(Function() server.LaserData.byPointingDiodeBrightness.varActual = intNew, 3000))
        ' The laser's last reading is still the old value, but the demand holds while the delay runs.
        Assert.Equal(intOld, CInt(server.SerialConnection.GetCommsController.LaserStatus.PointingDiodeBrightness.varValue))

        ' With no newer reading, the old one is taken once the delay has run out.
        Assert.True(WaitFor(Function() server.LaserData.byPointingDiodeBrightness.varActual = intOld, 3000))
    End Sub

    <Fact>
    Public Sub RequestNotifyDeliversTheConnectionEvent()
        Dim server As New LaserServer
        Dim notifier As Object = New LaserEvent
        Dim bytEstablished As Byte = 0
        AddHandler DirectCast(notifier, LaserEvent).ConnectionEstablished, Sub(ByRef bytLaserNetworkIDNumber As Byte) bytEstablished = bytLaserNetworkIDNumber
        server.RequestNotify(notifier)

        server.SerialConnection.StartSimulator("Rack", server)

        Assert.True(WaitFor(Function() bytEstablished <> 0, 10000))
        Assert.Equal(1, CInt(bytEstablished))
        server.SerialConnection.CloseConnection()
    End Sub
End Class
