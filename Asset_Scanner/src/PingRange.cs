/*
 * PingRange holds the inclusive start and end addresses for NetworkScanner. The long constructor
 * relies on IPAddress(long), which treats each value as a network-byte-order address.
 */
using System.Net;

namespace Asset_Scanner
{
    public class PingRange
    {
        public PingRange(IPAddress StartRange, IPAddress EndRange)
        {
            this.StartRange = StartRange;
            this.EndRange = EndRange;
        }

        public PingRange(long StartRange, long EndRange)
        {
            this.StartRange = new IPAddress(StartRange);
            this.EndRange = new IPAddress(EndRange);
        }

        public IPAddress StartRange { get; set; }
        public IPAddress EndRange { get; set; }
    }
}
