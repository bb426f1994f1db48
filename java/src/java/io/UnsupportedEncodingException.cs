/*
 * Wraps the Java UnsupportedEncodingException class: the static constructor resolves the class and
 * its two constructors, the public constructors create new Java instances through them, and the
 * JObject constructor wraps one that already exists.
 */
namespace java.io {
    using System;
    using Caffeine.Jni;
    
    
    public class UnsupportedEncodingException : IOException {
        
        private static Caffeine.Jni.JClass clazz;
        
        private static Caffeine.Jni.JConstructor ctor0;
        
        private static Caffeine.Jni.JConstructor ctor1;
        
        static UnsupportedEncodingException() {
            clazz = Caffeine.Jni.JClass.ForName("java/io/UnsupportedEncodingException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        
        /// <summary>
        /// Passes an empty argument array to match ctor0's ()V descriptor.
        /// </summary>
        public UnsupportedEncodingException() : 
                base(ctor0, new object[0]) {
        }
        
        public UnsupportedEncodingException(java.lang.String arg0) : 
                base(ctor1, new object[] {
                            arg0}) {
        }
        
        protected UnsupportedEncodingException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Wraps a reference already held on the Java side instead of constructing one.
        /// </summary>
        public UnsupportedEncodingException(JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
