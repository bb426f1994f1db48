// Stand-in: the vendor's scale router value classes are not available; this plain version holds what the C# proxies call.
package com.dormeto.mxi.ws.router;

public interface IRecord {
    Metadata getMetadata();
    Payload getPayload();
    void setMetadata(Metadata metadata);
    void setPayload(Payload payload);
}
