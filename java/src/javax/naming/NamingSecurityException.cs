/*
 * Base wrapper, abstract in C#, for Java naming exceptions such as the authentication one in this
 * document. Its message and no-argument constructors forward to Java but can only run through a
 * subclass. The protected constructor lets subclasses pass their own resolved constructor instead.
 */
using Caffeine.Jni;

namespace javax.naming
{
    public abstract class NamingSecurityException : javax.naming.NamingException
    {
        private static readonly JClass clazz = JClass.ForName("javax/naming/NamingSecurityException");
        private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        private static readonly JConstructor ctor1 = clazz.GetConstructor("()V");
        public NamingSecurityException(global::java.lang.String arg0) : base(ctor0, arg0) { }
        public NamingSecurityException() : base(ctor1) { }
        protected NamingSecurityException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public NamingSecurityException(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }
    }
}
