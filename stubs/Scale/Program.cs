// Stand-in: a scale on this machine, of the M family or (chosen by an argument) of the XM Series. It
// answers on 127.0.0.1 only the UDP detection enquiry that Asset_Scanner's Scanner sends for its family:
// - M: ":DORMETOENQ:" to port 23452, answered with the reply line MSeries parses: "Hello from <role>
//   <name> [<family> APP. v<version> ] Scale Port = <port> (<address>)", then 0x1D and "{ASSET_ID}<id>".
// - XM: ":DORMETOXTRAENQ:" to port 23453, answered with the XML that XMSeries parses: a <Response> of
//   <Field name="..."> elements (asset id, active LAN address, role, scale type XM, version and schema number).
// It sends nothing on its own and runs until killed. Arguments (all optional): name, version, asset id, family (M or XM).
using System;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace ScaleStandIn
{
    internal static class Program
    {
        private const int ENQUIRY_PORT = 23452;
        private const int XM_ENQUIRY_PORT = 23453;
        private const int SCALE_PORT = 3001;

        private static int Main(string[] args)
        {
            string name = args.Length > 0 ? args[0] : "STANDIN";
            string version = args.Length > 1 ? args[1] : "5.2.3";
            string assetId = args.Length > 2 ? args[2] : "STANDIN-1";
            bool xm = args.Length > 3 && args[3] == "XM";

            int port = xm ? XM_ENQUIRY_PORT : ENQUIRY_PORT;
            string expected = xm ? ":DORMETOXTRAENQ:" : ":DORMETOENQ:";
            string answer = xm
                ? string.Format("<Response><Field name=\"assetid\">{0}</Field><Field name=\"computername\">{1}</Field>" +
                    "<Field name=\"ipaddress\" active=\"yes\">{2}</Field><Field name=\"dhcp\">No</Field><Field name=\"wirelesspresent\">No</Field>" +
                    "<Field name=\"networkid\">{3}</Field><Field name=\"hostport\">{3}</Field><Field name=\"scaletype\">XM</Field>" +
                    "<Field name=\"scaleversion\">{4}</Field><Field name=\"schema number\">{4}</Field><Field name=\"iscrole\">Server</Field></Response>",
                    assetId, name, IPAddress.Loopback, SCALE_PORT, version)
                : string.Format("Hello from S {0} [M APP. v{1} ] Scale Port = {2} ({3})\x1D{{ASSET_ID}}{4}",
                    name, version, SCALE_PORT, IPAddress.Loopback, assetId);

            using (var udp = new UdpClient(new IPEndPoint(IPAddress.Loopback, port)))
            {
                Console.WriteLine("scale stand-in {0} listening on {1}:{2}", name, IPAddress.Loopback, port);
                byte[] reply = Encoding.ASCII.GetBytes(answer);
                while (true)
                {
                    var sender = new IPEndPoint(IPAddress.Any, 0);
                    byte[] enquiry = udp.Receive(ref sender);
                    if (Encoding.ASCII.GetString(enquiry) == expected)
                        udp.Send(reply, reply.Length, sender);
                }
            }
        }
    }
}
