' Wraps one MINETRO laser link behind connection and search calls, and turns its events into
' updates of a shared StatusRecords plus this class's own events and message counters. The same
' MINETRO and StatusRecords objects are handed to BuildLaserMsgs, so requests built there and
' replies decoded here act on one state. A 50 ms scheduler timer runs through a 1-based list of
' comma-separated task strings round-robin and calls each one late-bound on BuildLaserMsgs. Known
' once-only tasks are dropped after they run. A second timer turns the received-message counter
' into a rate.
Imports FLCONST2.LaserConstants
Public Class CommsController

    'Variables for scheduler
    Private mstrSchedulerTaskList() As String
    ''' <summary>
    ''' Number of live entries in mstrSchedulerTaskList. Slots 1 to this count hold tasks and slot 0
    ''' is never used.
    ''' </summary>
    Private intSchedulerTaskCount As Int16
    ''' <summary>
    ''' 1-based position of the task last run. GetNextSchedulerTask moves it forward and wraps it
    ''' back to 1.
    ''' </summary>
    Private intSchedulerPointer As Int16
    ''' <summary>
    ''' Guards the task list, count and pointer. Timers.Timer Elapsed handlers run on thread-pool
    ''' threads, so scheduler ticks can overlap with Add/Remove calls from the host.
    ''' </summary>
    Private ReadOnly mobjSchedulerLock As New Object

    'Maintains the total number of messages sent to date
    Dim mdMessageCount As Double

    'Maintains the total number of messages that have timed out
    Public Shared mdMessageTimeouts As Double

    'Maintains the total number of CRC errors
    Dim mdMessageCRCErrors As Double

    'Maintains the total number of message failures
    Dim mdMessageFailures As Double

    'Maintains the rate of message sent & received
    Dim mdMessageRate As Double

    ''' <summary>
    ''' None of these timers runs until StartScheduler enables it. InitializeComponent attaches
    ''' Elapsed handlers only to tmrMessageRate and tmrScheduler.
    ''' </summary>
    Friend WithEvents tmrMessageRate As System.Timers.Timer
    Friend WithEvents tmrScheduler As System.Timers.Timer
    Friend WithEvents tmrTimeout As System.Timers.Timer

    'Local variables to hold values for class properties
    Private dOldMessageCount As Double
    Dim components As System.ComponentModel.IContainer

    'Local variables to hold values for events
    Public Event LaserConnectionError(ByRef byErrorCode As Byte)
    Public Event LaserConnectionStatus(ByRef byPortNumber As Byte, ByRef bState As Boolean)
    Public Event LaserCommunicationsError(ByRef byErrorCode As Byte, ByRef strErrorData As String)
    Public Event LaserMessageSuccess(ByRef strMessageID As String)
    Public Event SchedulerStarted(ByRef byLaserNetworkIDNumber As Byte)
    Public Event SchedulerStopped(ByRef byLaserNetworkIDNumber As Byte)

    Private WithEvents MINETRODLL As MINETRO.MINETRO
    'Local variables to hold values for events pasthrough

    Dim bLaserMsgs As BuildLaserMsgs
    Dim gLaserStatus As StatusRecords

    ''' <summary>
    ''' Creates the link object first, because BuildLaserMsgs is built on the same link and status
    ''' record. The timers are created last and are left stopped.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        MINETRODLL = New MINETRO.MINETRO

        gLaserStatus = New StatusRecords
        bLaserMsgs = New BuildLaserMsgs(MINETRODLL, gLaserStatus)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stopping the timer before the change and starting it after makes the new period count from
    ''' this call. The timer is left running even if the scheduler is stopped.
    ''' </summary>
    Public Sub SetMessageTimeoutPeriod(ByRef lInterval As Integer)
        Me.tmrTimeout.Enabled = False
        Me.tmrTimeout.Interval = lInterval
        Me.tmrTimeout.Enabled = True
    End Sub
    ''' <summary>
    ''' These read-only properties pass values straight through from the MINETRO link without
    ''' caching them.
    ''' </summary>
    ReadOnly Property NumberOfMessagesSent() As String
        Get
            Return MINETRODLL.NumberOfMessagesSent
        End Get
    End Property

    ReadOnly Property NumberOfMessagesReceived() As String
        Get
            Return MINETRODLL.NumberOfMessagesReceived
        End Get
    End Property

    ReadOnly Property SerialPortSearchResults() As String
        Get
            Return MINETRODLL.SerialPortLaserSearchResults
        End Get
    End Property

    ReadOnly Property SearchingForSerialLasers() As Boolean
        Get
            Return MINETRODLL.SearchingForSerialLasers
        End Get
    End Property


    '4R Makes RW property
    Public Property DownloadFunctionActive() As Boolean
        Get
            Return DownloadFunctionActiveState
        End Get
        Set(ByVal Value As Boolean)
            DownloadFunctionActiveState = Value
        End Set
    End Property

    ReadOnly Property SearchingForEthernetLasers() As Boolean
        Get
            Return MINETRODLL.SearchingForEthernetLasers
        End Get
    End Property

    ReadOnly Property EthernetLaserSearchResults() As String
        Get
            Return MINETRODLL.EthernetLaserSearchResults
        End Get
    End Property


    ReadOnly Property EthernetPortState() As Boolean
        Get
            Return MINETRODLL.EthernetPortState
        End Get
    End Property
    ''' <summary>
    ''' Returns the live shared record, not a copy. Callers see every later update made by the event
    ''' handlers.
    ''' </summary>
    ReadOnly Property LaserStatus() As StatusRecords
        Get
            LaserStatus = gLaserStatus
        End Get
    End Property
    ReadOnly Property LaserMsgs() As BuildLaserMsgs
        Get
            LaserMsgs = bLaserMsgs
        End Get
    End Property


    ReadOnly Property dMessageCount() As Double
        Get
            dMessageCount = mdMessageCount
        End Get
    End Property

    ReadOnly Property dMessageTimeouts() As Double
        Get
            dMessageTimeouts = mdMessageTimeouts
        End Get
    End Property

    ReadOnly Property dMessageCRCErrors() As Double
        Get
            dMessageCRCErrors = mdMessageCRCErrors
        End Get
    End Property

    ReadOnly Property dMessageFailures() As Double
        Get
            dMessageFailures = mdMessageFailures
        End Get
    End Property

    ReadOnly Property dMessageRate() As Double
        Get
            dMessageRate = mdMessageRate
        End Get
    End Property

    ''' <summary>
    ''' Joins entries 1 to intSchedulerTaskCount with single spaces, for example "ReadEventLogs
    ''' ReadTimers,1,1". It reads the list without the lock, and if the list changes mid-loop it
    ''' returns whatever was joined before the exception.
    ''' </summary>
    ReadOnly Property strSchedulerTaskList() As String
        Get
            Dim lstrSchedulerTaskList As String

            lstrSchedulerTaskList = ""

            Try
                Dim i As Int16

                For i = 1 To intSchedulerTaskCount
                    If lstrSchedulerTaskList <> "" Then lstrSchedulerTaskList = lstrSchedulerTaskList & " "
                    lstrSchedulerTaskList = lstrSchedulerTaskList & mstrSchedulerTaskList(i)
                Next i
                strSchedulerTaskList = lstrSchedulerTaskList
            Catch
                strSchedulerTaskList = lstrSchedulerTaskList
            End Try

        End Get
    End Property


