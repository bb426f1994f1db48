/*
 * Wraps the Java FileAlreadyExistsException so C# code can create one or adopt an existing Java
 * instance. The static constructor resolves the Java class and two constructor handles by JNI
 * descriptor. Each public constructor passes its handle and its arguments up to
 * FileSystemException.
 */
using Caffeine.Jni;
using java.lang;
namespace java.nio.file {
    public class FileAlreadyExistsException : FileSystemException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static FileAlreadyExistsException() {
            clazz = JClass.ForName("java/nio/file/FileAlreadyExistsException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        }
        public FileAlreadyExistsException(java.lang.String arg0)
            : base(ctor0, arg0) { }
        /// <summary>
        /// Selects the three-String Java constructor, and the arguments go through in the order
        /// given.
        /// </summary>
        public FileAlreadyExistsException(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
            : base(ctor1, arg0, arg1, arg2) { }
        protected FileAlreadyExistsException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public FileAlreadyExistsException(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
    }
}
