// Stand-in: the vendor's Java scale upgrader is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaleupgrader.tasks;

/** A task's state, error code (null when none) and progress in tenths of a percent (0..1000). */
public class TaskStateAndPercentComplete {
    private ITask.TASK_STATE state = ITask.TASK_STATE.Unknown;
    private String errorCode;
    private int percentComplete;

    public TaskStateAndPercentComplete() { }

    TaskStateAndPercentComplete(ITask task) {
        state = task.getState();
        errorCode = task.getOverallErrorCode();
        percentComplete = task.getProgressPercentComplete();
    }

    public ITask.TASK_STATE getState() { return state; }
    public String getErrorCode() { return errorCode; }
    public int getPercentComplete() { return percentComplete; }
}
