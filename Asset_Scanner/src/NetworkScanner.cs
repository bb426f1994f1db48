/*
 * NetworkScanner runs a ping sweep across an IPv4 range on a foreground worker thread. Start
 * clears earlier results, creates a 200-slot semaphore and launches PingWorker_DoWork. The worker
 * walks each octet between the start and end bytes and starts one DoPing thread per address, gated
 * by the semaphore. Each DoPing sends an echo with a one-second timeout, adds successful replies
 * to the shared list under a lock, and frees its slot. Once every ping thread has been joined,
 * DetectScaleFromPing is raised for each responder and NetScanComplete is raised last, both with a
 * null sender and on the worker thread. The semaphore and the results list are shared per scan, so
 * a second Start should wait for NetScanComplete.
 */
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.NetworkInformation;
using System.Text;
using System.Threading;
using log4net;
using GalleNix;

namespace Asset_Scanner
{
    public class NetworkScanner : IDisposable
    {
        #region Constants

        /// <summary>
        /// The largest number of ping threads that may run at once.
        /// </summary>
        private const int THREAD_COUNT = 200;
        /// <summary>
        /// With 200 slots, a silent 0–255 last-octet sweep takes about two timeout rounds, roughly
        /// two seconds.
        /// </summary>
        private const int INT_PING_TIMEOUT_MS = 1000;

        #endregion

        #region Attributes

        private Semaphore m_PingBlock;
        private readonly ILog m_Logger = LogManager.GetLogger(typeof (NetworkScanner));

        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Frees one semaphore slot if a scan exists; it does not stop the worker or any ping
        /// thread.
        /// </summary>
        protected void Dispose(bool isDisposing)
        {
            if (isDisposing)
            {
                if (m_PingBlock != null)
                {
                    m_PingBlock.Release();
                }
            }
        }

        /// <summary>
        /// Ping threads write to this list under lock, and the worker reads it only after all of
        /// them have been joined.
        /// </summary>
        private readonly List<NetScanCompletedEventArgs> m_DetectedDevices = new List<NetScanCompletedEventArgs>();

        #endregion

        #region Properties

        public event EventHandler<NetScanCompletedEventArgs> DetectScaleFromPing;
        public event EventHandler<EventArgs> NetScanComplete;

        #endregion

        #region Public Methods

        public NetworkScanner()
        {
            m_Logger.Debug("Intialised NetworkScanner");
        }

        public void Start(PingRange PR)
        {
            m_Logger.Debug("Starting network scanning");
            m_DetectedDevices.Clear();
            //Limit the number of threads running at any one time.
            m_PingBlock = new Semaphore(0, THREAD_COUNT);
            m_PingBlock.Release(THREAD_COUNT);

            // Threads are foreground by default, so the process stays alive until the sweep
            // finishes.
            var PingWorker = new Thread(PingWorker_DoWork);
            PingWorker.Start(PR);
        }

        #endregion

        #region Private Methods
        private void PingWorker_DoWork(object o)
        {
            try
            {
                var PR = (PingRange) o;
                var iByteStartRange = PR.StartRange.GetAddressBytes();
                // GetAddressBytes returns the four IPv4 octets in network order, most significant
                // first.
                var iByteEndRange = PR.EndRange.GetAddressBytes();

                var threadslist = new LinkedList<Thread>();
                // For i1= x.0.0.0 to x.255.255.255
                try
                {
                    for (int i1 = iByteStartRange[0]; i1 <= iByteEndRange[0]; i1++)
                    {
                        for (int i2 = iByteStartRange[1]; i2 <= iByteEndRange[1]; i2++)
                        {
                            for (int i3 = iByteStartRange[2]; i3 <= iByteEndRange[2]; i3++)
                            {
                                for (int i4 = iByteStartRange[3]; i4 <= iByteEndRange[3]; i4++)
                                {
                                    //spawn a thread and ping
                                    var t = new Thread(DoPing);
                                    //Wait unitl there is a slot available for another Thread to execute
                                    m_PingBlock.WaitOne();
                                    // WaitOne blocks until a running ping frees a slot, so no more
                                    // than 200 DoPing threads run at once.
                                    t.Start(new IPAddress(new[] {(byte) i1, (byte) i2, (byte) i3, (byte) i4}));
                                    threadslist.AddLast(t);
                                }
                            }
                        }
                    }
                }
                catch (Exception ex)
                {
                    // A failure partway through the loop is logged; threads already started are
                    // still joined and their results reported.
                    m_Logger.Error(ex);
                }
                m_Logger.DebugFormat("Started a total of {0} ping threads", threadslist.Count);
                //Wait until the threads have finished
                foreach (var t in threadslist)
                {
                    // Joining every thread ensures m_DetectedDevices is complete before it is read
                    // without a lock.
                    t.Join();
                }

                m_Logger.DebugFormat("Found {0} devices to detect", m_DetectedDevices.Count);

                foreach (var netcompleted in m_DetectedDevices)
                {
                    try
                    {
                        // Each handler call is wrapped separately, so a throwing listener does not
                        // stop the remaining devices from being reported.
                        DetectScaleFromPing?.Invoke(null, netcompleted);
                    }
                    catch (Exception ex)
                    {
                        m_Logger.Error(ex);
                    }
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
            }
            finally
            {
                // Runs in finally, so NetScanComplete fires even after an error. Once m_PingBlock
                // is null, Dispose does nothing.
                m_PingBlock.Close();
                m_PingBlock = null;
                NetScanComplete?.Invoke(null, new EventArgs());            
            }
        }

        private void DoPing(object o)
        {
            try
            {
                var ping = new Ping();
                var address = (IPAddress) o;
                // A 32-byte ASCII payload.
                byte[] buffer =
                    Encoding.ASCII.GetBytes("aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa");
                var netcompleted = new NetScanCompletedEventArgs(address.ToString());
                m_Logger.Trace("Pinging " + netcompleted.Address);
                // Send blocks for up to the timeout. Statuses other than Success, such as
                // TimedOut, are only traced.
                netcompleted.Reply = ping.Send(address, INT_PING_TIMEOUT_MS, buffer);
                //Check to see there was a reply
                if (netcompleted.Reply != null)
                {
                    //Check to see if the request did not timeout

                    if (netcompleted.Reply.Status == IPStatus.Success)
                    {
                        //If so, its a device that responded.  Add it to the list of detected devices
                        lock (m_DetectedDevices)
                        {
                            m_DetectedDevices.Add(netcompleted);
                        }
                        m_Logger.TraceFormat("Found a device at address {0}. Added to the list of detected devices to scan",
                            netcompleted.Address);
                    }
                    else
                    {
                        m_Logger.TraceFormat(
                            "Ping Reply status for address {0} was not Success. Result was {1}",netcompleted.Address,
                            Enum.GetName(typeof (IPStatus), netcompleted.Reply.Status));
                    }
                }
                else
                {
                    m_Logger.ErrorFormat("Reply was null for address {0}!",netcompleted.Address);
                }
            }
            catch (Exception ex)
            {
                m_Logger.Error(ex);
            }
            finally
            {
                // Releasing in finally returns the slot even when Send throws, for example with
                // PingException, so the worker cannot stall.
                m_PingBlock.Release(1);
            }
        }

        #endregion
    }
}
