using System;
using Caffeine;
using Caffeine.Jni;


namespace java.lang
{
    /// <summary>
    /// Thrown when the Java Virtual Machine cannot allocate an object because it is out of memory,
    /// and no more memory could be made available by the garbage collector.
    /// </summary>

    public class OutOfMemoryError : VirtualMachineError
    {
        /// <summary>
        /// The Java class for the OutOfMemoryError class.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// The constructor of the OutOfMemoryError class.
        /// </summary>
        private static readonly JConstructor ctor0;

        /// <summary>
        /// The constructor of the OutOfMemoryError class.
        /// </summary>
        private static readonly JConstructor ctor1;

        /// <summary>
        /// Initializes the OutOfMemoryError class.
        /// </summary>
        static OutOfMemoryError()
        {
            // The static constructor runs once; a missing class or constructor signature makes
            // every later use of this type fail.
            clazz = Caffeine.Jni.JClass.ForName("java/lang/OutOfMemoryError");
            ctor0 = clazz.GetConstructor("()V");
            // Takes the detail message; the no-argument form leaves the Java message unset.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        /// <summary>
        /// Constructs an instance of the OutOfMemoryError class.
        /// </summary>

        public OutOfMemoryError() : base(ctor0, new object[0])
        {
        }

        /// <summary>
        /// Constructs an instance of the OutOfMemoryError class.
        /// </summary>

        public OutOfMemoryError(String arg0) : base(ctor1, new object[]{arg0})
        {
        }

        /// <summary>
        /// Constructs an instance of the OutOfMemoryError class.
        /// </summary>

        protected OutOfMemoryError(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Constructs an instance of the OutOfMemoryError class.
        /// </summary>

        public OutOfMemoryError(JObject other) : base(other)
        {
        }

        /// <summary>
        /// Gets the JClass for the class.
        /// </summary>

        public static JClass JClass {
            get {
                // Returns the class handle cached once at type initialization.
                return clazz;
            }
        }
    }
}
