/*
 * Gives C# access to a Java logging-management object through JNI. The static constructor resolves
 * four methods and no constructors. A proxy therefore comes only from wrapping an existing Java
 * object, or from a subclass handing over its own constructor handle. Logger names and levels
 * travel as Java strings, and each call forwards to the Java object bound to this proxy.
 */
using System;
using Caffeine.Jni;
using CaffeineLocale = Caffeine.Jni.Locale;
using CaffeineRuntime = Caffeine.Jni.Runtime;

namespace java.util.logging
{
	internal class Logging : java.lang.Object, LoggingMXBean
	{
		static readonly JClass clazz;
		static readonly JMethod getLoggerNames_mid0;
		static readonly JMethod getLoggerLevel_mid1;
		static readonly JMethod getParentLoggerName_mid2;
		static readonly JMethod setLoggerLevel_mid3;

		// Constructors ------------------------------------------------
		static Logging()
		{
			clazz = JClass.ForName("java/util/logging/Logging");
			
			getLoggerNames_mid0 = clazz.GetMethod("getLoggerNames", "()Ljava/util/List;");
			getLoggerLevel_mid1 = clazz.GetMethod("getLoggerLevel", "(Ljava/lang/String;)Ljava/lang/String;");
			getParentLoggerName_mid2 = clazz.GetMethod("getParentLoggerName", "(Ljava/lang/String;)Ljava/lang/String;");
			setLoggerLevel_mid3 = clazz.GetMethod("setLoggerLevel", "(Ljava/lang/String;Ljava/lang/String;)V");
			
		}

		protected Logging(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		
		public Logging(JObject other) : base(other)
		{
		}
		
		// Methods ------------------------------------------------------
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		
		/// <summary>
		/// The Java List result is wrapped in ListJNIImpl so it can be used through the List
		/// interface.
		/// </summary>
		public virtual List getLoggerNames()
		{
			var __return = new ListJNIImpl(getLoggerNames_mid0.CallObject(this));
			return __return;

		}
		public virtual java.lang.String getLoggerLevel(java.lang.String arg0)
		{
			var __return = new java.lang.String(getLoggerLevel_mid1.CallObject(this, arg0));
			return __return;

		}
		public virtual java.lang.String getParentLoggerName(java.lang.String arg0)
		{
			var __return = new java.lang.String(getParentLoggerName_mid2.CallObject(this, arg0));
			return __return;

		}
		/// <summary>
		/// The logger name and the level are both passed as strings, and the Java side decides how
		/// the level string is read.
		/// </summary>
		public virtual void setLoggerLevel(java.lang.String arg0, java.lang.String arg1)
		{
			setLoggerLevel_mid3.CallVoid(this, arg0, arg1);

		}

	} /* End class Logging */

} /* End namespace java.util.logging */
