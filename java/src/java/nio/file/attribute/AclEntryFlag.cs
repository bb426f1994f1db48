/*
 * Proxy for a Java enum whose static values and valueOf methods are reached through static method
 * handles. They are called with a null receiver because no instance is involved.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file.attribute
{
    public sealed class AclEntryFlag
        : java.lang.Enum
    {
        private static readonly JClass clazz;
        private static readonly JMethod values_mid0;
        private static readonly JMethod valueOf_mid1;
        static AclEntryFlag()
        {
            clazz = JClass.ForName("java/nio/file/attribute/AclEntryFlag");
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/nio/file/attribute/AclEntryFlag;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/nio/file/attribute/AclEntryFlag;");
        }

        protected AclEntryFlag(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public AclEntryFlag(JObject other)
            : base(other)
        {
        }
        public static JClass JClass
        {
            get { return clazz; }
        }

        public static AclEntryFlag[] values()
        {
            // Wraps the returned Java array as a JObjectArray and reinterprets its Elements as an
            // AclEntryFlag array.
            return (AclEntryFlag[])(object)((global::Caffeine.Jni.JArray)new global::Caffeine.Jni.JObjectArray(values_mid0.CallObject(null))).Elements;
        }
        public static AclEntryFlag valueOf(java.lang.String arg0)
        {
            // Java's valueOf throws for a name that matches no constant exactly, including case.
            return new AclEntryFlag(valueOf_mid1.CallObject(null, new object[] {arg0}));
        }



    }
}
