using System;
using Caffeine;
using Caffeine.Jni;


namespace java.lang
{
    /// <summary>
    /// Thrown to indicate that the application has attempted to convert a string to one of the
    /// numeric types, but that the string does not have the appropriate format.
    /// </summary>

    public class NumberFormatException : IllegalArgumentException
    {
        /// <summary>
        /// The Java class for the NumberFormatException class.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// The constructor of the NumberFormatException class.
        /// </summary>
        private static readonly JConstructor ctor0;

        /// <summary>
        /// The constructor of the NumberFormatException class.
        /// </summary>
        private static readonly JConstructor ctor1;

        /// <summary>
        /// Initializes the NumberFormatException class.
        /// </summary>
        static NumberFormatException()
        {
            // Each signature must match a public Java constructor exactly, or type initialization
            // fails and the type stays unusable.
            clazz = Caffeine.Jni.JClass.ForName("java/lang/NumberFormatException");
            ctor0 = clazz.GetConstructor("()V");
            // This signature takes the detail message passed by the String overload below.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        /// <summary>
        /// Constructs an instance of the NumberFormatException class.
        /// </summary>

        public NumberFormatException() : base(ctor0, new object[0])
        {
        }

        /// <summary>
        /// Constructs an instance of the NumberFormatException class.
        /// </summary>

        public NumberFormatException(String arg0) : base(ctor1, new object[]{arg0})
        {
        }

        /// <summary>
        /// Constructs an instance of the NumberFormatException class.
        /// </summary>

        protected NumberFormatException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Constructs an instance of the NumberFormatException class.
        /// </summary>

        public NumberFormatException(JObject other) : base(other)
        {
        }

        /// <summary>
        /// Gets the JClass for the class.
        /// </summary>

        public static JClass JClass {
            get {
                // Returns the class handle cached once, so callers never repeat the lookup.
                return clazz;
            }
        }
    }
}
