using System;
using Caffeine;
using Caffeine.Jni;


namespace java.io
{
    /// <summary>
    /// Superclass of all exceptions specific to Object Stream classes.
    /// </summary>

    public sealed class ObjectStreamExceptionJNIImpl : ObjectStreamException
    {
        /// <summary>
        /// The Java class for the ObjectStreamExceptionJNIImpl class.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// Initializes the ObjectStreamExceptionJNIImpl class.
        /// </summary>
        static ObjectStreamExceptionJNIImpl()
        {
            // There is no constructor lookup because this type only wraps handles of Java objects
            // that already exist.
            clazz = Caffeine.Jni.JClass.ForName("java/io/ObjectStreamException");
        }

        /// <summary>
        /// Constructs an instance of the ObjectStreamExceptionJNIImpl class.
        /// </summary>

        public ObjectStreamExceptionJNIImpl(JObject other) : base(other)
        {
        }
    }
}
