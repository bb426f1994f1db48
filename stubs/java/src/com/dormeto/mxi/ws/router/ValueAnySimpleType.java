// Stand-in: the vendor's scale router value classes are not available; this plain version holds what the C# proxies call.
package com.dormeto.mxi.ws.router;

public class ValueAnySimpleType extends ValueSimpleTypeBase {
    private final String value;

    public ValueAnySimpleType(String value) { this.value = value; }

    public String getValue() { return value; }

    @Override public String getValueString() { return value; }

    @Override public boolean equals(Object o) {
        return o instanceof ValueAnySimpleType && java.util.Objects.equals(value, ((ValueAnySimpleType) o).value);
    }

    @Override public int hashCode() { return java.util.Objects.hashCode(value); }
}
