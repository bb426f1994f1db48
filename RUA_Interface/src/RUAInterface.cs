/*
 * Wraps a Java upgrade task manager, reached through a JNI bridge, behind a static .NET API. Init
 * starts the Java VM from folders beside this assembly, writes configuration options and starts
 * TaskManager. Later calls unwrap TaskHandleWrapper objects into Java handles, call TaskManager,
 * and turn the results into .NET strings, enums or snapshot objects. Any JNIException is turned by
 * repackageJNIException into an ApplicationException that carries the Java class name, message and
 * stack trace. Two static flags record how far Init got, and ShutDown reads one of them.
 */
using System;
using System.Linq;
using System.Text;
using System.Runtime.InteropServices;

using log4net;
using System.Reflection;
using System.IO;

using com.dormeto.scaleupgrader;

namespace RUA_Interface {
	public class RUAInterface {
		private readonly static ILog m_Logger = LogManager.GetLogger(typeof(RUAInterface));

		/// <summary>
		/// Keys passed to ConfigBase.setProperty by Init; each value is written as a string.
		/// </summary>
		private const string STR_Xtcommandexitcodesleeptimems = "xt.command.exit.code.sleep.time.ms";
		private const string STR_Xmcommandexitcodesleeptimems = "xm.command.exit.code.sleep.time.ms";
		private const string STR_LogFilesPath = "log.files.path";
		private const string STR_DrifacePath = "driface.files.path";
		private const string STR__scales_ = "_scales_";
		private const string STR__threads_ = "_threads_";
		private const string STR__slowthreads_ = "_slowthreads_";
		private const string STR_TftpReadPath = "tftp.read.path";
		private const string STR_TftpWritePath = "tftp.write.path";

		/// <summary>
		/// Set only after TaskManager.Start returns, so an Init that failed part way can be called
		/// again.
		/// </summary>
		private static bool m_IsInitialised = false;
		/// <summary>
		/// Set once TaskManager.Init has run; it guards against a second Init and tells ShutDown
		/// whether there is anything to shut down.
		/// </summary>
		private static bool m_TaskManagerInitialised = false;

		[DllImport("kernel32.dll", CharSet = CharSet.Auto)]
		private static extern void SetDllDirectory(String lpPathName);

		/// <summary>
		/// Logs each option before storing it, so the debug log shows every value Init supplied.
		/// </summary>
		private static void setConfigOption(string name, string value)
		{
			m_Logger.DebugFormat("  Setting configuration option {0} = {1}", name, value);
			ConfigBase.setProperty(name, value);
		}

