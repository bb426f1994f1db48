// Stand-in: the vendor's scale router value classes are not available; this plain version holds what the C# proxies call.
package com.dormeto.mxi.ws.router;

import java.util.LinkedHashMap;
import java.util.Map;

/** Field name to value, in insertion order. */
public class ValueMap extends LinkedHashMap<String, Value> {
    public ValueMap() { }

    public ValueMap(int capacity) { super(capacity); }

    public ValueMap(Map<String, Value> values) { super(values); }

    /** Stores text as a simple value. */
    public void set(String name, String value) { put(name, new ValueAnySimpleType(value)); }

    /** The field as text, or null when absent. */
    public String getString(String name) {
        Value v = get(name);
        return v == null ? null : v.getValueString();
    }
}
