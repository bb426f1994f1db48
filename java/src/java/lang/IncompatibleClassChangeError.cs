/*
 * Wraps Java's IncompatibleClassChangeError, a LinkageError subclass, with no-argument and message
 * constructors resolved once, and it can also adopt an existing Java error object.
 */
namespace java.lang {

	public class IncompatibleClassChangeError : LinkageError {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor0, ctor1;

		static IncompatibleClassChangeError() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/IncompatibleClassChangeError");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}

		public IncompatibleClassChangeError() : base (ctor0) {
		}

		public IncompatibleClassChangeError(String arg0) : base (ctor1, arg0) {
		}

		/// <summary>
		/// Lets subclasses such as NoSuchMethodError pass up their own Java constructor handle, so
		/// the Java object that gets created is of the subclass.
		/// </summary>
		protected IncompatibleClassChangeError(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
		}

		public IncompatibleClassChangeError(Caffeine.Jni.JObject other) : base (other) {
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }
	}

}
