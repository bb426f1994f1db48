/*
 * Wraps a Java DOM TreeWalker through JNI so that C# code can walk a Java-side node tree. The
 * class handle and all method IDs are looked up once, when the static fields initialize, and every
 * call passes this wrapper as the Java receiver. Under DOM Traversal, the Java walker keeps a
 * current node. The navigation methods move it when they find a target, so the order of calls
 * matters, and getCurrentNode and setCurrentNode read and set that shared position. Node results
 * are wrapped in NodeJNIImpl, and the filter is wrapped in NodeFilterJNIImpl.
 */
namespace org.w3c.dom.traversal {
    using Caffeine.Jni;

    public sealed class TreeWalkerJNIImpl : java.lang.Object, TreeWalker {
        /// <summary>
        /// This must stay above the GetMethod fields, because static initializers run in the order
        /// they are written and those fields need clazz.
        /// </summary>
        static Caffeine.Jni.JClass clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/traversal/TreeWalker");
        
        private static Caffeine.Jni.JMethod getFilter_mid0 = clazz.GetMethod("getFilter"
            , "()Lorg/w3c/dom/traversal/NodeFilter;");
        private static Caffeine.Jni.JMethod getRoot_mid1 = clazz.GetMethod("getRoot"
            , "()Lorg/w3c/dom/Node;");
        private static Caffeine.Jni.JMethod firstChild_mid2 = clazz.GetMethod("firstChild"
            , "()Lorg/w3c/dom/Node;");
        private static Caffeine.Jni.JMethod lastChild_mid3 = clazz.GetMethod("lastChild"
            , "()Lorg/w3c/dom/Node;");
        private static Caffeine.Jni.JMethod nextSibling_mid4 = clazz.GetMethod("nextSibling"
            , "()Lorg/w3c/dom/Node;");
        private static Caffeine.Jni.JMethod previousSibling_mid5 = clazz.GetMethod("previousSibling"
            , "()Lorg/w3c/dom/Node;");
        private static Caffeine.Jni.JMethod getExpandEntityReferences_mid6 = clazz.GetMethod("getExpandEntityReferences"
            , "()Z");
        /// <summary>
        /// "()I" returns a Java int. In DOM Traversal this is the bit mask of node types the walker
        /// exposes.
        /// </summary>
        private static Caffeine.Jni.JMethod getWhatToShow_mid7 = clazz.GetMethod("getWhatToShow"
            , "()I");
        private static Caffeine.Jni.JMethod nextNode_mid8 = clazz.GetMethod("nextNode"
            , "()Lorg/w3c/dom/Node;");
        private static Caffeine.Jni.JMethod previousNode_mid9 = clazz.GetMethod("previousNode"
            , "()Lorg/w3c/dom/Node;");
        private static Caffeine.Jni.JMethod getCurrentNode_mid10 = clazz.GetMethod("getCurrentNode"
            , "()Lorg/w3c/dom/Node;");
        /// <summary>
        /// "(Lorg/w3c/dom/Node;)V" takes one Node reference and returns void. It is the only method
        /// here that takes an argument.
        /// </summary>
        private static Caffeine.Jni.JMethod setCurrentNode_mid11 = clazz.GetMethod("setCurrentNode"
            , "(Lorg/w3c/dom/Node;)V");
        private static Caffeine.Jni.JMethod parentNode_mid12 = clazz.GetMethod("parentNode"
            , "()Lorg/w3c/dom/Node;");

        // Constructor for when instantiated from JNI:
        public TreeWalkerJNIImpl(JObject other) : base(other) {}

        // Free functions
        public static JClass JClass {
            get {
                return clazz;
            }
        }

        // Instance methods
        public NodeFilter getFilter() {
            // The filter is wrapped in NodeFilterJNIImpl, so calls on it also go back across JNI.
            return new org.w3c.dom.traversal.NodeFilterJNIImpl(getFilter_mid0
                .CallObject(this));
        }
        public Node getRoot() {
            return new org.w3c.dom.NodeJNIImpl(getRoot_mid1
                .CallObject(this));
        }
        public Node firstChild() {
            // firstChild, lastChild, nextSibling, previousSibling, parentNode, nextNode and
            // previousNode all move the Java walker's current node when they succeed. Two calls in
            // a row therefore start from different places.
            return new org.w3c.dom.NodeJNIImpl(firstChild_mid2
                .CallObject(this));
        }
        public Node lastChild() {
            return new org.w3c.dom.NodeJNIImpl(lastChild_mid3
                .CallObject(this));
        }
        public Node nextSibling() {
            return new org.w3c.dom.NodeJNIImpl(nextSibling_mid4
                .CallObject(this));
        }
        public Node previousSibling() {
            return new org.w3c.dom.NodeJNIImpl(previousSibling_mid5
                .CallObject(this));
        }
        public bool getExpandEntityReferences() {
            return getExpandEntityReferences_mid6
                .CallBoolean(this);
        }
        public int getWhatToShow() {
            // CallInt returns the mask as a plain C# int.
            return getWhatToShow_mid7
                .CallInt(this);
        }
        public Node nextNode() {
            // nextNode moves in document order across the subtree under getRoot, not only among
            // siblings.
            return new org.w3c.dom.NodeJNIImpl(nextNode_mid8
                .CallObject(this));
        }
        public Node previousNode() {
            return new org.w3c.dom.NodeJNIImpl(previousNode_mid9
                .CallObject(this));
        }
        public Node getCurrentNode() {
            // Returns whatever position the last successful navigation or setCurrentNode left.
            return new org.w3c.dom.NodeJNIImpl(getCurrentNode_mid10
                .CallObject(this));
        }
        public void setCurrentNode(Node arg0) {
            // Moves the walker to arg0, so the next navigation call starts there. The node is
            // boxed to object for the argument list.
            setCurrentNode_mid11
                .CallVoid(this,((object)arg0));
        }
        public Node parentNode() {
            // Moves the current node up toward getRoot. It does not move above the root.
            return new org.w3c.dom.NodeJNIImpl(parentNode_mid12
                .CallObject(this));
        }
    }
}
