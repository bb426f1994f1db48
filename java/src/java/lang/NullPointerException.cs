/*
 * Wraps Java's NullPointerException so C# code can create one, empty or with a message, through
 * constructors resolved once, or wrap one received from Java.
 */
namespace java.lang {

	public class NullPointerException : RuntimeException {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor0, ctor1;

		static NullPointerException() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/NullPointerException");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}

		public NullPointerException() : base (ctor0) {
		}

		/// <summary>
		/// The message becomes the Java exception's detail message through the (String)
		/// constructor.
		/// </summary>
		public NullPointerException(String arg0) : base (ctor1, arg0) {
		}

		protected NullPointerException(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
		}

		public NullPointerException(Caffeine.Jni.JObject other) : base (other) {
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }
	}

}
