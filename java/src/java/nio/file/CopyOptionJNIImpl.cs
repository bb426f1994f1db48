using System;

namespace java.nio.file
{
    /// <summary>
    /// Implements java/nio/file/CopyOption interface
    /// </summary>
    public sealed class CopyOptionJNIImpl : java.lang.Object, CopyOption
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static new readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static CopyOptionJNIImpl()
        {
            // The class is resolved from the interface name because this wrapper stands in for any
            // Java object implementing CopyOption.
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/CopyOption");
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public CopyOptionJNIImpl(Caffeine.Jni.JObject other)
            : base(other)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass
        { 
            // Returns the interface class, not a concrete class, so type checks made through it
            // accept any implementation.
            get { return clazz; }
        }
    }
}
