/*
 * Exposes Java's java.lang.IllegalStateException to C# as a subclass of the RuntimeException
 * proxy. The static constructor runs once before first use. It finds the Java class by its
 * slash-separated name and resolves one constructor handle per JNI signature. Each public C#
 * constructor passes the matching handle and its arguments up the base chain. The JClass property
 * hides the inherited one, so callers get this class's handle.
 */
using System;
using Caffeine.Jni;
using Caffeine.Extension;
namespace java.lang {
    public class IllegalStateException: RuntimeException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        static IllegalStateException() {
            clazz = JClass.ForName("java/lang/IllegalStateException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
        }
        /// <summary>
        /// Handles are paired with overloads by descriptor, not by index: ctor0 is the (Throwable)
        /// form and ctor3 the no-argument form.
        /// </summary>
        public IllegalStateException(Throwable arg0): base(ctor0, arg0) {}
        public IllegalStateException(String arg0, Throwable arg1): base(ctor1, arg0, arg1) {}
        public IllegalStateException(String arg0): base(ctor2, arg0) {}
        public IllegalStateException(): base(ctor3) {}
        protected IllegalStateException(JConstructor ctr, params object[] args): base(ctr, args) {}
        public IllegalStateException(JObject other): base(other) {}
        public new static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
