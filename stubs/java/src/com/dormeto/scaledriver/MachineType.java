// Stand-in: the vendor's Java scale driver is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaledriver;

public enum MachineType {
    unknown, XM, XT, XS, M2, M;

    /** Like valueOf, but unknown for a name that is not a machine type. */
    public static MachineType valueOfNoThrow(String name) {
        try { return valueOf(name); } catch (RuntimeException e) { return unknown; }
    }
}
