/*
 * Wraps java.util.jar.JarFile so C# code can open JAR archives in the JVM and read their manifest
 * and entries. Each public constructor passes a JarFile constructor handle and its arguments up
 * through ZipFile's protected constructor. As a result, the object created on the Java side is a
 * JarFile rather than a ZipFile. Method handles are resolved on the JarFile class once, and the
 * getEntry, getInputStream and entries overrides use them instead of ZipFile's own handles.
 * Results come back as new C# wrappers around the returned references.
 */
namespace java.util.jar {
    
    using stab = java.lang.Object;
    
    using System;
    using Caffeine.Jni;
    
    
    public class JarFile : java.util.zip.ZipFile {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        private static readonly Caffeine.Jni.JConstructor ctor1;
        
        private static readonly Caffeine.Jni.JConstructor ctor2;
        
        private static readonly Caffeine.Jni.JConstructor ctor3;
        
        private static readonly Caffeine.Jni.JConstructor ctor4;
        
        private static readonly Caffeine.Jni.JMethod getManifest_mid0;
        
        private static readonly Caffeine.Jni.JMethod getJarEntry_mid1;
        
        private static readonly Caffeine.Jni.JMethod getEntry_mid2;
        
        private static readonly Caffeine.Jni.JMethod getInputStream_mid3;
        
        private static readonly Caffeine.Jni.JMethod entries_mid4;
        
        static JarFile() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/jar/JarFile");
            // ctor0 takes a File, a boolean verify flag and an int open mode built from
            // ZipFile.OPEN_READ and OPEN_DELETE. The shorter descriptors drop arguments from the
            // end, or take the path as a String instead of a File.
            ctor0 = clazz.GetConstructor("(Ljava/io/File;ZI)V");
            ctor1 = clazz.GetConstructor("(Ljava/io/File;Z)V");
            ctor2 = clazz.GetConstructor("(Ljava/io/File;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Z)V");
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;)V");
            getManifest_mid0 = clazz.GetMethod("getManifest", "()Ljava/util/jar/Manifest;");
            getJarEntry_mid1 = clazz.GetMethod("getJarEntry", "(Ljava/lang/String;)Ljava/util/jar/JarEntry;");
            getEntry_mid2 = clazz.GetMethod("getEntry", "(Ljava/lang/String;)Ljava/util/zip/ZipEntry;");
            getInputStream_mid3 = clazz.GetMethod("getInputStream", "(Ljava/util/zip/ZipEntry;)Ljava/io/InputStream;");
            entries_mid4 = clazz.GetMethod("entries", "()Ljava/util/Enumeration;");
        }
        
        public JarFile(java.io.File arg0, bool arg1, int arg2) : 
                base(ctor0, arg0, arg1, arg2) {
        }
        
        public JarFile(java.io.File arg0, bool arg1) : 
                base(ctor1, arg0, arg1) {
        }
        
        public JarFile(java.io.File arg0) : 
                base(ctor2, arg0) {
        }
        
        public JarFile(java.lang.String arg0, bool arg1) : 
                base(ctor3, arg0, arg1) {
        }
        
        public JarFile(java.lang.String arg0) : 
                base(ctor4, arg0) {
        }
        
        /// <summary>
        /// Lets a further subclass hand in its own constructor handle, so that the Java object
        /// created matches the most derived class.
        /// </summary>
        protected JarFile(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Adopts an existing JarFile reference without constructing a new Java object or opening a
        /// file.
        /// </summary>
        public JarFile(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public virtual Manifest getManifest() {
            Manifest res = new Manifest(getManifest_mid0.CallObject(this));
            return res;
        }
        
        public virtual JarEntry getJarEntry(java.lang.String arg0) {
            // The result is wrapped as a JarEntry. getEntry below wraps its lookup result as a
            // plain ZipEntry, so use this method when the JarEntry wrapper type is needed.
            JarEntry res = new JarEntry(getJarEntry_mid1.CallObject(this, arg0));
            return res;
        }
        
        public override java.util.zip.ZipEntry getEntry(java.lang.String arg0) {
            java.util.zip.ZipEntry res = new java.util.zip.ZipEntry(getEntry_mid2.CallObject(this, arg0));
            return res;
        }
        
        public override java.io.InputStream getInputStream(java.util.zip.ZipEntry arg0) {
            // The stream is wrapped in InputStreamJNIImpl, whatever concrete stream class the JVM
            // returns. Because this is an override, calls made through a ZipFile variable that
            // holds a JarFile also land here.
            java.io.InputStreamJNIImpl res = new java.io.InputStreamJNIImpl(getInputStream_mid3.CallObject(this, arg0));
            return res;
        }
        
        public override java.util.Enumeration entries() {
            java.util.EnumerationJNIImpl res = new java.util.EnumerationJNIImpl(entries_mid4.CallObject(this));
            return res;
        }
    }
}
