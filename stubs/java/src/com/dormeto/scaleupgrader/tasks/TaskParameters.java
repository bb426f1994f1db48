// Stand-in: the vendor's Java scale upgrader is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaleupgrader.tasks;

import java.util.HashMap;

public class TaskParameters extends HashMap<String, Object> {
    public TaskParameters() { }

    public TaskParameters(TaskParameters other) { super(other); }

    public Integer get(String name, Integer fallback) {
        Object v = get(name);
        return v instanceof Integer ? (Integer) v : fallback;
    }

    public String get(String name, String fallback) {
        Object v = get(name);
        return v instanceof String ? (String) v : fallback;
    }
}
