/*
 * Exposes the Java ArrayStoreException to C#: the static constructor resolves the Java class and
 * its two constructors once, and each C# constructor either builds a new Java instance through one
 * of them or wraps an existing Java object.
 */
namespace java.lang {

	public class ArrayStoreException : RuntimeException {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor0, ctor1;

		static ArrayStoreException() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/ArrayStoreException");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}

		public ArrayStoreException() : base (ctor0) {
		}

		public ArrayStoreException(String arg0) : base (ctor1, arg0) {
		}

		protected ArrayStoreException(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
		}

		public ArrayStoreException(Caffeine.Jni.JObject other) : base (other) {
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }
	}

}
