''' <summary>
''' The tab control of the view selectors and the parameter status screen. Their designers set
''' DrawMode OwnerDrawFixed and draw nothing themselves, so the tabs are drawn here, in each page's
''' ForeColor (the colour theme sets it). A page whose Enabled is False is greyed and cannot be
''' selected.
''' </summary>
Public Class MyTabControl
    Inherits TabControl

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        Dim page As TabPage = TabPages(e.Index)
        Dim textColor As Color = page.ForeColor
        e.DrawBackground()
        If Not page.Enabled Then
            textColor = SystemColors.GrayText
        ElseIf (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            textColor = e.ForeColor
        End If
        TextRenderer.DrawText(e.Graphics, page.Text, Me.Font, e.Bounds, textColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        MyBase.OnDrawItem(e)
    End Sub

    Protected Overrides Sub OnSelecting(ByVal e As TabControlCancelEventArgs)
        If e.TabPage IsNot Nothing AndAlso Not e.TabPage.Enabled Then e.Cancel = True
        MyBase.OnSelecting(e)
    End Sub

End Class
