// Stand-in: the vendor's Java scale driver is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaledriver;

public enum DriverType {
    unknown, Data, ServicePort;

    /** Like valueOf, but unknown for a name that is not a driver type. */
    public static DriverType valueOfNoThrow(String name) {
        try { return valueOf(name); } catch (RuntimeException e) { return unknown; }
    }
}
