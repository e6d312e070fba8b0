Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp

''' <summary>
''' FiberView's end of the .NET remoting link through which the scan-head program commands the
''' laser. OpenRemoting opens a TCP channel on PortNumber and publishes a RemoteLaserControl object
''' there (URI RemoteObjectUri); each call that comes in over the channel raises one of the events
''' below, which frmMain handles. The calls arrive on remoting threads, so the handlers marshal to
''' the form themselves.
''' </summary>
Public Class LaserControlByRemoting
    Implements IDisposable

    ''' <summary>
    ''' First port tried. When another FiberView already holds it, the next free port is taken, and
    ''' frmMain shows the port in use in its title.
    ''' </summary>
    Public Const BasePortNumber As Integer = 8085
    Private Const cPortsToTry As Integer = 10
    Public Const RemoteObjectUri As String = "LaserControl"

    Public Event CheckIfFiberViewIsReady(ByRef readyState As Boolean)
    Public Event LaserProcessCycleStats(ByRef processCycleStat As LaserRemoting.ProcessCycleStatus)
    Public Event LaserProcessCyclesUpdate(ByVal processCycles As String)
    Public Event LaserSetParameterIndex(ByVal parameterIndexToBeRead As Byte)
    Public Event LaserParameterSet(ByRef parameterSet As String, ByVal parameterIndex As Byte)
    Public Event LaserStatus(ByVal statusList As List(Of Boolean))
    Public Event LaserAlarms(ByVal laserControlEvent As String, ByRef alarmString As String)
    Public Event LaserCommand(ByVal laserControlEvent As String)

    ''' <summary>
    ''' True once the channel has been unregistered (or could not be opened): the remote side can
    ''' no longer reach FiberView.
    ''' </summary>
    Public remotingChannelUnreg As Boolean = True
    Public PortNumber As Integer = BasePortNumber

    Private tcpChannel As TcpChannel
    Private remoteObject As RemoteLaserControl
    Private objRemoteReference As ObjRef

    Public Sub OpenRemoting()
        If tcpChannel IsNot Nothing Then Exit Sub
        For intPort As Integer = BasePortNumber To BasePortNumber + cPortsToTry - 1
            Try
                Dim tcpNew As New TcpChannel(intPort)
                ChannelServices.RegisterChannel(tcpNew, False)
                tcpChannel = tcpNew
                PortNumber = intPort
                Exit For
            Catch ex As Exception
                ' Port in use: try the next one.
            End Try
        Next
        If tcpChannel Is Nothing Then Exit Sub

        remoteObject = New RemoteLaserControl(Me)
        objRemoteReference = RemotingServices.Marshal(remoteObject, RemoteObjectUri)
        remotingChannelUnreg = False
    End Sub

    Public Sub UnregisterChannel()
        If remoteObject IsNot Nothing Then
            RemotingServices.Disconnect(remoteObject)
            remoteObject = Nothing
        End If
        If tcpChannel IsNot Nothing Then
            tcpChannel.StopListening(Nothing)
            ChannelServices.UnregisterChannel(tcpChannel)
            tcpChannel = Nothing
        End If
        remotingChannelUnreg = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        UnregisterChannel()
    End Sub

    ''' <summary>
    ''' The object the remote side calls. Each method raises the matching event of its owner and
    ''' hands back what the handler filled in.
    ''' </summary>
    Public Class RemoteLaserControl
        Inherits MarshalByRefObject

        Private ReadOnly owner As LaserControlByRemoting

        Friend Sub New(ByVal ownerControl As LaserControlByRemoting)
            owner = ownerControl
        End Sub

        ''' <summary>
        ''' Published for as long as FiberView holds the channel, not for a lease time.
        ''' </summary>
        Public Overrides Function InitializeLifetimeService() As Object
            Return Nothing
        End Function

        Public Function IsFiberViewReady() As Boolean
            Dim readyState As Boolean = False
            owner.RaiseCheckIfFiberViewIsReady(readyState)
            Return readyState
        End Function

        Public Function GetProcessCycleStatus() As LaserRemoting.ProcessCycleStatus
            Dim processCycleStat As New LaserRemoting.ProcessCycleStatus
            owner.RaiseLaserProcessCycleStats(processCycleStat)
            Return processCycleStat
        End Function

        Public Sub UpdateProcessCycles(ByVal processCycles As String)
            owner.RaiseLaserProcessCyclesUpdate(processCycles)
        End Sub

        Public Sub SetParameterIndex(ByVal parameterIndex As Byte)
            owner.RaiseLaserSetParameterIndex(parameterIndex)
        End Sub

        ''' <summary>
        ''' The set asked for by SetParameterIndex; empty until the laser's reply has come in.
        ''' </summary>
        Public Function GetParameterSet(ByVal parameterIndex As Byte) As String
            Dim parameterSet As String = ""
            owner.RaiseLaserParameterSet(parameterSet, parameterIndex)
            Return parameterSet
        End Function

        Public Function GetLaserStatus() As List(Of Boolean)
            Dim statusList As New List(Of Boolean)
            owner.RaiseLaserStatus(statusList)
            Return statusList
        End Function

        Public Function GetLaserAlarms(ByVal laserControlEvent As String) As String
            Dim alarmString As String = ""
            owner.RaiseLaserAlarms(laserControlEvent, alarmString)
            Return alarmString
        End Function

        Public Sub SendLaserCommand(ByVal laserControlEvent As String)
            owner.RaiseLaserCommand(laserControlEvent)
        End Sub
    End Class

    Friend Sub RaiseCheckIfFiberViewIsReady(ByRef readyState As Boolean)
        RaiseEvent CheckIfFiberViewIsReady(readyState)
    End Sub

    Friend Sub RaiseLaserProcessCycleStats(ByRef processCycleStat As LaserRemoting.ProcessCycleStatus)
        RaiseEvent LaserProcessCycleStats(processCycleStat)
    End Sub

    Friend Sub RaiseLaserProcessCyclesUpdate(ByVal processCycles As String)
        RaiseEvent LaserProcessCyclesUpdate(processCycles)
    End Sub

    Friend Sub RaiseLaserSetParameterIndex(ByVal parameterIndex As Byte)
        RaiseEvent LaserSetParameterIndex(parameterIndex)
    End Sub

    Friend Sub RaiseLaserParameterSet(ByRef parameterSet As String, ByVal parameterIndex As Byte)
        RaiseEvent LaserParameterSet(parameterSet, parameterIndex)
    End Sub

    Friend Sub RaiseLaserStatus(ByVal statusList As List(Of Boolean))
        RaiseEvent LaserStatus(statusList)
    End Sub

    Friend Sub RaiseLaserAlarms(ByVal laserControlEvent As String, ByRef alarmString As String)
        RaiseEvent LaserAlarms(laserControlEvent, alarmString)
    End Sub

    Friend Sub RaiseLaserCommand(ByVal laserControlEvent As String)
        RaiseEvent LaserCommand(laserControlEvent)
    End Sub

End Class