		/// <summary>
		/// Timeouts are stored as the two exit-code sleep-time options in milliseconds. A null
		/// tftpPath leaves both TFTP options unset. Once a call succeeds, later calls do nothing,
		/// even with different arguments.
		/// </summary>
		public static void Init(int XTTimeOut, int XMTimeOut, string tftpPath)
		{
			try
			{
				if (!m_IsInitialised)
				{
					m_Logger.Debug("Configuring Java Config");
					// Every Java path is built from the folder holding this assembly, so the Java
					// runtime, jars and drivers must sit beside it.
					String executionFolder = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);

					String jvmDllName = executionFolder +"\\Java\\bin\\client\\jvm.dll";
					// The classpath holds the folder itself, every jar in it, ScaleUpgrader.jar
					// and every jar under lib; PathSeparator is ';' on Windows, the same as the
					// literal separators.
					String classPath = executionFolder + "/.;" + executionFolder + "/*;" + executionFolder + "/ScaleUpgrader.jar" + System.IO.Path.PathSeparator + executionFolder + "/lib/*";
					String libPath = executionFolder + "\\Java\\bin";

					// Need to add the Java/bin directory to the DLL Load Path
					//
					// See http://stackoverflow.com/questions/15263931/cannot-load-native-library-java-dll-not-found-in-java-library-path
					// See http://www.codeproject.com/Articles/520159/Loading-Native-DLLs-for-the-NET-Framework
					//
					if (Environment.OSVersion.Platform == PlatformID.Win32NT) SetDllDirectory(libPath);


					m_Logger.Debug("  JVM = " + jvmDllName);
					m_Logger.Debug("  CP = " + classPath);
					// The native library path gets Java\bin plus Java\bin\client, where jvm.dll
					// lives.
					m_Logger.Debug("  LP = " + libPath + System.IO.Path.PathSeparator + executionFolder + "\\Java\\bin\\client");


					String[] jvmOptions = new String[] { };

		            // No extra JVM options are passed; the configuration must be set before
		            // anything touches a Java class, because the first class lookup creates the
		            // VM.
		            Caffeine.Jni.JNIConfiguration jniConfig = new Caffeine.Jni.JNIConfiguration(classPath, libPath + System.IO.Path.PathSeparator + executionFolder + "\\Java\\bin\\client", jvmDllName, jvmOptions);
					Caffeine.Jni.JavaVM.setJNIConfigOptions(jniConfig);

					// Dummy class load to lazy-load the java virtual machine.
		            Caffeine.Jni.JClass dummyClass = Caffeine.Jni.JClass.ForName("java/lang/String");


		            // A first round trip into the VM, which fails here with a JNIException if the
		            // VM could not start.
		            String test = (String)java.lang.System.getProperty("java.class.path");

		            // Dummy call to check the class loads...
		            Caffeine.Jni.JClass logger = Caffeine.Jni.JClass.ForName("org/apache/log4j/Logger");
		            // Looking up these classes makes a missing or unreadable jar fail during Init
		            // rather than at the first task call.
		            Caffeine.Jni.JClass taskMgr = Caffeine.Jni.JClass.ForName("com/dormeto/scaleupgrader/tasks/TaskManager");


					m_Logger.Debug("Initialising ScaleTaskManager");
					if (!m_TaskManagerInitialised)
					{
						TaskManager.Init();
						m_TaskManagerInitialised = true;
					}
		            // TaskManager.Init runs once. m_IsInitialised is set only after Start succeeds,
		            // so if anything later in this block throws, calling Init again retries the
		            // options and Start.

		            setConfigOption(STR_Xtcommandexitcodesleeptimems, XTTimeOut.ToString());
		            setConfigOption(STR_Xmcommandexitcodesleeptimems, XMTimeOut.ToString());

		            setConfigOption(STR__scales_, "10"); // number of simultansous TCP/IP connections to the scale server at once
		            setConfigOption(STR__threads_, "5"); // when running tasks in parallel, how many tasks at a time?
		            setConfigOption(STR__slowthreads_, "10"); // when running commands, how many commands at a time?
		            // Backslashes become forward slashes, so the temp folder reaches Java as, for
		            // example, C:/Temp/.
		            setConfigOption(STR_LogFilesPath, Path.GetTempPath().Replace("\\", "/")); // where is the log file going to go?
		            String mxApiFolder = executionFolder + "\\Drivers\\MXAPI";
		            String drifacePath = mxApiFolder.Replace("\\", "/");
		            setConfigOption(STR_DrifacePath, drifacePath); // where are the Driface XT and XM programs?
		            if (tftpPath != null)
		            {
		                // CreateDirectory does nothing if the folder already exists, so repeated
		                // Init attempts are harmless here.
		                Directory.CreateDirectory(tftpPath + "\\read");
		                setConfigOption(STR_TftpReadPath, tftpPath + "\\read"); // where is the root of the TFTP read path?
		                Directory.CreateDirectory(tftpPath + "\\write");
		                setConfigOption(STR_TftpWritePath, tftpPath + "\\write"); // where is the root of the TFTP write path?
		            }

		            // Dumps every configuration property to the debug log before the task manager
		            // starts.
		            String[] props = ConfigBase.getPropertyList();
					foreach (String key in props)
					{
						String val = (String)ConfigBase.getProperty(key);
						m_Logger.DebugFormat("  Property [{0}] = {1}", key, val);
					}
		            TaskManager.Start();
		            m_IsInitialised = true;
					m_Logger.Debug("ScaleTaskManager initialised");
				}
			} catch (TypeInitializationException e)
			{
				// A JNI failure inside a proxy type's static initialiser arrives wrapped; only
				// that inner JNIException is repackaged.
				if ((e.InnerException != null) && (e.InnerException is Caffeine.Jni.JNIException))
				{
					// repackageJNIException always ends by throwing, so the ApplicationException,
					// not the original, reaches the caller.
					repackageJNIException((Caffeine.Jni.JNIException)e.InnerException);
				}
				throw;
			} catch (Caffeine.Jni.JNIException e)
			{
				repackageJNIException(e);
				throw;
			}
		}

		public static void ShutDown()
		{
			// Neither flag is reset here, so a later Init call does nothing and TaskManager is not
			// restarted.
			if (m_TaskManagerInitialised)
			{
				try
				{
					m_Logger.Debug("Shutting Down TaskManager");
					TaskManager.Shutdown();
				} catch (Exception e) {
					// Shutdown errors are logged and swallowed, so ShutDown never throws to its
					// caller.
					m_Logger.Error(e);
				}
			}
		}

