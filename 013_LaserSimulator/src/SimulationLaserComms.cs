using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace LaserSimulator
{
    /// <summary>
    /// The simulated laser's end of the link. SendCommand takes a framed request (7E, payload,
    /// CRC low/high, 7E, with 7E/7D escaped as 7D 5E/7D 5D), answers it from the Laser state and
    /// raises LaserRxData with the unframed reply [laser id, command, echoed header, status, data].
    /// A request is [laser id, command, the header bytes its reply echoes, data]; a Set lays its
    /// data out as the matching Read reply lays them out after its status byte. Values are sent
    /// high byte first. Every command arrives on its own thread, so the state is read and changed
    /// under a lock.
    /// </summary>
    public class SimulationLaserComms
    {
        public delegate void DataReceived(byte[] data);
        public event DataReceived LaserRxData;

        // Capacity of the shape library and of the process cycle library.
        const int MaxShapeSegments = 1000;
        const int MaxProcessCycleSteps = 500;

        Laser laser;
        // Values the laser keeps that Laser.cs has no field for, by "command,header" key.
        Dictionary<string, byte[]> store = new Dictionary<string, byte[]>();
        // Flash contents by (device << 32 | address).
        Dictionary<long, byte> memory = new Dictionary<long, byte>();
        // Event log entries 1 to 60: minute, hour, day, month, year, code (2), state, set (2).
        Dictionary<int, byte[]> eventLog = new Dictionary<int, byte[]>();
        DateTime lastTick = DateTime.Now;
        double systemSeconds, laserSeconds, diodeSeconds;

        public SimulationLaserComms(Laser laserState)
        {
            laser = laserState;
        }

        public void SendCommand(byte[] framedCommand)
        {
            byte[] request = Unframe(framedCommand);
            if (request == null)
                return;
            byte[] reply, readBack = null;
            byte read;
            lock (laser)
            {
                Tick();
                reply = Answer(request);
                if (reply != null && ReadBack.TryGetValue(request[1], out read))
                    readBack = Answer(new byte[] { request[0], read, request[2] });
            }
            DataReceived handler = LaserRxData;
            if (reply != null && handler != null)
                handler(reply);
            if (readBack != null && handler != null)
                handler(readBack);
        }

        /// <summary>
        /// A library write or delete is followed by the entry as it now reads (0x57 shape, 0x64
        /// cycle): the decoder keeps a library entry only from those read replies, and PRIRIVIK
        /// takes the kept entry back once the update delay of a write has run out.
        /// </summary>
        static readonly Dictionary<byte, byte> ReadBack = new Dictionary<byte, byte> { { 0x56, 0x57 }, { 0x62, 0x57 }, { 0x63, 0x64 } };

        #region Framing
        /// <summary>
        /// Strips the delimiters, undoes the escapes and checks the CRC. Returns the payload
        /// [laser id, command, ...] without the CRC, or null for a short frame or a bad CRC.
        /// </summary>
        static byte[] Unframe(byte[] frame)
        {
            if (frame == null)
                return null;
            int start = Array.IndexOf(frame, (byte)0x7E);
            int end = Array.LastIndexOf(frame, (byte)0x7E);
            List<byte> data = new List<byte>();
            for (int i = start + 1; i < end; i++)
                data.Add(frame[i] == 0x7D && i + 1 < end ? (byte)(frame[++i] + 0x20) : frame[i]);
            if (start < 0 || data.Count < 4)
                return null;
            byte[] payload = data.GetRange(0, data.Count - 2).ToArray();
            ushort crc = Checksum(payload);
            if (data[data.Count - 2] != (byte)crc || data[data.Count - 1] != (byte)(crc >> 8))
                return null;
            return payload;
        }

        /// <summary>
        /// CRC-16 computed a nibble at a time (low nibble first), preset FFFF, result inverted.
        /// </summary>
        static ushort Checksum(byte[] data)
        {
            ushort crc = 0xFFFF;
            foreach (byte b in data)
            {
                crc = (ushort)((crc >> 4) ^ (((crc ^ b) & 0x0F) * 0x1081));
                crc = (ushort)((crc >> 4) ^ (((crc ^ (b >> 4)) & 0x0F) * 0x1081));
            }
            return (ushort)(crc ^ 0xFFFF);
        }
        #endregion

        #region Helpers
        static byte[] B2(int value)
        {
            return new byte[] { (byte)(value >> 8), (byte)value };
        }

        static byte[] B4(long value)
        {
            return new byte[] { (byte)(value >> 24), (byte)(value >> 16), (byte)(value >> 8), (byte)value };
        }

        static int Get2(byte[] data, int index)
        {
            return At(data, index) << 8 | At(data, index + 1);
        }

        static long Get4(byte[] data, int index)
        {
            return (long)Get2(data, index) << 16 | (uint)Get2(data, index + 2);
        }

        static byte At(byte[] data, int index)
        {
            return index < data.Length ? data[index] : (byte)0;
        }

        static byte[] Part(byte[] data, int index, int length)
        {
            byte[] part = new byte[length];
            for (int i = 0; i < length; i++)
                part[i] = At(data, index + i);
            return part;
        }

        /// <summary>
        /// "0x01,0xC2" (the form Laser.cs keeps bytes in) gives { 0x01, 0xC2 }; null gives none.
        /// </summary>
        static byte[] Hex(string text)
        {
            return (text ?? "").Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries)
                .Select(s => Convert.ToByte(s.Trim(), 16)).ToArray();
        }

        static string HexText(byte[] data)
        {
            return string.Join(",", data.Select(b => String.Format("0x{0:X2}", b)));
        }

        static byte[] Text(string text, int length)
        {
            return Part(Encoding.ASCII.GetBytes(text ?? ""), 0, length);
        }

        static int Bit(bool set, int mask)
        {
            return set ? mask : 0;
        }

        /// <summary>
        /// The value kept under key, as length bytes (0: as kept); zeros when none was kept.
        /// </summary>
        byte[] Stored(string key, int length)
        {
            byte[] value;
            return store.TryGetValue(key, out value) ? Part(value, 0, length > 0 ? length : value.Length) : new byte[length];
        }

        Laser.parameterSet ActiveSet
        {
            get { return laser.ParameterSets[Math.Min((int)laser.ActiveParamSet, 50)]; }
        }

        /// <summary>
        /// Runs the on-time counters (minutes) and the output power from the laser state: while on,
        /// the power follows the active set's mean current demand (A x 100) along the line that gives
        /// the rated power plus its headroom (%) at the initial maximum diode current (A x 100), in
        /// the units FiberView reads for the style (watts for 0x81, tenths of a watt for the others).
        /// </summary>
        void Tick()
        {
            DateTime now = DateTime.Now;
            double seconds = (now - lastTick).TotalSeconds;
            lastTick = now;
            systemSeconds += seconds;
            if (laser.LaserState == 3)
                laserSeconds += seconds;
            if (laser.LaserState != 0)
                diodeSeconds += seconds;
            laser.SystemOnTime = laser.sysStartTime + (int)(systemSeconds / 60);
            laser.LaserOnTime = laser.lasStartTime + (int)(laserSeconds / 60);
            laser.DiodeOnTime = laser.dioStartTime + (int)(diodeSeconds / 60);
            laser.LaserPower = laser.LaserState == 3 ? (int)(laser.MaxOutputPower * (100.0 + laser.OutputPowerHeadroom) * Get2(ActiveSet.MeanCurrentDemand, 0)
                / laser.InititialMaxDiodeCurrent / (laser.LaserStyle == 0x81 ? 100 : 10)) : 0;
        }

        /// <summary>
        /// Adds an entry to the 60-entry event log at LogPointer and moves the pointer on. The state
        /// is logged as the flag frmEventLogs reads: 1 off, 2 starting, 4 standby, 8 on.
        /// </summary>
        void LogEvent(int code)
        {
            DateTime now = DateTime.Now;
            List<byte> entry = new List<byte> { (byte)now.Minute, (byte)now.Hour, (byte)now.Day, (byte)now.Month, (byte)(now.Year % 100) };
            entry.AddRange(B2(code));
            entry.Add((byte)(1 << laser.LaserState));
            entry.AddRange(B2(laser.ActiveParamSet));
            int slot = laser.LogPointer < 1 || laser.LogPointer > 60 ? 1 : laser.LogPointer;
            eventLog[slot] = entry.ToArray();
            laser.LogPointer = (byte)(slot % 60 + 1);
            laser.EventLogId++;
        }
        #endregion

        #region Commands
        /// <summary>
        /// Builds the reply to one request and applies a Set to the state.
        /// </summary>
        byte[] Answer(byte[] p)
        {
            byte cmd = p[1];
            int header = HeaderLength(cmd);
            if (header < 0)
                return null;
            if (cmd == 0x05)
            {
                // Reset: back to off, out of safe mode and process cycle; the reply has no status.
                laser.LaserState = 0;
                laser.SafeModeState = 0;
                laser.ProcessCycleActiveState = 0;
                LogEvent(cmd);
                return new byte[] { p[0], cmd };
            }
            List<byte> r = new List<byte> { p[0], cmd };
            r.AddRange(Part(p, 2, header));
            int statusIndex = r.Count;
            r.Add(0);
            byte[] d = p.Skip(2 + header).ToArray();
            byte h0 = At(p, 2), h1 = At(p, 3), h2 = At(p, 4);
            string key = string.Join(",", r.Take(statusIndex).Skip(1));
            switch (cmd)
            {
                case 0x00: laser.LaserState = 0; LogEvent(cmd); break;
                case 0x01: laser.LaserState = 2; LogEvent(cmd); break;
                case 0x02: laser.LaserState = 3; LogEvent(cmd); break;
                case 0x04:
                    // Bit 0 starts, bit 1 stops and bit 2 steps the active process cycle.
                    laser.ControlProcessCycle = At(d, 0);
                    if ((At(d, 0) & 1) != 0) { laser.ProcessCycleActiveState = 255; laser.ProcessCycleStepNum = 1; }
                    if ((At(d, 0) & 2) != 0) { laser.ProcessCycleActiveState = 0; laser.ProcessCycleStepNum = 0; }
                    if ((At(d, 0) & 4) != 0) laser.ProcessCycleStepNum++;
                    break;
                case 0x06: laser.SafeModeState = 0; LogEvent(cmd); break;
                case 0x07: laser.FanSpeed = At(d, 0); break;
                case 0x08:
                    laser.SolenoidSelected = h1;
                    if (h0 == 1) laser.SolenoidState = At(d, 0); else laser.SolenoidSetPoint = Get2(d, 0);
                    break;
                case 0x09: r.AddRange(h0 == 1 ? new[] { laser.SolenoidState } : B2(laser.SolenoidSetPoint)); break;
                case 0x10: laser.AlignmentLaserState = At(d, 0); break;
                case 0x11: r.Add(laser.AlignmentLaserState); break;
                case 0x12: laser.AlignmentBrightness = At(d, 0); break;
                case 0x13: r.Add(laser.AlignmentBrightness); break;
                case 0x14: laser.ShutterOpenState = (byte)Get2(d, 0); break;
                case 0x15: r.AddRange(B2(laser.ShutterOpenState)); break;
                case 0x16: laser.ShutterRemoteState = (byte)Get2(d, 0); break;
                case 0x17: r.AddRange(B2(laser.ShutterRemoteState)); break;
                case 0x18: laser.ShutterCount = (byte)Get4(d, 1); break;
                case 0x25: store["38"] = d; break;
                case 0x26: r.AddRange(store.ContainsKey(key) ? Part(store[key], 0, 2) : B2(laser.ShuttersFitted)); break;
                case 0x27: r.AddRange(Part(Hex(laser.LaserModulesFitted), 0, Math.Max(2, Hex(laser.LaserModulesFitted).Length))); break;
                case 0x42: laser.ControlMode = At(d, 0); break;
                case 0x44: laser.ProcessingMode = At(d, 0); break;
                case 0x45: r.Add(laser.ProcessingMode); break;
                case 0x5C:
                    for (int i = 1; i <= 50; i++)
                        r.Add(At(laser.ParameterSets[i].ShapeNumber, 1));
                    break;
                case 0x61: LibraryStatus(r, laser.ShpDataDict, MaxShapeSegments); break;
                case 0x67: LibraryStatus(r, laser.ProcessCycleDataDict, MaxProcessCycleSteps); break;
                case 0x74:
                    // Faults follow the lock status; the key switch is on while it is clear.
                    r.AddRange(new byte[] { laser.LockStatus, 0, 0, (byte)Bit(laser.LockStatus == 0, 4), (byte)Bit(laser.LockStatus != 0, 4) });
                    break;
                case 0x75:
                    // Clear: the Estop and external interlock channels (bits 0-3) set, every other
                    // interlock and fault bit clear; a lock swaps them. Bit 2 of the third byte, which
                    // FiberView reads as the PSUs not discharged, is set once the laser leaves Off.
                    r.Add((byte)(laser.LockStatus == 0 ? 0x0F : 0xF0));
                    r.Add((byte)(Bit(laser.LaserState == 3, 1) | Bit(laser.LockStatus != 0, 0xDC)));
                    r.Add((byte)(Bit(laser.PsuEnableState != 0, 8) | Bit(laser.LaserState != 0, 4) | Bit(laser.LockStatus != 0, 0x83)));
                    break;
                case 0x76:
                    // Key switch on, and the inverted dump over-temperature and Estop reset status
                    // bits set while clear; a lock sets the Estop state instead.
                    r.AddRange(new byte[] { laser.LockStatus, 0, 0, (byte)Bit(laser.LockStatus == 0, 0x44), (byte)(laser.LockStatus == 0 ? 0x10 : 4) });
                    r.AddRange(new byte[12]);
                    break;
                case 0x94: store["149"] = d; break;
                case 0x95: r.AddRange(Stored(key, 44)); break;
                case 0xA4: r.AddRange(B2(laser.SafeModeState)); break;
                case 0xA5: Warnings(r); break;
                case 0xA6:
                    r.Add(laser.LogPointer);
                    r.Add(At(d, 0));
                    r.AddRange(eventLog.ContainsKey(At(d, 0)) ? eventLog[At(d, 0)] : new byte[10]);
                    break;
                case 0xFD: laser.LaserModulesFitted = HexText(Part(d, 0, 2)); break;

                case 0x0A: laser.McifOutputs = At(d, 0); break;
                case 0x28: r.AddRange(Stored(key, 0)); break;
                case 0x29: store["42," + h0] = d; break;
                case 0x2A: r.AddRange(Stored(key, 6)); break;
                case 0x3F:
                    // The simulated laser holds no timelock, so it accepts no timelock code.
                    r[statusIndex] = 1;
                    break;
                case 0x46:
                    if (h0 == 1) laser.simmerLevel = At(d, 0);
                    else if (h0 == 2) laser.TempCompEnabled = At(d, 0);
                    else store["71," + h0] = d;
                    break;
                case 0x47:
                    r.AddRange(h0 == 1 ? new[] { laser.simmerLevel } : h0 == 2 ? new[] { laser.TempCompEnabled } : Stored(key, 3));
                    break;
                case 0x56:
                    laser.ShpDataDict[h0] = d;
                    LogEvent(cmd);
                    break;
                case 0x57:
                    // A slot with no shape reads as an unnamed entry with no segments, as a
                    // deleted shape is (zero segments deletes a shape).
                    r.AddRange(laser.ShpDataDict.ContainsKey(h0) ? laser.ShpDataDict[h0] : new byte[16]);
                    break;
                case 0x5A:
                    if (h0 > 50) r[statusIndex] = 1; else SetParameterSet(h0, d);
                    break;
                case 0x5B:
                    if (h0 > 50) r[statusIndex] = 1; else r.AddRange(ReadParameterSet(h0));
                    break;
                case 0x62: laser.ShpDataDict.Remove(h0); break;
                case 0x63:
                    laser.ProcessCycleDataDict[h0] = d;
                    LogEvent(cmd);
                    break;
                case 0x64: r.AddRange(laser.ProcessCycleDataDict.ContainsKey(h0) ? laser.ProcessCycleDataDict[h0] : laser.ProcessCycleData); break;
                case 0x6B:
                    r.Add(0);
                    r.Add(h0);
                    r.AddRange(B4(laser.ShutterCount));
                    r.AddRange(new byte[] { 0, h0, laser.ShutterOpenState, 0, laser.ShutterRemoteState, 0, 0, 0, 0 });
                    break;
                case 0x6C: ModulatorStatus(r, h0); break;
                case 0x77:
                    r.Add(0);
                    r.Add((byte)(laser.LockStatus == 0 ? 3 : 0x3C));
                    r.Add((byte)(Bit(laser.LockStatus != 0, 1) | Bit(laser.LaserState != 0, 2)));
                    break;
                case 0xF4: r.AddRange(Stored(key, 19)); break;

                case 0x19: store["26," + h0 + "," + h1] = d; break;
                case 0x1A: r.AddRange(Stored(key, 4)); break;
                case 0x20: store["33," + h0 + "," + h1] = d; break;
                case 0x21: ZoneConfiguration(r, h0, key); break;
                case 0x2B:
                    r.Add(0);
                    foreach (string limit in new[] { laser.LaserModuleTherm1AlrLim, laser.LaserModuleTherm1WarLim, laser.LaserModuleTherm2AlrLim, laser.LaserModuleTherm2WarLim,
                        laser.LaserModuleTherm3AlrLim, laser.LaserModuleTherm3WarLim, laser.LaserModuleTherm4AlrLim, laser.LaserModuleTherm4WarLim,
                        laser.LaserModuleTherm5LowAlrLim, laser.LaserModuleTherm5LowWarLim })
                        r.AddRange(Part(Hex(limit), 0, 2));
                    break;
                case 0x50:
                case 0x69: ZoneStatus(r, cmd, h0, h1); break;
                case 0x5E: r.AddRange(B4(AnalogueChannel(h1))); break;
                case 0x6A:
                    if (h0 == 1)
                    {
                        // One diode on-time segment of resolution 1.
                        r.AddRange(B4(laser.SystemOnTime));
                        r.AddRange(B4(laser.LaserOnTime));
                        r.AddRange(B2(1));
                        r.AddRange(B2(1));
                        r.AddRange(B4(laser.DiodeOnTime));
                    }
                    else if (h0 == 8)
                    {
                        r.AddRange(B4(laser.SystemOnTime));
                        r.AddRange(B4(laser.LaserOnTime));
                    }
                    break;
                case 0x6D:
                    r.Add(0);
                    foreach (int value in new int[] { laser.Optics1Temp, laser.Optics2Temp, laser.PumpsTemp, laser.AmbientTemp, laser.FanRpmSpeed })
                        r.AddRange(B2(value));
                    r.Add(laser.FanSpeed);
                    r.AddRange(B2(laser.HighestTempScaling));
                    break;
                case 0x92: store["147," + h0 + "," + h1] = d; break;
                case 0x93: r.AddRange(Stored(key, 2)); break;
                case 0xFC:
                    r.AddRange(B2(laser.MaxFanSpeed));
                    r.AddRange(B2(laser.MinFanSpeed));
                    r.AddRange(B2(laser.FanRpmSpeed));
                    break;

                case 0x23: r.AddRange(Version(h0, h1, h2)); break;
                case 0x51: SetDiscrete(h0, h1, h2, At(d, 0)); break;
                case 0x52: r.Add(ReadDiscrete(h0, h1, h2, key)); break;
                case 0x53: SetVariable(h0, h1, h2, d); break;
                case 0x54: r.AddRange(ReadVariable(h0, h1, h2, key)); break;
                case 0x71: r.AddRange(new[] { laser.McifInputs, laser.McifOutputs }); break;
                case 0x81: r.AddRange(Stored(key, 4)); break;
                case 0x82:
                    {
                        long address = (long)h2 << 32 | Get4(d, 0);
                        for (int i = 0; i < Get2(d, 4) && i + 6 < d.Length; i++)
                            memory[address + i] = d[i + 6];
                        break;
                    }
                case 0x86:
                    {
                        // Erases the 64 KB sector that holds the address.
                        long sector = ((long)h2 << 32 | Get4(d, 0)) >> 16;
                        foreach (long address in memory.Keys.Where(a => a >> 16 == sector).ToList())
                            memory.Remove(address);
                        break;
                    }
                case 0x83:
                    {
                        long address = (long)h2 << 32 | Get4(p, 5);
                        for (int i = 0; i < Get2(p, 9); i++)
                        {
                            byte value;
                            r.Add(memory.TryGetValue(address + i, out value) ? value : (byte)0);
                        }
                        break;
                    }
                case 0xF7:
                    {
                        byte[] value = Part(d, 0, 4);
                        // The power test's results go to the control zone (2): the maximum diode current,
                        // the calibration line's gradient and intercept (x 100), as the configuration reports them.
                        if (h0 == 2 && h2 == 4) laser.maxDiodeCurrent = (int)Get4(value, 0);
                        else if (h0 == 2 && h2 == 5) laser.DiodeCalibrationGraphGradient = (int)Get4(value, 0);
                        else if (h0 == 2 && h2 == 6) laser.DiodeCalibrationGraphYAxisIntercept = (int)Get4(value, 0);
                        else if (h2 == 5) laser.CalibrationFactor = value;
                        else if (h2 == 6) laser.CalibrationOffset = value;
                        else if (h2 == 13) laser.TemperaureCompensation = KeepsPulseNumbers() ? value : value.Select(n => (byte)(n + SimmerBase())).ToArray();
                        else store["248," + h0 + "," + h1 + "," + h2] = value;
                        break;
                    }
                case 0xF8:
                    r.AddRange(h2 == 5 ? laser.CalibrationFactor : h2 == 6 ? laser.CalibrationOffset : h2 == 13 ? laser.TemperaureCompensation : Stored(key, 4));
                    break;
            }
            return r.ToArray();
        }

        /// <summary>
        /// Number of header bytes the reply echoes before its status byte; -1 for a command the
        /// laser does not know (it sends no reply).
        /// </summary>
        static int HeaderLength(byte cmd)
        {
            switch (cmd)
            {
                case 0x00: case 0x01: case 0x02: case 0x04: case 0x05: case 0x06: case 0x07:
                case 0x10: case 0x11: case 0x12: case 0x13: case 0x14: case 0x15: case 0x16:
                case 0x17: case 0x18: case 0x25: case 0x26: case 0x27: case 0x42: case 0x44:
                case 0x45: case 0x5C: case 0x61: case 0x67: case 0x74: case 0x75: case 0x76:
                case 0x94: case 0x95: case 0xA4: case 0xA5: case 0xA6: case 0xFD:
                    return 0;
                case 0x0A: case 0x28: case 0x29: case 0x2A: case 0x3F: case 0x46: case 0x47:
                case 0x56: case 0x57: case 0x5A: case 0x5B: case 0x62: case 0x63: case 0x64:
                case 0x6B: case 0x6C: case 0x77: case 0xF4: case 0xFE:
                    return 1;
                case 0x08: case 0x09: case 0x19: case 0x1A: case 0x20: case 0x21: case 0x2B:
                case 0x50: case 0x5E: case 0x6A: case 0x6D: case 0x92: case 0x93: case 0xFC:
                    return 2;
                case 0x23: case 0x51: case 0x52: case 0x53: case 0x54: case 0x69: case 0x71:
                case 0x80: case 0x81: case 0x82: case 0x86: case 0xF7: case 0xF8:
                    return 3;
                case 0x83:
                    // Zone, index, device and the 4-byte address; the status follows at 9.
                    return 7;
            }
            return -1;
        }

        void SetParameterSet(int number, byte[] d)
        {
            Laser.parameterSet set = laser.ParameterSets[number];
            set.ParamSetNameStr = Part(d, 0, 16);
            set.ShapeNumber = Part(d, 16, 2);
            set.MeanPowerTarget = Part(d, 18, 2);
            set.PeakPowerTarget = Part(d, 20, 2);
            set.EnergyTarget = Part(d, 22, 2);
            set.MeanCurrentDemand = Part(d, 24, 2);
            set.PeakCurrentDemand = Part(d, 26, 2);
            set.Width = Part(d, 28, 4);
            set.Frequency = Part(d, 32, 4);
            set.RampUp = Part(d, 36, 4);
            set.RampDown = Part(d, 40, 4);
            // Laser.cs keeps the mean derivative gain; the other five gains are kept here.
            store["gains," + number] = Part(d, 44, 10);
            set.MeanDerivativeGain = Part(d, 54, 2);
            set.HighPowerTrip = Part(d, 56, 2);
            set.LowPowerTrip = Part(d, 58, 2);
            set.MiscellaneousByte0 = At(d, 60);
            set.MiscellaneousByte1 = At(d, 61);
            set.ParamSetChangeRampTime = Part(d, 62, 4);
            if (number == laser.ActiveParamSet)
                laser.ActiveParamSetChanged = 1;
        }

        byte[] ReadParameterSet(int number)
        {
            Laser.parameterSet set = laser.ParameterSets[number];
            List<byte> d = new List<byte>();
            foreach (var part in new[] { Tuple.Create(set.ParamSetNameStr, 16), Tuple.Create(set.ShapeNumber, 2), Tuple.Create(set.MeanPowerTarget, 2),
                Tuple.Create(set.PeakPowerTarget, 2), Tuple.Create(set.EnergyTarget, 2), Tuple.Create(set.MeanCurrentDemand, 2),
                Tuple.Create(set.PeakCurrentDemand, 2), Tuple.Create(set.Width, 4), Tuple.Create(set.Frequency, 4), Tuple.Create(set.RampUp, 4),
                Tuple.Create(set.RampDown, 4), Tuple.Create(Stored("gains," + number, 10), 10), Tuple.Create(set.MeanDerivativeGain, 2),
                Tuple.Create(set.HighPowerTrip, 2), Tuple.Create(set.LowPowerTrip, 2),
                Tuple.Create(new[] { set.MiscellaneousByte0, set.MiscellaneousByte1 }, 2), Tuple.Create(set.ParamSetChangeRampTime, 4) })
                d.AddRange(Part(part.Item1 ?? new byte[0], 0, part.Item2));
            return d.ToArray();
        }

        /// <summary>
        /// Free segments (or steps) at 3-4, then the numbers in use. Each entry holds a 16-byte
        /// name and 4 bytes per segment or step.
        /// </summary>
        static void LibraryStatus(List<byte> r, Dictionary<int, byte[]> library, int capacity)
        {
            int used = library.Values.Sum(entry => Math.Max(0, entry.Length - 16) / 4);
            r.AddRange(B2(Math.Max(0, capacity - used)));
            r.AddRange(library.Keys.OrderBy(n => n).Select(n => (byte)n));
        }

        /// <summary>
        /// Warnings for module thermistors at or above their warning limits (codes 101 to 106).
        /// </summary>
        void Warnings(List<byte> r)
        {
            List<int> codes = new List<int>();
            if (laser.LaserModulesCount > 0)
            {
                byte[] readings = { laser.LaserModuleTherm1, laser.LaserModuleTherm2, laser.LaserModuleTherm3, laser.LaserModuleTherm4, laser.LaserModuleTherm5, laser.LaserModuleTherm6 };
                string[] limits = { laser.LaserModuleTherm1WarLim, laser.LaserModuleTherm2WarLim, laser.LaserModuleTherm3WarLim, laser.LaserModuleTherm4WarLim, laser.LaserModuleTherm5WarLim, laser.LaserModuleTherm6WarLim };
                for (int i = 0; i < 6; i++)
                    if (limits[i] != null && readings[i] >= Get2(Part(Hex(limits[i]), 0, 2), 0))
                        codes.Add(101 + i);
            }
            r.AddRange(B2(codes.Count));
            foreach (int code in codes)
                r.AddRange(B2(code));
        }

        void ModulatorStatus(List<byte> r, byte module)
        {
            bool on = laser.LaserState == 3;
            r.Add(0);
            r.Add(module);
            r.AddRange(B4(laser.DiodeOnTime));
            r.Add(0);
            r.AddRange(B4(laser.LaserPower));
            r.AddRange(B4(laser.LaserPower));
            foreach (int value in new int[] { laser.PumpsTemp, laser.Optics1Temp, laser.Optics2Temp, laser.AmbientTemp,
                on ? Get2(ActiveSet.MeanCurrentDemand, 0) : 0, laser.PsuEnableState, laser.PsuEnableState, 0 })
                r.AddRange(B2(value));
            r.Add(module);
            r.AddRange(new byte[5]);
        }

        /// <summary>
        /// 0x21: block 1 the laser's identity and limits, block 8 the module limits, other
        /// blocks what 0x20 last set for them.
        /// </summary>
        void ZoneConfiguration(List<byte> r, byte zone, string key)
        {
            if (zone == 1)
            {
                r.AddRange(Text(laser.LaserType, 16));
                r.AddRange(Text(laser.SerialNumber, 16));
                r.AddRange(Part(Hex(laser.MACAddress), 0, 12));
                r.Add(laser.LaserStyle);
                r.AddRange(B4(laser.MaxOutputPower));
                foreach (int value in new[] { laser.MaxModulatorCurrent, laser.absMaxDiodeCurrent, laser.InititialMaxDiodeCurrent, laser.maxDiodeCurrent,
                    laser.DiodeCalibrationGraphGradient, laser.DiodeCalibrationGraphYAxisIntercept, laser.DiodeCalibrationGraphGradient, laser.DiodeCalibrationGraphYAxisIntercept })
                    r.AddRange(B2(value));
                r.Add((byte)laser.OutputPowerHeadroom);
                r.Add((byte)((laser.NumberOfModulators & 3) | (laser.VhpConfiguration & 2) | laser.BuildConfiguration << 2));
                r.Add((byte)(Bit(laser.WaterCooled != 0, 1) | Bit(laser.FibrePierceEnabled != 0, 2) | Bit(laser.PointingDiodeFitted != 0, 4) | Bit(laser.FanFitted != 0, 8)
                    | Bit(laser.SolenoidFitted != 0, 16) | Bit(laser.ShuttersFitted != 0, 32) | Bit(laser.ExternalModulatorFitted != 0, 64)));
                r.AddRange(B2(laser.FibrePierceScaleFactor));
                r.AddRange(Stored(key, 8));
                r.Add((byte)laser.OutputThreshold);
            }
            else if (zone == 8)
            {
                r.Add((byte)(laser.LaserModulesCount > 0 ? 1 : 2));
                r.Add(0);
                r.Add(laser.LaserModuleBiasSetting);
                foreach (string limit in new[] { laser.LaserModuleTherm1AlrLim, laser.LaserModuleTherm1WarLim, laser.LaserModuleTherm2AlrLim, laser.LaserModuleTherm2WarLim,
                    laser.LaserModuleTherm3AlrLim, laser.LaserModuleTherm3WarLim, laser.LaserModuleTherm4AlrLim, laser.LaserModuleTherm4WarLim,
                    laser.LaserModuleTherm5AlrLim, laser.LaserModuleTherm5WarLim, laser.LaserModuleTherm5LowAlrLim, laser.LaserModuleTherm5LowWarLim,
                    laser.LaserModuleTherm6AlrLim, laser.LaserModuleTherm6WarLim, laser.LaserModuleTherm6LowAlrLim, laser.LaserModuleTherm6LowWarLim,
                    laser.LaserModuleDewPointAlrLim, laser.LaserModuleDewPointWarLim })
                    r.AddRange(Part(Hex(limit), 0, 2));
                r.Add(laser.LaserModuleDewPointEnableStatus);
            }
            else
            {
                r.AddRange(Stored(key, zone == 5 ? 14 : 4));
            }
        }

        /// <summary>
        /// 0x50 and 0x69 zone status; 0x69 has a layout length at 4 and a longer system block.
        /// </summary>
        void ZoneStatus(List<byte> r, byte cmd, byte zone, byte index)
        {
            if (cmd == 0x69)
                r[4] = (byte)(zone == 1 ? 39 : 0);
            if (zone == 1)
            {
                r.Add(laser.LaserState);
                r.AddRange(B4(laser.LaserPower));
                r.AddRange(B4(laser.LaserEnergy1));
                r.AddRange(B4(laser.LaserEnergy2));
                r.AddRange(B2(laser.AmbientTemp));
                r.Add(laser.ActiveParamSet);
                r.Add(laser.ActiveParamSetChanged);
                r.Add(laser.BurstMode);
                r.Add(laser.ControlMode);
                r.Add(laser.ProcessingMode);
                r.AddRange(B2(laser.Optics1Temp));
                r.AddRange(B2(laser.Optics2Temp));
                laser.ActiveParamSetChanged = 0;
                if (cmd == 0x50)
                    return;
                r.Add(laser.ActiveProcessCycle);
                r.Add(laser.ProcessCycleActiveState);
                r.Add(laser.ProcessCycleWaitState);
                r.AddRange(B2(laser.ProcessCycleStepNum));
                r.AddRange(B2(0));
                r.Add(laser.FanSpeed);
                r.Add((byte)((laser.SolenoidState & 1) | Bit(laser.SafeModeState != 0, 2)));
                r.Add(laser.PrimaryCommsChannelStatus);
                r.AddRange(Part(Stored("149", 44), 14, 4));
            }
            else if (zone == 3)
            {
                r.AddRange(B2(laser.LaserState == 3 ? Get2(ActiveSet.MeanCurrentDemand, 0) : 0));
                r.AddRange(B2(laser.PumpsTemp));
                r.Add((byte)(Bit((laser.LaserModulatorEnabled >> (index & 7) & 1) != 0, 1) | 8));
            }
            else if (zone == 8)
            {
                // Module status block (type 1) for the module at index.
                byte[] status0 = Hex(laser.LaserModuleStatus0);
                r.Add((byte)(laser.LaserModulesCount > 0 ? 1 : 2));
                r.Add(index);
                r.Add(At(status0, Math.Max(0, index - 1)));
                r.Add(laser.LaserModuleStatus1);
                r.AddRange(new[] { laser.LaserModuleDigital0, laser.LaserModuleDigital1, laser.LaserModuleDigital2, laser.LaserModuleDigital3, laser.LaserModuleDigital4 });
                foreach (int value in new int[] { laser.LaserModuleBDOVoltage, laser.LaserModuleExtSetpoint, laser.LaserModulePdof1, laser.LaserModulePdof2,
                    laser.LaserModuleHumidity, laser.LaserModuleDewPoint, laser.LaserModuleFanSpeed, laser.LaserModuleFanPWM,
                    laser.LaserModuleTherm1, laser.LaserModuleTherm2, laser.LaserModuleTherm3, laser.LaserModuleTherm4, laser.LaserModuleTherm5, laser.LaserModuleTherm6 })
                    r.AddRange(B2(value));
            }
        }

        /// <summary>
        /// Analogue diagnostic channels 1-9 of the control card.
        /// </summary>
        long AnalogueChannel(byte channel)
        {
            switch (channel)
            {
                case 3: return laser.Optics1Temp;
                case 4: return laser.Optics2Temp;
                case 5: return laser.PumpsTemp;
                case 6: return laser.LaserEnergy2;
                case 7: return laser.LaserPower;
                case 9: return laser.LaserEnergy1;
            }
            return 0;
        }

        /// <summary>
        /// 0x23: group 2 (control card) and 3 (current modulator) items 1-6 are the hardware
        /// revision and firmware strings; group 8 (laser module) is version then serial number,
        /// in characters (a short serial is padded with spaces, as the program shows and prints it).
        /// </summary>
        byte[] Version(byte group, byte index, byte item)
        {
            string[] versions = { laser.ControlCardVersion, laser.DspVersion, laser.FpgaVersion, laser.InterlockPLD1Version, laser.InterlockPLD2Version, laser.DecodePLDVersion };
            if (group == 8)
            {
                string version = (laser.FpgaVersion ?? "000");
                byte[] digits = Encoding.ASCII.GetBytes(version.Substring(Math.Max(0, version.Length - 3)).PadLeft(3, '0'));
                if (item == 1)
                    digits = Enumerable.Reverse(digits).Select(c => (byte)(c & 0x0F)).ToArray();
                return digits.Concat(Text((laser.SerialNumber + index).PadRight(10), item == 1 ? 10 : 8)).ToArray();
            }
            return Encoding.ASCII.GetBytes(item >= 1 && item <= 6 ? versions[item - 1] ?? "" : "");
        }

        /// <summary>
        /// Zone 1 parameters 1 (primary user, 255 FiberView) and 2 (lockout) set bits 1 and 0 of the
        /// primary comms status that the zone status reports; the lock status, which opens the
        /// interlocks, is not theirs.
        /// </summary>
        void SetDiscrete(byte zone, byte index, byte parameter, byte value)
        {
            int bit = 1 << (index & 7), flag = parameter == 1 ? 2 : 1;
            if (zone == 1 && (parameter == 1 || parameter == 2))
                laser.PrimaryCommsChannelStatus = (byte)(laser.PrimaryCommsChannelStatus & ~flag | Bit(value != 0, flag));
            else if (zone == 3) laser.LaserModulatorEnabled = (byte)(value > 0 ? laser.LaserModulatorEnabled | bit : laser.LaserModulatorEnabled & ~bit);
            else if (zone == 4 && parameter == 1) laser.AlignmentBrightnessTimeoutDisable = value;
            else if (zone == 7 && parameter == 1) laser.PsuEnableState = value;
            else if (zone == 8 && parameter == 1) laser.LaserModuleEnabled = (byte)(value > 0 ? laser.LaserModuleEnabled | bit : laser.LaserModuleEnabled & ~bit);
            else store["82," + zone + "," + index + "," + parameter] = new[] { value };
        }

        byte ReadDiscrete(byte zone, byte index, byte parameter, string key)
        {
            int bit = 1 << (index & 7), flag = parameter == 1 ? 2 : 1;
            if (zone == 1 && (parameter == 1 || parameter == 2)) return (byte)Bit((laser.PrimaryCommsChannelStatus & flag) != 0, 255);
            if (zone == 3) return (byte)Bit((laser.LaserModulatorEnabled & bit) != 0, 1);
            if (zone == 4 && parameter == 1) return laser.AlignmentBrightnessTimeoutDisable;
            if (zone == 7 && parameter == 1) return laser.PsuEnableState;
            if (zone == 8 && parameter == 1) return (byte)Bit((laser.LaserModuleEnabled & bit) != 0, 1);
            return Stored(key, 1)[0];
        }

        /// <summary>
        /// Firmware 9A7 and later keep the temperature compensation points as the pulse numbers
        /// (0-19) FiberView sends; earlier firmware keeps them as simmer levels in tenths, from
        /// 5.8 % (8.0 % on a "-006" laser) up.
        /// </summary>
        bool KeepsPulseNumbers()
        {
            string version = laser.DspVersion ?? "";
            return string.CompareOrdinal(version.Substring(Math.Max(0, version.Length - 3)), "9A7") >= 0;
        }

        int SimmerBase()
        {
            return (laser.LaserType ?? "").Contains("-006") ? 80 : 58;
        }

        /// <summary>
        /// 0x53: zone 1 parameters 1 active set, 3 active process cycle, 4 burst mode setting,
        /// 5 burst duration; zone 8 parameter 1 the module bias (one byte); others are kept.
        /// </summary>
        void SetVariable(byte zone, byte index, byte parameter, byte[] d)
        {
            long value = Get4(d, 0);
            if (zone == 1 && parameter == 1 && value <= 50)
            {
                laser.ActiveParamSet = (byte)value;
                laser.ActiveParamSetChanged = 1;
                LogEvent(0x53);
            }
            else if (zone == 1 && parameter == 3) laser.ActiveProcessCycle = (byte)value;
            else if (zone == 1 && parameter == 4) laser.BurstMode = (byte)value;
            else if (zone == 1 && parameter == 5) laser.BurstModeDuration = HexText(B4(value));
            else if (zone == 8 && parameter == 1) laser.LaserModuleBiasSetting = At(d, 0);
            else store["84," + zone + "," + index + "," + parameter] = Part(d, 0, 4);
        }

        byte[] ReadVariable(byte zone, byte index, byte parameter, string key)
        {
            if (zone == 1 && parameter == 1) return B4(laser.ActiveParamSet);
            if (zone == 1 && parameter == 3) return B4(laser.ActiveProcessCycle);
            if (zone == 1 && parameter == 4) return B4(laser.BurstMode);
            if (zone == 1 && parameter == 5) return Part(Hex(laser.BurstModeDuration), 0, 4);
            if (zone == 8 && parameter == 1) return new[] { laser.LaserModuleBiasSetting };
            return Stored(key, 4);
        }
        #endregion
    }
}
