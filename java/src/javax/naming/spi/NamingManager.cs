/*
 * Wraps the Java naming manager's static entry points so C# code can build initial, URL and
 * continuation contexts, resolve or prepare bound objects, and install factory builders. The
 * static constructor resolves the class and all eight method handles by JNI descriptor before any
 * wrapper runs, and each wrapper passes null as the receiver and its arguments in order. Object
 * results come back wrapped as java.lang.Object and context results as ContextJNIImpl. Builder
 * state lives in the Java class, so the setters affect later Java-side lookups, not anything held
 * here.
 */
using Caffeine;
using Caffeine.Jni;
using java.lang;
using javax.naming;
namespace javax.naming.spi
{
	public class NamingManager : java.lang.Object
	{
		static NamingManager()
		{
			clazz = JClass.ForName("javax/naming/spi/NamingManager");
			getObjectInstance_mid0 = clazz.GetStaticMethod("getObjectInstance", "(Ljava/lang/Object;Ljavax/naming/Name;Ljavax/naming/Context;Ljava/util/Hashtable;)Ljava/lang/Object;");
			getContinuationContext_mid1 = clazz.GetStaticMethod("getContinuationContext", "(Ljavax/naming/CannotProceedException;)Ljavax/naming/Context;");
			getStateToBind_mid2 = clazz.GetStaticMethod("getStateToBind", "(Ljava/lang/Object;Ljavax/naming/Name;Ljavax/naming/Context;Ljava/util/Hashtable;)Ljava/lang/Object;");
			getInitialContext_mid3 = clazz.GetStaticMethod("getInitialContext", "(Ljava/util/Hashtable;)Ljavax/naming/Context;");
			getURLContext_mid4 = clazz.GetStaticMethod("getURLContext", "(Ljava/lang/String;Ljava/util/Hashtable;)Ljavax/naming/Context;");
			// Descriptor ()Z returns a Java boolean, read with CallBoolean; the void setters below
			// use V and CallVoid.
			hasInitialContextFactoryBuilder_mid5 = clazz.GetStaticMethod("hasInitialContextFactoryBuilder", "()Z");
			setInitialContextFactoryBuilder_mid6 = clazz.GetStaticMethod("setInitialContextFactoryBuilder", "(Ljavax/naming/spi/InitialContextFactoryBuilder;)V");
			setObjectFactoryBuilder_mid7 = clazz.GetStaticMethod("setObjectFactoryBuilder", "(Ljavax/naming/spi/ObjectFactoryBuilder;)V");
		}
		/// <summary>
		/// Both constructors forward to the base wrapper; the protected one lets subclasses such as
		/// DirectoryManager build from a cached Java constructor handle.
		/// </summary>
		protected NamingManager(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public NamingManager(JObject other) : base(other) {}
		private static readonly JClass clazz;
		public static JClass JClass
		{
			get { return clazz; }
		}
		public static Object getObjectInstance(Object arg0, Name arg1, Context arg2, java.util.Hashtable arg3) {
			return new Object(getObjectInstance_mid0.CallObject(null, arg0, arg1, arg2, arg3));
		}
		public static Context getContinuationContext(CannotProceedException arg0) {
			return new ContextJNIImpl(getContinuationContext_mid1.CallObject(null, arg0));
		}
		public static Object getStateToBind(Object arg0, Name arg1, Context arg2, java.util.Hashtable arg3) {
			return new Object(getStateToBind_mid2.CallObject(null, arg0, arg1, arg2, arg3));
		}
		public static Context getInitialContext(java.util.Hashtable arg0) {
			return new ContextJNIImpl(getInitialContext_mid3.CallObject(null, arg0));
		}
		public static Context getURLContext(String arg0, java.util.Hashtable arg1) {
			return new ContextJNIImpl(getURLContext_mid4.CallObject(null, arg0, arg1));
		}
		public static bool hasInitialContextFactoryBuilder() {
			return hasInitialContextFactoryBuilder_mid5.CallBoolean(null);
		}
		public static void setInitialContextFactoryBuilder(InitialContextFactoryBuilder arg0) {
			// Only the handle call happens here; whether a builder may be set again is decided by
			// the Java method.
			setInitialContextFactoryBuilder_mid6.CallVoid(null, arg0);
		}
		public static void setObjectFactoryBuilder(ObjectFactoryBuilder arg0) {
			setObjectFactoryBuilder_mid7.CallVoid(null, arg0);
		}
		private static readonly JMethod getObjectInstance_mid0;
		private static readonly JMethod getContinuationContext_mid1;
		private static readonly JMethod getStateToBind_mid2;
		private static readonly JMethod getInitialContext_mid3;
		private static readonly JMethod getURLContext_mid4;
		private static readonly JMethod hasInitialContextFactoryBuilder_mid5;
		private static readonly JMethod setInitialContextFactoryBuilder_mid6;
		private static readonly JMethod setObjectFactoryBuilder_mid7;
	}
}
