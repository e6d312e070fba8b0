using System.Linq;
using System.Text;
using LaserSimulator;
using Xunit;

public class SimLaserTests
{
    // Frames a request the way MINETRO sends it: 7E, payload, CRC low/high, 7E, 7E/7D escaped.
    static byte[] Frame(byte[] payload, int crcError = 0)
    {
        ushort crc = 0xFFFF;
        foreach (byte b in payload)
        {
            crc = (ushort)((crc >> 4) ^ (((crc ^ b) & 0x0F) * 0x1081));
            crc = (ushort)((crc >> 4) ^ (((crc ^ (b >> 4)) & 0x0F) * 0x1081));
        }
        crc = (ushort)(crc ^ 0xFFFF ^ crcError);
        var frame = new System.Collections.Generic.List<byte> { 0x7E };
        foreach (byte b in payload.Concat(new[] { (byte)crc, (byte)(crc >> 8) }))
            frame.AddRange(b == 0x7E || b == 0x7D ? new[] { (byte)0x7D, (byte)(b - 0x20) } : new[] { b });
        frame.Add(0x7E);
        return frame.ToArray();
    }

    // Sends [1, request...] and returns the first reply raised on LaserRxData (null when none).
    internal static byte[] Send(SimLaser sim, params byte[] request)
    {
        byte[] reply = null;
        SimulationLaserComms.DataReceived handler = data => reply = reply ?? data;
        sim.SimLaserComms.LaserRxData += handler;
        sim.SimLaserComms.SendCommand(Frame(new byte[] { 1 }.Concat(request).ToArray()));
        sim.SimLaserComms.LaserRxData -= handler;
        return reply;
    }

    static int Get2(byte[] data, int index)
    {
        return data[index] << 8 | data[index + 1];
    }

    [Fact]
    public void ConnectReadsTheModelsIdentityAndModules()
    {
        var sim = new SimLaser("VHP QUBE2");
        byte[] config = Send(sim, 0x21, 1, 1);
        Assert.Equal(new byte[] { 1, 0x21, 1, 1, 0 }, config.Take(5));
        Assert.Equal("VHP QUBE2", Encoding.ASCII.GetString(config, 5, 16).TrimEnd('\0'));
        Assert.Equal(0x81, config[49]);
        Assert.Equal(20000, Get2(config, 52));
        Assert.Equal(2, config[71] & 2);
        Assert.Equal(84, config.Length);
        Assert.Equal(new byte[] { 1, 0x27, 0, 0x00, 0x07, 0xFF, 0xFE }, Send(sim, 0x27));
        Assert.Equal("HDSP 8B7", Encoding.ASCII.GetString(Send(sim, 0x23, 2, 1, 2).Skip(6).ToArray()));
    }

    [Fact]
    public void LaserOnIsReportedByTheNextStatusPoll()
    {
        var sim = new SimLaser("JK1000FL");
        byte[] before = Send(sim, 0x69, 1, 1);
        Assert.Equal(0, before[6]);
        Assert.Equal(new byte[] { 1, 0x02, 0 }, Send(sim, 0x02));
        byte[] status = Send(sim, 0x69, 1, 1);
        Assert.Equal(new byte[] { 1, 0x69, 1, 1, 39, 0 }, status.Take(6));
        Assert.Equal(44, status.Length);
        Assert.Equal(3, status[6]);
        Assert.Equal(4, Send(sim, 0x75)[5] & 4);
        Send(sim, 0x00);
        Assert.Equal(0, Send(sim, 0x50, 1, 1)[5]);
        Assert.Equal(0, Send(sim, 0x75)[5] & 4);
    }

