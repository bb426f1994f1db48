/*
 * ScaleScannerBase provides the UDP plumbing that the scale scanners share. The constructor binds
 * an IPv4 UdpClient to an ephemeral port on the given local address, with broadcast enabled.
 * Subclasses send probes through UDP_Client and pass SendComplete as the callback. StartListen
 * starts a receive loop: each finished receive hands the bytes to the subclass MessageRecieved and
 * then calls Listen again while isListening is true. StopListen clears the flag and closes the
 * socket, which ends the loop. Parsed assets leave through ScaleDetected, which is raised on
 * receive-callback threads.
 */
using System;
using System.Net;
using System.Net.Sockets;
using System.Text;
using log4net;
using GalleNix;

namespace Asset_Scanner
{
    public abstract class ScaleScannerBase : IScaleScanner
    {
        #region Class Member
		
		protected readonly UdpClient UDP_Client = new UdpClient(AddressFamily.InterNetwork);

        /// <summary>
        /// Counts datagrams received by every scanner instance together.
        /// </summary>
        internal static int numMessagesRecieved = 0;

        /// <summary>
        /// Where a scan without a target is sent (appSettings "ScanBroadcastAddress", e.g. 127.0.0.1); the
        /// broadcast address when unset.
        /// </summary>
        protected static readonly IPAddress BroadcastAddress = IPAddress.Parse(System.Configuration.ConfigurationManager.AppSettings["ScanBroadcastAddress"] ?? "255.255.255.255");

        private readonly int destinationPort;
        private bool isListening;
        private IAsyncResult futureReceive;

        #endregion

        #region Abstract interface

        protected ScaleScannerBase(IPAddress IP, int destinationPort)
        {
            // A receive buffer of 102400 bytes holds many replies to one broadcast before they are
            // read.
            this.UDP_Client.Client.ReceiveBufferSize = 102400;

            UDP_Client.EnableBroadcast = true;
            UDP_Client.Client.Blocking = false;

            // Bind the UDP listening socket to a free port on the given IP Address of the Computer
            this.UDP_Client.Client.Bind(new IPEndPoint(IP, 0));
            // Used only as the initial port of the endpoint that EndReceive overwrites with the
            // sender's address.
            this.destinationPort = destinationPort;
        }

        public abstract void SendScan(IPAddress IP);

        protected abstract void MessageRecieved(ref byte[] bytes);

        #endregion

        #region DetectScaleFrom Event Handling
        public delegate void ScaleDetectedEventHandler(Asset asset);

        private ScaleDetectedEventHandler ScaleDetectedEvent;
        /// <summary>
        /// Explicit add and remove accessors over the private delegate let raiseScaleDetected
        /// invoke it from subclasses.
        /// </summary>
        public event ScaleDetectedEventHandler ScaleDetected
        {
            add { this.ScaleDetectedEvent += value; }
            remove { this.ScaleDetectedEvent -= value; }
        }

        protected void raiseScaleDetected(Asset asset)
        {
            ScaleDetectedEvent?.Invoke(asset);
        }
        #endregion


        #region IScaleScanner Interface

        void IScaleScanner.SendScan(IPAddress IP)
        {
            SendScan(IP);
        }

        protected void SendComplete(IAsyncResult ar)
        {
            try
            {
                // EndSend must be called to finish the asynchronous send. Socket errors are logged
                // as warnings and not rethrown, because this runs on a callback thread.
                var x = UDP_Client.EndSend(ar);
            }
            catch (SocketException e)
            {
                m_Logger.WarnFormat("Socket return error code {0}",e.SocketErrorCode);
            }
        }

        public void StopListen()
        {
            // The flag is cleared before Close. Closing completes the pending BeginReceive, and
            // the callback then sees isListening false and returns without calling EndReceive.
            this.isListening = false;
            this.futureReceive = null;

            this.UDP_Client.Close();
        }

        public void StartListen()
        {
            this.isListening = true;
            this.Listen();
        }

        protected void Listen()
        {
            if (this.isListening)
            {
                try
                {
                    // The client is passed as AsyncState so the callback can call EndReceive on
                    // it.
                    this.futureReceive = (this.UDP_Client.BeginReceive(this.MessageRecieved, this.UDP_Client));
                }
                catch (Exception ex)
                {                    
                    m_Logger.Error(ex);
                    throw;
                }
            }
        }

        private void MessageRecieved(IAsyncResult ar)
        {
            this.futureReceive = null;

            if (this.isListening)
            {
                try
                {
                    var client = (UdpClient)ar.AsyncState;
                    var ip = new IPEndPoint(IPAddress.Any, this.destinationPort);
                    // EndReceive replaces ip with the endpoint of the sender.
                    byte[] bytesReceived = client.EndReceive(ar, ref ip);

                    numMessagesRecieved++;
                    m_Logger.Trace("Scan response=" + Encoding.UTF8.GetString(bytesReceived));
                    // Exceptions from the subclass parser are caught and logged, so one malformed
                    // reply does not end the loop.
                    this.MessageRecieved(ref bytesReceived);
                }
                catch (Exception ex)
                {
                    m_Logger.Error(ex);
                }

                // Re-arms the receive outside the try block, so listening continues after a failed
                // datagram.
                Listen();
            }
        }

        #endregion

        private static readonly ILog m_Logger = LogManager.GetLogger(typeof (ScaleScannerBase));
    }
}
