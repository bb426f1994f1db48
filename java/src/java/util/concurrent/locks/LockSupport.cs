/*
 * Exposes the static methods of java.util.concurrent.locks.LockSupport. Handles are resolved with
 * GetStaticMethod, and every call passes null as the receiver because no instance is involved. No
 * public constructor creates a Java object, and the only public one wraps an existing reference.
 */
using Caffeine;
using Caffeine.Jni;

namespace java.util.concurrent.locks {
	public class LockSupport : java.lang.Object {
		private static readonly JClass clazz;
		private static readonly JMethod park_mid0;
		private static readonly JMethod park_mid1;
		private static readonly JMethod unpark_mid2;
		private static readonly JMethod parkNanos_mid3;
		private static readonly JMethod parkNanos_mid4;
		private static readonly JMethod parkUntil_mid5;
		private static readonly JMethod parkUntil_mid6;
		private static readonly JMethod getBlocker_mid7;
		/// <summary>
		/// Protected, so only subclasses can pass a constructor handle.
		/// </summary>
		protected LockSupport(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public LockSupport(JObject other) : base(other) {}
		public static JClass JClass {
			get { return clazz; }
		}
		/// <summary>
		/// The null receiver marks a static call, which fits the GetStaticMethod lookup.
		/// </summary>
		public static void park() {
			park_mid0.CallVoid(null);
		}
		public static void park(java.lang.Object arg0) {
			park_mid1.CallVoid(null, arg0);
		}
		public static void unpark(java.lang.Thread arg0) {
			unpark_mid2.CallVoid(null, arg0);
		}
		/// <summary>
		/// Arguments go in the Java order of blocker object, then nanosecond count, as the
		/// "(Ljava/lang/Object;J)V" descriptor requires.
		/// </summary>
		public static void parkNanos(java.lang.Object arg0, long arg1) {
			parkNanos_mid3.CallVoid(null, arg0, arg1);
		}
		public static void parkNanos(long arg0) {
			parkNanos_mid4.CallVoid(null, arg0);
		}
		/// <summary>
		/// Java's parkUntil takes an absolute deadline in milliseconds since the epoch, not a
		/// relative delay like parkNanos.
		/// </summary>
		public static void parkUntil(long arg0) {
			parkUntil_mid5.CallVoid(null, arg0);
		}
		public static void parkUntil(java.lang.Object arg0, long arg1) {
			parkUntil_mid6.CallVoid(null, arg0, arg1);
		}
		/// <summary>
		/// Wraps the returned reference as a plain java.lang.Object.
		/// </summary>
		public static java.lang.Object getBlocker(java.lang.Thread arg0) {
			return new java.lang.Object(getBlocker_mid7.CallObject(null, arg0));
		}
		/// <summary>
		/// Each overload gets its own handle because JNI tells overloads apart by descriptor, not
		/// by name.
		/// </summary>
		static LockSupport() {
			clazz = JClass.ForName("java/util/concurrent/locks/LockSupport");
			park_mid0 = clazz.GetStaticMethod("park", "()V");
			park_mid1 = clazz.GetStaticMethod("park", "(Ljava/lang/Object;)V");
			unpark_mid2 = clazz.GetStaticMethod("unpark", "(Ljava/lang/Thread;)V");
			parkNanos_mid3 = clazz.GetStaticMethod("parkNanos", "(Ljava/lang/Object;J)V");
			parkNanos_mid4 = clazz.GetStaticMethod("parkNanos", "(J)V");
			parkUntil_mid5 = clazz.GetStaticMethod("parkUntil", "(J)V");
			parkUntil_mid6 = clazz.GetStaticMethod("parkUntil", "(Ljava/lang/Object;J)V");
			getBlocker_mid7 = clazz.GetStaticMethod("getBlocker", "(Ljava/lang/Thread;)Ljava/lang/Object;");
		}
	}
}
