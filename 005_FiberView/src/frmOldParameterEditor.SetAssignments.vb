Partial Public Class frmOldParameterEditor

    ''' <summary>
    ''' The laser server's set number for each local parameter set number (0 to 50). The laser keeps
    ''' set n in its slot n, as the other editors assume, so each set maps to itself.
    ''' </summary>
    Private ReadOnly arySetAssignments() As Byte = Enumerable.Range(0, 51).Select(Function(intSet) CByte(intSet)).ToArray()

End Class
