/*
 * Wraps the Java enum com.dormeto.scaledriver.DriverType over JNI and caches three of its
 * constants as C# fields. The static constructor fills those fields by looking each name up
 * through Java's valueOf. valueOfNoThrow offers a lookup that turns a NullReferenceException into
 * a null result.
 */
namespace com.dormeto.scaledriver
{
    using Caffeine.Jni;

    /// <summary>
    /// A partial wrapper around the Java class 'com.dormeto.scaledriver.DriverType'.
    /// </summary>
    public sealed class DriverType : java.lang.Enum
    {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/scaledriver/DriverType");
        private static readonly JMethod values_mid0 = clazz.GetStaticMethod("values", "()[Lcom/dormeto/scaledriver/DriverType;");
        private static readonly JMethod valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Lcom/dormeto/scaledriver/DriverType;");
        private static readonly JMethod valueOfNoThrow_mid2 = clazz.GetStaticMethod("valueOfNoThrow", "(Ljava/lang/String;)Lcom/dormeto/scaledriver/DriverType;");
        public static readonly DriverType unknown;
        public static readonly DriverType Data;
        public static readonly DriverType ServicePort;

        protected DriverType(JConstructor ctr, params object[] args) 
            : base(ctr, args)
        {
        }

        public DriverType(JObject other) 
            : base(other)
        {
        }

        static DriverType()
        {
            // The static constructor body runs after all static field initializers, so clazz and
            // valueOf_mid1 are already resolved when these lookups call Java.
            unknown = DriverType.valueOf("unknown");
            Data = DriverType.valueOf("Data");
            ServicePort = DriverType.valueOf("ServicePort");
        }

        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        public static DriverType[] values()
        {
            JObjectArray ret = new JObjectArray(values_mid0.CallObject(null));
            return (DriverType[]) ret.Elements;
        }

        public static DriverType valueOf(java.lang.String arg0)
        {
            // Each call wraps the result in a new C# object, so a later valueOf("Data") returns a
            // different wrapper instance from the cached Data field.
            return new DriverType(valueOf_mid1.CallObject(null, arg0));
        }

        public static DriverType valueOfNoThrow(java.lang.String arg0)
        {
            try
            {
                return new DriverType(valueOfNoThrow_mid2.CallObject(null, arg0));
            }
            catch (System.NullReferenceException)
            {
                // Only a NullReferenceException leads here. Any other exception from the Java call
                // or the wrapping propagates to the caller.
                return null;
            }
        }
    }
}
