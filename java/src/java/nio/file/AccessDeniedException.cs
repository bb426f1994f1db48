/*
 * Proxy for a Java file-system exception. The two public string constructors create a new Java
 * object through handles looked up once in the static constructor, and the JObject constructor
 * adopts an existing Java reference.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file
{
    public class AccessDeniedException
        : FileSystemException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static AccessDeniedException()
        {
            clazz = JClass.ForName("java/nio/file/AccessDeniedException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        }
        public AccessDeniedException(java.lang.String arg0)
            : base(ctor0, new object[] {arg0})
        {
        }

        /// <summary>
        /// Arguments go in the Java order of file, other file and reason, matching the three-string
        /// signature.
        /// </summary>
        public AccessDeniedException(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
            : base(ctor1, new object[] {arg0,arg1,arg2})
        {
        }

        protected AccessDeniedException(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public AccessDeniedException(JObject other)
            : base(other)
        {
        }
        public static JClass JClass
        {
            get { return clazz; }
        }


    }
}
