/*
 * Wraps three Java types from java.nio.file.attribute: a group principal, the file owner view and
 * the AclEntryType enum. Each resolves its Java class and method handles once in a static
 * constructor and forwards calls through them. The two interface implementations only wrap
 * existing Java references, while the enum can also be obtained from a name through valueOf.
 * Results that are Java objects come back in new wrappers, such as UserPrincipalJNIImpl for
 * getOwner.
 */
namespace java.nio.file.attribute
{
    using global::System;
    using global::Caffeine.Jni;

    /// <summary>
    /// Implements GroupPrincipal together with UserPrincipal and Principal. getName is its only
    /// member beyond equals, toString and hashCode.
    /// </summary>
    public sealed class GroupPrincipalJNIImpl : global::java.lang.Object, global::java.nio.file.attribute.GroupPrincipal, global::java.nio.file.attribute.UserPrincipal, global::java.security.Principal
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod equals_mid0;
        private static readonly Caffeine.Jni.JMethod toString_mid1;
        private static readonly Caffeine.Jni.JMethod hashCode_mid2;
        private static readonly Caffeine.Jni.JMethod getName_mid3;
        
        static GroupPrincipalJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/GroupPrincipal");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            getName_mid3 = clazz.GetMethod("getName", "()Ljava/lang/String;");
        }
        
        public GroupPrincipalJNIImpl(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
        
        public bool equals(global::java.lang.Object arg0)
        {
            return equals_mid0.CallBoolean(this, arg0);
        }
        
        /// <summary>
        /// Declared new, so this method hides any inherited toString instead of overriding it. Only
        /// callers holding a GroupPrincipalJNIImpl reference are sure to reach this forwarding
        /// call.
        /// </summary>
        public new global::java.lang.String toString()
        {
            return new global::java.lang.String(toString_mid1.CallObject(this));
        }
        
        public int hashCode()
        {
            return hashCode_mid2.CallInt(this);
        }
        
        public global::java.lang.String getName()
        {
            return new global::java.lang.String(getName_mid3.CallObject(this));
        }
    }
}

namespace java.nio.file.attribute
{
    using global::System;
    using global::Caffeine.Jni;

    public sealed class FileOwnerAttributeViewJNIImpl : global::java.lang.Object, global::java.nio.file.attribute.FileOwnerAttributeView, global::java.nio.file.attribute.FileAttributeView, global::java.nio.file.attribute.AttributeView
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod name_mid0;
        private static readonly Caffeine.Jni.JMethod getOwner_mid1;
        private static readonly Caffeine.Jni.JMethod setOwner_mid2;
        
        static FileOwnerAttributeViewJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/FileOwnerAttributeView");
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
            getOwner_mid1 = clazz.GetMethod("getOwner", "()Ljava/nio/file/attribute/UserPrincipal;");
            setOwner_mid2 = clazz.GetMethod("setOwner", "(Ljava/nio/file/attribute/UserPrincipal;)V");
        }
        
        public FileOwnerAttributeViewJNIImpl(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
        
        public global::java.lang.String name()
        {
            return new global::java.lang.String(name_mid0.CallObject(this));
        }
        
        /// <summary>
        /// The Java method's declared return type is UserPrincipal, so the result is always wrapped
        /// as UserPrincipalJNIImpl, even when the Java object is a group principal.
        /// </summary>
        public global::java.nio.file.attribute.UserPrincipal getOwner()
        {
            return new UserPrincipalJNIImpl(getOwner_mid1.CallObject(this));
        }
        
        /// <summary>
        /// arg0 is passed to the Java setOwner unchanged; no check happens on the .NET side.
        /// </summary>
        public void setOwner(global::java.nio.file.attribute.UserPrincipal arg0)
        {
            setOwner_mid2.CallVoid(this, arg0);
        }
    }
}

namespace java.nio.file.attribute
{
    using global::System;
    using global::Caffeine.Jni;

    /// <summary>
    /// Wraps the Java enum AclEntryType. No constants are cached in .NET fields, so each values or
    /// valueOf call yields new wrapper objects.
    /// </summary>
    public sealed class AclEntryType : global::java.lang.Enum
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod values_mid0;
        private static readonly Caffeine.Jni.JMethod valueOf_mid1;
        
        static AclEntryType()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/AclEntryType");
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/nio/file/attribute/AclEntryType;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/nio/file/attribute/AclEntryType;");
        }
        
        protected AclEntryType(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        public AclEntryType(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
        
        public static global::java.nio.file.attribute.AclEntryType[] values()
        {
            // The returned Java array is wrapped in a JObjectArray, and its Elements are cast
            // through System.Array to AclEntryType[]. That cast compiles for any array type but
            // succeeds at run time only if Elements really is an AclEntryType array.
            return (global::java.nio.file.attribute.AclEntryType[])(System.Array)new Caffeine.Jni.JObjectArray(values_mid0.CallObject(null)).Elements;
        }
        
        public static global::java.nio.file.attribute.AclEntryType valueOf(global::java.lang.String arg0)
        {
            // The name in arg0 goes to the Java static valueOf, and each call wraps the resulting
            // constant in a new AclEntryType.
            return new global::java.nio.file.attribute.AclEntryType(valueOf_mid1.CallObject(null, arg0));
        }
    }
}
