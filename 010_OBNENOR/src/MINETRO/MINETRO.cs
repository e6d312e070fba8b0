/*
 * Runs one link to lasers over a serial port, over UDP through the host's network adapters, or
 * through an in-process simulator, chosen by connectionType (0, 1 or 3). Outgoing commands go from
 * SendCommand to WriteData, which frames them with DecodeDataReceived and writes them to whichever
 * link is active. Incoming serial or Ethernet bytes collect in COMSDataReceived, where
 * CheckForFullMessage cuts out one frame, checks its checksum and raises LaserRxData. The serial
 * search methods probe COM ports through a separate tempConnection and build semicolon-separated
 * result strings. Connection state and errors reach callers through the events, and the raise
 * helpers swallow any exception a handler throws.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.IO.Ports;
using System.Timers;
using System.ComponentModel;
using System.Net;
using System.Net.Sockets;
using System.Net.NetworkInformation;
using System.Threading;
using System.Diagnostics;
using LaserSimulator;
using OBNENOR;

namespace MINETRO
{
    public delegate void DataReceived(byte[] data);
    public delegate void LaserConnectionStats(byte portNumber, bool portState);
    public delegate void LaserChecksumErrors(byte[] failureData);
    public delegate void LaserConnectionErrors(byte errorCode);

    public class MINETRO
    {
        #region Variable definitions
        /// <summary>
        /// Drives whether transmitted and received frames are printed and timed; EnableDebug keeps
        /// it in step with the debug window's visibility.
        /// </summary>
        bool debugEnabled = false;
        /// <summary>
        /// The working serial link, replaced by a new SerialPort on each InitialiseSerialPort call;
        /// it stays null until a port is first opened, which the getters below do not check.
        /// </summary>
        SerialPort COMConnection;
        static string ipAddress = string.Empty;
        string subnetMask = string.Empty;
        int UDPRemotePort = 9003;
        /// <summary>
        /// Set true when LaserControlCardComPortSearch starts, and cleared by the timer 1100 ms
        /// later on the timer's thread.
        /// </summary>
        bool searchForSerialConnectedLasers;
        System.Timers.Timer searchForRS232Lasers = new System.Timers.Timer();
        string searchResultsForSerialConnections = string.Empty;
        /// <summary>
        /// Name of the last port OpenTempComPort opened, used as the prefix of each search result
        /// entry.
        /// </summary>
        string searchComPort = "";
        /// <summary>
        /// 0 = serial, 1 = Ethernet, 3 = simulator; WriteData and the error reporting in
        /// SendCommand branch on it.
        /// </summary>
        byte connectionType;
        List<EthernetControl> etherControls = new List<EthernetControl>();
        DecodeDataReceived decodeData = new DecodeDataReceived();
        /// <summary>
        /// Raw receive buffer. Serial reads append to it; each Ethernet packet replaces its
        /// contents. CheckForFullMessage removes frames from its front.
        /// </summary>
        List<byte> COMSDataReceived = new List<byte>();
        List<byte> messageData = new List<byte>();
        int lastBaudRate = 9600;
        /// <summary>
        /// A single port object reused for every search probe, kept apart from COMConnection so a
        /// search does not disturb the working link.
        /// </summary>
        SerialPort tempConnection = new SerialPort();
        /// <summary>
        /// Static list of local IPv4 addresses, rebuilt by GetAllNetworkCardAddresses;
        /// StartEthernetConnection creates one EthernetControl per entry.
        /// </summary>
        static List<IPAddress> nicAddresses = new List<IPAddress>();
        SimLaser simLaser;
        long messagesReceived = 0;
        long messagesSent = 0;
        /// <summary>
        /// Frame-delimiter positions inside COMSDataReceived, kept as fields between the steps of
        /// CheckForFullMessage; -1 means not found.
        /// </summary>
        int startOfMessageIndex = -1;
        int endOfMessageIndex = -1;
        int checksumErrorCount = 0;
        int bytesToRead = 0;
        DateTime lastCommandSent = DateTime.Now;
        DateTime lastCommandReceived = DateTime.Now;
        DateTime lastDateChecked = DateTime.Now;
        /// <summary>
        /// Static, so all instances share one timer. It is started when a frame is sent with debug
        /// visible, and read and reset when the next frame is received.
        /// </summary>
        static Stopwatch stopwatch = new Stopwatch();
        /// <summary>
        /// Left-aligns two columns of 50 characters each.
        /// </summary>
        const string format = "{0, -50} {1, -50}";
        DebugOutput debugOut;
        byte tempComPortNumber;
        /// <summary>
        /// Counts DataReceived events on tempConnection during one probe; the search methods zero
        /// it before writing and test it after sleeping.
        /// </summary>
        byte tempSearchMessagesReceived;
        /// <summary>
        /// ID byte of the previous command. 0 means nothing has been sent since the port was opened
        /// or the Ethernet search started, and SendCommand skips the response check in that case.
        /// </summary>
        byte lastCommandSentId = 0;
        #endregion

        /// <summary>
        /// Shows or hides the debug window only when the requested state differs from its current
        /// visibility, so repeated calls with the same value do nothing. debugOut is created in the
        /// constructor, so this is valid on any constructed instance.
        /// </summary>
        public void EnableDebug(bool state)
        {
            debugEnabled = state;

            if ((debugEnabled) && !debugOut.Visible)
            {
                debugOut.Show();
            }
            else if ((!debugEnabled) && (debugOut.Visible))
            {
                debugOut.Hide();
            }
        }

        #region Delegate defintions for external events
        public delegate void DebugOutString(string startString, byte[] data, string endString);
        public event DebugOutString PrintDebugOutString;
        /// <summary>
        /// Raises the debug-text event. The event has no subscriber until a caller adds one; an
        /// exception from a handler is swallowed so it cannot break sending or receiving.
        /// </summary>
        void OnPrintDebugOutString(string startString, byte[] data, string endString)
        {
            try
            {
                if (PrintDebugOutString != null)
                {
                    PrintDebugOutString(startString, data, endString);
                }
            }
            catch (Exception) { }
        }

        public event DataReceived LaserRxData;
        public event LaserConnectionStats LaserConnectionStatus;
        public event LaserChecksumErrors LaserChecksumError;
        public event LaserConnectionErrors LaserConnectionError;
        #endregion

        #region Handlers for external events
        /// <summary>
        /// The constructor subscribes an empty handler to this event, so the null check passes and
        /// lastCommandReceived is stamped for every delivered message. CheckForModuleResponse later
        /// compares that stamp with lastCommandSent.
        /// </summary>
        void OnLaserRxData(byte[] rxData)
        {
            try
            {
                if (LaserRxData != null)
                {
                    lastCommandReceived = DateTime.Now;
                    LaserRxData(rxData);
                }
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Raises LaserConnectionStatus with the port number (1 for the simulator) and whether it
        /// is now open. Handler exceptions are discarded.
        /// </summary>
        void OnLaserConnectionStatus(byte portNumber, bool portState)
        {
            try
            {
                if (LaserConnectionStatus != null)
                {
                    LaserConnectionStatus(portNumber, portState);
                }
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Passes the frame content, minus its received checksum, to subscribers when the checksum
        /// test fails.
        /// </summary>
        void OnLaserChecksumError(byte[] failureData)
        {
            try
            {
                if (LaserChecksumError != null)
                {
                    LaserChecksumError(failureData);
                }
            }
            catch (Exception) { }
        }

        /// <summary>
        /// The error code is a Constants.ConnectionErrorCode value cast to byte.
        /// </summary>
        void OnLaserConnectionError(byte errorCode)
        {
            try
            {
                if (LaserConnectionError != null)
                {
                    LaserConnectionError(errorCode);
                }
            }
            catch (Exception) { }
        }
        #endregion

        /// <summary>
        /// On finalization, closes the serial port and then the simulator, which raises a final
        /// closed status for port 1, and then the debug window. Failures are ignored because the
        /// object is being collected.
        /// </summary>
        ~MINETRO()
        {
            if (COMConnection != null)
            {
                try
                {
                    COMConnection.Close();
                }
                catch { }
            }
            try
            {
                CloseSimulationConnection();
                debugOut.Close();
            }
            catch { }
        }

        #region MINETRO - constructor
        /// <summary>
        /// Subscribes an empty handler to each of the four laser events so they are never null, and
        /// prepares the one-shot search timer and the debug window.
        /// </summary>
        public MINETRO()
        {
            connectionType = 0;
            LaserConnectionStatus += new LaserConnectionStats(MINETRO_LaserConnectionStatus);
            LaserChecksumError += new LaserChecksumErrors(MINETRO_LaserChecksumError);
            LaserRxData += new DataReceived(MINETRO_LaserRxData);
            LaserConnectionError += new LaserConnectionErrors(MINETRO_LaserConnectionError);
            searchForRS232Lasers.Interval = 1100; //slightly longer than the 1 second expected communications timeout
            // This handler stops the timer, so it runs once per search instead of repeating every
            // 1100 ms.
            searchForRS232Lasers.Elapsed += new ElapsedEventHandler(searchForRS232Lasers_Elapsed);
            debugOut = new DebugOutput(this);
        }
        #endregion

        #region MINETRO - Serial port configuration
        /// <summary>
        /// Builds a fresh 8-data-bit, no-parity port with 500 ms read and write timeouts, wires up
        /// its receive and error handlers, and opens it. Every open failure is rethrown to OpenPort
        /// or OpenSerialPort, which turn it into events.
        /// </summary>
        void InitialiseSerialPort(string portName, int baudRate)
        {
            COMConnection = new SerialPort();
            COMConnection.PortName = portName;
            COMConnection.BaudRate = baudRate;
            COMConnection.DataBits = 8;
            COMConnection.Parity = Parity.None; //no parity bit
            
            COMConnection.ReadTimeout = 500;
            COMConnection.WriteTimeout = 500;
            COMConnection.ErrorReceived += new SerialErrorReceivedEventHandler(COMConnection_ErrorReceived);
            COMConnection.DataReceived += new SerialDataReceivedEventHandler(COMConnection_DataReceived);
            // 1 is the default; Mono's SerialPort does not implement this property and throws.
            try { COMConnection.ReceivedBytesThreshold = 1; } catch (NotImplementedException) { }
            try
            {
                COMConnection.Open();
                // Resetting all three timestamps together prevents a stale gap from an earlier
                // connection from triggering ModuleNotResponding on the first send.
                lastCommandSent = DateTime.Now;
                lastCommandReceived = DateTime.Now;
                lastDateChecked = DateTime.Now;
            }
            catch (Exception ex)
            {
                // When access is denied, the number is taken from the name ("COM4" gives 4) and
                // the current COMConnection is closed before the exception is rethrown.
                if (ex.Message == "Access to the port '" + portName + "' is denied.")
                {
                    ClosePort(Convert.ToByte(portName.Replace("COM", "")));
                }
                throw;
            }
        }
        #endregion

        /// <summary>
        /// Runs on a timer thread 1100 ms after LaserControlCardComPortSearch starts and marks the
        /// serial search as finished for SearchingForSerialLasers.
        /// </summary>
        void searchForRS232Lasers_Elapsed(object sender, ElapsedEventArgs e)
        {
            searchForSerialConnectedLasers = false;
            searchForRS232Lasers.Stop();
        }

        #region Serial Port Search
        /// <summary>
        /// Opens tempConnection on the given port and returns true only when Open succeeds. It then
        /// records the port name for the result strings. On failure the port is closed and false is
        /// returned; if tempConnection is already open, it is left alone and false is returned.
        /// </summary>
        bool OpenTempComPort(string portName, int baudRate)
        {
            bool opened = false;
            ConfigureTempConnection(portName, baudRate);

            if (!tempConnection.IsOpen)
            {
                try
                {
                    tempConnection.Open();
                    if (tempConnection.IsOpen)
                    {
                        searchComPort = portName;
                        opened = true;
                    }
                }
                catch (Exception ex)
                {
                    string message = ex.Message;
                    opened = false;
                    GC.SuppressFinalize(tempConnection);
                    // BaseStream throws on a closed SerialPort, so it is only touched while IsOpen
                    // is true; the same guard recurs wherever ports are closed below.
                    if (tempConnection.IsOpen)
                    {
                        GC.SuppressFinalize(tempConnection.BaseStream);
                    }
                    tempConnection.Close();
                }
            }
            return opened;
        }
        
        /// <summary>
        /// Same open as OpenTempComPort, but it reports the outcome as text: "Success", the
        /// exception message (with a hint added when access is denied), or a message saying the
        /// temp port is already open. LaserComPortSearchRedEnergy compares the result with
        /// "Success".
        /// </summary>
        string OpenComPort(string portName, int baudRate)
        {
            string returnString = "";
            ConfigureTempConnection(portName, baudRate);

            if (!tempConnection.IsOpen)
            {
                try
                {
                    tempConnection.Open();
                    if (tempConnection.IsOpen)
                    {
                        returnString = "Success";
                    }
                }
                catch (Exception ex)
                {
                    if (ex.Message.Contains("Access to the port"))
                    {
                       returnString = ex.Message + " The COM port is already in use?";
                    }
                    else
                    {
                        returnString = ex.Message;
                    }
                }
            }
            else
            {
                returnString = "COM port already open - search failed - try re-starting the application";
            }
            return returnString;
        }

        /// <summary>
        /// These getters read COMConnection directly and so need a port to have been opened at
        /// least once.
        /// </summary>
        public bool GetComPortOpen()
        {
            return COMConnection.IsOpen;
        }

        public int GetComPortBaudRate()
        {
            return COMConnection.BaudRate;
        }

        public string GetComPortName()
        {
            return COMConnection.PortName;
        }

        public int GetConnectionType()
        {
            return Convert.ToInt32(connectionType);
        }
        
        //Send generic comms command (ref #20) to all nterfaces on a specified laser ID
        public void LaserControlCardComPortSearch(int baudRate, byte laserNumber)
        {
            searchResultsForSerialConnections = string.Empty;
            // The timer only controls SearchingForSerialLasers; the loop below runs to completion
            // whatever the timer does.
            searchForRS232Lasers.Start();
            searchForSerialConnectedLasers = true;

            // Each port is opened, sent one frame, given 300 ms to answer, read, and closed before
            // the next port is tried, so the whole search blocks the caller for about 310 ms per
            // port that opens.
            foreach (string s in SerialPort.GetPortNames())
            {
                if (OpenTempComPort(s, baudRate))
                {
                    try
                    {
                        tempSearchMessagesReceived = 0;
                        byte[] byTxData = { laserNumber, 0x21, 0x01, 0x01 };
                        byte[] byreturnData = null;
                        // The second argument is the count of bytes after the leading laser
                        // number, the same convention SendCommand uses.
                        byreturnData = decodeData.BuildTransmitString(byTxData, byTxData.Length -1);
                        Thread.Sleep(10);
                        tempConnection.Write(byreturnData, 0, byreturnData.Length);
                        Thread.Sleep(300);
                        // Only bytes already buffered after the wait are read. A reply still
                        // arriving after 300 ms is lost when the port closes.
                        if (tempSearchMessagesReceived > 0)
                        {
                            int bytesToRead = tempConnection.BytesToRead;
                            byte[] data = new byte[bytesToRead];
                            tempConnection.Read(data, 0, bytesToRead);
                            
                            if (data.Length > 30)
                            {
                                // Bytes 2 to 4 must repeat the three command bytes sent, and byte
                                // 5 must be zero; only then are two 16-byte ASCII fields read from
                                // offsets 5 and 22, stripped of trailing 0x00 and 0x01 padding.
                                if ((data[2] == 0x21) && (data[3] == 0x01) && (data[4] == 0x01) && (data[5] == 0x00))
                                {
                                    string lmsControlBoardSoftware = System.Text.Encoding.ASCII.GetString(data, 5, 16).Trim((char)0x00).Trim((char)0x01);
                                    string lmsControlBoardForth = System.Text.Encoding.ASCII.GetString(data, 22, 16).Trim((char)0x00).Trim((char)0x01);
                                    // Appends one entry per responding port, for example "COM3:
                                    // 9600,<software>,<forth>;".
                                    searchResultsForSerialConnections += searchComPort + ": " + baudRate + "," + lmsControlBoardSoftware + "," + lmsControlBoardForth + ";";
                                }
                            }
                        }
                    }
                    catch (Exception e)
                    {
                        string message = e.Message;
                    }
                    GC.SuppressFinalize(tempConnection);
                    if (tempConnection.IsOpen)
                    {
                        GC.SuppressFinalize(tempConnection.BaseStream);
                    }
                    tempConnection.Close();
                }
            }
        }

        /// <summary>
        /// Probes every COM port with the two-byte command {laserNumber, 0xB0}, following the same
        /// open, write, 300 ms wait, read and close cycle as the control-card search. It returns
        /// the semicolon-separated results and also leaves them in SerialPortLaserSearchResults.
        /// </summary>
        public string LaserModuleComPortSearch(int baudRate, byte laserNumber)
        {
            searchResultsForSerialConnections = string.Empty;
            foreach (string s in SerialPort.GetPortNames())
            {
                if (OpenTempComPort(s, baudRate))
                {
                    try
                    {
                        tempSearchMessagesReceived = 0;
                        byte[] byTxData = { laserNumber, 0xB0 };
                        byte[] byreturnData = null;
                        byreturnData = decodeData.BuildTransmitString(byTxData, byTxData.Length - 1);
                        Thread.Sleep(10);
                        tempConnection.Write(byreturnData, 0, byreturnData.Length);
                        Thread.Sleep(300);
                        if (tempSearchMessagesReceived > 0)
                        {
                            int bytesToRead = tempConnection.BytesToRead;
                            byte[] data = new byte[bytesToRead];
                            tempConnection.Read(data, 0, bytesToRead);

                            if (data.Length > 30)
                            {
                                // A reply counts when byte 2 echoes 0xB0. The model text is taken
                                // from 40 bytes at offset 5, the software text from 10 bytes at
                                // offset 45, and the ID from byte 1 as a decimal number.
                                if (data[2] == 0xB0)
                                {
                                    string lmsModel = System.Text.Encoding.ASCII.GetString(data, 5, 40);
                                    string lmsSoftware = System.Text.Encoding.ASCII.GetString(data, 45, 10);
                                    string lmsID = data[1].ToString();

                                    searchResultsForSerialConnections += searchComPort + " - ID: " + lmsID + " BaudRate: " + baudRate + "," + lmsModel + "," + lmsSoftware + ";";
                                }
                            }
                        }
                    }
                    catch (Exception e)
                    {
                        string message = e.Message;
                    }
                    GC.SuppressFinalize(tempConnection);
                    if (tempConnection.IsOpen)
                    {
                        GC.SuppressFinalize(tempConnection.BaseStream);
                    }
                    tempConnection.Close();
                }
            }
            return searchResultsForSerialConnections;
        }

        /// <summary>
        /// Probes one named port with plain ASCII line queries instead of framed commands. The
        /// result starts with the port name and a CR LF, and each accepted reply is appended to it.
        /// </summary>
        public string LaserComPortSearchRedEnergy(string comPort, int baudRate)
        {
            string returnString = comPort + "\r\n";
            //Create query strings:
            List<byte[]> queryStrings = new List<byte[]>();
            queryStrings.Add(new byte[] { (byte)'R', (byte)'P', (byte)'N', (byte)13, (byte)10 }); // RPN character string query (07/11/13)
            queryStrings.Add(new byte[] { (byte)'R', (byte)'S', (byte)'N', (byte)13, (byte)10 }); // RSN character string query (07/11/13)
            queryStrings.Add(new byte[] { (byte)'G', (byte)'B', (byte)13, (byte)10 }); // GB character string query (07/11/13)

            string openReturn = OpenComPort(comPort, baudRate);
            if(openReturn == "Success")
            {
                try
                {
                    // Each query gets 505 ms. A reply is kept only if it is at least 6 bytes long
                    // and ends in CR LF.
                    foreach(byte[] query in queryStrings)
                    {
                        tempSearchMessagesReceived = 0;
                        tempConnection.Write(query, 0, query.Length);
                        Thread.Sleep(505);
                        if (tempSearchMessagesReceived > 0)
                        {
                            int bytesToRead = tempConnection.BytesToRead;
                            byte[] data = new byte[bytesToRead];
                            tempConnection.Read(data, 0, bytesToRead);

                            if (data.Length >= 6) //check correct length for 3 (@ 19200) or 5 (@ 2400) digit 7-segment display
                            {
                                if ((data[data.Length -2] == (byte)13) && (data[data.Length - 1] == (byte)10)) //if normal termination characters
                                {
                                    returnString = returnString + System.Text.Encoding.ASCII.GetString(data);
                                }
                            }
                        }
                    }
                }
                catch (Exception e)
                {
                    string message = e.Message;
                }
                // The result survives only when some reply text contains the decimal baud rate;
                // for example, at 19200 a reply must include "19200", otherwise an empty string is
                // returned.
                if (!returnString.Contains(Convert.ToString(baudRate))) //alternative baud
                {
                    returnString = "";
                }
                GC.SuppressFinalize(tempConnection);
                if (tempConnection.IsOpen)
                {
                    GC.SuppressFinalize(tempConnection.BaseStream);
                }
                tempConnection.Close();
            }
            else //open error
            {
                // Open failures are returned as "Warning " followed by OpenComPort's message, so
                // callers can tell them apart from an empty "no match" result.
                returnString = "Warning " + openReturn;
            }          
            return returnString;
        }

        /// <summary>
        /// Sets the line settings before PortName and BaudRate are assigned, and zeroes the probe
        /// reply counter. It runs before every probe, including when tempConnection is still open
        /// from an earlier use.
        /// </summary>
        void ConfigureTempConnection(string comport, int baudRate)
        {
            tempConnection.DataBits = 8;
            tempConnection.ReadTimeout = 500;
            tempConnection.WriteTimeout = 500;
            tempConnection.DataReceived += new SerialDataReceivedEventHandler(tempConnection_DataReceived);
            // 1 is the default; Mono's SerialPort does not implement this property and throws.
            try { tempConnection.ReceivedBytesThreshold = 1; } catch (NotImplementedException) { }
            tempConnection.PortName = comport;
            tempConnection.BaudRate = baudRate;
            tempConnection.Encoding = Encoding.ASCII;
            tempSearchMessagesReceived = 0;
        }
               
        /// <summary>
        /// Raised on a serial worker thread; the search methods only check whether this count is
        /// above zero after their sleep.
        /// </summary>
        void tempConnection_DataReceived(object sender, System.IO.Ports.SerialDataReceivedEventArgs e)
        {
            tempSearchMessagesReceived += 1;
        }
        #endregion

        #region Ethernet events handlers
        /// <summary>
        /// Each Ethernet packet is treated as self-contained: it replaces anything left in the
        /// receive buffer before frame extraction runs.
        /// </summary>
        void etherControl_LaserRxData(byte[] data)
        {
            COMSDataReceived.Clear();
            COMSDataReceived.AddRange(data);
            CheckForFullMessage();
        }

        /// <summary>
        /// Forwards an Ethernet control's port state change unchanged as LaserConnectionStatus.
        /// </summary>
        void etherControl_LaserConnStats(byte portNumber, bool portState)
        {
            OnLaserConnectionStatus(portNumber, portState);
        }
        #endregion

        #region MINETRO_EventHandlers
        void MINETRO_LaserConnectionError(byte errorCode)
        {
        }

        void MINETRO_LaserRxData(byte[] data)
        {
        }

        void MINETRO_LaserChecksumError(byte[] failureData)
        {

        }

        void MINETRO_LaserConnectionStatus(byte portNumber, bool portState)
        {

        }
        #endregion

        #region Serial port configuration
        //runs in dedicated thread
        void COMConnection_DataReceived(object sender, SerialDataReceivedEventArgs e)
        {
            try
            {
                if (COMConnection.IsOpen)
                {
                    bytesToRead = COMConnection.BytesToRead;

                    byte[] data = new byte[bytesToRead];
                    COMConnection.Read(data, 0, bytesToRead);
                    for (int j = 0; j < bytesToRead; j++)
                    {
                        COMSDataReceived.Add(data[j]);
                    }

                    CheckForFullMessage();
                }
            }
            catch (Exception)
            {
                OnLaserConnectionError((byte)Constants.ConnectionErrorCode.NoSerialPortOpen);
            }
        }

        /// <summary>
        /// Extracts at most one frame per call from the front of COMSDataReceived, using the first
        /// two frame characters (126) as its bounds. Any further complete frames wait until the
        /// next data arrival. For example, for [x,126,a,b,c,d,e,f,126] the leading x is dropped,
        /// and bytes 0 to 7 of what remains are decoded and checksum-tested.
        /// </summary>
        void CheckForFullMessage()
        {
            startOfMessageIndex = COMSDataReceived.IndexOf((byte)Constants.FrameCharacter, 0);
            if (startOfMessageIndex != -1)//Check there's a start frame in the received data
            {
                endOfMessageIndex = COMSDataReceived.IndexOf((byte)Constants.FrameCharacter, startOfMessageIndex + 1);
                // Two adjacent frame characters: the first is dropped and end is cleared, so this
                // call extracts nothing, and the second 126 becomes the start of the next search.
                if (((startOfMessageIndex + 1) == endOfMessageIndex))
                {
                    COMSDataReceived.RemoveRange(0, endOfMessageIndex);
                    startOfMessageIndex = 0;
                    endOfMessageIndex = -1;
                }

                // Discards any bytes before the start frame character so the frame begins at index
                // 0, and shifts end by the same amount.
                if (endOfMessageIndex != -1 && startOfMessageIndex > 0)
                {
                    COMSDataReceived.RemoveRange(0, startOfMessageIndex);
                    endOfMessageIndex -= startOfMessageIndex;
                    startOfMessageIndex = 0;
                }
                // A frame with fewer than five bytes between its delimiters is discarded up to its
                // closing 126. That 126 becomes the new start, and the next 126 after it is
                // searched for as the end.
                if (endOfMessageIndex - startOfMessageIndex < 5 && endOfMessageIndex != -1)//End frame is 5 characters after the start.
                {
                    COMSDataReceived.RemoveRange(0, endOfMessageIndex);
                    startOfMessageIndex = 0;
                    endOfMessageIndex = COMSDataReceived.IndexOf((byte)Constants.FrameCharacter, startOfMessageIndex + 1); 
                }
                
                if (endOfMessageIndex != -1)
                {
                    byte[] msg = COMSDataReceived.GetRange(startOfMessageIndex, endOfMessageIndex - startOfMessageIndex + 1).ToArray();//Create new array with just the complete message in it (includes start and end frame chars).
                    
                    // Decoding happens inside DecodeDataReceived. Its result is expected to end in
                    // the two received checksum bytes.
                    messageData = decodeData.CheckMessageReceived(msg);

                    if (debugOut.Visible)
                    {
                        // Stopping the shared stopwatch here measures the time since the last
                        // debug-visible send.
                        OnPrintDebugOutString("Rx [", msg, "] - Elapsed time = " + GetElapsedResponseTime() + "ms");
                    }
                    
                    // A decoded result shorter than two bytes cannot hold a checksum, so the frame
                    // is dropped and counted as an error with no event raised.
                    if (messageData.Count < 2)
                    {
                        COMSDataReceived.RemoveRange(startOfMessageIndex, endOfMessageIndex - startOfMessageIndex + 1);
                        checksumErrorCount += 1;
                        return;
                    }

                    //Calculate the message checksum.
                    ushort checksum = decodeData.Checksum(messageData.GetRange(0, messageData.Count - 2).ToArray());
                    // The checksum is compared low byte first; for example, 0x1234 must arrive as
                    // 0x34 followed by 0x12.
                    byte[] byteChecksum = new byte[2];
                    byteChecksum[0] = (byte)checksum;
                    byteChecksum[1] = (byte)(checksum >> 8);

                    byte[] data = messageData.GetRange(0, messageData.Count - 2).ToArray();

                    //Remove last two items in list as these should be the received checksum. Check messages are the same.
                    if ((byteChecksum[0] == messageData[messageData.Count - 2]) && (byteChecksum[1] == messageData[messageData.Count - 1]))//if the received checksum is correct
                    {
                        //data is received message without frame chars (126)
                        //square brackets show range affected
                        //array.removeRange(n, n+m) removes array[n] up to array[n+m]
                        COMSDataReceived.RemoveRange(startOfMessageIndex, endOfMessageIndex - startOfMessageIndex + 1);
                        // Clearing both indexes makes the next call search the remaining buffer
                        // from scratch.
                        startOfMessageIndex = -1;
                        endOfMessageIndex = -1;
                        messagesReceived += 1;
                        OnLaserRxData(data);
                    }
                    else
                    {
                        // Decoded messages shorter than two bytes are removed above; here
                        // non-empty frames are removed and reported as checksum errors.
                        if (messageData.Count > 0)//not an ack or nack
                        {
                            //remove the message data from the buffer
                            COMSDataReceived.RemoveRange(startOfMessageIndex, endOfMessageIndex - startOfMessageIndex + 1);
                            OnLaserChecksumError(data);
                        }
                        // Counted whether or not the frame was removed and reported.
                        checksumErrorCount += 1;
                    }
                }
            }
        }
        #endregion

        #region Ethernet Connection
        /// <summary>
        /// Setting the broadcast address before starting makes GetAllNetworkCardAddresses use every
        /// qualifying adapter instead of only those on the laser's subnet.
        /// </summary>
        public void SearchForLasersViaUDP(byte byLaserNetworkIDNumber, int remotePort)
        {
            connectionType = 1;
            this.UDPRemotePort = remotePort;
            ipAddress = "255.255.255.255";//Loop through all ports
            StartEthernetConnection(byLaserNetworkIDNumber);
        }

        /// <summary>
        /// Rebuilds the adapter list, clears the previous controls, and starts one background
        /// thread per local IPv4 address. Each thread registers its EthernetControl and runs its
        /// search, so etherControls fills up as the threads start rather than before this method
        /// returns.
        /// </summary>
        public void StartEthernetConnection(byte byLaserNetworkIDNumber)
        {
            GetAllNetworkCardAddresses();

            connectionType = 1;
            etherControls.Clear();
            lastCommandSentId = 0;

            foreach (IPAddress nicAddress in nicAddresses)
            {
                // Re-parsing the address's text creates a separate IPAddress instance for each
                // control.
                IPAddress nicIPAddress = IPAddress.Parse(nicAddress.ToString());
                EthernetControl etherControl = new EthernetControl();
                etherControl.nicAddress = nicIPAddress;
                etherControl.laserIpAddress = IPAddress.Parse(ipAddress);
                Thread searchThread = new Thread(() => SearchEthernetPort(etherControl));
                searchThread.IsBackground = true;
                searchThread.Start();
            }
            // No adapter error is raised for a broadcast search, so an empty broadcast search ends
            // silently.
            if (nicAddresses.Count == 0 && ipAddress != "255.255.255.255")
            {
                OnLaserConnectionError(Convert.ToByte(Constants.ConnectionErrorCode.NoNetworkAdapterFound));
            }
        }

        /// <summary>
        /// Runs on the thread created above. The control is added to the shared list before its
        /// events are wired and its search begins.
        /// </summary>
        void SearchEthernetPort(EthernetControl etherControl)
        {
            etherControls.Add(etherControl);

            etherControl.LaserConnStats += new EthernetControl.LaserStats(etherControl_LaserConnStats);
            etherControl.LaserRxData += new EthernetControl.DataReceived(etherControl_LaserRxData);

            etherControl.SearchEthernetPort();
        }

        /// <summary>
        /// Collects IPv4 unicast addresses from adapters that are up, not described as loopback,
        /// and of one of the wireless or Ethernet types tested below. For a specific laser address,
        /// only adapters on the same subnet are kept.
        /// </summary>
        void GetAllNetworkCardAddresses()
        {
            nicAddresses.Clear();
            NetworkInterface[] adapters = NetworkInterface.GetAllNetworkInterfaces();
            foreach (NetworkInterface adapter in adapters)
            {
                //Wireless80211, Ethernet, Ethernet3Megabit, FastEthernetFx, FastEthernetT, GigabitEthernet
                if (((adapter.NetworkInterfaceType == NetworkInterfaceType.Wireless80211) ||
                    (adapter.NetworkInterfaceType == NetworkInterfaceType.Ethernet) ||
                    (adapter.NetworkInterfaceType == NetworkInterfaceType.Ethernet3Megabit) ||
                    (adapter.NetworkInterfaceType == NetworkInterfaceType.FastEthernetFx) ||
                    (adapter.NetworkInterfaceType == NetworkInterfaceType.FastEthernetT) ||
                    (adapter.NetworkInterfaceType == NetworkInterfaceType.GigabitEthernet)) && 
                    (adapter.OperationalStatus == OperationalStatus.Up) && !adapter.Description.Contains("Loopback"))
                {
                foreach (var ua in adapter.GetIPProperties().UnicastAddresses)
                {
                    if (ua.Address.AddressFamily == AddressFamily.InterNetwork)
                    {                           
                            if (ipAddress == "255.255.255.255")
                            {
                                nicAddresses.Add(ua.Address);
                            }
                            else
                            {
                                if (IsOnSameSubnet(ua))
                                {
                                    nicAddresses.Add(ua.Address);
                                }
                            }
                        }
                    }
                }
            }
        }
        
        static bool IsOnSameSubnet(UnicastIPAddressInformation unicastIPAddress)
        {
            IPAddress mask = unicastIPAddress.IPv4Mask;
            IPAddress laserIPAddress = System.Net.IPAddress.Parse(ipAddress);
            IPAddress localAddress = unicastIPAddress.Address;

            if (mask == null)
            {
                return false;
            }


            var maskBytes = BitConverter.ToUInt32(mask.GetAddressBytes(), 0);
            var laserBytes = BitConverter.ToUInt32(laserIPAddress.GetAddressBytes(), 0);
            var localBytes = BitConverter.ToUInt32(localAddress.GetAddressBytes(), 0);

            return ((laserBytes & maskBytes) == (localBytes & maskBytes));
        }
        #endregion

        #region Open port methods
        /// <summary>
        /// Opens "COM" plus the number given and reports the outcome through LaserConnectionStatus,
        /// adding FailedToOpenSerialPort on an exception. The baud rate and serial connection type
        /// are recorded only when the open succeeds.
        /// </summary>
        public void OpenPort(byte portNumber, int baudRate)
        {
            lastCommandSentId = 0;
            try
            {
                InitialiseSerialPort("COM" + portNumber.ToString(), baudRate);
                if (COMConnection.IsOpen)
                {
                    lastBaudRate = baudRate;
                    connectionType = 0;
                    OnLaserConnectionStatus(portNumber, true);
                }
                else
                {
                    OnLaserConnectionStatus(portNumber, false);
                }
            }
            catch (Exception ex)
            {
                string message = ex.Message;
                // If InitialiseSerialPort had already replaced COMConnection, this reports the new
                // port's state, which is closed after a failed Open.
                OnLaserConnectionStatus(portNumber, COMConnection.IsOpen);
                OnLaserConnectionError((Byte)Constants.ConnectionErrorCode.FailedToOpenSerialPort);
            }
        }

        /// <summary>
        /// Same as OpenPort, but it takes a full port name and returns "true", "false" or a failure
        /// description as text. The number after the first three characters becomes the status port
        /// number, for example "COM12" gives 12.
        /// </summary>
        public string OpenSerialPort(string comPort, int baudRate)
        {
            string opened = "false";
            lastCommandSentId = 0;
            byte comportNum = 0;
            try
            {
                comportNum = Convert.ToByte(comPort.Substring(3, comPort.Length - 3));

                InitialiseSerialPort(comPort, baudRate);
                if (COMConnection.IsOpen)
                {
                    lastBaudRate = baudRate;
                    connectionType = 0;
                    opened = "true";
                    OnLaserConnectionStatus(comportNum, true);
                }
                else
                {
                    opened = "false";
                    OnLaserConnectionStatus(comportNum, false);
                }
            }
            catch (Exception ex)
            {
                opened = "Open port failed for " + comPort + " " + baudRate.ToString() + " " + ex.Message;
                OnLaserConnectionStatus(comportNum, COMConnection.IsOpen);
                OnLaserConnectionError((Byte)Constants.ConnectionErrorCode.FailedToOpenSerialPort);
            }
            return opened;
        }

        /// <summary>
        /// No serial error type changes state or raises an event here; every case falls through to
        /// break.
        /// </summary>
        void COMConnection_ErrorReceived(object sender, SerialErrorReceivedEventArgs e)
        {
            switch (e.EventType)
            {
                case SerialError.Frame:
                    break;
                case SerialError.Overrun:
                    break;
                case SerialError.RXOver:
                    break;
                case SerialError.RXParity:
                    break;
                case SerialError.TXFull:
                    break;
                default:
                    break;
            }            
        }

        /// <summary>
        /// The return value is false on every path, so the port's state reaches callers only
        /// through the LaserConnectionStatus event raised by CloseSerialPort.
        /// </summary>
        public bool ClosePort(byte portNumber)
        {
            try
            {
                if (COMConnection != null)
                {
                    CloseSerialPort(portNumber);
                    return false;
                }
                else
                {
                    return false;
                }
            }
            catch (Exception)
            {
                OnLaserConnectionError((byte)Constants.ConnectionErrorCode.UnknownError);
                return false;
            }
        }

        /// <summary>
        /// Discards unread input (ignoring any failure), closes the port and reports it closed. A
        /// "port is closed" exception is not reported as an error, so closing twice stays quiet.
        /// </summary>
        void CloseSerialPort(byte portNumber)
        {
            try
            {
                try
                {
                    if (COMConnection.IsOpen)
                    {
                        COMConnection.DiscardInBuffer();
                    }
                }
                catch { }

                GC.SuppressFinalize(COMConnection);
                if (COMConnection.IsOpen)
                {
                    GC.SuppressFinalize(COMConnection.BaseStream);
                }
                COMConnection.Close();

                OnLaserConnectionStatus(portNumber, false);
            }
            catch (Exception e)
            {
                if (e.Message != "The port is closed.")
                {
                    OnLaserConnectionError((byte)Constants.ConnectionErrorCode.UnknownError);
                }
            }
        }

        /// <summary>
        /// Like CloseSerialPort, but the DiscardInBuffer failure is not caught separately, and the
        /// status event uses the port number held in tempComPortNumber.
        /// </summary>
        void CloseSerialOnExit()
        {
            try
            {
                COMConnection.DiscardInBuffer();
                GC.SuppressFinalize(COMConnection);
                if (COMConnection.IsOpen)
                {
                    GC.SuppressFinalize(COMConnection.BaseStream);
                }
                COMConnection.Close();

                OnLaserConnectionStatus(tempComPortNumber, false);
            }
            catch (Exception e)
            {
                if (e.Message != "The port is closed.")
                {
                    OnLaserConnectionError((byte)Constants.ConnectionErrorCode.UnknownError);
                }
            }
        }

        /// <summary>
        /// Starts one thread per control so that a slow close on one adapter does not hold up the
        /// others; this method returns without waiting for them.
        /// </summary>
        public void CloseEthernetConnection()
        {
            foreach (EthernetControl etherControl in etherControls)
            {
                Thread closeEther = new Thread(etherControl.CloseEthernetPort);
                closeEther.Start();
            }
        }
        #endregion

        #region External Accessors
        //Ethernet - added get and set because it now consists of multiple ports.
        public string EthernetIPAddress
        {
            get { return ipAddress; }
            set { ipAddress = value; }
        }

        public string EthernetSubnetMask
        {
            get { return subnetMask; }
            set { subnetMask = value; }
        }

        public int EthernetRemotePort
        {
            get { return UDPRemotePort; }
            set { UDPRemotePort = value; }
        }

        public string NumberOfMessagesSent
        {
            get { return Convert.ToString(messagesSent); }
        }

        public string NumberOfMessagesReceived
        {
            get { return Convert.ToString(messagesReceived); }
        }

        public string EthernetLaserSearchResults
        {
            get
            {
                return getEthernetLaserSearchResults();
            }
        }

        /// <summary>
        /// Concatenates the non-empty search result text of every control, in list order.
        /// </summary>
        string getEthernetLaserSearchResults()
        {
            string searchResults = "";
            foreach (EthernetControl etherControl in etherControls)
            {
                if (etherControl != null)
                {
                    if (etherControl.ipAddressAndLaserName != "")
                    {
                        searchResults += etherControl.ipAddressAndLaserName;
                    }
                }
            }
            return searchResults;
        }

        public bool EthernetPortState
        {
            get
            {
                return getEthernetPortState();
            }
        }

        /// <summary>
        /// Each non-null control overwrites the result, so the value comes from the last one in the
        /// list. For controls whose states are true, false, true, the result is true.
        /// </summary>
        bool getEthernetPortState()
        {
            bool portState = false;

            foreach (EthernetControl etherControl in etherControls)
            {
                if (etherControl != null)
                {
                    portState = etherControl.portState;
                }
            }
            return portState;
        }

        public bool SearchingForEthernetLasers
        {
            get
            {
                return getSearchForEthernetLasers();
            }
        }

        /// <summary>
        /// Like getEthernetPortState, the last non-null control's flag wins.
        /// </summary>
        bool getSearchForEthernetLasers()
        {
            bool searchForLasers = false;

            foreach (EthernetControl etherControl in etherControls)
            {
                if (etherControl != null)
                {
                    searchForLasers = etherControl.searchForLasers;
                }
            }
            return searchForLasers;
        }

        //RS232
        public string SerialPortLaserSearchResults
        {
            get { return searchResultsForSerialConnections; }
        }
        #endregion

        #region Simulation
        /// <summary>
        /// Switches to the simulator, builds it from the configuration text and reports port 1
        /// open. If construction throws, CloseSimulationConnection resets the type to serial and
        /// reports port 1 closed.
        /// </summary>
        public void StartSimulationConnection(string laserConf)
        {
            try
            {
                connectionType = 3;
                simLaser = new SimLaser(laserConf);
                simLaser.SimLaserComms.LaserRxData += new SimulationLaserComms.DataReceived(SimLaserComms_LaserRxData);
                OnLaserConnectionStatus(1, true);
            }
            catch
            {
                CloseSimulationConnection();
            }
        }

        /// <summary>
        /// The simulator returns unframed data, so it is framed and decoded again here. That makes
        /// its debug output look like a real reply. Everything except the last two decoded bytes is
        /// raised, matching what the serial path delivers after its checksum test.
        /// </summary>
        void SimLaserComms_LaserRxData(byte[] data)
        {
            byte[] frame = decodeData.BuildTransmitString(data, data.Length - 1);

            if (debugOut.Visible)
            {
                OnPrintDebugOutString("Rx [", frame, "] - Elapsed time = " + GetElapsedResponseTime() + "ms");
            }

            List<byte> lstMessageData = decodeData.CheckMessageReceived(frame);
            OnLaserRxData(lstMessageData.GetRange(0, lstMessageData.Count - 2).ToArray());
        }

        /// <summary>
        /// Resets to serial mode and drops the simulator reference, and always raises a closed
        /// status for port 1, even when no simulation was running.
        /// </summary>
        public void CloseSimulationConnection()
        {
            connectionType = 0;
            simLaser = null;
            OnLaserConnectionStatus(1, false);
        }
        #endregion

        /// <summary>
        /// Returns whatever is still waiting after the discard, which is non-zero only if bytes
        /// arrived in between.
        /// </summary>
        int ClearRxBuffer()
        {
            if (COMConnection != null)
            {
                COMConnection.DiscardInBuffer();
                return COMConnection.BytesToRead;
            }
            else
            {
                return 0;
            }
        }

        int ClearTxBuffer()
        {
            if (COMConnection != null)
            {
                COMConnection.DiscardOutBuffer();
                return COMConnection.BytesToWrite;
            }
            else
            {
                return 0;
            }
        }

        public bool SearchingForSerialLasers
        {
            get
            {
                return searchForSerialConnectedLasers;
            }
        }

        /// <summary>
        /// Raises ModuleNotResponding once per received reply when the last reply is more than five
        /// seconds older than the last send. For example, a send at t=7 s after a reply at t=0 s
        /// gives -7. lastDateChecked then blocks repeats until a newer reply arrives.
        /// </summary>
        void CheckForModuleResponse()
        {
            if (lastDateChecked != lastCommandReceived)
            {
                double timeElapsed = (lastCommandReceived - lastCommandSent).TotalSeconds;
                if (timeElapsed < -5)
                {
                    lastDateChecked = lastCommandReceived;
                    OnLaserConnectionError((byte)Constants.ConnectionErrorCode.ModuleNotResponding);
                }
            }
        }

        /// <summary>
        /// Puts the laser number in front of the command bytes and frames the result. Unless the
        /// previous command ID was 0xCC, 0x21 or 0, it checks whether the module stopped answering,
        /// and then writes the frame. For laser 3 with {0x21,0x01} the payload is {3,0x21,0x01},
        /// with length 2 passed to the encoder.
        /// </summary>
        public void SendCommand(byte byLaserNumber, byte[] byTxData)
        {
            try
            {
                byte[] addressedCommand = null;
                byte[] frame = null;

                addressedCommand = new byte[byTxData.Length + 1];
                addressedCommand[0] = byLaserNumber;
                for (int i = 0; i < byTxData.Length; i++)
                {
                    addressedCommand[i + 1] = byTxData[i];
                }

                frame = decodeData.BuildTransmitString(addressedCommand, byTxData.Length);


                if ((lastCommandSentId != 0xCC) && (lastCommandSentId != 0x21) && (lastCommandSentId != 0x00))//Don't check for a module response after these command IDs.
                {
                    CheckForModuleResponse();
                }
                WriteData(frame);
                // Recorded after writing, so the next SendCommand decides its response check from
                // this command's ID, which is the first byte of byTxData.
                lastCommandSentId = addressedCommand[1];
                lastCommandSent = DateTime.Now;
            }
            catch (Exception)
            {
                // Any failure is reported as a missing port for the current connection type:
                // serial for type 0, Ethernet for every other type, including the simulator.
                if (connectionType == 0)
                {
                    OnLaserConnectionError((byte)Constants.ConnectionErrorCode.NoSerialPortOpen);
                }
                else
                {
                    OnLaserConnectionError((byte)Constants.ConnectionErrorCode.NoEthernetPortOpen);
                }
            }
        }

        /// <summary>
        /// Sends one framed message over the active link. Serial writes directly, and a closed port
        /// is reported without an exception. Ethernet sends the frame through every control and
        /// counts it once. The simulator gets its own thread per message, so its reply arrives
        /// asynchronously. When connectionType is 0 and no serial port exists, nothing is sent and
        /// nothing is reported.
        /// </summary>
        void WriteData(byte[] dataArray)
        {
            try
            {
                if (debugOut.Visible)
                {
                    OnPrintDebugOutString("Tx [", dataArray, "]");
                    // Started only when debug output is visible; the receive path reads and resets
                    // it through GetElapsedResponseTime.
                    stopwatch.Start();
                }

                if (connectionType == 0)
                {
                    if (COMConnection != null)
                    {
                        if (COMConnection.IsOpen)
                        {
                            COMConnection.Write(dataArray, 0, dataArray.Length);
                            messagesSent += 1;
                        }
                        else
                        {
                            OnLaserConnectionError((byte)Constants.ConnectionErrorCode.NoSerialPortOpen);
                        }
                    }
                }
                else if (connectionType == 1)
                {
                    foreach (EthernetControl etherControl in etherControls)
                    {
                        if (etherControl != null)
                        {
                            etherControl.SendEtherCommand(dataArray.ToList());
                        }
                    }                    
                    messagesSent += 1;
                }
                else if (connectionType == 3)
                {
                    Thread simSendThread = new Thread(() => SimSendThread(dataArray));
                    simSendThread.Start();
                }
            }
            catch (Exception ex)
            {
                if (ex.Message.Contains("The requested resource is in use."))
                {
                    // Index 2 of a frame holds the command ID, the same position the search
                    // methods check in replies. This case is written to the console instead of
                    // raising an error event.
                    Console.WriteLine("The requested resource is in use. lastCommandSentId = " + lastCommandSentId.ToString() + " - Command Sending Id = " + dataArray[2].ToString() + " " + GetHashCode());
                }
                else
                {
                    if (connectionType == 0)
                    {
                        OnLaserConnectionError((byte)Constants.ConnectionErrorCode.NoSerialPortOpen);
                    }
                    else
                    {
                        OnLaserConnectionError((byte)Constants.ConnectionErrorCode.NoEthernetPortOpen);
                    }
                }
            }
        }

        /// <summary>
        /// Runs on the thread started by WriteData; the simulator's reply comes back through
        /// SimLaserComms_LaserRxData.
        /// </summary>
        public void SimSendThread(byte[] data)
        {
            simLaser.SimLaserComms.SendCommand(data);
        }

        /// <summary>
        /// Stops, reads and resets the shared stopwatch, so each value covers one send-to-receive
        /// interval. It returns 0 if no timed send preceded it.
        /// </summary>
        static long GetElapsedResponseTime()
        {
            stopwatch.Stop();
            long et = stopwatch.ElapsedMilliseconds;
            stopwatch.Reset();
            return et;
        }
    }

    /// <summary>
    /// FrameCharacter delimits frames in CheckForFullMessage. ConnectionErrorCode values are cast
    /// to byte and raised through LaserConnectionError.
    /// </summary>
    internal static class Constants
    {
        public const int FrameCharacter = 126;
        public const int ReplacementFrameCharacter = 94;
        public const int TransparencyCharacter = 125;
        public const int ReplacementTransparencyCharacter = 93;

        public enum CommunicationsResponseFlags
        {
            Success = 0,
            ZoneNotRecognised = 1,
            DeviceNotRecognised = 2,
            ShapeNotRecognised = 3,
            SetNotRecognised = 4,
            CycleNotRecognised = 5,
            ParameterNotRecognised = 6,
            InterfaceNotRecognised = 7,
            SignalNotRecognised = 8,
            IndexOutOfRange = 32,
            ParameterOutOfRange = 33,
            SegmentOutOfRange = 34,
            IncorrectCommandLength = 35,
            LaserInIncorrectMode = 48,
            LaserInIncorrectState = 49,
            ModulatorNotConfigured = 64,
            ShutterNotConfigured = 65,
            SafetyCardNotConfigured = 66,
            ShapeInUse = 80,
            NoSegmentDataAssociatedWithShape = 81,
            ShapeNotCompatibleWithParameterSet = 82,
            ProcessCycleInUse = 96,
            ProcessCycleEmpty = 97,
            DataError = 254,
            UnknownCommand = 255,
        }

        public enum ConnectionErrorCode
        {
            NoSerialPortOpen = 1,
            FailedToOpenSerialPort = 2,
            SerialPortAlreadyOpen = 3,
            LaserNotSupported = 4,
            LaserNotConnected = 5,
            LaserNotRecognised = 6,
            SerialCommunicationsDllMissing = 7,
            UnknownError = 8,
            NoEthernetPortOpen = 9,
            ModuleNotResponding = 10,
            NoNetworkAdapterFound = 11
        }
    }
}
