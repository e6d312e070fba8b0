/*
 * Finds lasers on a UDP network and exchanges packets with one of them. SearchEthernetPort closes
 * any open socket, picks the first free local UDP port from 2500 upward, starts an asynchronous
 * ping and starts a 100 ms timer. When that timer fires, a socket is bound to nicAddress on that
 * port and one fixed request is sent to laserIpAddress on the remote port. Received datagrams are
 * read in a repeating BeginReceive/EndReceive loop. During a search against the broadcast address,
 * long replies are appended to ipAddressAndLaserName as text records; other replies are raised
 * through LaserRxData. A 250 ms timer started after the request ends the search window.
 */
using System;
using System.Net;
using System.Net.Sockets;
using System.Net.NetworkInformation;
using System.Collections.Generic;
using System.Text;
using System.Threading;

using System.Timers;

namespace OBNENOR
{
    class EthernetControl
    {
        /// <summary>
        /// Null whenever the port is closed; SocketInitialise creates a socket only when this is
        /// null.
        /// </summary>
        private UdpClient udpClient;
        /// <summary>
        /// Every send uses this. It is built from laserIpAddress when the socket is created, so a
        /// later change to laserIpAddress takes effect only after the port is reopened.
        /// </summary>
        private IPEndPoint endPoint;
        private IPStatus pingResponse;
        
        private List<byte> dataReceived = new List<byte>();
        Ping pingControlCard = new Ping();

        /// <summary>
        /// Replaced by each EndReceive with the datagram just received.
        /// </summary>
        private byte[] RxData = new byte[1];

        /// <summary>
        /// While true, replies of 88 bytes or more are recorded as discovered lasers instead of
        /// being passed to LaserRxData.
        /// </summary>
        public bool searchForLasers;

        /// <summary>
        /// Sent when the remote port is 9003.
        /// </summary>
        List<byte> redPowerConfigRqst = new List<byte> { 0x7E, 0x01, 0x21, 0x01, 0x01, 0xD3, 0xB1, 0x7E };

        /// <summary>
        /// Sent for any other remote port.
        /// </summary>
        List<byte> redEnergyConfigRqst = new List<byte> {0x1B, 0x00, 0x00, 0x88, 0xE6, 0xAC, 0xC8, 0xFF, 0xFF, 0xFF, 0x00, 0x88, 0xE6, 0xAC, 0x01, 0x00, 0x00, 0x00, 0x00,
                                                         0x35, 0x36, 0x00, 0x80 };
                                              
        /// <summary>
        /// Holds discovery records, each ending with ';'. Nothing here clears it, so repeated
        /// searches keep appending.
        /// </summary>
        public string ipAddressAndLaserName = String.Empty;
        
        /// <summary>
        /// While it is left at broadcast, SearchEthernetPort runs a search. Set to one address, the
        /// class talks to that laser and reports port 1 as active.
        /// </summary>
        public IPAddress laserIpAddress = IPAddress.Broadcast; // initialised to broadcast address

        private int UDPRemotePort = 9003;

        /// <summary>
        /// Cleared by CloseEthernetPort, FindFreeUdpPort or a failed send. The receive loop re-arms
        /// only while it is true.
        /// </summary>
        public bool portState;
        /// <summary>
        /// The local port chosen by FindFreeUdpPort, or -1 when none was found.
        /// </summary>
        private int portInUse;

        public IPAddress nicAddress;

        /// <summary>
        /// Ends the search window; it is stopped on its first tick, so it fires only once.
        /// </summary>
        System.Timers.Timer searchForEthernetLasers = new System.Timers.Timer();
        /// <summary>
        /// The delay between starting the ping and opening the socket; it too is stopped on its
        /// first tick.
        /// </summary>
        System.Timers.Timer ethernetResponseTimer = new System.Timers.Timer();

        public delegate void DataReceived(byte[] data);
        public event DataReceived LaserRxData;

        public delegate void LaserStats(byte portNumber, bool portState);
        public event LaserStats LaserConnStats;



        /// <summary>
        /// Both events get an empty handler here, so raising them never finds a null delegate;
        /// OnLaserStatus relies on this.
        /// </summary>
        public EthernetControl()
        {
            // When the class sends an event, with the name 'LaserRXData', the function 'EthernetControl_LaserRxData', is
            // executed immediately
            LaserRxData += new DataReceived(EthernetControl_LaserRxData);
            LaserConnStats += new LaserStats(EthernetControl_LaserConnStats);
                        
            searchForEthernetLasers.Interval = 250; // 1/4 seconds 
            searchForEthernetLasers.Elapsed += new System.Timers.ElapsedEventHandler(searchForEthernetLasers_Elapsed);

            this.ethernetResponseTimer.Interval = 100;
            this.ethernetResponseTimer.Elapsed += new System.Timers.ElapsedEventHandler(this.ethernetResponseTimer_Elapsed);

            this.pingResponse = IPStatus.Unknown;
            this.pingControlCard.PingCompleted += new System.Net.NetworkInformation.PingCompletedEventHandler(this.pingControlCard_PingCompleted);
        }

