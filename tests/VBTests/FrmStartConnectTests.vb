Imports System.Reflection
Imports PRIRIVIK
Imports Xunit

''' <summary>
''' The start form's connect: the connection type that its tabs chose picks the route it opens.
''' </summary>
Public Class FrmStartConnectTests

    ' A connect by IP address (IP Address tab, or a laser the search found on the network) opens
    ' the Ethernet route to that address, not the serial one.
    <Fact>
    Public Sub ConnectByIpAddressOpensTheEthernetRoute()
        Dim appDefs As Type = GetType(FiberView.frmStart).Assembly.GetType("FiberView.modAppDefs")
        Dim connType As PropertyInfo = appDefs.GetProperty("typeOfLaserCommunication", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static)
        Dim address As PropertyInfo = appDefs.GetProperty("strIPAddress", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static)
        Dim oldType As Object = connType.GetValue(Nothing), oldAddress As Object = address.GetValue(Nothing)
        Dim oldServer As LaserServer = FiberView.frmStart.LaserServerConnection
        Dim server As New LaserServer
        Dim start As New FiberView.frmStart
        Try
            FiberView.frmStart.LaserServerConnection = server
            connType.SetValue(Nothing, FLCONST2.LaserConstants.TypeOfLaserConnection.ETHERNET)
            address.SetValue(Nothing, "10.200.0.2")
            start.MakeServerCommunicationsConnection()
            Dim status As TextBox = GetType(FiberView.frmStart).GetProperty("txBxConStatus", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(start)
            Assert.Equal(Global.My.Resources.FiberViewResource.rs_Connecting_to_Ethernet_connection & vbCrLf & Global.My.Resources.FiberViewResource.rs_IP_Address & ":10.200.0.2", status.Text)
        Finally
            start.Dispose()
            server.SerialConnection.CloseConnection()
            FiberView.frmStart.LaserServerConnection = oldServer
            connType.SetValue(Nothing, oldType)
            address.SetValue(Nothing, oldAddress)
        End Try
    End Sub

End Class
