/*
 * Wraps the Java PortUnreachableException class, resolving its String and no-argument constructors
 * once and using them to create Java instances; the JObject constructor wraps an existing one.
 */
namespace java.net {
    using System;
    using Caffeine.Jni;
    
    
    public class PortUnreachableException : SocketException {
        
        private static Caffeine.Jni.JClass clazz;
        
        private static Caffeine.Jni.JConstructor ctor0;
        
        private static Caffeine.Jni.JConstructor ctor1;
        
        static PortUnreachableException() {
            clazz = Caffeine.Jni.JClass.ForName("java/net/PortUnreachableException");
            // Here ctor0 is the String constructor and ctor1 the no-argument one, the reverse of
            // the other exception wrappers, so the public constructors pair with handles by
            // descriptor, not by number.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("()V");
        }
        
        public PortUnreachableException(java.lang.String arg0) : 
                base(ctor0, new object[] {
                            arg0}) {
        }
        
        public PortUnreachableException() : 
                base(ctor1, new object[0]) {
        }
        
        protected PortUnreachableException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public PortUnreachableException(JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
