/*
 * Traces the network path to a host by sending pings whose time-to-live starts at one and grows by
 * one per attempt, so each router that drops a packet reports its own address. Progress goes out
 * as text lines through a static event, whose second argument is true only for the closing line.
 * Traceroute runs synchronously on the caller's thread, while StopTracing sets a shared static
 * flag that the loop reads between hops.
 */
using System;
using System.Diagnostics;
using System.Net.NetworkInformation;
using Localisation;
using log4net;

namespace Asset_Scanner
{
    public class TraceRoute
    {

        public delegate void TraceResultAvailableEventHandler( string Result, bool Final );

        /// <summary>
        /// Static, so every subscriber receives the lines of every trace from any caller; each
        /// raise below checks for null because nothing may be subscribed.
        /// </summary>
        private static TraceResultAvailableEventHandler TraceResultAvailableEvent;

        public static event TraceResultAvailableEventHandler TraceResultAvailable
        {
            add
            {
                TraceResultAvailableEvent += value;
            }

            remove
            {
                TraceResultAvailableEvent -= value;
            }
        }

        /// <summary>
        /// Read only after a hop that did not reach the target, so a stop takes effect once the
        /// current ping returns, which can take up to the two-second timeout.
        /// </summary>
        public static bool m_StopTracing;

        public static void StopTracing()
        {
            m_StopTracing = true;
        }

        public static void Traceroute( string ipAddressOrHostName )
        {
            // Cleared first so a stop requested during an earlier trace does not end this one at
            // once.
            m_StopTracing = false;

            try
            {
                using ( Ping pingSender = new Ping() )
                {
                    PingOptions pingOptions = new PingOptions( 1, true );
                    Stopwatch timer = new Stopwatch();
                    // With 10 hops and a 2000 ms timeout each, a trace through silent hops can
                    // block for about 20 seconds.
                    const int maximumHops = 10;
                    const int timeout = 2000;
                    byte[] buffer = new byte[32];

                    pingOptions.DontFragment = true;
                    // Set TTL to 1, so we can use each Echo-Request to gather
                    // each required address on the route
                    pingOptions.Ttl = 1;

                    if ( TraceResultAvailableEvent != null )
                    {
                        TraceResultAvailableEvent( string.Format(
                                                       Translate.GetScreenText(
                                                           "Tracing route to {0} over a maximum of {1} hops:" ),
                                                       ipAddressOrHostName, maximumHops ), false );
                    }

                    // Loop until either the target responds (success) or we
                    // reach the maximum number of hops
                    if ( TraceResultAvailableEvent != null )
                    {
                        TraceResultAvailableEvent( "", false );
                    }

                    if ( TraceResultAvailableEvent != null )
                    {
                        TraceResultAvailableEvent( Translate.GetScreenText( "Hops" ) + "\t" +
                                                   Translate.GetScreenText( "Time" ) + "\t" +
                                                   Translate.GetScreenText( "Address" ),
                                                   false );
                    }

                    for ( int maximumTtl = 1; maximumTtl <= maximumHops; maximumTtl++ )
                    {
                        // Reset and restarted each hop so the reported time covers only this one
                        // Send call.
                        timer.Reset();
                        timer.Start();
                        PingReply pingReply = pingSender.Send( ipAddressOrHostName, timeout, buffer, pingOptions );
                        timer.Stop();

                        if ( TraceResultAvailableEvent != null )
                        {
                            // Each row holds the current TTL, the elapsed time and the replying
                            // address; a third hop answering in 12 ms reads 3, a tab, 12 ms, a
                            // tab, then that router's address.
                            TraceResultAvailableEvent( string.Format( "{0}\t{1} ms\t{2}", pingOptions.Ttl,
                                                                      timer.ElapsedMilliseconds, pingReply.Address ),
                                                       false );
                        }

                        // Success means the target itself answered, which ends the trace; any
                        // other status, such as an expired TTL from a router on the way, moves on
                        // to the next hop.
                        if ( pingReply.Status == IPStatus.Success )
                        {
                            if ( TraceResultAvailableEvent != null )
                            {
                                TraceResultAvailableEvent( "", false );
                            }
                            break;
                        }
                        else
                        {
                            // Prepare for another round.
                            pingOptions.Ttl++;
                        }

                        if ( m_StopTracing )
                        {
                            break;
                        }
                    }
                }
            }
            catch ( Exception e )
            {
                // Exceptions, for example from a host name that cannot be resolved, are reported
                // as a plain line rather than rethrown.
                if ( TraceResultAvailableEvent != null )
                {
                    TraceResultAvailableEvent( e.Message, false );
                }
            }
            finally
            {
                // Runs on success, failure and stop alike, so subscribers get exactly one line
                // flagged as final per call.
                if ( TraceResultAvailableEvent != null )
                {
                    TraceResultAvailableEvent( Translate.GetScreenText( "Trace complete." ), true );
                }
            }
        }
    }
}
