''' <summary>
''' Version and memory device of one laser device, as text. strVersion stays Nothing until the
''' laser has reported it; the comms form reads the hardware information again while it is.
''' </summary>
Public Class DeviceData
    Public Property strVersion As String
    Public Property strMemoryDeviceManufacturersCode As String
    Public Property strMemoryDeviceID As String
End Class
