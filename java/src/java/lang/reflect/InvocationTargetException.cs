/*
 * Wraps Java's InvocationTargetException, which carries the exception thrown by a reflectively
 * invoked method; it can be built from that target with or without a message, and both accessors
 * fetch the target back from Java.
 */
namespace java.lang.reflect {

	public class InvocationTargetException : java.lang.ReflectiveOperationException {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor0, ctor1;
		private static readonly Caffeine.Jni.JMethod getTargetException_mid0, getCause_mid1;

		static InvocationTargetException() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/reflect/InvocationTargetException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
			getTargetException_mid0 = clazz.GetMethod("getTargetException", "()Ljava/lang/Throwable;");
			getCause_mid1 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
		}

		/// <summary>
		/// The Java constructor takes the target first and the message second, the reverse of the
		/// parent's (String, Throwable) order.
		/// </summary>
		public InvocationTargetException(java.lang.Throwable arg0, java.lang.String arg1) : base (ctor0, arg0, arg1) {
		}

		public InvocationTargetException(java.lang.Throwable arg0) : base (ctor1, arg0) {
		}

		protected InvocationTargetException(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
		}

		public InvocationTargetException(Caffeine.Jni.JObject other) : base (other) {
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		public virtual java.lang.Throwable getTargetException() {
			// The result is wrapped as a plain Throwable whatever its Java class, so C# type tests
			// against subclasses such as NullPointerException will not match it.
			var __result = new java.lang.Throwable(getTargetException_mid0.CallObject(this));
			return __result;
		}

		public override java.lang.Throwable getCause() {
			var __result = new java.lang.Throwable(getCause_mid1.CallObject(this));
			return __result;
		}
	}

}
