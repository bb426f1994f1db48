/*
 * Wraps a Java object that implements javax.lang.model.type.TypeVisitor so C# can invoke its visit
 * methods directly. The static constructor resolves thirteen method IDs once. Each public method
 * passes this wrapper plus its arguments to one ID and wraps the Java return in a fresh
 * java.lang.Object. Because the Java interface is generic, its erased parameter and result types
 * appear as Object in every descriptor. The extra argument and the result therefore travel as
 * plain Java objects, with no conversion here.
 */
namespace javax.lang.model.type {
    using Caffeine.Jni;
    using global::java.lang;
    public sealed class TypeVisitorJNIImpl : java.lang.Object, TypeVisitor {
        /// <summary>
        /// Resolved on the interface, so the method IDs serve any Java class that implements
        /// TypeVisitor.
        /// </summary>
        static private readonly JClass clazz;
        /// <summary>
        /// The two visit fields share a Java method name and differ only in descriptor. One takes a
        /// TypeMirror and an extra parameter, the other the TypeMirror alone.
        /// </summary>
        static private readonly JMethod visit_mid0;
        static private readonly JMethod visit_mid1;
        static private readonly JMethod visitUnknown_mid2;
        static private readonly JMethod visitArray_mid3;
        static private readonly JMethod visitExecutable_mid4;
        static private readonly JMethod visitDeclared_mid5;
        static private readonly JMethod visitError_mid6;
        static private readonly JMethod visitNoType_mid7;
        static private readonly JMethod visitNull_mid8;
        static private readonly JMethod visitPrimitive_mid9;
        static private readonly JMethod visitTypeVariable_mid10;
        static private readonly JMethod visitUnion_mid11;
        static private readonly JMethod visitWildcard_mid12;
        /// <summary>
        /// Because JNI identifies a method by name plus descriptor, the two visit lookups need
        /// distinct descriptors. Every type-specific method takes its own mirror type and then
        /// Object, and returns Object, which matches the erased generic interface.
        /// </summary>
        static unsafe TypeVisitorJNIImpl() {
            TypeVisitorJNIImpl.clazz = JClass.ForName("javax/lang/model/type/TypeVisitor");
            TypeVisitorJNIImpl.visit_mid0 = clazz.GetMethod("visit", "(Ljavax/lang/model/type/TypeMirror;Ljava/lang/Object;)Ljava/lang/Object;");
            TypeVisitorJNIImpl.visit_mid1 = clazz.GetMethod("visit", "(Ljavax/lang/model/type/TypeMirror;)Ljava/lang/Object;");
            TypeVisitorJNIImpl.visitUnknown_mid2 = clazz.GetMethod("visitUnknown", "(Ljavax/lang/model/type/TypeMirror;Ljava/lang/Object;)Ljava/lang/Object;");
            TypeVisitorJNIImpl.visitArray_mid3 = clazz.GetMethod("visitArray", "(Ljavax/lang/model/type/ArrayType;Ljava/lang/Object;)Ljava/lang/Object;");
            TypeVisitorJNIImpl.visitExecutable_mid4 = clazz.GetMethod("visitExecutable", "(Ljavax/lang/model/type/ExecutableType;Ljava/lang/Object;)Ljava/lang/Object;");
            TypeVisitorJNIImpl.visitDeclared_mid5 = clazz.GetMethod("visitDeclared", "(Ljavax/lang/model/type/DeclaredType;Ljava/lang/Object;)Ljava/lang/Object;");
            TypeVisitorJNIImpl.visitError_mid6 = clazz.GetMethod("visitError", "(Ljavax/lang/model/type/ErrorType;Ljava/lang/Object;)Ljava/lang/Object;");
            TypeVisitorJNIImpl.visitNoType_mid7 = clazz.GetMethod("visitNoType", "(Ljavax/lang/model/type/NoType;Ljava/lang/Object;)Ljava/lang/Object;");
            TypeVisitorJNIImpl.visitNull_mid8 = clazz.GetMethod("visitNull", "(Ljavax/lang/model/type/NullType;Ljava/lang/Object;)Ljava/lang/Object;");
            TypeVisitorJNIImpl.visitPrimitive_mid9 = clazz.GetMethod("visitPrimitive", "(Ljavax/lang/model/type/PrimitiveType;Ljava/lang/Object;)Ljava/lang/Object;");
            TypeVisitorJNIImpl.visitTypeVariable_mid10 = clazz.GetMethod("visitTypeVariable", "(Ljavax/lang/model/type/TypeVariable;Ljava/lang/Object;)Ljava/lang/Object;");
            TypeVisitorJNIImpl.visitUnion_mid11 = clazz.GetMethod("visitUnion", "(Ljavax/lang/model/type/UnionType;Ljava/lang/Object;)Ljava/lang/Object;");
            TypeVisitorJNIImpl.visitWildcard_mid12 = clazz.GetMethod("visitWildcard", "(Ljavax/lang/model/type/WildcardType;Ljava/lang/Object;)Ljava/lang/Object;");
        }
        /// <summary>
        /// Adopts an existing Java visitor. This class has no constructor that creates one, so C#
        /// callers reach only visitors made on the Java side.
        /// </summary>
        public TypeVisitorJNIImpl(JObject other) : base(other) {
        }
        static public JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// arg1 is passed through untouched as the visitor's extra parameter. Any dispatch to a
        /// type-specific method happens in Java, not here.
        /// </summary>
        public new global::java.lang.@Object visit(global::javax.lang.model.type.TypeMirror arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visit_mid0.CallObject(this, arg0, arg1));
            return __ret;
        }
        /// <summary>
        /// Maps to the separate one-argument Java overload. C# picks it by argument count, so
        /// visit(t, null) selects the two-argument form instead.
        /// </summary>
        public new global::java.lang.@Object visit(global::javax.lang.model.type.TypeMirror arg0) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visit_mid1.CallObject(this, arg0));
            return __ret;
        }
        /// <summary>
        /// Forwarded as a general TypeMirror, like visit; nothing here checks the mirror's kind.
        /// </summary>
        public new global::java.lang.@Object visitUnknown(global::javax.lang.model.type.TypeMirror arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visitUnknown_mid2.CallObject(this, arg0, arg1));
            return __ret;
        }
        /// <summary>
        /// The C# parameter type matches the ArrayType in the descriptor. A mirror of another
        /// static type is therefore rejected at compile time, before any JNI call.
        /// </summary>
        public new global::java.lang.@Object visitArray(global::javax.lang.model.type.ArrayType arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visitArray_mid3.CallObject(this, arg0, arg1));
            return __ret;
        }
        /// <summary>
        /// As with the other methods, the result is always a new C# wrapper, so callers cannot test
        /// it against C# null to learn what Java returned.
        /// </summary>
        public new global::java.lang.@Object visitExecutable(global::javax.lang.model.type.ExecutableType arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visitExecutable_mid4.CallObject(this, arg0, arg1));
            return __ret;
        }
        public new global::java.lang.@Object visitDeclared(global::javax.lang.model.type.DeclaredType arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visitDeclared_mid5.CallObject(this, arg0, arg1));
            return __ret;
        }
        public new global::java.lang.@Object visitError(global::javax.lang.model.type.ErrorType arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visitError_mid6.CallObject(this, arg0, arg1));
            return __ret;
        }
        public new global::java.lang.@Object visitNoType(global::javax.lang.model.type.NoType arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visitNoType_mid7.CallObject(this, arg0, arg1));
            return __ret;
        }
        public new global::java.lang.@Object visitNull(global::javax.lang.model.type.NullType arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visitNull_mid8.CallObject(this, arg0, arg1));
            return __ret;
        }
        public new global::java.lang.@Object visitPrimitive(global::javax.lang.model.type.PrimitiveType arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visitPrimitive_mid9.CallObject(this, arg0, arg1));
            return __ret;
        }
        public new global::java.lang.@Object visitTypeVariable(global::javax.lang.model.type.TypeVariable arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visitTypeVariable_mid10.CallObject(this, arg0, arg1));
            return __ret;
        }
        public new global::java.lang.@Object visitUnion(global::javax.lang.model.type.UnionType arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visitUnion_mid11.CallObject(this, arg0, arg1));
            return __ret;
        }
        /// <summary>
        /// Like the other twelve forwarding methods, this passes the wrapper first so JNI invokes
        /// the method on the wrapped visitor. The arguments follow in descriptor order.
        /// </summary>
        public new global::java.lang.@Object visitWildcard(global::javax.lang.model.type.WildcardType arg0, global::java.lang.@Object arg1) {
            global::java.lang.@Object __ret = new global::java.lang.@Object(global::javax.lang.model.type.TypeVisitorJNIImpl.visitWildcard_mid12.CallObject(this, arg0, arg1));
            return __ret;
        }
    }
}
