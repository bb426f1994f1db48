// Stand-in: the vendor's Java scale upgrader is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaleupgrader.tasks;

import java.util.concurrent.atomic.AtomicLong;

/** Names one task; the text form is unique and stable (callers key on it). */
public class TaskHandle {
    private static final AtomicLong next = new AtomicLong();
    private long id;

    public TaskHandle() { generate(); }

    public void generate() { id = next.incrementAndGet(); }

    @Override public boolean equals(Object o) { return o instanceof TaskHandle && ((TaskHandle) o).id == id; }

    @Override public int hashCode() { return Long.hashCode(id); }

    @Override public String toString() { return "Task-" + id; }
}
