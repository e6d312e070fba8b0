''' <summary>
''' Names each bit of seven shutter diagnostic bytes and passes the live bytes and operation count
''' through from frmStart.LaserServerConnection.LaserData.clsShutterDiagnostics. The constructor
''' resizes the name table to 8 rows by 9 columns. Rows 0 to 6 map to control status, PIC warnings,
''' sensor inputs, CPLD alarms, CPLD warnings and the two in-house bytes, with column b naming bit
''' b, so the order of the entries must follow the bit order. The default property stores
''' "Unallocated" on read for any empty entry, so blanked cells such as (0,7) or (4,6), and the
''' unset row 7 and column 8, read back as "Unallocated".
''' </summary>
Friend Class clsShutterDiagnostics

#Region " Constants "

    Private numberOfParameterSets As Integer

#End Region

#Region " Constants "

    Public ReadOnly bytNumberOfShuttersFitted As Byte = 4

#End Region

#Region " Properties "

    Private m_strShutterParameterNames(,) As String = New String(7, 8) {}
    Private m_doubShutterOperations() As Double
    Private m_byShutterControlStatus As Byte
    Private m_byShutterPICWarnings As Byte
    Private m_byShutterSensorInputs As Byte
    Private m_byShutterCPLDAlarms As Byte
    Private m_byShutterCPLDWarnings As Byte
    Private m_byShutterInHouseDiagnostics1 As Byte
    Private m_byShutterInHouseDiagnostics2 As Byte
    Private m_byShutterNumber As Byte

    Default Public Property strShutterParameterNames(ByVal parameterCollection As Integer, ByVal parameter As Integer) As String
        Get
            If String.IsNullOrEmpty(m_strShutterParameterNames(parameterCollection, parameter)) Then m_strShutterParameterNames(parameterCollection, parameter) = "Unallocated"
            Return m_strShutterParameterNames(parameterCollection, parameter)
        End Get
        Set(value As String)
            m_strShutterParameterNames(parameterCollection, parameter) = value
        End Set
    End Property

    Public ReadOnly Property doubShutterOperations As Double
        Get
            Return frmStart.LaserServerConnection.LaserData.clsShutterDiagnostics.doubShutterDiagOperationsCount
        End Get
    End Property

    Public ReadOnly Property byShutterControlStatus As Byte
        Get
            Return frmStart.LaserServerConnection.LaserData.clsShutterDiagnostics.bytShutterDiagControlStat
        End Get
    End Property

    Public ReadOnly Property byShutterPICWarnings As Byte
        Get
            Return frmStart.LaserServerConnection.LaserData.clsShutterDiagnostics.bytShutterDiagPicWarn
        End Get
    End Property

    Public ReadOnly Property byShutterSensorInputs As Byte
        Get
            Return frmStart.LaserServerConnection.LaserData.clsShutterDiagnostics.bytShutterDiagSensInput
        End Get
    End Property

    Public ReadOnly Property byShutterCPLDAlarms As Byte
        Get
            Return frmStart.LaserServerConnection.LaserData.clsShutterDiagnostics.bytShutterDiagCPLDAlarms
        End Get
    End Property

    Public ReadOnly Property byShutterCPLDWarnings As Byte
        Get
            Return frmStart.LaserServerConnection.LaserData.clsShutterDiagnostics.bytShutterDiagCPLDWarnings
        End Get
    End Property

    Public ReadOnly Property byShutterInHouseDiagnostics1 As Byte
        Get
            Return frmStart.LaserServerConnection.LaserData.clsShutterDiagnostics.bytShutterDiagInHouseDiagnostics1
        End Get
    End Property

    Public ReadOnly Property byShutterInHouseDiagnostics2 As Byte
        Get
            Return frmStart.LaserServerConnection.LaserData.clsShutterDiagnostics.bytShutterDiagInHouseDiagnostics2
        End Get
    End Property

    Public ReadOnly Property byShutterNumber As String
        Get
            Return frmStart.LaserServerConnection.LaserData.clsShutterDiagnostics.bytShutterDiagNumber
        End Get
    End Property


#End Region

#Region " Initialization "

    Public Sub New()
        'these parameter sets can be adjusted to suit the laser installation. The top parameter set can also be changed to other colums
        numberOfParameterSets = 7
        ReDim m_strShutterParameterNames(numberOfParameterSets, 8)


        'this needs to be in order!
        'so the 8 top parameters are in bytShutterDiagControlStat
        strShutterParameterNames(0, 0) = "Enable State"
        strShutterParameterNames(0, 1) = "Remote state"
        strShutterParameterNames(0, 2) = "Remote Input State"
        strShutterParameterNames(0, 3) = "Shutter Request State"
        strShutterParameterNames(0, 4) = "Shutter Command State"
        strShutterParameterNames(0, 5) = "24V Fibre Test Supply State"
        strShutterParameterNames(0, 6) = "Alignment Laser Request State"
        strShutterParameterNames(0, 7) = "Laser Enable State"

        strShutterParameterNames(0, 7) = ""

        ' and the 8 second top parameters are in bytShutterDiagPicWarn
        strShutterParameterNames(1, 0) = "Datum Failure Warning"
        strShutterParameterNames(1, 1) = "Datum Position Warning"
        strShutterParameterNames(1, 2) = "No Rotation Warning"
        strShutterParameterNames(1, 3) = "Reverse Rotation Warning"
        strShutterParameterNames(1, 4) = "Motor Transmission Warning"
        strShutterParameterNames(1, 5) = "FCMS Optocoupler Warning"
        strShutterParameterNames(1, 6) = "Fibre Interface Temp Optocoupler Warning"
        strShutterParameterNames(1, 7) = "Unallocated"

        ' and the 8 third top parameters are in bytShutterDiagSensInput
        strShutterParameterNames(2, 0) = "Shutter Closed Switch State"
        strShutterParameterNames(2, 1) = "Shutter Not Closed Switch State"
        strShutterParameterNames(2, 2) = "Shutter Open Switch State"
        strShutterParameterNames(2, 3) = "Shutter Temperature  State"
        strShutterParameterNames(2, 4) = "FCMS State"
        strShutterParameterNames(2, 5) = "Fibre Interface Temperature State"
        strShutterParameterNames(2, 6) = "Work Chamber Switch 1 State"
        strShutterParameterNames(2, 7) = "Work Chamber Switch 2 State"

        ' and the 8 fourth top parameters are in bytShutterDiagCPLDAlarms
        strShutterParameterNames(3, 0) = "Relay Open Alarm"
        strShutterParameterNames(3, 1) = "Shutter Temperature Alarm"
        strShutterParameterNames(3, 2) = "Shutter Position Feedback Alarm"
        strShutterParameterNames(3, 3) = "Shutter Open Alarm"
        strShutterParameterNames(3, 4) = "24V Sensor Supply Alarm"
        strShutterParameterNames(3, 5) = "Relay Closed Alarm"
        strShutterParameterNames(3, 6) = "Alarm Code : "

        strShutterParameterNames(3, 7) = ""

        ' and the 8 fifth top parameters are in bytShutterDiagCPLDWarnings
        strShutterParameterNames(4, 0) = "Work Chamber Switch Sequence Warning"
        strShutterParameterNames(4, 1) = "Work Chamber Switch Warning"
        strShutterParameterNames(4, 2) = "FCMS Warning"
        strShutterParameterNames(4, 3) = "Fibre Interface Temperature Warning"
        strShutterParameterNames(4, 4) = "Shutter Closed Warning"
        strShutterParameterNames(4, 5) = "Shutter Encoder Warning"
        strShutterParameterNames(4, 6) = ""

        strShutterParameterNames(4, 7) = ""

        ' and the 8 sixth top parameters are in bytShutterDiagInHouseDiagnostics1
        strShutterParameterNames(5, 0) = "Shutter Position OK In"
        strShutterParameterNames(5, 1) = "Shutter Position OK Out"
        strShutterParameterNames(5, 2) = "Other Relay OK"
        strShutterParameterNames(5, 3) = "Close Relay"
        strShutterParameterNames(5, 4) = "Relay Close"
        strShutterParameterNames(5, 5) = "Relay OK"
        strShutterParameterNames(5, 6) = "Shutter open Request BDI In"
        strShutterParameterNames(5, 7) = "Shutter open Request BDI Out"

        ' and the 8 seventh top parameters are in bytShutterDiagInHouseDiagnostics2
        strShutterParameterNames(6, 0) = "Ext Switch Sequence Reset"
        strShutterParameterNames(6, 1) = "BDI Reset"
        strShutterParameterNames(6, 2) = "Counter Reset"
        strShutterParameterNames(6, 3) = "Motor Run"
        strShutterParameterNames(6, 4) = "Shutter Open Request"
        strShutterParameterNames(6, 5) = "Open Shutter"
        strShutterParameterNames(6, 6) = "Alignment Laser Request"
        strShutterParameterNames(6, 7) = "Alignment Laser Drive"

    End Sub

#End Region

End Class
