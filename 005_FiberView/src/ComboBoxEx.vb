' Combo box that can show chosen entries as unavailable. When an item's text is in the disabled
' list, it draws a light gray "not in use" resource string in place of that item; other items are
' drawn normally. Owner drawing is switched on in the constructor, except when byLaserStyle is 129
' or 130, where default drawing is kept and the disabled list has no visible effect.
Imports System.Drawing.Design
Imports System.ComponentModel
Imports System.ComponentModel.Design
Public Class ComboBoxEx
    Inherits ComboBox

    Public Sub New()
        ' The style is read only once, at construction, so a later change to byLaserStyle does not
        ' switch an existing control's draw mode.
        If clsLaserSpec.byLaserStyle = 129 Or clsLaserSpec.byLaserStyle = 130 Then
            Me.DrawMode = Windows.Forms.DrawMode.Normal
        Else
            Me.DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed
        End If
    End Sub

    Private _DisabledItems As List(Of String) = New List(Of String)
    Private Function IsItemDisabled(ByVal Index As Integer) As Boolean
        ' Items are matched by their ToString text, so every item whose text equals a listed
        ' string is treated as disabled.
        Return _DisabledItems.Contains(Items(Index).ToString())
    End Function

    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        ' Index is -1 when there is no item to paint, so the base handler draws it and Items is
        ' never indexed with -1.
        If e.Index < 0 Then
            MyBase.OnDrawItem(e)
            Return
        End If
        Dim text As String = Items(e.Index).ToString()
        e.DrawBackground()
        e.DrawFocusRectangle()
        If IsItemDisabled(e.Index) Then
            Using brush = New SolidBrush(Color.LightGray)
                e.Graphics.DrawString(My.Resources.FiberViewResource.rs_NotInUse, Font, brush, e.Bounds.X, e.Bounds.Y)
            End Using
        Else
            Using brush = New SolidBrush(e.ForeColor)
                e.Graphics.DrawString(text, Font, brush, e.Bounds.X, e.Bounds.Y)
            End Using
        End If
        MyBase.OnDrawItem(e)
    End Sub

    <Editor("System.Windows.Forms.Design.StringCollectionEditor, System.Design", "System.Drawing.Design.UITypeEditor, System.Drawing")>
    Public Property DisabledItems() As List(Of String)
        Get
            Return _DisabledItems
        End Get
        Set(ByVal value As List(Of String))
            ' The caller's list is kept by reference, so later changes to that list take effect at
            ' the next redraw.
            _DisabledItems = value
        End Set
    End Property

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ComboBoxEx
        '
        Me.ResumeLayout(False)

    End Sub
End Class
