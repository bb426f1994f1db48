/*
 * Binds the Java Callback interface to C# with no callable methods; the class handle is resolved
 * once in the static constructor and exposed through the JClass property.
 */
using System;
using Caffeine.Jni;

namespace javax.security.auth.callback
{
    public sealed class CallbackJNIImpl : java.lang.Object, Callback
    {
        private static readonly JClass clazz;
        static CallbackJNIImpl()
        {
            clazz = JClass.ForName("javax/security/auth/callback/Callback");
        }

        public CallbackJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
    }
}
