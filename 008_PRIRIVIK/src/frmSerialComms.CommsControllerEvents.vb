Option Explicit On

Partial Friend Class frmSerialComms
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Invokes a member by name through late-bound TLI calls. Nothing is invoked when vArgsArray is
    ''' neither Nothing nor an array.
    ''' </summary>
    Private Sub CallByNameEx(ByRef Obj As Object, ByRef ProcName$, ByRef CallType As CallType, Optional ByRef vArgsArray As Object = Nothing)
        Dim TLI As Object, ExportObj As Object, dispId As Integer

        TLI = CreateObject("TLI.TLIApplication")
        ' dispId holds the member's dispatch ID. It is looked up once and used by
        ' whichever invoke runs.
        dispId = CType(TLI.InvokeID(Obj, ProcName), Integer)
        If IsNothing(vArgsArray) Then
            ExportObj = TLI.InvokeHook(Obj, dispId, CallType)
        End If

        If IsArray(vArgsArray) Then
            Dim MaxIndex, Index As Integer, vArgsArray2() As Object
            MaxIndex = UBound(CType(vArgsArray, Array), 1)
            ReDim vArgsArray2(MaxIndex)
            For Index = 0 To MaxIndex
                ' Copies the arguments last-first, so {a, b, c} is passed as {c, b, a}.
                vArgsArray2(Index) = vArgsArray(MaxIndex - Index)
            Next Index
            ExportObj = TLI.InvokeHookArray(Obj, dispId, CallType, vArgsArray2)
        End If
    End Sub
    Private Sub FLSCTL2DLL_LaserConnectionError(ByRef byErrorCode As Byte) Handles FLSCTL2DLL.LaserConnectionError
        'Handler for the event when a laser communications port connection error occurred; the error code is passed on as a notification
        m_booPortConnectionErrorReceived = True
        m_bytPortConnectionError = byErrorCode
        If byErrorCode = FLCONST2.LaserConstants.ConnectionErrorCode.ModuleNotResponding Then
            Call DoNotify(LaserEvent.NotifyEvents.neCommunicationsError, m_bytLaserNetworkIDNumber, m_bytPortConnectionError, "Module not responding")
        ElseIf byErrorCode = FLCONST2.LaserConstants.ConnectionErrorCode.NoNetworkAdapterFound Then
            Call DoNotify(LaserEvent.NotifyEvents.neCommunicationsError, m_bytLaserNetworkIDNumber, m_bytPortConnectionError, "No network adapter found for selected IP address")
            ' Code 11 clears the received flag again after notifying, unlike code 10. Any other
            ' code only records the flag and the code, with no notification.
            m_booPortConnectionErrorReceived = False
        End If
    End Sub
    ''' <summary>
    ''' Reports under the stored network ID, since the event carries none.
    ''' </summary>
    Private Sub FLSCTL2DLL_LaserCommunicationsError(ByRef byErrorCode As Byte, ByRef strErrorData As String) Handles FLSCTL2DLL.LaserCommunicationsError
        'Handles communications errors reported from an operation on the laser
        Call DoNotify(LaserEvent.NotifyEvents.neCommunicationsError, m_bytLaserNetworkIDNumber, byErrorCode, strErrorData)
    End Sub
    Private Sub FLSCTL2DLL_LaserConnectionStatus(ByRef byPortNumber As Byte, ByRef booState As Boolean) Handles FLSCTL2DLL.LaserConnectionStatus
        'Event handler for the event that the laser port connection status applied to the laser changes
        If booState = True Then
            'Once the first connection is made to the laser, read the number of zones configured on the laser if we are not
            'downloading to an embedded laser
            m_booSerialCommsControllerConnected = True
            ' This counter is shared by all controllers, so any connection resets the timeout
            ' count.
            FLSCTL2.CommsController.mdMessageTimeouts = 0
            If Not DownloadingToLaserEmbedded Then FLSCTL2DLL.LaserMsgs.ReadZoneConfiguration(FLCONST2.LaserConstants.LaserControlZones.lcZoneCount, 1)
        Else 'laser is not connected
            m_booSerialCommsControllerConnected = False
        End If
    End Sub
    ''' <summary>
    ''' No error applies here, so code 0 and empty text are sent.
    ''' </summary>
    Private Sub FLSCTL2DLL_SchedulerStarted(ByRef bytLaserNetworkIDNumber As Byte) Handles FLSCTL2DLL.SchedulerStarted
        'Handles when schedules have been started on a laser
        Call DoNotify(LaserEvent.NotifyEvents.neSchedulerStarted, bytLaserNetworkIDNumber, 0, "")
    End Sub
    Private Sub FLSCTL2DLL_SchedulerStopped(ByRef bytLaserNetworkIDNumber As Byte) Handles FLSCTL2DLL.SchedulerStopped
        'Handles when schedules have been stopped on a laser
        Call DoNotify(LaserEvent.NotifyEvents.neSchedulerStopped, bytLaserNetworkIDNumber, 0, "")
    End Sub
End Class
