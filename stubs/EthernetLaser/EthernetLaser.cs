// Stands in for a laser's Ethernet interface, which this machine does not have: listens on UDP
// port 9003 and hands each request datagram (a framed command, as MINETRO's EthernetControl
// sends it) to the simulated laser of 013 (SimLaser, model from the first argument, default
// "Cased"); the unframed reply that SimulationLaserComms raises is framed again (7E, payload,
// CRC low/high, 7E, with 7E/7D escaped as 7D 5E/7D 5D) and sent back to the sender. The search
// broadcast is the 0x21 block-1 request, so its framed reply is the discovery answer MINETRO's
// search parses (name at raw offset 6, label at 21, MAC at 38, at least 88 bytes).
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Sockets;
using LaserSimulator;

namespace EthernetLaser
{
    static class Program
    {
        static UdpClient udp;
        static IPEndPoint sender;

        static void Main(string[] args)
        {
            SimLaser laser = new SimLaser(args.Length > 0 ? args[0] : "Cased");
            laser.SimLaserComms.LaserRxData += Reply;
            udp = new UdpClient(9003);
            Console.WriteLine("Laser " + (args.Length > 0 ? args[0] : "Cased") + " listening on UDP port 9003");
            while (true)
            {
                IPEndPoint from = new IPEndPoint(IPAddress.Any, 0);
                byte[] request = udp.Receive(ref from);
                // SendCommand raises LaserRxData before it returns, on this thread.
                sender = from;
                laser.SimLaserComms.SendCommand(request);
            }
        }

        static void Reply(byte[] payload)
        {
            byte[] frame = Frame(payload);
            udp.Send(frame, frame.Length, sender);
        }

        static byte[] Frame(byte[] payload)
        {
            ushort crc = 0xFFFF;
            foreach (byte b in payload)
            {
                crc = (ushort)((crc >> 4) ^ (((crc ^ b) & 0x0F) * 0x1081));
                crc = (ushort)((crc >> 4) ^ (((crc ^ (b >> 4)) & 0x0F) * 0x1081));
            }
            crc ^= 0xFFFF;
            List<byte> data = new List<byte>(payload) { (byte)crc, (byte)(crc >> 8) };
            List<byte> frame = new List<byte> { 0x7E };
            foreach (byte b in data)
            {
                if (b == 0x7E || b == 0x7D)
                    frame.AddRange(new byte[] { 0x7D, (byte)(b - 0x20) });
                else
                    frame.Add(b);
            }
            frame.Add(0x7E);
            return frame.ToArray();
        }
    }
}
