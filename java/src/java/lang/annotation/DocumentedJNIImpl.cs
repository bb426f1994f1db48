/*
 * Wraps a Java object that implements the Documented annotation interface so C# code can call its
 * methods. The method IDs are resolved once against the interface, not against a concrete class.
 * The JVM then dispatches each call to the class the wrapped object really has. Only the JObject
 * constructor exists, since an interface cannot be instantiated.
 */
using System;
using Caffeine.Jni;
using Class = java.lang.Class;
using Object = java.lang.Object;
using String = java.lang.String;

namespace java.lang.annotation {

        public sealed class DocumentedJNIImpl : Object, Documented, Annotation
        {
                private static readonly JClass clazz;
                private static readonly JMethod equals_mid0;
                private static readonly JMethod toString_mid1;
                private static readonly JMethod hashCode_mid2;
                private static readonly JMethod annotationType_mid3;

                static DocumentedJNIImpl()
                {
                        // Looking methods up on the interface works for any implementing object,
                        // because JNI method IDs resolved on an interface dispatch virtually.
                        clazz = JClass.ForName("java/lang/annotation/Documented");
                        equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
                        toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
                        hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
                        annotationType_mid3 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
                }

                public DocumentedJNIImpl(JObject other) : base(other) { }

                public static new JClass JClass
                {
                        get { return clazz; }
                }

                public bool equals(Object arg0)
                {
                        return equals_mid0.CallBoolean(this, arg0);
                }
                public String toString()
                {
                        return new String(toString_mid1.CallObject(this));
                }
                public int hashCode()
                {
                        return hashCode_mid2.CallInt(this);
                }
                public Class annotationType()
                {
                        // For an instance of this annotation, Java returns the Documented
                        // annotation type itself, wrapped here in a new Class proxy.
                        return new Class(annotationType_mid3.CallObject(this));
                }
        }
}
