/*
 * Wraps the Java enum java/sql/ClientInfoStatus. Only the static methods values and valueOf are
 * resolved, and they are called with null as the target because they belong to the class, not to
 * an instance. No public constructor creates a new constant, so instances come from those two
 * methods or from wrapping an existing JObject.
 */
using System;
using Caffeine.Jni;
namespace java.sql
{

    // ==================================================================
    // ClientInfoStatus
    // ==================================================================
    public sealed partial class ClientInfoStatus : java.lang.Enum
    {
        private static readonly JClass clazz;
        private static readonly JMethod values_mid0;
        private static readonly JMethod valueOf_mid1;

        static ClientInfoStatus()
        {
            clazz = JClass.ForName("java/sql/ClientInfoStatus");
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/sql/ClientInfoStatus;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/sql/ClientInfoStatus;");
        }

        protected ClientInfoStatus(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public ClientInfoStatus(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        public static ClientInfoStatus[] values()
        {
            // The returned Java array is wrapped in JObjectArray, and its elements are cast to the
            // C# array type.
            var jarray = new JObjectArray(values_mid0.CallObject(null));
            return (ClientInfoStatus[])jarray.Elements;
        }

        public static ClientInfoStatus valueOf(java.lang.String arg0)
        {
            ClientInfoStatus result = new ClientInfoStatus(valueOf_mid1.CallObject(null, arg0));
            return result;
        }

    }
}
