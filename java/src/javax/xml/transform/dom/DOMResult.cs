/*
 * Proxy for javax/xml/transform/dom/DOMResult, holding a node, a next sibling and a system id on
 * the Java side. The static constructor caches five constructors, from three arguments down to
 * none, plus getter and setter handles for each of the three properties. C# overloads choose the
 * cached constructor by parameter types, and every getter and setter is a single JNI call on the
 * wrapped object, so this class keeps no copy of the values.
 */
namespace javax.xml.transform.dom {
    using Caffeine.Jni;

    public class DOMResult : java.lang.Object, Result {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JConstructor ctor4;
        private static readonly JMethod getNode_mid0;
        private static readonly JMethod setNode_mid1;
        private static readonly JMethod getSystemId_mid2;
        private static readonly JMethod setSystemId_mid3;
        private static readonly JMethod getNextSibling_mid4;
        private static readonly JMethod setNextSibling_mid5;

        /// <summary>
        /// Gets the JNI type information for <see cref="DOMResult"/>.
        /// </summary>
        public static JClass JClass => clazz;

        /// <summary>
        /// Maps to ctor0, whose descriptor takes node, next sibling and system id in that order.
        /// </summary>
        public DOMResult(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1, java.lang.String arg2) : base(ctor0, arg0, arg1, arg2 ) { }

        /// <summary>
        /// Maps to ctor1; it differs from the next overload only in the type of its second
        /// parameter, Node here versus String there.
        /// </summary>
        public DOMResult(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) : base(ctor1, arg0, arg1 ) { }

        public DOMResult(org.w3c.dom.Node arg0, java.lang.String arg1) : base(ctor2, arg0, arg1 ) { }

        public DOMResult(org.w3c.dom.Node arg0) : base(ctor3, arg0 ) { }

        /// <summary>
        /// Maps to ctor4, the no-argument Java constructor; the node can be supplied later through
        /// setNode.
        /// </summary>
        public DOMResult() : base(ctor4 ) { }

        protected DOMResult(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public DOMResult(JObject other) : base(other) { }

        /// <summary>
        /// Node results are wrapped in NodeJNIImpl, the concrete proxy used for the Node return
        /// type.
        /// </summary>
        public virtual org.w3c.dom.Node getNode() {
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

        public virtual void setSystemId(java.lang.String arg0) {
            var args = new object[1];
            args[0] = arg0;
            setSystemId_mid3.CallVoid(this, args);
        }

        public virtual org.w3c.dom.Node getNextSibling() {
            var __rtrn = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid4.CallObject(this, new object[0]));
            return __rtrn;
        }

        /// <summary>
        /// Changes only the Java object; a later getNextSibling call reads the value back through
        /// another JNI call.
        /// </summary>
        public virtual void setNextSibling(org.w3c.dom.Node arg0) {
            var args = new object[1];
            args[0] = arg0;
            setNextSibling_mid5.CallVoid(this, args);
        }

        static DOMResult() {
            clazz = JClass.ForName(@"javax/xml/transform/dom/DOMResult");
            // Constructor descriptors are looked up in the same order as the ctor fields are
            // numbered, so ctor0 through ctor4 pair with the overloads above from first to fifth.
            ctor0 = clazz.GetConstructor(@"(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor(@"(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)V");
            ctor2 = clazz.GetConstructor(@"(Lorg/w3c/dom/Node;Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor(@"(Lorg/w3c/dom/Node;)V");
            ctor4 = clazz.GetConstructor(@"()V");
            getNode_mid0 = clazz.GetMethod(@"getNode", @"()Lorg/w3c/dom/Node;");
            setNode_mid1 = clazz.GetMethod(@"setNode", @"(Lorg/w3c/dom/Node;)V");
            getSystemId_mid2 = clazz.GetMethod(@"getSystemId", @"()Ljava/lang/String;");
            setSystemId_mid3 = clazz.GetMethod(@"setSystemId", @"(Ljava/lang/String;)V");
            getNextSibling_mid4 = clazz.GetMethod(@"getNextSibling", @"()Lorg/w3c/dom/Node;");
            setNextSibling_mid5 = clazz.GetMethod(@"setNextSibling", @"(Lorg/w3c/dom/Node;)V");
        }
    }
}
