Imports System.Reflection
Imports PRIRIVIK
Imports Xunit

' The simulated laser of a model connected as the start form connects it: its configuration
' report and capabilities taken into the laser spec as frmStart takes them, at Maintenance level.
Friend Module SimulatedLaserConnection

    Function ConnectSimulated(ByVal model As String) As LaserServer
        Dim server As New LaserServer
        server.SerialConnection.StartSimulator(model, server)
        Assert.True(WaitFor(Function() server.LaserData.byLaserStyle <> 0, 10000))
        ' LaserData takes the laser's status once the DSP version has been read.
        server.SerialConnection.ExecuteSingleCommunicationsTask("ReadVersionNumber,2,1,2")
        Assert.True(WaitFor(Function() server.LaserData.FLCC_DSP_Software(1).strVersion IsNot Nothing AndAlso server.LaserData.FLCC_DSP_Software(1).strVersion <> "0", 5000))
        FiberView.frmStart.LaserServerConnection = server
        ' The scheduler and the status poll that the start form starts on connection (frmStart.4.vb).
        server.SerialConnection.StartScheduler()
        server.SerialConnection.AddTaskToScheduler("ReadZoneStatusEx,1,1")
        Dim start As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(FiberView.frmStart))
        GetType(FiberView.frmStart).GetMethod("ReadConfigurationReport", AnyMember).Invoke(start, Nothing)
        Fv.GetType("FiberView.modSubroutines").GetMethod("DetermineLaserCapability", AnyMember).Invoke(Nothing, {server.LaserData.FLCC_DSP_Software(1).strVersion})
        Fv.GetType("FiberView.modAppDefs").GetProperty("shoCurrentAccessLevel", AnyMember).SetValue(Nothing, CShort(3))
        ' The laser's status taken into the program's variables, as the start form's update takes it.
        WaitFor(Function() False, 500)
        GetType(FiberView.frmStart).GetMethod("ReadVariableStatus", AnyMember).Invoke(start, Nothing)
        Return server
    End Function

End Module
