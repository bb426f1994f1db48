/*
 * Wraps an existing Java object implementing javax.tools.JavaFileManager so .NET code can call its
 * file-lookup, option and lifecycle methods through JNI. The static constructor resolves the
 * interface once and caches one handle per method. The class also declares the Closeable,
 * Flushable, AutoCloseable and OptionChecker interfaces, whose close, flush and option methods
 * reach the same Java object. Every method packs its arguments in descriptor order, calls the
 * handle, and wraps reference results in the matching JNIImpl or String wrapper for the declared
 * return type.
 */
namespace javax.tools
{
    using global::System;
    
    
    public sealed class JavaFileManagerJNIImpl : global::java.lang.Object, global::javax.tools.JavaFileManager, global::java.lang.AutoCloseable, global::java.io.Closeable, global::java.io.Flushable, global::javax.tools.OptionChecker {
        
        /// <summary>
        /// Resolved from the interface rather than a concrete class, so the handles below fit
        /// whatever implementing object is wrapped.
        /// </summary>
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        private static readonly global::Caffeine.Jni.JMethod getClassLoader_mid0;
        
        private static readonly global::Caffeine.Jni.JMethod list_mid1;
        
        private static readonly global::Caffeine.Jni.JMethod close_mid2;
        
        private static readonly global::Caffeine.Jni.JMethod flush_mid3;
        
        private static readonly global::Caffeine.Jni.JMethod isSameFile_mid4;
        
        private static readonly global::Caffeine.Jni.JMethod getFileForInput_mid5;
        
        private static readonly global::Caffeine.Jni.JMethod getFileForOutput_mid6;
        
        private static readonly global::Caffeine.Jni.JMethod getJavaFileForInput_mid7;
        
        private static readonly global::Caffeine.Jni.JMethod getJavaFileForOutput_mid8;
        
        private static readonly global::Caffeine.Jni.JMethod handleOption_mid9;
        
        private static readonly global::Caffeine.Jni.JMethod hasLocation_mid10;
        
        private static readonly global::Caffeine.Jni.JMethod inferBinaryName_mid11;
        
        private static readonly global::Caffeine.Jni.JMethod isSupportedOption_mid12;
        
