/*
 * Exposes java.util.logging.LoggingPermission to C#. The two-String constructor creates a new Java
 * permission through a constructor handle resolved once in the static constructor, and the JObject
 * constructor adopts an existing reference. No methods are added beyond those inherited from the
 * BasicPermission wrapper.
 */
namespace java.util.logging {
    
    using stab = java.lang.Object;
    
    using System;
    using Caffeine.Jni;
    
    
    public sealed class LoggingPermission : java.security.BasicPermission {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        static LoggingPermission() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/logging/LoggingPermission");
            // The descriptor takes two Strings, matching the public constructor, which passes arg0
            // and arg1 in that order.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
        }
        
        public LoggingPermission(java.lang.String arg0, java.lang.String arg1) : 
                base(ctor0, arg0, arg1) {
        }
        
        protected LoggingPermission(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public LoggingPermission(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
