/*
 * Lets C# code hold a Java object implementing Runnable and invoke it: the run handle is resolved
 * once on the java/lang/Runnable interface, and run forwards to it with no arguments.
 */
namespace java.lang {
    using global::System;
    using Caffeine.Jni;
    
    
    public sealed class RunnableJNIImpl : Object, Runnable {
        
        private static Caffeine.Jni.JClass clazz;
        
        private static Caffeine.Jni.JMethod run_mid0;
        
        static RunnableJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/Runnable");
            run_mid0 = clazz.GetMethod("run", "()V");
        }
        
        public RunnableJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public void run() {
            run_mid0.CallVoid(this);
        }
    }
}
