/*
 * Wraps a Java object implementing java.io.Flushable. The static constructor looks up flush by its
 * "()V" descriptor once, and flush calls it on the wrapped reference with no arguments and no
 * result.
 */
using System;
using Caffeine.Jni;

namespace java {
    namespace io {    
        public sealed class FlushableJNIImpl : java.lang.Object, Flushable { 
            private static readonly JClass    clazz;
            private static readonly JMethod   flush_mid0;
            static FlushableJNIImpl() {
                clazz = JClass.ForName("java/io/Flushable");
                flush_mid0 = clazz.GetMethod("flush", "()V");
            }
            public FlushableJNIImpl(JObject other) : base(other) { }
            public static JClass JClass {
                get { return clazz; }
            }

            public void flush() {
                flush_mid0.CallVoid(this, new object[]{  });
            }
        } 
    } 
} 
