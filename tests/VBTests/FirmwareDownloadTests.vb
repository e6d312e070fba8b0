Imports System.IO
Imports System.Runtime.InteropServices
Imports Xunit

''' <summary>
''' The start form's Download Embedded Catalogues against the stand-in Ethernet laser
''' (stubs/EthernetLaser), as EthernetLaserTests runs it: the laser in one network namespace,
''' FiberView (tests/DownloadProbe) in another, joined by a veth pair; nothing leaves the machine.
''' </summary>
Public Class FirmwareDownloadTests

    ' Network namespaces need root, as in CI; elsewhere the test is skipped.
    Public NotInheritable Class RootFactAttribute
        Inherits FactAttribute

        <DllImport("libc")>
        Private Shared Function geteuid() As UInteger
        End Function

        Public Sub New()
            If geteuid() <> 0 Then Skip = "needs root to make network namespaces"
        End Sub
    End Class

    Private Const Remove As String = "ip netns del fvdl-host 2>/dev/null; ip netns del fvdl-laser 2>/dev/null; true"

    Private Shared Function Start(ByVal file As String, ByVal arguments As String, Optional ByVal home As String = Nothing) As Process
        Dim info As New ProcessStartInfo(file, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        If home IsNot Nothing Then info.EnvironmentVariables("HOME") = home
        Return Process.Start(info)
    End Function

    Private Shared Sub Sh(ByVal script As String)
        Using sh As Process = Start("sh", "-c """ & script & """")
            Assert.True(sh.WaitForExit(10000) AndAlso sh.ExitCode = 0, script)
        End Using
    End Sub

    ' A file downloaded to the laser verifies; a file the laser does not hold fails the verify.
    <RootFact>
    Public Sub DownloadedFirmwareVerifiesAndAnotherFileDoesNot()
        Dim bin As String = AppDomain.CurrentDomain.BaseDirectory
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Dim random As New Random()
        For Each name As String In {"DSP_a.ldr", "DSP_b.ldr"}
            Dim bytes(699) As Byte
            random.NextBytes(bytes)
            File.WriteAllBytes(Path.Combine(dir, name), bytes)
        Next
        Dim laser As Process = Nothing, probe As Process = Nothing
        Try
            Sh(Remove & "; ip netns add fvdl-host && ip netns add fvdl-laser" &
               " && ip -n fvdl-host link set lo up && ip -n fvdl-laser link set lo up" &
               " && ip link add fvdl-host0 netns fvdl-host type veth peer name fvdl-laser0 netns fvdl-laser" &
               " && ip -n fvdl-host addr add 10.202.0.1/24 dev fvdl-host0 && ip -n fvdl-host link set fvdl-host0 up" &
               " && ip -n fvdl-laser addr add 10.202.0.2/24 dev fvdl-laser0 && ip -n fvdl-laser link set fvdl-laser0 up")
            laser = Start("ip", "netns exec fvdl-laser mono " & Path.Combine(bin, "EthernetLaser.exe") & " Cased")
            Dim listening As Task(Of String) = laser.StandardOutput.ReadLineAsync()
            Assert.True(listening.Wait(15000) AndAlso listening.Result IsNot Nothing, "stand-in laser did not start")
            ' The probe keeps its registry (search settings) in a home of its own.
            probe = Start("ip", "netns exec fvdl-host mono " & Path.Combine(bin, "DownloadProbe.exe") & " " & Path.Combine(dir, "DSP_a.ldr") & " " & Path.Combine(dir, "DSP_b.ldr"), dir)
            Dim output As Task(Of String) = probe.StandardOutput.ReadToEndAsync()
            Assert.True(output.Wait(90000), "probe timed out")
            Dim complete As String = Global.My.Resources.FiberViewResource.rs_DownloadComplete & "  " & Global.My.Resources.FiberViewResource.rs_PowerCycleTheLaser
            Assert.Equal({complete, complete, "Verify failed..."}, output.Result.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries))
        Finally
            For Each p As Process In {laser, probe}
                Try
                    p?.Kill()
                Catch ex As InvalidOperationException ' it may have exited already
                Catch ex As ComponentModel.Win32Exception ' or exited while Mono still counts it running
                End Try
            Next
            Sh(Remove)
            Directory.Delete(dir, True)
        End Try
    End Sub

End Class
