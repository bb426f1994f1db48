// Stand-in: the vendor's scale router value classes are not available; this plain version holds what the C# proxies call.
package com.dormeto.mxi.ws.router;

/** One row of a scale's reply. */
public class Response extends Record {
}
