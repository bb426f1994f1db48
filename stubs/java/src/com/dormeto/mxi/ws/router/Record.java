// Stand-in: the vendor's scale router value classes are not available; this plain version holds what the C# proxies call.
package com.dormeto.mxi.ws.router;

public abstract class Record implements IRecord, java.io.Serializable {
    private Metadata metadata = new Metadata();
    private Payload payload = new Payload();

    public Metadata getMetadata() { return metadata; }
    public Payload getPayload() { return payload; }
    public void setMetadata(Metadata metadata) { this.metadata = metadata; }
    public void setPayload(Payload payload) { this.payload = payload; }
}
