// Stand-in: a scale of the M family on this machine. It answers the UDP detection enquiry that
// 006_AssetScanner's Scanner sends (":DORMETOENQ:" to port 23452) on 127.0.0.1 only, with the
// reply line the scanner parses: "Hello from <role> <name> [<family> APP. v<version> ] Scale Port
// = <port> (<address>)", then 0x1D and "{ASSET_ID}<id>". It sends nothing on its own and runs
// until killed. Arguments (all optional): name, version, asset id.
using System;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace ScaleStandIn
{
    internal static class Program
    {
        private const int ENQUIRY_PORT = 23452;
        private const int SCALE_PORT = 3001;

        private static int Main(string[] args)
        {
            string name = args.Length > 0 ? args[0] : "STANDIN";
            string version = args.Length > 1 ? args[1] : "5.2.3";
            string assetId = args.Length > 2 ? args[2] : "STANDIN-1";

            using (var udp = new UdpClient(new IPEndPoint(IPAddress.Loopback, ENQUIRY_PORT)))
            {
                Console.WriteLine("scale stand-in {0} listening on {1}:{2}", name, IPAddress.Loopback, ENQUIRY_PORT);
                byte[] reply = Encoding.ASCII.GetBytes(string.Format("Hello from S {0} [M APP. v{1} ] Scale Port = {2} ({3})\x1D{{ASSET_ID}}{4}",
                    name, version, SCALE_PORT, IPAddress.Loopback, assetId));
                while (true)
                {
                    var sender = new IPEndPoint(IPAddress.Any, 0);
                    byte[] enquiry = udp.Receive(ref sender);
                    if (Encoding.ASCII.GetString(enquiry) == ":DORMETOENQ:")
                        udp.Send(reply, reply.Length, sender);
                }
            }
        }
    }
}
