/*
 * Exposes the Java directory naming manager's three static lookups to C#. The static constructor
 * resolves the Java class and each method handle once by JNI descriptor. Each public wrapper then
 * invokes its handle with a null receiver, since static calls take none, and wraps the returned
 * reference in a C# type; no instance state is kept.
 */
using Caffeine;
using Caffeine.Jni;
using java.lang;
using javax.naming;
using javax.naming.directory;
using javax.naming.spi;
namespace javax.naming.spi
{
	public class DirectoryManager : NamingManager
	{
		static DirectoryManager()
		{
			clazz = JClass.ForName("javax/naming/spi/DirectoryManager");
			// The descriptor adds an Attributes parameter to the four-argument form resolved in
			// NamingManager, so the two C# getObjectInstance methods are overloads by arity.
			getObjectInstance_mid0 = clazz.GetStaticMethod("getObjectInstance", "(Ljava/lang/Object;Ljavax/naming/Name;Ljavax/naming/Context;Ljava/util/Hashtable;Ljavax/naming/directory/Attributes;)Ljava/lang/Object;");
			getStateToBind_mid1 = clazz.GetStaticMethod("getStateToBind", "(Ljava/lang/Object;Ljavax/naming/Name;Ljavax/naming/Context;Ljava/util/Hashtable;Ljavax/naming/directory/Attributes;)Ljavax/naming/spi/DirStateFactory$Result;");
			getContinuationDirContext_mid2 = clazz.GetStaticMethod("getContinuationDirContext", "(Ljavax/naming/CannotProceedException;)Ljavax/naming/directory/DirContext;");
		}
		protected DirectoryManager(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public DirectoryManager(JObject other) : base(other) {}
		private static readonly JClass clazz;
		public static JClass JClass
		{
			get { return clazz; }
		}
		public static Object getObjectInstance(Object arg0, Name arg1, Context arg2, java.util.Hashtable arg3, Attributes arg4) {
			return new Object(getObjectInstance_mid0.CallObject(null, arg0, arg1, arg2, arg3, arg4));
		}
		public static DirStateFactory_Result getStateToBind(Object arg0, Name arg1, Context arg2, java.util.Hashtable arg3, Attributes arg4) {
			return new DirStateFactory_Result(getStateToBind_mid1.CallObject(null, arg0, arg1, arg2, arg3, arg4));
		}
		public static javax.naming.directory.DirContext getContinuationDirContext(CannotProceedException arg0) {
			// The result is wrapped in the concrete DirContextJNIImpl, which stands behind the
			// declared DirContext return type.
			return new DirContextJNIImpl(getContinuationDirContext_mid2.CallObject(null, arg0));
		}
		private static readonly JMethod getObjectInstance_mid0;
		private static readonly JMethod getStateToBind_mid1;
		private static readonly JMethod getContinuationDirContext_mid2;
	}
}
