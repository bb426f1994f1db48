/*
 * Exposes the Java authentication permission class to C#, with the class and two constructor
 * handles cached once in a static constructor. Instances are built either by invoking one of those
 * Java constructors through the base class or by wrapping an existing Java object.
 */
namespace javax.security.auth {
    
    
    public sealed class AuthPermission : java.security.BasicPermission {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        private static readonly Caffeine.Jni.JConstructor ctor1;
        
        static AuthPermission() {
            clazz = Caffeine.Jni.JClass.ForName("javax/security/auth/AuthPermission");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            // The two-String descriptor matches Java's name-plus-actions constructor, while ctor0
            // takes the name alone.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
        }
        
        public AuthPermission(java.lang.String arg0) : 
                base(ctor0, new object[] {
                            arg0}) {
        }
        
        public AuthPermission(java.lang.String arg0, java.lang.String arg1) : 
                base(ctor1, new object[] {
                            arg0,
                            arg1}) {
        }
        
        protected AuthPermission(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Adopts an existing Java object rather than constructing a new permission.
        /// </summary>
        public AuthPermission(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
