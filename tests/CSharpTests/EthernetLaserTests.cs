using System;
using System.Diagnostics;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;
using System.Threading.Tasks;
using LaserSimulator;
using Xunit;

namespace CSharpTests
{
    public class EthernetLaserTests
    {
        // Network namespaces need root, as in CI; elsewhere the test is skipped.
        public sealed class RootFactAttribute : FactAttribute
        {
            [DllImport("libc")]
            static extern uint geteuid();

            public RootFactAttribute()
            {
                if (geteuid() != 0)
                    Skip = "needs root to make network namespaces";
            }
        }

        static Process Start(string file, string arguments)
        {
            return Process.Start(new ProcessStartInfo(file, arguments) { UseShellExecute = false, RedirectStandardOutput = true });
        }

        const string Remove = "ip netns del fvtest-host 2>/dev/null; ip netns del fvtest-laser 2>/dev/null; true";

        static void Sh(string script)
        {
            using (Process sh = Start("sh", "-c \"" + script + "\""))
                Assert.True(sh.WaitForExit(10000) && sh.ExitCode == 0, script);
        }

        // The stand-in laser (stubs/EthernetLaser) runs in one namespace and MINETRO, through
        // tests/EthernetProbe, in another, joined by a veth pair: nothing leaves the machine.
        [RootFact]
        public void SearchFindsTheStandInLaserAndConnectByIpReadsItsName()
        {
            string expected = null;
            var sim = new SimLaser("Cased");
            sim.SimLaserComms.LaserRxData += data => expected = Encoding.ASCII.GetString(data, 5, 16).TrimEnd('\0');
            sim.SimLaserComms.SendCommand(new byte[] { 0x7E, 0x01, 0x21, 0x01, 0x01, 0xD3, 0xB1, 0x7E });
            string bin = AppDomain.CurrentDomain.BaseDirectory;
            Process laser = null, probe = null;
            try
            {
                Sh(Remove + "; ip netns add fvtest-host && ip netns add fvtest-laser"
                    + " && ip -n fvtest-host link set lo up && ip -n fvtest-laser link set lo up"
                    + " && ip link add fvtest-host0 netns fvtest-host type veth peer name fvtest-laser0 netns fvtest-laser"
                    + " && ip -n fvtest-host addr add 10.201.0.1/24 dev fvtest-host0 && ip -n fvtest-host link set fvtest-host0 up"
                    + " && ip -n fvtest-laser addr add 10.201.0.2/24 dev fvtest-laser0 && ip -n fvtest-laser link set fvtest-laser0 up");
                laser = Start("ip", "netns exec fvtest-laser mono " + Path.Combine(bin, "EthernetLaser.exe") + " Cased");
                Task<string> listening = laser.StandardOutput.ReadLineAsync();
                Assert.True(listening.Wait(15000) && listening.Result != null, "stand-in laser did not start");
                probe = Start("ip", "netns exec fvtest-host mono " + Path.Combine(bin, "EthernetProbe.exe") + " 10.201.0.2");
                Task<string> output = probe.StandardOutput.ReadToEndAsync();
                Assert.True(output.Wait(20000), "probe timed out");
                string[] lines = output.Result.Split('\n');

                Assert.Contains("10.201.0.2," + expected + ",", lines[0]);
                Assert.Equal(expected, lines[1]);
            }
            finally
            {
                foreach (Process p in new[] { laser, probe })
                    try { p?.Kill(); } catch (Exception) { } // it may have exited already
                Sh(Remove);
            }
        }
    }
}
