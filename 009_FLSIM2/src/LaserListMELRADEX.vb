''' <summary>
''' Supplies a fixed, 1-based list of nine laser model names, set in the constructor, with the count
''' and the array fetched separately so callers can loop from 1 to the count.
''' </summary>
Public Class LaserListMELRADEX

    ' List of all lasers. Must start at element 1
    Const cNumberOfLasersSupported As Int16 = 9
    ''' <summary>
    ''' An upper bound of 9 gives ten slots; slot 0 is never filled and stays Nothing.
    ''' </summary>
    Private LaserArrayMELRADEX(cNumberOfLasersSupported) As String

    Public Function NumberOfLasersSupported() As Int16
        Return (cNumberOfLasersSupported)
    End Function

    Public Function GetLaserArray() As Object()
        Return (LaserArrayMELRADEX)
    End Function

    Public Sub New()
        LaserArrayMELRADEX(1) = "JK50FL"
        LaserArrayMELRADEX(2) = "JK100FL"
        LaserArrayMELRADEX(3) = "JK200FL"
        LaserArrayMELRADEX(4) = "JK400FL"
        LaserArrayMELRADEX(5) = "JK1000FL"
        LaserArrayMELRADEX(6) = "redPOWERRack"
        LaserArrayMELRADEX(7) = "redPOWERCabinet"
        LaserArrayMELRADEX(8) = "redPOWERCased"
        LaserArrayMELRADEX(9) = "redPOWER200WAC"

    End Sub

End Class
