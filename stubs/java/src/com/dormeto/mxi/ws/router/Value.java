// Stand-in: the vendor's scale router value classes are not available; this plain version holds what the C# proxies call.
package com.dormeto.mxi.ws.router;

public abstract class Value implements java.io.Serializable {
    /** The value as text; every value type declares it here so one method ID serves them all. */
    public abstract String getValueString();
}
