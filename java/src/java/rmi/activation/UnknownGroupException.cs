/*
 * Wraps java/rmi/activation/UnknownGroupException, whose only resolved Java constructor takes a
 * message string; the handle is looked up once in the static constructor and handed to the
 * ActivationException base.
 */
using Caffeine.Jni;
using java.io;
using java.lang;
using System;
using java.rmi.server;
using java.security;
using java.util;

namespace java.rmi.activation
{
    public class UnknownGroupException : ActivationException
    {
        private readonly static JClass clazz;
        private readonly static JConstructor ctor0;
        static UnknownGroupException()
        {
            clazz = JClass.ForName("java/rmi/activation/UnknownGroupException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public UnknownGroupException(java.lang.String arg0) : base(ctor0, arg0) { }
        protected UnknownGroupException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Wraps a Java exception object that already exists rather than creating one.
        /// </summary>
        public UnknownGroupException(Caffeine.Jni.JObject other) : base(other) { }
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
