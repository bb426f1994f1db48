/*
 * Concrete wrapper for the Policy binding. It only wraps an existing Java object, and it resolves
 * the Java Policy class.
 */
using Caffeine.Jni;
namespace java.security {
	sealed public class PolicyJNIImpl : Policy {
		private static readonly JClass clazz;
		static PolicyJNIImpl() {
			clazz = JClass.ForName("java/security/Policy");
		} // PolicyJNIImpl()
		public PolicyJNIImpl(JObject other) : base(other)  {
		}
	} // java.security.PolicyJNIImpl
}
