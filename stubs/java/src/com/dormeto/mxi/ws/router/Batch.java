// Stand-in: the vendor's scale router value classes are not available; this plain version holds what the C# proxies call.
package com.dormeto.mxi.ws.router;

import java.util.ArrayList;
import java.util.List;

public abstract class Batch implements java.io.Serializable {
    private final Metadata metadata = new Metadata();
    protected final List<Record> records = new ArrayList<>();

    public Metadata getMetadata() { return metadata; }

    public Record[] getRecords() { return records.toArray(new Record[0]); }
}
