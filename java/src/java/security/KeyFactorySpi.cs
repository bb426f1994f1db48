/*
 * Wraps the abstract Java KeyFactorySpi class for C#: it resolves the class and its no-argument
 * ()V constructor once, and it declares no forwarding methods of its own.
 */
namespace java.security
{
    using Caffeine.Jni;

    public abstract class KeyFactorySpi : global::java.lang.Object
    {
        static readonly JClass clazz = JClass.ForName("java/security/KeyFactorySpi");
        static readonly JConstructor ctor0 = clazz.GetConstructor("()V");

        public KeyFactorySpi() : base(ctor0)
        {
        }
        protected KeyFactorySpi(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        public KeyFactorySpi(JObject other) : base(other)
        {
        }
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
