/*
 * Wraps the Java JarException, a subclass of ZipException. The static constructor resolves its
 * class and its two constructors, one with no arguments and one taking a message, once. The public
 * constructors hand the chosen handle up the base chain, so the Java object is created as a
 * JarException.
 */
using System;
using Caffeine.Jni;

namespace java.util.jar
{
    public class JarException : java.util.zip.ZipException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;

        static JarException()
        {
            clazz = JClass.ForName("java/util/jar/JarException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");

        }
        public JarException() : base(ctor0)
        {
        }
        public JarException(java.lang.String arg0) : base(ctor1, arg0)
        {
        }
        protected JarException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public JarException(JObject other) : base(other) { }
        public static new JClass JClass { get { return clazz; } }
    }
}
