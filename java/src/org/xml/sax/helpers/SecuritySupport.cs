/*
 * Holds the JNI handle for the Java class org/xml/sax/helpers/SecuritySupport and can wrap
 * existing references to it. No methods are looked up, so nothing can be called through it.
 */
namespace org.xml.sax.helpers { 
    using Caffeine;
    using Caffeine.Jni;

    internal class SecuritySupport : java.lang.Object {
    
        private static readonly JClass clazz;
        static SecuritySupport() {
            clazz = JClass.ForName("org/xml/sax/helpers/SecuritySupport");
        }
        protected SecuritySupport(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public SecuritySupport(JObject other) : base(other) {}
        
        public static JClass JClass { get {
            return clazz;
        }}
        
    }
}
