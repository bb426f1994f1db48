/*
 * Mirrors java.lang.Thread in C#: the static constructor resolves the Java class, eight
 * constructors and every method handle once, and each method then forwards its arguments to the
 * matching handle. Instance calls pass this as the target; static ones pass null. Object results
 * are wrapped in new C# objects: interface or abstract types through their JNIImpl classes, and
 * arrays through JObjectArray. The nested State and UncaughtExceptionHandler types follow the same
 * pattern.
 */
namespace java.lang {

	public class Thread : Object, Runnable {
		private static readonly Caffeine.Jni.JClass clazz;
		/// <summary>
		/// Constructor handles are numbered in lookup order; ctor7 adds a long stack-size argument
		/// (J) after the group, target and name.
		/// </summary>
		private static readonly Caffeine.Jni.JConstructor ctor0, ctor1, ctor2, ctor3, ctor4, ctor5, ctor6, ctor7;
		/// <summary>
		/// There is one handle per Java overload, so the join, sleep and stop overloads each get
		/// their own handle, told apart by descriptor.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod run_mid0, isInterrupted_mid1, currentThread_mid2, getName_mid3, getThreadGroup_mid4, getStackTrace_mid5, holdsLock_mid6, dumpStack_mid7, setDaemon_mid8, setPriority_mid9, start_mid10, activeCount_mid11, checkAccess_mid12, countStackFrames_mid13, destroy_mid14, enumerate_mid15, getAllStackTraces_mid16, getContextClassLoader_mid17, getDefaultUncaughtExceptionHandler_mid18, getId_mid19, getPriority_mid20, getState_mid21, getUncaughtExceptionHandler_mid22, interrupt_mid23, interrupted_mid24, isAlive_mid25, isDaemon_mid26, join_mid27, join_mid28, join_mid29, resume_mid30, setContextClassLoader_mid31, setDefaultUncaughtExceptionHandler_mid32, setName_mid33, setUncaughtExceptionHandler_mid34, sleep_mid35, sleep_mid36, stop_mid37, stop_mid38, suspend_mid39, yield_mid40, toString_mid41;

		/// <summary>
		/// These are literal copies of Java's priority bounds, not values read from the JVM;
		/// setPriority outside 1 to 10 is rejected on the Java side.
		/// </summary>
		public static readonly int MIN_PRIORITY = 1, NORM_PRIORITY = 5, MAX_PRIORITY = 10;

