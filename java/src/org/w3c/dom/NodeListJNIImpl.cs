/*
 * Exposes a Java NodeList to C# through JNI; handles looked up once in the static constructor are
 * invoked on the wrapped object by each method.
 */
using Caffeine.Jni;

namespace org.w3c.dom {
    public sealed class NodeListJNIImpl : java.lang.Object, NodeList {
        private static readonly JClass clazz;
        private static readonly JMethod getLength_mid0;
        private static readonly JMethod item_mid1;

        static NodeListJNIImpl() {
            clazz = JClass.ForName("org/w3c/dom/NodeList");
            getLength_mid0 = clazz.GetMethod("getLength", "()I");
            item_mid1 = clazz.GetMethod("item", "(I)Lorg/w3c/dom/Node;");
        }
        public NodeListJNIImpl(JObject other) : base(other) {
        }

        public static JClass JClass {
            get { return clazz; }
        }

        public int getLength() {
            int __ret = getLength_mid0.CallInt(this);
            return __ret;
        }

        public Node item(int arg0) {
            // The returned reference is always wrapped in a new NodeJNIImpl, so this method itself
            // never returns null.
            Node __ret = new NodeJNIImpl(item_mid1.CallObject(this, arg0));
            return __ret;
        }

    }

}
