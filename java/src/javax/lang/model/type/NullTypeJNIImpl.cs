/*
 * Wraps a Java javax.lang.model.type.NullType reference for calls from C#. The static constructor
 * resolves the interface and five method handles by name and JNI descriptor. Each instance method
 * invokes its handle on the wrapped reference, returning bool and int results directly and
 * wrapping reference results in new C# proxies.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.type {
    public sealed class NullTypeJNIImpl : java.lang.Object, NullType, ReferenceType, TypeMirror {
        private static readonly JClass clazz;
        private static readonly JMethod equals_mid0;
        private static readonly JMethod toString_mid1;
        private static readonly JMethod hashCode_mid2;
        private static readonly JMethod accept_mid3;
        private static readonly JMethod getKind_mid4;

        /// <summary>
        /// Runs once before the type is first used. For example "()I" selects the hashCode that
        /// takes no arguments and returns a Java int, which CallInt reads below.
        /// </summary>
        static NullTypeJNIImpl() {
            clazz = JClass.ForName("javax/lang/model/type/NullType");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            accept_mid3 = clazz.GetMethod("accept", "(Ljavax/lang/model/type/TypeVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
            getKind_mid4 = clazz.GetMethod("getKind", "()Ljavax/lang/model/type/TypeKind;");
        }

        /// <summary>
        /// Wraps an existing reference, such as the one TypesJNIImpl.getNullType produces; no Java
        /// object is created here.
        /// </summary>
        public NullTypeJNIImpl(JObject other)
            : base(other) {}
        public static JClass JClass {
            get { return clazz; }
        }

        public bool equals(java.lang.Object arg0)
        {
            bool __ret = equals_mid0.CallBoolean(this, arg0);
            return __ret;
        }

        public java.lang.String toString()
        {
            java.lang.String __ret = new java.lang.String(toString_mid1.CallObject(this));
            return __ret;
        }

        public int hashCode()
        {
            int __ret = hashCode_mid2.CallInt(this);
            return __ret;
        }

        public java.lang.Object accept(javax.lang.model.type.TypeVisitor arg0, java.lang.Object arg1)
        {
            java.lang.Object __ret = new java.lang.Object(accept_mid3.CallObject(this, arg0, arg1));
            return __ret;
        }

        public javax.lang.model.type.TypeKind getKind()
        {
            // The returned enum constant is wrapped in a new TypeKind object on every call. Two
            // calls therefore give distinct C# objects even for the same constant, so C# reference
            // comparison does not tell whether the constants match.
            javax.lang.model.type.TypeKind __ret = new javax.lang.model.type.TypeKind(getKind_mid4.CallObject(this));
            return __ret;
        }
    }
}
