/*
 * Exposes the Java ConcurrentModificationException to C#. A static constructor looks up the Java
 * class and one handle per Java constructor, each by its JNI type descriptor. Each public C#
 * constructor passes the matching handle and its arguments to the RuntimeException base, which
 * creates the Java object. The JObject constructor instead wraps an exception object that already
 * exists.
 */
using System;
using Caffeine.Jni;

namespace java.util
{
    public class ConcurrentModificationException : java.lang.RuntimeException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;

        static ConcurrentModificationException()
        {
            clazz = JClass.ForName("java/util/ConcurrentModificationException");
            // Handles are numbered in lookup order, not by argument count: ctor0 takes a message
            // and a cause, while ctor3 takes nothing.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");

        }
        public ConcurrentModificationException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor0, arg0, arg1)
        {
        }
        public ConcurrentModificationException(java.lang.Throwable arg0) : base(ctor1, arg0)
        {
        }
        public ConcurrentModificationException(java.lang.String arg0) : base(ctor2, arg0)
        {
        }
        public ConcurrentModificationException() : base(ctor3)
        {
        }
        protected ConcurrentModificationException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public ConcurrentModificationException(JObject other) : base(other) { }
        public static new JClass JClass { get { return clazz; } }
    }
}
