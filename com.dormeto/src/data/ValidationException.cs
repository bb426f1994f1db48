/*
 * Wraps a Java exception class so C# code can create a new one or wrap one that already exists.
 * Each public constructor passes its arguments to a Java constructor, chosen by its JNI signature.
 * The static constructor looks up the class and those constructor handles once, before first use.
 */
namespace com.dormeto.data {

	public abstract class ValidationException : java.lang.Exception {
		public ValidationException(java.lang.Throwable arg0) : base(ctor0,  new object[]{arg0}){}
		public ValidationException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1,  new object[]{arg0, arg1}){}
		public ValidationException(java.lang.String arg0) : base(ctor2,  new object[]{arg0}){}
		public ValidationException() : base (ctor3, System.Array.Empty<object>()){}
		/// <summary>
		/// Lets a derived wrapper pass its own Java constructor handle and arguments straight
		/// through.
		/// </summary>
		protected ValidationException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public ValidationException(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		private static readonly Caffeine.Jni.JConstructor ctor0;

		private static readonly Caffeine.Jni.JConstructor ctor1;

		private static readonly Caffeine.Jni.JConstructor ctor2;

		private static readonly Caffeine.Jni.JConstructor ctor3;

		/// <summary>
		/// The descriptors set the Java parameter lists: ctor0 takes a Throwable, ctor1 a String
		/// and a Throwable, ctor2 a String, and ctor3 nothing.
		/// </summary>
		static ValidationException () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/data/ValidationException");
			ctor0 = clazz.GetConstructor ("(Ljava/lang/Throwable;)V");
			ctor1 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/Throwable;)V");
			ctor2 = clazz.GetConstructor ("(Ljava/lang/String;)V");
			ctor3 = clazz.GetConstructor ("()V");
		}
	}
}
