using System;
using Caffeine;
using Caffeine.Jni;


namespace java.io
{
    /// <summary>
    /// Instances of classes that implement this interface are used to filter filenames.
    /// </summary>

    public sealed class FilenameFilterJNIImpl : java.lang.Object, FilenameFilter
    {
        /// <summary>
        /// The Java class for the FilenameFilterJNIImpl class.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// The accept method of the FilenameFilterJNIImpl class.
        /// </summary>
        private static readonly JMethod accept_mid0;

        /// <summary>
        /// Initializes the FilenameFilterJNIImpl class.
        /// </summary>
        static FilenameFilterJNIImpl()
        {
            // Wraps an existing Java object that implements the FilenameFilter interface, so no
            // constructor is looked up.
            clazz = Caffeine.Jni.JClass.ForName("java/io/FilenameFilter");
            // The method is resolved on the interface, so the call dispatches to the filter
            // implementation of the wrapped object.
            accept_mid0 = clazz.GetMethod("accept", "(Ljava/io/File;Ljava/lang/String;)Z");
        }

        /// <summary>
        /// Constructs an instance of the FilenameFilterJNIImpl class.
        /// </summary>

        public FilenameFilterJNIImpl(JObject other) : base(other)
        {
        }

        /// <summary>
        /// Gets the JClass for the class.
        /// </summary>

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Tests if a specified file should be included in a file list.
        /// </summary>

        public bool accept(File arg0, java.lang.String arg1)
        {
            // The first argument is the directory and the second is the bare file name inside it.
            bool ret = accept_mid0.CallBoolean(this, arg0, arg1);
            return ret;
        }
    }
}
