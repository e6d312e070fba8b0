Imports LaserRemoting

Public Class frmSimulationSelection
    Dim Valdano_LaserList() As String = {"Rack", "Cabinet", "QUBE2", "VHP QUBE2", "Cased", "200WAC", "JK50FL", "JK100FL", _
                                        "JK200FL", "JK400FL", "JK1000FL"}
    Dim NB_LaserList() As String = {"Rack", "Cabinet", "QUBE2", "VHP QUBE2", "Cased", "200WAC", "50FL", "100FL", _
                                        "200FL", "400FL", "1000FL"}


    Private Sub frmSimulationSelection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' index is never changed, so every item is added with image 0 of the list view's image
        ' list.
        Dim index As Integer = 0
        For Each item As String In Valdano_LaserList
            Me.lstViewSimLaser.Items.Add(item, index)
        Next
    End Sub

    ''' <summary>
    ''' Any selection change, including one that clears the selection, sets OK, which closes the
    ''' form when shown modally; the caller reads the chosen entry from lstViewSimLaser.
    ''' </summary>
    Private Sub lstViewSimLaser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstViewSimLaser.SelectedIndexChanged
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
