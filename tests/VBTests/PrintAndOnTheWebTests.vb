Imports Xunit

''' <summary>
''' Actions that reach outside the program on a machine with no printer and no SENSAPI: each ends
''' in a message and the program goes on. A printed log holds every row on its pages.
''' </summary>
Public Class PrintAndOnTheWebTests

    <Fact>
    Public Sub PrintWithNoPrinterAndOnTheWebEndInAMessage()
        Dim main As FiberView.frmMain = MainOn("Cased")
        Dim editor As New FiberView.frmProcessCycleEditor
        ' Process Cycle Editor > Print: the print dialog's OK prints to no printer.
        Dim seen As List(Of String) = Answer(Press("Print", "OK"), Press("MessageBoxForm", "OK"))
        Click(editor, "tslbtnPrint")
        Assert.Single(seen)
        ' Logs > Print: the same.
        Dim logs As New FiberView.frmLogs
        seen = Answer(Press("Print", "OK"), Press("MessageBoxForm", "OK"))
        Click(logs, "tslbtnPrint")
        Assert.Single(seen)
        ' About > On The Web: no network here, or no browser to start; either way a message.
        seen = Answer(Press("MessageBoxForm", "OK"))
        Click(main, "msmAbout_Web")
        Assert.Single(seen)
        editor.Dispose()
        logs.Dispose()
        main.Dispose()
    End Sub

    <Fact>
    Public Sub LogPrintHoldsEveryRowOnThePage()
        ' A log of 76 entries of today (and the connection's), shown on the Logs screen.
        Connect("Cased", "PRINT")
        Run("modSubroutines", "OpenNewLaserType", False)
        Dim events As Object = Setting("modSubroutines", "EventLog").OpenRecordset("Events")
        For m As Integer = 0 To 75
            events.AddNew()
            events.Fields(Global.My.Resources.FiberViewResource.rs_modSubroutines_Date).Value = Today
            events.Fields(Global.My.Resources.FiberViewResource.rs_modSubroutines_Time).Value = (7 + m \ 60).ToString("00") & ":" & (m Mod 60).ToString("00") & ":00"
            events.Fields(Global.My.Resources.FiberViewResource.rs_modSubroutines_Event).Value = 6
            events.Update()
        Next
        events.Close()
        Dim logs As FiberView.frmLogs = Docked(New FiberView.frmLogs)
        Assert.True(WaitFor(Function() Not DirectCast(Member(logs, "tmrLoadLogAfterFormDisplays"), Windows.Forms.Timer).Enabled, 5000))
        Click(logs, "tslbtnEvent")
        Dim grid As Object = Member(logs, "flxLogDisplay")
        Assert.True(grid.Rows > 76)

        ' The log's print document printed, page by page, on the Graphics Mono prints on: libgdiplus's
        ' PostScript pages of A4 in points (72 to the inch, the resolution the print sets), which keep
        ' only what is drawn on the page, its text in brackets. Every row's time is on a page.
        Dim doc As Printing.PrintDocument = Run(logs, "PreparePrintDocument")
        Dim services As Type = doc.GetType().Assembly.GetType("System.Drawing.Printing.PrintingServicesUnix")
        Dim file As String = IO.Path.GetTempFileName()
        Dim context() As Object = {file, 595, 842, 72.0, 72.0, IntPtr.Zero}
        services.GetMethod("GdipGetPostScriptGraphicsContext", AnyMember).Invoke(Nothing, context)
        Using page As Graphics = Graphics.FromHdc(context(5))
            Dim e As Printing.PrintPageEventArgs
            Do
                e = New Printing.PrintPageEventArgs(page, New Rectangle(100, 100, 627, 969), New Rectangle(0, 0, 827, 1169), Nothing)
                doc.PrintController.OnStartPage(doc, e)
                Run(doc, "OnPrintPage", e)
                services.GetMethod("GdipGetPostScriptSavePage", AnyMember).Invoke(Nothing, {context(5)})
            Loop While e.HasMorePages
        End Using
        Dim printed As String = String.Concat(Text.RegularExpressions.Regex.Matches(IO.File.ReadAllText(file), "\(((?:\\.|[^\\)])*)\)").Cast(Of Text.RegularExpressions.Match).Select(Function(t) t.Groups(1).Value))
        For r As Integer = 1 To grid.Rows - 1
            Assert.Contains(grid.TextMatrix(r, 1), printed)
        Next
        IO.File.Delete(file)
        logs.Parent.Parent.Dispose()
    End Sub

End Class
