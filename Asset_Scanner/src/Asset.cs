/*
 * Asset is a serializable record describing one scale found on the network. The scanner parsers
 * build it, the Asset(string, …) constructor or an ISerializable stream can also fill it, and
 * GetNetworkScale turns it into a NetworkScale row. Serialization writes each property under its
 * own key in GetObjectData, and the deserialization constructor reads the same keys back. A key
 * renamed or added in only one of the two methods breaks the round trip.
 */
using log4net;
using System;
using System.Runtime.Serialization;

using Database;
using Localisation;

namespace Asset_Scanner
{
    /// <summary>
    /// With both [Serializable] and ISerializable, the formatter calls GetObjectData and the
    /// (SerializationInfo, StreamingContext) constructor instead of copying fields itself.
    /// </summary>
    [Serializable]
    public class Asset : ISerializable
    {
        /// <summary>
        /// The scanners use this constructor and then set properties one by one, so any property
        /// left unset keeps its default: null, 0 or false.
        /// </summary>
        public Asset()
        {
        }
        /// <summary>
        /// Sets only these six values. HostPort and ProtocolVersion stay at 0 and null, so
        /// GetNetworkScale on such an Asset gives ScalePort 0 and a null NetworkVersion.
        /// </summary>
        public Asset(string m_ID, Scanner.ScaleTypeEnum Type, string IPAddress, int Port, string Version,
            NetworkScale.ScaleUsageEnum Role)
        {
            ID = m_ID;
            this.Type = Type;
            // The given address becomes ActiveIPAddress only; LANIPAddress and WIFIPAddress stay
            // null.
            ActiveIPAddress = IPAddress;
            this.Port = Port;
            this.Version = Version;
            this.Role = Role;
        }

        /// <summary>
        /// Every key read here must have been written by GetObjectData. SerializationInfo.GetValue
        /// throws SerializationException for a missing key, so a stream written before a property
        /// existed fails to load.
        /// </summary>
        public Asset(SerializationInfo info, StreamingContext context)
        {
            ID = (string) info.GetValue("ID", typeof (string));
            Type = (Scanner.ScaleTypeEnum) info.GetValue("Type", typeof (Scanner.ScaleTypeEnum));
            ActiveIPAddress = (string) info.GetValue("ActiveIPAddress", typeof (string));
            LANIPAddress = (string) info.GetValue("LANIPAddress", typeof (string));
            WIFIPAddress = (string) info.GetValue("WIFIPAddress", typeof (string));
            Port = (int) info.GetValue("Port", typeof (int));
            Version = (string) info.GetValue("Version", typeof (string));
            Role = (NetworkScale.ScaleUsageEnum) info.GetValue("Role", typeof (NetworkScale.ScaleUsageEnum));
            ModelNumber = (string) info.GetValue("ModelNumber", typeof (string));
            SerialNumber = (string) info.GetValue("SerialNumber", typeof (string));
            ProtocolVersion = (string) info.GetValue("ProtocolVersion", typeof (string));
            MachineID = (int) info.GetValue("MachineID", typeof (int));
            DepartmentID = (int) info.GetValue("DepartmentID", typeof (int));
            DepartmentName = (string) info.GetValue("DepartmentName", typeof (string));
            HostPort = (int) info.GetValue("HostPort", typeof (int));
            MACAddress = (string) info.GetValue("MACAddress", typeof (string));
            // The unboxing casts for bool and int need the stored value to have exactly that type.
            DHCP = (bool) info.GetValue("DHCP", typeof (bool));
            ComputerName = (string) info.GetValue("ComputerName", typeof (string));
            SubNetMask = (string) info.GetValue("SubNetMask", typeof (string));
            WirelessSubNetMask = (string) info.GetValue("WirelessSubNetMask", typeof (string));
            WirelessPresent = (bool)info.GetValue("WirelessPresent", typeof(bool));
            GroupID = (int) info.GetValue("GroupID", typeof (int));
            Wireless = (bool) info.GetValue("Wireless", typeof (bool));
            CommsScaleType = (Scanner.ScaleTypeEnum)info.GetValue("CommsScaleType", typeof(Scanner.ScaleTypeEnum));
            ScaleStatusCode = (string) info.GetValue("ScaleStatusCode", typeof (string));
            Platform = (string) info.GetValue("Platform", typeof (string));
        }

