/*
 * Exposes the Java RejectedExecutionException to C#. The static constructor resolves the class and
 * a handle for each of its four Java constructors by descriptor. Each public constructor hands its
 * handle and arguments to the RuntimeException base, which creates the Java object, while the
 * JObject constructor wraps an existing exception.
 */
using System;
using Caffeine.Jni;

namespace java.util.concurrent
{
    public class RejectedExecutionException : java.lang.RuntimeException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;

        static RejectedExecutionException()
        {
            clazz = JClass.ForName("java/util/concurrent/RejectedExecutionException");
            // Handle order differs from ConcurrentModificationException: here ctor0 takes only a
            // cause and ctor1 takes a message and a cause, so match each public constructor to its
            // descriptor, not to its index.
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");

        }
        public RejectedExecutionException(java.lang.Throwable arg0) : base(ctor0, arg0)
        {
        }
        public RejectedExecutionException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1)
        {
        }
        public RejectedExecutionException(java.lang.String arg0) : base(ctor2, arg0)
        {
        }
        public RejectedExecutionException() : base(ctor3)
        {
        }
        protected RejectedExecutionException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public RejectedExecutionException(JObject other) : base(other) { }
        public static new JClass JClass { get { return clazz; } }
    }
}
