/*
 * Wraps the Java exception java/nio/file/FileSystemNotFoundException. The static constructor
 * resolves both Java constructors, the one with no arguments and the one with a message. The
 * public C# constructors pick between them by their parameters.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.file
{    
    public class FileSystemNotFoundException : global::java.lang.RuntimeException
    {
        private static readonly JClass clazz;
                
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        
        static FileSystemNotFoundException()
        {   
            clazz = JClass.ForName("java/nio/file/FileSystemNotFoundException");
            
            ctor0 = clazz.GetConstructor("()V");
            // The descriptor "(Ljava/lang/String;)V" selects the constructor that takes a single
            // String message.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        public FileSystemNotFoundException() : base (ctor0, new object[] {})
        {   
        }
        /// <summary>
        /// The message is passed as the only element of the argument array to ctor1.
        /// </summary>
        public FileSystemNotFoundException(java.lang.String arg0) : base (ctor1, new object[] { arg0})
        {   
        }
        /// <summary>
        /// Lets subclasses pass their own resolved constructor and arguments up to
        /// RuntimeException.
        /// </summary>
        protected FileSystemNotFoundException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        
        public FileSystemNotFoundException(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
     }
}
