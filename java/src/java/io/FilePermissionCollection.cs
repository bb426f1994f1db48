/*
 * Proxies a Java collection of file permissions held in the JVM, letting C# add permissions,
 * enumerate them and test whether the held permissions cover another. Java method IDs are looked
 * up once in the static constructor, and each member then invokes the matching ID on this object.
 */
using System;
using Caffeine.Jni;
using Enumeration = java.util.Enumeration;
using EnumerationJNIImpl = java.util.EnumerationJNIImpl;
using Permission = java.security.Permission;
using PermissionCollection = java.security.PermissionCollection;
using PermissionCollectionJNIImpl = java.security.PermissionCollectionJNIImpl;

namespace java.io {

        internal sealed class FilePermissionCollection : PermissionCollection, Serializable
        {
                private static readonly JClass clazz;
                private static readonly JConstructor ctor0;
                private static readonly JMethod add_mid0;
                private static readonly JMethod elements_mid1;
                private static readonly JMethod implies_mid2;

                static FilePermissionCollection()
                {
                        clazz = JClass.ForName("java/io/FilePermissionCollection");
                        ctor0 = clazz.GetConstructor("()V");
                        add_mid0 = clazz.GetMethod("add", "(Ljava/security/Permission;)V");
                        elements_mid1 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
                        implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
                }

                /// <summary>
                /// Builds an empty Java collection through the no-argument constructor "()V".
                /// </summary>
                public FilePermissionCollection() : base(ctor0) { }

                protected FilePermissionCollection(JConstructor ctr, params object[] args) : base(ctr, args) { }
                public FilePermissionCollection(JObject other) : base(other) { }

                public static new JClass JClass
                {
                        get { return clazz; }
                }

                public override void add(Permission arg0)
                {
                        // Mutates the Java-side collection, so later elements and implies calls
                        // see arg0.
                        add_mid0.CallVoid(this, arg0);
                }
                public override Enumeration elements()
                {
                        // Each call wraps the Java Enumeration in a new EnumerationJNIImpl, so two
                        // calls give separate C# wrappers.
                        return new EnumerationJNIImpl(elements_mid1.CallObject(this));
                }
                public override bool implies(Permission arg0)
                {
                        // The decision is made by the Java collection over everything added so
                        // far.
                        return implies_mid2.CallBoolean(this, arg0);
                }
        }
}
