/*
 * Holds the inputs and outputs of one license query and declares the native entry points that fill
 * them. A caller sets a feature code, challenge and required capacity on LicenseStructure. It then
 * passes the fixed-size StringBuilder buffers and the int fields by ref to an import such as
 * GetCapacityLicense. Afterwards it reads back the lock code, error text, time left and actual
 * capacity. GetFormattedLockCode turns the returned lock code into display text. The imports mix
 * StdCall and Cdecl, and each must match how the DLL exports that function.
 */
using System;
using System.Runtime.InteropServices;
using System.Text;
namespace LAC.BL
{
    internal class LicenseStructure
    {
		public string FeatureCode;

        /// <summary>
        /// Capacity and maximum capacity are equal, so each buffer has a fixed size. The marshaler
        /// passes native code a buffer of that many characters, and appending past the maximum in
        /// managed code throws ArgumentOutOfRangeException.
        /// </summary>
        private readonly StringBuilder m_LockCode = new StringBuilder(20, 20);
		private readonly StringBuilder m_ServerName = new StringBuilder(256, 256);
		private readonly StringBuilder m_ErrorStr = new StringBuilder(100, 100);
		
		/// <summary>
		/// Starts at 100 and keeps that value until a native call overwrites it through a ref
		/// argument.
		/// </summary>
		public int LicenseType = 100;
        public int Challenge { get; set; }
        public int RequiredCapacity
        {
            get { return m_RequiredCapacity; }
            set { m_RequiredCapacity = value; }
        }
        /// <summary>
        /// Defaults to one unit, so a query that never sets RequiredCapacity still asks for a
        /// capacity of 1.
        /// </summary>
        private int m_RequiredCapacity = 1;

		public int Response ;
		public int TimeLeft ;
		public int ActualCapacity ;
       

        public StringBuilder LockCode { get { return m_LockCode; }}
		public StringBuilder ErrorString { get { return m_ErrorStr; } }
		public StringBuilder ServerName { get { return m_ServerName; } }

        public LicenseStructure(string featureCode)
	    {
		    this.FeatureCode = featureCode;
	    }
	    /// <summary>
	    /// For codes 41, 46 and 47 the capacity is appended, so lock code "ABC" gives "ABC-20" when
	    /// ActualCapacity is 0 and "ABC-5" when it is 5. Every other code, including a null
	    /// FeatureCode, falls to default and returns the lock code alone.
	    /// </summary>
	    public string GetFormattedLockCode()
	    {
	        switch (FeatureCode)
	        {
	            case "41":
	            case "46":
	            case "47":
	                return string.Format("{0}-{1}", m_LockCode,ActualCapacity==0?20:ActualCapacity) ;
            default:
				return LockCode.ToString(); 
	        }
	    }
    }
	internal sealed class NativeMethods
	{   
        #region Methods define in LICENSE SERVER LIBRARY

		[DllImport("spexecv8.dll", EntryPoint = "AddLicensetoServer", BestFitMapping = false, ExactSpelling = true, SetLastError = true, CharSet = CharSet.Ansi, CallingConvention = CallingConvention.StdCall)]
		public static extern int AddLicensetoServer(string LicenseString, string ServerName);

		/// <summary>
		/// This import is Cdecl while most of its neighbours are StdCall. A convention that differs
		/// from the export leaves the stack unbalanced after the call.
		/// </summary>
		[DllImport("spexecv8.dll", EntryPoint = "CheckCorporateLicense", BestFitMapping = false, ExactSpelling = true, SetLastError = true, CharSet = CharSet.Ansi, CallingConvention = CallingConvention.Cdecl)]
		public static extern int CheckCorporateLicense([MarshalAs(UnmanagedType.VBByRefStr)] ref string feature, [MarshalAs(UnmanagedType.VBByRefStr)] ref string version, ref int SplashRequired);


	    /// <summary>
	    /// ThrowOnUnmappableChar makes marshaling throw when a string character has no ANSI
	    /// equivalent, instead of silently substituting one. LockCode and errorstr are output
	    /// buffers whose capacity limits how much text can come back.
	    /// </summary>
	    [DllImport("spexecv8.dll", EntryPoint = "get_licenseinfov8Ext", BestFitMapping = false, ThrowOnUnmappableChar = true, ExactSpelling = true, SetLastError = true, CharSet = CharSet.Ansi, CallingConvention = CallingConvention.StdCall)]
	    public static extern int get_licenseinfov8Ext(string feature, string reserved1, int reserved2, int challenge, ref int response, ref int lic_type, ref int time_left, StringBuilder LockCode, StringBuilder errorstr);


