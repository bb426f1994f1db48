/*
 * Proxy for the Java stream that reads a JAR archive entry by entry. The two constructors create
 * the Java stream over a wrapped InputStream. The overridden read and getNextEntry make their own
 * JNI calls through handles resolved against the jar class.
 */
using Caffeine.Jni;

namespace java.util.jar {
    public class JarInputStream : java.util.zip.ZipInputStream {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod getManifest_mid0;
        private static readonly JMethod getNextJarEntry_mid1;
        private static readonly JMethod read_mid2;
        private static readonly JMethod getNextEntry_mid3;

        static JarInputStream() {
            clazz = JClass.ForName("java/util/jar/JarInputStream");
            ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
            ctor1 = clazz.GetConstructor("(Ljava/io/InputStream;Z)V");
            getManifest_mid0 = clazz.GetMethod("getManifest", "()Ljava/util/jar/Manifest;");
            getNextJarEntry_mid1 = clazz.GetMethod("getNextJarEntry", "()Ljava/util/jar/JarEntry;");
            read_mid2 = clazz.GetMethod("read", "([BII)I");
            getNextEntry_mid3 = clazz.GetMethod("getNextEntry", "()Ljava/util/zip/ZipEntry;");
        }

        public JarInputStream(java.io.InputStream arg0) : base(ctor0, new object[]{arg0}) {}

        /// <summary>
        /// The boolean is passed to Java as the verify flag, which controls whether signatures in
        /// the archive are checked. The one-argument constructor leaves this to the Java default.
        /// </summary>
        public JarInputStream(java.io.InputStream arg0, bool arg1) : base(ctor1, new object[]{arg0, (object)arg1}) {}

        protected JarInputStream(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public JarInputStream(JObject other) : base(other) {}

        public static JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Java reads the manifest when the stream is created, so this call returns it without
        /// advancing the stream.
        /// </summary>
        public virtual Manifest getManifest() {
            Manifest ret = new Manifest(getManifest_mid0.CallObject(this, new object[0]));
            return ret;
        }

        public virtual JarEntry getNextJarEntry() {
            JarEntry ret = new JarEntry(getNextJarEntry_mid1.CallObject(this, new object[0]));
            return ret;
        }

        /// <summary>
        /// Reads from the current entry only: Java fills up to arg2 bytes of the buffer, starting
        /// at index arg1, and returns the count, or -1 at the end of that entry.
        /// </summary>
        public override int read(byte[] arg0, int arg1, int arg2) {
            int ret = read_mid2.CallInt(this, new object[3]{arg0, arg1, arg2});
            return ret;
        }

        public override java.util.zip.ZipEntry getNextEntry() {
            java.util.zip.ZipEntry ret = new java.util.zip.ZipEntry(getNextEntry_mid3.CallObject(this, new object[0]));
            return ret;
        }
    }
}
