Imports System.Drawing.Printing

''' <summary>
''' Prints a list view as a fixed-pitch text report: the chosen columns of each row are cut to
''' their data width and padded to their print width, one report line a row, under a title,
''' subtitle, print date and column heading line, with the page number at the foot of each page.
''' </summary>
Public Class clsPrintReportString

    Public Enum PrintPreview
        Print
        Preview
    End Enum

    Public Enum Align
        Left
        Right
    End Enum

    ''' <summary>
    ''' The least number of characters that a line holds across the page; longer lines make the
    ''' font smaller still.
    ''' </summary>
    Public Enum CharsPerLine
        CPL80 = 80
    End Enum

    ''' <summary>
    ''' Extra margin in hundredths of an inch, added to the page's own margin.
    ''' </summary>
    Public Enum MarginExtender
        None = 0
        OneQuarterInch = 25
        OneHalfInch = 50
    End Enum

    Public Enum PrintOrientation
        Portrait
        Landscape
    End Enum

    ''' <summary>
    ''' One printed column: the list view column (0 is the item text), how many of its characters
    ''' are printed, their alignment and the width the column takes on the line.
    ''' </summary>
    Public Class PrintStructureListView
        Public Column As Integer
        Public NumberDataColumnChars As Integer
        Public Alignment As Align
        Public PrintColumnWidth As Integer
    End Class

    Public Class PrintListViewCollection
        Inherits List(Of PrintStructureListView)
    End Class

    Public Class PrintOptions
        Public CharsPerLine As CharsPerLine = clsPrintReportString.CharsPerLine.CPL80
        Public ColHdr1 As String = ""
        Public Portrait As PrintOrientation = PrintOrientation.Portrait
        Public Title As String = ""
        Public SubTitle As String = ""
        Public PrintOrPreview As PrintPreview = PrintPreview.Print
        Public Boxed As Boolean
        Public LeftMarginExtender As MarginExtender
        Public RightMarginExtender As MarginExtender
        Public TopMarginExtender As MarginExtender
        Public BottomMarginExtender As MarginExtender
    End Class

    Public Class CPrintGrid

        Private strReportLines() As String
        Private Options As PrintOptions
        Private intNextLine As Integer
        Private intPageNumber As Integer

        ''' <summary>
        ''' Builds one report line a list view row from the given columns and prints or previews
        ''' the report as Options.PrintOrPreview asks.
        ''' </summary>
        Public Sub PrintGrid(ByVal lvList As ListView, ByVal Columns As PrintListViewCollection, ByVal PrintOpts As PrintOptions)
            Options = PrintOpts
            strReportLines = BuildReportLines(lvList, Columns)
            If strReportLines.Length = 0 Then
                MessageBox.Show(My.Resources.FiberViewResource.rs_clsPrintReportString_No_lines_to_print_in_report_string_, Options.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim docReport As New PrintDocument
            docReport.DocumentName = Options.Title
            clsPrintController.UseFor(docReport)
            docReport.DefaultPageSettings.Landscape = (Options.Portrait = PrintOrientation.Landscape)
            AddHandler docReport.BeginPrint, AddressOf ReportBeginPrint
            AddHandler docReport.PrintPage, AddressOf ReportPrintPage

            If Options.PrintOrPreview = PrintPreview.Preview Then
                Using dlgPreview As New PrintPreviewDialog
                    dlgPreview.Document = docReport
                    dlgPreview.ShowDialog()
                End Using
            Else
                Using dlgPrint As New PrintDialog
                    dlgPrint.Document = docReport
                    Try
                        If dlgPrint.ShowDialog() = DialogResult.OK Then docReport.Print()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End Using
            End If
        End Sub

        Friend Shared Function BuildReportLines(ByVal lvList As ListView, ByVal Columns As PrintListViewCollection) As String()
            Dim lstLines As New List(Of String)
            For Each lviRow As ListViewItem In lvList.Items
                Dim strLine As String = ""
                For Each colPrint As PrintStructureListView In Columns
                    Dim strCell As String = ""
                    If colPrint.Column < lviRow.SubItems.Count Then strCell = lviRow.SubItems(colPrint.Column).Text
                    If strCell.Length > colPrint.NumberDataColumnChars Then strCell = strCell.Substring(0, colPrint.NumberDataColumnChars)
                    If colPrint.Alignment = Align.Right Then
                        strLine &= strCell.PadLeft(colPrint.NumberDataColumnChars).PadRight(colPrint.PrintColumnWidth)
                    Else
                        strLine &= strCell.PadRight(colPrint.PrintColumnWidth)
                    End If
                Next
                lstLines.Add(strLine.TrimEnd())
            Next
            Return lstLines.ToArray()
        End Function

        Private Sub ReportBeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
            ' A preview prints the document once to show it, so each run starts again at line 0.
            intNextLine = 0
            intPageNumber = 0
        End Sub

        Private Sub ReportPrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim recPage As New Rectangle(e.MarginBounds.Left + Options.LeftMarginExtender, _
                                         e.MarginBounds.Top + Options.TopMarginExtender, _
                                         e.MarginBounds.Width - Options.LeftMarginExtender - Options.RightMarginExtender, _
                                         e.MarginBounds.Height - Options.TopMarginExtender - Options.BottomMarginExtender)

            ' Courier characters are 0.6 em wide; the font is sized so the longest line fits.
            Dim intChars As Integer = Math.Max(CInt(Options.CharsPerLine), Options.ColHdr1.TrimEnd().Length)
            For Each strLine As String In strReportLines
                intChars = Math.Max(intChars, strLine.Length)
            Next
            Dim sinPoints As Single = CSng(recPage.Width / intChars / 0.6 * 0.72)

            Using fntReport As New Font("Courier New", sinPoints), fntTitle As New Font("Courier New", sinPoints * 1.5F, FontStyle.Bold)
                Dim sinLineHeight As Single = fntReport.GetHeight(e.Graphics)
                Dim sinY As Single = recPage.Top
                intPageNumber += 1

                If intPageNumber = 1 Then
                    e.Graphics.DrawString(Options.Title, fntTitle, Brushes.Black, recPage.Left, sinY)
                    sinY += fntTitle.GetHeight(e.Graphics)
                    e.Graphics.DrawString(Options.SubTitle, fntReport, Brushes.Black, recPage.Left, sinY)
                    sinY += sinLineHeight
                    e.Graphics.DrawString(My.Resources.FiberViewResource.rs_clsPrintReportString_Printed_on__ & " " & Now.ToString("F"), fntReport, Brushes.Black, recPage.Left, sinY)
                    sinY += sinLineHeight * 2
                End If

                Dim sinBoxTop As Single = sinY
                e.Graphics.DrawString(Options.ColHdr1, fntReport, Brushes.Black, recPage.Left, sinY)
                sinY += sinLineHeight
                e.Graphics.DrawLine(Pens.Black, recPage.Left, sinY, recPage.Right, sinY)

                ' The last line of the page is kept for the page number.
                Dim sinBodyBottom As Single = recPage.Bottom - sinLineHeight * 2
                Do While intNextLine < strReportLines.Length AndAlso sinY + sinLineHeight <= sinBodyBottom
                    e.Graphics.DrawString(strReportLines(intNextLine), fntReport, Brushes.Black, recPage.Left, sinY)
                    sinY += sinLineHeight
                    intNextLine += 1
                Loop

                If Options.Boxed Then
                    e.Graphics.DrawRectangle(Pens.Black, recPage.Left - 4, sinBoxTop - 4, recPage.Width + 8, sinY - sinBoxTop + 8)
                End If
                e.Graphics.DrawString(My.Resources.FiberViewResource.rs_clsPrintReportString_Page__ & " " & intPageNumber.ToString, fntReport, Brushes.Black, recPage.Left, recPage.Bottom - sinLineHeight)
            End Using

            e.HasMorePages = intNextLine < strReportLines.Length
        End Sub

    End Class

End Class
