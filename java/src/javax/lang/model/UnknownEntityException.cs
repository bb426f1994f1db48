/*
 * Gives C# code a typed handle to a Java runtime exception class, resolving the class once and
 * forwarding both constructors unchanged to the RuntimeException wrapper.
 */
using Caffeine.Jni;

namespace javax.lang.model
{
    public class UnknownEntityException : java.lang.RuntimeException
    {
        private static readonly JClass clazz = JClass.ForName("javax/lang/model/UnknownEntityException");
        protected UnknownEntityException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public UnknownEntityException(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }
    }
}