    [Fact]
    public void ParameterSetReadsBackAsSetAndDrivesThePower()
    {
        var sim = new SimLaser("Cased");
        byte[] data = Enumerable.Range(0, 66).Select(i => (byte)(i + 0x30)).ToArray();
        Assert.Equal(new byte[] { 1, 0x5A, 7, 0 }, Send(sim, new byte[] { 0x5A, 7 }.Concat(data).ToArray()));
        byte[] read = Send(sim, 0x5B, 7);
        Assert.Equal(new byte[] { 1, 0x5B, 7, 0 }.Concat(data), read);
        Assert.Equal(data[17], Send(sim, 0x5C)[2 + 7]);
        Assert.Equal(1, Send(sim, 0x5B, 51)[3]);

        Send(sim, 0x53, 1, 1, 1, 0, 0, 0, 7);
        Assert.Equal(new byte[] { 0, 0, 0, 7 }, Send(sim, 0x54, 1, 1, 1).Skip(6));
        Send(sim, 0x02);
        byte[] status = Send(sim, 0x69, 1, 1);
        Assert.Equal(7, status[21]);
        // The set's mean current (bytes 24-25) drives the power along Cased's line: 500 W plus 2 % at 0.06 A.
        Assert.Equal(500 * 102 * Get2(data, 24) / 6 / 100, Get2(status, 7) << 16 | Get2(status, 9));
    }

    [Fact]
    public void ShapesAndProcessCyclesAreKeptInTheLibraries()
    {
        var sim = new SimLaser("Rack");
        byte[] shape = Encoding.ASCII.GetBytes("Ramp".PadRight(16, '\0')).Concat(new byte[] { 0, 100, 0, 10, 0, 50, 0, 20 }).ToArray();
        Assert.Equal(new byte[] { 1, 0x56, 12, 0 }, Send(sim, new byte[] { 0x56, 12 }.Concat(shape).ToArray()));
        Assert.Equal(new byte[] { 1, 0x57, 12, 0 }.Concat(shape), Send(sim, 0x57, 12));
        byte[] library = Send(sim, 0x61);
        Assert.Equal(new byte[] { 1, 0x61, 0, 0x03, 0xE6, 12 }, library);
        Send(sim, 0x62, 12);
        Assert.Equal(5, Send(sim, 0x61).Length);

        byte[] cycle = Encoding.ASCII.GetBytes("Cycle".PadRight(16, '\0')).Concat(new byte[] { 3, 1, 0, 200 }).ToArray();
        Send(sim, new byte[] { 0x63, 4 }.Concat(cycle).ToArray());
        Assert.Equal(new byte[] { 1, 0x64, 4, 0 }.Concat(cycle), Send(sim, 0x64, 4));
        Assert.Equal(4, Send(sim, 0x67)[5]);
    }

    [Fact]
    public void ControlsAreLoggedInTheEventLog()
    {
        var sim = new SimLaser("Cabinet");
        Send(sim, 0x02);
        byte[] log = Send(sim, 0xA6, 1);
        Assert.Equal(new byte[] { 1, 0xA6, 0, 2, 1 }, log.Take(5));
        Assert.Equal(System.DateTime.Now.Year % 100, log[9]);
        Assert.Equal(2, Get2(log, 10));
        Assert.Equal(8, log[12]);
    }

    [Fact]
    public void MemoryReadReturnsWhatWasWrittenUntilErased()
    {
        var sim = new SimLaser("QUBE2");
        Assert.Equal(new byte[] { 1, 0x82, 2, 1, 7, 0 }, Send(sim, 0x82, 2, 1, 7, 0, 3, 0, 220, 0, 2, 0x7E, 0x7D));
        Assert.Equal(new byte[] { 1, 0x83, 2, 1, 7, 0, 3, 0, 220, 0, 0x7E, 0x7D }, Send(sim, 0x83, 2, 1, 7, 0, 3, 0, 220, 0, 2));
        Send(sim, 0x86, 2, 1, 7, 0, 3, 0, 0);
        Assert.Equal(new byte[] { 0, 0 }, Send(sim, 0x83, 2, 1, 7, 0, 3, 0, 220, 0, 2).Skip(10));
    }

    [Fact]
    public void FrameWithBadCrcGetsNoReply()
    {
        var sim = new SimLaser("Cased");
        byte[] reply = null;
        sim.SimLaserComms.LaserRxData += data => reply = data;
        sim.SimLaserComms.SendCommand(Frame(new byte[] { 1, 0x21, 1, 1 }, 1));
        Assert.Null(reply);
        sim.SimLaserComms.SendCommand(Frame(new byte[] { 1, 0x21, 1, 1 }));
        Assert.NotNull(reply);
    }
}
