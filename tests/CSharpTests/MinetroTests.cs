using System.Collections.Generic;
using System.Reflection;
using Xunit;

namespace CSharpTests
{
    // Run alone: they show MINETRO's debug window, and Mono's drawing is not safe with forms on
    // several threads at once.
    [CollectionDefinition("MinetroAlone", DisableParallelization = true)]
    public class MinetroAloneCollection { }

    [Collection("MinetroAlone")]
    public class MinetroTests
    {
        // The frame MINETRO writes for a send, taken from its debug output.
        static byte[] SentFrame(MINETRO.MINETRO port, byte[] command)
        {
            byte[] frame = null;
            MINETRO.MINETRO.DebugOutString capture = (s, d, e) => { if (s == "Tx [") frame = d; };
            port.PrintDebugOutString += capture;
            port.EnableDebug(true);
            port.SendCommand(1, command);
            port.EnableDebug(false);
            port.PrintDebugOutString -= capture;
            return frame;
        }

        // Hands a frame to MINETRO's receive path as a network packet.
        static void Receive(MINETRO.MINETRO port, byte[] frame)
        {
            typeof(MINETRO.MINETRO).GetMethod("etherControl_LaserRxData", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(port, new object[] { frame });
        }

        [Fact]
        public void SendCommandFramesTheSearchRequestWithItsCrc()
        {
            var port = new MINETRO.MINETRO();

            Assert.Equal(new byte[] { 0x7E, 0x01, 0x21, 0x01, 0x01, 0xD3, 0xB1, 0x7E }, SentFrame(port, new byte[] { 0x21, 0x01, 0x01 }));
        }

        [Fact]
        public void FrameWithBadCrcIsReportedAsChecksumError()
        {
            var port = new MINETRO.MINETRO();
            var received = new List<byte[]>();
            byte[] failed = null;
            port.LaserRxData += d => received.Add(d);
            port.LaserChecksumError += d => failed = d;
            byte[] frame = SentFrame(port, new byte[] { 0x50, 0x7E, 0x01 });
            frame[frame.Length - 2] ^= 0x01;

            Receive(port, frame);

            Assert.Empty(received);
            Assert.Equal(new byte[] { 0x01, 0x50, 0x7E, 0x01 }, failed);
        }
    }
}
