/*
 * Discovers scales of the XM family by sending a fixed ASCII enquiry over UDP, either to one
 * address or to the broadcast address, and turning each XML reply into an Asset. Sending and
 * receiving go through the UDP client and callbacks of the shared scanner base; replies arrive in
 * MessageRecieved, which reads named Field elements through getFieldValue and getFieldElement and
 * hands the finished Asset to raiseScaleDetected. CreateDummyScale builds a comparable Asset from
 * supplied values when no reply is parsed.
 */
using System;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml.Linq;
using log4net;
using Database;

namespace Asset_Scanner
{
    /// <summary>
    /// Detects the scales that are connected to the network or using Ethernet
    /// </summary>
    public class XMSeries : ScaleScannerBase
    {
        #region Private Data
        private static readonly ILog m_Logger = LogManager.GetLogger( typeof( XMSeries ) );
        /// <summary>
        /// Used both as the base scanner's port and as the destination port of every enquiry.
        /// </summary>
        private const int destinationPort = 23453;
        /// <summary>
        /// Static, so all instances share one buffer; each constructor overwrites it with the same
        /// bytes.
        /// </summary>
        private static byte[] BroadcastMessage;

        #endregion

        #region Public Interface

        public XMSeries( IPAddress IP )
            : base( IP, destinationPort )
        {
            BroadcastMessage = Encoding.ASCII.GetBytes( ":DORMETOXTRAENQ:" );
        }

        /// <summary>
        /// Sends the find scales command.
        /// </summary>
        /// <param name="IP"></param>
        /// 
        public override void SendScan( IPAddress IP )
        {
            try
            {
                // A null address means a network-wide scan, so the enquiry goes to the base
                // class's broadcast address instead.
                if( IP == null )
                {
                    IP = BroadcastAddress;
                }
                /* No need to convert to the right Endianness*/
                UDP_Client.BeginSend( BroadcastMessage, BroadcastMessage.Length,
                    new IPEndPoint( IP, destinationPort ), SendComplete, null );

            }
            catch( Exception ex )
            {
                // Send failures are logged here and then rethrown, so the scan's caller still sees
                // them.
                m_Logger.Error( ex );
                throw;
            }
        }

