// Stand-in: the vendor's Java scale upgrader is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaleupgrader.tasks;

import com.dormeto.scaleupgrader.ConfigBase;
import com.dormeto.scaleupgrader.importexport.InfoXml;
import java.io.File;
import java.io.IOException;
import java.nio.file.Files;
import java.nio.file.StandardCopyOption;
import java.util.ArrayList;
import java.util.Date;
import java.util.List;

/**
 * Upgrades a list of scales with one package: for each scale {networkType, address} the package
 * file is placed in the TFTP write folder under the scale's address, where the scale fetches it.
 */
class UpgradeTask implements ITask {
    private final String[][] machines;
    private final String packageName, taskName;
    private final TaskParameters parameters = new TaskParameters();
    private final List<String> log = new ArrayList<>();
    private volatile TASK_STATE state = TASK_STATE.Initial;
    private volatile int progress;
    private volatile String errorCode, errorInfo;
    private volatile boolean cancelRequested;
    private Date startTime;

    UpgradeTask(String[][] machines, String[] files) {
        this.machines = machines;
        this.packageName = files.length > 0 ? files[0] : null;
        this.taskName = files.length > 1 ? files[1] : "upgrade";
        parameters.put("package", packageName);
        parameters.put("scales", machines.length);
    }

    public String getName() { return taskName; }
    public TASK_STATE getState() { return state; }
    public String getAdditionalInfo() { return String.join("\n", log); }
    public int getProgressDurationEstimate() { return machines.length; }
    public int getProgressPercentComplete() { return progress; }
    public String getOverallErrorCode() { return errorCode; }
    public Date getStartTime() { return startTime; }
    public InfoXml getAdditionalInfoXml() { return new InfoXml("<info>" + getAdditionalInfo() + "</info>"); }
    public InfoXml getErrorInfoXml() { return new InfoXml(errorInfo == null ? "<error/>" : "<error>" + errorInfo + "</error>"); }
    public TaskParameters getParameters() { return parameters; }
    public String getErrorInfo() { return errorInfo; }
    public boolean validate() { return packageName != null && machines.length > 0; }

    String[][] machines() { return machines; }
    synchronized List<String> logLines() { return new ArrayList<>(log); }

    void queued() { state = TASK_STATE.Queued; }

    /** Stops a task that has not finished; a queued task stops at once. */
    synchronized void cancel() {
        cancelRequested = true;
        if (state == TASK_STATE.Initial || state == TASK_STATE.Queued) state = TASK_STATE.Cancelled;
    }

    private synchronized void note(String line) { log.add(line); }

    /** Runs the task; returns when it reached a final state. */
    void run() {
        synchronized (this) {
            if (state.isFinal()) return;
            state = TASK_STATE.Processing;
            startTime = new Date();
        }
        if (!validate()) { fail("INVALID_TASK", "no package or no scales"); return; }
        // Paths come from Windows-minded callers: backslashes are separators.
        File pkg = new File(packageName.replace('\\', '/'));
        if (!pkg.isFile()) { fail("PACKAGE_NOT_FOUND", "package " + packageName + " not found"); return; }
        String target = ConfigBase.getProperty("tftp.write.path");
        int pause = ConfigBase.getPropertyInt("xt.command.exit.code.sleep.time.ms", 0);
        for (int i = 0; i < machines.length; i++) {
            if (cancelRequested) { state = TASK_STATE.Cancelled; note("cancelled"); return; }
            String address = machines[i].length > 1 ? machines[i][1] : machines[i][0];
            try {
                File dir = new File(target == null ? System.getProperty("java.io.tmpdir") : target.replace('\\', '/'), address);
                dir.mkdirs();
                Files.copy(pkg.toPath(), new File(dir, pkg.getName()).toPath(), StandardCopyOption.REPLACE_EXISTING);
                note(address + ": " + pkg.getName() + " placed in " + dir);
                if (pause > 0) Thread.sleep(pause);
            } catch (IOException e) {
                fail("TRANSFER_FAILED", address + ": " + e.getMessage());
                return;
            } catch (InterruptedException e) {
                state = TASK_STATE.Cancelled;
                return;
            }
            progress = (i + 1) * 1000 / machines.length;
        }
        state = TASK_STATE.CompleteOk;
    }

    private void fail(String code, String info) {
        errorCode = code;
        errorInfo = info;
        note(info);
        state = TASK_STATE.CompleteError;
    }
}