		/// <summary>
		/// Owns one Java TaskHandle; callers must Dispose it to release the Java reference, because
		/// the finalizer path releases nothing.
		/// </summary>
		public class TaskHandleWrapper : IDisposable
		{
			private TaskHandle m_handle;
			internal TaskHandleWrapper(TaskHandle handle)
			{
				m_handle = handle;
			}

            internal TaskHandle getJavaHandle()
			{
				return m_handle;
			}
			
			public override String ToString()
			{
				return (String)m_handle.toString();
			}

			/// <summary>
			/// Compares the underlying Java handles with Java equals, not by reference; a null h2
			/// throws NullReferenceException.
			/// </summary>
			public bool equals(TaskHandleWrapper h2)
			{
				return m_handle.equals(h2.m_handle);
			}

			public void Dispose()
			{
				Dispose(true);
				GC.SuppressFinalize(this);
			}

			~TaskHandleWrapper()
			{
				Dispose(false);
			}

			/// <summary>
			/// Only an explicit Dispose releases the handle; it then nulls the field, so a second
			/// Dispose does nothing.
			/// </summary>
			protected virtual void Dispose(bool disposing)
			{
				if (disposing)
				{
					if (m_handle != null)
					{
						m_handle.Dispose();
						m_handle = null;
					}
				}
			}
		}

		/// <summary>
		/// MachinesAndType and FirmwaresDetails go to Java unchanged. With no notification, Java
		/// receives a null notifier; otherwise it receives the wrapper's native notifier, and the
		/// wrapper's Completed event fires when the task finishes.
		/// </summary>
		public static TaskHandleWrapper StartUpgrade(String[][] MachinesAndType, String[] FirmwaresDetails, TaskCompleteNotificationWrapper notification = null)
		{		
			try
			{
                return new TaskHandleWrapper(TaskManager.StartUpgradeWithCompleteNotification(MachinesAndType, FirmwaresDetails, notification != null ? notification.m_Notifier : null));
			} catch (Caffeine.Jni.JNIException e)
			{
				repackageJNIException(e);
				throw;
			}
		}


        /// <summary>
        /// An immutable snapshot of one task's state, copied out of the Java object in the
        /// constructor.
        /// </summary>
        public class TaskStateAndPercentCompleteWrapper
        {
            private String m_errorCode;
            private int m_percentComplete;
            private TASK_STATE_Wrapper m_state;

            internal TaskStateAndPercentCompleteWrapper(TaskHandle handle, TaskStateAndPercentComplete state)
            {
                m_percentComplete = state.getPercentComplete();
                // The Java state is matched by its name with case-sensitive Enum.Parse; a name
                // absent from TASK_STATE_Wrapper throws ArgumentException.
                m_state = (TASK_STATE_Wrapper)Enum.Parse(typeof(TASK_STATE_Wrapper), (string)state.getState().toString());
                try
                {
                    // A task with no error code surfaces here as a NullReferenceException, which
                    // is mapped to a null m_errorCode.
                    m_errorCode = (String)state.getErrorCode();
                }
                catch (NullReferenceException)
                {
                    m_errorCode = null;
                }

                RUAInterface.m_Logger.DebugFormat("handle={0} state={1} OriginalPercent={2}", (string)handle.toString(), m_state, m_percentComplete);
                // The Java state object is released once its values are copied; the handle is left
                // for its wrapper to dispose.
                state.Dispose();
            }

            public int getPercentComplete()
            {
				// m_percentComplete is (apparently) proportional to the total run time
				// so far.  This means that it has an asymptotic increase to 100
				// which is (a) annoying and (b) not accurate.

				// 1. Scale the value down by a factor of ten.
                int scaledPercent = Convert.ToInt32(m_percentComplete / 10f);

				// 2. The arithmetic is messed up now, so we need to shrink it at the top end.				
				int percent = scaledPercent;
				// Example: raw 1500 scales to 150, then 150*3/4 = 112 by integer division, then
				// 112*3/4 = 84, which is returned. Values up to 100, including negatives, pass
				// through unchanged.
				while (percent > 100)
				{
					percent = Convert.ToInt32(percent * 3 / 4);
				}
                return percent;
            }

            public String getErrorCode()
            {
                return m_errorCode;
            }
            public TASK_STATE_Wrapper getState()
            {
                return m_state;
            }
            
            /// <summary>
            /// Four states count as terminal; Unknown, Initial, Queued, Processing and Waiting do
            /// not.
            /// </summary>
            public bool isInTerminalState()
            {
                return (TASK_STATE_Wrapper.CompleteOk == getState())
                    || (TASK_STATE_Wrapper.CompleteWarning == getState())
                    || (TASK_STATE_Wrapper.CompleteError == getState())
                    || (TASK_STATE_Wrapper.Cancelled == getState());
            }
        }

