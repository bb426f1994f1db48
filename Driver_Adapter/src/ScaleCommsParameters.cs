/*
 * Gathers, at construction, everything needed to talk to one scale: identifiers, type, phase,
 * address and ports, overwrite and export options, usage, store details and band details. Store
 * and band values come from an optional store object and band table, with defaults when the store
 * is absent. Logging level and debug flag are copied from MXSettings when the object is built.
 * Apart from BarcodeTable, every value is read-only afterwards. Two computed properties format the
 * phase and the address for use by callers.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace Driver_Adapter
{
    /// <summary>
    /// Container class for scale communications parameters
    /// </summary>
    public class ScaleCommsParameters
    {
        private readonly int m_NetworkID;
        private readonly int m_InternalMachineID;
        private readonly string m_ScaleType;
        private readonly string m_ScalePhase;
        private readonly string m_IPAddress;
        private readonly bool m_OverWriteScaleData;
        private readonly string m_LoggingLevel;
        private readonly bool m_Debug;
        private readonly bool m_ExportingForMXi;
        private readonly Database.NetworkScale.ScaleUsageEnum m_ScaleUsage;
        private readonly bool m_ChangedDataOnly;
        private readonly int m_ServicePort;
        private readonly int m_TransactionPort;
        private readonly int m_Port;
        private readonly long m_StoreID;
        private readonly string m_StoreName;
        private readonly string m_AddressLine1;
        private readonly string m_AddressLine2;
        private readonly string m_AddressLine3;
        private readonly string m_AddressLine4;
        private readonly string m_PostCode;
        private readonly string m_ContactName;
        private readonly string m_EMail;
        private readonly string m_Tel;
        private readonly string m_Fax;
        private readonly int m_BandID;
        private readonly string m_BandName;

        public int NetworkID { get { return this.m_NetworkID; } }
        public int InternalMachineID { get { return this.m_InternalMachineID; } }
        public string ScaleType { get { return this.m_ScaleType; } }
        public string ScalePhase { get { return this.m_ScalePhase; } }
        public string IPAddress { get { return this.m_IPAddress; } }
        public bool OverWriteScaleData { get { return this.m_OverWriteScaleData; } }
        /// <summary>
        /// The only value that can be changed after construction; it defaults to null.
        /// </summary>
        public Database.MXTable BarcodeTable { get; set; }
        public string LoggingLevel { get { return this.m_LoggingLevel; } }
        public bool Debug { get { return this.m_Debug; } }
        public bool ExportingForMXi { get { return this.m_ExportingForMXi; } }
        public Database.NetworkScale.ScaleUsageEnum ScaleUsage { get { return this.m_ScaleUsage; } }
        public bool ChangedDataOnly { get { return m_ChangedDataOnly; } }
        public int ServicePort { get { return this.m_ServicePort; } }
        public int TransactionPort { get { return this.m_TransactionPort; } }
        public int Port { get { return this.m_Port; } }
        public long StoreID { get { return this.m_StoreID; } }
        public string StoreName { get { return this.m_StoreName; } }
        public string AddressLine1 { get { return this.m_AddressLine1; } }
        public string AddressLine2 { get { return this.m_AddressLine2; } }
        public string AddressLine3 { get { return this.m_AddressLine3; } }
        public string AddressLine4 { get { return this.m_AddressLine4; } }
        public string PostCode { get { return this.m_PostCode; } }
        public string ContactName { get { return this.m_ContactName; } }
        public string EMail { get { return this.m_EMail; } }
        public string Tel { get { return this.m_Tel; } }
        public string Fax { get { return this.m_Fax; } }
        public int BandID { get { return this.m_BandID; } }
        public string BandName { get { return this.m_BandName; } }

        public ScaleCommsParameters(int _NetworkID, 
            int _internalMachineID, 
            string _ScaleType, 
            string _ScalePhase,
            string _IPAddress, 
            int _Port,
            int _ServicePort,
            int _TransactionPort,
            bool _OverWriteScaleData, 
            bool _exportingForMXi, 
            Database.NetworkScale.ScaleUsageEnum _ScaleUsage, 
            Database.MXTable _BarcodeTable = null,
            bool _ChanedDataOnly = false, 
            Database.StoreObject _storeObject = null,
            Database.MXTable _bandTable = null)
        {
            this.m_NetworkID = _NetworkID;
            this.m_InternalMachineID = _internalMachineID;
            this.m_ScaleType = _ScaleType;
            this.m_ScalePhase = _ScalePhase;
            this.m_IPAddress = _IPAddress;
            this.m_Port = _Port;
            this.m_ServicePort = _ServicePort;
            this.m_TransactionPort = _TransactionPort;
            this.m_OverWriteScaleData = _OverWriteScaleData;
            this.m_ExportingForMXi = _exportingForMXi;
            this.BarcodeTable = _BarcodeTable;
            this.m_ScaleUsage = _ScaleUsage;    
            this.m_ChangedDataOnly = _ChanedDataOnly;

            // Banding Info
            if (_storeObject != null)
            {
                // BandID comes from the store even when no band table is given.
                m_BandID = _storeObject.Band;
                if (_bandTable != null)
                {
                    // Looks up the band row whose BANDID column equals the store's band number,
                    // passed as text.
                    Dictionary<string, string> key = new Dictionary<string, string>() { { "BANDID", _storeObject.Band.ToString() } };
                    System.Data.DataRow row = _bandTable.FindRow(key);
                    if (row != null)
                    {
                        // GetColumnLongName maps the short column name to the table's actual
                        // column. The cell must hold a string, or the cast throws.
                        m_BandName = (string)row[_bandTable.GetColumnLongName("DESC")];
                    }
                }
            }
            else
            {
                // Without a store, band ID 0 and an empty name are used.
                m_BandID = 0;
                m_BandName = "";
            }
            if (_storeObject != null)
            {
                m_StoreID = _storeObject.ID;
                m_StoreName = _storeObject.StoreName;
                m_AddressLine1 = _storeObject.Address1;
                m_AddressLine2 = _storeObject.Address2;
                m_AddressLine3 = _storeObject.Address3;
                m_AddressLine4 = _storeObject.Address4;
                m_PostCode = _storeObject.PostCode;
                m_ContactName = _storeObject.ContactName;
                m_EMail = _storeObject.Email;
                m_Tel = _storeObject.Tel;
                m_Fax = _storeObject.Fax;
            }
            else
            {
                // Without a store, the ID is 0 and every text field is empty rather than null.
                m_StoreID = 0;
                m_StoreName = "";
                m_AddressLine1 = "";
                m_AddressLine2 = "";
                m_AddressLine3 = "";
                m_AddressLine4 = "";
                m_PostCode = "";
                m_ContactName = "";
                m_EMail = "";
                m_Tel = "";
                m_Fax = "";
            }
            // Read from global settings now, so later changes to MXSettings do not affect this
            // instance.
            m_LoggingLevel = Database.MXSettings.Comms_DriverLoggingLevel;
            m_Debug = Database.MXSettings.Comms_DriverDebugEnabled;
        }

        /// <summary>
        /// Return the Scale Phase, formatted appropriately for MXAPI
        /// </summary>
        public string MXAPIFormattedPhase
        {
            get
            {
                string ret = "";
                // An empty phase yields an empty result.
                if (ScalePhase != "")
                {
                    if (ScalePhase.Contains("."))
                    {
                        // Dotted phases are padded per part to two digits, so "1.2.10" gives
                        // "010210". A part longer than two characters is kept whole.
                        string[] _sp = ScalePhase.Split('.');
                        foreach (string s in _sp)
                        {
                            ret += s.PadLeft(2, '0');
                        }
                    }
                    else
                    {
                        // Undotted phases are padded per character, so "123" gives "010203".
                        char[] _sp = ScalePhase.ToCharArray();
                        foreach (char c in _sp)
                        {
                            ret += c.ToString().PadLeft(2, '0');
                        }
                    }
                }
                return ret;
            }
        }

        /// <summary>
        /// Return the scale address, formatted appropriately, if the port is applicable
        /// </summary>
        public string ScaleAddress 
        {
            get
            {
                string ret = "";
                // Port 0 means no port is appended, so the address is the IP alone; otherwise host
                // and port are joined with ':', as in "host:9000".
                if (Port != 0)
                    ret = string.Format("{0}:{1}", IPAddress, Port);
                else
                    ret = IPAddress;
                return ret;
            }
        }
    }
}
