' Wraps a single hidden comms form and forwards connection, scheduler, alarm and memory-read
' requests to it, mostly with one call per member. The form is held in a Shared field, so every
' instance and the Shared properties talk to whichever form the most recent constructor created.
' Each Start routine first sets the search-only flag and the connection type on the form, and only
' then calls EstablishSerialConnection. After CloseConnection the field is Nothing, and the other
' members have no form to call.
Option Strict On
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports FLSCTL2.CommsController
Public Class SerialConnection
    ''' <summary>
    ''' Shared and WithEvents, so constructing a second SerialConnection replaces the form for all
    ''' instances.
    ''' </summary>
    Private Shared WithEvents SerialCommsForm As frmSerialComms

    Public ReadOnly Property GetCommsController() As FLSCTL2.CommsController
        Get
            Return SerialCommsForm.GetCommsController
        End Get
    End Property

    Public Property LaserMessageSuccess() As Boolean
        Get
            Return SerialCommsForm.LaserMessageSuccessBool
        End Get
        Set(ByVal value As Boolean)
            SerialCommsForm.LaserMessageSuccessBool = value
        End Set
    End Property
    Public Property DownloadingToLaserEmbedded() As Boolean
        Get
            Return SerialCommsForm.DownloadingToLaserEmbedded
        End Get
        Set(ByVal Value As Boolean)
            SerialCommsForm.DownloadingToLaserEmbedded = Value
        End Set
    End Property
    Public Property VerifyingEmbedded() As Boolean
        Get
            Return SerialCommsForm.DownloadFunctionActive
        End Get
        Set(ByVal Value As Boolean)
            SerialCommsForm.DownloadFunctionActive = Value
        End Set
    End Property
    Public ReadOnly Property StrGetEthernetLaserSearch() As String
        Get
            Return SerialCommsForm.EthernetLaserSearchResults
        End Get
    End Property
    Public ReadOnly Property StrGetSerialLaserSearch() As String
        Get
            Return SerialCommsForm.SerialLaserSearchResults
        End Get
    End Property
    Public ReadOnly Property GetBaudRate() As String
        Get
            Return SerialCommsForm.BaudRate
        End Get
    End Property
    Public ReadOnly Property SearchingForEthernetLasers() As Boolean
        Get
            Return SerialCommsForm.SearchingForEthernetLasers
        End Get
    End Property
    Public ReadOnly Property SearchingForSerialLasers() As Boolean
        Get
            Return SerialCommsForm.SearchingForSerialLasers
        End Get
    End Property
    Public Sub SetMessageTimeoutPeriod(ByRef timeoutPeriod As Integer)
        SerialCommsForm.SetMessageTimeoutPeriod(timeoutPeriod)
    End Sub

    ''' <summary>
    ''' The baud rate arrives as text and is converted with CInt, so non-numeric text throws before
    ''' any connection is tried. The rounded Integer is written back through the ByRef argument, so
    ''' "9600.4" comes back as "9600". The flag and the type are set before
    ''' EstablishSerialConnection is called.
    ''' </summary>
    Public Sub StartSerialConnection(ByRef byPortNumber As Byte, ByRef lBaudRate As String, ByRef IPAddress As String, ByRef remotePort As Short, ByRef searchForLasersOnly As Boolean)
        SerialCommsForm.m_booSearchLasers = searchForLasersOnly
        SerialCommsForm.TypeOfLaserConnection = FLCONST2.LaserConstants.TypeOfLaserConnection.Serial
        Dim lbaudrate32 As Integer
        lbaudrate32 = CInt(lBaudRate)

        SerialCommsForm.EstablishSerialConnection(byPortNumber, lbaudrate32)

        lBaudRate = CStr(lbaudrate32)
    End Sub
    Public Sub EnableDebug(ByVal state As Boolean)
        SerialCommsForm.EnableDebug(state)
    End Sub

    Public Sub CloseSerialConnection()
        SerialCommsForm.CloseSerialLaserConnection()
    End Sub

    ''' <summary>
    ''' Ethernet uses the same EstablishSerialConnection entry point, passing 0 for both the port
    ''' and the baud rate. The target address reaches the form through m_strIPAddress, which is set
    ''' before that call.
    ''' </summary>
    Public Sub StartEthernetConnection(ByRef ipAddress As String, ByRef remotePort As Short, ByRef searchForLasersOnly As Boolean)
        SerialCommsForm.m_booSearchLasers = searchForLasersOnly
        SerialCommsForm.TypeOfLaserConnection = FLCONST2.LaserConstants.TypeOfLaserConnection.Ethernet
        SerialCommsForm.m_strIPAddress = ipAddress
        SerialCommsForm.EstablishSerialConnection(0, 0)
    End Sub
    Public Sub CloseEthernetConnection()
        SerialCommsForm.CloseEthernetLaserConnection()
    End Sub

    ''' <summary>
    ''' Closes and drops the shared form, which affects every instance. If Close throws, the error
    ''' is swallowed, the assignment is skipped, and the field keeps its form.
    ''' </summary>
    Public Sub CloseConnection()
        Try
            SerialCommsForm.Close()
            SerialCommsForm = Nothing
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Selects the simulator connection type and passes the laser name through m_strLaserName.
    ''' Search mode is forced off, and then EstablishSerialConnection is called with a zero port and
    ''' baud rate, as for Ethernet.
    ''' </summary>
    Public Sub StartSimulator(ByRef strLaserName As String, ByRef cc As LaserServer)
        SerialCommsForm.m_booSearchLasers = False
        SerialCommsForm.TypeOfLaserConnection = FLCONST2.LaserConstants.TypeOfLaserConnection.Simulator
        SerialCommsForm.m_strLaserName = strLaserName
        SerialCommsForm.EstablishSerialConnection(0, 0)
    End Sub
    Public Sub CloseSimulationConnection()

        Try
            SerialCommsForm.CloseSimulationConnection()
        Catch
        End Try


    End Sub

    Public Sub AddTaskToScheduler(ByRef strTask As String)
        SerialCommsForm.LoadScheduler(strTask)
    End Sub

    Public Sub RemoveTaskFromScheduler(ByRef strTask As String)
        SerialCommsForm.UnLoadScheduler(strTask)
    End Sub

    Public Sub StartScheduler()
        SerialCommsForm.StartScheduler()
    End Sub

    Public Sub StopScheduler()
        SerialCommsForm.StopScheduler()
    End Sub

    Public Sub SetSchedulerInterval(ByVal interval As Double)
        SerialCommsForm.SetSchedulerInterval(interval)
    End Sub
    Public Function GetSchedulerInterval() As Double
        Return SerialCommsForm.GetSchedulerInterval
    End Function
    Public Sub ResetAlarm()
        SerialCommsForm.ResetLaserAlarm()
    End Sub

    Public Sub CheckForParameterSetChanges()
        SerialCommsForm.CheckForLaserParameterSetChanges()
    End Sub

    ''' <summary>
    ''' Shared, so it can be read without an instance; it uses whichever form the last constructor
    ''' stored.
    ''' </summary>
    Public Shared ReadOnly Property ReadMemoryContentsFromLaser() As List(Of Byte)
        Get
            Return SerialCommsForm.ReadMemoryContents
        End Get
    End Property
    Public Shared ReadOnly Property ReadControllerEventLogPointer() As Integer
        Get
            Return SerialCommsForm.ReadControllerEventLogPointer()
        End Get
    End Property
    Public Shared ReadOnly Property ReadControllerEventLogs() As List(Of List(Of String))
        Get
            Return SerialCommsForm.ReadControllerEventLogs()
        End Get
    End Property

    Public Sub ExecuteSingleCommunicationsTask(ByRef strTask As String)
        SerialCommsForm.ExecuteSingleCommsTask(strTask)
    End Sub

    Public Sub New(ByVal lData As LaserData)
        MyBase.New()
        ' A failure creating the form is passed on to the caller, so no half-built object is
        ' returned.
        SerialCommsForm = New frmSerialComms(lData)
        ' Kept hidden; callers reach it only through this class's members.
        SerialCommsForm.Visible = False
    End Sub
End Class
