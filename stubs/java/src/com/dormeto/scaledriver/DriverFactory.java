// Stand-in: the vendor's Java scale driver is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaledriver;

import java.util.ArrayList;
import java.util.List;

/** Creates drivers; only the XS scale is stood in for, and it lives in this process (no network traffic). */
public class DriverFactory {
    private static final List<IScaleDriver> drivers = new ArrayList<>();

    public static synchronized IScaleDriver createDriver(String host, String port, MachineType machine, DriverType type) {
        if (machine != MachineType.XS)
            throw new IllegalArgumentException("No driver for machine type " + machine);
        IScaleDriver driver = new XsScale(host, port, type);
        drivers.add(driver);
        return driver;
    }

    /** Closes every driver created so far. */
    public static synchronized void shutdown() {
        for (IScaleDriver d : drivers) d.close();
        drivers.clear();
    }
}
