// Stand-in: the vendor's Java scale upgrader is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaleupgrader.importexport;

/** Additional or error information of a task, as XML text. */
public class InfoXml {
    private final String xml;

    public InfoXml(String xml) { this.xml = xml; }

    @Override public String toString() { return xml; }
}
