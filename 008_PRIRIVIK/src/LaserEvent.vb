' Relays laser and scheduler notifications as .NET events: a caller passes a NotifyEvents value to
' Notify, which raises the matching event for whoever handles this object. NotifyID holds the slot
' number assigned when the object is registered in the module-level listener list, so the same
' object can later be found and removed from that list.
Option Strict On
Option Explicit On
Public Class LaserEvent
    Public Enum NotifyEvents
        neLaserError
        neLaserWarning
        neSchedulerStarted
        neSchedulerStopped
        neConnectionEstablished
        neConnectionFailed
        neCommunicationsError
    End Enum
    Event LaserError(ByRef bytLaserNetworkIDNumber As Byte)
    Event LaserWarning(ByRef bytLaserNetworkIDNumber As Byte)
    Event SchedulerStarted(ByRef bytLaserNetworkIDNumber As Byte)
    Event SchedulerStopped(ByRef bytLaserNetworkIDNumber As Byte)
    Event ConnectionEstablished(ByRef bytLaserNetworkIDNumber As Byte)
    Event ConnectionFailed(ByRef bytLaserNetworkIDNumber As Byte, ByRef byFailCode As Byte)
    Event CommunicationsError(ByRef bytLaserNetworkIDNumber As Byte, ByRef byFailCode As Byte, ByRef strFailData As String)

    Public Property NotifyID() As Byte
        Get
            NotifyID = m_NotifyID
        End Get
        Set(ByVal Value As Byte)
            m_NotifyID = Value
        End Set
    End Property
    Private m_NotifyID As Byte
    ''' <summary>
    ''' Only ConnectionFailed forwards the event code, and only CommunicationsError forwards both
    ''' the code and the text; the other five events drop them. An omitted code arrives as 0, since
    ''' Nothing for a Byte is zero. A value outside the enum matches no Case and raises nothing.
    ''' </summary>
    Public Sub Notify(ByRef nEvent As NotifyEvents, ByRef bytLaserNetworkIDNumber As Byte, _
    Optional ByRef byEventCode As Byte = Nothing, Optional ByRef strEventData As String = "")

        Select Case nEvent
            Case NotifyEvents.neLaserError
                RaiseEvent LaserError(bytLaserNetworkIDNumber)
            Case NotifyEvents.neLaserWarning
                RaiseEvent LaserWarning(bytLaserNetworkIDNumber)
            Case NotifyEvents.neSchedulerStarted
                RaiseEvent SchedulerStarted(bytLaserNetworkIDNumber)
            Case NotifyEvents.neSchedulerStopped
                RaiseEvent SchedulerStopped(bytLaserNetworkIDNumber)
            Case NotifyEvents.neConnectionEstablished
                RaiseEvent ConnectionEstablished(bytLaserNetworkIDNumber)
            Case NotifyEvents.neConnectionFailed
                RaiseEvent ConnectionFailed(bytLaserNetworkIDNumber, byEventCode)
            Case NotifyEvents.neCommunicationsError
                RaiseEvent CommunicationsError(bytLaserNetworkIDNumber, byEventCode, strEventData)
        End Select

    End Sub
End Class
