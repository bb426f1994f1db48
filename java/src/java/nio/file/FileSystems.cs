using System;

namespace java.nio.file
{
    /// <summary>
    /// Generated class based on java.nio.file.FileSystems
    /// </summary>
    public sealed class FileSystems : java.lang.Object
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// Internal reference to the getDefault_mid0 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getDefault_mid0;
        /// <summary>
        /// Internal reference to the getFileSystem_mid1 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getFileSystem_mid1;
        /// <summary>
        /// Internal reference to the newFileSystem_mid2 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod newFileSystem_mid2;
        /// <summary>
        /// Internal reference to the newFileSystem_mid3 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod newFileSystem_mid3;
        /// <summary>
        /// Internal reference to the newFileSystem_mid4 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod newFileSystem_mid4;
        
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static FileSystems()
        {
            
            // The class is resolved first because every method lookup below is made against it; a
            // failed lookup here makes the whole type unusable.
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/FileSystems");
            
            // Descriptors must match the Java signature exactly, since overloads of newFileSystem
            // differ only by their parameter lists.
            getDefault_mid0 = clazz.GetStaticMethod("getDefault", "()Ljava/nio/file/FileSystem;");
            getFileSystem_mid1 = clazz.GetStaticMethod("getFileSystem", "(Ljava/net/URI;)Ljava/nio/file/FileSystem;");
            // The three newFileSystem overloads share a name and are told apart solely by these
            // descriptor strings.
            newFileSystem_mid2 = clazz.GetStaticMethod("newFileSystem", "(Ljava/nio/file/Path;Ljava/lang/ClassLoader;)Ljava/nio/file/FileSystem;");
            newFileSystem_mid3 = clazz.GetStaticMethod("newFileSystem", "(Ljava/net/URI;Ljava/util/Map;Ljava/lang/ClassLoader;)Ljava/nio/file/FileSystem;");
            newFileSystem_mid4 = clazz.GetStaticMethod("newFileSystem", "(Ljava/net/URI;Ljava/util/Map;)Ljava/nio/file/FileSystem;");
            
        }
        
        /// <summary>
        /// For internal use only
        /// </summary>
        protected FileSystems(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public FileSystems(Caffeine.Jni.JObject other)
            : base(other)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public static Caffeine.Jni.JClass JClass
        { 
            get { return clazz; }
        }
        
        
        /// <summary>
        /// Static calls pass null as the target object because no Java instance is involved.
        /// </summary>
        public static java.nio.file.FileSystem getDefault()
        {
            // The returned reference is always wrapped in FileSystemJNIImpl, since the declared
            // return type is the FileSystem abstraction, not a concrete class.
            java.nio.file.FileSystemJNIImpl __return_val = new java.nio.file.FileSystemJNIImpl(getDefault_mid0.CallObject(null));
            return __return_val;
        }
        
        public static java.nio.file.FileSystem getFileSystem(global::java.net.URI arg0)
        {
            // The URI is handed straight to Java; any failure to find a matching file system comes
            // from the Java side.
            java.nio.file.FileSystemJNIImpl __result_ret = new java.nio.file.FileSystemJNIImpl(getFileSystem_mid1.CallObject(null, arg0));
            return __result_ret;
        }
        
        public static java.nio.file.FileSystem newFileSystem(global::java.nio.file.Path arg0, global::java.lang.ClassLoader arg1)
        {
            java.nio.file.FileSystemJNIImpl __result_ret = new java.nio.file.FileSystemJNIImpl(newFileSystem_mid2.CallObject(null, arg0, arg1));
            return __result_ret;
        }
        
        /// <summary>
        /// This overload adds a class loader to the URI and environment map; argument order must
        /// match the descriptor of newFileSystem_mid3.
        /// </summary>
        public static java.nio.file.FileSystem newFileSystem(global::java.net.URI arg0, global::java.util.Map arg1, global::java.lang.ClassLoader arg2)
        {
            java.nio.file.FileSystemJNIImpl __result_ret = new java.nio.file.FileSystemJNIImpl(newFileSystem_mid3.CallObject(null, arg0, arg1, arg2));
            return __result_ret;
        }
        
        /// <summary>
        /// Without a class loader argument this maps to the two-parameter overload resolved into
        /// newFileSystem_mid4.
        /// </summary>
        public static java.nio.file.FileSystem newFileSystem(global::java.net.URI arg0, global::java.util.Map arg1)
        {
            java.nio.file.FileSystemJNIImpl __result_ret = new java.nio.file.FileSystemJNIImpl(newFileSystem_mid4.CallObject(null, arg0, arg1));
            return __result_ret;
        }
        
    }
}
