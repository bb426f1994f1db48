// Stand-in: the vendor's scale router value classes are not available; this plain version holds what the C# proxies call.
package com.dormeto.mxi.ws.router;

public class ValueBinary extends ValueSimpleTypeBase {
    private final byte[] value;

    public ValueBinary(byte[] value) { this.value = value.clone(); }

    public byte[] getBytes() { return value.clone(); }

    public byte[] getValue() { return value.clone(); }

    /** Two hex digits per byte. */
    @Override public String getValueString() {
        StringBuilder sb = new StringBuilder();
        for (byte b : value) sb.append(String.format("%02X", b & 0xFF));
        return sb.toString();
    }

    @Override public boolean equals(Object o) {
        return o instanceof ValueBinary && java.util.Arrays.equals(value, ((ValueBinary) o).value);
    }

    @Override public int hashCode() { return java.util.Arrays.hashCode(value); }
}
