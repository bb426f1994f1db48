/*
 * Wraps javax.naming.ConfigurationException through JNI. The static constructor looks up the class
 * and its String and no-argument constructors. Each C# constructor forwards the matching handle
 * through the NamingException wrapper it derives from.
 */
namespace javax.naming {
    using System;
    using Caffeine.Jni;
    
    
    public class ConfigurationException : NamingException {
        private static readonly JClass clazz;
        
        private static readonly JConstructor ctor0;
        
        private static readonly JConstructor ctor1;
        
        static ConfigurationException() {
            clazz = JClass.ForName("javax/naming/ConfigurationException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("()V");
        }
        
        public ConfigurationException(java.lang.String arg0) : 
                base(ctor0, new object[] {
                        arg0}) {
        }
        
        public ConfigurationException() : 
                base(ctor1, new object[0]) {
        }
        
        /// <summary>
        /// Protected entry for subclasses that pass their own Java constructor handle and
        /// arguments.
        /// </summary>
        protected ConfigurationException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public ConfigurationException(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
