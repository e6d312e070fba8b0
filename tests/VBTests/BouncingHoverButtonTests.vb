Imports BHBut
Imports Xunit

Public Class BouncingHoverButtonTests

    Private Shared Function NewButton(parent As Control, group As String) As BouncingHoverButton
        Dim b As New BouncingHoverButton()
        parent.Controls.Add(b)
        b.AlternativeGroup = group
        b.ButtonType = BouncingHoverButton.BouncingHoverButtonType.Alternative
        Return b
    End Function

    <Fact>
    Public Sub SelectingAnAlternativeButtonClearsOnlyItsOwnGroup()
        Dim panel As New Panel()
        Dim a = NewButton(panel, "modes")
        Dim b = NewButton(panel, "modes")
        Dim other = NewButton(panel, "shutters")
        a.Selected = True
        other.Selected = True

        ' Selecting b is expected to clear a, which shares the group "modes", but to leave other
        ' alone because it is in "shutters".
        b.Selected = True

        Assert.False(a.Selected)
        Assert.True(b.Selected)
        Assert.True(other.Selected)
        ' A button that joins "modes" afterwards should start unselected and must not take b's
        ' selection away.
        Dim late = NewButton(panel, "modes")
        Assert.True(b.Selected)
        Assert.False(late.Selected)
    End Sub

    <Fact>
    Public Sub CheckButtonsKeepTheirStateIndependently()
        Dim panel As New Panel()
        Dim a = NewButton(panel, "modes")
        Dim b = NewButton(panel, "modes")
        ' Both buttons keep the group name "modes" as Check buttons, yet both may be selected at
        ' once, so the group only ties Alternative buttons together.
        a.ButtonType = BouncingHoverButton.BouncingHoverButtonType.Check
        b.ButtonType = BouncingHoverButton.BouncingHoverButtonType.Check
        a.Selected = True
        b.Selected = True
        Assert.True(a.Selected)
        Assert.True(b.Selected)
    End Sub
End Class
