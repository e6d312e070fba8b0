' Stands in for AxMSHierarchicalFlexGridLib.AxMSHFlexGrid, the hierarchical FlexGrid ActiveX
' control that frmLogs shows the logs in, which cannot run here: a grid of text cells on a
' WinForms DataGridView, addressed as the FlexGrid is, by row and column numbers that count the
' fixed (header) rows and columns too. Widths are in twips, alignments are FlexGrid's numbers
' and Sort sorts the selected rows on the current column with FlexGrid's sort codes.

Imports System.ComponentModel

Public Class AxMSHFlexGrid
    Inherits UserControl
    Implements ISupportInitialize

    Private WithEvents grid As New DataGridView()
    Private fixedRowCount As Integer = 1
    Private fixedColCount As Integer = 1
    Private currentRow As Integer
    Private currentCol As Integer
    Private selRow As Integer
    Private shadedRows As Integer
    Private ReadOnly mergedCols As New Dictionary(Of Integer, Boolean)

    Public Sub New()
        grid.Dock = DockStyle.Fill
        grid.ReadOnly = True
        grid.AllowUserToAddRows = False
        grid.AllowUserToDeleteRows = False
        grid.AllowUserToResizeRows = False
        grid.RowHeadersVisible = False
        grid.ColumnHeadersVisible = False
        grid.SelectionMode = DataGridViewSelectionMode.CellSelect
        grid.BackgroundColor = SystemColors.Window
        Controls.Add(grid)
        Cols = 2
        Rows = 2
    End Sub

    ''' <summary>Kept for the designer; the grid has no ActiveX state to restore.</summary>
    Public Property OcxState As AxHost.State

    ''' <summary>The program binds no data source; the grid is filled through TextMatrix.</summary>
    Public Property DataSource As Object

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Public Property Rows As Integer
        Get
            Return grid.RowCount
        End Get
        Set(value As Integer)
            grid.RowCount = value
            If currentRow >= value Then currentRow = Math.Max(0, value - 1)
            If selRow >= value Then selRow = currentRow
            ShowFixedRows()
        End Set
    End Property

    Public Property Cols As Integer
        Get
            Return grid.ColumnCount
        End Get
        Set(value As Integer)
            grid.ColumnCount = value
            For Each column As DataGridViewColumn In grid.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            If currentCol >= value Then currentCol = Math.Max(0, value - 1)
            ShowFixedCols()
        End Set
    End Property

    Public Property FixedRows As Integer
        Get
            Return fixedRowCount
        End Get
        Set(value As Integer)
            fixedRowCount = value
            ShowFixedRows()
        End Set
    End Property

    Public Property FixedCols As Integer
        Get
            Return fixedColCount
        End Get
        Set(value As Integer)
            fixedColCount = value
            ShowFixedCols()
        End Set
    End Property

    ' Fixed rows and columns stay in view and are shaded like headers. Rows added later come in
    ' unfixed, so only the rows fixed before or now are visited.
    Private Sub ShowFixedRows()
        Dim count As Integer = Math.Min(grid.RowCount, Math.Max(fixedRowCount, shadedRows))
        For i As Integer = count - 1 To 0 Step -1
            Dim fixedRow As Boolean = i < fixedRowCount
            grid.Rows(i).Frozen = fixedRow
            grid.Rows(i).DefaultCellStyle.BackColor = If(fixedRow, SystemColors.Control, Color.Empty)
        Next
        shadedRows = Math.Min(grid.RowCount, fixedRowCount)
    End Sub

    Private Sub ShowFixedCols()
        For i As Integer = 0 To grid.ColumnCount - 1
            Dim fixedCol As Boolean = i < fixedColCount
            grid.Columns(i).Frozen = fixedCol
            grid.Columns(i).DefaultCellStyle.BackColor = If(fixedCol, SystemColors.Control, Color.Empty)
        Next
    End Sub

    Public Property TextMatrix(ByVal Row As Integer, ByVal Col As Integer) As String
        Get
            Dim value As Object = grid.Rows(Row).Cells(Col).Value
            Return If(value Is Nothing, "", CStr(value))
        End Get
        Set(value As String)
            grid.Rows(Row).Cells(Col).Value = value
        End Set
    End Property

    ''' <summary>Empties every cell; the rows and columns stay.</summary>
    Public Sub Clear()
        For Each gridRow As DataGridViewRow In grid.Rows
            For Each cell As DataGridViewCell In gridRow.Cells
                cell.Value = Nothing
            Next
        Next
    End Sub

    ''' <summary>The current row. Setting it makes it the whole row selection (RowSel) too.</summary>
    Public Property Row As Integer
        Get
            Return currentRow
        End Get
        Set(value As Integer)
            currentRow = value
            selRow = value
        End Set
    End Property

    ''' <summary>The other end of the selected rows, from Row; Sort works on these rows.</summary>
    Public Property RowSel As Integer
        Get
            Return selRow
        End Get
        Set(value As Integer)
            selRow = value
        End Set
    End Property

    Public Property Col As Integer
        Get
            Return currentCol
        End Get
        Set(value As Integer)
            currentCol = value
        End Set
    End Property

    ''' <summary>
    ''' The first non-fixed row in view; setting it scrolls that row into view. Mono's grid keeps a
    ''' first displayed row without scrolling to it, so a cell of the row is made current first,
    ''' which scrolls there too.
    ''' </summary>
    Public Property TopRow As Integer
        Get
            Dim first As Integer = grid.FirstDisplayedScrollingRowIndex
            Return Math.Max(first, fixedRowCount)
        End Get
        Set(value As Integer)
            If value >= fixedRowCount AndAlso value < grid.RowCount Then
                grid.CurrentCell = grid.Rows(value).Cells(grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index)
                grid.FirstDisplayedScrollingRowIndex = value
            End If
        End Set
    End Property

    ''' <summary>Column width in twips; 0 hides the column.</summary>
    Public Property ColWidth(ByVal Index As Integer) As Integer
        Get
            Dim column As DataGridViewColumn = grid.Columns(Index)
            Return If(column.Visible, column.Width * 1440 \ DpiX(), 0)
        End Get
        Set(value As Integer)
            Dim column As DataGridViewColumn = grid.Columns(Index)
            column.Visible = value > 0
            If value > 0 Then column.Width = Math.Max(column.MinimumWidth, value * DpiX() \ 1440)
        End Set
    End Property

    Private Function DpiX() As Integer
        Using g As Graphics = CreateGraphics()
            Return CInt(g.DpiX)
        End Using
    End Function

    ''' <summary>The alignment of a column's cells, as a FlexGrid alignment number.</summary>
    Public Property ColAlignment(ByVal Index As Integer) As Short
        Get
            Return ToFlexAlignment(grid.Columns(Index).DefaultCellStyle.Alignment)
        End Get
        Set(value As Short)
            grid.Columns(Index).DefaultCellStyle.Alignment = ToGridAlignment(value)
        End Set
    End Property

    ''' <summary>The alignment of the current cell (Row, Col), as a FlexGrid alignment number.</summary>
    Public Property CellAlignment As Short
        Get
            Return ToFlexAlignment(grid.Rows(currentRow).Cells(currentCol).Style.Alignment)
        End Get
        Set(value As Short)
            grid.Rows(currentRow).Cells(currentCol).Style.Alignment = ToGridAlignment(value)
        End Set
    End Property

    ' FlexGrid numbers its alignments 0-8 left/centre/right by top/centre/bottom, and 9 general.
    Private Shared ReadOnly alignments() As DataGridViewContentAlignment = {
        DataGridViewContentAlignment.TopLeft, DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.BottomLeft,
        DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.BottomCenter,
        DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.BottomRight}

    Private Shared Function ToGridAlignment(value As Short) As DataGridViewContentAlignment
        If value >= 0 AndAlso value < alignments.Length Then Return alignments(value)
        Return DataGridViewContentAlignment.NotSet
    End Function

    Private Shared Function ToFlexAlignment(value As DataGridViewContentAlignment) As Short
        Dim index As Integer = Array.IndexOf(alignments, value)
        Return CShort(If(index < 0, 9, index))
    End Function

    ''' <summary>
    ''' Marks a column whose equal neighbouring cells may merge. The FlexGrid merges only when its
    ''' MergeCells setting allows it, and the program leaves that at never, so nothing merges.
    ''' </summary>
    Public Property MergeCol(ByVal Index As Integer) As Boolean
        Get
            Dim merged As Boolean
            Return mergedCols.TryGetValue(Index, merged) AndAlso merged
        End Get
        Set(value As Boolean)
            mergedCols(Index) = value
        End Set
    End Property

    Public Property WordWrap As Boolean
        Get
            Return grid.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        End Get
        Set(value As Boolean)
            grid.DefaultCellStyle.WrapMode = If(value, DataGridViewTriState.True, DataGridViewTriState.False)
        End Set
    End Property

    ''' <summary>
    ''' Sorts the rows from Row to RowSel on the text of column Col: 1/2 general ascending or
    ''' descending (as numbers when both are numbers), 3/4 numeric, 5/6 text ignoring case,
    ''' 7/8 text with case.
    ''' </summary>
    Public WriteOnly Property Sort As Short
        Set(value As Short)
            If value < 1 OrElse value > 8 Then Exit Property
            Dim first As Integer = Math.Min(currentRow, selRow)
            Dim last As Integer = Math.Max(currentRow, selRow)
            If last >= grid.RowCount OrElse first >= last Then Exit Property
            Dim cols As Integer = grid.ColumnCount
            Dim block As New List(Of Object())
            For r As Integer = first To last
                Dim cells(cols - 1) As Object
                For c As Integer = 0 To cols - 1
                    cells(c) = grid.Rows(r).Cells(c).Value
                Next
                block.Add(cells)
            Next
            Dim key As Integer = currentCol
            Dim descending As Boolean = (value Mod 2 = 0)
            Dim ordered = block.Select(Function(cells, i) New With {cells, i}).ToList()
            ordered.Sort(Function(a, b)
                             Dim result As Integer = CompareCells(TextOf(a.cells(key)), TextOf(b.cells(key)), value)
                             If descending Then result = -result
                             Return If(result <> 0, result, a.i.CompareTo(b.i))
                         End Function)
            For r As Integer = 0 To ordered.Count - 1
                For c As Integer = 0 To cols - 1
                    grid.Rows(first + r).Cells(c).Value = ordered(r).cells(c)
                Next
            Next
        End Set
    End Property

    Private Shared Function TextOf(value As Object) As String
        Return If(value Is Nothing, "", CStr(value))
    End Function

    Private Shared Function CompareCells(a As String, b As String, sortCode As Short) As Integer
        Dim x, y As Double
        Select Case sortCode
            Case 1, 2
                If Double.TryParse(a, x) AndAlso Double.TryParse(b, y) Then Return x.CompareTo(y)
                Return String.Compare(a, b, StringComparison.CurrentCultureIgnoreCase)
            Case 3, 4
                Double.TryParse(a, x)
                Double.TryParse(b, y)
                Return x.CompareTo(y)
            Case 5, 6
                Return String.Compare(a, b, StringComparison.CurrentCultureIgnoreCase)
            Case Else
                Return String.Compare(a, b, StringComparison.CurrentCulture)
        End Select
    End Function

End Class
