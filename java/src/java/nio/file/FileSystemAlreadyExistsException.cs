/*
 * Wraps the Java class java/nio/file/FileSystemAlreadyExistsException as a .NET exception type.
 * The static constructor resolves the class and its no-argument and String constructors once. Each
 * public constructor passes the matching handle to the RuntimeException base, which creates the
 * Java object.
 */
using System;
using Caffeine.Jni;
using java.io;
using java.lang;

namespace java.nio.file
{
    public class FileSystemAlreadyExistsException : RuntimeException
    {
        private readonly static JClass clazz;
        private readonly static JConstructor ctor0;
        private readonly static JConstructor ctor1;
        static FileSystemAlreadyExistsException()
        {
            clazz = JClass.ForName("java/nio/file/FileSystemAlreadyExistsException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public FileSystemAlreadyExistsException() : base(ctor0) {}
        
        public FileSystemAlreadyExistsException(java.lang.String arg0) : base(ctor1, arg0) {}
        
        protected FileSystemAlreadyExistsException(JConstructor ctr, params object[] args) : base(ctr, args) {}
        /// <summary>
        /// Wraps an existing Java object reference instead of creating a new one.
        /// </summary>
        public FileSystemAlreadyExistsException(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
