/*
 * Exposes Java's java.lang.Runtime to C# through JNI. The static constructor resolves the class
 * and twenty-four method IDs once, by name and JNI signature. Every C# method invokes one of these
 * IDs with this wrapper as the Java receiver, or with null for the two static methods. Object
 * results are wrapped in C# types: Runtime, ProcessJNIImpl or a stream wrapper. Instances come
 * from getRuntime or from wrapping an existing JObject; the JConstructor constructor is protected.
 */
using System;
using Caffeine.Jni;
using java.io;
using java.util;

namespace java.lang {
	public class Runtime : Object {
		/// <summary>
		/// Handle to the Java class; every method ID below is looked up from it.
		/// </summary>
		private static readonly JClass clazz;
		private static readonly JMethod exit_mid0;
		private static readonly JMethod runFinalization_mid1;
		private static readonly JMethod runFinalizersOnExit_mid2;
		private static readonly JMethod load_mid3;
		private static readonly JMethod loadLibrary_mid4;
		private static readonly JMethod gc_mid5;
		private static readonly JMethod getRuntime_mid6;
		private static readonly JMethod maxMemory_mid7;
		private static readonly JMethod addShutdownHook_mid8;
		private static readonly JMethod availableProcessors_mid9;
		/// <summary>
		/// The six exec IDs differ only in their JNI signatures: a String or a String[] first
		/// argument, optionally followed by a String[] and then a File.
		/// </summary>
		private static readonly JMethod exec_mid10;
		private static readonly JMethod exec_mid11;
		private static readonly JMethod exec_mid12;
		private static readonly JMethod exec_mid13;
		private static readonly JMethod exec_mid14;
		private static readonly JMethod exec_mid15;
		private static readonly JMethod freeMemory_mid16;
		private static readonly JMethod getLocalizedInputStream_mid17;
		private static readonly JMethod getLocalizedOutputStream_mid18;
		private static readonly JMethod halt_mid19;
		private static readonly JMethod removeShutdownHook_mid20;
		private static readonly JMethod totalMemory_mid21;
		private static readonly JMethod traceInstructions_mid22;
		private static readonly JMethod traceMethodCalls_mid23;
		
		/// <summary>
		/// Runs once, before the type is first used; if any lookup here throws, the runtime wraps
		/// it in a TypeInitializationException and the type can no longer be used.
		/// </summary>
		static Runtime () {
			clazz = JClass.ForName ("java/lang/Runtime");
			// In these signatures "I" is a Java int, "J" a long and "Z" a boolean, matching the C#
			// int, long and bool parameters and results below.
			exit_mid0 = clazz.GetMethod ("exit", "(I)V");
			runFinalization_mid1 = clazz.GetMethod ("runFinalization", "()V");
			// Only runFinalizersOnExit and getRuntime are resolved with GetStaticMethod, matching
			// the two C# static methods that pass null as the receiver.
			runFinalizersOnExit_mid2 = clazz.GetStaticMethod ("runFinalizersOnExit", "(Z)V");
			load_mid3 = clazz.GetMethod ("load", "(Ljava/lang/String;)V");
			loadLibrary_mid4 = clazz.GetMethod ("loadLibrary", "(Ljava/lang/String;)V");
			gc_mid5 = clazz.GetMethod ("gc", "()V");
			getRuntime_mid6 = clazz.GetStaticMethod ("getRuntime", "()Ljava/lang/Runtime;");
			maxMemory_mid7 = clazz.GetMethod ("maxMemory", "()J");
			addShutdownHook_mid8 = clazz.GetMethod ("addShutdownHook", "(Ljava/lang/Thread;)V");
			availableProcessors_mid9 = clazz.GetMethod ("availableProcessors", "()I");
			exec_mid10 = clazz.GetMethod ("exec", "(Ljava/lang/String;[Ljava/lang/String;)Ljava/lang/Process;");
			exec_mid11 = clazz.GetMethod ("exec", "(Ljava/lang/String;)Ljava/lang/Process;");
			exec_mid12 = clazz.GetMethod ("exec", "([Ljava/lang/String;)Ljava/lang/Process;");
			exec_mid13 = clazz.GetMethod ("exec", "([Ljava/lang/String;[Ljava/lang/String;)Ljava/lang/Process;");
			exec_mid14 = clazz.GetMethod ("exec", "(Ljava/lang/String;[Ljava/lang/String;Ljava/io/File;)Ljava/lang/Process;");
			exec_mid15 = clazz.GetMethod ("exec", "([Ljava/lang/String;[Ljava/lang/String;Ljava/io/File;)Ljava/lang/Process;");
			freeMemory_mid16 = clazz.GetMethod ("freeMemory", "()J");
			// Both localized-stream methods take a stream and return a stream of the same Java
			// type.
			getLocalizedInputStream_mid17 = clazz.GetMethod ("getLocalizedInputStream", "(Ljava/io/InputStream;)Ljava/io/InputStream;");
			getLocalizedOutputStream_mid18 = clazz.GetMethod ("getLocalizedOutputStream", "(Ljava/io/OutputStream;)Ljava/io/OutputStream;");
			halt_mid19 = clazz.GetMethod ("halt", "(I)V");
			removeShutdownHook_mid20 = clazz.GetMethod ("removeShutdownHook", "(Ljava/lang/Thread;)Z");
			totalMemory_mid21 = clazz.GetMethod ("totalMemory", "()J");
			traceInstructions_mid22 = clazz.GetMethod ("traceInstructions", "(Z)V");
			traceMethodCalls_mid23 = clazz.GetMethod ("traceMethodCalls", "(Z)V");
		}
		
