/*
 * Lets C# code call the Java TypeMirror interface's methods on a Java object it holds through JNI.
 * A static constructor resolves the Java interface and one handle per method, once. Each instance
 * method then calls one cached handle on the wrapped reference and wraps any object result in a C#
 * type. The static handles are the only shared state, so instances differ only by the Java
 * reference given to the constructor.
 */
namespace javax.lang.model.type
{
        using System;
        public sealed class TypeMirrorJNIImpl:java.lang.Object,TypeMirror
        {
                private static readonly Caffeine.Jni.JClass clazz;
                private static readonly Caffeine.Jni.JMethod equals_mid0;
                private static readonly Caffeine.Jni.JMethod toString_mid1;
                private static readonly Caffeine.Jni.JMethod hashCode_mid2;
                private static readonly Caffeine.Jni.JMethod accept_mid3;
                private static readonly Caffeine.Jni.JMethod getKind_mid4;
                /// <summary>
                /// C# runs this once, before the first instance or static member is used. The
                /// descriptors are JNI signatures: "()I", for example, is a method with no
                /// arguments that returns int. A descriptor must match the Java declaration exactly
                /// or it will not resolve.
                /// </summary>
                static TypeMirrorJNIImpl()
                {
                        clazz = Caffeine.Jni.JClass.ForName("javax/lang/model/type/TypeMirror");
                        equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
                        toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
                        hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
                        accept_mid3 = clazz.GetMethod("accept", "(Ljavax/lang/model/type/TypeVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
                        getKind_mid4 = clazz.GetMethod("getKind", "()Ljavax/lang/model/type/TypeKind;");
                }
                /// <summary>
                /// Wraps an existing Java reference; no Java object is created here.
                /// </summary>
                public TypeMirrorJNIImpl(Caffeine.Jni.JObject other):base(other)
                {
                }
                public static Caffeine.Jni.JClass JClass
                {
                        get
                        {
                                return clazz;
                        }
                }
                public bool equals(java.lang.Object arg0)
                {
                        return equals_mid0.CallBoolean((Caffeine.Jni.JObject)this, (object)arg0);
                }
                public java.lang.String toString()
                {
                        return new java.lang.String(toString_mid1.CallObject((Caffeine.Jni.JObject)this, new object[] {}));
                }
                public int hashCode()
                {
                        return hashCode_mid2.CallInt((Caffeine.Jni.JObject)this, new object[] {});
                }
                /// <summary>
                /// The visitor and the extra argument are passed as two separate arguments, in
                /// descriptor order. The result is typed as java.lang.Object whatever the visitor
                /// returns.
                /// </summary>
                public java.lang.Object accept(TypeVisitor arg0, java.lang.Object arg1)
                {
                        return new java.lang.Object(accept_mid3.CallObject((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1));
                }
                public TypeKind getKind()
                {
                        // The returned reference is wrapped in TypeKind directly, because TypeKind
                        // is the concrete class named in the descriptor.
                        return new TypeKind(getKind_mid4.CallObject((Caffeine.Jni.JObject)this, new object[] {}));
                }
        }
}
