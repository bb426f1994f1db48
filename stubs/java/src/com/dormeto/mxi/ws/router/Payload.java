// Stand-in: the vendor's scale router value classes are not available; this plain version holds what the C# proxies call.
package com.dormeto.mxi.ws.router;

import java.util.Map;

public class Payload extends ValueMap {
    public Payload() { }

    public Payload(int capacity) { super(capacity); }

    public Payload(Map<String, Value> values) { super(values); }
}