#Region "  "
    Public Sub SearchForLasersViaCOMS(ByRef baudRate As Integer, ByRef byLaserNetworkIDNumber As Byte)
        MINETRODLL.LaserControlCardComPortSearch(baudRate, byLaserNetworkIDNumber)
    End Sub
    ''' <summary>
    ''' The IP, port and mask must be set on the link before StartEthernetConnection, which uses
    ''' them.
    ''' </summary>
    Public Sub OpenEthernetLaserConnection(ByRef byLaserNetworkIDNumber As Byte, ByRef IPAddress As String, ByRef remotePort As Int16, ByRef subNetMask As String)
        MINETRODLL.EthernetIPAddress = IPAddress
        MINETRODLL.EthernetRemotePort = remotePort
        MINETRODLL.EthernetSubnetMask = subNetMask
        MINETRODLL.StartEthernetConnection(byLaserNetworkIDNumber)
    End Sub
    Public Sub SearchForLasersViaEthernet(ByRef remotePort As Int16, ByRef byLaserNetworkIDNumber As Byte)
        MINETRODLL.SearchForLasersViaUDP(byLaserNetworkIDNumber, remotePort)
    End Sub
    Public Sub CloseEthernetLaserConnection()
        MINETRODLL.CloseEthernetConnection()
    End Sub
    Public Sub OpenLaserConnectionRequest(ByRef byLaserNetworkIDNumber As Byte, ByRef byCommPortNumber As Byte, ByRef lBaudRate As Integer)
        MINETRODLL.OpenPort(byCommPortNumber, lBaudRate)
    End Sub
    Public Sub CloseLaserConnectionRequest(ByRef byCommPortNumber As Byte)
        MINETRODLL.ClosePort(byCommPortNumber)
    End Sub
    Public Sub OpenSimulationLaserConnectionRequest(ByVal laserTypeStr As String)
        MINETRODLL.StartSimulationConnection(laserTypeStr)
    End Sub
    Public Sub CloseSimulationConnection()
        MINETRODLL.CloseSimulationConnection()
    End Sub
    Public Sub EnableDebug(ByVal state As Boolean)
        MINETRODLL.EnableDebug(state)
    End Sub
    ''' <summary>
    ''' Records the error code with a timestamp in the shared status before re-raising it, so status
    ''' readers and event subscribers agree.
    ''' </summary>
    Private Sub MINETRODLL_LaserConnectionError(ByVal byErrorCode As Byte) Handles MINETRODLL.LaserConnectionError


        gLaserStatus.CommsError.varValue = byErrorCode
        gLaserStatus.CommsError.datTimeStamp = Now

        RaiseEvent LaserConnectionError(byErrorCode)

    End Sub

    ''' <summary>
    ''' On connect, it stores the port and sets the connected laser number to 1. On disconnect, it
    ''' zeroes both. StartScheduler and StopScheduler report that number in their events.
    ''' </summary>
    Private Sub MINETRODLL_LaserConnectionStatus(ByVal byPortNumber As Byte, ByVal bState As Boolean) Handles MINETRODLL.LaserConnectionStatus


        If bState = True Then
            gLaserStatus.CommPort.varValue = byPortNumber
            gLaserStatus.CommPort.datTimeStamp = Now
            gLaserStatus.ConnectedLaserNumber.varValue = 1
            gLaserStatus.ConnectedLaserNumber.datTimeStamp = Now
        Else
            gLaserStatus.CommPort.varValue = 0
            gLaserStatus.CommPort.datTimeStamp = Now
            gLaserStatus.ConnectedLaserNumber.varValue = 0
            gLaserStatus.ConnectedLaserNumber.datTimeStamp = Now
        End If

        RaiseEvent LaserConnectionStatus(byPortNumber, bState)

    End Sub

    ''' <summary>
    ''' Any reply clears the stored comms error to 0 before decoding. DecodeReceivedData returns an
    ''' array: a nonzero byte 0 means failure, and bytes 1 and 2 are then reported as hex, for
    ''' example "1A,3". On success, byte 1 is passed on as a one-character message ID, and only
    ''' successes count toward mdMessageCount and so toward the rate.
    ''' </summary>
    Private Sub MINETRODLL_LaserRxData(ByVal byRxData As System.Array) Handles MINETRODLL.LaserRxData
        Dim byDecodedValue() As Byte

        gLaserStatus.CommsError.varValue = 0
        gLaserStatus.CommsError.datTimeStamp = Now

        byDecodedValue = DecodeReceivedData(byRxData, gLaserStatus)

        If byDecodedValue(0) Then
            'Message Decoding Failed
            'Increment Message Failure Counter
            mdMessageFailures += 1
            RaiseEvent LaserCommunicationsError(CommunicationsErrorCode.InvalidMessageResponse, Hex(byDecodedValue(1)) + "," + Hex(byDecodedValue(2)))
        Else
            'increment message count
            mdMessageCount += 1
            RaiseEvent LaserMessageSuccess(Chr(byDecodedValue(1)))
        End If

    End Sub

    ''' <summary>
    ''' Builds the raw bytes into a space-separated hex string, so the text begins with a space. It
    ''' raises that string with CheckSumError and counts the error after the event is raised.
    ''' </summary>
    Private Sub MINETRODLL_LaserChecksumError(ByVal byFailureData As System.Array) Handles MINETRODLL.LaserChecksumError
        Dim i As Int16
        Dim sFailuredata As String
        sFailuredata = ""

        gLaserStatus.CommsError.varValue = CommunicationsErrorCode.CheckSumError
        gLaserStatus.CommsError.datTimeStamp = Now
        For i = 0 To UBound(byFailureData, 1)
            sFailuredata = sFailuredata + " " + Format(Hex(byFailureData(i)), "00")
        Next i
        RaiseEvent LaserCommunicationsError(CommunicationsErrorCode.CheckSumError, sFailuredata)
        mdMessageCRCErrors += 1
    End Sub

