/*
 * Binds the Java UndeclaredThrowableException so C# can wrap a Java Throwable in a new one, with
 * or without a message, and read the wrapped throwable back. Constructor and method IDs are cached
 * in the static constructor. The getters call these IDs on this object and wrap the result.
 */
namespace java.lang.reflect {
    using global::System;
    
    
    public class UndeclaredThrowableException : java.lang.RuntimeException {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        static UndeclaredThrowableException() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/reflect/UndeclaredThrowableException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/Throwable;Ljava/lang/String;)V");
            getUndeclaredThrowable_mid0 = clazz.GetMethod("getUndeclaredThrowable", "()Ljava/lang/Throwable;");
            getCause_mid1 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
        }
        
        public UndeclaredThrowableException(java.lang.Throwable arg0) : 
                base(ctor0, new object[] {
                        arg0}) {
        }
        
        /// <summary>
        /// Argument order follows the JNI signature: the throwable first, then the message string.
        /// </summary>
        public UndeclaredThrowableException(java.lang.Throwable arg0, java.lang.String arg1) : 
                base(ctor1, new object[] {
                        arg0,
                        arg1}) {
        }
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        private static readonly Caffeine.Jni.JConstructor ctor1;
        
        protected UndeclaredThrowableException(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public UndeclaredThrowableException(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public virtual java.lang.Throwable getUndeclaredThrowable() {
            // The result is wrapped as a plain java.lang.Throwable whatever its Java class, so
            // subclass-specific wrapper methods are not available on it.
            java.lang.Throwable __return_val = new java.lang.Throwable(getUndeclaredThrowable_mid0.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getUndeclaredThrowable_mid0;
        
        public override java.lang.Throwable getCause() {
            // Overrides the inherited getCause so that the call uses the method ID looked up on
            // this class. The result is wrapped the same way as in getUndeclaredThrowable.
            java.lang.Throwable __return_val = new java.lang.Throwable(getCause_mid1.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getCause_mid1;
    }
}
