/*
 * Gives C# code a typed view of the JVM's java.util.logging.Logger. The static constructor looks
 * up the Java class once, then resolves each wrapped instance and static method by name and JNI
 * descriptor into a readonly JMethod field. C# runs that constructor before any member of the type
 * is used, so every handle is set before the first call. Each wrapper passes this, or null for
 * static methods, plus its arguments to its cached handle. Methods that return Java objects wrap
 * the returned reference in a new C# wrapper, and the class adds no instance fields of its own.
 */
using System;
using Caffeine.Jni;
using Caffeine.Exceptions;

namespace java.util.logging
{
	public unsafe class Logger: java.lang.Object
	{
		private static readonly JClass clazz;


		static Logger()
		{
			// clazz must be resolved first, since every GetMethod and GetStaticMethod call below
			// is made on it.
			clazz = JClass.ForName("java/util/logging/Logger");
			// Overloads share one Java name and differ only in descriptor. log_mid1 through
			// log_mid4 all start with Level and String, and their third parameter is none, Object,
			// Throwable or Object[] respectively.
			log_mid0 = clazz.GetMethod("log", "(Ljava/util/logging/LogRecord;)V");
			log_mid1 = clazz.GetMethod("log", "(Ljava/util/logging/Level;Ljava/lang/String;)V");
			log_mid2 = clazz.GetMethod("log", "(Ljava/util/logging/Level;Ljava/lang/String;Ljava/lang/Object;)V");
			log_mid3 = clazz.GetMethod("log", "(Ljava/util/logging/Level;Ljava/lang/String;Ljava/lang/Throwable;)V");
			log_mid4 = clazz.GetMethod("log", "(Ljava/util/logging/Level;Ljava/lang/String;[Ljava/lang/Object;)V");
			getName_mid5 = clazz.GetMethod("getName", "()Ljava/lang/String;");
			getParent_mid6 = clazz.GetMethod("getParent", "()Ljava/util/logging/Logger;");
			// Static Java methods are resolved with GetStaticMethod rather than GetMethod, and
			// their wrappers further down pass null where an instance would go.
			getAnonymousLogger_mid7 = clazz.GetStaticMethod("getAnonymousLogger", "()Ljava/util/logging/Logger;");
			getAnonymousLogger_mid8 = clazz.GetStaticMethod("getAnonymousLogger", "(Ljava/lang/String;)Ljava/util/logging/Logger;");
			getLogger_mid9 = clazz.GetStaticMethod("getLogger", "(Ljava/lang/String;)Ljava/util/logging/Logger;");
			getLogger_mid10 = clazz.GetStaticMethod("getLogger", "(Ljava/lang/String;Ljava/lang/String;)Ljava/util/logging/Logger;");
			setParent_mid11 = clazz.GetMethod("setParent", "(Ljava/util/logging/Logger;)V");
			warning_mid12 = clazz.GetMethod("warning", "(Ljava/lang/String;)V");
			isLoggable_mid13 = clazz.GetMethod("isLoggable", "(Ljava/util/logging/Level;)Z");
			addHandler_mid14 = clazz.GetMethod("addHandler", "(Ljava/util/logging/Handler;)V");
			config_mid15 = clazz.GetMethod("config", "(Ljava/lang/String;)V");
			entering_mid16 = clazz.GetMethod("entering", "(Ljava/lang/String;Ljava/lang/String;[Ljava/lang/Object;)V");
			entering_mid17 = clazz.GetMethod("entering", "(Ljava/lang/String;Ljava/lang/String;)V");
			entering_mid18 = clazz.GetMethod("entering", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Object;)V");
			exiting_mid19 = clazz.GetMethod("exiting", "(Ljava/lang/String;Ljava/lang/String;)V");
			exiting_mid20 = clazz.GetMethod("exiting", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Object;)V");
			fine_mid21 = clazz.GetMethod("fine", "(Ljava/lang/String;)V");
			finer_mid22 = clazz.GetMethod("finer", "(Ljava/lang/String;)V");
			finest_mid23 = clazz.GetMethod("finest", "(Ljava/lang/String;)V");
			getFilter_mid24 = clazz.GetMethod("getFilter", "()Ljava/util/logging/Filter;");
			getGlobal_mid25 = clazz.GetStaticMethod("getGlobal", "()Ljava/util/logging/Logger;");
			getHandlers_mid26 = clazz.GetMethod("getHandlers", "()[Ljava/util/logging/Handler;");
			getLevel_mid27 = clazz.GetMethod("getLevel", "()Ljava/util/logging/Level;");
			getResourceBundle_mid28 = clazz.GetMethod("getResourceBundle", "()Ljava/util/ResourceBundle;");
			getResourceBundleName_mid29 = clazz.GetMethod("getResourceBundleName", "()Ljava/lang/String;");
			getUseParentHandlers_mid30 = clazz.GetMethod("getUseParentHandlers", "()Z");
			info_mid31 = clazz.GetMethod("info", "(Ljava/lang/String;)V");
			logp_mid32 = clazz.GetMethod("logp", "(Ljava/util/logging/Level;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/Object;)V");
			logp_mid33 = clazz.GetMethod("logp", "(Ljava/util/logging/Level;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
			logp_mid34 = clazz.GetMethod("logp", "(Ljava/util/logging/Level;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;[Ljava/lang/Object;)V");
			logp_mid35 = clazz.GetMethod("logp", "(Ljava/util/logging/Level;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			logrb_mid36 = clazz.GetMethod("logrb", "(Ljava/util/logging/Level;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
			logrb_mid37 = clazz.GetMethod("logrb", "(Ljava/util/logging/Level;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;[Ljava/lang/Object;)V");
			logrb_mid38 = clazz.GetMethod("logrb", "(Ljava/util/logging/Level;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/Object;)V");
			logrb_mid39 = clazz.GetMethod("logrb", "(Ljava/util/logging/Level;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			removeHandler_mid40 = clazz.GetMethod("removeHandler", "(Ljava/util/logging/Handler;)V");
			setFilter_mid41 = clazz.GetMethod("setFilter", "(Ljava/util/logging/Filter;)V");
			setLevel_mid42 = clazz.GetMethod("setLevel", "(Ljava/util/logging/Level;)V");
			setUseParentHandlers_mid43 = clazz.GetMethod("setUseParentHandlers", "(Z)V");
			severe_mid44 = clazz.GetMethod("severe", "(Ljava/lang/String;)V");
			throwing_mid45 = clazz.GetMethod("throwing", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
		}

		/// <summary>
		/// Lets subclasses create a new Java object through a supplied JConstructor. Logger caches
		/// no constructor of its own, so its C# instances come from this path or from wrapping an
		/// existing reference.
		/// </summary>
		protected Logger(JConstructor ctr, params object[] args): base(ctr, args) {}

		/// <summary>
		/// Wraps a Java Logger reference obtained elsewhere. getParent, getAnonymousLogger,
		/// getLogger and getGlobal all build their results through this constructor.
		/// </summary>
		public Logger(JObject other): base(other) {}


		/// <summary>
		/// Exposes the cached class handle so callers reach the Java class without another lookup
		/// by name.
		/// </summary>
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}


		private static readonly JMethod log_mid0;

		/// <summary>
		/// Each void wrapper follows the same pattern: it passes this and its arguments to CallVoid
		/// in declared order. That order must match the parameter order in the handle's descriptor.
		/// </summary>
		public virtual void log(java.util.logging.LogRecord arg0) {
			log_mid0.CallVoid(this, arg0);
		}


		private static readonly JMethod log_mid1;

		public virtual void log(java.util.logging.Level arg0, java.lang.String arg1) {
			log_mid1.CallVoid(this, arg0, arg1);
		}


		private static readonly JMethod log_mid2;

		public virtual void log(java.util.logging.Level arg0, java.lang.String arg1, java.lang.Object arg2) {
			log_mid2.CallVoid(this, arg0, arg1, arg2);
		}


		private static readonly JMethod log_mid3;

		public virtual void log(java.util.logging.Level arg0, java.lang.String arg1, java.lang.Throwable arg2) {
			log_mid3.CallVoid(this, arg0, arg1, arg2);
		}


		private static readonly JMethod log_mid4;

		/// <summary>
		/// Binds to the descriptor ending in [Ljava/lang/Object;, so a C# array reaches Java as one
		/// Object[] argument. The single-Object overload above uses log_mid2 instead, so the C#
		/// overload the compiler picks decides which Java method runs.
		/// </summary>
		public virtual void log(java.util.logging.Level arg0, java.lang.String arg1, java.lang.Object[] arg2) {
			log_mid4.CallVoid(this, arg0, arg1, arg2);
		}


		private static readonly JMethod getName_mid5;

		public virtual java.lang.String getName() {
			// CallObject returns a raw object reference, which is wrapped in a new
			// java.lang.String; each call creates a fresh wrapper.
			return new java.lang.String(getName_mid5.CallObject(this));
		}


		private static readonly JMethod getParent_mid6;

		public virtual java.util.logging.Logger getParent() {
			// The returned reference is wrapped in a new Logger through the JObject constructor,
			// just like the static factory methods below.
			return new java.util.logging.Logger(getParent_mid6.CallObject(this));
		}


		private static readonly JMethod getAnonymousLogger_mid7;

		public static java.util.logging.Logger getAnonymousLogger()
		{
			// Passes null as the target because getAnonymousLogger_mid7 was resolved as a static
			// method.
			return new java.util.logging.Logger(getAnonymousLogger_mid7.CallObject(null));
		}


		private static readonly JMethod getAnonymousLogger_mid8;

		public static java.util.logging.Logger getAnonymousLogger(java.lang.String arg0)
		{
			return new java.util.logging.Logger(getAnonymousLogger_mid8.CallObject(null, arg0));
		}


		private static readonly JMethod getLogger_mid9;

		/// <summary>
		/// getLogger_mid9 takes one String in its descriptor, while getLogger_mid10 takes two.
		/// Calling with one argument therefore selects the one-String Java overload.
		/// </summary>
		public static java.util.logging.Logger getLogger(java.lang.String arg0)
		{
			return new java.util.logging.Logger(getLogger_mid9.CallObject(null, arg0));
		}


		private static readonly JMethod getLogger_mid10;

		/// <summary>
		/// Sends arg0 and arg1 in that order as the two String parameters of the descriptor
		/// resolved into getLogger_mid10.
		/// </summary>
		public static java.util.logging.Logger getLogger(java.lang.String arg0, java.lang.String arg1)
		{
			return new java.util.logging.Logger(getLogger_mid10.CallObject(null, arg0, arg1));
		}


		private static readonly JMethod setParent_mid11;

		public virtual void setParent(java.util.logging.Logger arg0) {
			setParent_mid11.CallVoid(this, arg0);
		}


		private static readonly JMethod warning_mid12;

		public virtual void warning(java.lang.String arg0) {
			warning_mid12.CallVoid(this, arg0);
		}


		private static readonly JMethod isLoggable_mid13;

		public virtual bool isLoggable(java.util.logging.Level arg0) {
			// CallBoolean maps the Z return type in the descriptor to a C# bool.
			return isLoggable_mid13.CallBoolean(this, arg0);
		}


		private static readonly JMethod addHandler_mid14;

		public virtual void addHandler(java.util.logging.Handler arg0) {
			addHandler_mid14.CallVoid(this, arg0);
		}


		private static readonly JMethod config_mid15;

		public virtual void config(java.lang.String arg0) {
			config_mid15.CallVoid(this, arg0);
		}


		private static readonly JMethod entering_mid16;

		/// <summary>
		/// Three entering overloads map to three cached handles: two Strings only, two Strings plus
		/// an Object, or two Strings plus an Object[]. This array form uses entering_mid16.
		/// </summary>
		public virtual void entering(java.lang.String arg0, java.lang.String arg1, java.lang.Object[] arg2) {
			entering_mid16.CallVoid(this, arg0, arg1, arg2);
		}


		private static readonly JMethod entering_mid17;

		public virtual void entering(java.lang.String arg0, java.lang.String arg1) {
			entering_mid17.CallVoid(this, arg0, arg1);
		}


		private static readonly JMethod entering_mid18;

		public virtual void entering(java.lang.String arg0, java.lang.String arg1, java.lang.Object arg2) {
			entering_mid18.CallVoid(this, arg0, arg1, arg2);
		}


		private static readonly JMethod exiting_mid19;

		public virtual void exiting(java.lang.String arg0, java.lang.String arg1) {
			exiting_mid19.CallVoid(this, arg0, arg1);
		}


		private static readonly JMethod exiting_mid20;

		/// <summary>
		/// exiting has two overloads: two Strings only, or two Strings plus one trailing Object as
		/// here.
		/// </summary>
		public virtual void exiting(java.lang.String arg0, java.lang.String arg1, java.lang.Object arg2) {
			exiting_mid20.CallVoid(this, arg0, arg1, arg2);
		}


		private static readonly JMethod fine_mid21;

		public virtual void fine(java.lang.String arg0) {
			fine_mid21.CallVoid(this, arg0);
		}


		private static readonly JMethod finer_mid22;

		public virtual void finer(java.lang.String arg0) {
			finer_mid22.CallVoid(this, arg0);
		}


		private static readonly JMethod finest_mid23;

		public virtual void finest(java.lang.String arg0) {
			finest_mid23.CallVoid(this, arg0);
		}


		private static readonly JMethod getFilter_mid24;

		public virtual java.util.logging.Filter getFilter() {
			// The Filter reference from Java is wrapped in FilterJNIImpl rather than constructed
			// as Filter. getResourceBundle below does the same with ResourceBundleJNIImpl.
			return new java.util.logging.FilterJNIImpl(getFilter_mid24.CallObject(this));
		}


		private static readonly JMethod getGlobal_mid25;

		public static java.util.logging.Logger getGlobal()
		{
			return new java.util.logging.Logger(getGlobal_mid25.CallObject(null));
		}


		private static readonly JMethod getHandlers_mid26;

		public virtual java.util.logging.Handler[] getHandlers()
		{
			// The returned Java array is wrapped in a JObjectArray, its Elements are cast to
			// HandlerJNIImpl[], and that array is returned as Handler[].
			return (java.util.logging.HandlerJNIImpl[]) new JObjectArray(getHandlers_mid26.CallObject(this)).Elements;
		}


		private static readonly JMethod getLevel_mid27;

		public virtual java.util.logging.Level getLevel() {
			// Wraps the Level reference from Java in a new java.util.logging.Level through its
			// object-wrapping constructor.
			return new java.util.logging.Level(getLevel_mid27.CallObject(this));
		}


		private static readonly JMethod getResourceBundle_mid28;

		public virtual java.util.ResourceBundle getResourceBundle() {
			return new java.util.ResourceBundleJNIImpl(getResourceBundle_mid28.CallObject(this));
		}


		private static readonly JMethod getResourceBundleName_mid29;

		public virtual java.lang.String getResourceBundleName() {
			return new java.lang.String(getResourceBundleName_mid29.CallObject(this));
		}


		private static readonly JMethod getUseParentHandlers_mid30;

		public virtual bool getUseParentHandlers() {
			// Pairs with setUseParentHandlers below, and both carry the flag as Z in their
			// descriptors.
			return getUseParentHandlers_mid30.CallBoolean(this);
		}


		private static readonly JMethod info_mid31;

		public virtual void info(java.lang.String arg0) {
			info_mid31.CallVoid(this, arg0);
		}


		private static readonly JMethod logp_mid32;

		/// <summary>
		/// logp has four overloads. Each starts with a Level followed by three Strings, and they
		/// differ in the final parameter: Object here, then Throwable, Object[], or none.
		/// </summary>
		public virtual void logp(java.util.logging.Level arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.Object arg4) {
			logp_mid32.CallVoid(this, arg0, arg1, arg2, arg3, arg4);
		}


		private static readonly JMethod logp_mid33;

		public virtual void logp(java.util.logging.Level arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.Throwable arg4) {
			logp_mid33.CallVoid(this, arg0, arg1, arg2, arg3, arg4);
		}


		private static readonly JMethod logp_mid34;

		public virtual void logp(java.util.logging.Level arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.Object[] arg4) {
			logp_mid34.CallVoid(this, arg0, arg1, arg2, arg3, arg4);
		}


		private static readonly JMethod logp_mid35;

		/// <summary>
		/// Takes no trailing value, matching the descriptor that ends after the third String.
		/// </summary>
		public virtual void logp(java.util.logging.Level arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3) {
			logp_mid35.CallVoid(this, arg0, arg1, arg2, arg3);
		}


		private static readonly JMethod logrb_mid36;

		/// <summary>
		/// Compared with logp, logrb adds a fourth String after the Level. Its four overloads again
		/// differ only in the trailing value: Throwable, Object[], Object, or none.
		/// </summary>
		public virtual void logrb(java.util.logging.Level arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.String arg4, java.lang.Throwable arg5) {
			logrb_mid36.CallVoid(this, arg0, arg1, arg2, arg3, arg4, arg5);
		}


		private static readonly JMethod logrb_mid37;

		public virtual void logrb(java.util.logging.Level arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.String arg4, java.lang.Object[] arg5) {
			logrb_mid37.CallVoid(this, arg0, arg1, arg2, arg3, arg4, arg5);
		}


		private static readonly JMethod logrb_mid38;

		public virtual void logrb(java.util.logging.Level arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.String arg4, java.lang.Object arg5) {
			logrb_mid38.CallVoid(this, arg0, arg1, arg2, arg3, arg4, arg5);
		}


		private static readonly JMethod logrb_mid39;

		/// <summary>
		/// Uses the descriptor with a Level and four Strings and no trailing value.
		/// </summary>
		public virtual void logrb(java.util.logging.Level arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.String arg4) {
			logrb_mid39.CallVoid(this, arg0, arg1, arg2, arg3, arg4);
		}


		private static readonly JMethod removeHandler_mid40;

		/// <summary>
		/// Passes the Handler argument through unchanged to the cached removeHandler handle,
		/// mirroring addHandler above.
		/// </summary>
		public virtual void removeHandler(java.util.logging.Handler arg0) {
			removeHandler_mid40.CallVoid(this, arg0);
		}


		private static readonly JMethod setFilter_mid41;

		public virtual void setFilter(java.util.logging.Filter arg0) {
			setFilter_mid41.CallVoid(this, arg0);
		}


		private static readonly JMethod setLevel_mid42;

		public virtual void setLevel(java.util.logging.Level arg0) {
			// Passes the Level wrapper to Java unchanged; getLevel above reads the value back as a
			// new wrapper.
			setLevel_mid42.CallVoid(this, arg0);
		}


		private static readonly JMethod setUseParentHandlers_mid43;

		public virtual void setUseParentHandlers(bool arg0) {
			// Passes the C# bool to a method whose descriptor takes Z.
			setUseParentHandlers_mid43.CallVoid(this, arg0);
		}


		private static readonly JMethod severe_mid44;

		public virtual void severe(java.lang.String arg0) {
			severe_mid44.CallVoid(this, arg0);
		}


		private static readonly JMethod throwing_mid45;

		/// <summary>
		/// Its descriptor takes two Strings and a Throwable and returns void, and the arguments
		/// cross in that order.
		/// </summary>
		public virtual void throwing(java.lang.String arg0, java.lang.String arg1, java.lang.Throwable arg2) {
			throwing_mid45.CallVoid(this, arg0, arg1, arg2);
		}
	}
}
