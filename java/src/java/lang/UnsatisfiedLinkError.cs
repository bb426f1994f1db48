using System;

namespace java.lang
{
    /// <summary>
    /// Generated class based on java.lang.UnsatisfiedLinkError
    /// </summary>
    public class UnsatisfiedLinkError : LinkageError
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// Internal reference to the ctor0 constructor
        /// </summary>
        private static readonly Caffeine.Jni.JConstructor ctor0;
        /// <summary>
        /// Internal reference to the ctor1 constructor
        /// </summary>
        private static readonly Caffeine.Jni.JConstructor ctor1;
        
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static UnsatisfiedLinkError()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/UnsatisfiedLinkError");
            
            // The no-argument and message constructors map to ctor0 and ctor1 respectively.
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        
        public UnsatisfiedLinkError() : base(ctor0)
        {
        }
        
        /// <summary>
        /// The message is passed to the Java constructor as a Java string.
        /// </summary>
        public UnsatisfiedLinkError(java.lang.String arg0) : base(ctor1, arg0)
        {
        }
        
        /// <summary>
        /// For internal use only
        /// </summary>
        protected UnsatisfiedLinkError(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public UnsatisfiedLinkError(Caffeine.Jni.JObject other)
            : base(other)
        {
        }

        
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public static Caffeine.Jni.JClass JClass
        { 
            get { return clazz; }
        }
        
    }
}
