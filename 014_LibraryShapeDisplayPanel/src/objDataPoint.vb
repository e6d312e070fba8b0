''' <summary>
''' Bundles a point's position, duration, power, movability and selection state into public,
''' writable fields that the constructor fills.
''' </summary>
Public Class objDataPoint
    Public Location As Point
    Public Moveable As Boolean
    Public Duration As Single
    Public Power As Single
    Public Selected As Boolean

    Public Sub New(ByVal Location As Point, ByVal Moveable As Boolean, ByVal Duration As Single, ByVal Power As Single, ByVal Selected As Boolean)
        ' Me. separates each field from the parameter of the same name.
        Me.Location = Location
        Me.Moveable = Moveable
        Me.Duration = Duration
        Me.Power = Power
        Me.Selected = Selected
    End Sub
End Class
