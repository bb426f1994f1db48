/*
 * Lets C# code call close on a Java object that implements AutoCloseable. The class and its
 * no-argument void close method are resolved once, in the static constructor.
 */
using Caffeine.Jni;

namespace java.lang {
	public sealed class AutoCloseableJNIImpl:Object,AutoCloseable {
		private static readonly JClass clazz;
		private static readonly JMethod close_mid0;
		static AutoCloseableJNIImpl() {
			clazz=JClass.ForName("java/lang/AutoCloseable");
			close_mid0=clazz.GetMethod("close","()V");
		}
		public AutoCloseableJNIImpl(JObject other):base(other) {
		}
		public static new JClass JClass {
			get {
				return clazz;
			}
		}
		public void close() {
			close_mid0.CallVoid(this);
		}
	}
}
