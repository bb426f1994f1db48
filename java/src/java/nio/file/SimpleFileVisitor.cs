/*
 * Lets C# call the four visitor methods of a Java SimpleFileVisitor instance. The static
 * constructor resolves each method handle by JNI descriptor on SimpleFileVisitor itself. Each
 * virtual wrapper invokes its handle on this object with the given arguments and wraps the
 * returned Java reference as a FileVisitResult.
 */
using Caffeine.Jni;
using java.io;
using java.lang;
using java.nio.file.attribute;
namespace java.nio.file {
    public class SimpleFileVisitor : Object, FileVisitor {
        private static readonly JClass clazz;
        private static readonly JMethod postVisitDirectory_mid0;
        private static readonly JMethod preVisitDirectory_mid1;
        private static readonly JMethod visitFile_mid2;
        private static readonly JMethod visitFileFailed_mid3;
        static SimpleFileVisitor() {
            clazz = JClass.ForName("java/nio/file/SimpleFileVisitor");
            // The descriptors take java.lang.Object for the visited item, which matches the
            // Object-typed arg0 of the wrappers below.
            postVisitDirectory_mid0 = clazz.GetMethod("postVisitDirectory", "(Ljava/lang/Object;Ljava/io/IOException;)Ljava/nio/file/FileVisitResult;");
            preVisitDirectory_mid1 = clazz.GetMethod("preVisitDirectory", "(Ljava/lang/Object;Ljava/nio/file/attribute/BasicFileAttributes;)Ljava/nio/file/FileVisitResult;");
            visitFile_mid2 = clazz.GetMethod("visitFile", "(Ljava/lang/Object;Ljava/nio/file/attribute/BasicFileAttributes;)Ljava/nio/file/FileVisitResult;");
            visitFileFailed_mid3 = clazz.GetMethod("visitFileFailed", "(Ljava/lang/Object;Ljava/io/IOException;)Ljava/nio/file/FileVisitResult;");
        }
        /// <summary>
        /// A subclass uses this constructor to build the Java object through its own constructor
        /// handle. Otherwise an instance can only come from wrapping an existing reference, because
        /// no public constructor creates a Java object.
        /// </summary>
        protected SimpleFileVisitor(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public SimpleFileVisitor(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public virtual FileVisitResult postVisitDirectory(Object arg0, IOException arg1) {
            // Each call wraps the result in a new FileVisitResult, so two calls give distinct C#
            // objects even when Java returns the same value.
            FileVisitResult ret = new FileVisitResult(postVisitDirectory_mid0.CallObject(this, arg0, arg1));
            return ret;
        }
        public virtual FileVisitResult preVisitDirectory(Object arg0, BasicFileAttributes arg1) {
            FileVisitResult ret = new FileVisitResult(preVisitDirectory_mid1.CallObject(this, arg0, arg1));
            return ret;
        }
        public virtual FileVisitResult visitFile(Object arg0, BasicFileAttributes arg1) {
            FileVisitResult ret = new FileVisitResult(visitFile_mid2.CallObject(this, arg0, arg1));
            return ret;
        }
        public virtual FileVisitResult visitFileFailed(Object arg0, IOException arg1) {
            FileVisitResult ret = new FileVisitResult(visitFileFailed_mid3.CallObject(this, arg0, arg1));
            return ret;
        }
    }
}
