/*
 * Wraps java.lang.InheritableThreadLocal with one resolved no-argument constructor. No methods are
 * declared here, so calls go through the members inherited from the C# ThreadLocal base.
 */
using Caffeine.Jni;

namespace java.lang {
    public class InheritableThreadLocal: ThreadLocal {
        private static readonly JClass clazz;
        static InheritableThreadLocal() {   
            clazz = JClass.ForName("java/lang/InheritableThreadLocal");
            ctor0 = clazz.GetConstructor("()V");
        }
        public InheritableThreadLocal(): base(ctor0){ }
        protected InheritableThreadLocal(JConstructor ctr, params object[] args): base(ctr, args){ }
        public InheritableThreadLocal(JObject other): base(other){ }
        public static JClass JClass{
            get {
                return clazz;
            }
        }

        private static readonly JConstructor ctor0;


    }
}