		/// <summary>
		/// If any lookup here throws, C# does not rerun this static constructor, so every later use
		/// of Thread fails with TypeInitializationException.
		/// </summary>
		static Thread() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/Thread");
			ctor0 = clazz.GetConstructor("(Ljava/lang/Runnable;)V");
			ctor1 = clazz.GetConstructor("()V");
			ctor2 = clazz.GetConstructor("(Ljava/lang/ThreadGroup;Ljava/lang/Runnable;Ljava/lang/String;)V");
			ctor3 = clazz.GetConstructor("(Ljava/lang/Runnable;Ljava/lang/String;)V");
			ctor4 = clazz.GetConstructor("(Ljava/lang/ThreadGroup;Ljava/lang/String;)V");
			ctor5 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor6 = clazz.GetConstructor("(Ljava/lang/ThreadGroup;Ljava/lang/Runnable;)V");
			ctor7 = clazz.GetConstructor("(Ljava/lang/ThreadGroup;Ljava/lang/Runnable;Ljava/lang/String;J)V");
			run_mid0 = clazz.GetMethod("run", "()V");
			isInterrupted_mid1 = clazz.GetMethod("isInterrupted", "()Z");
			currentThread_mid2 = clazz.GetStaticMethod("currentThread", "()Ljava/lang/Thread;");
			getName_mid3 = clazz.GetMethod("getName", "()Ljava/lang/String;");
			getThreadGroup_mid4 = clazz.GetMethod("getThreadGroup", "()Ljava/lang/ThreadGroup;");
			getStackTrace_mid5 = clazz.GetMethod("getStackTrace", "()[Ljava/lang/StackTraceElement;");
			holdsLock_mid6 = clazz.GetStaticMethod("holdsLock", "(Ljava/lang/Object;)Z");
			dumpStack_mid7 = clazz.GetStaticMethod("dumpStack", "()V");
			setDaemon_mid8 = clazz.GetMethod("setDaemon", "(Z)V");
			setPriority_mid9 = clazz.GetMethod("setPriority", "(I)V");
			start_mid10 = clazz.GetMethod("start", "()V");
			activeCount_mid11 = clazz.GetStaticMethod("activeCount", "()I");
			checkAccess_mid12 = clazz.GetMethod("checkAccess", "()V");
			countStackFrames_mid13 = clazz.GetMethod("countStackFrames", "()I");
			destroy_mid14 = clazz.GetMethod("destroy", "()V");
			enumerate_mid15 = clazz.GetStaticMethod("enumerate", "([Ljava/lang/Thread;)I");
			getAllStackTraces_mid16 = clazz.GetStaticMethod("getAllStackTraces", "()Ljava/util/Map;");
			getContextClassLoader_mid17 = clazz.GetMethod("getContextClassLoader", "()Ljava/lang/ClassLoader;");
			getDefaultUncaughtExceptionHandler_mid18 = clazz.GetStaticMethod("getDefaultUncaughtExceptionHandler", "()Ljava/lang/Thread$UncaughtExceptionHandler;");
			getId_mid19 = clazz.GetMethod("getId", "()J");
			getPriority_mid20 = clazz.GetMethod("getPriority", "()I");
			getState_mid21 = clazz.GetMethod("getState", "()Ljava/lang/Thread$State;");
			getUncaughtExceptionHandler_mid22 = clazz.GetMethod("getUncaughtExceptionHandler", "()Ljava/lang/Thread$UncaughtExceptionHandler;");
			interrupt_mid23 = clazz.GetMethod("interrupt", "()V");
			interrupted_mid24 = clazz.GetStaticMethod("interrupted", "()Z");
			isAlive_mid25 = clazz.GetMethod("isAlive", "()Z");
			isDaemon_mid26 = clazz.GetMethod("isDaemon", "()Z");
			join_mid27 = clazz.GetMethod("join", "(JI)V");
			join_mid28 = clazz.GetMethod("join", "(J)V");
			join_mid29 = clazz.GetMethod("join", "()V");
			resume_mid30 = clazz.GetMethod("resume", "()V");
			setContextClassLoader_mid31 = clazz.GetMethod("setContextClassLoader", "(Ljava/lang/ClassLoader;)V");
			setDefaultUncaughtExceptionHandler_mid32 = clazz.GetStaticMethod("setDefaultUncaughtExceptionHandler", "(Ljava/lang/Thread$UncaughtExceptionHandler;)V");
			setName_mid33 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
			setUncaughtExceptionHandler_mid34 = clazz.GetMethod("setUncaughtExceptionHandler", "(Ljava/lang/Thread$UncaughtExceptionHandler;)V");
			sleep_mid35 = clazz.GetStaticMethod("sleep", "(J)V");
			sleep_mid36 = clazz.GetStaticMethod("sleep", "(JI)V");
			stop_mid37 = clazz.GetMethod("stop", "(Ljava/lang/Throwable;)V");
			stop_mid38 = clazz.GetMethod("stop", "()V");
			suspend_mid39 = clazz.GetMethod("suspend", "()V");
			yield_mid40 = clazz.GetStaticMethod("yield", "()V");
			toString_mid41 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		}

		/// <summary>
		/// Each public constructor creates a new Java Thread object through its matching handle;
		/// none of them starts the thread.
		/// </summary>
		public Thread(Runnable arg0) : base (ctor0, arg0) {
		}

		public Thread() : base (ctor1) {
		}

		public Thread(ThreadGroup arg0, Runnable arg1, String arg2) : base (ctor2, arg0, arg1, arg2) {
		}

		public Thread(Runnable arg0, String arg1) : base (ctor3, arg0, arg1) {
		}

		public Thread(ThreadGroup arg0, String arg1) : base (ctor4, arg0, arg1) {
		}

		public Thread(String arg0) : base (ctor5, arg0) {
		}

		public Thread(ThreadGroup arg0, Runnable arg1) : base (ctor6, arg0, arg1) {
		}

		public Thread(ThreadGroup arg0, Runnable arg1, String arg2, long arg3) : base (ctor7, arg0, arg1, arg2, arg3) {
		}

		protected Thread(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
		}

