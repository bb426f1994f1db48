/*
 * Hands out Driver instances, each bound to a distinct port in a configured range, and tracks
 * which ports are in use. GetDriver scans under a shared lock for a released or untried port,
 * starts a Driver there and marks the port taken. When no driver can be had, it resets an event,
 * so WaitGetDriver polls until ReleasePortNumber sets it again. Ports return to the pool either at
 * once or after a one-shot timer delay, and Initialise sets the range and clears the tracking
 * state.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Threading;
using Database;
using Driver_Adapter;
using Driver_Adapter.Exceptions;
using log4net;

namespace JobManager
{
    /// <summary>
    /// This class provides a queue of Drivers from which Job Managers 
    /// can request a new one.
    /// </summary>
    internal class DriverFactory
    {
        private static readonly ILog m_Logger = LogManager.GetLogger (typeof (DriverFactory));

        /// <summary>
        /// Maps each port to an in-use flag; entries stay after release with the flag false, so
        /// released ports are found and reused before the cursor moves on.
        /// </summary>
        private static readonly Dictionary<int, bool> portsInUse = new Dictionary<int, bool> ();
        /// <summary>
        /// Guards portsInUse and the scan cursor across GetDriver and ReleasePortNumber.
        /// </summary>
        private static readonly Object LOCK = new Object ();
        /// <summary>
        /// Scan cursor: the port GetDriver tries first when no released port is found.
        /// </summary>
        private static int nextAvailablePortNumber = 0;
        private static int portNumberStart = 40000;
        private static int portNumberEnd = 40100;
        /// <summary>
        /// Starts signaled so the first WaitGetDriver call goes straight to GetDriver; it is reset
        /// when no driver could be had and set again on any release.
        /// </summary>
        private static ManualResetEvent waitingForDriver = new ManualResetEvent (true);

        public static void Initialise (int PortNumberStart, int PortNumberEnd)
        {
            portNumberStart = PortNumberStart;
            portNumberEnd = PortNumberEnd;
            // Restarts the cursor at the range start and drops ports tracked from an earlier
            // range.
            nextAvailablePortNumber = portNumberStart;
            portsInUse.Clear ();
            m_Logger.DebugFormat ("Driver connection port range is {0}-{1}",
                portNumberStart, portNumberEnd);
        }

        /// <summary>
        /// Return a driver or NULL if the worker is requested to stop
        /// waiting for a driver.
        /// Waits every 5 secs to re-acquire the driver lock.
        /// </summary>
        public static Driver WaitGetDriver (BackgroundWorker worker, DoWorkEventArgs workerEventArgs)
        {
            // The loop ends only with a driver or with Cancel set; a null from GetDriver without
            // cancelling sends it back to waiting on the now-reset event, and exceptions from
            // GetDriver propagate.
            Driver driver = null;
            do
            {
                // True when the event is signaled; false after 5000 ms with no release, which is
                // when cancellation is checked.
                if (waitingForDriver.WaitOne (5000))
                {
                    driver = GetDriver (worker, workerEventArgs);
                }
                else
                {
                    if (worker.CancellationPending)
                        workerEventArgs.Cancel = true;
                    else
                        m_Logger.Debug ("waiting for driver to become available...");
                }
            }
            while (driver == null && workerEventArgs.Cancel == false);
            return driver;
        }

        public static Driver GetDriver (BackgroundWorker worker, DoWorkEventArgs workerEventArgs)
        {
            // This statement must be the first. 
            // Under heavy load conditions if it is not the first statement then something (sql) throws an exception
            // when the lock has been entered which results in the lock never being released.
            try
            {
                Monitor.Enter (LOCK);

                Driver driver = null;
                // Takes the first released port met while enumerating and moves the cursor back to
                // it, so the loop below retries it before untried ports.
                foreach (var kvp in portsInUse)
                {
                    if (kvp.Value == false)
                    {
                        nextAvailablePortNumber = kvp.Key;
                        break;
                    }
                }

                // The range end is inclusive, so 40000-40100 gives 101 ports; if the cursor is
                // already past the end the loop does not run and null is returned.
                for (int portNumber = nextAvailablePortNumber; portNumber <= portNumberEnd; ++portNumber)
                {
                    // Checked before each attempt and outside the try, so a cancelled request does
                    // not advance the cursor.
                    if (worker.CancellationPending)
                    {
                        workerEventArgs.Cancel = true;
                        driver = null;
                        break;
                    }
                    try
                    {
                        if (portsInUse.ContainsKey (portNumber) && portsInUse[portNumber])
                            continue;

                        m_Logger.Debug ("Starting driver on port " + portNumber);

                        // use an existing driver if the db setting is true
                        driver = new Driver (portNumber, MXSettings.Comms_ConnectToExistingDriver);

                        if (portsInUse.ContainsKey (portNumber))
                            portsInUse[portNumber] = true;
                        else
                            portsInUse.Add (portNumber, true);

                        m_Logger.Debug ("Driver started successfully on port " + portNumber);

                        break;
                    }
                    catch (FailedToStartDriverException fsdEx)
                    {
                        m_Logger.Error (fsdEx.Message);
                        // A start failure moves on to the next port and is rethrown only when it
                        // happens on the last port of the range.
                        if (portNumber == portNumberEnd)
                            throw;
                    }
                    catch (FailedToFindDriverException ftfdEx)
                    {
                        m_Logger.Error (ftfdEx);
                        driver = null;
                        // A failure to find the driver is not retried on other ports.
                        throw;
                    }
                    finally
                    {
                        // Runs on success, skip and failure alike, so after a driver starts on
                        // 40000 the next call begins at 40001.
                        nextAvailablePortNumber++;
                    }
                }
                
                // Resetting here makes WaitGetDriver block until a port is released; a cancelled
                // request leaves the event as it was.
                if (driver == null && workerEventArgs.Cancel == false)
                    waitingForDriver.Reset ();
                
                return driver;
            }
            finally
            {
                Monitor.Exit (LOCK);
            }
        }

        /// <summary>
        /// Called at the end of a Job to release its port
        /// so it can be used by another Job Manager.
        /// </summary>
        public static void ReleasePortNumber (int portNumber)
        {
            try
            {
                Monitor.Enter (LOCK);
                // Unknown ports are ignored, but the event is still set, waking waiters to retry.
                if (portsInUse.ContainsKey (portNumber))
                {
                    portsInUse[portNumber] = false;
                    m_Logger.Debug ("Released port number " + portNumber);
                }
                waitingForDriver.Set ();
            }
            catch (Exception ex)
            {
                // Errors are logged and not passed to the caller.
                m_Logger.Error (ex);
            }
            finally
            {
                Monitor.Exit (LOCK);
            }
        }

        /// <summary>
        /// Pending delayed releases keyed by port; holding each timer here keeps it referenced
        /// until its callback runs.
        /// </summary>
        private static IDictionary<Int32, Timer> g_releaseTimers = new Dictionary<int, Timer> ();

        public static void ReleasePortNumberWithDelay (int portNumber)
        {
            m_Logger.Debug ("Queueing release of port number " + portNumber);
            lock (g_releaseTimers)
            {
                // Fires once, since the period is Timeout.Infinite, after the startup-delay
                // setting in milliseconds, with the port as state.
                var portReleaseTimer = new Timer (new TimerCallback (DoReleasePortNumber),
                    portNumber, MXSettings.Comms_DriverStartupDelay, Timeout.Infinite);
                // Add throws if a delayed release for the same port is still pending.
                g_releaseTimers.Add (portNumber, portReleaseTimer);
            }
        }

        private static void DoReleasePortNumber (object portNo)
        {
            // Timer state arrives as object and is unboxed back to the port number.
            var portNumber = (int)portNo;
            lock (g_releaseTimers)
                g_releaseTimers.Remove (portNumber);
            // Called outside the timer lock, freeing the port through the same locked path as an
            // immediate release.
            DriverFactory.ReleasePortNumber (portNumber);
        }
    }
}