#End Region

#Region "Scheduler Methods/Procedures"

    'NOTE: When implementing the timer control, the modules should
    '  simply call the StartScheduler and StopScheduler procedures.
    '  Implementation of the timer control may be avoided by simply
    '  calling the request function as required in the form that
    '  hosts the control.
    Public Sub StartScheduler()
        ' The scheduler timer is enabled before SchedulerStarted is raised. Clearing mdMessageRate
        ' keeps a value from an earlier run from being reported before the first rate tick.
        Call EmptyMessageStack()

        tmrScheduler.Enabled = True
        RaiseEvent SchedulerStarted(gLaserStatus.ConnectedLaserNumber.varValue)

        tmrMessageRate.Enabled = True
        mdMessageRate = 0
        tmrTimeout.Enabled = True
    End Sub

    Public Sub StopScheduler()
        ' The timeout and scheduler timers are stopped before SchedulerStopped is raised, so no
        ' new task is started from this point on.
        Call EmptyMessageStack()
        tmrTimeout.Enabled = False
        tmrScheduler.Enabled = False
        RaiseEvent SchedulerStopped(gLaserStatus.ConnectedLaserNumber.varValue)
        tmrMessageRate.Enabled = False
        mdMessageRate = 0
    End Sub

    Public Sub SetSchedulerInterval(ByVal interval As Double)
        ' Non-positive values are ignored, since Timers.Timer rejects an interval of 0 or less. A
        ' valid value also starts the scheduler if it was stopped.
        If interval > 0 Then
            tmrScheduler.Enabled = False
            tmrScheduler.Interval = interval
            tmrScheduler.Enabled = True
        End If
    End Sub

    Public Function GetSchedulerInterval() As Double
        GetSchedulerInterval = tmrScheduler.Interval
    End Function

    'Add a task to the car...err...scheduler
    Public Sub AddTaskToScheduler(ByRef sTaskName As String)
        Dim mbTaskFound As Boolean = False

        SyncLock mobjSchedulerLock
        Try

            'Check to see if the task name is already listed..
            Dim i As Int16 = 0
            For i = 1 To intSchedulerTaskCount
                If mstrSchedulerTaskList(i) = sTaskName Then
                    mbTaskFound = True
                    Exit For
                End If
            Next i

            If Not mbTaskFound Then
                ReDim Preserve mstrSchedulerTaskList(i)
                intSchedulerTaskCount = i
                mstrSchedulerTaskList(i) = sTaskName
            End If
        Catch ex As Exception

        End Try
        End SyncLock

    End Sub

    Public Sub RemoveTaskFromScheduler(ByRef sTaskName As String)
        SyncLock mobjSchedulerLock
        Try

            Dim i As Int16 = 0
            ' The match is swapped with the last entry and the array shrinks by one, so order is
            ' not kept. For example, removing A from A,B,C leaves C,B. This is also called from
            ' RemoveOnceOnlyTasks while the lock is already held, which works because SyncLock is
            ' re-entrant on the same thread.
            For i = 1 To intSchedulerTaskCount
                If mstrSchedulerTaskList(i) = sTaskName Then
                    If i <> intSchedulerTaskCount Then
                        mstrSchedulerTaskList(i) = mstrSchedulerTaskList(intSchedulerTaskCount)
                    End If
                    intSchedulerTaskCount = intSchedulerTaskCount - 1
                    ReDim Preserve mstrSchedulerTaskList(intSchedulerTaskCount)
                    Exit For
                End If
            Next i
        Catch ex As Exception
            Console.WriteLine("RemoveTaskFromScheduler " & sTaskName & " " & ex.Message)
        End Try
        End SyncLock
    End Sub

    ''' <summary>
    ''' Advances the pointer, wrapping from the last task to 1, and splits that entry on commas. For
    ''' example, "ReadVersionNumber,2,1,3" gives the method name followed by "2", "1" and "3". With
    ''' no tasks, it returns a zero-length array.
    ''' </summary>
    Private Function GetNextSchedulerTask() As String()
        Dim strArray(-1) As String
        Dim lastarray(-1) As String

        SyncLock mobjSchedulerLock
        Try
            If intSchedulerTaskCount > 0 Then
                intSchedulerPointer = intSchedulerPointer + 1
                If intSchedulerPointer > intSchedulerTaskCount Then
                    intSchedulerPointer = 1
                End If
                lastarray = Split(mstrSchedulerTaskList(intSchedulerPointer), ",")
            End If
        Catch ex As Exception
            ReDim strArray(0)
            strArray(0) = "Error" & ex.ToString
            Return (strArray)
        End Try
        End SyncLock
        Return lastarray

    End Function

    ''' <summary>
    ''' Divides the count gained since the previous tick by 5 and then stores the current count as
    ''' the new baseline. For example, going from 100 to 140 messages gives a rate of 8.
    ''' </summary>
    Private Sub tmrMessageRate_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        mdMessageRate = (mdMessageCount - dOldMessageCount) / 5
        dOldMessageCount = mdMessageCount
    End Sub

    ''' <summary>
    ''' Element 0 is the BuildLaserMsgs method name and each later element becomes a numeric
    ''' argument via Val. For example, "ReadTimers,1,1" becomes ReadTimers with arguments 1 and 1,
    ''' while a bare name with no commas is called with no arguments. The call runs outside the
    ''' lock, so a slow task does not block Add/Remove.
    ''' </summary>
    Private Sub tmrScheduler_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim arrTasks() As String
            arrTasks = GetNextSchedulerTask()

            If UBound(arrTasks) > 0 Then
                Dim arrVals() As Object
                ReDim arrVals(UBound(arrTasks) - 1)
                Dim i As Int16

                For i = 1 To UBound(arrTasks)
                    arrVals(i - 1) = Val(arrTasks(i))
                Next i
                If arrTasks(0) <> "" Then
                    With bLaserMsgs
                        'Use CallByName in order to Late Bind
                        .CallByNameEx(arrTasks(0), CallType.Method, arrVals)
                    End With
                End If
            Else
                If arrTasks(0) <> "" Then CallByName(bLaserMsgs, arrTasks(0), CallType.Method)
            End If

            'Remove Once Only scheduled tasks
            SyncLock mobjSchedulerLock
                ' A length greater than the pointer keeps the index in range after removals. The
                ' check also runs in the Catch block, so a once-only task that throws is still
                ' dropped rather than retried every cycle.
                If Not mstrSchedulerTaskList Is Nothing AndAlso mstrSchedulerTaskList.Length > 0 AndAlso mstrSchedulerTaskList.Length > intSchedulerPointer Then
                    RemoveOnceOnlyTasks(mstrSchedulerTaskList(intSchedulerPointer))
                End If
            End SyncLock
        Catch ex As Exception
            SyncLock mobjSchedulerLock
                If Not mstrSchedulerTaskList Is Nothing AndAlso mstrSchedulerTaskList.Length > 0 AndAlso mstrSchedulerTaskList.Length > intSchedulerPointer Then
                    RemoveOnceOnlyTasks(mstrSchedulerTaskList(intSchedulerPointer))
                End If
            End SyncLock
        End Try
    End Sub

    ''' <summary>
    ''' Each pattern is compared by substring. For example, the scheduled entry
    ''' "ReadVersionNumber,3" matches the pattern "ReadVersionNumber,3" and is removed after its
    ''' first run. Any entry that merely contains a pattern matches too.
    ''' </summary>
    Dim OnceOnlyScheduledTasks() As String = _
    {"ReadEventLogs", "ReadTimers,1,1", "SetGeneralPurpose", _
    "ReadInterfaceConfiguration", "ReadEthernetConfiguration", _
    "ReadProtectionModeConfiguration,51", "ReadVersionNumber,2,1,1", _
    "ReadVersionNumber,2,1,2", "ReadVersionNumber,2,1,3", _
    "ReadVersionNumber,2,1,4", "ReadVersionNumber,2,1,5", _
    "ReadVersionNumber,2,1,6", "ReadVersionNumber,3", _
    "ReadVersionNumber,8", "ReadLaserTempConfig,0,1", _
    "ReadCoolingConfiguration,1,1"}

    ''' <summary>
    ''' Removes only the entry at the current pointer, and only when it contains one of the
    ''' once-only patterns. Repeating tasks stay in the rotation.
    ''' </summary>
    Private Sub RemoveOnceOnlyTasks(ByVal currentTask As String)

        If Not currentTask Is Nothing Then
            For Each checkTask As String In OnceOnlyScheduledTasks
                If (currentTask.Contains(checkTask)) Then
                    RemoveTaskFromScheduler(currentTask)
                    Exit For

                End If
            Next
        Else
            Debug.Print("That's wierd.. did the laser go away from the scheduler? ")

        End If
    End Sub

    ''' <summary>
    ''' dOldMessageCount is zeroed along with the count, so the next rate tick does not compute a
    ''' negative rate. mdMessageRate itself is not reset here.
    ''' </summary>
    Public Sub ResetCounters()
        mdMessageCount = 0
        dOldMessageCount = 0
        mdMessageTimeouts = 0
        mdMessageCRCErrors = 0
        mdMessageFailures = 0
    End Sub

    Private Sub InitializeComponent()
        Me.tmrMessageRate = New System.Timers.Timer(CMessageRateTimer)
        Me.tmrScheduler = New System.Timers.Timer(50)
        Me.tmrTimeout = New System.Timers.Timer(2000)
        AddHandler tmrMessageRate.Elapsed, AddressOf tmrMessageRate_Tick
        AddHandler tmrScheduler.Elapsed, AddressOf tmrScheduler_Tick
    End Sub
#End Region

End Class 'clsCommsController