        /// <summary>
        /// Descriptor names use $ for nested Java types, so JavaFileManager$Location here
        /// corresponds to the C# type JavaFileManager_Location. Several descriptors are split
        /// across two literals that C# joins, and the joined text must stay an exact descriptor.
        /// </summary>
        static JavaFileManagerJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("javax/tools/JavaFileManager");
            getClassLoader_mid0 = clazz.GetMethod("getClassLoader", "(Ljavax/tools/JavaFileManager$Location;)Ljava/lang/ClassLoader;");
            list_mid1 = clazz.GetMethod("list", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljava/util/Set;Z" +
                    ")Ljava/lang/Iterable;");
            close_mid2 = clazz.GetMethod("close", "()V");
            flush_mid3 = clazz.GetMethod("flush", "()V");
            isSameFile_mid4 = clazz.GetMethod("isSameFile", "(Ljavax/tools/FileObject;Ljavax/tools/FileObject;)Z");
            getFileForInput_mid5 = clazz.GetMethod("getFileForInput", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljava/lang/String;)Ljavax/t" +
                    "ools/FileObject;");
            getFileForOutput_mid6 = clazz.GetMethod("getFileForOutput", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljava/lang/String;Ljavax/t" +
                    "ools/FileObject;)Ljavax/tools/FileObject;");
            // getJavaFileForInput and getJavaFileForOutput share the Location, String and Kind
            // prefix. Only the extra FileObject parameter and the name tell them apart, as with
            // the two getFileFor lookups above.
            getJavaFileForInput_mid7 = clazz.GetMethod("getJavaFileForInput", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljavax/tools/JavaFileObject$Kind;" +
                    ")Ljavax/tools/JavaFileObject;");
            getJavaFileForOutput_mid8 = clazz.GetMethod("getJavaFileForOutput", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljavax/tools/JavaFileObject$Kind;" +
                    "Ljavax/tools/FileObject;)Ljavax/tools/JavaFileObject;");
            handleOption_mid9 = clazz.GetMethod("handleOption", "(Ljava/lang/String;Ljava/util/Iterator;)Z");
            hasLocation_mid10 = clazz.GetMethod("hasLocation", "(Ljavax/tools/JavaFileManager$Location;)Z");
            inferBinaryName_mid11 = clazz.GetMethod("inferBinaryName", "(Ljavax/tools/JavaFileManager$Location;Ljavax/tools/JavaFileObject;)Ljava/lang/Str" +
                    "ing;");
            // isSupportedOption comes from OptionChecker and returns I, so it is read with CallInt
            // rather than CallObject.
            isSupportedOption_mid12 = clazz.GetMethod("isSupportedOption", "(Ljava/lang/String;)I");
        }
        
        /// <summary>
        /// The only constructor, taking a reference that Java code has already created.
        /// </summary>
        public JavaFileManagerJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// The loader comes back wrapped in ClassLoaderJNIImpl and is returned as ClassLoader.
        /// </summary>
        public unsafe global::java.lang.ClassLoader getClassLoader(
                    global::javax.tools.JavaFileManager_Location arg0) {
            global::Caffeine.Jni.JMethod a_Meth = getClassLoader_mid0;
            global::javax.tools.JavaFileManagerJNIImpl a_This = this;
            global::java.lang.ClassLoader a_RetVal;
            object[] a_Args = new object[1];
            a_Args[0] = arg0;
            a_RetVal = new global::java.lang.ClassLoaderJNIImpl(a_Meth.CallObject(a_This, a_Args));
            return a_RetVal;
        }
        
        /// <summary>
        /// The four arguments map to the descriptor in order: location, package name, set of kinds,
        /// and the boolean that fills the Z slot, which in the Java API asks for subpackages as
        /// well. The result is wrapped in IterableJNIImpl.
        /// </summary>
        public unsafe global::java.lang.Iterable list(
                    global::javax.tools.JavaFileManager_Location arg0, 
                    global::java.lang.String arg1, 
                    global::java.util.Set arg2, 
                    bool arg3) {
            global::Caffeine.Jni.JMethod a_Meth = list_mid1;
            global::javax.tools.JavaFileManagerJNIImpl a_This = this;
            global::java.lang.Iterable a_RetVal;
            object[] a_Args = new object[4];
            a_Args[0] = arg0;
            a_Args[1] = arg1;
            a_Args[2] = arg2;
            a_Args[3] = arg3;
            a_RetVal = new global::java.lang.IterableJNIImpl(a_Meth.CallObject(a_This, a_Args));
            return a_RetVal;
        }
        
        /// <summary>
        /// Forwards to the Java close; this wrapper keeps no state of its own to reset.
        /// </summary>
        public unsafe void close() {
            close_mid2.CallVoid(this, new object[0]);
        }
        
        /// <summary>
        /// Like close, a plain forward with an empty argument array.
        /// </summary>
        public unsafe void flush() {
            flush_mid3.CallVoid(this, new object[0]);
        }
        
        /// <summary>
        /// Both file objects are passed as given, and the comparison is done entirely by Java.
        /// </summary>
        public unsafe bool isSameFile(
                    global::javax.tools.FileObject arg0, 
                    global::javax.tools.FileObject arg1) {
            global::Caffeine.Jni.JMethod a_Meth = isSameFile_mid4;
            global::javax.tools.JavaFileManagerJNIImpl a_This = this;
            bool a_RetVal;
            object[] a_Args = new object[2];
            a_Args[0] = arg0;
            a_Args[1] = arg1;
            a_RetVal = a_Meth.CallBoolean(a_This, a_Args);
            return a_RetVal;
        }
        
        /// <summary>
        /// Location, package name and relative name go in that order, and the result is wrapped in
        /// FileObjectJNIImpl.
        /// </summary>
        public unsafe global::javax.tools.FileObject getFileForInput(
                    global::javax.tools.JavaFileManager_Location arg0, 
                    global::java.lang.String arg1, 
                    global::java.lang.String arg2) {
            global::Caffeine.Jni.JMethod a_Meth = getFileForInput_mid5;
            global::javax.tools.JavaFileManagerJNIImpl a_This = this;
            global::javax.tools.FileObject a_RetVal;
            object[] a_Args = new object[3];
            a_Args[0] = arg0;
            a_Args[1] = arg1;
            a_Args[2] = arg2;
            a_RetVal = new global::javax.tools.FileObjectJNIImpl(a_Meth.CallObject(a_This, a_Args));
            return a_RetVal;
        }
        
        /// <summary>
        /// Same as getFileForInput plus a fourth FileObject argument, which the descriptor places
        /// last.
        /// </summary>
        public unsafe global::javax.tools.FileObject getFileForOutput(
                    global::javax.tools.JavaFileManager_Location arg0, 
                    global::java.lang.String arg1, 
                    global::java.lang.String arg2, 
                    global::javax.tools.FileObject arg3) {
            global::Caffeine.Jni.JMethod a_Meth = getFileForOutput_mid6;
            global::javax.tools.JavaFileManagerJNIImpl a_This = this;
            global::javax.tools.FileObject a_RetVal;
            object[] a_Args = new object[4];
            a_Args[0] = arg0;
            a_Args[1] = arg1;
            a_Args[2] = arg2;
            a_Args[3] = arg3;
            a_RetVal = new global::javax.tools.FileObjectJNIImpl(a_Meth.CallObject(a_This, a_Args));
            return a_RetVal;
        }
        
        /// <summary>
        /// The kind argument is the nested JavaFileObject$Kind type, mapped here to
        /// JavaFileObject_Kind. The result is wrapped in JavaFileObjectJNIImpl.
        /// </summary>
        public unsafe global::javax.tools.JavaFileObject getJavaFileForInput(
                    global::javax.tools.JavaFileManager_Location arg0, 
                    global::java.lang.String arg1, 
                    global::javax.tools.JavaFileObject_Kind arg2) {
            global::Caffeine.Jni.JMethod a_Meth = getJavaFileForInput_mid7;
            global::javax.tools.JavaFileManagerJNIImpl a_This = this;
            global::javax.tools.JavaFileObject a_RetVal;
            object[] a_Args = new object[3];
            a_Args[0] = arg0;
            a_Args[1] = arg1;
            a_Args[2] = arg2;
            a_RetVal = new global::javax.tools.JavaFileObjectJNIImpl(a_Meth.CallObject(a_This, a_Args));
            return a_RetVal;
        }
        
        /// <summary>
        /// Output form of the method above, with an extra FileObject argument in the fourth slot
        /// and the same wrapping of the result.
        /// </summary>
        public unsafe global::javax.tools.JavaFileObject getJavaFileForOutput(
                    global::javax.tools.JavaFileManager_Location arg0, 
                    global::java.lang.String arg1, 
                    global::javax.tools.JavaFileObject_Kind arg2, 
                    global::javax.tools.FileObject arg3) {
            global::Caffeine.Jni.JMethod a_Meth = getJavaFileForOutput_mid8;
            global::javax.tools.JavaFileManagerJNIImpl a_This = this;
            global::javax.tools.JavaFileObject a_RetVal;
            object[] a_Args = new object[4];
            a_Args[0] = arg0;
            a_Args[1] = arg1;
            a_Args[2] = arg2;
            a_Args[3] = arg3;
            a_RetVal = new global::javax.tools.JavaFileObjectJNIImpl(a_Meth.CallObject(a_This, a_Args));
            return a_RetVal;
        }
        
        /// <summary>
        /// The option name and the iterator over its remaining arguments are passed in that order,
        /// and the boolean result comes back unchanged.
        /// </summary>
        public unsafe bool handleOption(
                    global::java.lang.String arg0, 
                    global::java.util.Iterator arg1) {
            global::Caffeine.Jni.JMethod a_Meth = handleOption_mid9;
            global::javax.tools.JavaFileManagerJNIImpl a_This = this;
            bool a_RetVal;
            object[] a_Args = new object[2];
            a_Args[0] = arg0;
            a_Args[1] = arg1;
            a_RetVal = a_Meth.CallBoolean(a_This, a_Args);
            return a_RetVal;
        }
        
        /// <summary>
        /// Returns Java's answer for whether the location is known to this file manager.
        /// </summary>
        public unsafe bool hasLocation(
                    global::javax.tools.JavaFileManager_Location arg0) {
            global::Caffeine.Jni.JMethod a_Meth = hasLocation_mid10;
            global::javax.tools.JavaFileManagerJNIImpl a_This = this;
            bool a_RetVal;
            object[] a_Args = new object[1];
            a_Args[0] = arg0;
            a_RetVal = a_Meth.CallBoolean(a_This, a_Args);
            return a_RetVal;
        }
        
        /// <summary>
        /// The binary name comes back as a Java string wrapped in java.lang.String.
        /// </summary>
        public unsafe global::java.lang.String inferBinaryName(
                    global::javax.tools.JavaFileManager_Location arg0, 
                    global::javax.tools.JavaFileObject arg1) {
            global::Caffeine.Jni.JMethod a_Meth = inferBinaryName_mid11;
            global::javax.tools.JavaFileManagerJNIImpl a_This = this;
            global::java.lang.String a_RetVal;
            object[] a_Args = new object[2];
            a_Args[0] = arg0;
            a_Args[1] = arg1;
            a_RetVal = new global::java.lang.String(a_Meth.CallObject(a_This, a_Args));
            return a_RetVal;
        }
        
        /// <summary>
        /// The int result is passed back as is. Java's OptionChecker contract uses it for the
        /// number of arguments the option takes, or -1 when the option is not supported; for
        /// example, a result of 1 means one following argument.
        /// </summary>
        public unsafe int isSupportedOption(global::java.lang.String arg0) {
            global::Caffeine.Jni.JMethod a_Meth = isSupportedOption_mid12;
            global::javax.tools.JavaFileManagerJNIImpl a_This = this;
            int a_RetVal;
            object[] a_Args = new object[1];
            a_Args[0] = arg0;
            a_RetVal = a_Meth.CallInt(a_This, a_Args);
            return a_RetVal;
        }
    }
}
