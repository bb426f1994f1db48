/*
 * Wraps Java's ReflectiveOperationException, the parent of InvocationTargetException here; it
 * resolves four constructors once, covering each mix of message and cause, and each public C#
 * constructor maps to one of them.
 */
namespace java.lang {

	public class ReflectiveOperationException : Exception {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor0, ctor1, ctor2, ctor3;

		static ReflectiveOperationException() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/ReflectiveOperationException");
			// Handles are numbered in lookup order, not by argument count: ctor0 takes only a
			// cause, and ctor3 takes nothing.
			ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
			ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor3 = clazz.GetConstructor("()V");
		}

		public ReflectiveOperationException(Throwable arg0) : base (ctor0, arg0) {
		}

		public ReflectiveOperationException(String arg0, Throwable arg1) : base (ctor1, arg0, arg1) {
		}

		public ReflectiveOperationException(String arg0) : base (ctor2, arg0) {
		}

		public ReflectiveOperationException() : base (ctor3) {
		}

		protected ReflectiveOperationException(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
		}

		public ReflectiveOperationException(Caffeine.Jni.JObject other) : base (other) {
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }
	}

}
