Imports Xunit

''' <summary>
''' The Software and MCIF maintenance screens docked in the main window on the simulated laser:
''' their icon-only toolbar buttons, the DLL versions, the saved report, a
''' machine-interface function assigned, saved to a file and read back, and cancelled configuration files.
''' </summary>
Public Class MaintenanceScreensTests

    <Fact>
    Public Sub SoftwareVersionsListsTheDllsAndSavesTheReport()
        Connect("Rack", "SOFTWARE")
        Dim screen As FiberView.frmSoftwareVersions = Docked(New FiberView.frmSoftwareVersions)
        AssertInView(screen, "tslbtnSave")
        AssertInView(screen, "tslbtnPrint")
        ' Rows 2 to 6 list the support DLLs with their versions, found in the folder the program runs from.
        Dim list As ListView = Member(screen, "lvSoftwareVersions")
        Assert.True(WaitFor(Function() list.Items(6).SubItems(3).Text <> "?", 5000))
        Dim dlls() As String = {"PRIRIVIK", "FLSCTL2", "OBNENOR", "FLCONST2", "FLSIM2"}
        For i As Integer = 0 To 4
            Dim file As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, dlls(i) & ".dll")
            Assert.Equal(file, list.Items(2 + i).SubItems(3).Text)
            Assert.Equal(FileVersionInfo.GetVersionInfo(file).FileVersion, list.Items(2 + i).SubItems(2).Text)
        Next
        Dim report As String = Setting("modAppDefs", "strApplicationFileFolder") & "/Reports/versions.txt"
        Using New Answerer("Save", report)
            Click(screen, "tslbtnSave")
        End Using
        Assert.Contains(list.Items(2).SubItems(3).Text, IO.File.ReadAllText(report))
        screen.Parent.Parent.Dispose()
    End Sub

    <Fact>
    Public Sub McifFunctionReadsBackAndCancelWritesNoFile()
        Connect("Rack", "MCIF")
        Dim mcif As FiberView.frmMCIF = Docked(New FiberView.frmMCIF)
        AssertInView(mcif, "tslbtnSave")
        ' Cancel in the save and open dialogs writes no file (here or in the MCIF folder) and
        ' reads none: nothing follows the dialogs.
        Using dialogs As New Answerer("Cancel")
            Click(mcif, "tsSaveConfig")
            Click(mcif, "tsOpenConfig")
            Assert.Equal({"DialogForm", "DialogForm"}, dialogs.Seen)
        End Using
        Assert.Empty(IO.Directory.GetFiles(Environment.CurrentDirectory, "MCIF*"))
        Assert.Empty(IO.Directory.GetFiles(Setting("modAppDefs", "strApplicationFileFolder") & "/MCIF"))
        ' A function assigned to input 1 with the laser off and saved shows on the screen opened
        ' again, read from the laser.
        Assert.True(WaitFor(Function()
                                ReadStatus()
                                Return Setting("modLaserDefs", "booLaserOFF")
                            End Function, 5000))
        Click(mcif, "tslbtnChangeConfig")
        Dim input As ComboBox = Member(mcif, "cboInput1")
        input.SelectedIndex = 6
        Dim assigned As String = input.Text
        ' Save To File while editing writes the edit, though the display ticks while the file dialog
        ' is up (under Mono it disables the screen behind it); the edit then stays to be saved.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "mcif-" & Guid.NewGuid().ToString("N") & ".txt")
        Dim edited As Byte = Run(mcif, "GetInputs")(1)
        Dim ticks As Integer = 0, seenAt As Integer = -1
        AddHandler DirectCast(Member(mcif, "tmrUpdateDisplay"), Windows.Forms.Timer).Tick, Sub() ticks += 1
        Dim save As Func(Of Form, Boolean) = FileDialog(file, "Save")
        Dim seen As List(Of String) = Answer(Function(f)
                                                 If seenAt < 0 Then seenAt = ticks
                                                 Return ticks > seenAt + 1 AndAlso save(f)
                                             End Function)
        Click(mcif, "tsSaveConfig")
        Assert.Empty(seen)
        Assert.Equal(CStr(edited), IO.File.ReadAllLines(file)(1))
        IO.File.Delete(file)
        Click(mcif, "tslbtnSave")
        mcif.Parent.Parent.Dispose()
        Dim again As FiberView.frmMCIF = Docked(New FiberView.frmMCIF)
        Assert.True(WaitFor(Function()
                                ReadStatus()
                                Return DirectCast(Member(again, "cboInput1"), ComboBox).Text = assigned
                            End Function, 10000), assigned)
        again.Parent.Parent.Dispose()
    End Sub

    <Theory>
    <InlineData("Cabinet")>
    <InlineData("VHP QUBE2")>
    Public Sub McifFunctionsPastTheUnlistedOnesShowAndReadBackAsTheLaserHasThem(ByVal model As String)
        ' Cabinet reads as isFd88 (input 17 and outputs 22, 24 and 25 not listed), VHP QUBE2 as vhp
        ' (input 17 not listed).
        Dim server As PRIRIVIK.LaserServer = Connect(model, "MCIF")
        server.LaserData.intMachineInterfaceInputFunctions(1).varDemand = 18
        server.LaserData.intMachineInterfaceOutputFunctions(1).varDemand = 26
        Assert.True(WaitFor(Function()
                                ReadStatus()
                                Return Setting("modLaserDefs", "intMachineInterfaceInputFunctions", CByte(1)).objActual = 18 AndAlso
                                       Setting("modLaserDefs", "intMachineInterfaceOutputFunctions", CByte(1)).objActual = 26
                            End Function, 5000))
        Dim mcif As FiberView.frmMCIF = Docked(New FiberView.frmMCIF)
        Assert.Equal(FiberView.My.Resources.FiberViewResource.rs_LowPowerModeEnable, DirectCast(Member(mcif, "cboInput1"), ComboBox).Text)
        Assert.Equal(FiberView.My.Resources.FiberViewResource.rs_BackReflectionWarning, DirectCast(Member(mcif, "cboOutput1"), ComboBox).Text)
        Assert.Equal({CByte(18), CByte(26)}, {Run(mcif, "GetInputs")(1), Run(mcif, "GetOutputs")(1)})
        Assert.False(Run(mcif, "EditsNotSaved"))
        ' Save Config writes those functions, and Open Config shows them again after other picks.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "mcif.txt")
        Using AnswerDialogs(file)
            DirectCast(Member(mcif, "tsSaveConfig"), ToolStripItem).PerformClick()
            DirectCast(Member(mcif, "cboInput1"), ComboBox).SelectedIndex = 0
            DirectCast(Member(mcif, "tsOpenConfig"), ToolStripItem).PerformClick()
        End Using
        Assert.Equal(FiberView.My.Resources.FiberViewResource.rs_LowPowerModeEnable, DirectCast(Member(mcif, "cboInput1"), ComboBox).Text)
        Assert.Equal(FiberView.My.Resources.FiberViewResource.rs_BackReflectionWarning, DirectCast(Member(mcif, "cboOutput1"), ComboBox).Text)
        mcif.Parent.Parent.Dispose()
    End Sub
End Class
