/*
 * Presents a Java javax.naming.NameImplEnumerator as a java.util.Enumeration on the C# side. Both
 * calls go through method handles that the static constructor resolves on that concrete Java
 * class.
 */
namespace javax.naming {
    internal sealed class NameImplEnumerator : java.lang.Object, java.util.Enumeration {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod hasMoreElements_mid0;
        private static readonly Caffeine.Jni.JMethod nextElement_mid1;

        static NameImplEnumerator() {
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/NameImplEnumerator");
            hasMoreElements_mid0 = clazz.GetMethod("hasMoreElements", "()Z");
            nextElement_mid1 = clazz.GetMethod("nextElement", "()Ljava/lang/Object;");
        }

        protected NameImplEnumerator(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public NameImplEnumerator(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// The Java object keeps the iteration position, so this proxy holds no cursor of its own
        /// and two wrappers around the same reference advance together.
        /// </summary>
        public bool hasMoreElements() {
            return hasMoreElements_mid0.CallBoolean(this, new object[0]);
        }

        /// <summary>
        /// Each element is returned as an untyped java.lang.Object wrapper, whatever its Java
        /// class.
        /// </summary>
        public java.lang.Object nextElement() {
            return new java.lang.Object(nextElement_mid1.CallObject(this, new object[0]));
        }
    }
}
