// Stand-in: the vendor's scale router value classes are not available; this plain version holds what the C# proxies call.
package com.dormeto.mxi.ws.router;

/** A request to a scale: TABLE_ID and ACTION_ID in the metadata, the fields in the payload. */
public class Instruction extends Record {
    public Instruction() { }

    public Instruction(Instruction other) {
        getMetadata().putAll(other.getMetadata());
        getPayload().putAll(other.getPayload());
    }
}
