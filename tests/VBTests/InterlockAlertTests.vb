Imports System.Reflection
Imports System.Threading
Imports PRIRIVIK
Imports Xunit

''' <summary>
''' The main window's Interlocks ALERT (modFunctions.AnInterlockIsOpen) on the simulated lasers whose
''' interlock reads differ: 0x75 (styles 129 and 1, with and without a VHP cabinet) and 0x77 (130).
''' </summary>
Public Class InterlockAlertTests

    ' Reads the laser's interlocks as the start form's timer does, until the ALERT check gives open.
    Private Shared Function AlertBecomes(ByVal server As LaserServer, ByVal task As String, ByVal open As Boolean) As Boolean
        Dim start As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(FiberView.frmStart))
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do
            server.SerialConnection.ExecuteSingleCommunicationsTask(task)
            Thread.Sleep(300)
            Application.DoEvents()
            Run(start, "ReadInterlockStatus")
            If CBool(Run("modFunctions", "AnInterlockIsOpen")) = open Then Return True
        Loop While watch.ElapsedMilliseconds < 5000
        Return False
    End Function

    <Theory>
    <InlineData("Rack", "ReadLaserHPFLInterlockStatus")>
    <InlineData("VHP QUBE2", "ReadLaserHPFLInterlockStatus")>
    <InlineData("JK1000FL", "ReadLaserHPFLInterlockStatus")>
    <InlineData("200WAC", "ReadInterlockStatus,0")>
    Public Sub NoInterlockAlertUntilTheLaserLocks(ByVal model As String, ByVal task As String)
        Dim server As LaserServer = Connect(model)
        Dim spec As Object = Setting("modLaserDefs", "clsLaserSpec")
        spec.byLaserStyle = server.LaserData.byLaserStyle
        spec.vhpConfiguration = server.LaserData.vhpConfiguration
        Assert.True(AlertBecomes(server, task, False))
        Member(Member(Member(server.SerialConnection.GetCommsController, "MINETRODLL"), "simLaser"), "laser").LockStatus = CByte(1)
        Assert.True(AlertBecomes(server, task, True))
    End Sub
End Class
