Imports System.Drawing.Printing

''' <summary>
''' Prints the visible columns and rows of a DataGridView as a table: title and subtitle at the top
''' of the first page, the column headings at the top of every page, column widths in proportion to
''' the grid's own, and the page number at the foot.
''' </summary>
Public Class clsPrintDataGridView

    Private dgvGrid As DataGridView
    Private strTitle As String
    Private strSubTitle As String
    Private intNextRow As Integer
    Private intPageNumber As Integer

    Public Shared Sub Print(ByVal dgvToPrint As DataGridView, ByVal strPrintTitle As String, ByVal strPrintSubTitle As String)
        Dim clsPrint As New clsPrintDataGridView
        clsPrint.dgvGrid = dgvToPrint
        clsPrint.strTitle = strPrintTitle
        clsPrint.strSubTitle = strPrintSubTitle

        Dim docGrid As New PrintDocument
        docGrid.DocumentName = strPrintSubTitle
        ' UseFor has to run before Print is called, because it only takes effect by replacing the
        ' document's print controller, and only under Mono.
        clsPrintController.UseFor(docGrid)
        AddHandler docGrid.BeginPrint, AddressOf clsPrint.GridBeginPrint
        AddHandler docGrid.PrintPage, AddressOf clsPrint.GridPrintPage
        Using dlgPrint As New PrintDialog
            dlgPrint.Document = docGrid
            Try
                If dlgPrint.ShowDialog() = DialogResult.OK Then docGrid.Print()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' A print run starts at grid row 0 and page 1, so printing the same document again does not
    ''' carry on from where the last run stopped.
    ''' </summary>
    Private Sub GridBeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
        intNextRow = 0
        intPageNumber = 0
    End Sub

    Private Sub GridPrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim recPage As Rectangle = e.MarginBounds
        Dim lstColumns As New List(Of DataGridViewColumn)
        ' Only visible columns are counted, and their widths are summed so that each printed
        ' column can take its share of the page width.
        Dim intGridWidth As Integer = 0
        For Each dgcColumn As DataGridViewColumn In dgvGrid.Columns
            If dgcColumn.Visible Then
                lstColumns.Add(dgcColumn)
                intGridWidth += dgcColumn.Width
            End If
        Next
        ' With no visible column, or only zero-width columns, the page is left blank and
        ' HasMorePages is never set, so the job ends after this page.
        If intGridWidth = 0 Then Exit Sub

        Using fntCell As New Font(dgvGrid.Font.FontFamily, 9), fntHeader As New Font(dgvGrid.Font.FontFamily, 9, FontStyle.Bold), fntTitle As New Font(dgvGrid.Font.FontFamily, 14, FontStyle.Bold)
            ' Each row is one line of cell text plus 4 units, and the text is drawn 2 units in
            ' from the cell's top and left edges.
            Dim sinRowHeight As Single = fntCell.GetHeight(e.Graphics) + 4
            Dim sinY As Single = recPage.Top
            Dim sfCell As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
            intPageNumber += 1

            If intPageNumber = 1 Then
                e.Graphics.DrawString(strTitle, fntTitle, Brushes.Black, recPage.Left, sinY)
                sinY += fntTitle.GetHeight(e.Graphics)
                e.Graphics.DrawString(strSubTitle, fntHeader, Brushes.Black, recPage.Left, sinY)
                ' After the subtitle a gap of two row heights is left before the heading row.
                sinY += sinRowHeight * 2
            End If

            ' Heading row, then as many grid rows as the page holds above the page number line.
            Dim intRow As Integer = -1
            ' On each page the first pass draws the heading row (intRow is -1), and each later
            ' pass draws the grid row that intNextRow points at. The loop goes on while a
            ' printable row is left and there is room for it plus one spare row height above the
            ' bottom margin.
            Do
                Dim sinX As Single = recPage.Left
                For Each dgcColumn As DataGridViewColumn In lstColumns
                    ' Each column's share of the page width follows its grid width, e.g. widths
                    ' 100 and 300 on a 700-unit page print as 175 and 525.
                    Dim sinWidth As Single = CSng(recPage.Width * dgcColumn.Width / intGridWidth)
                    Dim recCell As New RectangleF(sinX, sinY, sinWidth, sinRowHeight)
                    Dim strText As String
                    If intRow = -1 Then
                        strText = dgcColumn.HeaderText
                    Else
                        ' Convert.ToString turns a Nothing value into an empty string, so an empty
                        ' cell prints as a blank box.
                        strText = Convert.ToString(dgvGrid.Rows(intRow).Cells(dgcColumn.Index).FormattedValue)
                    End If
                    e.Graphics.DrawRectangle(Pens.Black, recCell.X, recCell.Y, recCell.Width, recCell.Height)
                    e.Graphics.DrawString(strText, If(intRow = -1, fntHeader, fntCell), Brushes.Black, New RectangleF(recCell.X + 2, recCell.Y + 2, recCell.Width - 4, recCell.Height - 2), sfCell)
                    sinX += sinWidth
                Next
                sinY += sinRowHeight
                ' intNextRow moves past the row just drawn, but the heading row does not move it.
                If intRow <> -1 Then intNextRow += 1
                intRow = NextPrintableRow(intNextRow)
                If intRow <> -1 Then intNextRow = intRow
            Loop While intRow <> -1 AndAlso sinY + sinRowHeight <= recPage.Bottom - sinRowHeight

            e.Graphics.DrawString(My.Resources.FiberViewResource.rs_clsPrintDataGridView_Page_ & " " & intPageNumber.ToString, fntCell, Brushes.Black, recPage.Left, recPage.Bottom - fntCell.GetHeight(e.Graphics))
            ' More pages are asked for only while a printable row is still left. The next page
            ' starts again with the heading row.
            e.HasMorePages = NextPrintableRow(intNextRow) <> -1
        End Using
    End Sub

    ''' <summary>
    ''' The first row from intFrom on that is shown and is not the grid's new-row line; -1 when none.
    ''' </summary>
    Private Function NextPrintableRow(ByVal intFrom As Integer) As Integer
        ' Hidden rows and the grid's new-row line are skipped, so a grid that lets the user add
        ' rows does not print an empty last row.
        For intRow As Integer = intFrom To dgvGrid.Rows.Count - 1
            If dgvGrid.Rows(intRow).Visible AndAlso Not dgvGrid.Rows(intRow).IsNewRow Then Return intRow
        Next
        Return -1
    End Function

End Class
