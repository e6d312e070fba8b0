' Example of the BouncingHoverButton control (004_BHBut): three Alternative buttons that act as
' one radio group, a Check button that toggles, and a Normal button; the label shows the choice.
Imports BHBut

Public Class ExampleForm
    Inherits Form

    ''' <summary>
    ''' The label sits under both button rows: the second row starts at top 70 and is 44 high, so it
    ''' ends at 114, above the label's top of 140.
    ''' </summary>
    Private ReadOnly lblChoice As New Label With {.Left = 12, .Top = 140, .Width = 360}

    Public Sub New()
        Text = "BouncingHoverButton example"
        ClientSize = New Size(384, 170)
        Dim modes() As String = {"Off", "Standby", "On"}
        ' Each button is 110 wide and they start 120 apart, so i = 0, 1, 2 gives left 12, 132 and
        ' 252, with a 10-pixel gap; the last ends at 362, inside the 384-wide client area.
        For i As Integer = 0 To modes.Length - 1
            Dim b As BouncingHoverButton = NewButton(modes(i), 12 + i * 120, 12)
            b.ButtonType = BouncingHoverButton.BouncingHoverButtonType.Alternative
            b.AlternativeGroup = "mode"
        Next
        NewButton("Shutter", 12, 70).ButtonType = BouncingHoverButton.BouncingHoverButtonType.Check
        NewButton("Reset", 132, 70)
        Controls.Add(lblChoice)
    End Sub

    Private Function NewButton(text As String, left As Integer, top As Integer) As BouncingHoverButton
        Dim b As New BouncingHoverButton With {.Text = text, .Left = left, .Top = top, .Width = 110, .Height = 44,
            .FlatStyle = BouncingHoverButton.FltStyle.BouncingHover, .DrawBorder = True}
        ' Every button made here uses this one handler, whatever its type, so the label is rebuilt
        ' after any click.
        AddHandler b.Click, AddressOf ShowChoice
        Controls.Add(b)
        Return b
    End Function

    Private Sub ShowChoice(sender As Object, e As EventArgs)
        Dim chosen As New List(Of String)
        ' The choice is read back from the buttons rather than kept separately, so the names come
        ' in the order the buttons were added; OfType skips the label.
        For Each b As BouncingHoverButton In Controls.OfType(Of BouncingHoverButton)()
            If b.Selected Then chosen.Add(b.Text)
        Next
        ' When nothing is selected the join is empty, so clicking Reset then shows "Selected:
        ' (last click: Reset)".
        lblChoice.Text = "Selected: " & String.Join(", ", chosen) & "   (last click: " & CType(sender, Button).Text & ")"
    End Sub

    <STAThread>
    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New ExampleForm())
    End Sub
End Class
