Imports Xunit

''' <summary>
''' The Advanced display's live status panel (frmStatusViewAdvanced): its big power figure is drawn
''' in a font whose digits stand at their size.
''' </summary>
Public Class PowerFigureTests

    <Fact>
    Public Sub PowerFigureDrawsItsDigits()
        Connect("200WAC")
        ' The font file that the build puts beside the program, put beside the copy the tests load.
        Dim font As String = IO.Path.Combine(Setting("My.MyProject", "Application").Info.DirectoryPath, "arialn.ttf")
        If Not IO.File.Exists(font) Then IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "arialn.ttf"), font)
        Dim status As New FiberView.frmStatusViewAdvanced
        Try
            status.Show()
            Dim figure As Label = Member(status, "lblPowerDisplay")
            Using page As New Bitmap(300, 150), paper As Graphics = Graphics.FromImage(page)
                paper.Clear(Color.White)
                paper.DrawString("88", figure.Font, Brushes.Black, 0, 0)
                ' The rows that ink reaches: a 60 pt digit is some 60 px high, a missing glyph's box a few.
                Dim inked As Integer = Enumerable.Range(0, page.Height).Count(Function(y) Enumerable.Range(0, page.Width).Any(Function(x) page.GetPixel(x, y).R < 128))
                Assert.True(inked > 40, inked.ToString())
            End Using
        Finally
            status.Close()
        End Try
    End Sub
End Class
