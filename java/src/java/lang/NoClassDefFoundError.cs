using System;
using Caffeine;
using Caffeine.Jni;


namespace java.lang
{
    /// <summary>
    /// Thrown if the Java Virtual Machine or a ClassLoader instance tries to load in the definition
    /// of a class (as part of a normal method call or as part of creating a new instance using the
    /// new expression) and no definition of the class could be found.
    /// </summary>

    public class NoClassDefFoundError : LinkageError
    {
        /// <summary>
        /// The Java class for the NoClassDefFoundError class.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// The constructor of the NoClassDefFoundError class.
        /// </summary>
        private static readonly JConstructor ctor0;

        /// <summary>
        /// The constructor of the NoClassDefFoundError class.
        /// </summary>
        private static readonly JConstructor ctor1;

        /// <summary>
        /// Initializes the NoClassDefFoundError class.
        /// </summary>
        static NoClassDefFoundError()
        {
            // Resolved once at type initialization; a lookup failure here leaves the type unusable
            // for the rest of the process.
            clazz = Caffeine.Jni.JClass.ForName("java/lang/NoClassDefFoundError");
            ctor0 = clazz.GetConstructor("()V");
            // This signature takes the detail message passed by the String overload below.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        /// <summary>
        /// Constructs an instance of the NoClassDefFoundError class.
        /// </summary>

        public NoClassDefFoundError() : base(ctor0, new object[0])
        {
        }

        /// <summary>
        /// Constructs an instance of the NoClassDefFoundError class.
        /// </summary>

        public NoClassDefFoundError(String arg0) : base(ctor1, new object[]{arg0})
        {
        }

        /// <summary>
        /// Constructs an instance of the NoClassDefFoundError class.
        /// </summary>

        protected NoClassDefFoundError(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Constructs an instance of the NoClassDefFoundError class.
        /// </summary>

        public NoClassDefFoundError(JObject other) : base(other)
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
