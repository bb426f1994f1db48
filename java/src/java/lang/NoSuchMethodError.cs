/*
 * Wraps Java's NoSuchMethodError on top of the IncompatibleClassChangeError wrapper; its
 * constructor handles come from the NoSuchMethodError class itself, so the objects it builds are
 * of that Java class, not the parent.
 */
namespace java.lang {

	public class NoSuchMethodError : IncompatibleClassChangeError {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor0, ctor1;

		static NoSuchMethodError() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/NoSuchMethodError");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}

		public NoSuchMethodError() : base (ctor0) {
		}

		public NoSuchMethodError(String arg0) : base (ctor1, arg0) {
		}

		protected NoSuchMethodError(Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {
		}

		/// <summary>
		/// Adopts a Java object already made elsewhere without building a new one.
		/// </summary>
		public NoSuchMethodError(Caffeine.Jni.JObject other) : base (other) {
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }
	}

}
