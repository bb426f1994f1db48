/*
 * Wraps java.net.URLDecoder's two static decode overloads. Each is called with a null JObject
 * receiver, and its String result is wrapped in java.lang.String. The public constructor passes
 * the no-argument Java constructor ID up the chain.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.net
{
    public class URLDecoder : java.lang.Object
    {
        private static readonly JClass clazz;

        static URLDecoder()
        {
            clazz = JClass.ForName("java/net/URLDecoder");
            ctor0 = clazz.GetConstructor("()V");
            decode_mid0 = clazz.GetStaticMethod("decode", "(Ljava/lang/String;)Ljava/lang/String;");
            decode_mid1 =
                clazz.GetStaticMethod("decode", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
        }

        public URLDecoder()
            : base(ctor0)
        {
        }

        private static readonly JConstructor ctor0;

        protected URLDecoder(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public URLDecoder(JObject other)
            : base(other)
        {
        }


        public static JClass JClass
        {
            get { return clazz; }
        }

        public static java.lang.String decode(java.lang.String arg0)
        {
            var _ret = new java.lang.String(decode_mid0.CallObject((JObject) null, arg0));
            return _ret;
        }

        private static readonly JMethod decode_mid0;

        /// <summary>
        /// The second String goes to the two-String decode overload, where in the Java API it names
        /// the character encoding. The one-argument form uses decode_mid0 instead.
        /// </summary>
        public static java.lang.String decode(java.lang.String arg0, java.lang.String arg1)
        {
            var _ret = new java.lang.String(decode_mid1.CallObject((JObject) null, arg0, arg1));
            return _ret;
        }

        private static readonly JMethod decode_mid1;
    }
}
