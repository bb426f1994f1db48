/*
 * Exposes Java's DigestException class to .NET through JNI. Each new-object constructor passes a
 * cached Java constructor handle and its arguments to the GeneralSecurityException base, which
 * builds the Java object. The JObject constructor instead adopts a reference that already exists.
 */
namespace java.security
{
	using java.util;
	using java.lang;
    using Caffeine.Jni;

    public class DigestException : GeneralSecurityException
    {
        private static readonly JClass clazz = JClass.ForName("java/security/DigestException");
        /// <summary>
        /// The handles are resolved once, when the type's static fields initialize, from JNI
        /// descriptors; this one takes a Throwable cause and returns void.
        /// </summary>
        private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
        private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
        private static readonly JConstructor ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
        private static readonly JConstructor ctor3 = clazz.GetConstructor("()V");

        public DigestException(java.lang.Throwable arg0)
            : base(ctor0, arg0)
        {

        }

        public DigestException(java.lang.String arg0, java.lang.Throwable arg1)
            : base(ctor1, arg0, arg1)
        {

        }

        public DigestException(java.lang.String arg0)
            : base(ctor2, arg0)
        {

        }

        public DigestException()
            : base(ctor3)
        {

        }
        protected DigestException(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {

        }

        public DigestException(JObject other)
            : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
