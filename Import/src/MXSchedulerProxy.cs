/*
 * Wraps a WCF client channel to the MXScheduler service on local port 8731 and forwards each
 * interface call, turning timeouts, unreachable endpoints and service faults into ProxyException.
 * SendChanges adds a retry loop: the service reports success, failure or busy through a nullable
 * bool, and the proxy keeps retrying while busy until a fixed deadline. The channel is created
 * once in the constructor and shared by every call.
 */
using System;
using System.ServiceModel;
using GalleNix;
using System.Threading;

namespace Import
{
    class MXSchedulerProxy : IMXSchedulerIPC
    {
        private IMXSchedulerIPC channel;
        /// <summary>
        /// Total time SendChanges keeps retrying while the scheduler reports busy.
        /// </summary>
        private static int TIMEOUT_WAITING_FOR_SCHEDULER_IS_BUSY = 600;    // In seconds


        public MXSchedulerProxy(string longName)
        {
            var serviceURI = String.Format("http://localhost:8731/MXScheduler/{0}", longName);
            var tcpBinding = new BasicHttpBinding();
            // Eight-hour send and receive limits, as for the business proxy.
            tcpBinding.SendTimeout = new TimeSpan(8, 0, 0);
            tcpBinding.ReceiveTimeout = new TimeSpan(8, 0, 0);
            var ep = new EndpointAddress(serviceURI);
            channel = ChannelFactory<IMXSchedulerIPC>.CreateChannel(tcpBinding, ep);
        }

        public void AcceptChangesAndSave()
        {
            try
            {
                channel.AcceptChangesAndSave();
            }
            catch (TimeoutException)
            {
                throw new ProxyException("Timedout communicating with MXScheduler");
            }
            catch (EndpointNotFoundException)
            {
                throw new ProxyException("Could not communicate with MXScheduler");
            }
            catch (FaultException fe)
            {
                throw new ProxyException(string.Format("A problem occured communicating with MXScheduler : {0}", fe.Message));
            }
        }

        /// <summary>
        /// Forwards the busy query as is; its result type comes from the service contract.
        /// </summary>
        public IsBusy IsBusy()
        {
            try
            {
                return channel.IsBusy();
            }
            catch (TimeoutException)
            {
                throw new ProxyException("Timedout communicating with MXScheduler");
            }
            catch (EndpointNotFoundException)
            {
                throw new ProxyException("Could not communicate with MXScheduler");
            }
            catch (FaultException fe)
            {
                throw new ProxyException(string.Format("A problem occured communicating with MXScheduler : {0}", fe.Message));
            }
        }

        /// <summary>
        /// Returns true or throws; it never returns false or null despite the nullable signature.
        /// With the 600-second deadline and 10-second pauses this makes roughly 60 attempts, fewer
        /// when the calls themselves take time.
        /// </summary>
        public bool? SendChanges()
        {
            try
            {
                // The deadline is measured from the first attempt on the local clock and checked
                // only between calls, so one slow call can overrun it.
                var finishTime = DateTime.Now.Add(new TimeSpan(0, 0, TIMEOUT_WAITING_FOR_SCHEDULER_IS_BUSY));
                while (DateTime.Now < finishTime)
                {
                    var success = channel.SendChanges();
                    if (success == true)
                    {
                        System.Console.Out.WriteLine("Changes sent to scales");
                        return true;
                    }
                    else if (!success.HasValue)
                    {
                        // A null result means busy: wait ten seconds and retry.
                        System.Console.Out.WriteLine("MXScheduler is busy");
                        Thread.Sleep(10000);
                    }
                    else if (success == false)
                    {
                        // Thrown inside the try, but ProxyException is not one of the caught
                        // types, so it reaches the caller unchanged.
                        throw new ProxyException("Send changes failed");
                    }
                }
                // Reached only when the deadline passes while the scheduler stays busy.
                throw new ProxyException("Timedout communicating with MXScheduler");
            }
            catch (TimeoutException)
            {
                throw new ProxyException("Timedout communicating with MXScheduler");
            }
            catch (EndpointNotFoundException)
            {
                throw new ProxyException("Could not communicate with MXScheduler");
            }
            catch (FaultException fe)
            {
                throw new ProxyException(string.Format("A problem occured communicating with MXScheduler : {0}", fe.Message));
            }
        }

        public void StartTask(int taskId)
        {
            try
            {
                // The task id is passed through unchanged.
                channel.StartTask(taskId);

            }
            catch (TimeoutException)
            {
                throw new ProxyException("Timedout communicating with MXScheduler");
            }
            catch (EndpointNotFoundException)
            {
                throw new ProxyException("Could not communicate with MXScheduler");
            }
            catch (FaultException fe)
            {
                throw new ProxyException(string.Format("A problem occured communicating with MXScheduler : {0}", fe.Message));
            }
        }
    }
}
