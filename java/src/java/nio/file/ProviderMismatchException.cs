/*
 * Wraps the Java exception java/nio/file/ProviderMismatchException. The class and its two
 * constructors are resolved once, and each public C# constructor forwards to the Java constructor
 * that matches its parameters.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.file
{    
    public class ProviderMismatchException : global::java.lang.IllegalArgumentException
    {
        private static readonly JClass clazz;
                
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        
        static ProviderMismatchException()
        {   
            clazz = JClass.ForName("java/nio/file/ProviderMismatchException");
            
            ctor0 = clazz.GetConstructor("()V");
            // The second constructor id takes a single String message, as the descriptor shows.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        public ProviderMismatchException() : base (ctor0, new object[] {})
        {   
        }
        /// <summary>
        /// Passes the message to ctor1. The constructor with no parameters above uses ctor0 with an
        /// empty argument array.
        /// </summary>
        public ProviderMismatchException(java.lang.String arg0) : base (ctor1, new object[] { arg0})
        {   
        }
        /// <summary>
        /// Lets subclasses pass their own resolved constructor and arguments up to
        /// IllegalArgumentException.
        /// </summary>
        protected ProviderMismatchException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        
        public ProviderMismatchException(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
    }
}
