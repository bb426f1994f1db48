/*
 * Proxy for javax/xml/transform/dom/DOMSource with a node and a system id as its two properties.
 * Three cached constructors cover node plus system id, node alone, and none; the getters and
 * setters each make one JNI call on the wrapped object and keep nothing on the C# side.
 */
namespace javax.xml.transform.dom {
    using Caffeine.Jni;

    public class DOMSource : java.lang.Object, Source {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JMethod getNode_mid0;
        private static readonly JMethod setNode_mid1;
        private static readonly JMethod getSystemId_mid2;
        private static readonly JMethod setSystemId_mid3;

        /// <summary>
        /// Gets the JNI type information for <see cref="DOMSource"/>.
        /// </summary>
        public static JClass JClass => clazz;

        /// <summary>
        /// Maps to ctor0; the Node comes first and the String second, as in the cached descriptor.
        /// </summary>
        public DOMSource(org.w3c.dom.Node arg0, java.lang.String arg1) : base(ctor0, arg0, arg1 ) { }

        public DOMSource(org.w3c.dom.Node arg0) : base(ctor1, arg0 ) { }

        /// <summary>
        /// Creates the Java object through the no-argument constructor held in ctor2; the node can
        /// be set afterwards with setNode.
        /// </summary>
        public DOMSource() : base(ctor2 ) { }

        protected DOMSource(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public DOMSource(JObject other) : base(other) { }

        public virtual org.w3c.dom.Node getNode() {
            // Wraps the returned reference in NodeJNIImpl so callers get it as the Node type.
            var __rtrn = new org.w3c.dom.NodeJNIImpl(getNode_mid0.CallObject(this, new object[0]));
            return __rtrn;
        }

        public virtual void setNode(org.w3c.dom.Node arg0) {
            var args = new object[1];
            args[0] = arg0;
            setNode_mid1.CallVoid(this, args);
        }

        public virtual java.lang.String getSystemId() {
            var __rtrn = new java.lang.String(getSystemId_mid2.CallObject(this, new object[0]));
            return __rtrn;
        }

        /// <summary>
        /// Builds a one-element argument array and makes a void JNI call; nothing is returned.
        /// </summary>
        public virtual void setSystemId(java.lang.String arg0) {
            var args = new object[1];
            args[0] = arg0;
            setSystemId_mid3.CallVoid(this, args);
        }

        static DOMSource() {
            clazz = JClass.ForName(@"javax/xml/transform/dom/DOMSource");
            ctor0 = clazz.GetConstructor(@"(Lorg/w3c/dom/Node;Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor(@"(Lorg/w3c/dom/Node;)V");
            ctor2 = clazz.GetConstructor(@"()V");
            getNode_mid0 = clazz.GetMethod(@"getNode", @"()Lorg/w3c/dom/Node;");
            setNode_mid1 = clazz.GetMethod(@"setNode", @"(Lorg/w3c/dom/Node;)V");
            getSystemId_mid2 = clazz.GetMethod(@"getSystemId", @"()Ljava/lang/String;");
            setSystemId_mid3 = clazz.GetMethod(@"setSystemId", @"(Ljava/lang/String;)V");
        }
    }
}
