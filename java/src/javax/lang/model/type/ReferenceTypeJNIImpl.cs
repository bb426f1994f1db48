/*
 * Gives C# access to a Java javax.lang.model.type.ReferenceType object through JNI, using handles
 * that the static constructor resolves once and shares across all instances. Each call passes this
 * as the receiver, sends its arguments as an object array and wraps any object result in a fresh
 * C# proxy.
 */
namespace javax.lang.model.type {
    public sealed class ReferenceTypeJNIImpl : java.lang.Object, ReferenceType, TypeMirror {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod equals_mid0;
        private static readonly Caffeine.Jni.JMethod toString_mid1;
        private static readonly Caffeine.Jni.JMethod hashCode_mid2;
        private static readonly Caffeine.Jni.JMethod accept_mid3;
        private static readonly Caffeine.Jni.JMethod getKind_mid4;

        static ReferenceTypeJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("javax/lang/model/type/ReferenceType");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            accept_mid3 = clazz.GetMethod("accept", "(Ljavax/lang/model/type/TypeVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
            getKind_mid4 = clazz.GetMethod("getKind", "()Ljavax/lang/model/type/TypeKind;");
        }

        /// <summary>
        /// Only wrapping is possible here, because no Java constructor handle is looked up for this
        /// type.
        /// </summary>
        public ReferenceTypeJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        public bool equals(java.lang.Object arg0) {
            return equals_mid0.CallBoolean(this, new object[] { arg0 });
        }

        public java.lang.String toString() {
            return new java.lang.String(toString_mid1.CallObject(this, new object[0]));
        }

        public int hashCode() {
            return hashCode_mid2.CallInt(this, new object[0]);
        }

        /// <summary>
        /// The visitor and its extra argument are passed to Java unchanged and in order, and the
        /// generic result comes back as a plain java.lang.Object wrapper with no further typing.
        /// </summary>
        public java.lang.Object accept(TypeVisitor arg0, java.lang.Object arg1) {
            return new java.lang.Object(accept_mid3.CallObject(this, new object[] { arg0, arg1 }));
        }

        public TypeKind getKind() {
            return new TypeKind(getKind_mid4.CallObject(this, new object[0]));
        }
    }
}
