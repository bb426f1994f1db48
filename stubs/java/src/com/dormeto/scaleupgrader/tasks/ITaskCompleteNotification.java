// Stand-in: the vendor's Java scale upgrader is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaleupgrader.tasks;

public interface ITaskCompleteNotification {
    void taskComplete(TaskHandle handle);
}
