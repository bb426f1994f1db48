// Stand-in: the vendor's Java scale upgrader is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaleupgrader.tasks;

import com.dormeto.scaleupgrader.ConfigBase;
import java.io.File;
import java.io.IOException;
import java.nio.file.Files;
import java.util.ArrayList;
import java.util.List;
import java.util.Map;
import java.util.concurrent.ConcurrentHashMap;
import java.util.concurrent.ExecutorService;
import java.util.concurrent.LinkedBlockingQueue;
import java.util.concurrent.ThreadPoolExecutor;
import java.util.concurrent.TimeUnit;
import javax.xml.parsers.DocumentBuilderFactory;
import javax.xml.parsers.ParserConfigurationException;
import org.w3c.dom.Document;
import org.w3c.dom.Element;

/** Queues upgrade tasks, runs them on a pool of _threads_ workers and reports their state. */
public class TaskManager {
    private static final Map<TaskHandle, UpgradeTask> tasks = new ConcurrentHashMap<>();
    private static final Map<TaskHandle, List<ITaskCompleteNotification>> notifications = new ConcurrentHashMap<>();
    private static ExecutorService workers;

    public static void init() { tasks.clear(); notifications.clear(); }

    /**
     * A worker ends once it has been idle for a moment: the completion notification enters the host's
     * runtime on it, and Mono's exit waits for every such thread to end (it never ended in a fixed pool).
     */
    public static synchronized void start() {
        if (workers == null) {
            int n = ConfigBase.getPropertyInt("_threads_", 5);
            ThreadPoolExecutor pool = new ThreadPoolExecutor(n, n, 100, TimeUnit.MILLISECONDS, new LinkedBlockingQueue<>(), r -> {
                Thread t = new Thread(r, "upgrade-worker");
                t.setDaemon(true);
                return t;
            });
            pool.allowCoreThreadTimeOut(true);
            workers = pool;
        }
    }

    public static synchronized void shutdown() {
        if (workers != null) workers.shutdownNow();
        workers = null;
    }

    public static TaskHandle StartUpgrade(String[][] machines, String[] files) {
        return startTask(new UpgradeTask(machines, files));
    }

    public static TaskHandle StartUpgradeWithCompleteNotification(String[][] machines, String[] files, ITaskCompleteNotification n) {
        TaskHandle handle = new TaskHandle();
        UpgradeTask task = new UpgradeTask(machines, files);
        tasks.put(handle, task);
        addTaskCompleteNotification(handle, n);
        submit(handle, task);
        return handle;
    }

    public static TaskHandle startTask(ITask task) {
        if (!(task instanceof UpgradeTask)) throw new IllegalArgumentException("Unsupported task " + task.getName());
        TaskHandle handle = new TaskHandle();
        tasks.put(handle, (UpgradeTask) task);
        submit(handle, (UpgradeTask) task);
        return handle;
    }

    private static synchronized void submit(TaskHandle handle, UpgradeTask task) {
        if (workers == null) throw new IllegalStateException("TaskManager not started");
        task.queued();
        workers.execute(() -> { task.run(); completed(handle); });
    }

    private static void completed(TaskHandle handle) {
        List<ITaskCompleteNotification> list = notifications.remove(handle);
        if (list != null) for (ITaskCompleteNotification n : list) n.taskComplete(handle);
    }

    /** Calls n when the task finishes (at once if it already has). */
    public static void addTaskCompleteNotification(TaskHandle handle, ITaskCompleteNotification n) {
        UpgradeTask task = task(handle);
        synchronized (task) {
            if (!task.getState().isFinal()) { notifications.computeIfAbsent(handle, h -> new ArrayList<>()).add(n); return; }
        }
        n.taskComplete(handle);
    }

    private static UpgradeTask task(TaskHandle handle) {
        UpgradeTask task = tasks.get(handle);
        if (task == null) throw new IllegalArgumentException("Unknown task " + handle);
        return task;
    }

    public static ITask.TASK_STATE getTaskState(TaskHandle handle) { return task(handle).getState(); }

    public static boolean isTaskComplete(TaskHandle handle) { return task(handle).getState().isFinal(); }

    public static TaskStateAndPercentComplete getTaskStateAndPercentComplete(TaskHandle handle) {
        return new TaskStateAndPercentComplete(task(handle));
    }

    public static ITask.TASK_STATE cancelTask(TaskHandle handle) {
        UpgradeTask task = task(handle);
        task.cancel();
        if (task.getState() == ITask.TASK_STATE.Cancelled) completed(handle);
        return task.getState();
    }

    /** The task's error text, or null when it has none. */
    public static String getTaskErrorSummary(TaskHandle handle) { return task(handle).getErrorInfo(); }

    public static void removeTask(TaskHandle handle) { tasks.remove(handle); notifications.remove(handle); }

    public static Document getTaskInfo(TaskHandle handle) throws ParserConfigurationException {
        UpgradeTask task = task(handle);
        Document doc = DocumentBuilderFactory.newInstance().newDocumentBuilder().newDocument();
        Element root = doc.createElement("task");
        root.setAttribute("name", task.getName());
        root.setAttribute("state", task.getState().name());
        root.setAttribute("percent", Integer.toString(task.getProgressPercentComplete()));
        for (String[] m : task.machines()) {
            Element e = doc.createElement("machine");
            e.setAttribute("type", m[0]);
            if (m.length > 1) e.setAttribute("address", m[1]);
            root.appendChild(e);
        }
        doc.appendChild(root);
        return doc;
    }

    /** Writes the task's log to log.files.path (appending or replacing) and returns the file. */
    public static File logTask(TaskHandle handle, boolean append) throws IOException {
        String dir = ConfigBase.getProperty("log.files.path");
        File file = new File(dir == null ? System.getProperty("java.io.tmpdir") : dir, handle + ".log");
        List<String> lines = task(handle).logLines();
        if (append && file.exists()) { lines.addAll(0, Files.readAllLines(file.toPath())); }
        Files.write(file.toPath(), lines);
        return file;
    }

    public static void consolePrintln(String text) { System.out.println(text); }

    public static void Debug_LogAllQueues() {
        tasks.forEach((h, t) -> System.out.println(h + " " + t.getName() + " " + t.getState() + " " + t.getProgressPercentComplete()));
    }
}
