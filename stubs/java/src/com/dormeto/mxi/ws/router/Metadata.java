// Stand-in: the vendor's scale router value classes are not available; this plain version holds what the C# proxies call.
package com.dormeto.mxi.ws.router;

/** The routing fields of a record or batch: TABLE_ID, ACTION_ID, ERROR_CODE, ... */
public class Metadata extends ValueMap {
}
