/*
 * Exposes a Java StandardJavaFileManager instance to C# by forwarding each method it declares over
 * JNI. The static constructor looks up the Java interface and nineteen method IDs once; each
 * instance method then calls one of them on the wrapped object, passing its arguments positionally
 * in descriptor order. Object results are wrapped in matching JNIImpl or String wrapper types,
 * while boolean, int and void results come back directly.
 */
namespace javax.tools {
    using System;
    using Caffeine.Jni;
    
    public sealed class StandardJavaFileManagerJNIImpl : global::java.lang.Object, global::javax.tools.StandardJavaFileManager, global::javax.tools.JavaFileManager, global::java.io.Closeable, global::java.lang.AutoCloseable, global::java.io.Flushable, global::javax.tools.OptionChecker {
        private static readonly JClass clazz;
        private static readonly JMethod getLocation_mid0;
        private static readonly JMethod setLocation_mid1;
        private static readonly JMethod isSameFile_mid2;
        private static readonly JMethod getJavaFileObjects_mid3;
        private static readonly JMethod getJavaFileObjects_mid4;
        private static readonly JMethod getJavaFileObjectsFromFiles_mid5;
        private static readonly JMethod getJavaFileObjectsFromStrings_mid6;
        private static readonly JMethod getClassLoader_mid7;
        private static readonly JMethod list_mid8;
        private static readonly JMethod close_mid9;
        private static readonly JMethod flush_mid10;
        private static readonly JMethod getFileForInput_mid11;
        private static readonly JMethod getFileForOutput_mid12;
        private static readonly JMethod getJavaFileForInput_mid13;
        private static readonly JMethod getJavaFileForOutput_mid14;
        private static readonly JMethod handleOption_mid15;
        private static readonly JMethod hasLocation_mid16;
        private static readonly JMethod inferBinaryName_mid17;
        private static readonly JMethod isSupportedOption_mid18;
        /// <summary>
        /// If a lookup in this static constructor throws, C# marks the type as failed to initialize
        /// and every later use of it throws as well, so a wrong name or descriptor shows up on
        /// first touch of the class rather than at the affected call.
        /// </summary>
        static StandardJavaFileManagerJNIImpl() {
            clazz = JClass.ForName("javax/tools/StandardJavaFileManager");
            getLocation_mid0 = clazz.GetMethod("getLocation", "(Ljavax/tools/JavaFileManager$Location;)Ljava/lang/Iterable;");
            setLocation_mid1 = clazz.GetMethod("setLocation", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/Iterable;)V");
            isSameFile_mid2 = clazz.GetMethod("isSameFile", "(Ljavax/tools/FileObject;Ljavax/tools/FileObject;)Z");
            // getJavaFileObjects is overloaded in Java, so this ID and the next differ only by
            // descriptor, an array of File here and an array of String there; swapping them would
            // bind each C# overload to the wrong Java method.
            getJavaFileObjects_mid3 = clazz.GetMethod("getJavaFileObjects", "([Ljava/io/File;)Ljava/lang/Iterable;");
            getJavaFileObjects_mid4 = clazz.GetMethod("getJavaFileObjects", "([Ljava/lang/String;)Ljava/lang/Iterable;");
            // The From-Files and From-Strings variants share the same descriptor shape, an
            // Iterable in and an Iterable out, and are told apart only by their Java method names.
            getJavaFileObjectsFromFiles_mid5 = clazz.GetMethod("getJavaFileObjectsFromFiles", "(Ljava/lang/Iterable;)Ljava/lang/Iterable;");
            getJavaFileObjectsFromStrings_mid6 = clazz.GetMethod("getJavaFileObjectsFromStrings", "(Ljava/lang/Iterable;)Ljava/lang/Iterable;");
            getClassLoader_mid7 = clazz.GetMethod("getClassLoader", "(Ljavax/tools/JavaFileManager$Location;)Ljava/lang/ClassLoader;");
            // The list descriptor takes a Location, a String, a Set and a Z boolean, and returns
            // an Iterable; the C# list method must pass its arguments in exactly this order.
            list_mid8 = clazz.GetMethod("list", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljava/util/Set;Z)Ljava/lang/Iterable;");
            close_mid9 = clazz.GetMethod("close", "()V");
            flush_mid10 = clazz.GetMethod("flush", "()V");
            getFileForInput_mid11 = clazz.GetMethod("getFileForInput", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljava/lang/String;)Ljavax/tools/FileObject;");
            getFileForOutput_mid12 = clazz.GetMethod("getFileForOutput", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljava/lang/String;Ljavax/tools/FileObject;)Ljavax/tools/FileObject;");
            getJavaFileForInput_mid13 = clazz.GetMethod("getJavaFileForInput", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljavax/tools/JavaFileObject$Kind;)Ljavax/tools/JavaFileObject;");
            getJavaFileForOutput_mid14 = clazz.GetMethod("getJavaFileForOutput", "(Ljavax/tools/JavaFileManager$Location;Ljava/lang/String;Ljavax/tools/JavaFileObject$Kind;Ljavax/tools/FileObject;)Ljavax/tools/JavaFileObject;");
            handleOption_mid15 = clazz.GetMethod("handleOption", "(Ljava/lang/String;Ljava/util/Iterator;)Z");
            hasLocation_mid16 = clazz.GetMethod("hasLocation", "(Ljavax/tools/JavaFileManager$Location;)Z");
            inferBinaryName_mid17 = clazz.GetMethod("inferBinaryName", "(Ljavax/tools/JavaFileManager$Location;Ljavax/tools/JavaFileObject;)Ljava/lang/String;");
            // The descriptor ends in I, an int return, so isSupportedOption reads its result with
            // CallInt rather than as an object.
            isSupportedOption_mid18 = clazz.GetMethod("isSupportedOption", "(Ljava/lang/String;)I");
        }
        /// <summary>
        /// Wraps an existing Java object reference without running any Java constructor; the method
        /// IDs are resolved against StandardJavaFileManager, so they only fit objects implementing
        /// that interface.
        /// </summary>
        public StandardJavaFileManagerJNIImpl(JObject other) : base(other) {
        }
        /// <summary>
        /// Returns the class resolved in the static constructor, shared by every instance.
        /// </summary>
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// The Java Iterable result is handed to IterableJNIImpl, the same wrapper type the other
        /// Iterable-returning methods here use.
        /// </summary>
        public global::java.lang.Iterable getLocation(global::javax.tools.JavaFileManager_Location arg0) {
            return new global::java.lang.IterableJNIImpl(getLocation_mid0.CallObject(this, arg0));
        }
        /// <summary>
        /// The descriptor returns V, so CallVoid is used and any effect of the call stays on the
        /// Java side.
        /// </summary>
        public void setLocation(global::javax.tools.JavaFileManager_Location arg0, global::java.lang.Iterable arg1) {
            setLocation_mid1.CallVoid(this, arg0, arg1);
        }
        public bool isSameFile(global::javax.tools.FileObject arg0, global::javax.tools.FileObject arg1) {
            return isSameFile_mid2.CallBoolean(this, arg0, arg1);
        }
        /// <summary>
        /// The C# array goes straight to CallObject as the single argument matching the
        /// [Ljava/io/File; descriptor.
        /// </summary>
        public global::java.lang.Iterable getJavaFileObjects(global::java.io.File[] arg0) {
            return new global::java.lang.IterableJNIImpl(getJavaFileObjects_mid3.CallObject(this, arg0));
        }
        public global::java.lang.Iterable getJavaFileObjects(global::java.lang.String[] arg0) {
            return new global::java.lang.IterableJNIImpl(getJavaFileObjects_mid4.CallObject(this, arg0));
        }
        public global::java.lang.Iterable getJavaFileObjectsFromFiles(global::java.lang.Iterable arg0) {
            return new global::java.lang.IterableJNIImpl(getJavaFileObjectsFromFiles_mid5.CallObject(this, arg0));
        }
        public global::java.lang.Iterable getJavaFileObjectsFromStrings(global::java.lang.Iterable arg0) {
            return new global::java.lang.IterableJNIImpl(getJavaFileObjectsFromStrings_mid6.CallObject(this, arg0));
        }
        /// <summary>
        /// The descriptor returns a ClassLoader, which is wrapped as ClassLoaderJNIImpl.
        /// </summary>
        public global::java.lang.ClassLoader getClassLoader(global::javax.tools.JavaFileManager_Location arg0) {
            return new global::java.lang.ClassLoaderJNIImpl(getClassLoader_mid7.CallObject(this, arg0));
        }
        /// <summary>
        /// arg3 is the C# bool that fills the Z slot of the descriptor; all four arguments go
        /// through in descriptor order.
        /// </summary>
        public global::java.lang.Iterable list(global::javax.tools.JavaFileManager_Location arg0, global::java.lang.String arg1, global::java.util.Set arg2, bool arg3) {
            return new global::java.lang.IterableJNIImpl(list_mid8.CallObject(this, arg0, arg1, arg2, arg3));
        }
        /// <summary>
        /// close and flush take no arguments and return void, so each is a single CallVoid on the
        /// wrapped object.
        /// </summary>
        public void close() {
            close_mid9.CallVoid(this);
        }
        public void flush() {
            flush_mid10.CallVoid(this);
        }
        /// <summary>
        /// getFileForInput and getFileForOutput share their first three parameter types; the output
        /// variant adds a FileObject as a fourth argument, matching its longer descriptor.
        /// </summary>
        public global::javax.tools.FileObject getFileForInput(global::javax.tools.JavaFileManager_Location arg0, global::java.lang.String arg1, global::java.lang.String arg2) {
            return new global::javax.tools.FileObjectJNIImpl(getFileForInput_mid11.CallObject(this, arg0, arg1, arg2));
        }
        public global::javax.tools.FileObject getFileForOutput(global::javax.tools.JavaFileManager_Location arg0, global::java.lang.String arg1, global::java.lang.String arg2, global::javax.tools.FileObject arg3) {
            return new global::javax.tools.FileObjectJNIImpl(getFileForOutput_mid12.CallObject(this, arg0, arg1, arg2, arg3));
        }
        /// <summary>
        /// Both Java-file lookups return JavaFileObject and are wrapped as JavaFileObjectJNIImpl
        /// rather than FileObjectJNIImpl.
        /// </summary>
        public global::javax.tools.JavaFileObject getJavaFileForInput(global::javax.tools.JavaFileManager_Location arg0, global::java.lang.String arg1, global::javax.tools.JavaFileObject_Kind arg2) {
            return new global::javax.tools.JavaFileObjectJNIImpl(getJavaFileForInput_mid13.CallObject(this, arg0, arg1, arg2));
        }
        public global::javax.tools.JavaFileObject getJavaFileForOutput(global::javax.tools.JavaFileManager_Location arg0, global::java.lang.String arg1, global::javax.tools.JavaFileObject_Kind arg2, global::javax.tools.FileObject arg3) {
            return new global::javax.tools.JavaFileObjectJNIImpl(getJavaFileForOutput_mid14.CallObject(this, arg0, arg1, arg2, arg3));
        }
        /// <summary>
        /// Passes the option name and a Java Iterator, and reads the Z result with CallBoolean.
        /// </summary>
        public bool handleOption(global::java.lang.String arg0, global::java.util.Iterator arg1) {
            return handleOption_mid15.CallBoolean(this, arg0, arg1);
        }
        public bool hasLocation(global::javax.tools.JavaFileManager_Location arg0) {
            return hasLocation_mid16.CallBoolean(this, arg0);
        }
        /// <summary>
        /// The Java String result is wrapped in the C# java.lang.String type.
        /// </summary>
        public global::java.lang.String inferBinaryName(global::javax.tools.JavaFileManager_Location arg0, global::javax.tools.JavaFileObject arg1) {
            return new global::java.lang.String(inferBinaryName_mid17.CallObject(this, arg0, arg1));
        }
        public int isSupportedOption(global::java.lang.String arg0) {
            return isSupportedOption_mid18.CallInt(this, arg0);
        }
    }
}
