// Stand-in: the vendor's scale router value classes are not available; this plain version holds what the C# proxies call.
package com.dormeto.mxi.ws.router;

/** A scale's reply: status in the metadata (ERROR_CODE "0" when it succeeded), one record per row. */
public class ResponseBatch extends Batch {
    public void addRecord(Record record) { records.add(record); }
}
