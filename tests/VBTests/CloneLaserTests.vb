Imports PRIRIVIK
Imports Xunit

''' <summary>
''' Tools > Clone Laser and File > Write Cloned Data To Laser on the simulated laser.
''' </summary>
Public Class CloneLaserTests

    ' The name the laser reports for a parameter set.
    Private Shared Function SetName(ByVal server As LaserServer, ByVal number As Integer) As String
        Dim name As FLSCTL2.DataRecord = server.SerialConnection.GetCommsController.LaserStatus.ParameterSet(number).clsSaveName
        ' Clearing the value first means the wait below passes only once a reply to this read
        ' arrives, not on an older value.
        name.varValue = Nothing
        server.SerialConnection.ExecuteSingleCommunicationsTask("ReadParameterSet," & number)
        Assert.True(WaitFor(Function() name.varValue IsNot Nothing, 3000))
        ' The name comes back padded with spaces and NUL characters, so it is trimmed to the bare
        ' text that the assertions compare with.
        Return CStr(name.varValue).TrimEnd(" "c, ChrW(0))
    End Function

    ' Steps: Continue, the file dialog, any further steps, then File > Exit once the run is over.
    Private Shared Function Run(ByVal file As String, ByVal button As String, ParamArray more As Func(Of Form, Boolean)()) As List(Of String)
        ' Answer takes the steps in order: Continue on the clone window, the file dialog with this
        ' file and button, any extra steps, then Exit, which waits until tmrBackupProgress has
        ' stopped so the run is over before the window closes.
        Return Answer({Act(Of FiberView.cloneLaserUserSettings)(Sub(c) Click(c, "btnContinueNext")), FileDialog(file, button)}.Concat(more).Concat(
                      {Act(Of FiberView.cloneLaserUserSettings)(Sub(c) Click(c, "ExitToolStripMenuItem"), Function(c) Not Member(c, "tmrBackupProgress").Enabled)}).ToArray())
    End Function

    ' On JK1000FL a set's demands are currents, which the clone file holds as percentages.
    <Theory>
    <InlineData("Cased")>
    <InlineData("JK1000FL")>
    Public Sub ClonedSettingsWrittenBackRestoreAChangedSet(ByVal model As String)
        Dim main As FiberView.frmMain = MainOn(model)
        Assert.NotEqual(IntPtr.Zero, main.Handle)
        Dim desktop As Form = VisibleWindow()
        Dim server As LaserServer = FiberView.frmStart.LaserServerConnection
        ' A new GUID in the name keeps each run's clone file apart; the file is deleted at the
        ' end.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "fv-clone-" & Guid.NewGuid().ToString("N") & ".lab")
        ' Set 5's mean and peak demands as the laser holds them, unlike set 4's.
        Dim laser As Object = SimulatedLaserState()
        ' After the two assignments below, this gives "1,44/2,88", which differs from a zeroed
        ' set's "0,0/0,0".
        Dim demands As Func(Of String) = Function() String.Join(",", CType(laser.ParameterSets(5).MeanCurrentDemand, Byte())) & "/" & String.Join(",", CType(laser.ParameterSets(5).PeakCurrentDemand, Byte()))
        laser.ParameterSets(5).MeanCurrentDemand = New Byte() {1, 44}
        laser.ParameterSets(5).PeakCurrentDemand = New Byte() {2, 88}
        ' Process cycle 11 gets "Weld 1" padded with NULs to 16 bytes and then four more bytes, so
        ' the restore can be checked on the process cycles too.
        laser.ProcessCycleDataDict(11) = Text.Encoding.ASCII.GetBytes("Weld 1".PadRight(16, Chr(0))).Concat(New Byte() {2, 0, 0, 100}).ToArray()
        Dim original As String = SetName(server, 5), originalDemands As String = demands()
        ' The answers are set up before the menu click that opens the windows they answer.
        Dim seen As List(Of String) = Run(file, "Save")
        Click(main, "msmTools_BackUpLaser")
        ' Backing up must show no message at all.
        Assert.Empty(seen)
        Assert.True(desktop.Enabled AndAlso IO.File.Exists(file))

        ' The set is changed through the program's own data, and the wait confirms that the laser
        ' itself now holds "Changed" with zero demands.
        server.LaserData.clsParameterSetData(5).clsSaveName.varDemand = "Changed"
        server.LaserData.clsParameterSetData(5).clsMeanCurrentDemand.varDemand = 0
        server.LaserData.clsParameterSetData(5).clsPeakCurrentDemand.varDemand = 0
        Assert.True(WaitFor(Function() SetName(server, 5) = "Changed" AndAlso demands() = "0,0/0,0", 5000))
        ' Answering No to the erase warning must write nothing back: the processing mode is 0 and
        ' the name is still "Changed".
        seen = Run(file, "Open", Press("User Data Erased", "No"))
        Click(main, "msmFile_Open")
        Assert.True(WaitFor(Function() laser.ProcessingMode = 0 AndAlso SetName(server, 5) = "Changed", 5000))

        seen = Run(file, "Open", Press("User Data Erased", "Yes"))
        Click(main, "msmFile_Open")
        ' With Yes, the erase warning is the only message seen, shown as its title followed by its
        ' text.
        Assert.Equal({"User Data Erased: " & "Process Cycles, User Shapes, Parameters Sets and the Machine Interface" & vbNewLine & "from another laser will replace stored data on this lasers control card. All user data on this control card will be Erased." & vbNewLine & "Continue?"}, seen)
        Assert.True(desktop.Enabled)
        ' The current demands are given as the failure message, so a failed restore shows what the
        ' laser holds.
        Assert.True(WaitFor(Function() SetName(server, 5) = original AndAlso demands() = originalDemands, 5000), demands())
        Assert.True(WaitFor(Function() Text.Encoding.ASCII.GetString(laser.ProcessCycleDataDict(11), 0, 16).TrimEnd(Chr(0)) = "Weld 1", 5000))
        IO.File.Delete(file)
        main.Dispose()
        desktop.Dispose()
    End Sub

End Class