        /// <summary>
        /// Lookup is by name, so the order of the AddValue calls does not matter, but each name
        /// must match its GetValue call.
        /// </summary>
        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            info.AddValue("ID", ID, typeof (string));
            info.AddValue("Type", Type, typeof (Scanner.ScaleTypeEnum));
            info.AddValue("ActiveIPAddress", ActiveIPAddress, typeof (string));
            info.AddValue("LANIPAddress", LANIPAddress, typeof (string));
            info.AddValue("WIFIPAddress", WIFIPAddress, typeof (string));
            info.AddValue("Port", Port, typeof (int));
            info.AddValue("Version", Version, typeof (string));
            info.AddValue("Role", Role, typeof (NetworkScale.ScaleUsageEnum));
            info.AddValue("ModelNumber", ModelNumber, typeof (string));
            info.AddValue("SerialNumber", SerialNumber, typeof (string));
            info.AddValue("ProtocolVersion", ProtocolVersion, typeof (string));
            info.AddValue("MachineID", MachineID, typeof (int));
            info.AddValue("DepartmentID", DepartmentID, typeof (int));
            info.AddValue("DepartmentName", DepartmentName, typeof (string));
            info.AddValue("HostPort", HostPort, typeof (int));
            info.AddValue("MACAddress", MACAddress, typeof (string));
            info.AddValue("DHCP", DHCP, typeof (bool));
            info.AddValue("ComputerName", ComputerName, typeof (string));
            info.AddValue("SubNetMask", SubNetMask, typeof (string));
            info.AddValue("WirelessSubNetMask", WirelessSubNetMask, typeof (string));
            info.AddValue("WirelessPresent", WirelessPresent, typeof(bool));
            info.AddValue("GroupID", GroupID, typeof (int));
            info.AddValue("Wireless", Wireless, typeof (bool));
            info.AddValue("CommsScaleType", CommsScaleType, typeof (Scanner.ScaleTypeEnum));
            info.AddValue("ScaleStatusCode", ScaleStatusCode, typeof (string));
            info.AddValue("Platform", Platform, typeof (string));
        }

        public NetworkScale GetNetworkScale()
        {
            var networkScale = new NetworkScale
            {
                NetworkID = 0,
                NetworkType = string.Format("{0} Series",CommsScaleType),
                NetworkDescripion = Translate.GetScreenText("Scanned: ") + ActiveIPAddress,
                NetworkVersion = ProtocolVersion,
                ScaleAddress = ActiveIPAddress,
                ScalePort = HostPort,
                ScaleUsage = Role,
                IsFromScan = true
            };

            return networkScale;
        }

        #region properties common to all platforms

        /// <summary>
        /// Can be an empty string: MP replies and dummy scales set "", and M replies set "" when no
        /// asset id is sent.
        /// </summary>
        public string ID { get; set; }
        /// <summary>
        /// Every shown scanner sets CommsScaleType equal to Type.
        /// </summary>
        public Scanner.ScaleTypeEnum Type { get; set; }
        /// <summary>
        /// Only the M-series parser sets this, to "IM", "XS" or "M".
        /// </summary>
        public string Platform { get; set; }

        public string ActiveIPAddress { get; set; }
        public string LANIPAddress { get; set; }
        public string WIFIPAddress { get; set; }
        /// <summary>
        /// The scale port parsed from the discovery reply; it is separate from HostPort.
        /// </summary>
        public int Port { get; set; }
        public string Version { get; set; }
        public NetworkScale.ScaleUsageEnum Role { get; set; }

        #endregion

        #region windows specific

        public string ModelNumber { get; set; }
        public string SerialNumber { get; set; }
        /// <summary>
        /// Each scanner derives this from Version; see the MSeries mapping and the MP padding rule.
        /// </summary>
        public string ProtocolVersion { get; set; }
        public int MachineID { get; set; }
        public int DepartmentID { get; set; }
        public string DepartmentName { get; set; }
        /// <summary>
        /// The scanners set this to 3001, and CreateDummyScale uses it unless 0 is passed.
        /// </summary>
        public int HostPort { get; set; }
        public string MACAddress { get; set; }
        public bool DHCP { get; set; }
        public string ComputerName { get; set; }
        public string SubNetMask { get; set; }
        public bool WirelessPresent { get; set; }
        public string WirelessSubNetMask { get; set; }
        public int GroupID { get; set; }
        public bool Wireless { get; set; }
        /// <summary>
        /// Drives the "{0} Series" text in GetNetworkScale.
        /// </summary>
        public Scanner.ScaleTypeEnum CommsScaleType { get; set; }

        #endregion

        #region scanned ecr

        public string ScaleStatusCode { get; set; }

        #endregion

        private static readonly ILog m_Logger = LogManager.GetLogger(typeof (Asset));
    }
}
