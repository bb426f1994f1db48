/*
 * Wraps a reference to a Java object of the javax.lang.model.type.ExecutableType interface so that
 * C# code can call its methods through JNI. The static constructor resolves the Java interface and
 * one method handle per wrapped method, each keyed by name and JNI descriptor. Each instance
 * method then calls its handle on the wrapped reference and converts the result. Boolean and int
 * results are returned directly, while reference results come back as JObject and are wrapped in a
 * new C# proxy such as ListJNIImpl, TypeMirrorJNIImpl or TypeKind.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.type {
    public sealed class ExecutableTypeJNIImpl : java.lang.Object, ExecutableType, TypeMirror {
        /// <summary>
        /// Handle for the Java interface type itself. Every method handle below is looked up from
        /// it, and the static JClass property exposes it.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JMethod getParameterTypes_mid0;
        private static readonly JMethod getReturnType_mid1;
        private static readonly JMethod getThrownTypes_mid2;
        private static readonly JMethod getTypeVariables_mid3;
        private static readonly JMethod equals_mid4;
        private static readonly JMethod toString_mid5;
        private static readonly JMethod hashCode_mid6;
        private static readonly JMethod accept_mid7;
        private static readonly JMethod getKind_mid8;

        /// <summary>
        /// C# runs this once, before the first instance is built or JClass is read, so every handle
        /// is set before any wrapper method uses it. Each descriptor fixes the Java overload: for
        /// example "()Ljava/util/List;" means no parameters and a java.util.List result.
        /// </summary>
        static ExecutableTypeJNIImpl() {
            clazz = JClass.ForName("javax/lang/model/type/ExecutableType");
            getParameterTypes_mid0 = clazz.GetMethod("getParameterTypes", "()Ljava/util/List;");
            getReturnType_mid1 = clazz.GetMethod("getReturnType", "()Ljavax/lang/model/type/TypeMirror;");
            getThrownTypes_mid2 = clazz.GetMethod("getThrownTypes", "()Ljava/util/List;");
            getTypeVariables_mid3 = clazz.GetMethod("getTypeVariables", "()Ljava/util/List;");
            equals_mid4 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid5 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid6 = clazz.GetMethod("hashCode", "()I");
            accept_mid7 = clazz.GetMethod("accept", "(Ljavax/lang/model/type/TypeVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
            getKind_mid8 = clazz.GetMethod("getKind", "()Ljavax/lang/model/type/TypeKind;");
        }

        /// <summary>
        /// Adopts an existing Java reference rather than creating a Java object, because the
        /// interface has no constructor to call.
        /// </summary>
        public ExecutableTypeJNIImpl(JObject other)
            : base(other) {}
        public static JClass JClass {
            get { return clazz; }
        }

        public java.util.List getParameterTypes()
        {
            // The returned java.util.List reference is wrapped in ListJNIImpl; it is not converted
            // into a C# collection.
            java.util.List __ret = new java.util.ListJNIImpl(getParameterTypes_mid0.CallObject(this));
            return __ret;
        }

        public javax.lang.model.type.TypeMirror getReturnType()
        {
            javax.lang.model.type.TypeMirror __ret = new javax.lang.model.type.TypeMirrorJNIImpl(getReturnType_mid1.CallObject(this));
            return __ret;
        }

        public java.util.List getThrownTypes()
        {
            java.util.List __ret = new java.util.ListJNIImpl(getThrownTypes_mid2.CallObject(this));
            return __ret;
        }

        public java.util.List getTypeVariables()
        {
            java.util.List __ret = new java.util.ListJNIImpl(getTypeVariables_mid3.CallObject(this));
            return __ret;
        }

        public bool equals(java.lang.Object arg0)
        {
            // Equality is decided by the Java object's equals, not by comparing C# wrappers; arg0
            // is handed over as given.
            bool __ret = equals_mid4.CallBoolean(this, arg0);
            return __ret;
        }

        public java.lang.String toString()
        {
            java.lang.String __ret = new java.lang.String(toString_mid5.CallObject(this));
            return __ret;
        }

        public int hashCode()
        {
            int __ret = hashCode_mid6.CallInt(this);
            return __ret;
        }

        public java.lang.Object accept(javax.lang.model.type.TypeVisitor arg0, java.lang.Object arg1)
        {
            // The visitor and its extra argument are passed through as Java references. Whatever
            // the visitor returns is wrapped as a plain java.lang.Object, so a C# cast to a
            // narrower wrapper type will not succeed.
            java.lang.Object __ret = new java.lang.Object(accept_mid7.CallObject(this, arg0, arg1));
            return __ret;
        }

        public javax.lang.model.type.TypeKind getKind()
        {
            javax.lang.model.type.TypeKind __ret = new javax.lang.model.type.TypeKind(getKind_mid8.CallObject(this));
            return __ret;
        }
    }
}
