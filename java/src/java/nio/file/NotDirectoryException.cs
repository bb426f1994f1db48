/*
 * Wraps the Java NotDirectoryException. The static constructor looks up the class and its
 * one-String constructor, and the public constructor hands that handle and its argument to
 * FileSystemException. An exception raised during that lookup surfaces as
 * TypeInitializationException whenever the type is later used.
 */
using Caffeine.Jni;
namespace java.nio.file {
    public class NotDirectoryException : FileSystemException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        static NotDirectoryException() {
            clazz = JClass.ForName("java/nio/file/NotDirectoryException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public NotDirectoryException(java.lang.String arg0)
            : base(ctor0, arg0) { }
        protected NotDirectoryException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public NotDirectoryException(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
    }
}