	    [DllImport("spexecv8.dll", EntryPoint = "GetCapacityLicense", ThrowOnUnmappableChar = true, BestFitMapping = false, ExactSpelling = true, SetLastError = true, CharSet = CharSet.Ansi, CallingConvention = CallingConvention.StdCall)]
	    public static extern int GetCapacityLicense(string feature, string reserved1, int challenge, int RequiredCapacity, ref int response, ref int lic_type, ref int time_left, StringBuilder LockCode, StringBuilder errorstr,ref int ActualCapacity);

		//check capacity license
		[DllImport("spexecv8.dll", SetLastError = true, CharSet = CharSet.Ansi, ExactSpelling = true, CallingConvention = CallingConvention.Cdecl)]
	    public static extern int CheckSafenetLicenseCapSA(string feature, string reserved1, int reserved2, int challenge,int NetworkLicense ,ref int response, ref int lic_type, ref int time_left, StringBuilder LockCode, StringBuilder errorstr,ref int capacity);


		/// <summary>
		/// The buffer must be allocated by the caller. LicenseStructure.LockCode holds 20
		/// characters.
		/// </summary>
		[DllImport("spexecv8.dll", BestFitMapping = false, ExactSpelling = true, SetLastError = true, CharSet = CharSet.Ansi, CallingConvention = CallingConvention.StdCall)]
		public static extern int GetLockingCode(StringBuilder LockCode);

		[DllImport("spexecv8.dll", BestFitMapping = false, ExactSpelling = true, SetLastError = true, CharSet = CharSet.Ansi, CallingConvention = CallingConvention.StdCall)]
		public static extern int GetServerList(string feature, string version, StringBuilder ServerList);


	    [DllImport("spexecv8.dll", BestFitMapping = false, ExactSpelling = true, SetLastError = true, CharSet = CharSet.Ansi, CallingConvention = CallingConvention.StdCall)]
		public static extern int GetServerNameFromFile(string feature, string version, StringBuilder LicenseServer);

		[DllImport("spexecv8.dll", ExactSpelling = true, SetLastError = true, CharSet = CharSet.Ansi, CallingConvention = CallingConvention.StdCall)]
		public static extern int ReleaseLicense();


        #region Set and write license to file
	    [DllImport("spexecv8.dll", BestFitMapping = false, ExactSpelling = true, SetLastError = true, CharSet = CharSet.Ansi, CallingConvention = CallingConvention.StdCall)]
		public static extern int SetServerNameFile(string LicenseServer);

		/// <summary>
		/// LockingCode and ReturnString are filled by the native code, so their capacity must cover
		/// the longest text it writes.
		/// </summary>
		[DllImport("spexecv8.dll", BestFitMapping = false, ExactSpelling = true, SetLastError = true, CharSet = CharSet.Ansi, CallingConvention = CallingConvention.Cdecl)]
		public static extern int WriteLicenseFile(string ActivationCode, string Product, string Version,  StringBuilder LockingCode, StringBuilder ReturnString);

        [DllImport("spexecv8.dll", BestFitMapping = false, ExactSpelling = true, SetLastError = true, CharSet = CharSet.Ansi, CallingConvention = CallingConvention.StdCall)]
		public static extern int DeleteLicenseFromServer(string feature, string version, int capacity, string ServerName, StringBuilder license_string);

	    #endregion
        #endregion

        #region Methods define in App

        /// <summary>
        /// The ANSI export is named directly because ExactSpelling is not set and the strings are
        /// marshaled as ANSI.
        /// </summary>
        [DllImport("user32.dll", BestFitMapping = false, CharSet = CharSet.Ansi, EntryPoint = "FindWindowA", CallingConvention = CallingConvention.StdCall)]
		public static extern IntPtr FindWindow(string lpClassName, string lpWindowName);

		/// <summary>
		/// Returns nonzero when the window was brought to the foreground and zero otherwise.
		/// </summary>
		[DllImport("user32.dll", CharSet = CharSet.Ansi, EntryPoint = "SetForegroundWindow", CallingConvention = CallingConvention.StdCall)]
		public static extern int SetForegroundWindow(IntPtr hwnd);

		#endregion

        /// <summary>
        /// The private constructor stops instances from being created, so every member is reached
        /// statically.
        /// </summary>
        private NativeMethods()
        {
        }


	}
}
