/*
 * PingIP sends one synchronous ping with DontFragment set and a 120 ms timeout. On success it
 * appends five translated, newline-separated lines to ReturnBuffer, with no newline after the last
 * one, and returns true. On failure it leaves ReturnBuffer unchanged and returns false.
 */
using System;
using System.Net.NetworkInformation;
using System.Text;
using Localisation;

namespace Asset_Scanner
{
    public class PingIP
    {
        public static bool PingAddress(string Host, ref string ReturnBuffer, string Language)
        {
            var pingSender = new Ping();
            var options = new PingOptions {DontFragment = true};

            byte[] buffer = Encoding.ASCII.GetBytes("aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa");

            // Ping.Send takes a host name or an address string, and an unresolvable host throws
            // PingException to the caller.
            var reply = pingSender.Send(Host, 120, buffer, options);

            if (reply.Status == IPStatus.Success)
            {
                ReturnBuffer += String.Format("{0} {1}{2}",Translate.GetScreenText("Address:"),reply.Address, Environment.NewLine);
                ReturnBuffer += String.Format("{0} {1}{2}",Translate.GetScreenText("Trip time:"), reply.RoundtripTime, Environment.NewLine);
                ReturnBuffer += String.Format("{0} {1}{2}", Translate.GetScreenText("Time to live:"), reply.Options.Ttl, Environment.NewLine);
                ReturnBuffer += String.Format("{0} {1}{2}", Translate.GetScreenText("Don't fragment:"), reply.Options.DontFragment, Environment.NewLine);
                ReturnBuffer += String.Format("{0} {1}", Translate.GetScreenText("Buffer size:"), reply.Buffer.Length);
                return true;
            }
            return false;
        }
    }
}
