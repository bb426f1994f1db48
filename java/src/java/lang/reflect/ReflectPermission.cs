/*
 * Wraps Java's ReflectPermission: the static constructor resolves the class and the constructors
 * taking one or two strings, and the C# constructors create Java instances through them or wrap an
 * existing one.
 */
namespace java.lang.reflect {
    using Caffeine.Jni;
    
    
    public sealed class ReflectPermission : java.security.BasicPermission {
        
        private static Caffeine.Jni.JClass clazz;
        
        private static Caffeine.Jni.JConstructor ctor0;
        
        private static Caffeine.Jni.JConstructor ctor1;
        
        static ReflectPermission() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/reflect/ReflectPermission");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
        }
        
        public ReflectPermission(String arg0) : 
                base(ctor0, new object[] {
                            arg0}) {
        }
        
        /// <summary>
        /// Both strings go in order to ctor1, whose descriptor takes two String values; C# overload
        /// resolution on the argument count picks this constructor and its handle.
        /// </summary>
        public ReflectPermission(String arg0, String arg1) : 
                base(ctor1, new object[] {
                            arg0,
                            arg1}) {
        }
        
        protected ReflectPermission(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public ReflectPermission(JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
