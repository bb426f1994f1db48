/*
 * Mirrors java/security/ProviderException as a C# subclass of java.lang.RuntimeException, with one
 * public constructor for each constructor looked up. The static constructor resolves the four
 * constructor handles by their JNI signatures, and each public overload passes the matching handle
 * and its arguments to the base constructor.
 */
using System;
using Caffeine.Jni;
namespace java.security
{

    // ==================================================================
    // ProviderException
    // ==================================================================
    public partial class ProviderException : java.lang.RuntimeException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;

        static ProviderException()
        {
            clazz = JClass.ForName("java/security/ProviderException");
            // Handle numbers follow lookup order, not argument count: ctor0 takes a Throwable
            // alone, ctor1 a String and a Throwable, ctor2 a String alone and ctor3 nothing.
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
        }

        public ProviderException(java.lang.Throwable arg0) : base(ctor0, arg0)
        {
        }

        public ProviderException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1)
        {
        }

        public ProviderException(java.lang.String arg0) : base(ctor2, arg0)
        {
        }

        public ProviderException() : base(ctor3)
        {
        }

        protected ProviderException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public ProviderException(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
