Imports Xunit

''' <summary>
''' Actions that reach outside the program on a machine with no printer and no SENSAPI: each ends
''' in a message and the program goes on.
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
        ' About > On The Web: no network here, or no browser to start; either way a message.
        seen = Answer(Press("MessageBoxForm", "OK"))
        Click(main, "msmAbout_Web")
        Assert.Single(seen)
        editor.Dispose()
        main.Dispose()
    End Sub

End Class
