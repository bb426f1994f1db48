/*
 * Wraps a Java file-access permission so C# code can build one from a path and an action list and
 * then query it, with each call forwarded over JNI to the Java object. Method IDs are resolved
 * once in the static constructor and reused by every instance. Results that are Java objects come
 * back as raw references and are rewrapped in C# proxy types before returning.
 */
using System;
using Caffeine.Jni;
using Object = java.lang.Object;
using Permission = java.security.Permission;
using PermissionCollection = java.security.PermissionCollection;
using PermissionCollectionJNIImpl = java.security.PermissionCollectionJNIImpl;
using String = java.lang.String;

namespace java.io {

        public sealed class FilePermission : Permission, Serializable
        {
                private static readonly JClass clazz;
                private static readonly JConstructor ctor0;
                private static readonly JMethod equals_mid0;
                private static readonly JMethod hashCode_mid1;
                private static readonly JMethod getActions_mid2;
                private static readonly JMethod implies_mid3;
                private static readonly JMethod newPermissionCollection_mid4;

                static FilePermission()
                {
                        clazz = JClass.ForName("java/io/FilePermission");
                        // The only public constructor takes two java.lang.String arguments: the
                        // path and the comma-separated actions, such as "read,write".
                        ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
                        equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
                        hashCode_mid1 = clazz.GetMethod("hashCode", "()I");
                        getActions_mid2 = clazz.GetMethod("getActions", "()Ljava/lang/String;");
                        implies_mid3 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
                        newPermissionCollection_mid4 = clazz.GetMethod("newPermissionCollection", "()Ljava/security/PermissionCollection;");
                }

                public FilePermission(String arg0, String arg1) : base(ctor0, arg0, arg1) { }

                protected FilePermission(JConstructor ctr, params object[] args) : base(ctr, args) { }
                public FilePermission(JObject other) : base(other) { }

                public static new JClass JClass
                {
                        get { return clazz; }
                }

                public override bool equals(Object arg0)
                {
                        return equals_mid0.CallBoolean(this, arg0);
                }
                public override int hashCode()
                {
                        return hashCode_mid1.CallInt(this);
                }
                public override String getActions()
                {
                        // Wraps the returned reference in a fresh String proxy on each call.
                        return new String(getActions_mid2.CallObject(this));
                }
                public override bool implies(Permission arg0)
                {
                        // The check runs entirely in Java; arg0 is passed through as its Java
                        // reference.
                        return implies_mid3.CallBoolean(this, arg0);
                }
                public override PermissionCollection newPermissionCollection()
                {
                        // The result is wrapped in the generic PermissionCollectionJNIImpl rather
                        // than a file-specific wrapper, so only the PermissionCollection members
                        // are reachable from it.
                        return new PermissionCollectionJNIImpl(newPermissionCollection_mid4.CallObject(this));
                }
        }
}
