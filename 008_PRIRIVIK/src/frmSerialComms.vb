' Wraps a communications controller object that opens, searches for and closes laser connections
' over Ethernet, serial or simulation links, and exposes its scheduler and message calls to the
' rest of the program. EstablishSerialConnection either starts a search or opens a link and arms a
' three-second timer. The controller's LaserMessageSuccess event sets a flag that the timer's Tick
' handler reads. On success, the handler copies the laser's status values into g_LaserData and
' reports the outcome through DoNotify. ExecuteSingleCommsTask turns comma-separated task strings
' into controller message calls.
Option Strict Off
Option Explicit On
Imports FLSCTL2
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmSerialComms
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Disposes the designer container, which also owns the tooltip and both timers, before the
	''' base form is disposed.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' Declared WithEvents so its Tick handler below is wired; InitializeComponent sets its
	''' interval to 3000 ms but leaves it disabled until a connection request arms it.
	''' </summary>
	Public WithEvents tmrCommunicationsConnection As System.Windows.Forms.Timer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.tmrCommunicationsConnection = New System.Windows.Forms.Timer(components)
		Me.tmrUpdateDelay = New System.Windows.Forms.Timer(components)
		Me.SuspendLayout()
		'
		'tmrCommunicationsConnection
		'
		Me.tmrCommunicationsConnection.Interval = 3000
		'
		'tmrUpdateDelay
		'
		Me.tmrUpdateDelay.Enabled = True
		Me.tmrUpdateDelay.Interval = 250
		'
		'frmSerialComms
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(153, 137)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(3, 19)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSerialComms"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Server Connection"
		Me.ResumeLayout(False)

	End Sub
	''' <summary>
	''' Designer settings enable this timer at start-up with a 250 ms interval; FormClosing is the
	''' only shown place that turns it off.
	''' </summary>
	Public WithEvents tmrUpdateDelay As System.Windows.Forms.Timer
#End Region

	''' <summary>
	''' WithEvents lets FLSCTL2DLL_LaserMessageSuccess receive the controller's success event; every
	''' pass-through member on this form dereferences this field.
	''' </summary>
	Private WithEvents FLSCTL2DLL As CommsController

	''' <summary>
	''' Filled from the controller's LaserStatus once the Tick handler sees a successful connection,
	''' and updated by CheckForLaserParameterSetChanges and the SetTimelock task.
	''' </summary>
	Dim g_LaserData As LaserData
	Dim m_booSerialCommsControllerConnected As Boolean
	Dim m_byPortNumber As Byte
	Dim m_booPortConnectionErrorReceived As Boolean
	Dim m_bytPortConnectionError As Byte
	Public m_strIPAddress As String
	Public m_booSearchLasers As Boolean
	Public m_strLaserName As String
	Private m_boolDownLoadingToLaser As Boolean
	''' <summary>
	''' Set by the success event handler and cleared by EstablishSerialConnection; the Tick handler
	''' uses it to choose its outcome branch.
	''' </summary>
	Private m_booMessageSuccess As Boolean
    Public m_typeOflaserConnection As FLCONST2.LaserConstants.TypeOfLaserConnection
	Public m_baudRate As String
	Private m_bytLaserNetworkIDNumber As Byte

    Public Property DownloadingToLaserEmbedded() As Boolean
        Get
            DownloadingToLaserEmbedded = m_boolDownLoadingToLaser
        End Get
        Set(value As Boolean)
            m_boolDownLoadingToLaser = value
        End Set
    End Property

    Public Sub SetMessageTimeoutPeriod(ByRef timeoutPeriod As Integer)
        FLSCTL2DLL.SetMessageTimeoutPeriod(timeoutPeriod)
    End Sub

    Public Property DownloadFunctionActive() As Boolean
        Get
            DownloadFunctionActive = FLSCTL2DLL.DownloadFunctionActive
        End Get
        Set(value As Boolean)
            FLSCTL2DLL.DownloadFunctionActive = value
        End Set
    End Property

    Public Property LaserMessageSuccessBool() As Boolean
        Get
            LaserMessageSuccessBool = m_booMessageSuccess
        End Get
        Set(value As Boolean)
            m_booMessageSuccess = value
        End Set
    End Property

    Public ReadOnly Property SearchingForEthernetLasers() As Boolean
        Get
            SearchingForEthernetLasers = FLSCTL2DLL.SearchingForEthernetLasers
        End Get
    End Property

    Public ReadOnly Property SearchingForSerialLasers() As Boolean
        Get
            SearchingForSerialLasers = FLSCTL2DLL.SearchingForSerialLasers
        End Get
    End Property

    Public Property TypeOfLaserConnection() As FLCONST2.LaserConstants.TypeOfLaserConnection
        Get
            TypeOfLaserConnection = m_typeOflaserConnection
        End Get
        Set(value As FLCONST2.LaserConstants.TypeOfLaserConnection)
            m_typeOflaserConnection = value
        End Set
    End Property

    Public Property BaudRate() As String
        Get
            BaudRate = m_baudRate
        End Get
        Set(value As String)
            m_baudRate = value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as String while the backing field is a Byte, so the getter converts the number to
    ''' text, for example 1 becomes "1".
    ''' </summary>
    Public Property LaserNetworkIDNumber() As String
        Get
            LaserNetworkIDNumber = m_bytLaserNetworkIDNumber
        End Get
        Set(value As String)
            ' CType to Byte throws for text that is not numeric or falls outside 0 to 255, for
            ' example "300", and leaves the stored ID unchanged.
            m_bytLaserNetworkIDNumber = CType(value, Byte)
        End Set
    End Property

    Public ReadOnly Property EthernetLaserSearchResults() As String
        Get
            EthernetLaserSearchResults = FLSCTL2DLL.EthernetLaserSearchResults
        End Get
    End Property

    Public ReadOnly Property SerialLaserSearchResults() As String
        Get
            SerialLaserSearchResults = FLSCTL2DLL.SerialPortSearchResults
        End Get
    End Property

    Public Sub CloseEthernetLaserConnection()
        FLSCTL2DLL.CloseEthernetLaserConnection()
    End Sub

    Public Sub CloseSerialLaserConnection()
        ' Closes the port number saved by the last non-search EstablishSerialConnection call, not
        ' a port passed in here.
        FLSCTL2DLL.CloseLaserConnectionRequest(m_byPortNumber)
    End Sub

    Public Sub CloseSimulationConnection()
        FLSCTL2DLL.CloseSimulationConnection()
    End Sub

    Public Sub EstablishSerialConnection(ByRef byPortNumber As Byte, ByRef lBaudRate As Integer)
        ' Every connection request resets the network ID to 1, so notifications raised afterwards
        ' carry ID 1 until a caller sets LaserNetworkIDNumber again.
        m_bytLaserNetworkIDNumber = 1

        ' Clearing these flags first means the Tick handler judges only events that arrive after
        ' this request.
        m_booSerialCommsControllerConnected = False
        m_booPortConnectionErrorReceived = False
        m_booMessageSuccess = False
        ' The Integer baud rate is stored as text, for example 115200 becomes "115200", which is
        ' what the BaudRate property returns.
        m_baudRate = lBaudRate

        ' In search mode no port is stored and no timer is armed; search progress and results are
        ' read through the SearchingFor... and ...SearchResults properties.
        If m_booSearchLasers = True Then
            If TypeOfLaserConnection = FLCONST2.LaserConstants.TypeOfLaserConnection.ethernet Then
                ' Uses the same 9003 value that the Ethernet open call below passes.
                FLSCTL2DLL.SearchForLasersViaEthernet(9003, 1)
            Else
                FLSCTL2DLL.SearchForLasersViaCOMS(lBaudRate, 1)
            End If
        Else
            ' The port is stored only on this path, so CloseSerialLaserConnection closes the port
            ' of the last direct connection request.
            m_byPortNumber = byPortNumber
            ' determine if a ethernet connection has been requested, if so call ethernet version
            If TypeOfLaserConnection = FLCONST2.LaserConstants.TypeOfLaserConnection.ethernet Then
                FLSCTL2DLL.OpenEthernetLaserConnection(1, m_strIPAddress, 9003, "")
            ElseIf TypeOfLaserConnection = FLCONST2.LaserConstants.TypeOfLaserConnection.serial Then                ' determine if a general serial connection has been requested, if so call serial version
                FLSCTL2DLL.OpenLaserConnectionRequest(1, byPortNumber, lBaudRate)
            ElseIf TypeOfLaserConnection = FLCONST2.LaserConstants.TypeOfLaserConnection.simulation Then  ' simulation
                FLSCTL2DLL.OpenSimulationLaserConnectionRequest(m_strLaserName)
            Else
            End If
            ' don't reset the connection timer since this instance is being called by frmSerialWorksheet

            If DownloadingToLaserEmbedded = False Then
                ' The tick fires once, 3 seconds later, and decides whether the connection
                ' succeeded.
                tmrCommunicationsConnection.Enabled = True
            End If
        End If
    End Sub

    Public Sub EnableDebug(ByVal state As Boolean)
        FLSCTL2DLL.EnableDebug(state)
    End Sub

    ''' <summary>
    ''' Any message ID sets the flag, so the Tick handler treats the first successful message of any
    ''' kind as proof the link works.
    ''' </summary>
    Private Sub FLSCTL2DLL_LaserMessageSuccess(ByRef strMessageID As String) Handles FLSCTL2DLL.LaserMessageSuccess
        m_booMessageSuccess = True
    End Sub

    Private Sub frmSerialComms_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops any search mode and the controller's scheduler, and disables both timers so no
        ' Tick runs against a closing form.
        m_booSearchLasers = False
        FLSCTL2DLL.StopScheduler()
        tmrCommunicationsConnection.Enabled = False
        tmrUpdateDelay.Enabled = False
    End Sub

    Private Sub tmrCommunicationsConnection_Tick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles tmrCommunicationsConnection.Tick
        ' disable the timer since this routine will fire after timer interval has elapsed
        tmrCommunicationsConnection.Enabled = False

        If m_booMessageSuccess = True Then
            If m_booPortConnectionErrorReceived = False Then ' if false then we have a serialcomms class as we are not checking for error code '6'
                If m_booSerialCommsControllerConnected = True Then

                    ' An empty laser name is treated as a failed connection and reported with
                    ' reason 6 instead of reading the rest of the status.
                    g_LaserData.strLaserName = FLSCTL2DLL.LaserStatus.LaserName.varValue


                    If Not g_LaserData.strLaserName = "" Then
                        ' The modulator-count request is skipped only for the one laser style
                        ' value in the test.
                        If FLSCTL2DLL.LaserStatus.LaserStyle.varValue <> &H82 Then ' no modulators if loser type is a vhp in simmer = (bdit &H2) 
                            FLSCTL2DLL.LaserMsgs.HPFLNumberOfModulators()
                        End If
                        ' Base limits are fetched before the status copy, and
                        ' ModifyBaseParameterLimits runs only after every g_LaserData field below
                        ' has been filled.
                        GetBaseParameterLimits()

                        g_LaserData.byLaserStyle = FLSCTL2DLL.LaserStatus.LaserStyle.varValue
                        g_LaserData.strSerialNumber = FLSCTL2DLL.LaserStatus.SerialNumber.varValue
                        g_LaserData.strMACAddress = FLSCTL2DLL.LaserStatus.MACAddress.varValue
                        g_LaserData.lonMaxOutputPower = FLSCTL2DLL.LaserStatus.MaxOutputPower.varValue
                        g_LaserData.sinMaxDiodeCurrent = FLSCTL2DLL.LaserStatus.MaxDiodeCurrent.varValue
                        ' Several status values arrive as scaled integers and are divided here,
                        ' for example a raw 1250 divided by 100 gives 12.5 and a raw 455 divided
                        ' by 10 gives 45.5.
                        g_LaserData.sinAbsMaxDiodeCurrent = FLSCTL2DLL.LaserStatus.AbsMaxDiodeCurrent.varValue / 100
                        g_LaserData.sinInitialMaxDiodeCurrent = FLSCTL2DLL.LaserStatus.InitialMaxDiodeCurrent.varValue / 100
                        g_LaserData.sinMaxModulatorCurrent = FLSCTL2DLL.LaserStatus.MaxModulatorCurrent.varValue / 100
                        g_LaserData.intOutputPowerHeadroom = FLSCTL2DLL.LaserStatus.OutputPowerHeadroom.varValue
                        g_LaserData.sinOutputThreshold = FLSCTL2DLL.LaserStatus.OutputThreshold.varValue / 10
                        g_LaserData.sinInitialDiodeCalibrationGraphGradient = FLSCTL2DLL.LaserStatus.InitialDiodeCalibrationGraphGradient.varValue / 100
                        g_LaserData.sinInitialDiodeCalibrationGraphYAxisIntercept = FLSCTL2DLL.LaserStatus.InitialDiodeCalibrationGraphYAxisIntercept.varValue / 100
                        g_LaserData.sinCurrentDiodeCalibrationGraphGradient = FLSCTL2DLL.LaserStatus.CurrentDiodeCalibrationGraphGradient.varValue / 100
                        g_LaserData.sinCurrentDiodeCalibrationGraphYAxisIntercept = FLSCTL2DLL.LaserStatus.CurrentDiodeCalibrationGraphYAxisIntercept.varValue / 100
                        g_LaserData.intNumberOfModulators = FLSCTL2DLL.LaserStatus.NumberOfModulators.varValue
                        g_LaserData.vhpConfiguration = FLSCTL2DLL.LaserStatus.VhpConfiguration.varValue
                        g_LaserData.intBuildConfiguration = FLSCTL2DLL.LaserStatus.BuildConfiguration.varValue

                        g_LaserData.booWaterCooled = FLSCTL2DLL.LaserStatus.WaterCooled.varValue
                        g_LaserData.booFibrePierceEnabled = FLSCTL2DLL.LaserStatus.FibrePierceEnabled.varValue
                        g_LaserData.sinFibrePierceScaleFactor = FLSCTL2DLL.LaserStatus.FibrePierceScaleFactor.varValue / 10
                        g_LaserData.sfCaseTemperatureHiAlarmLimit = FLSCTL2DLL.LaserStatus.CaseTemperatureHiAlarmLimit.varValue / 10
                        g_LaserData.sfCaseTemperatureHiWarningLimit = FLSCTL2DLL.LaserStatus.CaseTemperatureHiWarningLimit.varValue / 10
                        g_LaserData.sfSpareTemperatureHiAlarmLimit = FLSCTL2DLL.LaserStatus.SpareTemperatureHiAlarmLimit.varValue / 10
                        g_LaserData.sfSpareTemperatureHiWarningLimit = FLSCTL2DLL.LaserStatus.SpareTemperatureHiWarningLimit.varValue / 10

                        g_LaserData.booPointingDiodeFitted = FLSCTL2DLL.LaserStatus.PointingDiodeFitted.varValue
                        g_LaserData.booFanFitted = FLSCTL2DLL.LaserStatus.FanFitted.varValue
                        g_LaserData.boolShuttersFitted = FLSCTL2DLL.LaserStatus.ShuttersFitted.varValue
                        g_LaserData.booSolenoidFitted = FLSCTL2DLL.LaserStatus.SolenoidFitted.varValue

                        ModifyBaseParameterLimits()

                        ' issue a connection established                                          
                        DoNotify(LaserEvent.NotifyEvents.neConnectionEstablished, m_bytLaserNetworkIDNumber, 0, "")
                    Else
                        ' issue a notify event pass information which provides a reason; = 6
                        DoNotify(LaserEvent.NotifyEvents.neConnectionFailed, m_bytLaserNetworkIDNumber, 6, "")
                    End If
                Else
                    ' still waiting for result, but have we timeout
                    Static intWaitTicks As Short
                    ' intWaitTicks is Static, so the count survives between ticks and between
                    ' connection attempts. Passes that find no connection raise it from 0 to 6.
                    ' The seventh such pass reports failure reason 7 and restarts the count at
                    ' zero.
                    If intWaitTicks > 5 Then
                        intWaitTicks = 0
                        ' issue a notify event pass information which provides a reason; = 7
                        DoNotify(LaserEvent.NotifyEvents.neConnectionFailed, m_bytLaserNetworkIDNumber, 7, "")
                    Else
                        intWaitTicks = intWaitTicks + 1
                    End If
                End If
            Else
                ' issue a notify event pass information which provides a reason;
                DoNotify(LaserEvent.NotifyEvents.neConnectionFailed, m_bytLaserNetworkIDNumber, m_bytPortConnectionError, "")
                ' Clearing the error flag keeps a later tick from reporting the same port error
                ' again.
                m_booPortConnectionErrorReceived = False
            End If
        Else
            ' With no successful message, a failure is reported only when a port error was
            ' flagged; otherwise the tick ends silently.
            If m_booPortConnectionErrorReceived = True Then
                DoNotify(LaserEvent.NotifyEvents.neCommunicationsError, m_bytLaserNetworkIDNumber, m_bytPortConnectionError, "No Laser Found")
                m_booPortConnectionErrorReceived = False
            End If
        End If
    End Sub

    Public Sub StartScheduler()
        FLSCTL2DLL.StartScheduler()
    End Sub

    Public Sub StopScheduler()
        FLSCTL2DLL.StopScheduler()
    End Sub

    Public Sub SetSchedulerInterval(ByVal interval As Double)
        FLSCTL2DLL.SetSchedulerInterval(interval)
    End Sub

    Public Function GetSchedulerInterval() As Double
        GetSchedulerInterval = FLSCTL2DLL.GetSchedulerInterval()
    End Function

    Public Sub LoadScheduler(ByRef strSchedulerTask As String)
        FLSCTL2DLL.AddTaskToScheduler(strSchedulerTask)
    End Sub

    Public Sub UnLoadScheduler(ByRef strSchedulerTask As String)
        FLSCTL2DLL.RemoveTaskFromScheduler(strSchedulerTask)
    End Sub

    Public Sub CheckForLaserParameterSetChanges()
        ' Copies the controller's current parameter-set-changed value into g_LaserData,
        ' overwriting the previous value, whether it is true or false.
        g_LaserData.booActiveParameterSetChanged = FLSCTL2DLL.LaserStatus.ActiveParameterSetChanged.varValue
    End Sub

    Public Sub ResetLaserAlarm()
        FLSCTL2DLL.LaserMsgs.ResetSystem()
    End Sub

    Public Sub ExecuteSingleCommsTask(ByRef strTask As String)
        Dim strCommand() As String
        Dim lonParamIndex As Short
        Dim bytData() As Byte
        Dim varData() As Object
        Dim strData() As String

        ' Field 0 is the task name and later fields are its arguments; a task with fewer fields
        ' than its branch reads raises IndexOutOfRangeException.
        strCommand = Split(strTask, ",")

        If strCommand(0) = "SetLibraryShape" Then
            ChangeEntireLibraryShape(Val(strCommand(1)))
        ElseIf strCommand(0) = "SetProcessCycle" Then
            ChangeEntireProcessCycle(Val(strCommand(1)))
        ElseIf strCommand(0) = "SetEthernetConfiguration" Then
            FLSCTL2DLL.LaserMsgs.SetEthernetConfiguration(Val(strCommand(1)), strCommand(2), strCommand(3), strCommand(4), Val(strCommand(5)))
        ElseIf strCommand(0) = "MemoryWrite" Then
            ' Field 6 holds colon-separated byte values. Index 0 of bytData is never written and
            ' stays 0, so "9:5:7" gives bytData {0, 5, 7}.
            strData = Split(strCommand(6), ":")
            ReDim bytData(UBound(strData))
            For lonParamIndex = 1 To UBound(strData)
                bytData(lonParamIndex) = Val(strData(lonParamIndex))
            Next
            FLSCTL2DLL.LaserMsgs.MemoryWrite(Val(strCommand(1)), Val(strCommand(2)), Val(strCommand(3)), Val(strCommand(4)), Val(strCommand(5)), bytData)
        ElseIf strCommand(0) = "SetTimelock" Then
            ' Clears the stored compliance text before the new timelock request is sent.
            g_LaserData.TimelockCompliance = ""
            FLSCTL2DLL.LaserMsgs.SetTimelock(strCommand(1), strCommand(2), strCommand(3))
        ElseIf strCommand(0) = "SetLaserModulesConfigured" Then
            FLSCTL2DLL.LaserMsgs.SetLaserModulesConfigured(strCommand(1))
        ElseIf strCommand(0) = "SetAdvancedLaserMode" Then
            ' The field count picks the overload: "SetAdvancedLaserMode,a,b" has UBound 2 and
            ' takes the two-argument call, and any other count sends nothing.
            If UBound(strCommand) = 2 Then
                FLSCTL2DLL.LaserMsgs.SetAdvancedLaserMode(strCommand(1), strCommand(2))
            ElseIf UBound(strCommand) = 3 Then
                FLSCTL2DLL.LaserMsgs.SetAdvancedLaserMode(strCommand(1), strCommand(2), strCommand(3))
            ElseIf UBound(strCommand) = 4 Then
                FLSCTL2DLL.LaserMsgs.SetAdvancedLaserMode(strCommand(1), strCommand(2), strCommand(3), strCommand(4))
            End If
        Else
            ' Generic path: every field after the name is converted with Val, so "Name,3,4.5"
            ' passes {3, 4.5}, and a non-numeric field becomes 0.
            If UBound(strCommand) > 0 Then
                ReDim varData(UBound(strCommand) - 1)
                For lonParamIndex = 1 To UBound(strCommand)
                    varData(lonParamIndex - 1) = Val(strCommand(lonParamIndex))
                Next
                ' A task with arguments but an empty name, such as ",5", is skipped rather than
                ' dispatched.
                If strCommand(0) <> "" Then
                    CallByNameEx(FLSCTL2DLL.LaserMsgs, strCommand(0), CallType.Method, varData)
                End If
            Else
                ' A task with no commas calls the named controller message method with no
                ' arguments.
                CallByName(FLSCTL2DLL.LaserMsgs, strCommand(0), CallType.Method)
            End If
        End If
    End Sub

End Class
