''' <summary>
''' Stores device readings as value-and-timestamp pairs. DataRecord holds one untyped value and the
''' time it was recorded. DeviceData groups three records: version, memory device manufacturer code
''' and memory device ID. Its constructor creates each record, so callers can read or write through
''' them at once, or replace a whole record with the property setters.
''' </summary>
Public Class DataRecord
    '*** local copy of property values ***
    Private mvarValue As Object
    Private mdatTimeStamp As DateTime

    '*** public interface for properties ***
    Public Property varValue() As Object
        Get
            '*** retrieve value ***
            varValue = mvarValue
        End Get
        Set(ByVal vData As Object)
            '*** assign value ***
            mvarValue = vData
        End Set
    End Property

    Public Property datTimeStamp() As DateTime
        Get
            '*** retrieve value ***
            datTimeStamp = mdatTimeStamp
        End Get
        Set(ByVal vData As DateTime)
            '*** assign value ***
            mdatTimeStamp = vData
        End Set
    End Property

    '*** initialise new instance ***
    Public Sub New()
        mvarValue = New Object
        ' The object created just above is discarded, so a new record's value starts as a boxed
        ' integer 0.
        mvarValue = 0
        ' The timestamp is set only here and by datTimeStamp; assigning varValue does not refresh
        ' it, so callers must update it themselves.
        mdatTimeStamp = DateTime.Now
    End Sub

End Class


Public Class DeviceData
    Private m_Version As DataRecord
    Private m_MemoryDeviceManufacturersCode As DataRecord
    Private m_MemoryDeviceID As DataRecord

    Public Property Version() As DataRecord
        Get
            Return m_Version
        End Get
        Set(ByVal value As DataRecord)
            m_Version = value
        End Set
    End Property

    Public Property MemoryDeviceManufacturersCode() As DataRecord
        Get
            Return m_MemoryDeviceManufacturersCode

        End Get
        Set(ByVal value As DataRecord)
            m_MemoryDeviceManufacturersCode = value
        End Set
    End Property

    Public Property MemoryDeviceID() As DataRecord
        Get
            Return m_MemoryDeviceID
        End Get
        Set(ByVal value As DataRecord)
            m_MemoryDeviceID = value
        End Set
    End Property

    ''' <summary>
    ''' Each field gets its own DataRecord, so the three properties are non-null until a setter
    ''' assigns Nothing.
    ''' </summary>
    Public Sub New()
        m_Version = New DataRecord
        m_MemoryDeviceManufacturersCode = New DataRecord
        m_MemoryDeviceID = New DataRecord
    End Sub


End Class
