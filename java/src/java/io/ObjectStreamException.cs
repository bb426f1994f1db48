/*
 * Wraps the abstract Java java.io.ObjectStreamException. Only the class handle is resolved, since
 * instances come from subclass constructors or from wrapping an existing reference.
 */
using Caffeine.Jni;

namespace java.io {
    public abstract class ObjectStreamException: IOException {
        private static readonly JClass clazz;
        static ObjectStreamException() {   
            clazz = JClass.ForName("java/io/ObjectStreamException");
        }
        protected ObjectStreamException(JConstructor ctr, params object[] args): base(ctr, args){ }
        public ObjectStreamException(JObject other): base(other){ }
        public static JClass JClass{
            get {
                return clazz;
            }
        }

    }
}
