/*
 * Wraps the Java enum WebParam$Mode, the nested enum of javax.jws.WebParam, and exposes its two
 * static lookups by calling them with null in place of an instance.
 */
using Caffeine.Jni;
using java.lang;
namespace javax.jws
{
    public sealed class WebParam_Mode : Enum
    {
        private static readonly JClass clazz;
        private static readonly JMethod values_mid0;
        private static readonly JMethod valueOf_mid1;
        static WebParam_Mode()
        {
            clazz = JClass.ForName("javax/jws/WebParam$Mode");
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljavax/jws/WebParam$Mode;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljavax/jws/WebParam$Mode;");
        }

        protected WebParam_Mode(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public WebParam_Mode(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Fetches the Java array on every call and hands back its elements as a C# array.
        /// </summary>
        public static WebParam_Mode[] values()
        {
            JObjectArray res1 = new JObjectArray(values_mid0.CallObject(null));
            return (WebParam_Mode[])(object)res1.Elements;
        }

        /// <summary>
        /// The name is passed to Java unchanged, so matching follows Java's exact, case-sensitive
        /// constant names.
        /// </summary>
        public static WebParam_Mode valueOf(String arg0)
        {
            WebParam_Mode res = new WebParam_Mode(valueOf_mid1.CallObject(null, arg0));
            return res;
        }
    }
}
