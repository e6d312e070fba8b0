Imports System.IO
Imports PRIRIVIK
Imports Xunit

''' <summary>
''' Process cycles and shapes written to the simulated laser: what was written stays in FiberView
''' once the update delay of the write has run out, and reads back.
''' </summary>
Public Class ProcessCycleAndShapeTests

    ' Picks the laser slot in the select dialogs (cycle 11, user shape 10) and confirms it.
    Private Shared Sub PickSlot(ByVal dialog As Form)
        Dim slots As ComboBox = dialog.Controls.Find("cboProcessCycle", True).Concat(dialog.Controls.Find("cboUserShape", True)).FirstOrDefault()
        If slots Is Nothing Then Return
        slots.SelectedIndex = If(slots.Name = "cboUserShape", 0, 10)
        CType(Member(dialog, "OK_Button"), Button).PerformClick()
    End Sub

    ' Types the file into an open or save file dialog and confirms it, once.
    Private Shared Function FileDialog(ByVal file As String) As Action(Of Form)
        Dim done As Boolean = False
        Return Sub(dialog)
                   Dim name As ComboBox = dialog.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.Text = "")
                   If done OrElse name Is Nothing Then Return
                   done = True
                   name.Text = file
                   dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
               End Sub
    End Function

    ' The cycle FiberView holds for slot n, as the forms read it from the server.
    Private Shared Function HeldCycle(ByVal n As Byte) As Object
        Start().ReadProcessCycleStatus(n)
        Return Setting("modLaserDefs", "clsProcessCycleData", CInt(n))
    End Function

    ' Waits past the update delay after a write (ten ticks of 250 ms).
    Private Shared Sub PastTheUpdateDelay()
        WaitFor(Function() False, 4000)
    End Sub

    <Fact>
    Public Sub ProcessCycleSavedToTheLaserStaysAndReadsBack()
        Dim server As LaserServer = SimulatedLaserJobTests.Connect("Cased")
        Try
            SetSetting("modAppDefs", "shoCurrentAccessLevel", CShort(3))
            Dim editor As New FiberView.frmProcessCycleEditor
            editor.Show()
            Dim grid As DataGridView = Member(editor, "dgvProcessCycle")
            Dim load As Windows.Forms.Timer = Member(editor, "tmrLoadProcessCycle")
            SimulatedLaserJobTests.Answering(Sub() Member(editor, "tslbtnOpenFromLaser").PerformClick(), AddressOf PickSlot)
            Assert.True(WaitFor(Function() Not load.Enabled AndAlso grid.Rows.Count > 0, 10000))
            Member(editor, "txtProductNameVal").Text = "Weld"
            grid.Rows(0).Cells(4).Value = 100
            SimulatedLaserJobTests.Answering(Sub() Member(editor, "tslbtnSaveToLaser").PerformClick(), AddressOf PickSlot)
            PastTheUpdateDelay()
            Assert.Equal("Weld", CStr(HeldCycle(11).clsSaveName.objActual).TrimEnd(Chr(0)))
            grid.Rows.Clear()
            SimulatedLaserJobTests.Answering(Sub() Member(editor, "tslbtnOpenFromLaser").PerformClick(), AddressOf PickSlot)
            Assert.True(WaitFor(Function() Not load.Enabled AndAlso grid.Rows.Count > 0, 10000))
            Assert.Equal("Weld", Member(editor, "txtProductNameVal").Text.TrimEnd(Chr(0)))
            Assert.Equal(100, CInt(grid.Rows(0).Cells(4).Value))
            ' New in the editor, unsaved, leaves FiberView's copy of the laser's cycle as it was.
            Member(editor, "tslbtnNew").PerformClick()
            Assert.Equal(100, CInt(Setting("modLaserDefs", "clsProcessCycleData", 11).clsProcessCycleStep(1).OutputData.objActual))
        Finally
            CloseFiberView()
        End Try
    End Sub

    <Fact>
    Public Sub ActiveCycleRunsStopsAndTakesAnFpcFile()
        Dim server As LaserServer = SimulatedLaserJobTests.Connect("Cased")
        Dim fpc As String = Path.Combine(Path.GetTempPath(), "fv_cycle.fpc")
        Dim laser As Object = Member(Member(Member(server.SerialConnection.GetCommsController, "MINETRODLL"), "simLaser"), "laser")
        Dim cycle As Func(Of String, Byte()) = Function(name) System.Text.Encoding.ASCII.GetBytes(name.PadRight(16, Chr(0))).Concat(New Byte() {2, 0, 0, 100, 3, 0, 0, 200}).ToArray()
        Try
            SetSetting("modAppDefs", "shoCurrentAccessLevel", CShort(3))
            laser.ProcessCycleDataDict(11) = cycle("Weld")
            ' The cycle was put on the laser behind the program's back, so the program reads it first: a load
            ' that meets the laser's new active cycle midway shows the program's copy of it.
            Start().ExecuteSingleCommunicationsTask("ReadProcessCycle,11")
            Assert.True(WaitFor(Function() CStr(HeldCycle(11).clsSaveName.objActual).StartsWith("Weld"), 5000))
            Dim cycles As New FiberView.frmProcessCycles
            cycles.Show()
            ' As a user waits for the window to show the laser's active cycle before picking another.
            Assert.True(WaitFor(Function() Not Member(cycles, "tmrDelayUpdate").Enabled AndAlso Member(cycles, "nudProcessCycleNumber").Enabled AndAlso Member(cycles, "nudProcessCycleNumber").Value = laser.ActiveProcessCycle, 10000))
            ' A pick loaded before the laser reports it is put back to the laser's cycle; the user picks again.
            Assert.True(WaitFor(Function()
                                    If Member(cycles, "nudProcessCycleNumber").Enabled AndAlso Member(cycles, "nudProcessCycleNumber").Value <> 11 Then Member(cycles, "nudProcessCycleNumber").Value = 11
                                    Return Member(cycles, "labProductNameVal").Text.TrimEnd(Chr(0)) = "Weld"
                                End Function, 20000))
            Member(cycles, "tslbtnRun").PerformClick()
            Assert.True(WaitFor(Function() CBool(server.LaserData.booProcessCycleActiveState.varActual) AndAlso laser.ProcessCycleActiveState <> 0, 5000))
            Member(cycles, "tslbtnStop").PerformClick()
            Assert.True(WaitFor(Function() laser.ProcessCycleActiveState = 0 AndAlso Not Setting("modLaserDefs", "booProcessCycleActiveState"), 5000))
            File.Delete(fpc)
            SimulatedLaserJobTests.Answering(Sub() Member(cycles, "tslbtnSaveToLocal").PerformClick(), FileDialog(fpc))
            laser.ProcessCycleDataDict(11) = cycle("Other")
            Start().ExecuteSingleCommunicationsTask("ReadProcessCycle,11")
            Assert.True(WaitFor(Function() CStr(HeldCycle(11).clsSaveName.objActual).StartsWith("Other"), 5000))
            SimulatedLaserJobTests.Answering(Sub() Member(cycles, "tslbtnOpenFromLocal").PerformClick(), FileDialog(fpc))
            PastTheUpdateDelay()
            Assert.Equal(cycle("Weld"), CType(laser.ProcessCycleDataDict(11), Byte()))
            Assert.Equal("Weld", CStr(HeldCycle(11).clsSaveName.objActual).TrimEnd(Chr(0)))
        Finally
            CloseFiberView()
            File.Delete(fpc)
        End Try
    End Sub

    <Fact>
    Public Sub DeletedLaserShapeStaysDeleted()
        Dim server As LaserServer = SimulatedLaserJobTests.Connect("Cased")
        Dim laser As Object = Member(Member(Member(server.SerialConnection.GetCommsController, "MINETRODLL"), "simLaser"), "laser")
        Try
            SetSetting("modAppDefs", "shoCurrentAccessLevel", CShort(3))
            laser.ShpDataDict(10) = System.Text.Encoding.ASCII.GetBytes("Ramp".PadRight(16, Chr(0))).Concat(New Byte() {0, 100, 0, 10, 0, 50, 0, 20}).ToArray()
            Dim editor As New FiberView.frmShapeEditor
            editor.Show()
            SimulatedLaserJobTests.Answering(Sub() Member(editor, "tslbtnOpenFromLaser").PerformClick(), AddressOf PickSlot)
            Assert.True(WaitFor(Function() CStr(server.LaserData.clsLibraryShape(10).ShapeName.varActual).StartsWith("Ramp") AndAlso Not Member(editor, "tmrLoadLibraryShape").Enabled, 10000), CStr(server.LaserData.clsLibraryShape(10).ShapeName.varActual) & " " & CStr(Member(editor, "tmrLoadLibraryShape").Enabled))
            SimulatedLaserJobTests.Answering(Sub() Member(editor, "tslbtnDeleteLaserShape").PerformClick())
            PastTheUpdateDelay()
            Assert.False(laser.ShpDataDict.ContainsKey(10))
            Assert.False(CStr(server.LaserData.clsLibraryShape(10).ShapeName.varActual).StartsWith("Ramp"))
        Finally
            CloseFiberView()
        End Try
    End Sub

End Class
