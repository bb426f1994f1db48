/*
 * MPSeries discovers MP-series scales over UDP. SendScan sends the ASCII probe ":MOSAICPCENQ:" to
 * port 23452, either at one address or at the broadcast address. Once StartListen has been called
 * on the base class, its receive loop hands each datagram to MessageRecieved. That method accepts
 * only datagrams containing ":MOSAICPCREPLY:", reads fixed positions from the space-separated
 * reply into an Asset, and raises ScaleDetected. CreateDummyScale builds an MP-style Asset without
 * any network traffic.
 */
using System;
using System.Net;
using System.Text;
using log4net;

namespace Asset_Scanner
{
    internal class MPSeries : ScaleScannerBase
    {
        #region Class Members

        /// <summary>
        /// The M-series scanner probes the same destination port.
        /// </summary>
        private const int destinationPort = 23452;
        /// <summary>
        /// This field is static, so all MPSeries instances share it; each constructor writes the
        /// same bytes into it.
        /// </summary>
        private static byte[] BroadcastMessage;
        #endregion

        #region Constructors

        public MPSeries(IPAddress IP) : base(IP, destinationPort)
        {
            BroadcastMessage = Encoding.ASCII.GetBytes(":MOSAICPCENQ:");
        }

        #endregion

        #region Methods
        /// <summary>
        /// the startscan method just sends the recognition message
        /// it does not start/stop the scan or anything.   
        /// </summary>
        /// <param name="IP"></param>
        public override void SendScan(IPAddress IP)
        {
            try
            {
                // A null target means the probe goes to BroadcastAddress, which is configurable
                // and defaults to 255.255.255.255.
                if (IP == null)
                {
                    // broadcast if not told who to talk to.
                    IP = BroadcastAddress;
                }
                // The send is asynchronous. SendComplete logs socket errors that occur later,
                // while synchronous errors are logged here and rethrown to the caller.
                UDP_Client.BeginSend(BroadcastMessage, BroadcastMessage.Length, new IPEndPoint(IP, destinationPort), 
                    SendComplete, null);
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                throw;
            }
        }

        protected override void MessageRecieved(ref byte[] bytes)
        {
            // decodes a message returned from a scale (if there is one)

            var strMessageIn = Encoding.ASCII.GetString(bytes);
            // A datagram without this marker produces no Asset and no event.
            if (strMessageIn.Contains(":MOSAICPCREPLY:"))
            {
                var mosaicMP = new Asset();

                //Remove possible double spaces
                string[] messageParts = strMessageIn.Replace("  ", " ").Split(',');

                // this is a scale.
                string[] vendor_ipaddr = messageParts[0].Split(' ');

                // there is no real ID, no serial, no marketing name.
                mosaicMP.ID = "";
                mosaicMP.ActiveIPAddress = vendor_ipaddr[14].Replace("(", "").Replace(")", "").Trim();
                // Token 13 must be an integer, otherwise FormatException is thrown and logged by
                // the base class.
                mosaicMP.Port = Int32.Parse(vendor_ipaddr[13]);
                mosaicMP.HostPort = 3001;
                mosaicMP.Version = vendor_ipaddr[8];
                // Worked examples: "v2.31" becomes "231", then "2310", then "23", giving "2300";
                // "v3" becomes "3", then "3000", then "30", giving "3000".
                mosaicMP.ProtocolVersion = Convert.ToString(vendor_ipaddr[8].Replace("v", "").Replace(".", "").PadRight(4, '0')
                                .Substring(0, 2).PadRight(4, '0'));

                var role = vendor_ipaddr[3];
                // Token 3 is the role letter: S means Server, C means Client, and X or anything
                // else means ECR.
                switch (role)
                {
                    case "S":
                        mosaicMP.Role = Database.NetworkScale.ScaleUsageEnum.Server;
                        break;
                    case "C":
                        mosaicMP.Role = Database.NetworkScale.ScaleUsageEnum.Client;
                        break;
                    case "X":
                        mosaicMP.Role = Database.NetworkScale.ScaleUsageEnum.ECR;
                        break;
                    default:
                        mosaicMP.Role = Database.NetworkScale.ScaleUsageEnum.ECR;
                        break;
                }

                mosaicMP.Type = Scanner.ScaleTypeEnum.MP;
                mosaicMP.CommsScaleType = mosaicMP.Type;
                // Listeners are invoked on the thread running the asynchronous receive callback,
                // not on the thread that called SendScan.
                raiseScaleDetected(mosaicMP);
            }
        }

        #endregion

        #region This should be using an interface, but for now.............

        /// <summary>
        /// Builds an Asset for an address that was not scanned. A HostPort of 0 falls back to 3001,
        /// Version is copied unchanged into ProtocolVersion, and the role is always ECR.
        /// </summary>
        internal static Asset CreateDummyScale(Scanner.ScaleTypeEnum ScaleType, string IPAddress, string Version, int HostPort)
        {
            var asset = new Asset();

            asset.ID = "";
            asset.ActiveIPAddress = IPAddress;
            asset.Port = 999999;
            asset.HostPort = HostPort == 0 ? 3001 : HostPort;
            asset.Version = Version;
            asset.ProtocolVersion = Version;
            asset.Role = Database.NetworkScale.ScaleUsageEnum.ECR;
            asset.Type = ScaleType;
            asset.CommsScaleType = asset.Type;

            return asset;
        }
        #endregion
        private static readonly ILog m_Logger = LogManager.GetLogger(typeof(MPSeries));
    }
}
