/*
 * MSeries discovers M-family scales, which covers the IM, XS and M types. It sends the probe
 * ":DORMETOENQ:" to UDP port 23452 and parses "Hello" replies that arrive through the base-class
 * receive loop. MessageRecieved skips replies from the simulator and splits each reply on the 0x1D
 * character. The first part is matched against a regex with named groups, and the part after it
 * supplies the asset id. The role, type, version and port groups fill an Asset. ProtocolVersion
 * comes from a per-type mapping of the major.minor version, and ScaleDetected is then raised.
 */
using System;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using log4net;
using GalleNix;

namespace Asset_Scanner
{
    public class MSeries : ScaleScannerBase
    {
        #region Class Members

        private const string pattern = @" *?Hello from *?(?<role>\S+?) +?(?<name>\S*?) *?\[(?<type>.*?)(?<app>APP\.)?(?<boot>BOOT)? v(?<versionMaj>\d+)\.(?<versionMed>\d+)\.(?<versionRest>.+) \] *?Scale Port *?= *?(?<port>\d+) *?\((?<ip>.*?)\).*";

        private const int destinationPort = 23452;

        /// <summary>
        /// This field is static and shared by all instances; each constructor sets it to the same
        /// probe bytes.
        /// </summary>
        private static byte[] BroadcastMessage;
        #endregion

        #region Constructors

        public MSeries(IPAddress IP) : base(IP, destinationPort)
        {
            BroadcastMessage = Encoding.ASCII.GetBytes(":DORMETOENQ:");
        }

        #endregion

        #region Methods

        public override void SendScan(IPAddress IP)
        {
            try
            {
                // A null target means the probe is broadcast to BroadcastAddress.
                if (IP == null)
                {
                    // broadcast if not told who to talk to.
                    IP = BroadcastAddress;
                }
                UDP_Client.BeginSend(BroadcastMessage, BroadcastMessage.Length, new IPEndPoint(IP, destinationPort), SendComplete, null);
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                throw;
            }
        }

        protected override void MessageRecieved(ref byte[] bytes)
        {
            var strMessageIn = Encoding.ASCII.GetString(bytes);

            // Only "Hello" replies are parsed; anything else is ignored without logging.
            if (!(strMessageIn.Contains("Hello")))
            {
                return;
            }

            //If its not the one, go.
            if (strMessageIn.Contains("Mosaic Simulator"))
                return;

            var mosaicM = new Asset();

            // split on hex 1D
            string[] messageParts = strMessageIn.Replace("  ", " ").Split('\x1D');

            // Split always returns at least one element, so messageParts[0] exists. The second
            // element, when present, holds the "{ASSET_ID}" tag and the id.
            string assetId;

            // 2.33 firmware does not return an asset_id. 
            if (messageParts.Count() > 1)
            {
                assetId = messageParts[1].Replace("{ASSET_ID}", "").Trim();
            }
            else
            {
                assetId = "";
            }

            var rx_msg_this = new Regex(pattern);

            // Only the part before the first 0x1D is matched. If the regex does not match, every
            // group value is empty, int.Parse("") throws FormatException, and the base class logs
            // it.
            Match match = rx_msg_this.Match(messageParts[0]);
            GroupCollection groups = match.Groups;

            mosaicM.ID = assetId;
            mosaicM.ActiveIPAddress = groups[rx_msg_this.GroupNumberFromName("ip")].Value.Trim();
            mosaicM.Port = int.Parse(groups[rx_msg_this.GroupNumberFromName("port")].Value.Trim());
            mosaicM.HostPort = 3001;

            var strVerMaj = groups[rx_msg_this.GroupNumberFromName("versionMaj")].Value.Trim();
            var strVerMed = groups[rx_msg_this.GroupNumberFromName("versionMed")].Value.Trim();
            var strVerRest = groups[rx_msg_this.GroupNumberFromName("versionRest")].Value.Trim();

            if (!strVerRest.Contains("."))
            {
                strVerRest = String.Format("{0}.0", strVerRest);
            }

            mosaicM.Version = String.Format("{0}.{1}.{2}", strVerMaj, strVerMed, strVerRest);

            // The comparison is case-insensitive because of ToUpperInvariant. E is treated the
            // same as C, and unknown letters fall back to ECR.
            var role = groups[rx_msg_this.GroupNumberFromName("role")].Value.Trim().ToUpperInvariant();
            switch (role)
            {
                case "S":
                    mosaicM.Role = Database.NetworkScale.ScaleUsageEnum.Server;
                    break;
                case "C":
                case "E":
                    mosaicM.Role = Database.NetworkScale.ScaleUsageEnum.Client;
                    break;
                case "X":
                    mosaicM.Role = Database.NetworkScale.ScaleUsageEnum.ECR;
                    break;
                default:
                    mosaicM.Role =  Database.NetworkScale.ScaleUsageEnum.ECR;
                    break;
            }

            // "Mosaic" is tested before "Xs". Any other type text, for example "Dorma", makes the
            // scale type M.
            var ScaleFamily = groups[rx_msg_this.GroupNumberFromName("type")].Value;
            if (ScaleFamily.Contains("Mosaic"))
            {
                mosaicM.Type = Scanner.ScaleTypeEnum.IM;
                mosaicM.Platform = "IM";
            }
            else if (ScaleFamily.Contains("Xs"))
            {
                mosaicM.Type = Scanner.ScaleTypeEnum.XS;
                mosaicM.Platform = "XS";
            }
            else
            {
                mosaicM.Type = Scanner.ScaleTypeEnum.M;
                mosaicM.Platform = "M";
            }

            mosaicM.CommsScaleType = mosaicM.Type;
            mosaicM.ProtocolVersion = GetProtocolVersionFromVersion(mosaicM.Type,
                String.Format("{0}.{1}.0.0", strVerMaj, strVerMed),
                mosaicM.Version);

            raiseScaleDetected(mosaicM);
        }

        private static string GetProtocolVersionFromVersion(Scanner.ScaleTypeEnum ScaleType, string Protocol, string Version)
        {
            if (ScaleType == Scanner.ScaleTypeEnum.XS)
            {
                if (Protocol.StartsWith("4.1"))
                {
                    return "8.0.0.0";
                }
                if (Protocol.StartsWith("4.2"))
                {
                    return "8.2.0.0";
                }
                if (Protocol.StartsWith("5.1"))
                {
                    return "9.1.0.0";
                }
                if (Protocol.StartsWith("5.2"))
                {
                    return "9.2.0.0";
                }
            }
            else if (ScaleType == Scanner.ScaleTypeEnum.M)
            {
                if (Version.StartsWith("5.0.0"))
                {
                    return "5.0.0.0";
                }
                if (Version.StartsWith("5.0"))
                {
                    return "5.0.0.1";
                }
            }

            return Protocol;
        }
        #endregion

        #region This should be using an interface, but for now.............

        /// <summary>
        /// Same rules as the MP version: HostPort 0 means 3001, ProtocolVersion equals Version, and
        /// the role is ECR.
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
        private static readonly ILog m_Logger = LogManager.GetLogger(typeof(MSeries));
    }
}
