Imports System.Globalization

Partial Public Class frmAdvancedDiagnostics

    ''' <summary>
    ''' The thermistor conversion table in the application folder: one "raw value,degrees C" pair a
    ''' line.
    ''' </summary>
    Private Const cConversionTableFile As String = "\ThermistorConversionTable.csv"

    ''' <summary>
    ''' The value the analogue log writes when a raw reading cannot be converted (see its header).
    ''' </summary>
    Private Const cConversionError As Double = 9999

    ''' <summary>
    ''' The conversion table as a (rows, 2) array of raw value and degrees C, sorted by raw value.
    ''' Lines that are not two numbers are skipped; no file gives an empty table.
    ''' </summary>
    Private Function GetConversionTable() As System.Array
        Dim lstRows As New List(Of Double())
        Try
            For Each strLine As String In IO.File.ReadAllLines(strApplicationFileFolder & cConversionTableFile)
                Dim strFields() As String = strLine.Split(","c)
                Dim douRaw, douDegrees As Double
                If strFields.Length >= 2 AndAlso Double.TryParse(strFields(0), NumberStyles.Float, CultureInfo.InvariantCulture, douRaw) _
                    AndAlso Double.TryParse(strFields(1), NumberStyles.Float, CultureInfo.InvariantCulture, douDegrees) Then
                    lstRows.Add(New Double() {douRaw, douDegrees})
                End If
            Next
        Catch ex As Exception
        End Try

        lstRows.Sort(Function(rowA, rowB) rowA(0).CompareTo(rowB(0)))
        Dim douTable(lstRows.Count - 1, 1) As Double
        For intRow As Integer = 0 To lstRows.Count - 1
            douTable(intRow, 0) = lstRows(intRow)(0)
            douTable(intRow, 1) = lstRows(intRow)(1)
        Next
        Return douTable
    End Function

    ''' <summary>
    ''' Degrees C for a raw thermistor reading, interpolated between the two table rows around it;
    ''' 9999 when the reading lies outside the table.
    ''' </summary>
    Private Function CalcDisplayTemp(ByVal douRawValue As Double) As Double
        If dataTableArray Is Nothing Then Return cConversionError
        Dim douTable(,) As Double = CType(dataTableArray, Double(,))
        For intRow As Integer = 0 To douTable.GetUpperBound(0)
            If douTable(intRow, 0) = douRawValue Then Return douTable(intRow, 1)
            If intRow > 0 AndAlso douTable(intRow, 0) > douRawValue Then
                If douTable(intRow - 1, 0) > douRawValue Then Exit For
                Return douTable(intRow - 1, 1) + (douRawValue - douTable(intRow - 1, 0)) * _
                       (douTable(intRow, 1) - douTable(intRow - 1, 1)) / (douTable(intRow, 0) - douTable(intRow - 1, 0))
            End If
        Next
        Return cConversionError
    End Function

End Class
