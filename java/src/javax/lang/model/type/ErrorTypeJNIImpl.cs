namespace javax.lang.model.type {

    /// <summary>
    /// Native JNI implementation for <see cref="global::javax.lang.model.type.ErrorType"/>.
    /// </summary>
    /// <remarks>
    /// Represents a type whose declaration could not be found. Error type are used to allow for further processing after errors have occurred.
    /// </remarks>
    public sealed class ErrorTypeJNIImpl : global::java.lang.Object, ErrorType {

        /// <summary>
        /// Includes equals, hashCode and toString, which are redeclared on TypeMirror, so
        /// comparisons are done by the Java implementation.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod asElement_mid0;
        private static readonly Caffeine.Jni.JMethod getEnclosingType_mid1;
        private static readonly Caffeine.Jni.JMethod getTypeArguments_mid2;
        private static readonly Caffeine.Jni.JMethod equals_mid3;
        private static readonly Caffeine.Jni.JMethod toString_mid4;
        private static readonly Caffeine.Jni.JMethod hashCode_mid5;
        private static readonly Caffeine.Jni.JMethod accept_mid6;
        private static readonly Caffeine.Jni.JMethod getKind_mid7;

        static ErrorTypeJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/lang/model/type/ErrorType");
            asElement_mid0 = clazz.GetMethod("asElement", "()Ljavax/lang/model/element/Element;");
            getEnclosingType_mid1 = clazz.GetMethod("getEnclosingType", "()Ljavax/lang/model/type/TypeMirror;");
            // The raw List descriptor drops the element type, so the items come back as untyped
            // Java objects.
            getTypeArguments_mid2 = clazz.GetMethod("getTypeArguments", "()Ljava/util/List;");
            equals_mid3 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid5 = clazz.GetMethod("hashCode", "()I");
            accept_mid6 = clazz.GetMethod("accept", "(Ljavax/lang/model/type/TypeVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
            getKind_mid7 = clazz.GetMethod("getKind", "()Ljavax/lang/model/type/TypeKind;");
        }

        /// <summary>
        /// Contructs a <see cref="ErrorTypeJNIImpl"/> from an existing object.
        /// </summary>
        public ErrorTypeJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

        // abstract class javax.lang.model.element.Element asElement();
        // ()Ljavax/lang/model/element/Element;
        public javax.lang.model.element.Element asElement()
        {
            // The Element wrapper is given with its full namespace because it comes from the
            // element package.
            javax.lang.model.element.ElementJNIImpl result = new javax.lang.model.element.ElementJNIImpl(asElement_mid0.CallObject(this)); return result;
        }

        // abstract class javax.lang.model.type.TypeMirror getEnclosingType();
        // ()Ljavax/lang/model/type/TypeMirror;
        public TypeMirror getEnclosingType()
        {
            TypeMirrorJNIImpl result = new TypeMirrorJNIImpl(getEnclosingType_mid1.CallObject(this)); return result;
        }

        // abstract class java.util.List getTypeArguments();
        // ()Ljava/util/List;
        public global::java.util.List getTypeArguments()
        {
            global::java.util.ListJNIImpl result = new global::java.util.ListJNIImpl(getTypeArguments_mid2.CallObject(this)); return result;
        }

        // boolean equals(class java.lang.Object arg0);
        // (Ljava/lang/Object;)Z
        public bool equals(global::java.lang.Object arg0)
        {
            // Equality is decided by Java equals, not by .NET reference equality between two
            // wrappers.
            bool result = equals_mid3.CallBoolean(this, arg0);
            return result;
        }

        // class java.lang.String toString();
        // ()Ljava/lang/String;
        public global::java.lang.String toString()
        {
            global::java.lang.String result = new global::java.lang.String(toString_mid4.CallObject(this)); return result;
        }

        // int hashCode();
        // ()I
        public int hashCode()
        {
            // The value is the Java hash, which can differ from the .NET hash code of this
            // wrapper.
            int result = hashCode_mid5.CallInt(this);
            return result;
        }

        // abstract class java.lang.Object accept(class javax.lang.model.type.TypeVisitor arg0, class java.lang.Object arg1);
        // (Ljavax/lang/model/type/TypeVisitor;Ljava/lang/Object;)Ljava/lang/Object;
        public global::java.lang.Object accept(TypeVisitor arg0, global::java.lang.Object arg1)
        {
            // The visitor's result is wrapped as a plain Object, whatever its real type is on the
            // Java side.
            global::java.lang.Object result = new global::java.lang.Object(accept_mid6.CallObject(this, arg0, arg1)); return result;
        }

        // class javax.lang.model.type.TypeKind getKind();
        // ()Ljavax/lang/model/type/TypeKind;
        public TypeKind getKind()
        {
            // TypeKind is a class that wraps an enum, not a .NET enum, so two results have to be
            // compared through the Java enum and not by wrapper reference.
            TypeKind result = new TypeKind(getKind_mid7.CallObject(this)); return result;
        }

    }

}
