/*
 * Wraps a WCF client channel to the MXBusiness service on the local machine and forwards each
 * interface call to it. Both calls turn the three expected transport failures (timeout,
 * unreachable endpoint, service fault) into ProxyException with a readable message. Other
 * exceptions pass through unchanged.
 */
using System;
using System.ServiceModel;
using GalleNix;

namespace Import
{
    /// <summary>
    /// Raised by both service proxies for every translated communication failure.
    /// </summary>
    class ProxyException : Exception
    {
        public ProxyException(string message)
            : base(message)
        {
        }
    }
    class MXBusinessProxy : IMXBusinessIPC
    {
        private IMXBusinessIPC channel;

        public MXBusinessProxy(string longName)
        {
            // The long name is appended to the path under port 8732, so it selects the endpoint
            // addressed.
            var serviceURI = String.Format("http://localhost:8732/MXBusiness/{0}", longName);
            var tcpBinding = new BasicHttpBinding();
            // Send and receive limits are eight hours each, so a call can block that long before
            // TimeoutException appears.
            tcpBinding.SendTimeout = new TimeSpan(8, 0, 0);
            tcpBinding.ReceiveTimeout = new TimeSpan(8, 0, 0);
            var ep = new EndpointAddress(serviceURI);
            // The channel is created once and reused for every call through this instance.
            channel = ChannelFactory<IMXBusinessIPC>.CreateChannel(tcpBinding, ep);
        }

        public void AcceptChangesAndSave()
        {
            try
            {
                channel.AcceptChangesAndSave();
            }
            catch (TimeoutException)
            {
                throw new ProxyException("Timedout communicating with MXBusiness");
            }
            catch (EndpointNotFoundException)
            {
                throw new ProxyException("Could not communicate with MXBusiness");
            }
            catch (FaultException fe)
            {
                // FaultException<T> derives from FaultException, so typed faults are caught here
                // too and reduced to their message.
                throw new ProxyException(string.Format("A problem occured communicating with MXBusiness : {0}", fe.Message));
            }
        }

        public void ImportChangeDataAndSave()
        {
            try
            {
                channel.ImportChangeDataAndSave();
            }
            catch (TimeoutException)
            {
                throw new ProxyException("Timedout communicating with MXBusiness");
            }
            catch (EndpointNotFoundException)
            {
                throw new ProxyException("Could not communicate with MXBusiness");
            }
            catch (FaultException fe)
            {
                throw new ProxyException(string.Format("A problem occured communicating with MXBusiness : {0}", fe.Message));
            }
        }
    }
}