		public Thread(Caffeine.Jni.JObject other) : base (other) {
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		/// <summary>
		/// Invokes Java run on the calling thread; it does not begin a new thread, which only start
		/// does.
		/// </summary>
		public virtual void run() {
			run_mid0.CallVoid(this);
		}

		/// <summary>
		/// Reads the interrupt flag without clearing it, unlike the static interrupted.
		/// </summary>
		public virtual bool isInterrupted() {
			var __result = isInterrupted_mid1.CallBoolean(this);
			return __result;
		}

		/// <summary>
		/// Each call wraps the Java result in a new C# Thread, so two calls on the same thread
		/// return distinct C# objects.
		/// </summary>
		public static Thread currentThread() {
			var __result = new Thread(currentThread_mid2.CallObject(null));
			return __result;
		}

		public String getName() {
			var __result = new String(getName_mid3.CallObject(this));
			return __result;
		}

		public ThreadGroup getThreadGroup() {
			var __result = new ThreadGroup(getThreadGroup_mid4.CallObject(this));
			return __result;
		}

		/// <summary>
		/// Converts the returned Java array through JObjectArray; the cast needs Elements to be a
		/// StackTraceElement array at run time, or C# throws InvalidCastException.
		/// </summary>
		public virtual StackTraceElement[] getStackTrace() {
			var __r_arr = new Caffeine.Jni.JObjectArray(getStackTrace_mid5.CallObject(this));
			return (StackTraceElement[]) __r_arr.Elements;
		}

		public static bool holdsLock(Object arg0) {
			var __result = holdsLock_mid6.CallBoolean(null, arg0);
			return __result;
		}

		public static void dumpStack() {
			dumpStack_mid7.CallVoid(null);
		}

		/// <summary>
		/// Java accepts this only before start; on a started thread it throws
		/// IllegalThreadStateException.
		/// </summary>
		public void setDaemon(bool arg0) {
			setDaemon_mid8.CallVoid(this, arg0);
		}

		/// <summary>
		/// Java checks the value against MIN_PRIORITY and MAX_PRIORITY, so 11 is rejected and 10 is
		/// accepted, and it caps the value at the thread group's maximum.
		/// </summary>
		public void setPriority(int arg0) {
			setPriority_mid9.CallVoid(this, arg0);
		}

		/// <summary>
		/// Asks the JVM to begin a new thread that runs run; Java rejects a second start on the
		/// same thread.
		/// </summary>
		public virtual void start() {
			start_mid10.CallVoid(this);
		}

		public static int activeCount() {
			var __result = activeCount_mid11.CallInt(null);
			return __result;
		}

		public void checkAccess() {
			checkAccess_mid12.CallVoid(this);
		}

		public virtual int countStackFrames() {
			var __result = countStackFrames_mid13.CallInt(this);
			return __result;
		}

		public virtual void destroy() {
			destroy_mid14.CallVoid(this);
		}

		/// <summary>
		/// The C# array goes to CallInt as is, with no conversion in this method, and the Java side
		/// returns how many threads it placed in the array.
		/// </summary>
		public static int enumerate(Thread[] arg0) {
			var __result = enumerate_mid15.CallInt(null, arg0);
			return __result;
		}

		public static java.util.Map getAllStackTraces() {
			var __result = new java.util.MapJNIImpl(getAllStackTraces_mid16.CallObject(null));
			return __result;
		}

		public virtual ClassLoader getContextClassLoader() {
			var __result = new ClassLoaderJNIImpl(getContextClassLoader_mid17.CallObject(this));
			return __result;
		}

		/// <summary>
		/// The handler is wrapped in UncaughtExceptionHandlerJNIImpl, so calling its
		/// uncaughtException goes back to the Java handler.
		/// </summary>
		public static Thread.UncaughtExceptionHandler getDefaultUncaughtExceptionHandler() {
			var __result = new Thread.UncaughtExceptionHandlerJNIImpl(getDefaultUncaughtExceptionHandler_mid18.CallObject(null));
			return __result;
		}

		public virtual long getId() {
			var __result = getId_mid19.CallLong(this);
			return __result;
		}

		public int getPriority() {
			var __result = getPriority_mid20.CallInt(this);
			return __result;
		}

		/// <summary>
		/// Each call yields a new State wrapper, so two results for the same Java constant are
		/// different C# objects.
		/// </summary>
		public virtual Thread.State getState() {
			var __result = new Thread.State(getState_mid21.CallObject(this));
			return __result;
		}

		public virtual Thread.UncaughtExceptionHandler getUncaughtExceptionHandler() {
			var __result = new Thread.UncaughtExceptionHandlerJNIImpl(getUncaughtExceptionHandler_mid22.CallObject(this));
			return __result;
		}

		/// <summary>
		/// Sets this thread's interrupt flag; a thread blocked in sleep, wait or join gets
		/// InterruptedException instead.
		/// </summary>
		public virtual void interrupt() {
			interrupt_mid23.CallVoid(this);
		}

		/// <summary>
		/// Reports and clears the current thread's interrupt flag, so a second call right after
		/// returns false unless another interrupt arrives in between.
		/// </summary>
		public static bool interrupted() {
			var __result = interrupted_mid24.CallBoolean(null);
			return __result;
		}

		public bool isAlive() {
			var __result = isAlive_mid25.CallBoolean(this);
			return __result;
		}

		public bool isDaemon() {
			var __result = isDaemon_mid26.CallBoolean(this);
			return __result;
		}

		/// <summary>
		/// Waits up to arg0 milliseconds plus arg1 nanoseconds; Java requires both to be
		/// non-negative and arg1 to be at most 999999, and 0 with 0 means waiting without limit.
		/// </summary>
		public void join(long arg0, int arg1) {
			join_mid27.CallVoid(this, arg0, arg1);
		}

		public void join(long arg0) {
			join_mid28.CallVoid(this, arg0);
		}

		/// <summary>
		/// Blocks the calling thread until this Java thread ends, with no time limit.
		/// </summary>
		public void join() {
			join_mid29.CallVoid(this);
		}

		public void resume() {
			resume_mid30.CallVoid(this);
		}

		public virtual void setContextClassLoader(ClassLoader arg0) {
			setContextClassLoader_mid31.CallVoid(this, arg0);
		}

		public static void setDefaultUncaughtExceptionHandler(Thread.UncaughtExceptionHandler arg0) {
			setDefaultUncaughtExceptionHandler_mid32.CallVoid(null, arg0);
		}

		public void setName(String arg0) {
			setName_mid33.CallVoid(this, arg0);
		}

		public virtual void setUncaughtExceptionHandler(Thread.UncaughtExceptionHandler arg0) {
			setUncaughtExceptionHandler_mid34.CallVoid(this, arg0);
		}

		/// <summary>
		/// Pauses whichever Java thread calls this static method for arg0 milliseconds; Java
		/// rejects a negative value.
		/// </summary>
		public static void sleep(long arg0) {
			sleep_mid35.CallVoid(null, arg0);
		}

		/// <summary>
		/// Works like sleep(long) with arg1 extra nanoseconds, which Java limits to 0 through
		/// 999999.
		/// </summary>
		public static void sleep(long arg0, int arg1) {
			sleep_mid36.CallVoid(null, arg0, arg1);
		}

		public void stop(Throwable arg0) {
			stop_mid37.CallVoid(this, arg0);
		}

		public void stop() {
			stop_mid38.CallVoid(this);
		}

		public void suspend() {
			suspend_mid39.CallVoid(this);
		}

		public static void yield() {
			yield_mid40.CallVoid(null);
		}

		/// <summary>
		/// Calls Java toString through the handle resolved on the Thread class and wraps the text
		/// in a new String.
		/// </summary>
		public override String toString() {
			var __result = new String(toString_mid41.CallObject(this));
			return __result;
		}

		/// <summary>
		/// Wraps Java's Thread.State enum; instances come only from adopting Java references,
		/// because the other constructor is protected.
		/// </summary>
		public sealed class State : Enum {
			private static readonly Caffeine.Jni.JClass clazz;
			private static readonly Caffeine.Jni.JMethod values_mid0, valueOf_mid1;

			static State() {
				clazz = Caffeine.Jni.JClass.ForName("java/lang/Thread$State");
				values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/lang/Thread\u0024State;");
				valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/lang/Thread\u0024State;");
			}

			protected State(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
			}

			public State(Caffeine.Jni.JObject other) : base (other) {
			}

			public static Caffeine.Jni.JClass JClass { get { return clazz; } }

			public static Thread.State[] values() {
				var __r_arr = new Caffeine.Jni.JObjectArray(values_mid0.CallObject(null));
				return (Thread.State[]) __r_arr.Elements;
			}

			/// <summary>
			/// Java throws IllegalArgumentException unless arg0 exactly matches a constant name
			/// such as NEW or RUNNABLE.
			/// </summary>
			public static Thread.State valueOf(String arg0) {
				var __result = new Thread.State(valueOf_mid1.CallObject(null, arg0));
				return __result;
			}
		}

		/// <summary>
		/// Adapts a Java UncaughtExceptionHandler object to the C# interface, so handlers received
		/// from Java can be invoked from C#.
		/// </summary>
		public sealed class UncaughtExceptionHandlerJNIImpl : Object, Thread.UncaughtExceptionHandler {
			private static readonly Caffeine.Jni.JClass clazz;
			private static readonly Caffeine.Jni.JMethod uncaughtException_mid0;

			static UncaughtExceptionHandlerJNIImpl() {
				clazz = Caffeine.Jni.JClass.ForName("java/lang/Thread\u0024UncaughtExceptionHandler");
				uncaughtException_mid0 = clazz.GetMethod("uncaughtException", "(Ljava/lang/Thread;Ljava/lang/Throwable;)V");
			}

			public UncaughtExceptionHandlerJNIImpl(Caffeine.Jni.JObject other) : base (other) {
			}

			public static Caffeine.Jni.JClass JClass { get { return clazz; } }

			public void uncaughtException(Thread arg0, Throwable arg1) {
				uncaughtException_mid0.CallVoid(this, arg0, arg1);
			}

		}

		/// <summary>
		/// C# form of the Java handler interface; UncaughtExceptionHandlerJNIImpl is the
		/// implementation that the getters here return.
		/// </summary>
		public interface UncaughtExceptionHandler {
			void uncaughtException(Thread arg0, Throwable arg1);
		}

	}

}
