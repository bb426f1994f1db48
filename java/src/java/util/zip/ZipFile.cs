/*
 * Wraps java.util.zip.ZipFile so C# code can open ZIP archives in the JVM, look up and read
 * entries, and close them. The static constructor sets the two open-mode constants and resolves
 * the class, six constructor handles and the method handles. Each public constructor picks one
 * handle by argument shape and passes it up, while the protected handle-taking constructor lets
 * subclasses such as JarFile substitute their own. Instance methods are virtual and forward
 * through the handles, wrapping object results in new C# wrappers.
 */
namespace java.util.zip {
    
    using stab = java.lang.Object;
    
    using System;
    using Caffeine.Jni;
    
    
    public class ZipFile : java.lang.Object, java.io.Closeable, java.lang.AutoCloseable {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// Open-mode flag with the literal value 1, for the int argument of the File-and-mode
        /// constructors.
        /// </summary>
        public static readonly int OPEN_READ;
        
        /// <summary>
        /// Open-mode flag with the literal value 4. Combined as OPEN_READ | OPEN_DELETE it gives 5,
        /// which asks Java to delete the file once it has been opened for reading.
        /// </summary>
        public static readonly int OPEN_DELETE;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        private static readonly Caffeine.Jni.JConstructor ctor1;
        
        private static readonly Caffeine.Jni.JConstructor ctor2;
        
        private static readonly Caffeine.Jni.JConstructor ctor3;
        
        private static readonly Caffeine.Jni.JConstructor ctor4;
        
        private static readonly Caffeine.Jni.JConstructor ctor5;
        
        private static readonly Caffeine.Jni.JMethod getName_mid0;
        
        private static readonly Caffeine.Jni.JMethod size_mid1;
        
        private static readonly Caffeine.Jni.JMethod close_mid2;
        
        private static readonly Caffeine.Jni.JMethod getEntry_mid3;
        
        private static readonly Caffeine.Jni.JMethod getInputStream_mid4;
        
        private static readonly Caffeine.Jni.JMethod entries_mid5;
        
        private static readonly Caffeine.Jni.JMethod getComment_mid6;
        
        static ZipFile() {
            OPEN_READ = 1;
            OPEN_DELETE = 4;
            clazz = Caffeine.Jni.JClass.ForName("java/util/zip/ZipFile");
            // Descriptors select overloads by parameter list: ctor0 is (String, Charset), ctor1 is
            // (File, int mode, Charset) and ctor5 is (File, int mode). Each public constructor
            // below passes its arguments in the same order.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/nio/charset/Charset;)V");
            ctor1 = clazz.GetConstructor("(Ljava/io/File;ILjava/nio/charset/Charset;)V");
            ctor2 = clazz.GetConstructor("(Ljava/io/File;)V");
            ctor3 = clazz.GetConstructor("(Ljava/io/File;Ljava/nio/charset/Charset;)V");
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor5 = clazz.GetConstructor("(Ljava/io/File;I)V");
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            size_mid1 = clazz.GetMethod("size", "()I");
            close_mid2 = clazz.GetMethod("close", "()V");
            getEntry_mid3 = clazz.GetMethod("getEntry", "(Ljava/lang/String;)Ljava/util/zip/ZipEntry;");
            getInputStream_mid4 = clazz.GetMethod("getInputStream", "(Ljava/util/zip/ZipEntry;)Ljava/io/InputStream;");
            entries_mid5 = clazz.GetMethod("entries", "()Ljava/util/Enumeration;");
            getComment_mid6 = clazz.GetMethod("getComment", "()Ljava/lang/String;");
        }
        
        public ZipFile(java.lang.String arg0, java.nio.charset.Charset arg1) : 
                base(ctor0, arg0, arg1) {
        }
        
        /// <summary>
        /// arg1 is the open mode built from OPEN_READ and OPEN_DELETE. arg2 is the charset used for
        /// entry names and comments.
        /// </summary>
        public ZipFile(java.io.File arg0, int arg1, java.nio.charset.Charset arg2) : 
                base(ctor1, arg0, arg1, arg2) {
        }
        
        public ZipFile(java.io.File arg0) : 
                base(ctor2, arg0) {
        }
        
        public ZipFile(java.io.File arg0, java.nio.charset.Charset arg1) : 
                base(ctor3, arg0, arg1) {
        }
        
        public ZipFile(java.lang.String arg0) : 
                base(ctor4, arg0) {
        }
        
        public ZipFile(java.io.File arg0, int arg1) : 
                base(ctor5, arg0, arg1) {
        }
        
        /// <summary>
        /// Passes a caller-chosen constructor handle and arguments straight to the base. JarFile's
        /// constructors come through here, so the Java object created is of their class.
        /// </summary>
        protected ZipFile(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public ZipFile(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public virtual java.lang.String getName() {
            java.lang.String res = new java.lang.String(getName_mid0.CallObject(this));
            return res;
        }
        
        public virtual int size() {
            int res = size_mid1.CallInt(this);
            return res;
        }
        
        /// <summary>
        /// Closes the archive on the Java side. The wrapper itself is not altered, so later calls
        /// still forward to the closed Java object.
        /// </summary>
        public virtual void close() {
            close_mid2.CallVoid(this);
        }
        
        public virtual java.util.zip.ZipEntry getEntry(java.lang.String arg0) {
            java.util.zip.ZipEntry res = new java.util.zip.ZipEntry(getEntry_mid3.CallObject(this, arg0));
            return res;
        }
        
        /// <summary>
        /// Virtual, so that JarFile can route this call through its own handle. The result is
        /// wrapped in InputStreamJNIImpl.
        /// </summary>
        public virtual java.io.InputStream getInputStream(java.util.zip.ZipEntry arg0) {
            java.io.InputStreamJNIImpl res = new java.io.InputStreamJNIImpl(getInputStream_mid4.CallObject(this, arg0));
            return res;
        }
        
        /// <summary>
        /// The Java Enumeration reference is wrapped in a new EnumerationJNIImpl on each call.
        /// </summary>
        public virtual java.util.Enumeration entries() {
            java.util.EnumerationJNIImpl res = new java.util.EnumerationJNIImpl(entries_mid5.CallObject(this));
            return res;
        }
        
        public virtual java.lang.String getComment() {
            java.lang.String res = new java.lang.String(getComment_mid6.CallObject(this));
            return res;
        }
    }
}