        ~EthernetControl()
        {
        }

        private void EthernetControl_LaserRxData(byte[] data)
        {
        }
        
        private void searchForEthernetLasers_Elapsed(object sender, ElapsedEventArgs e)
        {
            try
            {
                searchForEthernetLasers.Stop();
                searchForLasers = false;
            }
            catch { }
        }

        /// <summary>
        /// Stopping first makes this one-shot: each SearchEthernetPort call opens at most one
        /// socket and sends one request. The search timer starts after the send, so the 250 ms
        /// window is counted from the request.
        /// </summary>
        private void ethernetResponseTimer_Elapsed(object sender, ElapsedEventArgs e)
        {
            ethernetResponseTimer.Stop();
            if (this.SocketInitialise(this.nicAddress) == true)
            {
                if (UDPRemotePort == 9003)
                {
                    SendEtherCommand(redPowerConfigRqst);
                }
                else
                {
                    SendEtherCommand(redEnergyConfigRqst);
                }

                if (this.searchForLasers)
                {
                    this.searchForEthernetLasers.Start();
                }

                // Report the port as active when a specific IP address is in use
                if (laserIpAddress.ToString() != IPAddress.Broadcast.ToString())
                {
                    OnLaserStatus(1, true);
                }
            }
        }

        /// <summary>
        /// Raises the event without a null check; the handler added in the constructor keeps it
        /// non-null.
        /// </summary>
        private void OnLaserStatus(byte portNumber, bool portState)
        {
            LaserConnStats(portNumber, portState);            
        }

        private void EthernetControl_LaserConnStats(byte portNumber, bool portState)
        { 
        }

        private void pingControlCard_PingCompleted(object sender, PingCompletedEventArgs e)
        {
            if (e.Reply != null)
            {
                pingResponse = e.Reply.Status;
            }
        }