        public static TaskStateAndPercentCompleteWrapper getTaskStateAndPercentComplete(TaskHandleWrapper handle)
        {
            try
            {
                // The same Java handle is used for the query and for the debug log line written by
                // the snapshot constructor.
                return new TaskStateAndPercentCompleteWrapper(handle.getJavaHandle(), TaskManager.getTaskStateAndPercentComplete(handle.getJavaHandle()));
            }
            catch (Caffeine.Jni.JNIException e)
            {
                repackageJNIException(e);
                throw;
            }
        }

        public static void cancelTask(TaskHandleWrapper handle)
        {
            try
            {
                // Although there is no rethrow, a JNI failure still reaches the caller, because
                // repackageJNIException throws.
                TaskManager.cancelTask(handle.getJavaHandle());
            }
            catch (Caffeine.Jni.JNIException e)
            {
                repackageJNIException(e);
            }
        }

        public static String getTaskErrorSummary(TaskHandleWrapper handle)
        {
            try
            {
                // A NullReferenceException, such as from casting a missing Java string, is
                // returned as null rather than thrown.
                return (String)TaskManager.getTaskErrorSummary(handle.getJavaHandle());
            }
            catch (NullReferenceException)
            {
                return null;
            }
            catch (Caffeine.Jni.JNIException e)
            {
                repackageJNIException(e);
                throw;
            }
        }

        public static void removeTask(TaskHandleWrapper handle)
        {
            try
            {
                 // The wrapper and its Java handle stay owned by the caller, who still needs to
                 // Dispose it.
                 TaskManager.removeTask(handle.getJavaHandle());
            }
            catch (Caffeine.Jni.JNIException e)
            {
                repackageJNIException(e);
                throw;
            }
        }

        public static String getTaskInfo(TaskHandleWrapper handle)
        {
            try
            {
                // A task with no information gives a null document, returned as a null string.
                org.w3c.dom.Document doc = TaskManager.getTaskInfo(handle.getJavaHandle());
                if (doc == null)
                {
                    return null;
                }

                java.io.StringWriter sw = new java.io.StringWriter();
                javax.xml.transform.stream.StreamResult sr = new javax.xml.transform.stream.StreamResult(sw);
                javax.xml.transform.TransformerFactory fact = javax.xml.transform.TransformerFactory.newInstance();
                javax.xml.transform.Transformer xform = fact.newTransformer();
                javax.xml.transform.dom.DOMSource docSource = new javax.xml.transform.dom.DOMSource(doc);

                // Output is indented; the processor-specific indent-amount key sets three spaces
                // per level.
                xform.setOutputProperty("indent", "yes");
                xform.setOutputProperty("{http://xml.apache.org/xslt}indent-amount", "3");

                xform.transform(docSource, sr);
                String result = (String)sw.toString();
                // Each Java proxy is released after serialising; the result string was already
                // copied into .NET.
                fact.Dispose();
                xform.Dispose();
                docSource.Dispose();
                sw.Dispose();
                sr.Dispose();

                return result;
            }
            catch (Caffeine.Jni.JNIException e)
            {
                repackageJNIException(e);
                throw;
            }
        }


        public enum TASK_STATE_Wrapper
        {
            Unknown,
            Initial,
            Queued,
            Processing,
            Waiting,
            CompleteOk,
            CompleteWarning,
            CompleteError,
            Cancelled
        };

        public delegate void TaskCompleteEventHandler();
        public class TaskCompleteNotificationWrapper : IDisposable
        {
			/// <summary>
			/// Passed to TaskManager by StartUpgrade, or registered for one task by the handle
			/// constructor; null after completion or Dispose.
			/// </summary>
			internal NativeTaskCompleteNotification m_Notifier;

            public event TaskCompleteEventHandler Completed;

            public TaskCompleteNotificationWrapper() //null handle means all tasks
            {
                try
                {
                    // This notifier is not registered with TaskManager here; it takes effect only
                    // when passed to StartUpgrade.
                    m_Notifier = new NativeTaskCompleteNotification(null);
                    m_Notifier.TaskCompleteEvent += taskComplete;
                }
                catch (Caffeine.Jni.JNIException e)
                {
                    // repackageJNIException throws, so a failed native notifier stops construction
                    // with an ApplicationException.
                    repackageJNIException(e);
                }
            }

