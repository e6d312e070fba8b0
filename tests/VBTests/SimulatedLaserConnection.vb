Imports PRIRIVIK
Imports Xunit

' The simulated laser of a model connected as the start form connects it (frmStart.LaserServerEventHandlers.vb): the
' program's windows and connection before it closed, the scheduler and the status poll started, its limits, configuration
' report and capabilities taken into the program as frmStart takes them, at Maintenance level.
Friend Module SimulatedLaserConnection

    ' The start form the program runs (its default instance).
    Function Start() As Object
        Return Setting("My.MyProject", "Forms").frmStart
    End Function

    ' A serial given puts the laser under that serial and an application folder of the test's own
    ' (logs, reports and settings stay apart from other runs).
    Function Connect(ByVal model As String, Optional ByVal serial As String = Nothing) As LaserServer
        CloseFiberView()
        Dim server As New LaserServer
        server.SerialConnection.StartSimulator(model, server)
        Assert.True(WaitFor(Function() server.LaserData.byLaserStyle <> 0 AndAlso server.LaserData.clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor <> 0, 10000))
        ' LaserData takes the laser's status once the DSP version has been read.
        server.SerialConnection.ExecuteSingleCommunicationsTask("ReadVersionNumber,2,1,2")
        Assert.True(WaitFor(Function() server.LaserData.FLCC_DSP_Software(1).strVersion IsNot Nothing AndAlso server.LaserData.FLCC_DSP_Software(1).strVersion <> "0", 5000))
        FiberView.frmStart.LaserServerConnection = server
        server.SerialConnection.StartScheduler()
        server.SerialConnection.AddTaskToScheduler("ReadZoneStatusEx,1,1")
        For Each routine As String In {"ReadParameterLimits", "ReadConfigurationReport"}
            Run(Start(), routine)
        Next
        Run("modSubroutines", "DetermineLaserCapability", server.LaserData.FLCC_DSP_Software(1).strVersion)
        SetSetting("modAppDefs", "shoCurrentAccessLevel", CShort(3))
        If serial IsNot Nothing Then
            Setting("modLaserDefs", "clsLaserSpec").strSerialNumber = serial
            Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "fv_" & serial & "_" & Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(IO.Path.Combine(folder, "Logs"))
            SetSetting("modAppDefs", "strApplicationFileFolder", folder)
        End If
        ' The laser's status taken into the program's variables, as the start form's update takes it.
        WaitFor(Function() False, 500)
        ReadStatus()
        Return server
    End Function

    ' The laser's status read into the program as the start form's update timer reads it.
    Sub ReadStatus()
        Run(Start(), "ReadVariableStatus")
    End Sub

    ' frmMain on the simulated model, not shown.
    Function MainOn(ByVal model As String) As FiberView.frmMain
        Connect(model)
        Return New FiberView.frmMain
    End Function

    ' The state the simulated laser reports in its zone status (0 off, 2 standby).
    Function LaserState(ByVal server As LaserServer) As Integer
        Dim status As FLSCTL2.StatusRecords = server.SerialConnection.GetCommsController.LaserStatus
        status.LaserState.varValue = -1
        server.SerialConnection.ExecuteSingleCommunicationsTask("ReadZoneStatus,1,1")
        Assert.True(WaitFor(Function() status.LaserState.varValue <> -1, 3000))
        Return CInt(status.LaserState.varValue)
    End Function

End Module
