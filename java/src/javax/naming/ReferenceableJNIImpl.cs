/*
 * Lets .NET code call getReference on any Java object that implements javax.naming.Referenceable.
 * The wrapper only holds an existing Java reference. Each call wraps the returned
 * javax.naming.Reference in a new .NET object.
 */
namespace javax.naming {

	public sealed class ReferenceableJNIImpl : global::java.lang.Object, global::javax.naming.Referenceable {
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod getReference_mid0;
		static ReferenceableJNIImpl() {
			clazz = global::Caffeine.Jni.JClass.ForName("javax/naming/Referenceable");
			getReference_mid0 = clazz.GetMethod("getReference", "()Ljavax/naming/Reference;");
		}

		public ReferenceableJNIImpl(global::Caffeine.Jni.JObject other) : base(other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get {
				return (clazz);
			}
		}

		public global::javax.naming.Reference getReference() {
			global::javax.naming.ReferenceableJNIImpl self_ = this;
			global::Caffeine.Jni.JMethod method_ = getReference_mid0;
			global::javax.naming.Reference retval = new global::javax.naming.Reference(method_.CallObject(self_));
			return retval;
		}
	} // ReferenceableJNIImpl

} // javax.naming