        /// <summary>
        /// The timer starts before the ping, so the socket opens 100 ms later whatever the ping
        /// result is. The 30 is the ping timeout in milliseconds.
        /// </summary>
        private void PingLaserControlCard()
        {
            try
            {
                this.ethernetResponseTimer.Start();
                pingControlCard.SendAsync(laserIpAddress, 30);
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Returns false on success and true on failure. A failure, including a null udpClient,
        /// also clears portState, which stops the receive loop at its next pass.
        /// </summary>
        public Boolean SendEtherCommand(List<Byte> Packet) 
        {
            try
            {
                udpClient.Send(Packet.ToArray(), Packet.Count, endPoint);

                return false;
            }
            catch (Exception ex)
            {
                string exceptionString = ex.Message;
                portState = false;
                return true;
            }
        }

        /// <summary>
        /// Returns portState, so if a socket already exists the result reflects the last open or
        /// close.
        /// </summary>
        private Boolean SocketInitialise(IPAddress nicAddress)
        {            
            try
            {
                if (this.udpClient == null)
                {
                    this.CreateUdpSocket(nicAddress);
                    this.BeginReceiveData();
                }
            }

            catch (Exception)
            {
            }
            return this.portState;
        }

        /// <summary>
        /// ReuseAddress lets the bind share a local port that is already held. Binding to
        /// nicAddress chooses which network card sends and receives.
        /// </summary>
        private void CreateUdpSocket(IPAddress nicAddress)
        {            
            try
            {
                // The remote port to use when sending by EtherCommand
                this.endPoint = new IPEndPoint(this.laserIpAddress, this.UDPRemotePort);
                this.udpClient = new UdpClient(AddressFamily.InterNetwork);                
                udpClient.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, true);
                udpClient.Client.Bind(new IPEndPoint(nicAddress, portInUse));
                
            }           

            catch (Exception excCreatingSocket) 
            {
                string excString;
                excString = excCreatingSocket.Message;
            }
            this.portState = true;
        }

        /// <summary>
        /// The search flag is true exactly when laserIpAddress is still the broadcast address.
        /// </summary>
        public void SearchEthernetPort()
        {
            CloseEthernetPort();
            this.portInUse = FindFreeUdpPort();
            searchForLasers = (laserIpAddress.ToString() == IPAddress.Broadcast.ToString());
            PingLaserControlCard();
        }

        /// <summary>
        /// Scans ports 2500 through 65524 and returns the first one with no active UDP listener. If
        /// 2500 and 2501 are listened on, it returns 2502. It returns -1 if all are taken or the
        /// query throws.
        /// </summary>
        private Int32 FindFreeUdpPort()
        {   
            try
            {
                portState = false;
                portInUse = -1;
                
                Boolean portTaken;

                // Find ports already in use by this computer
                IPGlobalProperties ipGlobalProperties = IPGlobalProperties.GetIPGlobalProperties();

                IPEndPoint[] activeListeners = ipGlobalProperties.GetActiveUdpListeners();

                // Check ports between 2500 & 65525
                for (int x = 2500; x < 65525; x++)
                {                    
                    portTaken = false;
                    foreach (IPEndPoint endPoint in activeListeners)
                    {
                        if (endPoint.Port == x)
                        {
                            portTaken = true;
                        }
                    }

                    if (!portTaken)
                    {
                        portInUse = x;
                        break;
                    }
                }
            }
            catch (Exception)
            {
            }
            return portInUse;
        }

        /// <summary>
        /// Each byte becomes hex digits without padding, so 0x0A gives "A" rather than "0A".
        /// </summary>
        private static string ByteArrayToString(byte[] ba)
        {
            string hex = "";
            foreach (byte b in ba)
                hex += b.ToString("X");
            return hex;
        }

        /// <summary>
        /// Callback for each BeginReceive. Whatever happens inside, it ends by calling
        /// BeginReceiveData, so closing the port or clearing portState is what ends the loop.
        /// </summary>
        private void ReceiveData(IAsyncResult ar)
        {
            try
            {
                // The reply is handled only while the port is open and portState is true.
                if (udpClient != null && portState == true)
                {
                    Array.Clear(RxData, 0, RxData.Length);
                    
                    IPEndPoint endPoint = this.endPoint;
                    if (udpClient != null)
                    {
                        RxData = udpClient.EndReceive(ar, ref endPoint);
                    }

                    if (UDPRemotePort == 9003)
                    {
                        // During a search, replies of at least 88 bytes become records. Shorter
                        // replies, and all replies outside a search, go to LaserRxData.
                        if ((RxData.Length >= 88) && (searchForLasers))
                        {
                            // the laser name and the user label are read from fixed offsets in the reply
                            string laserName = new string(Encoding.ASCII.GetChars(RxData, 6, 16)).Replace("\0", string.Empty);
                            string userLabel = new string(Encoding.ASCII.GetChars(RxData, 21, 16)).Replace("\0", string.Empty);
                            if (userLabel == "") userLabel = "-";
                            byte[] macByte = new byte[12];
                            Array.Copy(RxData, 38, macByte, 0, 12);
                            string macAddress = ByteArrayToString(macByte);
                            string sep = ",";

                            // The duplicate check uses only address, name and label, so a laser
                            // that answers repeatedly is listed once. A record reads
                            // address,name,label,nic,mac; in that order.
                            if (!(ipAddressAndLaserName.Contains((Convert.ToString(endPoint.Address) + sep + laserName + sep + userLabel + sep))))
                            {
                                ipAddressAndLaserName += Convert.ToString(endPoint.Address) + sep + laserName + sep + userLabel + sep + nicAddress + sep + macAddress + ";";
                            }
                        }
                        else
                        {
                            this.OnLaserRxData(this.RxData);
                        }
                    }
                    else if (UDPRemotePort == 58173) 
                    { 
                        // This reply layout gives a space-separated record: ID, remote endpoint
                        // with port, MAC as dash-separated hex, label, then NIC address.
                        string LabelString = new string(Encoding.ASCII.GetChars(RxData, 26, 22));
                        string ID = new string(Encoding.ASCII.GetChars(RxData, 2, 6));
                        byte[] macBytes = new byte[6];
                        Array.Copy(RxData, 8, macBytes, 0, 6);
                        string MacAdd = BitConverter.ToString(macBytes);
                        ipAddressAndLaserName += (ID + " " + endPoint.ToString() + " " + MacAdd + " " + LabelString + " " + nicAddress + ";");
                    }
                }
            }
            catch (Exception) { }

            this.BeginReceiveData();
        } 

        private void OnLaserRxData(byte[] data)
        {
            if (LaserRxData != null)
            {
                LaserRxData(data);
            }
        }

        private void BeginReceiveData()
        {
            try
            {
                // Re-arms only while the port is open; an exception here is swallowed and ends the
                // loop.
                if (udpClient != null && portState == true)
                {
                    udpClient.BeginReceive(new AsyncCallback(ReceiveData), udpClient.Client.LocalEndPoint);
                }
            }
            catch (Exception ex)
            {
                String exceptionString = ex.Message;
            }
        }

        public void CloseEthernetPort()
        {
            try
            {
                // Cleared first so that a pending ReceiveData callback stops re-arming. Close also
                // ends any outstanding receive, and that callback's EndReceive then fails inside
                // its try.
                portState = false;
                if (udpClient != null)
                {
                    udpClient.Client.Shutdown(SocketShutdown.Both);
                    udpClient.Close();
                }
                udpClient = null;
                endPoint = null;                
            }
            catch (SocketException) { }
            catch (NullReferenceException) { }            
            catch (Exception) { }     
        }
    }
}
