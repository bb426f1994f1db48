/*
 * Binds java.security.KeyStoreException through JNI. The static constructor looks up four Java
 * constructors by descriptor, and each public C# constructor forwards its arguments to the
 * matching one through the GeneralSecurityException base.
 */
using Caffeine.Jni;
using java.lang;

namespace java.security {
    public class KeyStoreException : GeneralSecurityException {
        static readonly JClass clazz;

        static readonly JConstructor ctor0;
        static readonly JConstructor ctor1;
        static readonly JConstructor ctor2;
        static readonly JConstructor ctor3;

        static KeyStoreException() {
            clazz = JClass.ForName("java/security/KeyStoreException");

            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
        }

        /// <summary>
        /// Each overload maps to one descriptor: a lone Throwable goes to ctor0, a message plus a
        /// cause to ctor1, a message only to ctor2, and no arguments to ctor3.
        /// </summary>
        public KeyStoreException(Throwable arg0)
            : base(ctor0, arg0) { }
        public KeyStoreException(String/*!*/ arg0, Throwable arg1)
            : base(ctor1, arg0, arg1) { }
        public KeyStoreException(String/*!*/ arg0)
            : base(ctor2, arg0) { }
        public KeyStoreException()
            : base(ctor3) { }

        protected KeyStoreException(JConstructor ctr, params object[] args)
            : base(ctr, args) {
        }

        public KeyStoreException(JObject other)
            : base(other) {
        }

        public static JClass JClass { get { return clazz; } }
        
    }
}
