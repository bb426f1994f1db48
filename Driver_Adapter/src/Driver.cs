/*
 * Runs an external communications executable and exchanges binary instructions with it over TCP.
 * The class first finds a running copy or launches one on a chosen port, with a working directory
 * for that port. It then connects a socket and sends a licensing instruction before any other
 * instruction. Callers serialise an instruction into the shared send buffer.
 * SendInstructionAndReadResponse sends those bytes, and ReadResponse decodes the reply into a
 * Response, mapping status and error codes through the product error table that the static Init
 * loads. Each decoded record can be passed to a callback. If reading fails, the process is killed
 * and its working directory is zipped into the logs folder, with the zip path and a synthetic
 * error added to the response.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Net.Sockets;
using System.Net;
using System.Security.Cryptography;
using System.Security.AccessControl;
using System.Security.Principal;
using System.Net.NetworkInformation;
using System.Diagnostics;
using Driver_Adapter.Exceptions;
using Localisation;

using Database;

using log4net;
using log4net.Config;
using System.Threading;
using System.Data.SqlTypes;
using static Database.GalrorenCol;
using System.ComponentModel;
using System.Data;
using GalleNix;


namespace Driver_Adapter
{
    /// <summary>
    /// Holds one driver process and one socket at a time. Disposing closes the process when there
    /// is one and releases both reusable buffers.
    /// </summary>
    public class Driver : IDisposable
    {
        /// <summary>
        /// Static logger shared by every instance. InitialiseMXAPICommunications briefly sets its
        /// repository threshold to Off, which silences every logger in that repository, not just
        /// this one.
        /// </summary>
        private static readonly ILog m_Logger = LogManager.GetLogger(typeof(Driver));

        /// <summary>
        /// Only some values are explicit. Ok is 0 and Errors is 1 by position, Warnings is 2,
        /// Pending 3 and Cancelled 4. The members after Cancelled count on from it, so DriverDied
        /// is 5, FailedToStart 6, FailedToFind 7 and TimedOut 8. A member inserted without a value
        /// before DriverDied would shift these.
        /// </summary>
        public enum CommunicationsStatusEnum
        {
            Ok,
            Errors,
            Pending = 3,
            Warnings = 2,
            Cancelled = 4,
            DriverDied,
            FailedToStart,
            FailedToFind,
            TimedOut
        }

        /// <summary>
        /// Names the place where a decoding failure happened. Its screen text goes into the
        /// EXCEPTION_DESCRIPTION field that addExceptionInfoToResponse writes.
        /// </summary>
        public enum ExceptionLocationEnum
        {
            Unknown,
            InstructionStatus,
            RecordMetadata,
            RecordPayload,
            RecordPayloadTooShort,
            ProcessingInstruction,
            AddingRecordToDatabase,
            InstructionCompleteCallback,
            JobManager_dlBarcodeConversion
        }

        #region Retrieve Error Details Fields
        /// <summary>
        /// Base folder both for RunDirFileDirectory and for the crash zips written under its Logs
        /// subfolder.
        /// </summary>
        private static readonly string STR_COMMON_APPLICATION_DATA_FOLDER = GalleNix.IniFile.GetAppDataFolder();
        /// <summary>
        /// The executable is expected at Drivers\MXAPI\mx-api.exe below the running assembly's
        /// folder. Init reads error details from that same folder, and StartDriver checks that the
        /// file exists and has major version 2 or later.
        /// </summary>
        private static readonly string STR_DRIVER_LOCATION = Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location), "Drivers", "MXAPI", "mx-api.exe");
        #endregion Retrieve Error Details Fields

        #region Error Codes
        // The below are all the error codes we check for
        public const string STR_ATTEMPT_ERROR_CLASSIFICATION = "ATTEMPT_ERROR_CLASSIFICATION";
        public const string STR_ATTEMPT_ERROR_CODE = "ATTEMPT_ERROR_CODE";
        public const string STR_ATTEMPT_ERROR_SHORT_TEXT = "ATTEMPT_ERROR_SHORT_TEXT";
        public const string STR_ATTEMPT_ERROR_TYPE = "ATTEMPT_ERROR_TYPE";
        public const string STR_RECORD_ERROR_CODE = "RECORD_ERROR_CODE";
        public const string STR_RECORD_ERROR_SHORT_TEXT = "RECORD_ERROR_SHORT_TEXT";
        public const string STR_RECORD_ERROR_DESCRIPTION = "RECORD_ERROR_DESCRIPTION";
        public const string STR_RECORD_ERROR_CLASSIFICATION = "RECORD_ERROR_CLASSIFICATION";
        public const string STR_RECORD_ERROR_SUMMARY = "RECORD_ERROR_SUMMARY";
        public const string STR_RECORD_WARNING_SUMMARY = "RECORD_EXTRA_WARNING_SUMMARY";
        public const string STR_EXCEPTION_MESSAGE = "EXCEPTION_MESSAGE";
        public const string STR_EXCEPTION_STACK_TRACE = "EXCEPTION_STACK_TRACE";
        public const string STR_EXCEPTION_DESCRIPTION = "EXCEPTION_DESCRIPTION";
        public const string STR_INNER_EXCEPTION_STACK_TRACE = "INNER_EXCEPTION_STACK_TRACE";
        /// <summary>
        /// STR_MX100 selects the product whose errors Init loads, and STR_LICENSE names the table
        /// used for the licensing exchange.
        /// </summary>
        public const string STR_MX100 = "MX100";
        public const string STR_MXToolDummyField = "MX Dummy Field";
        public const string STR_LPF = "LPF";
        public const string STR_PING1 = "PING1";
        public const string STR_CCS = "CCS";
        internal const string STR_LICENSE = "LICENSE";
        /// <summary>
        /// These codes are compared as strings against the raw field value, so only the exact text
        /// matches. For example, "00" parses to 0 for the error lookup but is not treated as
        /// success by the switch.
        /// </summary>
        private const string STR_ERROR_CODE_0 = "0";
        private const string STR_ERROR_CODE_52 = "52";
        private const string STR_ERROR_CODE_131 = "131";
        private const string STR_ERROR_CODE_144 = "144";
        private const string STR_ERROR_CODE_128 = "128";
        private const string STR_ERROR_CODE_111 = "111";

        #endregion Error Codes

        /// <summary>
        /// Read timeout on the socket is 120 × 1000 = 120000 ms, and 1200000 ms when attaching to
        /// an existing driver. The stream read timeout is 120000 ms times
        /// MXSettings.Comms_MXAPIReadTimeOutMultiplier. The write timeout is 30000 ms.
        /// </summary>
        private const int INT_MXAPI_READ_TIMEOUT_SECONDS = 120;
        private const int INT_MXAPI_WRITE_TIMEOUT_SECONDS = 30;
        private const int INT_MILLIS_IN_SECOND = 1000;
        /// <summary>
        /// Total window for connect retries in Connect(bool). The deadline is checked only before
        /// each attempt, so the last back-off sleep can end after it.
        /// </summary>
        private const int MAX_CONNECT_TOTAL_TIMEOUT_SECONDS = 30;
        /// <summary>
        /// After the socket is shut down, Close waits up to 30000 ms for the driver to exit before
        /// killing it.
        /// </summary>
        private const int WAIT_FOR_DRIVER_TO_DIE_TIMEOUT_SECONDS = 30;

        /// <summary>
        /// Both are static and set by Init, so all instances share them. Decoding error codes
        /// relies on m_ProductErrors having been loaded.
        /// </summary>
        private static ErrorDetails m_ErrorDetails;
        private static Product m_ProductErrors;

        private static int _DriverStartupDelay = 1000; // milliseconds.  Wait for the drover to listen on its port

        /// <summary>
        /// Static, so a change applies to every Driver started afterwards. Connect sleeps this long
        /// after Process.Start, before the first connect attempt.
        /// </summary>
        public static int DriverStartupDelay
        {
            get { return _DriverStartupDelay; }
            set { _DriverStartupDelay = value; }
        }

        /// <summary>
        /// The address the driver is reached on (appSettings "MXAPIAddress", e.g. 127.0.0.1). When it
        /// is empty, the first IPv4 address of the host's DNS entry is used.
        /// </summary>
        public static string DriverAddress { get; set; } = System.Configuration.ConfigurationManager.AppSettings["MXAPIAddress"];

        #region members
        /// <summary>
        /// The 40000 initialiser is always replaced by the constructor argument. The port also
        /// names the working subfolder and is passed to the driver as "-p".
        /// </summary>
        private readonly int m_DriverConnectionPort = 40000;
        /// <summary>
        /// When true, StartDriver attaches to the first running process whose name contains
        /// "mx-api" instead of launching one. Connect also makes the socket receive timeout ten
        /// times longer.
        /// </summary>
        private readonly bool m_ConnectToExistingDriver;
        private Socket m_DriverSocket;
        private BinaryReader m_BinaryReader;
        /// <summary>
        /// Chosen once in StartDriver and reused by every connect retry.
        /// </summary>
        private IPEndPoint m_IPEndPoint;
        /// <summary>
        /// Either the process this instance launched or one found among the running processes.
        /// Close, ProcessID and crash handling all act on it.
        /// </summary>
        private Process m_DriverExe;

        #region performance improvement
        /// <summary>
        /// Both buffers are reused for every instruction on this instance, so instructions must not
        /// overlap. resetTempBuffers returns them to these starting capacities after each exchange.
        /// </summary>
        private MemoryStream m_SendBuffer = new MemoryStream(1024);
        private MemoryStream m_ResponseBuffer = new MemoryStream(65536);
        #endregion performance improvement

        #endregion members

        /// <summary>
        /// A constructed instance is connected and licensed. FailedToStartDriverException and
        /// FailedToFindDriverException propagate unchanged. Any other failure first runs Close,
        /// which disconnects and if needed kills the process, and then rethrows.
        /// </summary>
        public Driver(int Port, bool ConnectToExistingDriver)
        {
            try
            {
                m_Logger.Trace("Initialising driver adapter==============================================================================================================================");
                m_DriverConnectionPort = Port;
                m_Logger.Trace("DriverConnectionPort = " + Port);

                m_ConnectToExistingDriver = ConnectToExistingDriver;
                m_Logger.Trace("ConnectToExistingDriver = " + ConnectToExistingDriver);

                Close();
                // StartDriver picks the endpoint and prepares or finds the process. Its result
                // tells Connect whether the process still has to be started.
                Connect(StartDriver());
            }
            catch (FailedToStartDriverException)
            {
                throw;
            }
            catch (FailedToFindDriverException)
            {
                throw;
            }
            catch (Exception)
            {
                Close();
                throw;
            }
        }

        /// <summary>
        /// Capacity cannot be set below Length, so each stream is emptied before its capacity is
        /// reset. Resetting to 1024 and 65536 replaces any larger array grown for a big response;
        /// after a 200000-byte reply, for example, the buffer goes back to 65536 bytes.
        /// </summary>
        private void resetTempBuffers()
        {
            m_SendBuffer.SetLength(0);
            m_SendBuffer.Capacity = 1024;
            m_ResponseBuffer.SetLength(0);
            m_ResponseBuffer.Capacity = 65536;
        }


        #region IDisposable Support
        /// <summary>
        /// Must run before any response is decoded. It loads the status texts and the error details
        /// from the driver folder, then picks the MX100 product; if no product has that name,
        /// m_ProductErrors stays null.
        /// </summary>
        public static void Init()
        {
            StatusAndClassificationText.Init();

            // Determine location of the error codes - Need to know the driver directory!
            m_ErrorDetails = new ErrorDetails(System.IO.Path.GetDirectoryName(STR_DRIVER_LOCATION));

            m_ProductErrors = ErrorCodes(STR_MX100);
        }

        private bool disposedValue = false;

        // This code added by Visual Basic to correctly implement the disposable pattern.
        protected virtual void Dispose(bool disposing)
        {
            if (!this.disposedValue)
            {
                if (disposing)
                {
                    if (m_DriverExe != null)
                    {
                        Close();
                        m_DriverExe.Dispose();
                    }

                    if (m_ResponseBuffer != null)
                        m_ResponseBuffer.Dispose();

                    if (m_SendBuffer != null)
                        m_SendBuffer.Dispose();
                }
            }
            // Set even when disposing is false, so a later Dispose(true) does nothing.
            this.disposedValue = true;
        }

        // This code added by Visual Basic to correctly implement the disposable pattern.
        public void Dispose()
        {
            // Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        #endregion

        #region Driver Starting

        /// <summary>
        /// Returns true when a new process has been configured and Connect must start it, and false
        /// when an existing process was attached. The endpoint is set before either path, so both
        /// connect to the same address and port.
        /// </summary>
        private bool StartDriver() // start a new driver
        {
            // The first IPv4 address of the host's DNS entry is used, not loopback, so the driver
            // must listen on that interface. An existing driver is reached there too.
            IPHostEntry ipHost = string.IsNullOrEmpty(DriverAddress) ? Dns.GetHostEntry(Dns.GetHostName()) : new IPHostEntry { AddressList = Dns.GetHostAddresses(DriverAddress) };
            // Only the first IPv4 address is used and IPv6 addresses are skipped. If none is IPv4,
            // the check below throws.
            foreach (var address in ipHost.AddressList)
            {
                if (address.AddressFamily == AddressFamily.InterNetwork)
                {
                    m_IPEndPoint = new IPEndPoint(address, m_DriverConnectionPort);
                    break;
                }
            }

            if (m_IPEndPoint == null)
            {
                throw new ApplicationException(Translate.GetScreenText("The system does not have a valid IPv4 address"));
            }

            // Example: with the flag set and two matching processes running, the first one
            // returned by Process.GetProcesses is used.
            if (m_ConnectToExistingDriver)
            {
                var processes = getExistingMxApiProcess();
                if (processes.Count() > 0)
                {
                    m_DriverExe = processes[0];
                    m_Logger.Debug("Discovered existing MXAPI process pid=" + m_DriverExe.Id);
                    return false; // dont start a new driver
                }
            }

            m_Logger.Trace("Starting MXAPI");

            // A missing executable raises FailedToFindDriverException, which the constructor
            // rethrows without calling Close.
            if (!File.Exists(STR_DRIVER_LOCATION))
                throw new FailedToFindDriverException(string.Format(Translate.GetScreenText("Cannot find MXAPI communications driver. Reinistalling the application may resolve the problem. {0}"), "\r\n\r\n" + STR_DRIVER_LOCATION));

            FileVersionInfo driverVersion = FileVersionInfo.GetVersionInfo(STR_DRIVER_LOCATION);
            // Only FileMajorPart is compared: version 1.x is refused, and 2.0 or later is
            // accepted.
            if (driverVersion.FileMajorPart < 2)
                throw new ApplicationException(string.Format(Translate.GetScreenText("Incompatible version. Must be MXAPI communications driver V2 or later. {0}"), "\r\n\r\n" + STR_DRIVER_LOCATION));


            string runArguments = "-p " + m_DriverConnectionPort;

            // Each port gets its own working directory, for example "MXAPI RunDir\40000", so
            // drivers on different ports keep separate files. The parent must already exist; the
            // child is created on demand and granted access.
            string runDirFileDirectory = Path.Combine(RunDirFileDirectory, m_DriverConnectionPort.ToString());
            if (!Directory.Exists(RunDirFileDirectory))
                throw new ApplicationException(string.Format(Translate.GetScreenText("Cannot find MXAPI working directory. Reinistalling the application may resolve the problem. {0}"), "\r\n\r\n" + RunDirFileDirectory));

            if (!Directory.Exists(runDirFileDirectory))
            {
                Directory.CreateDirectory(runDirFileDirectory);
                GalleNix.Common.GrantAccess(runDirFileDirectory);
            }

            m_Logger.Trace("Copying runtime files for driver to " + runDirFileDirectory);
            // The four control files are copied with overwrite on every start, which replaces any
            // changes in the per-port directory. Unlike allergens.txt below, a missing one throws
            // and aborts the start.
            File.Copy(Path.Combine(RunDirFileDirectory, "errclass.ctl"), Path.Combine(runDirFileDirectory, "errclass.ctl"), true);
            File.Copy(Path.Combine(RunDirFileDirectory, "mosver.ctl"), Path.Combine(runDirFileDirectory, "mosver.ctl"), true);
            File.Copy(Path.Combine(RunDirFileDirectory, "newerrors.xml"), Path.Combine(runDirFileDirectory, "newerrors.xml"), true);
            File.Copy(Path.Combine(RunDirFileDirectory, "registry.ctl"), Path.Combine(runDirFileDirectory, "registry.ctl"), true);
            try
            {
                File.Copy(Path.Combine(RunDirFileDirectory, "allergens.txt"), Path.Combine(runDirFileDirectory, "allergens.txt"), true);
            }
            catch (FileNotFoundException)
            {
                // allergents not required just copy if they are there.
            }


            // The process is only configured here; Connect calls Start. Output and error are
            // redirected, which is why Close and crash handling read both streams to the end after
            // killing it.
            m_DriverExe = new Process();
            m_DriverExe.StartInfo.CreateNoWindow = true;
            m_DriverExe.StartInfo.Arguments = runArguments;
            m_DriverExe.StartInfo.FileName = STR_DRIVER_LOCATION;
            m_DriverExe.StartInfo.UseShellExecute = false;
            m_DriverExe.StartInfo.RedirectStandardError = true;
            m_DriverExe.StartInfo.RedirectStandardOutput = true;
            m_DriverExe.StartInfo.WorkingDirectory = runDirFileDirectory;
            m_Logger.InfoFormat("DriverExecutable='{0}'  WorkingDirectory='{1}' Arguments=[{2}]",
                STR_DRIVER_LOCATION, runDirFileDirectory, runArguments);

            return true; // it was a new driver which was started
        }

        /// <summary>
        /// After starting the process when asked, this throws if the process has already exited.
        /// Otherwise it retries Connect() until MAX_CONNECT_TOTAL_TIMEOUT_SECONDS passes, sleeping
        /// 250 ms, then 500, 750 and so on. After n failures the sleeps total 125·n·(n+1) ms, which
        /// reaches 30 s after 15 failures. A licensing failure is rethrown at once instead of being
        /// retried.
        /// </summary>
        private void Connect(bool startProcess)
        {
            if (startProcess)
            {
                m_DriverExe.Start();
                System.Threading.Thread.Sleep(DriverStartupDelay); // wait for the driver to start listening on the port
            }

            if (m_DriverExe.HasExited == true)
            {
                throw new FailedToStartDriverException(string.Format(Translate.GetScreenText("Driver failed to start on port {0} possibly due to port conflict"), m_DriverConnectionPort) );
            }
            else
            {
                DateTime timeoutTime = DateTime.Now.AddSeconds(MAX_CONNECT_TOTAL_TIMEOUT_SECONDS);
                int counter = 1;
                while (DateTime.Now < timeoutTime)
                {
                    try
                    {
                        Connect();
                        return;
                    }
                    catch (FailedToLicenseDriverException)
                    {
                        throw;
                    }
                    catch (Exception ex)
                    {                       
                        m_Logger.Trace("Connect failed");
                        System.Threading.Thread.Sleep(250 * counter++);
                    }
                }
                throw new ApplicationException(Translate.GetScreenText("Failed to connect to driver!"));
            }
        }

        /// <summary>
        /// Builds a new socket on every call, with a 131072-byte receive buffer. It connects to the
        /// endpoint from StartDriver, wraps the socket in a NetworkStream read through
        /// m_BinaryReader, and then runs the licensing exchange. Later instructions use this socket
        /// and reader.
        /// </summary>
        private void Connect()
        {
            m_Logger.Trace("Connecting to driver on port " + m_DriverConnectionPort);
            m_DriverSocket = new Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp);
            m_DriverSocket.ReceiveBufferSize = 131072;
            m_Logger.Trace("Setting receive timeout");
            m_DriverSocket.ReceiveTimeout = INT_MXAPI_READ_TIMEOUT_SECONDS * INT_MILLIS_IN_SECOND;
            if (m_ConnectToExistingDriver)
            {
                m_DriverSocket.ReceiveTimeout *= 10;
            }
            m_DriverSocket.SendTimeout = INT_MXAPI_WRITE_TIMEOUT_SECONDS * INT_MILLIS_IN_SECOND;
            m_Logger.Trace("Connecting socket");
            m_DriverSocket.Connect(m_IPEndPoint);
            m_Logger.Trace("Connected to driver on port " + m_DriverConnectionPort);
            NetworkStream netStream = new NetworkStream(m_DriverSocket);
            netStream.WriteTimeout = INT_MXAPI_WRITE_TIMEOUT_SECONDS * INT_MILLIS_IN_SECOND;
            // Example: with a multiplier of 2, the stream read timeout is 120 × 1000 × 2 = 240000
            // ms.
            netStream.ReadTimeout = INT_MXAPI_READ_TIMEOUT_SECONDS * INT_MILLIS_IN_SECOND * Database.MXSettings.Comms_MXAPIReadTimeOutMultiplier; ;
            m_BinaryReader = new BinaryReader(netStream);

            InitialiseMXAPICommunications();
        }
        #endregion

        #region Driver Closing
        /// <summary>
        /// Any error is logged and swallowed. m_DriverSocket is cleared in every case, so
        /// IsConnected then reports false.
        /// </summary>
        private void Disconnect()
        {
            m_Logger.Trace("Disconnecting...");
            try
            {
                if (m_DriverSocket != null)
                {
                    if (m_DriverSocket.Connected)
                    {
                        m_BinaryReader.Close(); // if we dont close this now, the socket.close will throw an exception
                        m_DriverSocket.Shutdown(SocketShutdown.Both);
                        m_DriverSocket.Close();
                    }
                    m_DriverSocket.Dispose();
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
            }
            finally
            {
                m_DriverSocket = null;
                m_Logger.Trace("Disconnected from driver");
            }
        }

        /// <summary>
        /// Socket.Connected reflects the last socket operation, so a driver that has exited may
        /// still read as connected until a send or receive fails.
        /// </summary>
        public bool IsConnected()
        {
            return (m_DriverSocket != null) && m_DriverSocket.Connected;
        }

        /// <summary>
        /// Matches a lower-cased substring, so "MX-API", "mx-api" and any longer name containing it
        /// all match.
        /// </summary>
        static private Process[] getExistingMxApiProcess()
        {
            List<Process> mxApiList = new List<Process>();
            var processes = Process.GetProcesses();
            foreach (var p in processes)
            {
                if (p.ProcessName.ToLowerInvariant().Contains("mx-api"))
                {
                    mxApiList.Add(p);
                }
            }
            return mxApiList.ToArray();
        }

        /// <summary>
        /// If the process is still running, this disconnects, waits up to 30000 ms, then kills the
        /// process and waits without a limit. A process that has already exited is left alone.
        /// InvalidOperationException and NullReferenceException are logged and reported as closed;
        /// any other exception is logged and rethrown. The method never returns false.
        /// </summary>
        public bool Close()
        {
            try
            {
                if (m_DriverExe != null)
                {
                    m_Logger.Trace("Attempting to close driver");

                    if (!m_DriverExe.HasExited) // if the driver has died on its own, skip disconnect and dont wait
                    {
                        Disconnect(); // will not stall here
                        m_DriverExe.WaitForExit(WAIT_FOR_DRIVER_TO_DIE_TIMEOUT_SECONDS * INT_MILLIS_IN_SECOND); // would wait forever for command instruction to complete then
                        if (!m_DriverExe.HasExited)
                        {
                            m_DriverExe.Kill();
                            // reading StandardError + StandardOutput will prevent exceptions from being thrown.
                            m_DriverExe.StandardError.ReadToEnd();
                            m_DriverExe.StandardOutput.ReadToEnd();

                            m_DriverExe.WaitForExit();
                        }
                    }
                }
                return true;
            }
            catch (InvalidOperationException ex)
            {
                m_Logger.Error(ex);
                return true;
            }
            catch (NullReferenceException ex)
            {
                m_Logger.Error(ex);
                return true;
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                throw;
            }
        }

        public int DriverConnectionPort
        {
            get { return m_DriverConnectionPort; }
        }

        /// <summary>
        /// Returns 0 both when there is no process and when it has exited, so callers cannot tell
        /// these cases apart from the value alone.
        /// </summary>
        public int ProcessID
        {
            get
            {
                if (m_DriverExe != null && !m_DriverExe.HasExited)
                {
                    return m_DriverExe.Id;
                }
                return 0;
            }
        }

        /// <summary>
        /// Recomputed on each read. StartDriver requires this folder to exist, and it holds the
        /// control files that are copied into the per-port subfolders.
        /// </summary>
        public static string RunDirFileDirectory
        {
            get
            {
                return Path.Combine(STR_COMMON_APPLICATION_DATA_FOLDER, "MXAPI RunDir");
            }
        }
        #endregion

        #region Instruction Sending

        /// <summary>
        /// Licensing handshake run on every new connection. It builds a LICENSE table with one Send
        /// instruction and fixed scale parameters, serialises it into m_SendBuffer and sends it.
        /// Only a response that carries an error raises FailedToLicenseDriverException, whose text
        /// lists the error ID, message and description.
        /// </summary>
        private void InitialiseMXAPICommunications()
        {
            // Saved so that the finally block restores it even when the exchange throws. The
            // threshold applies to the whole log4net repository, so other loggers are silent
            // meanwhile.
            var oldLoggerLevel = m_Logger.Logger.Repository.Threshold;

            try
            {
                // disable logging of licensing messages
                m_Logger.Logger.Repository.Threshold = log4net.Core.Level.Off;

                m_Logger.Trace("Generating Licensing instruction");
                Table licensingTableParameter = new Table(STR_LICENSE, STR_LICENSE, Table.TableActionEnum.Send);
                Instruction licensingInstructionParameter = new Instruction(Table.TableActionEnum.Send);
                ScaleCommsParameters scaleDetailsParameter = new ScaleCommsParameters(0, 0, "XM SERIES", "3.6.0.0", "0.0.0.0", 3002, 3002, 3002,false, false,Database.NetworkScale.ScaleUsageEnum.Mobile);

                licensingTableParameter.Instructions.Add(licensingInstructionParameter);
                m_Logger.Trace("Sending instruction");
                CommunicationsStatusEnum communicationStatusParameter = CommunicationsStatusEnum.Pending;

                // GetBuffer returns the whole backing array, which can be longer than the data, so
                // the byte count passed on is Length rather than the array size.
                m_SendBuffer.SetLength(0);
                licensingTableParameter.writeToMxApiStream(scaleDetailsParameter, licensingInstructionParameter, m_SendBuffer, m_ResponseBuffer);
                object callbackStateData = null;
                Response responseParameter = SendInstructionAndReadResponse(m_SendBuffer.GetBuffer(), (int)(m_SendBuffer.Length), ref communicationStatusParameter, STR_LICENSE, 0L, null, ref callbackStateData);
                m_Logger.Trace("Processing Results");

                if ((responseParameter != null) && (responseParameter.ResponseError != null))
                {
                    StringBuilder errorString = new StringBuilder();
                    errorString.AppendLine("Error ID: " + responseParameter.ResponseError.ID);
                    errorString.AppendLine("Message: " + responseParameter.ResponseError.Message);
                    errorString.AppendLine("Description: " + responseParameter.ResponseError.Description);

                    throw new FailedToLicenseDriverException(errorString.ToString());
                }
            }
            finally
            {
                // re-enable logging of licensing messages
                m_Logger.Logger.Repository.Threshold = oldLoggerLevel;
            }
        }

        #endregion Instruction Sending

        #region Maintenance Driver

        /// <summary>
        /// Sends a MEDIA Resize instruction with the file name as MSFNAME and the usage as MEU1. It
        /// returns the first MSFNAME in the first record's payload that differs from Filename; if
        /// every MSFNAME equals Filename, that name is returned. It throws on a null response, a
        /// response error, no records or no MSFNAME. Example: input "logo.png" with payload MSFNAME
        /// "logo_r.png" returns "logo_r.png".
        /// </summary>
        public string ResizeMedia(string Filename, MediaUsageEnum MediaUsage, string ScaleType)
        {
            m_Logger.TraceFormat("Resizing Media - {0} with usage {1}", Filename, MediaUsage);

            Table mediaResizeTable = new Table("MEDIA", "MEDIA", Table.TableActionEnum.Resize);
            Instruction resizeInstruction = new Instruction(Table.TableActionEnum.Resize);
            ScaleCommsParameters scaleDetails = new ScaleCommsParameters(0, 0, ScaleType, "", "0.0.0.0", 3001, 3001, 3001, false, false, Database.NetworkScale.ScaleUsageEnum.Mobile);

            resizeInstruction.Fields.Add(new Field("MSFNAME", Filename));
            // Convert.ToInt32 gives the enum's underlying number, so a member with value 3 is sent
            // as "3".
            resizeInstruction.Fields.Add(new Field("MEU1", Convert.ToInt32(MediaUsage).ToString()));

            mediaResizeTable.Instructions.Add(resizeInstruction);

            try
            {
                CommunicationsStatusEnum communicationStatus = CommunicationsStatusEnum.Pending;

                m_SendBuffer.SetLength(0);
                mediaResizeTable.writeToMxApiStream(scaleDetails, resizeInstruction, m_SendBuffer, m_ResponseBuffer);
                object callbackStateData = null;
                Response response = SendInstructionAndReadResponse(m_SendBuffer.GetBuffer(), (int)(m_SendBuffer.Length), ref communicationStatus, "MEDIA", default(Int64), default(ResponseRecordReadComplete), ref callbackStateData);
                m_Logger.Trace("Processing Results");
                if (response != null)
                {
                    if ((response.ResponseError != null))
                        throw new ApplicationException(string.Format(Translate.GetScreenText("Error {0}: {1}"), response.ResponseError.ID, response.ResponseError.Description));

                    var records = response.Records;
                    if ((records != null) && (records.Count > 0))
                    {
                        string filenameResized = null;
                        foreach (var field in records[0].PayloadFields)
                        {
                            if (field.Name == "MSFNAME")
                            {
                                filenameResized = field.Value;
                                if (!filenameResized.Equals(Filename))
                                    return filenameResized;
                            }
                        }
                        if (filenameResized != null)
                            return filenameResized;
                    }
                }
                throw new ApplicationException(Translate.GetScreenText("Failed to resize media."));
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                throw;
            }
        }

        #endregion Maintenance Driver

        #region Support Routines

        /// <summary>
        /// Sends the first bytesToSend bytes of Data and decodes one response. Status starts as
        /// DriverDied, so a failed send returns null with that status. Any exception while reading
        /// leads to crash handling, and Status ends as DriverDied. Both buffers are reset in the
        /// finally block on every path.
        /// </summary>
        public Response SendInstructionAndReadResponse(Byte[] Data, int bytesToSend, ref CommunicationsStatusEnum Status, string ShortTableName, long batchId, ResponseRecordReadComplete instructionResponseRecordReadCompleteCallback, ref object callbackStateData)
        {
            Status = CommunicationsStatusEnum.DriverDied;

            try
            {
                #region trace
                if (m_Logger.Logger.IsEnabledFor(log4net.Core.Level.Trace))
                {
                    // Each byte becomes three characters, so 0x01 and 0xAB give "01 ab ". The loop
                    // stops at bytesToSend because Data may be the longer backing array of
                    // m_SendBuffer.
                    StringBuilder bytes = new StringBuilder(bytesToSend * 3);
                    int index = 0;
                    foreach (var b in Data)
                    {
                        bytes.AppendFormat("{0:x2} ", b);
                        ++index;
                        if (index == bytesToSend)
                            break;
                    }
                    m_Logger.Trace("Instruction Bytes = " + bytes.ToString());
                }
                #endregion trace

                m_Logger.Trace("Sending instruction");
                m_DriverSocket.Send(Data, 0, bytesToSend, SocketFlags.None);
                m_Logger.TraceFormat("Instruction Sent {0} bytes", bytesToSend);
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                return null;
            }

            BinaryReader binaryReader = null;
            Response response = null;
            Exception exception = null;
            try
            {
                m_ResponseBuffer.SetLength(0);
                response = ReadResponse(batchId, ShortTableName, instructionResponseRecordReadCompleteCallback, ref callbackStateData, m_BinaryReader, ref Status);

                // Drains any bytes still waiting after the decoded response. Each pass overwrites
                // the buffer, growing its capacity to Available if needed, and keeps only the
                // count received; the bytes are never parsed.
                while (m_DriverSocket.Available > 0)
                {
                    m_ResponseBuffer.SetLength(0);
                    if (m_DriverSocket.Available > m_ResponseBuffer.Capacity)
                        m_ResponseBuffer.Capacity = m_DriverSocket.Available;

                    m_ResponseBuffer.SetLength(m_DriverSocket.Available);
                    var bufferStart = 0;
                    var additionalData = m_DriverSocket.Receive(m_ResponseBuffer.GetBuffer(), bufferStart, m_DriverSocket.Available, SocketFlags.None);
                    m_ResponseBuffer.SetLength(additionalData);
                    m_Logger.TraceFormat(" Read {0} bytes of additional data", additionalData);
                }
                return response;
            }
            catch (System.IO.IOException ex)
            {
                m_Logger.Error("Timeout/Or Crash - instruction terminated", ex);
                exception = ex;
            }
            catch (OutOfMemoryException ex)
            {
                m_Logger.Error(ex);
                exception = ex;
            }
            catch (SocketException ex)
            {
                m_Logger.Error(ex);
                exception = ex;
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
                exception = ex;
            }
            finally
            {
                // Only a failure while reading leads here, with log set to false, so the run
                // directory is zipped rather than logged. The response may be replaced by a new
                // one that carries a synthetic error.
                if (exception != null)
                    ProcessDriverWorkingDirectoryContents(false, ref response, exception);

                if (binaryReader != null)
                    binaryReader.Close();

                resetTempBuffers();
            }

            // Reached only after a caught exception, because the success path returns inside the
            // try.
            Status = CommunicationsStatusEnum.DriverDied;
            return response;
        }

        /// <summary>
        /// Called once per decoded record, before the next record is read. The callback can change
        /// the status through ref and carry its own state across records in callbackStateData. An
        /// exception it throws is written onto that record and marks the response as errored, but
        /// decoding continues.
        /// </summary>
        public delegate void ResponseRecordReadComplete(long batchId, string ShortTableName, ref object callbackStateData, ref CommunicationsStatusEnum status, ResponseRecord record);

        /// <summary>
        /// Response layout: a count and that many status fields, then a second count and that many
        /// records, each read by readInstructionFromMxApiStream. bytesRead totals everything
        /// consumed. Status becomes Errors when any field or record failed. On an ArgumentException
        /// or OverflowException it becomes DriverDied and the part read so far is returned; other
        /// exceptions propagate.
        /// </summary>
        private Response ReadResponse(long batchId, string ShortTableName, ResponseRecordReadComplete instructionResponseRecordReadCompleteCallback, ref object callbackStateData, BinaryReader binaryReader, ref CommunicationsStatusEnum Status)
        {
            Response mxApiResponse = new Response();
            ulong bytesRead = 0;

            try
            {
                bool hasError = false;

                ulong fieldCount = ResponseField.readMxApiLengthIndicator(binaryReader, ref bytesRead);

                for (ulong index = 1; index <= fieldCount; index++)
                {
                    ResponseField responseField = mxApiResponse.InstructionStatus.Fields.AddNew();
                    responseField.InitFromMXAPIStream(ref binaryReader, ref bytesRead, ref m_ResponseBuffer);

                    try
                    {
                        // Fields are handled in stream order, so whichever of classification and
                        // code comes later decides Status. A code of 0 after a classification sets
                        // Ok, while a classification after it overrides Ok.
                        switch (responseField.Name)
                        {
                            case STR_ATTEMPT_ERROR_CLASSIFICATION:
                                StatusAndClassificationText statusText = new StatusAndClassificationText(int.Parse(responseField.Value));
                                Status = statusText.Status;
                                responseField.Value = statusText.StatusText;
                                mxApiResponse.InstructionStatus.Recoverable = statusText.Recoverable;
                                break;

                            case STR_ATTEMPT_ERROR_CODE:
                                // The error is looked up first and then cleared for the codes
                                // treated as success. For any other code it stays on the response,
                                // and Status keeps what the classification set.
                                ProductError error = m_ProductErrors.Get(int.Parse(responseField.Value));
                                mxApiResponse.ResponseError = error;
                                switch (responseField.Value)
                                {
                                    case STR_ERROR_CODE_0: // no error
                                    case STR_ERROR_CODE_131:
                                    case STR_ERROR_CODE_144:  // memory
                                    case STR_ERROR_CODE_128:
                                        Status = CommunicationsStatusEnum.Ok;
                                        responseField.Value = Translate.GetScreenText("Ok");
                                        mxApiResponse.ResponseError = null;
                                        break;

                                    // Code 111 counts as success only for table ORL; for other
                                    // tables the error stays.
                                    case STR_ERROR_CODE_111:
                                        if (ShortTableName == "ORL") // Order lookup error is ok
                                        {
                                            Status = CommunicationsStatusEnum.Ok;
                                            responseField.Value = Translate.GetScreenText("Ok");
                                            mxApiResponse.ResponseError = null;
                                        }
                                        break;
                                    // For ALLTOT, code 52 stores an alert in the database tagged
                                    // with the batch id. The error and Status are left unchanged.
                                    case STR_ERROR_CODE_52:
                                        if (ShortTableName == "ALLTOT")
                                        {
                                            // Generate system alert             
                                            MXAlert mxAlert = new MXAlert("Totals", MXAlert.AlertTypeEnum.Error, "Clients offline detected", GalleNix.ScheduledTask.Type.CollectTotals, batchId);
                                            m_Logger.Debug("Attempting to send the Alert to the database");
                                            string sqlres = "";
                                            SQLCEDatabaseFunctions.AddAlert(mxAlert, ref sqlres);
                                        }
                                        break;

                                    default:
                                        break;
                                }
                                break;
                        }
                    }
                    catch (Exception ex)
                    {
                        // An unparsable value or a failed lookup is logged, sets hasError and is
                        // written onto the status fields. Decoding continues with the next field.
                        m_Logger.Error(ex);
                        hasError = true;
                        addExceptionInfoToResponse(mxApiResponse.InstructionStatus, ExceptionLocationEnum.InstructionStatus, ex);
                    }
                }

                // Records
                fieldCount = ResponseField.readMxApiLengthIndicator(binaryReader, ref bytesRead);
                for (ulong index = 1; index <= fieldCount; index++)
                {
                    ResponseRecord responseRecord = mxApiResponse.Records.AddNew();
                    // The |= keeps hasError set once any record fails, so from then on Status is
                    // forced to Errors before every callback.
                    hasError |= readInstructionFromMxApiStream(ref binaryReader, responseRecord, ref bytesRead, index);

                    if (hasError == true)
                        Status = CommunicationsStatusEnum.Errors;

                    // pass the batchId so it is available when processing the data                         
                    if (instructionResponseRecordReadCompleteCallback != null)
                    {

                        try
                        {
                            instructionResponseRecordReadCompleteCallback(batchId, ShortTableName, ref callbackStateData, ref Status, responseRecord);
                        }
                        catch (Exception ex)
                        {
                            m_Logger.Error(ex);
                            hasError = true;
                            addExceptionInfoToResponse(responseRecord, ExceptionLocationEnum.ProcessingInstruction, ex);
                        }
                    }
                }

                // Applied after all records, so Errors replaces any status a callback set, and the
                // response is marked unrecoverable.
                if (hasError == true)
                {
                    Status = CommunicationsStatusEnum.Errors;
                    mxApiResponse.InstructionStatus.Recoverable = false;
                    m_Logger.Error("application exception while de-serialising response");
                }
                else
                {
                    m_Logger.TraceFormat("De-serialised response from {0} bytes. Response contains {1} records.", bytesRead, mxApiResponse.Records.Count);
                }

                return mxApiResponse;
            }
            catch (ArgumentException)
            {
                m_Logger.ErrorFormat("Argument Exception after reading {0} bytes. Response contains {1} records.", bytesRead, mxApiResponse.Records.Count);
            }
            catch (OverflowException)
            {
                m_Logger.ErrorFormat("Overflow Exception after reading {0} bytes. Response contains {1} records.", bytesRead, mxApiResponse.Records.Count);
            }

            Status = CommunicationsStatusEnum.DriverDied;
            return mxApiResponse;
        }


        /// <summary>
        /// Reads a count and that many metadata fields, then a payload length indicator. When that
        /// length is non-zero, a payload field count and that many payload fields follow; the
        /// length itself is only tested against zero. Returns true when a metadata field could not
        /// be processed.
        /// </summary>
        private bool readInstructionFromMxApiStream(ref BinaryReader binaryReader, ResponseRecord responseRecord, ref ulong BytesRead, ulong debugRecordNumber)
        {
            bool hasError = false;

            ulong fieldCount = ResponseField.readMxApiLengthIndicator(binaryReader, ref BytesRead);

            for (ulong index = 1; index <= fieldCount; index++)
            {
                ResponseField responsefield = responseRecord.Fields.AddNew();
                responsefield.InitFromMXAPIStream(ref binaryReader, ref BytesRead, ref m_ResponseBuffer);
                try
                {
                    {
                        if (responsefield.Name == STR_RECORD_ERROR_CLASSIFICATION)
                        {
                            StatusAndClassificationText statusText = new StatusAndClassificationText(int.Parse(responsefield.Value));                            
                            responsefield.Value = statusText.StatusText;
                        }
                        else if (responsefield.Name == STR_RECORD_ERROR_CODE)
                        {
                            // A code of 0 adds no fields. Any other code adds short text and
                            // description fields, both empty when the code is not in the MX100
                            // table. int.Parse throws on text that is not a number, and the catch
                            // records it.
                            if (responsefield.Value == STR_ERROR_CODE_0)
                            {
                                responsefield.Value = Translate.GetScreenText("Ok");
                            }
                            else
                            {
                                var product = m_ProductErrors.Errors.Where(err => err.ID == int.Parse(responsefield.Value)).FirstOrDefault();
                                if (product != null)
                                {
                                    responseRecord.Fields.Add(new ResponseField(STR_RECORD_ERROR_SHORT_TEXT, product.Message));
                                    responseRecord.Fields.Add(new ResponseField(STR_RECORD_ERROR_DESCRIPTION, product.Description));
                                }
                                else
                                {
                                    responseRecord.Fields.Add(new ResponseField(STR_RECORD_ERROR_SHORT_TEXT, ""));
                                    responseRecord.Fields.Add(new ResponseField(STR_RECORD_ERROR_DESCRIPTION, ""));
                                }
                            }
                        }
                        else if (responsefield.Name.StartsWith(STR_RECORD_ERROR_SUMMARY)
                            || responsefield.Name.StartsWith(STR_RECORD_WARNING_SUMMARY))
                        {
                            responsefield.ExpandMXAPISubFields();
                            responseRecord.ErrorDetail = responsefield.SubFieldsToString();
                            m_Logger.DebugFormat("error in record number={0} detail={1} toString={2}", debugRecordNumber, responseRecord.ErrorDetail, responseRecord.ToString());
                        }
                    }
                }
                catch (Exception ex)
                {
                    m_Logger.Error(ex);
                    hasError = true;
                    addExceptionInfoToResponse(responseRecord, ExceptionLocationEnum.RecordMetadata, ex);
                }
            }

            // Payload fields are read even when a metadata field failed, which keeps the stream
            // aligned for the next record.
            ulong payloadlength = ResponseField.readMxApiLengthIndicator(binaryReader, ref BytesRead);
            if (payloadlength > 0)
            {
                // For Short Database payloads, each payload table will have it's own fieldcount. For tables with long records, the fieldcount will be at the start of the payload field only
                //Read the fieldcount for this payload
                ulong payloadRecordSetLength = ResponseField.readMxApiLengthIndicator(binaryReader, ref BytesRead);

                for (ulong index = 1; index <= payloadRecordSetLength; index++)
                {
                    ResponseField payloadField = responseRecord.PayloadFields.AddNew();
                    payloadField.InitFromMXAPIStream(ref binaryReader, ref BytesRead, ref m_ResponseBuffer);
                }
            }

            return hasError;
        }

        /// <summary>
        /// Removes every existing error code, exception message, stack trace, description and
        /// classification field. It then adds error code -2, the non-recoverable classification, a
        /// description naming the location, the message and the stack trace, plus the inner stack
        /// trace when one exists. It is also applied to InstructionStatus.
        /// </summary>
        public static void addExceptionInfoToResponse(ResponseRecord responseRecord, ExceptionLocationEnum location, Exception ex)
        {
            removeField(responseRecord, STR_RECORD_ERROR_CODE);
            removeField(responseRecord, STR_EXCEPTION_MESSAGE);
            removeField(responseRecord, STR_EXCEPTION_STACK_TRACE);
            removeField(responseRecord, STR_RECORD_ERROR_DESCRIPTION);
            removeField(responseRecord, STR_RECORD_ERROR_CLASSIFICATION);

            responseRecord.Fields.Add(new ResponseField(STR_RECORD_ERROR_CODE, "-2"));
            responseRecord.Fields.Add(new ResponseField(STR_RECORD_ERROR_CLASSIFICATION, StatusAndClassificationText.m_StatusDriverNonRecoveralError));
            responseRecord.Fields.Add(new ResponseField(STR_EXCEPTION_DESCRIPTION, string.Format(Translate.GetScreenText("An application error has occurred while reading the response. Location = {0}"), location.GetEnumScreenText())));
            responseRecord.Fields.Add(new ResponseField(STR_EXCEPTION_MESSAGE, ex.Message));
            responseRecord.Fields.Add(new ResponseField(STR_EXCEPTION_STACK_TRACE, ex.StackTrace));

            if (ex.InnerException != null)
                responseRecord.Fields.Add(new ResponseField(STR_INNER_EXCEPTION_STACK_TRACE, ex.InnerException.StackTrace));
        }

        /// <summary>
        /// Removes every field with exactly this name, not just the first. After each removal it
        /// leaves the enumeration, since the collection has changed, and scans again until a pass
        /// removes nothing. Returns true if any field was removed. Example: three matching fields
        /// take four passes.
        /// </summary>
        private static bool removeField(ResponseRecord responseRecord, string name)
        {
            bool retVal = false;
            bool removed;
            do
            {
                removed = false;
                foreach (ResponseField responseField in responseRecord.Fields)
                {
                    if (responseField.Name.Equals(name))
                    {
                        responseRecord.Fields.Remove(responseField);
                        retVal = removed = true;
                        break;
                    }
                }
            } while (removed);
            return retVal;
        }

        /// <summary>
        /// Kills the driver if it is still running and logs its exit code. It then either traces
        /// every file in the working directory (log true) or zips them into the response. Any
        /// exception here is logged and swallowed so the caller's error path finishes, and the
        /// response may then stay unchanged.
        /// </summary>
        private void ProcessDriverWorkingDirectoryContents(bool log, ref Response response, Exception e)
        {
            try
            {
                string driverWorkingDirectory = m_DriverExe.StartInfo.WorkingDirectory;

                if (!m_DriverExe.HasExited)
                {
                    m_DriverExe.Kill();
                    // reading StandardError + StandardOutput will prevent exceptions from being thrown.
                    m_DriverExe.StandardError.ReadToEnd();
                    m_DriverExe.StandardOutput.ReadToEnd();

                    m_DriverExe.WaitForExit();
                }

                m_Logger.TraceFormat("The driver exited unexpectedly, ExitCode = {0}. Logging the contents of it's RunDir - {1}", m_DriverExe.ExitCode, driverWorkingDirectory);

                if (Directory.Exists(driverWorkingDirectory))
                {
                    string[] driverWorkingDirectoryFiles = Directory.GetFiles(driverWorkingDirectory);

                    if (log)
                    {
                        m_Logger.Debug("Logging contents of driver working directory " + driverWorkingDirectory);
                        LogWorkingDirectoryContents(driverWorkingDirectoryFiles);
                    }
                    else
                    {
                        m_Logger.Debug("Compressing contents of driver working directory " + driverWorkingDirectory);
                        CompressWorkingDirectoryContentsAndAddToResponse(ref response, driverWorkingDirectoryFiles, e);
                    }
                }
                else
                {
                    m_Logger.Error("Working directory does not exist!");
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error("Exception occurred when processing files in drivers working directory", ex);
            }
        }

        /// <summary>
        /// Writes one trace line per text line. A file that cannot be read is logged, and the
        /// remaining files are still processed.
        /// </summary>
        private static void LogWorkingDirectoryContents(string[] RunDirFiles)
        {
            foreach (var file in RunDirFiles)
            {
                try
                {
                    m_Logger.Trace("Logging file contents - " + file);
                    using (StreamReader sr = new StreamReader(file) )
                    {
                        string tmpLine = "";
                        while ((tmpLine = sr.ReadLine()) != null)
                            m_Logger.Trace(tmpLine);
                    }
                }
                catch (Exception ex)
                {
                    m_Logger.Error("Error logging contents of file " + file);
                    m_Logger.Error(ex);
                }
            }
        }

        /// <summary>
        /// Zips the run-directory files into Logs\MXAPICrash with a timestamp to the second. Each
        /// file is first copied to the temp folder, added at the zip root, and deleted after
        /// saving. It then ensures a response exists, sets a synthetic error only when none is
        /// present, and appends the zip path, exit code and exception details as status fields.
        /// </summary>
        private void CompressWorkingDirectoryContentsAndAddToResponse(ref Response response, string[] RunDirFiles, Exception e)
        {
            string crashZipFileName = Path.Combine(STR_COMMON_APPLICATION_DATA_FOLDER, "Logs", string.Format("MXAPICrash {0:yyyy-MM-dd HH-mm-ss}.zip", DateTime.Now));

            // Create the zip file
            using (Ionic.Zip.ZipFile zip = new Ionic.Zip.ZipFile())
            {
                List<string> tempFileList = new List<string>();

                foreach (var file in RunDirFiles)
                {
                    var tempFile = Path.Combine(Path.GetTempPath(), Path.GetFileName(file));
                    m_Logger.TraceFormat("Creating copy of {0} to {1}", file, tempFile);
                    File.Copy(file, tempFile, true);
                    m_Logger.TraceFormat("Adding {0} to zip file", tempFile);
                    zip.AddFile(tempFile, @".");
                    tempFileList.Add(tempFile);
                }

                zip.Save(crashZipFileName);

                foreach (var file in tempFileList)
                {
                    try
                    {
                        if (File.Exists(file))
                        {
                            File.Delete(file);
                        }
                    }
                    catch (Exception ex)
                    {
                        m_Logger.Error(ex);
                    }
                }
                m_Logger.Debug("Zip file saved to " + crashZipFileName);
            }

            GalleNix.Common.SetFileAccessPermisions(crashZipFileName);
            if (response == null)
            {
                m_Logger.Debug("Response is null, creating new Response object");
                response = new Response();
            }

            if (response.ResponseError == null)
            {
                m_Logger.Debug("ResponseError is null, setting ResponseError");
                // Reads through a NetworkStream fail with an IOException that wraps the
                // SocketException, so the inner exception is checked. Error code 10060 gives -8
                // and every other failure gives -5.
                if (e.InnerException is System.Net.Sockets.SocketException && (e.InnerException as System.Net.Sockets.SocketException).ErrorCode == 10060) //Timed Out
                    response.ResponseError = new ProductError(-8, Translate.GetScreenText("Driver Timed Out"), Translate.GetScreenText("MXAPI has not responded within the specified timeout period."));//Connection attempt failed because connected party did not respond within timeout period.
                else
                    response.ResponseError = new ProductError(-5, Translate.GetScreenText("Driver Crashed"), Translate.GetScreenText("MXAPI crashed when performing this command check the MXBusiness logs for more detail."));
            }

            // Field names pass through Translate, so these keys depend on the screen language.
            response.InstructionStatus.Fields.Add(new ResponseField(Translate.GetScreenText("Driver Crash Log"), crashZipFileName));

            if (m_DriverExe != null)
                response.InstructionStatus.Fields.Add(new ResponseField(Translate.GetScreenText("Driver Exit Code"), m_DriverExe.ExitCode.ToString()));

            if (e != null)
            {
                response.InstructionStatus.Fields.Add(new ResponseField(Translate.GetScreenText("Exception Details"), e.Message));
                response.InstructionStatus.Fields.Add(new ResponseField(Translate.GetScreenText("Exception Stack Trace"), e.StackTrace));
            }
        }

        #endregion Support Routines

        #region Retrieve Error Details

        /// <summary>
        /// Returns what Init loaded, or null before Init has run.
        /// </summary>
        public static ErrorDetails ErrorCodes()
        {
            return m_ErrorDetails;
        }

        /// <summary>
        /// Matches names case-insensitively through ToUpper and returns null when none matches. It
        /// throws when Init has not loaded the details.
        /// </summary>
        public static Product ErrorCodes(string productName)
        {
            return m_ErrorDetails.Products.Cast<Product>().Where(product => (product.Name.ToUpper() == productName.ToUpper())).FirstOrDefault();
        }

        #endregion Retrieve Error Details
    }
}
