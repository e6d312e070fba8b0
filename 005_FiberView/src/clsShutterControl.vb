''' <summary>
''' Holds shutter state and settings for four shutters. The constructor adds one False per shutter
''' to both the enabled and remote lists, so indices 0 to 3 are valid as soon as an instance exists.
''' The selection count, open and status flags, fitted flag and settings structure start at their
''' default values and are set by callers.
''' </summary>
Friend Class clsShutterControl

#Region " Propeties "
    Public Structure ShutterSettings
        Dim booKeepShuttOpenProcessCyc As Boolean
        Dim booDefaultToMultiPulseModeLoc As Boolean
        Dim booTimeshare As Boolean
        Dim booSingleTwoWayEnergy As Boolean
        Dim booSingleThreeWayEnergy As Boolean
        Dim booDoubleTwoWayEnergy As Boolean
    End Structure

    Public ReadOnly numberOfShutters As Integer = 4
    Public Property intShuttersSelected As Integer
    Public Property booShuttersEnabled As New List(Of Boolean)
    Public Property enumShuttersSettings As New ShutterSettings
    Public Property boolShutterOpen As Boolean
    Public Property boolShutterStatusChanged As Boolean
    Public Property boolShutterOpenTimerStarted As Boolean
    Public Property booShuttersRemote As New List(Of Boolean)
    Public Property booShutterFitted As Boolean

#End Region

#Region " Initialization "

    Public Sub New()
        For i = 0 To numberOfShutters - 1
            booShuttersEnabled.Add(False)
            booShuttersRemote.Add(False)
        Next i
    End Sub

#End Region

End Class
