// Stand-in: the vendor's Java scale upgrader is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaleupgrader.tasks;

/** Passes a task's completion to native code (registered by the C# side with RegisterNatives). */
public class NativeTaskCompleteNotification implements ITaskCompleteNotification {
    private final TaskHandle requested;
    private volatile TaskHandle notified;

    public NativeTaskCompleteNotification(TaskHandle requested) { this.requested = requested; }

    static native void onTaskComplete(TaskHandle handle);

    public void taskComplete(TaskHandle handle) {
        notified = handle;
        onTaskComplete(handle);
    }

    public boolean isComplete() { return notified != null; }

    public TaskHandle requestedHandle() { return requested; }

    public TaskHandle notifiedHandle() { return notified; }
}
