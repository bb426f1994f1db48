/*
 * Proxies the Java FileVisitResult enum through its two static lookups, values and valueOf. Both
 * are bound once and called with a null receiver. No constructor handle is bound, so instances
 * come only from wrapping Java references.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file {
    public sealed class FileVisitResult : java.lang.Enum {
        private static readonly JClass clazz;
        private static readonly JMethod values_mid0;
        private static readonly JMethod valueOf_mid1;
        static FileVisitResult() {
            clazz = JClass.ForName("java/nio/file/FileVisitResult");
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/nio/file/FileVisitResult;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/nio/file/FileVisitResult;");
        }
        protected FileVisitResult(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public FileVisitResult(JObject other) : base(other) {}
        public static JClass JClass { get { return clazz; } }
        public static FileVisitResult[] values() {
            // The leading [ in the descriptor marks an array return. The Java array reference is
            // wrapped in a JObjectArray, whose Elements are returned as the C# array.
            return (FileVisitResult[]) (object) (new JObjectArray(values_mid0.CallObject(null))).Elements;
        }
        /// <summary>
        /// The constant is looked up by name on the Java side, and the result is wrapped in a new
        /// proxy.
        /// </summary>
        public static FileVisitResult valueOf(java.lang.String arg0) {
            return new FileVisitResult(valueOf_mid1.CallObject(null, arg0));
        }
    }
}
