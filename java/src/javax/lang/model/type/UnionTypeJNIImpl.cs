/*
 * Wraps a Java UnionType reference and implements the C# UnionType interface. Each member goes to
 * a method ID resolved once in the static constructor. Object results are rewrapped as the
 * matching C# type: ListJNIImpl for the alternatives, java.lang.String for text and TypeKind for
 * the kind. accept hands its visitor to Java, so a TypeVisitorJNIImpl can be passed there.
 */
namespace javax.lang.model.type {
    using Caffeine.Jni;
    /// <summary>
    /// TypeMirror is already implied by UnionType, which extends it. The public methods here
    /// implement the interface members implicitly, whether or not they are marked new.
    /// </summary>
    public sealed class UnionTypeJNIImpl : java.lang.Object, UnionType, TypeMirror {
        static private readonly JClass clazz;
        static private readonly JMethod getAlternatives_mid0;
        static private readonly JMethod equals_mid1;
        static private readonly JMethod toString_mid2;
        static private readonly JMethod hashCode_mid3;
        static private readonly JMethod accept_mid4;
        static private readonly JMethod getKind_mid5;
        static unsafe UnionTypeJNIImpl() {
            UnionTypeJNIImpl.clazz = JClass.ForName("javax/lang/model/type/UnionType");
            UnionTypeJNIImpl.getAlternatives_mid0 = clazz.GetMethod("getAlternatives", "()Ljava/util/List;");
            UnionTypeJNIImpl.equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            UnionTypeJNIImpl.toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            UnionTypeJNIImpl.hashCode_mid3 = clazz.GetMethod("hashCode", "()I");
            UnionTypeJNIImpl.accept_mid4 = clazz.GetMethod("accept", "(Ljavax/lang/model/type/TypeVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
            UnionTypeJNIImpl.getKind_mid5 = clazz.GetMethod("getKind", "()Ljavax/lang/model/type/TypeKind;");
        }
        public UnionTypeJNIImpl(JObject other) : base(other) {
        }
        static public JClass JClass {
            get {
                return clazz;
            }
        }
        public global::java.util.List getAlternatives() {
            // The alternatives come back as one Java List, wrapped as ListJNIImpl.
            JObject ret = global::javax.lang.model.type.UnionTypeJNIImpl.getAlternatives_mid0.CallObject(this);
            global::java.util.ListJNIImpl __ret = new global::java.util.ListJNIImpl(ret);
            return __ret;
        }
        public new bool equals(global::java.lang.@Object arg0) {
            bool ret = global::javax.lang.model.type.UnionTypeJNIImpl.equals_mid1.CallBoolean(this, arg0);
            return ret;
        }
        public new global::java.lang.@String toString() {
            global::java.lang.@String __ret = new global::java.lang.@String(global::javax.lang.model.type.UnionTypeJNIImpl.toString_mid2.CallObject(this));
            return __ret;
        }
        public new int hashCode() {
            int ret = global::javax.lang.model.type.UnionTypeJNIImpl.hashCode_mid3.CallInt(this);
            return ret;
        }
        /// <summary>
        /// Only forwards: the visitor and its parameter go to Java as JNI arguments. Any call back
        /// into the visitor therefore happens inside the JVM, and its result returns here as a new
        /// Object wrapper.
        /// </summary>
        public new global::java.lang.@Object accept(global::javax.lang.model.type.TypeVisitor arg0, global::java.lang.@Object arg1) {
            JObject ret = global::javax.lang.model.type.UnionTypeJNIImpl.accept_mid4.CallObject(this, arg0, arg1);
            global::java.lang.@Object __ret = new global::java.lang.@Object(ret);
            return __ret;
        }
        /// <summary>
        /// The Java enum constant is wrapped in a new TypeKind on each call, so two results are
        /// never the same C# object, even for the same kind.
        /// </summary>
        public new global::javax.lang.model.type.TypeKind getKind() {
            global::javax.lang.model.type.TypeKind __ret = new global::javax.lang.model.type.TypeKind(global::javax.lang.model.type.UnionTypeJNIImpl.getKind_mid5.CallObject(this));
            return __ret;
        }
    }
}
