/*
 * Wraps an existing Java object as the Cloneable marker interface; it has no methods and no way to
 * create new instances.
 */
namespace java.lang {

	public sealed class CloneableJNIImpl : Object, Cloneable {
		private static readonly Caffeine.Jni.JClass clazz;

		static CloneableJNIImpl() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/Cloneable");
		}

		public CloneableJNIImpl(Caffeine.Jni.JObject other) : base (other) {
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }
	}

}
