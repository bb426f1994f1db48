/*
 * Wraps the Java class java.util.IllegalFormatPrecisionException through JNI. The static
 * constructor resolves the class, its int constructor and two methods once. The instance members
 * then call through those cached handles on the wrapped Java object.
 */
using Caffeine;
using Caffeine.Jni;

namespace java.util {
	public class IllegalFormatPrecisionException : IllegalFormatException {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod getPrecision_mid0;
		private static readonly JMethod getMessage_mid1;
		/// <summary>
		/// Creates a new Java exception through the cached "(I)V" constructor, passing the
		/// precision as its single int argument.
		/// </summary>
		public IllegalFormatPrecisionException(int arg0) : base(ctor0, arg0) {}
		protected IllegalFormatPrecisionException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public IllegalFormatPrecisionException(JObject other) : base(other) {}
		public static JClass JClass {
			get { return clazz; }
		}
		public virtual int getPrecision() {
			return getPrecision_mid0.CallInt(this);
		}
		/// <summary>
		/// Each call wraps the returned reference in a fresh java.lang.String wrapper.
		/// </summary>
		public override java.lang.String getMessage() {
			return new java.lang.String(getMessage_mid1.CallObject(this));
		}
		/// <summary>
		/// Runs before any member is used, so every cached handle is set before the first call goes
		/// through it.
		/// </summary>
		static IllegalFormatPrecisionException() {
			clazz = JClass.ForName("java/util/IllegalFormatPrecisionException");
			ctor0 = clazz.GetConstructor("(I)V");
			getPrecision_mid0 = clazz.GetMethod("getPrecision", "()I");
			getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
		}
	}
}
