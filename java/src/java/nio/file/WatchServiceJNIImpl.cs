/*
 * Wraps a Java object that implements java.nio.file.WatchService so C# code can call its poll,
 * take and close methods through JNI. The static constructor resolves the Java interface once and
 * looks up each method ID by its name and JNI descriptor. Each instance method then invokes the
 * matching ID on the wrapped handle. Methods that return a key wrap the raw result in a
 * WatchKeyJNIImpl.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file {
    
    
    public sealed class WatchServiceJNIImpl : java.lang.Object, WatchService, java.io.Closeable, java.lang.AutoCloseable {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JMethod poll_mid0;
        
        private static readonly Caffeine.Jni.JMethod poll_mid1;
        
        private static readonly Caffeine.Jni.JMethod close_mid2;
        
        private static readonly Caffeine.Jni.JMethod take_mid3;

        static WatchServiceJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/WatchService");
            // The descriptor (JLjava/util/concurrent/TimeUnit;) takes a long and a TimeUnit, which
            // is how this poll ID is told apart from the no-argument poll on the next line.
            poll_mid0 = clazz.GetMethod("poll", "(JLjava/util/concurrent/TimeUnit;)Ljava/nio/file/WatchKey;");
            poll_mid1 = clazz.GetMethod("poll", "()Ljava/nio/file/WatchKey;");
            close_mid2 = clazz.GetMethod("close", "()V");
            take_mid3 = clazz.GetMethod("take", "()Ljava/nio/file/WatchKey;");
        }
        
        public WatchServiceJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public WatchKey poll(long arg0, java.util.concurrent.TimeUnit arg1) {
            WatchKey tmp0_return = new WatchKeyJNIImpl(poll_mid0.CallObject(this, arg0, arg1));
            return tmp0_return;
        }
        
        public WatchKey poll() {
            WatchKey tmp0_return = new WatchKeyJNIImpl(poll_mid1.CallObject(this));
            return tmp0_return;
        }
        
        public void close() {
            close_mid2.CallVoid(this);
        }
        
        public WatchKey take() {
            WatchKey tmp0_return = new WatchKeyJNIImpl(take_mid3.CallObject(this));
            return tmp0_return;
        }
    }
}
