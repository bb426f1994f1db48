/*
 * Exposes a Java naming exception class to C# as a proxy: the static constructor resolves the Java
 * class and its two constructors once. Each creating C# constructor forwards the matching handle
 * and argument to the base NamingException proxy, while the JObject constructor wraps an existing
 * Java reference.
 */
using System;
using Caffeine.Jni;

#pragma warning disable 109
#pragma warning disable 169
#pragma warning disable 1591
#pragma warning disable 1572
#pragma warning disable 1574
#pragma warning disable 114

namespace javax.naming
{
    public class InsufficientResourcesException : javax.naming.NamingException
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        /// <summary>
        /// Runs once before first use. clazz must be set first because both constructor lookups go
        /// through it; the JNI descriptors select a String argument returning void, and no
        /// arguments.
        /// </summary>
        static InsufficientResourcesException()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/InsufficientResourcesException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("()V");
        }
        
        public InsufficientResourcesException(java.lang.String arg0)             : base(ctor0, arg0)
        {}
        public InsufficientResourcesException()             : base(ctor1)
        {}
        protected InsufficientResourcesException( JConstructor ctr, params object[] args ) : base( ctr, args )
        {
        }
        
        public InsufficientResourcesException( JObject other ) : base( other )
        {
        }
        
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
