Imports System.Reflection
Imports PRIRIVIK
Imports Xunit

''' <summary>
''' The shape editor on the simulated laser: a drawn pulse, zoomed, saved to a laser slot not read
''' before, and saved to and opened from a .fps file.
''' </summary>
Public Class ShapeEditorTests

    <Fact>
    Public Sub DrawnShapeZoomsSavesToTheLaserAndRoundTripsThroughAFile()
        Dim main As FiberView.frmMain = MainOn("Cased")
        Dim server As LaserServer = FiberView.frmStart.LaserServerConnection
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "fv-shape-" & Guid.NewGuid().ToString("N") & ".fps")
        Dim slot As Integer = 46
        Dim drawn As New List(Of String)
        Dim reopened As New List(Of String)
        ' Duration and power of each point of the editor's drawing.
        Dim points As Func(Of FiberView.frmShapeEditor, List(Of String)) =
            Function(f) CType(Member(f, "colDataPoints"), Collection).Cast(Of Object).Select(Function(p) CSng(p.Duration).ToString("0.#") & "/" & CSng(p.Power).ToString("0.#")).ToList()
        Dim editor As New FiberView.frmShapeEditor
        Dim seen As List(Of String) = Answer(
            Act(Of FiberView.frmShapeEditor)(Sub(f)
                                                 Click(f, "mslEdit_Insert_Pulse")
                                                 Dim canvas As PictureBox = Member(f, "picCanvas")
                                                 GetType(FiberView.frmShapeEditor).GetMethod("picCanvas_MouseDown", AnyMember).Invoke(f, {canvas, New MouseEventArgs(MouseButtons.Left, 1, 150, canvas.Height \ 2, 0)})
                                                 Click(f, "mslView_ZoomXMinus")
                                                 drawn.AddRange(points(f))
                                                 Member(f, "txtProductIDVal").Text = "PulseA"
                                                 Click(f, "mslFile_Save_ToLaser")
                                             End Sub),
            Act(Of FiberView.dlgSelectUserShape)(Sub(d)
                                                     Member(d, "cboUserShape").SelectedIndex = slot - 10
                                                     Click(d, "OK_Button")
                                                 End Sub),
            Act(Of FiberView.frmShapeEditor)(Sub(f) Click(f, "mslFile_Save_ToLocal")),
            FileDialog(file, "Save"),
            Act(Of FiberView.frmShapeEditor)(Sub(f)
                                                 Click(f, "mslFile_New")
                                                 Click(f, "mslFile_Open_FromLocal")
                                             End Sub),
            FileDialog(file, "Open"),
            Act(Of FiberView.frmShapeEditor)(Sub(f)
                                                 reopened.AddRange(points(f))
                                                 reopened.Add(Member(f, "txtProductIDVal").Text)
                                                 f.Close()
                                             End Sub))
        editor.ShowDialog()
        Assert.Empty(seen)
        ' The pulse: start 0/0, its top corners, its end; zooming out kept every point.
        Assert.Equal(4, drawn.Count)
        Assert.Equal("0/0", drawn(0))
        Assert.Equal(drawn.Concat({"PulseA"}), reopened)
        ' What the laser reports back for the slot: the name and the pulse's two segments (up, then
        ' along its top; power in tenths of a percent).
        Dim shape As Object = server.SerialConnection.GetCommsController.LaserStatus.LibraryShape(slot)
        Assert.True(WaitFor(Function() CStr(shape.ShapeName.varValue).TrimEnd(" "c, ChrW(0)) = "PulseA", 5000))
        Assert.Equal(2, CInt(shape.NumberOfSegments.varValue))
        Assert.Equal(drawn(1).Split("/"c)(1), (CSng(shape.LibraryShapeSegment(1).SegmentEndPoint.varValue) / 10).ToString("0.#"))
        IO.File.Delete(file)
        main.Dispose()
    End Sub

End Class
