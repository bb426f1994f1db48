/*
 * Carries one pinged address string and its PingReply; NetworkScanner creates one per address and
 * raises it for each responder.
 */
using System;
using System.Net.NetworkInformation;

namespace Asset_Scanner
{
    public class NetScanCompletedEventArgs : EventArgs
    {
        public NetScanCompletedEventArgs()
        {
        }

        public NetScanCompletedEventArgs(string Address)
        {
            this.Address = Address;
        }

        public string Address { get; set; }
        public PingReply Reply { get; set; }
    }
}
