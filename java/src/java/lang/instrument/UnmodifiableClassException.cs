using System;
using Caffeine;
using Caffeine.Jni;


namespace java.lang.instrument
{
    /// <summary>
    /// Thrown by an implementation of java.lang.instrument.Instrumentation when an attempt is made
    /// to retransform a class that is not modifiable (i.e., java.lang.instrument.Instrumentation.
    /// isModifiableClass(java.lang.Class) returns false when called for the class).
    /// </summary>

    public class UnmodifiableClassException : java.lang.Exception
    {
        /// <summary>
        /// The Java class for the UnmodifiableClassException class.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// The constructor of the UnmodifiableClassException class.
        /// </summary>
        private static readonly JConstructor ctor0;

        /// <summary>
        /// The constructor of the UnmodifiableClassException class.
        /// </summary>
        private static readonly JConstructor ctor1;

        /// <summary>
        /// Initializes the UnmodifiableClassException class.
        /// </summary>
        static UnmodifiableClassException()
        {
            // The class lives in the java.lang.instrument package, so the runtime must provide it;
            // otherwise type initialization fails.
            clazz = Caffeine.Jni.JClass.ForName("java/lang/instrument/UnmodifiableClassException");
            ctor0 = clazz.GetConstructor("()V");
            // This signature takes the detail message used by the String overload; the no-argument
            // form leaves the message unset.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        /// <summary>
        /// Constructs an instance of the UnmodifiableClassException class.
        /// </summary>

        public UnmodifiableClassException() : base(ctor0, new object[0])
        {
        }

        /// <summary>
        /// Constructs an instance of the UnmodifiableClassException class.
        /// </summary>

        public UnmodifiableClassException(String arg0) : base(ctor1, new object[]{arg0})
        {
        }

        /// <summary>
        /// Constructs an instance of the UnmodifiableClassException class.
        /// </summary>

        protected UnmodifiableClassException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Constructs an instance of the UnmodifiableClassException class.
        /// </summary>

        public UnmodifiableClassException(JObject other) : base(other)
        {
        }

        /// <summary>
        /// Gets the JClass for the class.
        /// </summary>

        public static JClass JClass {
            get {
                // Returns the class handle cached at type initialization, shared by all instances.
                return clazz;
            }
        }
    }
}
