/*
 * Declares Java's Process operations to C# as abstract members that a concrete wrapper must
 * supply; ProcessJNIImpl does so by calling handles it resolves in its own static constructor. The
 * static constructor here resolves the class handle exposed through JClass and the no-argument
 * constructor handle used by the public constructor.
 */
namespace java.lang {
    using global::System;
    using Caffeine.Jni;
    
    
    public abstract class Process : Object {
        
        private static JClass clazz;
        
        private static JConstructor ctor0;
        
        private static JMethod destroy_mid0;
        
        private static JMethod getInputStream_mid1;
        
        private static JMethod getOutputStream_mid2;
        
        private static JMethod exitValue_mid3;
        
        private static JMethod waitFor_mid4;
        
        private static JMethod getErrorStream_mid5;
        
        /// <summary>
        /// Each abstract member matches one parameterless Java method; the subclass decides how to
        /// reach it.
        /// </summary>
        public abstract void destroy();

        public abstract java.io.InputStream getInputStream();

        public abstract java.io.OutputStream getOutputStream();

        public abstract int exitValue();

        public abstract int waitFor();

        public abstract java.io.InputStream getErrorStream();

        static Process() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/Process");
            ctor0 = clazz.GetConstructor("()V");
            destroy_mid0 = clazz.GetMethod("destroy", "()V");
            getInputStream_mid1 = clazz.GetMethod("getInputStream", "()Ljava/io/InputStream;");
            getOutputStream_mid2 = clazz.GetMethod("getOutputStream", "()Ljava/io/OutputStream;");
            exitValue_mid3 = clazz.GetMethod("exitValue", "()I");
            waitFor_mid4 = clazz.GetMethod("waitFor", "()I");
            getErrorStream_mid5 = clazz.GetMethod("getErrorStream", "()Ljava/io/InputStream;");
        }
        
        public Process() : 
                base(ctor0, new object[0]) {
        }
        
        protected Process(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Lets a subclass such as ProcessJNIImpl wrap an existing Java process object rather than
        /// create a new one.
        /// </summary>
        public Process(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
