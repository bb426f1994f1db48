namespace Asset_Scanner
{
    using System;
    using System.Collections.Generic;
    using System.Diagnostics;
    using System.Linq;
    using System.Net;
    using System.Net.NetworkInformation;
    using System.Net.Sockets;
    using System.Windows.Forms;
    using Database;
    using log4net;
    using Localisation;

    ///<summary>
    ///Class that is used to detect scales that are connected to the LAN
    ///Send a scan
    ///</summary>
    public class Scanner : Control
    {
        /// <summary>
        /// Logger
        /// </summary>
        readonly ILog m_Logger = LogManager.GetLogger(typeof(Scanner));
        readonly List<string> m_DetectedIP = new List<string>();
        /// <summary>
        /// The lock serialises the nested per-device scans that DetectScaleFromPing starts for each
        /// ping reply.
        /// </summary>
        readonly object m_BroadcastLock = new object(); // Not a static object to avoid problems across classes
        readonly NetworkScanner m_NetworkScanner;
        /// <summary>
        /// Set only by Scanner_ScaleDetected for an address not yet seen in this scan. The
        /// single-address wait loop and DetectScaleFromPing read it.
        /// </summary>
        Asset m_LastDetectedAsset = null;
        /// <summary>
        /// This counts every detection callback, including repeats for an address already reported,
        /// so it can exceed the number of distinct scales.
        /// </summary>
        int m_numScalesDetected = 0;
        public delegate void DeepScanCompletedEventHandler();

        public struct ScaleDetails
        {
            /// <summary>
            /// Type of scale
            /// </summary>
            public string Type;

            /// <summary>
            /// IP Address of the scale
            /// </summary>
            public string IPAddress;

            /// <summary>
            /// Port number to which the scale listens
            /// </summary>
            public string PortNumber;

            /// <summary>
            /// Version of the scale currently running
            /// </summary>
            public string Version;

            /// <summary>
            /// ID of the scale
            /// </summary>
            public string AssetID;

            /// <summary>
            /// MainBoard version.
            /// </summary>
            public string MainBoard;
            public string ScaleRole;
        }

        public delegate void ScanCompletedEventHandler();
        private ScaleDetectedEventHandler ScaleDetectedEvent;

        /// <summary>
        /// Event that is fired when a scale is detected
        /// </summary>
        public event ScaleDetectedEventHandler ScaleDetected
        {
            add
            {
                this.ScaleDetectedEvent += value;
            }

            remove
            {
                this.ScaleDetectedEvent -= value;
            }
        }

        public delegate void ScaleDetectedEventHandler(Asset Asset);

        private ScanCompletedEventHandler ScanCompletedEvent;
        private DeepScanCompletedEventHandler DeepScanCompletedEvent;

        public event ScanCompletedEventHandler ScanCompleted
        {
            add
            {
                this.ScanCompletedEvent += value;
            }

            remove
            {
                this.ScanCompletedEvent -= value;
            }
        }

        public event DeepScanCompletedEventHandler DeepScanCompleted
        {
            add
            {
                this.DeepScanCompletedEvent += value;
            }

            remove
            {
                this.DeepScanCompletedEvent -= value;
            }
        }

        /// <summary>
        /// All makes StartScanBroadcast create every scanner family. CreateDummyAsset treats All as
        /// unknown and raises ScaleDetected with null.
        /// </summary>
        public enum ScaleTypeEnum
        {
            All,

            /// <summary>
            /// IM M unit scale type
            /// </summary>
            IM,

            /// <summary>
            /// M unit scale type.
            /// </summary>
            M,

            /// <summary>
            /// MP unit scale type.
            /// </summary>
            MP,

            /// <summary>
            /// Xm unit scale type.
            /// </summary>
            XM,

            /// <summary>
            /// Xt unit scale type.
            /// </summary>
            XT,

            /// <summary>
            /// Xs unit scale type.
            /// </summary>
            XS
        }

        /// <summary>
        /// Initialises a new instance of the Scaner class / Etc. 
        /// Detects the scales and reports back the information
        /// </summary>
        public Scanner()
        {
            this.m_Logger.Debug("Initialised Asset Scanner");

            // Hook up to the two network scanning events.
            m_NetworkScanner = new NetworkScanner();
            // Handlers are removed in Dispose, so the network scanner cannot call back into a
            // disposed control.
            this.m_NetworkScanner.NetScanComplete += NetworkScanComplete;
            this.m_NetworkScanner.DetectScaleFromPing += DetectScaleFromPing;
        }

        protected override void Dispose(bool disposing)
        {
            if( disposing )
            {
                if( m_NetworkScanner != null )
                {
                    this.m_NetworkScanner.NetScanComplete -= NetworkScanComplete;
                    this.m_NetworkScanner.DetectScaleFromPing -= DetectScaleFromPing;
                    m_NetworkScanner.Dispose();
                }
            }

            base.Dispose( disposing );
        }

        /// <summary>
        /// Resets the scan state and checks that a network is available
        /// </summary>
        private void Init()
        {
            // Clear out the IP address buffer.
            this.m_DetectedIP.Clear();

            // Nullify the LastDetectedAsset in preparation for it to be repopulated again.
            this.m_LastDetectedAsset = null;

            // Clear the number of scales detected.
            this.m_numScalesDetected = 0;

            // Clear any messages revieved by any base
            ScaleScannerBase.numMessagesRecieved = 0;

            // A machine may contain multiple NIC's so check them all
            if( !NetworkInterface.GetIsNetworkAvailable() )
            {
                // The state above is reset before this check, so a failed scan still leaves zeroed
                // counters.
                throw new ApplicationException( Translate.GetScreenText( "Could not detect any active NIC's / IP addresses" ) );
            }
        }

        public void StartScanBroadcast()
        {
            // Only this overload turns events on. The others keep the current EnableRaisingEvents
            // value, which DetectScaleFromPing relies on to silence its nested scan.
            this.EnableRaisingEvents = true;
            StartScanBroadcast(null);
        }

        /// <summary>
        /// Send a broadcast to find the scales that are connected to the network
        /// </summary>
        public void StartScanBroadcast( string IPAddr )
        {
            StartScanBroadcast( IPAddr, ScaleTypeEnum.All );
        }

        public void StartScanBroadcast( string IPAddr, ScaleTypeEnum ScaleType )
        {
            try
            {
                // Initialise important stuff
                Init();

                // Create the scanners for the requested scale types
                List<ScaleScannerBase> scanners = new List<ScaleScannerBase>();

                // Get the IP address of the device doing the scan
                IPHostEntry CurrentComputerHost = Dns.GetHostEntry( Dns.GetHostName() );
                // One scanner is created per IPv4 address per scale family, so a PC with several
                // NICs sends from each of them. IPv6 addresses are skipped.
                foreach( var localAddress in CurrentComputerHost.AddressList )
                {
                    if( localAddress.AddressFamily == AddressFamily.InterNetwork )
                    {
                        switch( ScaleType )
                        {
                            // IM, M and XS share the MSeries protocol, and XT shares XMSeries.
                            case ScaleTypeEnum.IM:
                            case ScaleTypeEnum.M:
                            case ScaleTypeEnum.XS:
                                scanners.Add( new MSeries( localAddress ) );
                                break;

                            case ScaleTypeEnum.MP:
                                scanners.Add( new MPSeries( localAddress ) );
                                break;

                            case ScaleTypeEnum.XM:
                                scanners.Add( new XMSeries( localAddress ) );
                                break;

                            case ScaleTypeEnum.XT:
                                scanners.Add( new XMSeries( localAddress ) );
                                break;

                            default:
                                scanners.Add( new XMSeries( localAddress ) );
                                scanners.Add( new MSeries( localAddress ) );
                                scanners.Add( new MPSeries( localAddress ) );
                                break;
                        }
                    }
                }

                m_Logger.Debug( DateTime.Now + " starting to scan for scales." );

                // Register for the ScaleDetected event.
                foreach( var scanner in scanners )
                {
                    // The handler is attached before StartListen, so a reply to the first send
                    // cannot arrive unhandled.
                    scanner.ScaleDetected += new ScaleScannerBase.ScaleDetectedEventHandler( this.Scanner_ScaleDetected );
                    scanner.StartListen();
                }

                IPAddress addr = null;
                if( IPAddr != null )
                {
                    try
                    {
                        // A failed lookup is swallowed and leaves addr null. No query is sent, but
                        // the finally block still raises ScanCompleted.
                        IPAddress[] testIPAddr = Dns.GetHostAddresses( IPAddr );
                        if( testIPAddr.Length > 0 )
                        {
                            addr = testIPAddr[0];
                        }
                    }
                    catch( Exception )
                    {
                    }
                }

                // A null IPAddr means a broadcast, because each scanner substitutes the broadcast
                // address for a null target.
                if( IPAddr == null || ( IPAddr != null && addr != null ) )
                {
                    // Two send rounds. Only the targeted branch sets scaleDetected, so a broadcast
                    // always runs both rounds, about 3 s in total.
                    for( int i = 1; i <= 2; i++ )
                    {
                        bool scaleDetected = false;
                        // Perform the send to the appropriate scale type.
                        foreach( var scanner in scanners )
                        {
                            scanner.SendScan( addr );
                        }

                        //incase we are in the middle of processing the message
                        //give it a bit more time, we need to stop the process
                        //but still process tha messages that have been sent so far
                        if( IPAddr == null )
                        {
                            // DoEvents lets detections marshalled onto the UI thread by Invoke run
                            // during the wait. Without it, replies queue until the scan has
                            // finished.
                            Application.DoEvents();
                            System.Threading.Thread.Sleep(1500);
                            Application.DoEvents();
                        }
                        else
                        {
                            // Scanning for only one scale, so just wait for that one scale.
                            for( int j = 1; j <= 15; j++ )
                            {
                                System.Threading.Thread.Sleep( 100 );
                                Application.DoEvents();
                                // Exit the wait if we have detected the scale we are scanning for. It may take several
                                // attempts to detect a single scale, so wait another iteration for the next response.
                                if( this.m_LastDetectedAsset != null )
                                {
                                    scaleDetected = true;
                                    break;
                                }
                            }
                        }

                        if( scaleDetected )
                        {
                            break;
                        }
                    }
                }

                // Stop the listening process of the scale scanners
                foreach( var scanner in scanners )
                {
                    // Listening stops only after the waits, so replies arriving later are dropped.
                    scanner.StopListen();
                }

                scanners = null;

                Application.DoEvents();
            }
            catch( Exception e )
            {
                this.m_Logger.Debug( e );
                throw;
            }
            finally
            {
                // This runs on success, on exception and on an unresolved address, so
                // ScanCompleted is always raised once per call.
                this.m_Logger.InfoFormat( "Scan complete. number of scales detected={0} number of messages={1}", this.m_numScalesDetected, ScaleScannerBase.numMessagesRecieved );
                if( this.ScanCompletedEvent != null )
                {
                    this.ScanCompletedEvent();
                }
            }
        }

        public void DetectScales( string StartIPAddress, string EndIPAddress )
        {
            m_Logger.DebugFormat( "Scanning range - {0} to {1}", StartIPAddress, EndIPAddress );

            PingRange range = new PingRange( IPAddress.Parse( StartIPAddress ), IPAddress.Parse( EndIPAddress ) );
            m_NetworkScanner.Start( range );
        }

        private void DetectScaleFromPing( object sender, NetScanCompletedEventArgs e )
            {
                try
                {
                // Events are silenced so the nested scan only records LastDetectedScale, and this
                // method raises ScaleDetected itself. The finally block sets the flag back to true
                // whatever it was before.
                if( e.Reply.Status == IPStatus.Success )
                {
                    lock( m_BroadcastLock )
                    {
                        EnableRaisingEvents = false;
                        m_Logger.DebugFormat( "Device detected at IP address {0} sending broadcast packet to it", e.Reply.Address );

                        // This should trigger the detection event if a scale is detected.
                        BroadcastToIPAddress( Convert.ToString( e.Reply.Address ) );

                        if( LastDetectedScale != null )
                        {
                            m_Logger.DebugFormat( "Device at IP address {0} is a scale of type {1}",
                                                  LastDetectedScale.ActiveIPAddress,
                                                  LastDetectedScale.Type );

                            // Trigger the event to say a scale has been detected.
                            if( ScaleDetectedEvent != null )
                            {
                                ScaleDetectedEvent( LastDetectedScale );
                            }
                        }
                        else
                        {
                            m_Logger.DebugFormat( "Device at IP address {0} did not respond to the broadcast",
                                                  e.Reply.Address );
                        }

                        // We need to clear the LastDetectedAsset so that we can also not create multiple requests
                        // should the device fail to respond to the broadcast.
                        m_LastDetectedAsset = null;
                    }
                }
            }
            catch( Exception ex )
            {
                m_Logger.Error( ex );
            }
            finally
            {
                lock( m_BroadcastLock )
                {
                    EnableRaisingEvents = true;
                }
            }
        }

        private void NetworkScanComplete( object sender, EventArgs e )
        {
            m_Logger.Debug( "Network scanning complete" );
            if( DeepScanCompletedEvent != null )
            {
                DeepScanCompletedEvent();
            }
        }

        /// <summary>
        /// Broadcasts to only one IP address
        /// </summary>
        public void BroadcastToIPAddress( string IPAddress )
        {
            // Send a broadcast to find the scales that are connected to the network
            StartScanBroadcast( IPAddress );
        }

        /// <summary>
        /// Broadcasts to only one IP address with the specified scale type
        /// </summary>
        /// <param name="IPAddress"></param>
        /// <param name="ScaleType"></param>
        public void BroadcastToIPAddressWithType( string IPAddress, ScaleTypeEnum ScaleType )
        {
            StartScanBroadcast( IPAddress, ScaleType );
        }

        public void CreateDummyAsset( ScaleTypeEnum ScaleType, string IPAddress, string Version, int HostPort )
        {
            switch( ScaleType )
            {
                case ScaleTypeEnum.IM:
                    if( ScaleDetectedEvent != null )
                    {
                        // Dummy assets go straight to subscribers, bypassing the duplicate-address
                        // check and EnableRaisingEvents.
                        ScaleDetectedEvent( MSeries.CreateDummyScale( ScaleTypeEnum.IM, IPAddress, Version, HostPort ) );
                    }
                    break;

                case ScaleTypeEnum.M:
                    if( ScaleDetectedEvent != null )
                    {
                        ScaleDetectedEvent( MSeries.CreateDummyScale( ScaleTypeEnum.M, IPAddress, Version, HostPort ) );
                    }
                    break;

                case ScaleTypeEnum.MP:
                    if( ScaleDetectedEvent != null )
                    {
                        ScaleDetectedEvent( MPSeries.CreateDummyScale( ScaleTypeEnum.MP, IPAddress, Version, HostPort ) );
                    }
                    break;

                case ScaleTypeEnum.XM:
                    if( ScaleDetectedEvent != null )
                    {
                        ScaleDetectedEvent( XMSeries.CreateDummyScale( ScaleTypeEnum.XM, IPAddress, Version, HostPort ) );
                    }
                    break;

                case ScaleTypeEnum.XT:
                    if( ScaleDetectedEvent != null )
                    {
                        ScaleDetectedEvent( XMSeries.CreateDummyScale( ScaleTypeEnum.XT, IPAddress, Version, HostPort ) );
                    }
                    break;

                case ScaleTypeEnum.XS:
                    if( ScaleDetectedEvent != null )
                    {
                        ScaleDetectedEvent( MSeries.CreateDummyScale( ScaleTypeEnum.XS, IPAddress, Version, HostPort ) );
                    }
                    break;

                default:
                    if( ScaleDetectedEvent != null )
                    {
                        ScaleDetectedEvent( null );
                    }
                    break;
            }
        }

        internal delegate void Scanner_ScaleDetected_CallBack( Asset ScannedAsset );

        /// <summary>
        /// Fired when a scale is detected and the information is send back
        /// </summary>
        internal void Scanner_ScaleDetected( Asset ScannedAsset )
        {
            m_numScalesDetected++;
            // Listener threads call this method. It re-enters itself on the UI thread so that the
            // address list and subscribers are only touched there.
            if( this.InvokeRequired )
            {
                Scanner_ScaleDetected_CallBack tcc = new Scanner_ScaleDetected_CallBack( this.Scanner_ScaleDetected );
                this.Invoke( tcc, new object[] { ScannedAsset } );

            }
            else
            {
                // Only the first reply from an address is reported. Later replies from the same
                // address do not update LastDetectedScale.
                if( !m_DetectedIP.Contains( ScannedAsset.ActiveIPAddress ) )
                {
                    m_DetectedIP.Add( ScannedAsset.ActiveIPAddress );
                    this.m_LastDetectedAsset = ScannedAsset;

                    if( EnableRaisingEvents )
                    {
                        this.m_Logger.InfoFormat( "Scale being passed back {0} type={1} version={2} protocol={3}",
                                             ScannedAsset.ActiveIPAddress, ScannedAsset.Type, ScannedAsset.Version,
                                             ScannedAsset.ProtocolVersion );

                        // invoke the return of the scale discovered.
                        if( ScaleDetectedEvent != null )
                        {
                            ScaleDetectedEvent( ScannedAsset );
                        }
                    }
                }
            }
        }

        public Asset LastDetectedScale
        {
            get { return this.m_LastDetectedAsset; }
        }

        public bool EnableRaisingEvents
        {
            get;
            set;
        }
    }
}
