using System;
using Caffeine;
using Caffeine.Jni;


namespace java.io
{
    /// <summary>
    /// Signals that an attempt to open the file denoted by a specified pathname has failed.
    /// </summary>

    public class FileNotFoundException : IOException
    {
        /// <summary>
        /// The Java class for the FileNotFoundException class.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// The constructor of the FileNotFoundException class.
        /// </summary>
        private static readonly JConstructor ctor0;

        /// <summary>
        /// The constructor of the FileNotFoundException class.
        /// </summary>
        private static readonly JConstructor ctor1;

        /// <summary>
        /// Initializes the FileNotFoundException class.
        /// </summary>
        static FileNotFoundException()
        {
            // Resolved once at type initialization; a failed lookup makes every later use of this
            // type fail.
            clazz = Caffeine.Jni.JClass.ForName("java/io/FileNotFoundException");
            ctor0 = clazz.GetConstructor("()V");
            // This signature takes the detail message, for example the path that could not be
            // opened.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        /// <summary>
        /// Constructs an instance of the FileNotFoundException class.
        /// </summary>

        public FileNotFoundException() : base(ctor0, new object[0])
        {
        }

        /// <summary>
        /// Constructs an instance of the FileNotFoundException class.
        /// </summary>

        public FileNotFoundException(java.lang.String arg0) : base(ctor1, new object[]{arg0})
        {
        }

        /// <summary>
        /// Constructs an instance of the FileNotFoundException class.
        /// </summary>

        protected FileNotFoundException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Constructs an instance of the FileNotFoundException class.
        /// </summary>

        public FileNotFoundException(JObject other) : base(other)
        {
        }

        /// <summary>
        /// Gets the JClass for the class.
        /// </summary>

        public static JClass JClass {
            get {
                // Returns the class handle cached at type initialization.
                return clazz;
            }
        }
    }
}
