/*
 * Proxy for a Java file-system exception that carries a single path string. Its string constructor
 * creates a new Java object through the one constructor handle resolved at class load. The JObject
 * constructor adopts an existing Java reference, and the protected constructor lets subclasses
 * supply their own handle.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file
{
    public class DirectoryNotEmptyException
        : FileSystemException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        static DirectoryNotEmptyException()
        {
            clazz = JClass.ForName("java/nio/file/DirectoryNotEmptyException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public DirectoryNotEmptyException(java.lang.String arg0)
            : base(ctor0, new object[] {arg0})
        {
        }

        protected DirectoryNotEmptyException(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public DirectoryNotEmptyException(JObject other)
            : base(other)
        {
        }
        public static JClass JClass
        {
            get { return clazz; }
        }


    }
}
