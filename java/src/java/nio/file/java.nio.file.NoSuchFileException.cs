/*
 * Wraps java.nio.file.NoSuchFileException, a FileSystemException subclass that adds no methods.
 * The static constructor resolves the one-String and three-String Java constructors, and the
 * getters are inherited from FileSystemException.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.nio.file
{
    public class NoSuchFileException : FileSystemException
    {
        private static readonly JClass clazz;

        static NoSuchFileException()
        {
            clazz = JClass.ForName("java/nio/file/NoSuchFileException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        }

        public NoSuchFileException(java.lang.String arg0)
            : base(ctor0, arg0)
        {
        }

        private static readonly JConstructor ctor0;

        public NoSuchFileException(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
            : base(ctor1, arg0, arg1, arg2)
        {
        }

        private static readonly JConstructor ctor1;

        protected NoSuchFileException(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public NoSuchFileException(JObject other)
            : base(other)
        {
        }


        /// <summary>
        /// Hides FileSystemException.JClass with this class's own handle.
        /// </summary>
        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
