/*
 * Wraps a Java object implementing java.lang.Appendable for C# callers. The static constructor
 * looks up the interface and its three append overloads once, by JNI descriptor. Each append boxes
 * its arguments, calls the cached method on this reference and wraps the returned reference in a
 * new AppendableJNIImpl.
 */
using System;
using Caffeine.Jni;

namespace java {
    namespace lang {    
        public sealed class AppendableJNIImpl : Object, Appendable { 
            private static readonly JClass    clazz;
            private static readonly JMethod   append_mid0;
            private static readonly JMethod   append_mid1;
            private static readonly JMethod   append_mid2;
            static AppendableJNIImpl() {
                clazz = JClass.ForName("java/lang/Appendable");
                append_mid0 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/Appendable;");
                append_mid1 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/Appendable;");
                append_mid2 = clazz.GetMethod("append", "(C)Ljava/lang/Appendable;");
            }
            public AppendableJNIImpl(JObject other) : base(other) { }
            public static JClass JClass {
                get { return clazz; }
            }
            public Appendable append(CharSequence arg0) {
                // A new wrapper is made on every call, even when Java returns the same object it
                // was called on.
                return new AppendableJNIImpl(append_mid0.CallObject(this, new object[]{ arg0 }));
            }
            public Appendable append(CharSequence arg0, int arg1, int arg2) {
                return new AppendableJNIImpl(append_mid1.CallObject(this, new object[]{ arg0, arg1, arg2 }));
            }
            public Appendable append(char arg0) {
                return new AppendableJNIImpl(append_mid2.CallObject(this, new object[]{ arg0 }));
            }
        } 
    } 
} 
