''' <summary>
''' The print controller of the program's print routines under Mono. Mono prints through libgdiplus
''' on a PostScript page measured in points: lines and boxes are turned from the page unit
''' (hundredths of an inch) into points, but text is placed as if a unit were a point and sized in
''' screen pixels, and text in a layout rectangle is clipped against the turned rectangle, so none
''' of it shows. At a printer resolution of 72 dots an inch a pixel is a point for both, and a scale
''' of 0.72 gives back the hundredths of an inch the routines measure in, as on Windows.
''' </summary>
Friend Class clsPrintController
    Inherits Printing.StandardPrintController

    ''' <summary>
    ''' Under Mono, docPrint prints through this controller; elsewhere it keeps its own.
    ''' </summary>
    Friend Shared Sub UseFor(ByVal docPrint As Printing.PrintDocument)
        If Type.GetType("Mono.Runtime") IsNot Nothing Then docPrint.PrintController = New clsPrintController
    End Sub

    Public Overrides Sub OnStartPrint(ByVal document As Printing.PrintDocument, ByVal e As Printing.PrintEventArgs)
        document.DefaultPageSettings.PrinterResolution = New Printing.PrinterResolution With {.Kind = Printing.PrinterResolutionKind.Custom, .X = 72, .Y = 72}
        MyBase.OnStartPrint(document, e)
    End Sub

    Public Overrides Function OnStartPage(ByVal document As Printing.PrintDocument, ByVal e As Printing.PrintPageEventArgs) As Graphics
        Dim grfPage As Graphics = MyBase.OnStartPage(document, e)
        grfPage.PageUnit = GraphicsUnit.Pixel
        grfPage.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
        Return grfPage
    End Function

End Class
