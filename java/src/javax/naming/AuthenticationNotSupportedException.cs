/*
 * Wraps a Java naming exception that has two Java constructors, one taking a message string and
 * one taking nothing. Each is looked up once by descriptor, and the C# constructor that is called
 * picks which one runs.
 */
using Caffeine.Jni;

namespace javax.naming
{
    public class AuthenticationNotSupportedException : javax.naming.NamingSecurityException
    {
        private static readonly JClass clazz = JClass.ForName("javax/naming/AuthenticationNotSupportedException");
        private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        private static readonly JConstructor ctor1 = clazz.GetConstructor("()V");
        public AuthenticationNotSupportedException(global::java.lang.String arg0) : base(ctor0, arg0) { }
        /// <summary>
        /// Passing no extra arguments selects the no-argument Java constructor held in ctor1.
        /// </summary>
        public AuthenticationNotSupportedException() : base(ctor1) { }
        protected AuthenticationNotSupportedException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public AuthenticationNotSupportedException(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }
    }
}
