/*
 * Wraps the Java InstantiationError class: the static constructor resolves the class with a
 * no-argument constructor and a String constructor, and the C# constructors either create a Java
 * instance through them or wrap an existing one.
 */
namespace java.lang {
    using global::System;
    using Caffeine.Jni;
    
    
    public class InstantiationError : IncompatibleClassChangeError {
        
        private static Caffeine.Jni.JClass clazz;
        
        private static Caffeine.Jni.JConstructor ctor0;
        
        private static Caffeine.Jni.JConstructor ctor1;
        
        static InstantiationError() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/InstantiationError");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        
        /// <summary>
        /// An empty array matches the ()V descriptor of ctor0.
        /// </summary>
        public InstantiationError() : 
                base(ctor0, new object[0]) {
        }
        
        /// <summary>
        /// The message string fills the single slot required by ctor1's descriptor.
        /// </summary>
        public InstantiationError(String arg0) : 
                base(ctor1, new object[] {
                            arg0}) {
        }
        
        protected InstantiationError(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public InstantiationError(JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
