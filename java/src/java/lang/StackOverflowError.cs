/*
 * Wraps the Java stack-overflow error class, resolving its two constructors once in the static
 * constructor so C# code can create a new error, with or without a message, or wrap an existing
 * reference.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.lang
{
    public class StackOverflowError : VirtualMachineError
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static StackOverflowError()
        {
            clazz = JClass.ForName("java/lang/StackOverflowError");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public StackOverflowError() : base(ctor0)
        {
        }
        /// <summary>
        /// arg0 becomes the Java detail message.
        /// </summary>
        public StackOverflowError(String arg0) : base(ctor1, arg0)
        {
        }
        protected StackOverflowError(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public StackOverflowError(JObject other): base(other)
        {
        }
        public static JClass JClass { get { return clazz; } }
    }
}