            public TaskCompleteNotificationWrapper(TaskHandleWrapper handle)
            {
                try
                {
                    m_Notifier = new NativeTaskCompleteNotification(handle.getJavaHandle());
                    m_Notifier.TaskCompleteEvent += taskComplete;
                    // Subscribing before registering means a completion that arrives straight
                    // after registration is not lost.
                    TaskManager.addTaskCompleteNotification(handle.getJavaHandle(), m_Notifier);
                }
                catch (Caffeine.Jni.JNIException e)
                {
                    repackageJNIException(e);
                }
            }

            /// <summary>
            /// After raising Completed once, the notifier is unhooked and released, so later
            /// Dispose calls do nothing and the event fires at most once.
            /// </summary>
            protected virtual void taskComplete(TaskHandle handle)
            {
                RUAInterface.m_Logger.Info("notified of completion of task");
                if (Completed != null)
                {
                    Completed();
                }

                m_Notifier.TaskCompleteEvent -= taskComplete;
                m_Notifier.Dispose();
                m_Notifier = null;
            }



            public void Dispose()
            {
                Dispose(true);
                GC.SuppressFinalize(this);
            }

            ~TaskCompleteNotificationWrapper()
            {
                Dispose(false);
            }

            /// <summary>
            /// Only explicit disposal releases the notifier; a finalised wrapper leaves it alone.
            /// </summary>
            protected virtual void Dispose(bool disposing)
            {
                if (disposing)
                {
                    if (m_Notifier != null)
                    {
                        m_Notifier.Dispose();
                        m_Notifier = null;
                    }
                }
            }

        }

        /// <summary>
        /// Translates a Caffeine.Jni.JNIException into an ApplicationException
        /// </summary>
		internal static void repackageJNIException(Caffeine.Jni.JNIException e)
		{
			// The Java throwable is wrapped in a new proxy so its class, message and stack trace
			// can be read.
			java.lang.Throwable ex = new java.lang.Throwable(e.JThrowable);

			StringBuilder sb = new StringBuilder();

			String clsname = (ex != null) ? (String)ex.getClass().getSimpleName() : "";
			try
			{
				// The message reads as the exception's simple class name, a colon and the Java
				// message, followed by a blank line.
				sb.AppendLine(clsname + ": " + (String)ex.getMessage());
			} catch (Exception) {
				// If reading the Java message fails, fallback text still keeps the class name.
				sb.AppendLine(clsname  + ": Could not get message from Java exception (it is probably null)");
			}
			sb.AppendLine();

			java.lang.StackTraceElement[] elements = ex.getStackTrace();
			foreach (java.lang.StackTraceElement se in elements)
			{
				sb.AppendLine((String)se.toString());
                // Each stack frame proxy is released as soon as its text is appended.
                se.Dispose();
			}
			ex.Dispose();


			// The original JNIException stays available as InnerException.
			throw new ApplicationException(sb.ToString(), e);
		}

        /// <summary>
        /// Attaches the current thread so that it can access the Java VM.  
        /// Must be called before executing any other calls to the DLL on a new 
        /// thread (excepting Init(..) of course), otherwise the hosting process 
        /// is likely to crash.
        /// </summary>
        public static void AttachCurrentThreadAsBackground()
        {
            try
            {
                m_Logger.Info("attaching native thread to background java thread");
                // A background attachment does not hold the JVM open when the process ends.
                Caffeine.Jni.JavaVM.AttachCurrentThreadAsBackground();
            }
            catch (Caffeine.Jni.JNIException e)
            {
                repackageJNIException(e);
            }
        }


        /// <summary>
        /// Detatches the current thread from the Java VM.  
        /// </summary>
		public static void DetachCurrentThread()
		{
			try
			{
				try
				{
					m_Logger.Info("detaching native thread from javaVM");
					// A failure is first repackaged, then caught by the outer handler and logged,
					// so this method never throws.
					Caffeine.Jni.JavaVM.Detach();
				}
				catch (Caffeine.Jni.JNIException e)
				{
					repackageJNIException(e);
				}
			}
			catch (Exception e)
			{
				m_Logger.Error("exception while detatching current thread", e);
			}
		}


		public static String DebugLogNow(TaskHandleWrapper handle)
		{
			try
			{
				// Writes every task queue to the Java log before the single task is logged.
				TaskManager.Debug_LogAllQueues();

				// The returned path is copied into a .NET string before the Java File proxy is
				// released.
				java.io.File resultFile = TaskManager.logTask(handle.getJavaHandle(), true);
				String FullPath = (String)resultFile.getAbsolutePath();
				resultFile.Dispose();
				return FullPath;
			}
			catch (Caffeine.Jni.JNIException e)
			{
				repackageJNIException(e);
				throw;
			}
		}

    }
	
}
