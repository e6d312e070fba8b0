''' <summary>
''' The last shutter diagnostics read from the laser.
''' </summary>
Public Class clsShutterParameters
    ''' <summary>
    ''' These are plain values rather than clsLaserParameter records, so none of them has a demand
    ''' or an update delay.
    ''' </summary>
    Public Property bytShutterDiagNumber As Byte
    ''' <summary>
    ''' This is held as a Double, so the count is not bound to the 0 to 255 range of the Byte
    ''' fields.
    ''' </summary>
    Public Property doubShutterDiagOperationsCount As Double
    Public Property bytShutterDiagFaultCode As Byte
    Public Property bytShutterDiagAddressSwitchVal As Byte
    Public Property bytShutterDiagControlStat As Byte
    Public Property bytShutterDiagPicWarn As Byte
    Public Property bytShutterDiagSensInput As Byte
    Public Property bytShutterDiagCPLDAlarms As Byte
    Public Property bytShutterDiagCPLDWarnings As Byte
    Public Property bytShutterDiagInHouseDiagnostics1 As Byte
    Public Property bytShutterDiagInHouseDiagnostics2 As Byte
End Class
