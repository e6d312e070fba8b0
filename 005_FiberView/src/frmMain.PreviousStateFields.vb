Partial Public Class frmMain

    ''' <summary>
    ''' Ticks tmrStateTransition has run since it was started for a laser state change.
    ''' </summary>
    Private shoStateTransitionTicks As Short

    ''' <summary>
    ''' The access level and data display last ticked in the menus. The level starts outside every
    ''' real level, so the first menu update ticks the current one.
    ''' </summary>
    Private shoPrevAccessLevel As Short = -1
    Private strPreviousDataDisplay As String

    ''' <summary>
    ''' The access level whose key icon the status bar shows. booAccessLevelFORCEUPDATE stays False
    ''' until the first icon is drawn.
    ''' </summary>
    Private intPreviousAccessLevel As Integer
    Private booAccessLevelFORCEUPDATE As Boolean

End Class