		protected Runtime (JConstructor ctr, params object [] args) : base (ctr, args) {}

		public Runtime (JObject other) : base (other) {}

		public static JClass JClass { get => clazz; }

		/// <summary>
		/// The cast to JObject hands this wrapper to CallVoid as the object the Java method runs
		/// on.
		/// </summary>
		public virtual void exit (int arg0) => exit_mid0.CallVoid ((JObject) this, arg0);
		
		public virtual void runFinalization () => runFinalization_mid1.CallVoid ((JObject) this);
		
		/// <summary>
		/// A null receiver makes this a static call, matching its GetStaticMethod lookup.
		/// </summary>
		public static void runFinalizersOnExit (bool arg0) => runFinalizersOnExit_mid2.CallVoid (null, arg0);
		
		public virtual void load (String arg0) => load_mid3.CallVoid ((JObject) this, arg0);
		
		public virtual void loadLibrary (String arg0) => loadLibrary_mid4.CallVoid ((JObject) this, arg0);
		
		public virtual void gc () => gc_mid5.CallVoid ((JObject) this);
		
		/// <summary>
		/// Each call wraps the returned reference in a new C# Runtime, so two calls give two
		/// distinct C# objects even when Java returns the same runtime.
		/// </summary>
		public static Runtime getRuntime () => new Runtime (getRuntime_mid6.CallObject (null));
		
		/// <summary>
		/// CallLong maps the Java long result ("J") directly to a C# long.
		/// </summary>
		public virtual long maxMemory () => maxMemory_mid7.CallLong ((JObject) this);
		
		/// <summary>
		/// The C# Thread wrapper is passed as the argument of the Java call.
		/// </summary>
		public virtual void addShutdownHook (Thread arg0) => addShutdownHook_mid8.CallVoid ((JObject) this, arg0);
		
		public virtual int availableProcessors () => availableProcessors_mid9.CallInt ((JObject) this);
		
		/// <summary>
		/// The Java Process returned is wrapped in ProcessJNIImpl, whatever concrete Java class it
		/// has.
		/// </summary>
		public virtual Process exec (String arg0, String [] arg1) => new ProcessJNIImpl (exec_mid10.CallObject ((JObject) this, arg0, arg1));
		
		public virtual Process exec (String arg0) => new ProcessJNIImpl (exec_mid11.CallObject ((JObject) this, arg0));
		
		public virtual Process exec (String [] arg0) => new ProcessJNIImpl (exec_mid12.CallObject ((JObject) this, arg0));
		
		public virtual Process exec (String [] arg0, String [] arg1) => new ProcessJNIImpl (exec_mid13.CallObject ((JObject) this, arg0, arg1));
		
		public virtual Process exec (String arg0, String [] arg1, File arg2) => new ProcessJNIImpl (exec_mid14.CallObject ((JObject) this, arg0, arg1, arg2));
		
		/// <summary>
		/// The widest overload: a String[] first argument, then a String[] and a File, matching
		/// exec_mid15.
		/// </summary>
		public virtual Process exec (String [] arg0, String [] arg1, File arg2) => new ProcessJNIImpl (exec_mid15.CallObject ((JObject) this, arg0, arg1, arg2));
		
		public virtual long freeMemory () => freeMemory_mid16.CallLong ((JObject) this);
		
		/// <summary>
		/// The result is wrapped in InputStreamJNIImpl, not in the C# type of arg0.
		/// </summary>
		public virtual java.io.InputStream getLocalizedInputStream (java.io.InputStream arg0) => new java.io.InputStreamJNIImpl (getLocalizedInputStream_mid17.CallObject ((JObject) this, arg0));
		
		/// <summary>
		/// Like the input variant, the result is wrapped in OutputStreamJNIImpl whatever type arg0
		/// has.
		/// </summary>
		public virtual java.io.OutputStream getLocalizedOutputStream (java.io.OutputStream arg0) => new java.io.OutputStreamJNIImpl (getLocalizedOutputStream_mid18.CallObject ((JObject) this, arg0));
		
		public virtual void halt (int arg0) => halt_mid19.CallVoid ((JObject) this, arg0);
		
		/// <summary>
		/// Returns the Java boolean ("Z") result of the removal as a C# bool.
		/// </summary>
		public virtual bool removeShutdownHook (Thread arg0) => removeShutdownHook_mid20.CallBoolean ((JObject) this, arg0);
		
		public virtual long totalMemory () => totalMemory_mid21.CallLong ((JObject) this);
		
		public virtual void traceInstructions (bool arg0) => traceInstructions_mid22.CallVoid ((JObject) this, arg0);
		
		public virtual void traceMethodCalls (bool arg0) => traceMethodCalls_mid23.CallVoid ((JObject) this, arg0);
	}
}