        /// <summary>
        /// Called when a message is revieved
        /// </summary>
        /// <param name="bytes"></param>
        /// 
        protected override void MessageRecieved( ref byte[] bytes )
        {
            // Replies are decoded as ASCII, and anything not starting with the Response root is
            // dropped before any XML parsing.
            var message = Encoding.ASCII.GetString( bytes );
            if( !message.StartsWith( "<Response>" ) )
            {
                // On  some PCs, the broadcast packet above gets sent back to us.
                return;
            }

            Asset asset = new Asset();

            // Malformed XML makes Parse throw out of this method.
            XDocument response = XDocument.Parse( message );

            // Decode the fields from the incoming xml response object.
            asset.ID = getFieldValue( response, "assetid" );

            // Kept as elements rather than values because the LAN address carries the active
            // attribute that decides which interface is reported.
            var lanIP = getFieldElement( response, "ipaddress" );
            var wifiIP = getFieldElement( response, "wirelessipaddress" );
            var wifiPresent = getFieldValue( response, "wirelesspresent" );

            //Check which IP is active
            var dhcpEnabled = "No";

            // The LAN address's active attribute picks the interface: yes selects the wired
            // address, MAC and DHCP setting, anything else selects the wireless ones.
            try
            {
                if( lanIP.Attribute( "active" ).Value.ToString().ToLowerInvariant() == "yes" )
                {
                    dhcpEnabled = getFieldValue( response, "dhcp" );
                    asset.ActiveIPAddress = Convert.ToString( lanIP.Value );
                    asset.MACAddress = getFieldValue( response, "macaddress" );

                    if( wifiPresent.ToLowerInvariant() == "yes" )
                    {
                        asset.WirelessPresent = true;
                    }
                    else
                    {
                        asset.WirelessPresent = false;
                    }
                }
                else
                {
                    // The wireless DHCP field may be absent, in which case the wired dhcp field is
                    // used instead.
                    dhcpEnabled = getFieldValue( response, "wirelessdhcp" );
                    if( dhcpEnabled == null )
                    {
                        dhcpEnabled = getFieldValue( response, "dhcp" );
                    }
                    asset.ActiveIPAddress = Convert.ToString( wifiIP.Value );
                    asset.MACAddress = getFieldValue( response, "wirelessmacaddress" );
                    asset.WirelessPresent = true;
                }
            }
            catch( System.NullReferenceException ) // a missing field or attribute
            {
                // When a field or the active attribute is missing, the LAN address becomes the
                // active one, and DHCP stays at the default No unless it was read before the
                // failure.
                asset.ActiveIPAddress = Convert.ToString( lanIP.Value );
            }
            // Both addresses are stored whichever one is active; the wireless one only when the
            // response contains it.
            asset.LANIPAddress = Convert.ToString( lanIP.Value );
            if( wifiIP != null )
            {
                asset.WIFIPAddress = Convert.ToString( wifiIP.Value );
            }

            // Only a case-insensitive yes sets DHCP; any other text means false.
            if( dhcpEnabled.ToLowerInvariant() == "yes" )
            {
                asset.DHCP = true;
            }
            else
            {
                asset.DHCP = false;
            }

            asset.SubNetMask = getFieldValue( response, "subnetmask" );
            asset.WirelessSubNetMask = getFieldValue( response, "wirelesssubnetmask" );
            asset.ComputerName = getFieldValue( response, "computername" );

            // on the M-Series (and IMSeries) the NetworkID is the PortNumber
            asset.Port = int.Parse( getFieldValue( response, "networkid" ) );
            // The networkid and hostport fields must be present and numeric, since int.Parse
            // throws otherwise.
            asset.HostPort = int.Parse( getFieldValue( response, "hostport" ) );
            if( asset.HostPort == 3001 ) // host port 3001 is replaced by 3002
            {
                asset.HostPort = 3002;
            }
            asset.Version = getFieldValue( response, "scaleversion" );

            // Need both
            asset.ProtocolVersion = getFieldValue( response, "native schema number" );
            // The native schema number is preferred; the plain schema number is used only when the
            // native one is absent.
            if( asset.ProtocolVersion == null )
            {
                asset.ProtocolVersion = getFieldValue( response, "schema number" );
            }

            // Only an XT prefix yields XT; an XM prefix or any other text is treated as XM, so an
            // unknown model is still reported.
            string scaleType = getFieldValue( response, "scaletype" );
            if( scaleType.StartsWith( "XM" ) )
            {
                asset.Type = Scanner.ScaleTypeEnum.XM;
            }
            else if( scaleType.StartsWith( "XT" ) )
            {
                asset.Type = Scanner.ScaleTypeEnum.XT;
            }
            else
            {
                asset.Type = Scanner.ScaleTypeEnum.XM;
            }

            // Communications type is XM for every asset this scanner finds, whatever its XM or XT
            // display type.
            asset.CommsScaleType = Scanner.ScaleTypeEnum.XM;
            asset.Platform = getFieldValue( response, "scaletype" );
            asset.ModelNumber = getFieldValue( response, "modelnumber" );
            asset.SerialNumber = getFieldValue( response, "serialnumber" );
            asset.ScaleStatusCode = getFieldValue( response, "statuscode" );

            // A missing status code becomes an empty string so consumers need not handle null.
            if (asset.ScaleStatusCode == null)
            {
                asset.ScaleStatusCode = "";
            }

            var role = getFieldValue( response, "iscrole" );
            // Role names match case-insensitively and any unknown role falls back to StandAlone;
            // the iscrole field itself must be present.
            switch( role.ToLowerInvariant() )
            {
                case "standalone":
                    asset.Role = NetworkScale.ScaleUsageEnum.StandAlone;
                    break;
                case "server":
                    asset.Role = NetworkScale.ScaleUsageEnum.Server;
                    break;
                case "client":
                    asset.Role = NetworkScale.ScaleUsageEnum.Client;
                    break;
                case "peer":
                    asset.Role = NetworkScale.ScaleUsageEnum.Peer;
                    break;
                default:
                    asset.Role = NetworkScale.ScaleUsageEnum.StandAlone;
                    break;
            }
            // Hands the asset to the base class's ScaleDetected event, which the Scanner
            // subscribes to for de-duplication by address and forwarding.
            raiseScaleDetected( asset );
        }

        /// <summary>
        /// Returns null instead of throwing when the field is absent, which lets callers apply
        /// their fallbacks.
        /// </summary>
        private string getFieldValue( XDocument response, string fieldName )
        {
            var field = getFieldElement( response, fieldName );
            if( field == null )
                return null;

            return field.Value;
        }

        /// <summary>
        /// Searches only Field children of the Response root, compares the name attribute
        /// case-insensitively and returns the first match or null; every Field is expected to carry
        /// a name attribute.
        /// </summary>
        private XElement getFieldElement( XDocument Response, string fieldName )
        {
            return
                Response.Elements( "Response" ).
                    Elements( "Field" ).Where(
                        flds => flds.Attribute( "name" ).Value.ToLowerInvariant() == fieldName.ToLowerInvariant() ).
                    FirstOrDefault();
        }

        /// <summary>
        /// Creates an asset from the broadcast so that the system scale can be updated
        /// with the correct information.
        /// </summary>
        /// <param name="IPAddress"></param>
        /// <param name="Version"></param>
        /// <returns></returns>
        /// 
        internal static Asset CreateDummyScale( Scanner.ScaleTypeEnum ScaleType, string IPAddress, string Version,
                                                int HostPort )
        {
            // A host port of 0 becomes 3002, matching the substitution applied to replies, and the
            // protocol version is set equal to the software version because no reply is parsed.
            return new Asset()
            {
                ID = "", //Not available 
                ActiveIPAddress = IPAddress,
                Port = 999999,
                HostPort = Convert.ToInt32( HostPort == 0 ? 3002 : HostPort ),
                CommsScaleType = Scanner.ScaleTypeEnum.XM, //Can also be XS, doesn't matter,xmseries logic used
                Version = Version,
                ProtocolVersion = Version,
                Role = NetworkScale.ScaleUsageEnum.StandAlone,     //We do not have the role information
                Type = ScaleType                        //XM or XT
            };
        }

        #endregion

    }


}
