/*
 * Wraps the Java class of the same name so C# code can create and hold its instances through the
 * Caffeine.Jni bridge. A static constructor looks up the Java class and its two constructors once.
 * Each public constructor then forwards the matching handle and an argument array to the base
 * class.
 */
namespace javax.naming {
    
    
    public class SizeLimitExceededException : LimitExceededException {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        private static readonly Caffeine.Jni.JConstructor ctor1;
        
        static SizeLimitExceededException() {
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/SizeLimitExceededException");
            ctor0 = clazz.GetConstructor("()V");
            // JNI descriptors: "()V" takes no arguments, and the second takes one String message.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        
        public SizeLimitExceededException() : 
                base(ctor0, new object[0]) {
        }
        
        public SizeLimitExceededException(java.lang.String arg0) : 
                base(ctor1, new object[] {
                            arg0}) {
        }
        
        protected SizeLimitExceededException(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Wraps an existing Java reference instead of invoking a Java constructor.
        /// </summary>
        public SizeLimitExceededException(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
