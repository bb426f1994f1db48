/*
 * Exposes the static Java TaskManager to C#, which starts, tracks, logs and cancels tasks
 * identified by TaskHandle objects. The static constructor binds every Java method by name and
 * signature once. Each public wrapper then makes a static JNI call with a null target and wraps
 * any returned reference in a fresh C# object. StartUpgradeWithCompleteNotification first converts
 * C# string arrays into Java String arrays and, after the Java call returns, registers a native
 * notifier with the new handle. dumpInfoTreeToConsole is pure C# and prints a DOM tree, such as
 * the one returned by getTaskInfo.
 */
namespace com.dormeto.scaleupgrader {
    public class TaskManager : java.lang.Object {
        private static readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// This value is set in C# by the static constructor and is not read from the Java class.
        /// </summary>
        public static readonly int SCALE_TASK_MANAGER_WAITING_TASK_SERVICE_INTERVAL_SECONDS;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JMethod main_mid0;
        private static readonly Caffeine.Jni.JMethod shutdown_mid1;
        private static readonly Caffeine.Jni.JMethod init_mid2;
        private static readonly Caffeine.Jni.JMethod startTask_mid4;
        private static readonly Caffeine.Jni.JMethod generateSchema_mid5;
        private static readonly Caffeine.Jni.JMethod addTaskCompleteNotification_mid7;
        private static readonly Caffeine.Jni.JMethod getTaskState_mid8;
        private static readonly Caffeine.Jni.JMethod removeTask_mid9;
        private static readonly Caffeine.Jni.JMethod logTask_mid10;
        private static readonly Caffeine.Jni.JMethod getTaskInfo_mid11;
        private static readonly Caffeine.Jni.JMethod StartUpgrade_mid12;
        private static readonly Caffeine.Jni.JMethod _StartUpgradeWithCompleteNotification;
        private static readonly Caffeine.Jni.JMethod cancelTask_mid13;
        private static readonly Caffeine.Jni.JMethod isTaskComplete_mid14;
        private static readonly Caffeine.Jni.JMethod consolePrintln_mid15;
        private static readonly Caffeine.Jni.JMethod getTaskStateAndPercentComplete_mid16;
        private static readonly Caffeine.Jni.JMethod _getTaskErrorSummary;
        private static readonly Caffeine.Jni.JMethod _Debug_LogAllQueues;
        private static readonly Caffeine.Jni.JMethod _start;
        
