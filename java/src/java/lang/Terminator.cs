/*
 * Wraps the Java class java/lang/Terminator. The static constructor resolves its JClass handle
 * once, the constructors pass either a JConstructor with arguments or an existing JObject to the
 * base wrapper, and JClass exposes the cached handle.
 */
using async = System.Threading.Tasks;
namespace java.lang
{
    internal class Terminator : Object
    {
        static Terminator()
        {
            clazz = global::Caffeine.Jni.JClass.ForName("java/lang/Terminator");
        }
        
        private static global::Caffeine.Jni.JClass clazz;
        
        protected Terminator(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public Terminator(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static new global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
