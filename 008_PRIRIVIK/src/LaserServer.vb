''' <summary>
''' Creates the laser data, an event object and a serial connection built on that same LaserData
''' instance, so the connection and this server share one set of values. RequestNotify and
''' CancelNotify pass a listener straight to the module's register and remove routines.
''' </summary>
Public Class LaserServer
	Private Shared g_SerialConnection As SerialConnection
	Public g_LaserEvent As LaserEvent
	Private g_LaserData As LaserData
    Public ReadOnly Property LaserData() As LaserData
        Get
            LaserData = g_LaserData
        End Get
    End Property
    Public ReadOnly Property SerialConnection() As SerialConnection
        Get
            SerialConnection = g_SerialConnection
        End Get
    End Property
    Public ReadOnly Property LaserEvent() As LaserEvent
        Get
            LaserEvent = g_LaserEvent
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        g_LaserData = New LaserData
        g_LaserEvent = New LaserEvent
        g_SerialConnection = New SerialConnection(g_LaserData)
    End Sub

    Public Sub RequestNotify(ByRef objNotifier As Object)
        Call modEvents.AddNotify(objNotifier)

    End Sub
    Public Sub CancelNotify(ByRef objNotifier As Object)
        Call modEvents.DeleteNotify(objNotifier)
    End Sub


End Class