        /// <summary>
        /// All method IDs are resolved here once. The JNI signatures must match the Java
        /// declarations exactly, because lookup is by name plus signature.
        /// </summary>
        static TaskManager() {
            SCALE_TASK_MANAGER_WAITING_TASK_SERVICE_INTERVAL_SECONDS = 5;
            clazz = Caffeine.Jni.JClass.ForName("com/dormeto/scaleupgrader/tasks/TaskManager");
            ctor0 = clazz.GetConstructor("()V");
            main_mid0 = clazz.GetStaticMethod("main", "([Ljava/lang/String;)V");
            shutdown_mid1 = clazz.GetStaticMethod("shutdown", "()V");
            init_mid2 = clazz.GetStaticMethod("init", "()V");
            startTask_mid4 = clazz.GetStaticMethod("startTask", "(Lcom/dormeto/scaleupgrader/tasks/ITask;)Lcom/dormeto/scaleupgrader/tasks/TaskHandle;");
            generateSchema_mid5 = clazz.GetStaticMethod("generateSchema", "()Ljava/lang/Boolean;");
            addTaskCompleteNotification_mid7 = clazz.GetStaticMethod("addTaskCompleteNotification", "(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;Lcom/dormeto/scaleupgrader/tasks/ITaskCompleteNotification;)V");
            getTaskState_mid8 = clazz.GetStaticMethod("getTaskState", "(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;)Lcom/dormeto/scaleupgrader/tasks/ITask$TASK_STATE;");
            removeTask_mid9 = clazz.GetStaticMethod("removeTask", "(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;)V");
            logTask_mid10 = clazz.GetStaticMethod("logTask", "(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;Z)Ljava/io/File;");
            getTaskInfo_mid11 = clazz.GetStaticMethod("getTaskInfo", "(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;)Lorg/w3c/dom/Document;");
            StartUpgrade_mid12 = clazz.GetStaticMethod("StartUpgrade", "([[Ljava/lang/String;[Ljava/lang/String;)Lcom/dormeto/scaleupgrader/tasks/TaskHandle;");
            _StartUpgradeWithCompleteNotification = clazz.GetStaticMethod("StartUpgradeWithCompleteNotification", "([[Ljava/lang/String;[Ljava/lang/String;Lcom/dormeto/scaleupgrader/tasks/ITaskCompleteNotification;)Lcom/dormeto/scaleupgrader/tasks/TaskHandle;");
            cancelTask_mid13 = clazz.GetStaticMethod("cancelTask", "(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;)Lcom/dormeto/scaleupgrader/tasks/ITask$TASK_STATE;");
            isTaskComplete_mid14 = clazz.GetStaticMethod("isTaskComplete", "(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;)Z");
            consolePrintln_mid15 = clazz.GetStaticMethod("consolePrintln", "(Ljava/lang/String;)V");
            getTaskStateAndPercentComplete_mid16 = clazz.GetStaticMethod("getTaskStateAndPercentComplete", "(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;)Lcom/dormeto/scaleupgrader/tasks/TaskStateAndPercentComplete;");
            _getTaskErrorSummary = clazz.GetStaticMethod("getTaskErrorSummary", "(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;)Ljava/lang/String;");
            _Debug_LogAllQueues = clazz.GetStaticMethod("Debug_LogAllQueues", "()V");
            _start = clazz.GetStaticMethod("start", "()V");
        }
        /// <summary>
        /// Creates a Java TaskManager instance, although every method shown here is static on the
        /// Java side.
        /// </summary>
        public TaskManager() : base(ctor0, new object[0]) {
        }
        protected TaskManager(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public TaskManager(Caffeine.Jni.JObject other) : base(other) {
        }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// The string array is wrapped in a single String[] typed array and handed over as the one
        /// call argument, rather than each element becoming a separate argument.
        /// </summary>
        public static void main(java.lang.String[] arg0) {
            main_mid0.CallVoid((Caffeine.Jni.JObject)null, new object[] { new Caffeine.Jni.JObjectArray(arg0, java.lang.String.JClass) });
        }
        /// <summary>
        /// This C# method is named Start, but it binds to the Java static method named "start".
        /// </summary>
        public static void Start() {
            _start.CallVoid((Caffeine.Jni.JObject)null, new object[0]);
        }
        public static void Shutdown() {
            shutdown_mid1.CallVoid((Caffeine.Jni.JObject)null, new object[0]);
        }
        public static void Init() {
            init_mid2.CallVoid((Caffeine.Jni.JObject)null, new object[0]);
        }
        /// <summary>
        /// Passes the task to Java and wraps the returned Java handle. That handle is the key for
        /// every other per-task call in this class.
        /// </summary>
        public static TaskHandle startTask(ITask arg0) {
            Caffeine.Jni.JMethod method = startTask_mid4;
            TaskHandle result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new TaskHandle(method.CallObject((Caffeine.Jni.JObject)null, args));
            return result;
        }
        /// <summary>
        /// Returns a boxed java.lang.Boolean wrapper, not a C# bool, as the Java signature
        /// declares.
        /// </summary>
        public static java.lang.Boolean generateSchema() {
            java.lang.Boolean result = new java.lang.Boolean(generateSchema_mid5.CallObject((Caffeine.Jni.JObject)null, new object[0]));
            return result;
        }
        /// <summary>
        /// Both references are passed to Java as they are. Any attachment between the notifier and
        /// the task happens on the Java side.
        /// </summary>
        public static void addTaskCompleteNotification(TaskHandle arg0, ITaskCompleteNotification arg1) {
            Caffeine.Jni.JMethod method = addTaskCompleteNotification_mid7;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            method.CallVoid((Caffeine.Jni.JObject)null, args);
        }
        /// <summary>
        /// The Java nested enum ITask$TASK_STATE maps to the C# nested type ITask.TASK_STATE.
        /// </summary>
        public static ITask.TASK_STATE getTaskState(TaskHandle arg0) {
            Caffeine.Jni.JMethod method = getTaskState_mid8;
            ITask.TASK_STATE result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new ITask.TASK_STATE(method.CallObject((Caffeine.Jni.JObject)null, args));
            return result;
        }
        public static void removeTask(TaskHandle arg0) {
            Caffeine.Jni.JMethod method = removeTask_mid9;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)null, args);
        }
        /// <summary>
        /// The C# bool is passed as a Java boolean, matching the "Z" in the signature, and the Java
        /// File that comes back is wrapped.
        /// </summary>
        public static java.io.File logTask(TaskHandle arg0, bool arg1) {
            Caffeine.Jni.JMethod method = logTask_mid10;
            java.io.File result;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            result = new java.io.File(method.CallObject((Caffeine.Jni.JObject)null, args));
            return result;
        }
        /// <summary>
        /// org.w3c.dom.Document is a Java interface, so the reference is wrapped in the concrete
        /// DocumentJNIImpl wrapper.
        /// </summary>
        public static org.w3c.dom.Document getTaskInfo(TaskHandle arg0) {
            Caffeine.Jni.JMethod method = getTaskInfo_mid11;
            org.w3c.dom.DocumentJNIImpl result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new org.w3c.dom.DocumentJNIImpl(method.CallObject((Caffeine.Jni.JObject)null, args));
            return result;
        }
        public static java.lang.String getTaskErrorSummary(TaskHandle arg0) {
            Caffeine.Jni.JMethod method = _getTaskErrorSummary;
            java.lang.String result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new java.lang.String(method.CallObject((Caffeine.Jni.JObject)null, args));
            return result;
        }
        public static void Debug_LogAllQueues() {
            _Debug_LogAllQueues.CallVoid((Caffeine.Jni.JObject)null, new object[0]);
        }
        /// <summary>
        /// Forwards with a null notifier. This overload takes C# string arrays and so is chosen
        /// over the private overload that takes java.lang.String arrays.
        /// </summary>
        public static TaskHandle StartUpgrade(string[][] machineTypeAndAddresses, string[] fileNames) {
            return StartUpgradeWithCompleteNotification(machineTypeAndAddresses, fileNames, null);
        }
        /// <summary>
        /// Each row of machineTypeAndAddresses becomes a Java String[], and all rows together
        /// become one String[][]. A null row or cell throws ArgumentNullException that names its
        /// position. For example, rows {{"T","X"}, null} fail with index = 1, and {{"T", null}}
        /// fails with index = 0,1. A null outer array or null fileNames throws
        /// NullReferenceException at .Length. File names are converted to a Java String[] without
        /// any null check. The notifier must be a JObject or null, or the cast before the call
        /// throws InvalidCastException.
        /// </summary>
        public static TaskHandle StartUpgradeWithCompleteNotification(string[][] machineTypeAndAddresses, string[] fileNames, ITaskCompleteNotification notifier) {
            Caffeine.Jni.JClass stringClass = java.lang.String.JClass;
            Caffeine.Jni.JObject[] machineRows = new Caffeine.Jni.JObject[machineTypeAndAddresses.Length];
            for (int row = 0; row < machineTypeAndAddresses.Length; row++) {
                string[] entry = machineTypeAndAddresses[row];
                if (entry == null) {
                    throw new System.ArgumentNullException("Programming error: sparcely populated string array index = " + row);
                }
                java.lang.String[] javaEntry = new java.lang.String[entry.Length];
                for (int column = 0; column < entry.Length; column++) {
                    if (entry[column] == null) {
                        throw new System.ArgumentNullException("Programming error: sparcely populated string array index = " + row + "," + column);
                    }
                    // Each C# string is turned into a new Java string wrapper through the explicit
                    // conversion to java.lang.String.
                    javaEntry[column] = new java.lang.String((java.lang.String)entry[column]);
                }
                machineRows[row] = new Caffeine.Jni.JObjectArray(javaEntry, stringClass);
            }
            // The element class of the outer array must be String[], so that Java receives
            // String[][] as its signature requires.
            Caffeine.Jni.JClass stringArrayClass = Caffeine.Jni.JClass.ForName("[Ljava/lang/String;");
            Caffeine.Jni.JObjectArray javaMachines = new Caffeine.Jni.JObjectArray(machineRows, stringArrayClass);
            java.lang.String[] javaFileNames = new java.lang.String[fileNames.Length];
            for (int index = 0; index < fileNames.Length; index++) {
                javaFileNames[index] = new java.lang.String((java.lang.String)fileNames[index]);
            }
            Caffeine.Jni.JObjectArray javaFiles = new Caffeine.Jni.JObjectArray(javaFileNames, stringClass);
            // The arguments are held in a JObject[] and then passed as object[], relying on C#
            // array covariance.
            Caffeine.Jni.JObject[] callArgs = new Caffeine.Jni.JObject[3];
            callArgs[0] = javaMachines;
            callArgs[1] = javaFiles;
            // A null notifier is passed to Java as a null reference.
            callArgs[2] = (Caffeine.Jni.JObject)notifier;
            TaskHandle handle = new TaskHandle(_StartUpgradeWithCompleteNotification.CallObject((Caffeine.Jni.JObject)null, (object[])callArgs));
            // Only a NativeTaskCompleteNotification is told about the handle, and only after the
            // Java method has returned it. The cast to object makes this a plain reference check.
            if (notifier is NativeTaskCompleteNotification && (object)handle != null) {
                ((NativeTaskCompleteNotification)notifier).registerTaskCompleteNotification(handle);
            }
            return handle;
        }
        /// <summary>
        /// Passes both arrays to Java unchanged, without the per-element conversion and null checks
        /// that the public overload does.
        /// </summary>
        private static TaskHandle StartUpgrade(java.lang.String[][] arg0, java.lang.String[] arg1) {
            Caffeine.Jni.JMethod method = StartUpgrade_mid12;
            TaskHandle result;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            result = new TaskHandle(method.CallObject((Caffeine.Jni.JObject)null, args));
            return result;
        }
        /// <summary>
        /// Returns the task state that the Java cancelTask reports for this handle.
        /// </summary>
        public static ITask.TASK_STATE cancelTask(TaskHandle arg0) {
            Caffeine.Jni.JMethod method = cancelTask_mid13;
            ITask.TASK_STATE result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new ITask.TASK_STATE(method.CallObject((Caffeine.Jni.JObject)null, args));
            return result;
        }
        /// <summary>
        /// Returns the Java boolean directly as a C# bool, with no wrapper object.
        /// </summary>
        public static bool isTaskComplete(TaskHandle arg0) {
            Caffeine.Jni.JMethod method = isTaskComplete_mid14;
            bool result;
            object[] args = new object[1];
            args[0] = arg0;
            result = method.CallBoolean((Caffeine.Jni.JObject)null, args);
            return result;
        }
        /// <summary>
        /// Sends the string to the Java consolePrintln method rather than printing it in C#.
        /// </summary>
        public static void consolePrintln(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = consolePrintln_mid15;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)null, args);
        }
        /// <summary>
        /// Wraps the single Java object that carries both the task state and the completion
        /// percentage.
        /// </summary>
        public static TaskStateAndPercentComplete getTaskStateAndPercentComplete(TaskHandle arg0) {
            Caffeine.Jni.JMethod method = getTaskStateAndPercentComplete_mid16;
            TaskStateAndPercentComplete result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new TaskStateAndPercentComplete(method.CallObject((Caffeine.Jni.JObject)null, args));
            return result;
        }
        /// <summary>
        /// Prints the tree depth first, parent before children, and indents each level by two more
        /// spaces. A text node prints its content, while any other node prints its name, followed
        /// by its attributes as name="value" in brackets. For example, an element task with id="7"
        /// and a text child "done" prints task [ id="7" ] and then, indented by two spaces, done. A
        /// null node prints nothing. The caller keeps ownership of the node passed in, and this
        /// method disposes only the wrappers it obtains itself.
        /// </summary>
        public static void dumpInfoTreeToConsole(string prefix, org.w3c.dom.Node node) {
            if (node == null) {
                return;
            }
            short nodeType = node.getNodeType();
            string line = prefix;
            string attributes = "";
            if (org.w3c.dom.NodeJNIImpl.TEXT_NODE == nodeType) {
                line += (string)node.getTextContent();
            } else {
                line += (string)node.getNodeName();
            }
            if (node.hasAttributes()) {
                attributes = " [ ";
                org.w3c.dom.NamedNodeMap attributeMap = node.getAttributes();
                for (int index = 0; index < attributeMap.getLength(); index++) {
                    org.w3c.dom.Node attribute = attributeMap.item(index);
                    attributes += (string)attribute.getNodeName() + "=\"" + (string)attribute.getNodeValue() + "\" ";
                    // Each attribute wrapper is disposed as soon as it has been printed, so
                    // wrappers are not held until the whole tree is done.
                    Caffeine.Jni.JObject.Dispose(attribute as System.IDisposable);
                }
                attributes += "]";
                Caffeine.Jni.JObject.Dispose(attributeMap as System.IDisposable);
            }
            System.Console.WriteLine(line + attributes);
            if (node.hasChildNodes()) {
                org.w3c.dom.NodeList children = node.getChildNodes();
                for (int index = 0; index < children.getLength(); index++) {
                    org.w3c.dom.Node child = children.item(index);
                    dumpInfoTreeToConsole(prefix + "  ", child);
                    // A child is disposed only after its whole subtree has printed, because the
                    // recursive call still uses it until then.
                    Caffeine.Jni.JObject.Dispose(child as System.IDisposable);
                }
                Caffeine.Jni.JObject.Dispose(children as System.IDisposable);
            }
        }
    }
}
