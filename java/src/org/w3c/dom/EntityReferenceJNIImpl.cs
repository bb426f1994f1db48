/*
 * Wraps a Java EntityReference node so C# code can use the full Node API on it through JNI. The
 * static constructor looks up the Java class and one method ID per forwarded method, and every
 * instance shares these handles. Each public method passes this and its arguments to its method
 * ID. Primitive results come back directly from CallBoolean or CallShort. Object results are
 * wrapped in a new C# wrapper chosen by the declared return type. No method keeps state on the C#
 * side beyond what the constructor hands to the base class.
 */
using System;
using Caffeine.Jni;
namespace org.w3c.dom {
    /// <summary>
    /// Sealed, so no subclass can change how these calls are forwarded.
    /// </summary>
    public sealed class EntityReferenceJNIImpl : java.lang.Object, EntityReference, Node {
        /// <summary>
        /// Class handle from which every method ID below is resolved; the JClass property hands it
        /// out.
        /// </summary>
        static readonly JClass clazz;
        static readonly JMethod normalize_mid0;
        static readonly JMethod isSupported_mid1;
        static readonly JMethod getAttributes_mid2;
        static readonly JMethod removeChild_mid3;
        static readonly JMethod getLocalName_mid4;
        static readonly JMethod appendChild_mid5;
        static readonly JMethod setNodeValue_mid6;
        static readonly JMethod cloneNode_mid7;
        static readonly JMethod compareDocumentPosition_mid8;
        static readonly JMethod getBaseURI_mid9;
        static readonly JMethod getChildNodes_mid10;
        static readonly JMethod getFeature_mid11;
        static readonly JMethod getFirstChild_mid12;
        static readonly JMethod getLastChild_mid13;
        static readonly JMethod getNamespaceURI_mid14;
        static readonly JMethod getNextSibling_mid15;
        static readonly JMethod getNodeName_mid16;
        static readonly JMethod getNodeType_mid17;
        static readonly JMethod getNodeValue_mid18;
        static readonly JMethod getOwnerDocument_mid19;
        static readonly JMethod getParentNode_mid20;
        static readonly JMethod getPrefix_mid21;
        static readonly JMethod getPreviousSibling_mid22;
        static readonly JMethod getTextContent_mid23;
        static readonly JMethod getUserData_mid24;
        static readonly JMethod hasAttributes_mid25;
        static readonly JMethod hasChildNodes_mid26;
        static readonly JMethod insertBefore_mid27;
        static readonly JMethod isDefaultNamespace_mid28;
        static readonly JMethod isEqualNode_mid29;
        static readonly JMethod isSameNode_mid30;
        static readonly JMethod lookupNamespaceURI_mid31;
        static readonly JMethod lookupPrefix_mid32;
        static readonly JMethod replaceChild_mid33;
        static readonly JMethod setPrefix_mid34;
        static readonly JMethod setTextContent_mid35;
        static readonly JMethod setUserData_mid36;
        /// <summary>
        /// Runs once, before the first use of this type. All 37 IDs are looked up against the
        /// EntityReference class, so each name and descriptor pair must exist there. If any lookup
        /// throws, the type initializer fails and later uses fail too.
        /// </summary>
        static EntityReferenceJNIImpl() {
            clazz = JClass.ForName("org/w3c/dom/EntityReference");
            // Descriptors use JNI notation: the part in parentheses lists parameter types and the
            // rest is the return type, so "()V" takes nothing and returns nothing.
            normalize_mid0 = clazz.GetMethod("normalize","()V");
            isSupported_mid1 = clazz.GetMethod("isSupported","(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid2 = clazz.GetMethod("getAttributes","()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid3 = clazz.GetMethod("removeChild","(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid4 = clazz.GetMethod("getLocalName","()Ljava/lang/String;");
            appendChild_mid5 = clazz.GetMethod("appendChild","(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid6 = clazz.GetMethod("setNodeValue","(Ljava/lang/String;)V");
            // Z marks the single boolean parameter, which matches the bool that cloneNode
            // forwards.
            cloneNode_mid7 = clazz.GetMethod("cloneNode","(Z)Lorg/w3c/dom/Node;");
            // S is a Java short, which is why compareDocumentPosition and getNodeType read their
            // results with CallShort rather than CallInt.
            compareDocumentPosition_mid8 = clazz.GetMethod("compareDocumentPosition","(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid9 = clazz.GetMethod("getBaseURI","()Ljava/lang/String;");
            getChildNodes_mid10 = clazz.GetMethod("getChildNodes","()Lorg/w3c/dom/NodeList;");
            getFeature_mid11 = clazz.GetMethod("getFeature","(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid12 = clazz.GetMethod("getFirstChild","()Lorg/w3c/dom/Node;");
            getLastChild_mid13 = clazz.GetMethod("getLastChild","()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid14 = clazz.GetMethod("getNamespaceURI","()Ljava/lang/String;");
            getNextSibling_mid15 = clazz.GetMethod("getNextSibling","()Lorg/w3c/dom/Node;");
            getNodeName_mid16 = clazz.GetMethod("getNodeName","()Ljava/lang/String;");
            getNodeType_mid17 = clazz.GetMethod("getNodeType","()S");
            getNodeValue_mid18 = clazz.GetMethod("getNodeValue","()Ljava/lang/String;");
            getOwnerDocument_mid19 = clazz.GetMethod("getOwnerDocument","()Lorg/w3c/dom/Document;");
            getParentNode_mid20 = clazz.GetMethod("getParentNode","()Lorg/w3c/dom/Node;");
            getPrefix_mid21 = clazz.GetMethod("getPrefix","()Ljava/lang/String;");
            getPreviousSibling_mid22 = clazz.GetMethod("getPreviousSibling","()Lorg/w3c/dom/Node;");
            getTextContent_mid23 = clazz.GetMethod("getTextContent","()Ljava/lang/String;");
            getUserData_mid24 = clazz.GetMethod("getUserData","(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid25 = clazz.GetMethod("hasAttributes","()Z");
            hasChildNodes_mid26 = clazz.GetMethod("hasChildNodes","()Z");
            insertBefore_mid27 = clazz.GetMethod("insertBefore","(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid28 = clazz.GetMethod("isDefaultNamespace","(Ljava/lang/String;)Z");
            isEqualNode_mid29 = clazz.GetMethod("isEqualNode","(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid30 = clazz.GetMethod("isSameNode","(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid31 = clazz.GetMethod("lookupNamespaceURI","(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid32 = clazz.GetMethod("lookupPrefix","(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid33 = clazz.GetMethod("replaceChild","(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid34 = clazz.GetMethod("setPrefix","(Ljava/lang/String;)V");
            setTextContent_mid35 = clazz.GetMethod("setTextContent","(Ljava/lang/String;)V");
            // The three parameters are a key string, a value object and a UserDataHandler, in that
            // order, and setUserData must pass its arguments in the same order.
            setUserData_mid36 = clazz.GetMethod("setUserData","(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
        /// <summary>
        /// Wraps an existing Java reference and adds no check beyond what the base does, so the
        /// caller must pass an object whose Java class has all the methods looked up above.
        /// </summary>
        public EntityReferenceJNIImpl(JObject other)
        : base(other) {}
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        public void normalize() {
            normalize_mid0.CallVoid(this);
        }
        public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
            // CallBoolean matches the Z return in the descriptor; the two strings go through in
            // order as the feature name and version.
            bool __return = isSupported_mid1.CallBoolean(this, arg0, arg1);
            return __return;
        }
        public NamedNodeMap getAttributes() {
            // A new NamedNodeMapJNIImpl is built on each call, so repeated calls give distinct C#
            // objects for the same Java map.
            NamedNodeMapJNIImpl __return = new NamedNodeMapJNIImpl(getAttributes_mid2.CallObject(this));
            return __return;
        }
        public Node removeChild(Node arg0) {
            // The result is wrapped afresh as a NodeJNIImpl, even when it is the same Java node
            // passed in as arg0, so compare the two with isSameNode rather than by C# reference.
            NodeJNIImpl __return = new NodeJNIImpl(removeChild_mid3.CallObject(this, arg0));
            return __return;
        }
        public java.lang.String getLocalName() {
            java.lang.String __return = new java.lang.String(getLocalName_mid4.CallObject(this));
            return __return;
        }
        public Node appendChild(Node arg0) {
            // As with removeChild, the result is a new wrapper whose C# type comes from the
            // declared return and not from the Java object's class.
            NodeJNIImpl __return = new NodeJNIImpl(appendChild_mid5.CallObject(this, arg0));
            return __return;
        }
        public void setNodeValue(java.lang.String arg0) {
            setNodeValue_mid6.CallVoid(this, arg0);
        }
        public Node cloneNode(bool arg0) {
            // The bool is forwarded as the Java boolean that chooses a deep or a shallow copy, and
            // the copy comes back in a new NodeJNIImpl.
            NodeJNIImpl __return = new NodeJNIImpl(cloneNode_mid7.CallObject(this, arg0));
            return __return;
        }
        public short compareDocumentPosition(Node arg0) {
            // The short holds the bit flags the Java side computes for arg0's position relative to
            // this node, passed through unchanged.
            short __return = compareDocumentPosition_mid8.CallShort(this, arg0);
            return __return;
        }
        public java.lang.String getBaseURI() {
            java.lang.String __return = new java.lang.String(getBaseURI_mid9.CallObject(this));
            return __return;
        }
        public NodeList getChildNodes() {
            NodeListJNIImpl __return = new NodeListJNIImpl(getChildNodes_mid10.CallObject(this));
            return __return;
        }
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
            // Whatever the Java side returns is wrapped only as a plain java.lang.Object, so
            // callers need a separate wrapper to treat it as a more specific type.
            java.lang.Object __return = new java.lang.Object(getFeature_mid11.CallObject(this, arg0, arg1));
            return __return;
        }
        public Node getFirstChild() {
            NodeJNIImpl __return = new NodeJNIImpl(getFirstChild_mid12.CallObject(this));
            return __return;
        }
        public Node getLastChild() {
            NodeJNIImpl __return = new NodeJNIImpl(getLastChild_mid13.CallObject(this));
            return __return;
        }
        public java.lang.String getNamespaceURI() {
            java.lang.String __return = new java.lang.String(getNamespaceURI_mid14.CallObject(this));
            return __return;
        }
        public Node getNextSibling() {
            NodeJNIImpl __return = new NodeJNIImpl(getNextSibling_mid15.CallObject(this));
            return __return;
        }
        public java.lang.String getNodeName() {
            java.lang.String __return = new java.lang.String(getNodeName_mid16.CallObject(this));
            return __return;
        }
        public short getNodeType() {
            // The node type is the Java short as returned, with no mapping to any C# enum.
            short __return = getNodeType_mid17.CallShort(this);
            return __return;
        }
        public java.lang.String getNodeValue() {
            java.lang.String __return = new java.lang.String(getNodeValue_mid18.CallObject(this));
            return __return;
        }
        public Document getOwnerDocument() {
            // Unlike the other node getters, this one wraps its result as DocumentJNIImpl,
            // following the Document return in the descriptor.
            DocumentJNIImpl __return = new DocumentJNIImpl(getOwnerDocument_mid19.CallObject(this));
            return __return;
        }
        public Node getParentNode() {
            NodeJNIImpl __return = new NodeJNIImpl(getParentNode_mid20.CallObject(this));
            return __return;
        }
        public java.lang.String getPrefix() {
            java.lang.String __return = new java.lang.String(getPrefix_mid21.CallObject(this));
            return __return;
        }
        public Node getPreviousSibling() {
            NodeJNIImpl __return = new NodeJNIImpl(getPreviousSibling_mid22.CallObject(this));
            return __return;
        }
        public java.lang.String getTextContent() {
            java.lang.String __return = new java.lang.String(getTextContent_mid23.CallObject(this));
            return __return;
        }
        public java.lang.Object getUserData(java.lang.String arg0) {
            // The key string is forwarded, and the stored value comes back wrapped as a plain
            // java.lang.Object.
            java.lang.Object __return = new java.lang.Object(getUserData_mid24.CallObject(this, arg0));
            return __return;
        }
        public bool hasAttributes() {
            bool __return = hasAttributes_mid25.CallBoolean(this);
            return __return;
        }
        public bool hasChildNodes() {
            bool __return = hasChildNodes_mid26.CallBoolean(this);
            return __return;
        }
        public Node insertBefore(Node arg0, Node arg1) {
            // arg0 and arg1 reach Java in that order, which in the DOM API means the node to
            // insert and then the node it goes before; swapping them changes the meaning.
            NodeJNIImpl __return = new NodeJNIImpl(insertBefore_mid27.CallObject(this, arg0, arg1));
            return __return;
        }
        public bool isDefaultNamespace(java.lang.String arg0) {
            bool __return = isDefaultNamespace_mid28.CallBoolean(this, arg0);
            return __return;
        }
        public bool isEqualNode(Node arg0) {
            bool __return = isEqualNode_mid29.CallBoolean(this, arg0);
            return __return;
        }
        public bool isSameNode(Node arg0) {
            // Identity is decided on the Java side. Every getter here builds a new wrapper, so C#
            // reference equality between two wrappers says nothing about whether they denote the
            // same node.
            bool __return = isSameNode_mid30.CallBoolean(this, arg0);
            return __return;
        }
        public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
            // The prefix goes in, and the namespace URI comes back in a new java.lang.String
            // wrapper.
            java.lang.String __return = new java.lang.String(lookupNamespaceURI_mid31.CallObject(this, arg0));
            return __return;
        }
        public java.lang.String lookupPrefix(java.lang.String arg0) {
            java.lang.String __return = new java.lang.String(lookupPrefix_mid32.CallObject(this, arg0));
            return __return;
        }
        public Node replaceChild(Node arg0, Node arg1) {
            // Order matters as in insertBefore: arg0 is the new node and arg1 the one it replaces,
            // and the returned node is a new wrapper.
            NodeJNIImpl __return = new NodeJNIImpl(replaceChild_mid33.CallObject(this, arg0, arg1));
            return __return;
        }
        public void setPrefix(java.lang.String arg0) {
            setPrefix_mid34.CallVoid(this, arg0);
        }
        public void setTextContent(java.lang.String arg0) {
            setTextContent_mid35.CallVoid(this, arg0);
        }
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
            // Returns whatever the Java call yields, which in the DOM API is the value previously
            // stored under the key, wrapped as a plain java.lang.Object.
            java.lang.Object __return = new java.lang.Object(setUserData_mid36.CallObject(this, arg0, arg1, arg2));
            return __return;
        }
    }
}
