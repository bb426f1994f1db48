/*
 * Wraps java.util.InvalidPropertiesFormatException through JNI. The static constructor caches the
 * class and two constructor handles, which the public constructors pass to the base.
 */
using Caffeine;
using Caffeine.Jni;

namespace java.util {
	public class InvalidPropertiesFormatException : java.io.IOException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		public InvalidPropertiesFormatException(java.lang.Throwable arg0) : base(ctor0, arg0) {}
		public InvalidPropertiesFormatException(java.lang.String arg0) : base(ctor1, arg0) {}
		protected InvalidPropertiesFormatException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public InvalidPropertiesFormatException(JObject other) : base(other) {}
		public static JClass JClass {
			get { return clazz; }
		}
		/// <summary>
		/// The two descriptors tell apart the constructors taking a Throwable and a String. Each
		/// one-argument public constructor uses the handle that matches its parameter type.
		/// </summary>
		static InvalidPropertiesFormatException() {
			clazz = JClass.ForName("java/util/InvalidPropertiesFormatException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}
	}
}
