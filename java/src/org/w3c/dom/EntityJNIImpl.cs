/*
 * Exposes a Java DOM Entity node to C# through JNI. It covers the Entity-specific accessors
 * (public and system identifiers, encodings, version, notation name) and the full set of Node
 * operations that an Entity inherits in the DOM. The static constructor looks up the Java
 * interface once and resolves one JMethod per operation from a name and a JNI descriptor. Every
 * instance method then calls its JMethod with this object as the receiver. Primitive results
 * (bool, short) come back unwrapped, while object results are wrapped in new C# objects such as
 * java.lang.String, NodeJNIImpl or NamedNodeMapJNIImpl.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom {
    public sealed class EntityJNIImpl :  java.lang.Object, org.w3c.dom.Entity {
        /// <summary>
        /// This Java interface handle is shared by every instance. It is set once in the static
        /// constructor and is also exposed through the JClass property.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// There is one JMethod per wrapped operation, each assigned exactly once. The numeric
        /// suffix follows the order of lookup in the static constructor.
        /// </summary>
        private static readonly JMethod getPublicId_mid0;
        private static readonly JMethod getSystemId_mid1;
        private static readonly JMethod getInputEncoding_mid2;
        private static readonly JMethod getXmlEncoding_mid3;
        private static readonly JMethod getXmlVersion_mid4;
        private static readonly JMethod getNotationName_mid5;
        private static readonly JMethod normalize_mid6;
        private static readonly JMethod isSupported_mid7;
        private static readonly JMethod getAttributes_mid8;
        private static readonly JMethod removeChild_mid9;
        private static readonly JMethod getLocalName_mid10;
        private static readonly JMethod appendChild_mid11;
        private static readonly JMethod setNodeValue_mid12;
        private static readonly JMethod cloneNode_mid13;
        private static readonly JMethod compareDocumentPosition_mid14;
        private static readonly JMethod getBaseURI_mid15;
        private static readonly JMethod getChildNodes_mid16;
        private static readonly JMethod getFeature_mid17;
        private static readonly JMethod getFirstChild_mid18;
        private static readonly JMethod getLastChild_mid19;
        private static readonly JMethod getNamespaceURI_mid20;
        private static readonly JMethod getNextSibling_mid21;
        private static readonly JMethod getNodeName_mid22;
        private static readonly JMethod getNodeType_mid23;
        private static readonly JMethod getNodeValue_mid24;
        private static readonly JMethod getOwnerDocument_mid25;
        private static readonly JMethod getParentNode_mid26;
        private static readonly JMethod getPrefix_mid27;
        private static readonly JMethod getPreviousSibling_mid28;
        private static readonly JMethod getTextContent_mid29;
        private static readonly JMethod getUserData_mid30;
        private static readonly JMethod hasAttributes_mid31;
        private static readonly JMethod hasChildNodes_mid32;
        private static readonly JMethod insertBefore_mid33;
        private static readonly JMethod isDefaultNamespace_mid34;
        private static readonly JMethod isEqualNode_mid35;
        private static readonly JMethod isSameNode_mid36;
        private static readonly JMethod lookupNamespaceURI_mid37;
        private static readonly JMethod lookupPrefix_mid38;
        private static readonly JMethod replaceChild_mid39;
        private static readonly JMethod setPrefix_mid40;
        private static readonly JMethod setTextContent_mid41;
        private static readonly JMethod setUserData_mid42;
        /// <summary>
        /// clazz must be assigned before the lookups, since each GetMethod is called on it. The
        /// descriptors use JNI syntax: "()Ljava/lang/String;" takes nothing and returns a String,
        /// "(Z)Lorg/w3c/dom/Node;" takes a boolean and returns a Node, "()S" returns a short and
        /// "()V" returns nothing.
        /// </summary>
        static EntityJNIImpl() {
            clazz = JClass.ForName("org/w3c/dom/Entity");
            getPublicId_mid0 = clazz.GetMethod("getPublicId", "()Ljava/lang/String;");
            getSystemId_mid1 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
            getInputEncoding_mid2 = clazz.GetMethod("getInputEncoding", "()Ljava/lang/String;");
            getXmlEncoding_mid3 = clazz.GetMethod("getXmlEncoding", "()Ljava/lang/String;");
            getXmlVersion_mid4 = clazz.GetMethod("getXmlVersion", "()Ljava/lang/String;");
            getNotationName_mid5 = clazz.GetMethod("getNotationName", "()Ljava/lang/String;");
            // The "()V" descriptor pairs with the CallVoid used in normalize.
            normalize_mid6 = clazz.GetMethod("normalize", "()V");
            isSupported_mid7 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid8 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid9 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid10 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid11 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid12 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            // The Z parameter receives the C# bool passed to cloneNode.
            cloneNode_mid13 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            compareDocumentPosition_mid14 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid15 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid16 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            getFeature_mid17 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid18 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid19 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid20 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid21 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid22 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid23 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid24 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid25 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid26 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid27 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid28 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid29 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid30 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid31 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid32 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid33 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid34 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid35 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid36 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid37 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid38 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid39 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid40 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid41 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // The descriptor lists three parameters (a String key, an Object value and a
            // UserDataHandler) and an Object return.
            setUserData_mid42 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
        /// <summary>
        /// This is the only constructor, so an EntityJNIImpl always wraps a reference obtained
        /// elsewhere, for example a CallObject result as in the other wrappers here.
        /// </summary>
        public EntityJNIImpl (JObject other) : base(other) {
            return;
        }
        /// <summary>
        /// Gives callers the same class handle that the method lookups were made on, without
        /// needing an instance.
        /// </summary>
        public static JClass JClass { 
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Each String getter follows this pattern. The JNI call returns an object reference, which
        /// is passed straight into a new java.lang.String wrapper. No conversion to System.String
        /// happens here.
        /// </summary>
        public java.lang.String getPublicId () {
            java.lang.String ret = new java.lang.String(getPublicId_mid0.CallObject(this));
            return ret;
        }
        public java.lang.String getSystemId () {
            java.lang.String ret = new java.lang.String(getSystemId_mid1.CallObject(this));
            return ret;
        }
        public java.lang.String getInputEncoding () {
            java.lang.String ret = new java.lang.String(getInputEncoding_mid2.CallObject(this));
            return ret;
        }
        public java.lang.String getXmlEncoding () {
            java.lang.String ret = new java.lang.String(getXmlEncoding_mid3.CallObject(this));
            return ret;
        }
        public java.lang.String getXmlVersion () {
            java.lang.String ret = new java.lang.String(getXmlVersion_mid4.CallObject(this));
            return ret;
        }
        /// <summary>
        /// Under the DOM standard only unparsed entities have a notation name. Whatever the Java
        /// side returns is wrapped as is.
        /// </summary>
        public java.lang.String getNotationName () {
            java.lang.String ret = new java.lang.String(getNotationName_mid5.CallObject(this));
            return ret;
        }
        /// <summary>
        /// Called for its side effect on the Java tree. CallVoid yields no value to return.
        /// </summary>
        public void normalize () {
            normalize_mid6.CallVoid(this);
        }
        /// <summary>
        /// Both strings are passed to the Java side in order (feature, then version in the DOM
        /// signature). The boolean from CallBoolean is returned without wrapping.
        /// </summary>
        public bool isSupported (java.lang.String arg0, java.lang.String arg1) {
            bool ret = isSupported_mid7.CallBoolean(this, arg0, arg1);
            return ret;
        }
        /// <summary>
        /// The declared return type is the NamedNodeMap interface, but the object built is always a
        /// NamedNodeMapJNIImpl around the returned reference.
        /// </summary>
        public org.w3c.dom.NamedNodeMap getAttributes () {
            org.w3c.dom.NamedNodeMapJNIImpl ret = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid8.CallObject(this));
            return ret;
        }
        /// <summary>
        /// The argument goes to CallObject as given. The returned node is always wrapped as a
        /// generic NodeJNIImpl, whatever its Java type, so casting it to EntityJNIImpl or another
        /// sibling wrapper fails.
        /// </summary>
        public org.w3c.dom.Node removeChild (org.w3c.dom.Node arg0) {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(removeChild_mid9.CallObject(this, arg0));
            return ret;
        }
        public java.lang.String getLocalName () {
            java.lang.String ret = new java.lang.String(getLocalName_mid10.CallObject(this));
            return ret;
        }
        /// <summary>
        /// In the DOM the appended node itself is returned. Here it arrives as a fresh NodeJNIImpl,
        /// so a C# reference comparison with arg0 is false; use isSameNode to compare.
        /// </summary>
        public org.w3c.dom.Node appendChild (org.w3c.dom.Node arg0) {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(appendChild_mid11.CallObject(this, arg0));
            return ret;
        }
        public void setNodeValue (java.lang.String arg0) {
            setNodeValue_mid12.CallVoid(this, arg0);
        }
        /// <summary>
        /// arg0 selects a deep (true) or shallow (false) copy, as in the DOM. The copy comes back
        /// as a NodeJNIImpl.
        /// </summary>
        public org.w3c.dom.Node cloneNode (bool arg0) {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(cloneNode_mid13.CallObject(this, arg0));
            return ret;
        }
        /// <summary>
        /// Returns the DOM position bitmask as a raw short. For example, 2 | 8 = 10 means the other
        /// node both precedes and contains this one (DOCUMENT_POSITION_PRECEDING plus
        /// DOCUMENT_POSITION_CONTAINS).
        /// </summary>
        public short compareDocumentPosition (org.w3c.dom.Node arg0) {
            short ret = compareDocumentPosition_mid14.CallShort(this, arg0);
            return ret;
        }
        public java.lang.String getBaseURI () {
            java.lang.String ret = new java.lang.String(getBaseURI_mid15.CallObject(this));
            return ret;
        }
        /// <summary>
        /// The child list is wrapped in a NodeListJNIImpl. Items are read through that wrapper, not
        /// copied here.
        /// </summary>
        public org.w3c.dom.NodeList getChildNodes () {
            org.w3c.dom.NodeListJNIImpl ret = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid16.CallObject(this));
            return ret;
        }
        /// <summary>
        /// As in DOMImplementation, the feature object is returned only as a plain java.lang.Object
        /// wrapper. A C# cast to a more specific wrapper type will not succeed.
        /// </summary>
        public java.lang.Object getFeature (java.lang.String arg0, java.lang.String arg1) {
            java.lang.Object ret = new java.lang.Object(getFeature_mid17.CallObject(this, arg0, arg1));
            return ret;
        }
        /// <summary>
        /// Each navigation getter (first, last, next, previous, parent) wraps its result as a
        /// NodeJNIImpl, whatever the concrete type of the Java node.
        /// </summary>
        public org.w3c.dom.Node getFirstChild () {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid18.CallObject(this));
            return ret;
        }
        public org.w3c.dom.Node getLastChild () {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(getLastChild_mid19.CallObject(this));
            return ret;
        }
        public java.lang.String getNamespaceURI () {
            java.lang.String ret = new java.lang.String(getNamespaceURI_mid20.CallObject(this));
            return ret;
        }
        public org.w3c.dom.Node getNextSibling () {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid21.CallObject(this));
            return ret;
        }
        public java.lang.String getNodeName () {
            java.lang.String ret = new java.lang.String(getNodeName_mid22.CallObject(this));
            return ret;
        }
        /// <summary>
        /// Returned as a raw short node-type code. Under the DOM standard an Entity reports
        /// ENTITY_NODE, which is 6.
        /// </summary>
        public short getNodeType () {
            short ret = getNodeType_mid23.CallShort(this);
            return ret;
        }
        public java.lang.String getNodeValue () {
            java.lang.String ret = new java.lang.String(getNodeValue_mid24.CallObject(this));
            return ret;
        }
        /// <summary>
        /// Unlike the navigation getters, this one wraps its result in the more specific
        /// DocumentJNIImpl.
        /// </summary>
        public org.w3c.dom.Document getOwnerDocument () {
            org.w3c.dom.DocumentJNIImpl ret = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid25.CallObject(this));
            return ret;
        }
        public org.w3c.dom.Node getParentNode () {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(getParentNode_mid26.CallObject(this));
            return ret;
        }
        public java.lang.String getPrefix () {
            java.lang.String ret = new java.lang.String(getPrefix_mid27.CallObject(this));
            return ret;
        }
        public org.w3c.dom.Node getPreviousSibling () {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid28.CallObject(this));
            return ret;
        }
        public java.lang.String getTextContent () {
            java.lang.String ret = new java.lang.String(getTextContent_mid29.CallObject(this));
            return ret;
        }
        /// <summary>
        /// arg0 is the key under which setUserData stored the value. The result is a plain
        /// java.lang.Object wrapper.
        /// </summary>
        public java.lang.Object getUserData (java.lang.String arg0) {
            java.lang.Object ret = new java.lang.Object(getUserData_mid30.CallObject(this, arg0));
            return ret;
        }
        public bool hasAttributes () {
            bool ret = hasAttributes_mid31.CallBoolean(this);
            return ret;
        }
        public bool hasChildNodes () {
            bool ret = hasChildNodes_mid32.CallBoolean(this);
            return ret;
        }
        /// <summary>
        /// The argument order follows the DOM: arg0 is the node to insert and arg1 is the existing
        /// child it goes before.
        /// </summary>
        public org.w3c.dom.Node insertBefore (org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(insertBefore_mid33.CallObject(this, arg0, arg1));
            return ret;
        }
        public bool isDefaultNamespace (java.lang.String arg0) {
            bool ret = isDefaultNamespace_mid34.CallBoolean(this, arg0);
            return ret;
        }
        /// <summary>
        /// isEqualNode asks the Java side for structural equality, while isSameNode below asks
        /// whether both refer to the same Java node. Each call returns a new wrapper, so prefer
        /// isSameNode over comparing C# references.
        /// </summary>
        public bool isEqualNode (org.w3c.dom.Node arg0) {
            bool ret = isEqualNode_mid35.CallBoolean(this, arg0);
            return ret;
        }
        public bool isSameNode (org.w3c.dom.Node arg0) {
            bool ret = isSameNode_mid36.CallBoolean(this, arg0);
            return ret;
        }
        /// <summary>
        /// arg0 is a prefix and the result is its namespace URI. lookupPrefix below performs the
        /// reverse mapping.
        /// </summary>
        public java.lang.String lookupNamespaceURI (java.lang.String arg0) {
            java.lang.String ret = new java.lang.String(lookupNamespaceURI_mid37.CallObject(this, arg0));
            return ret;
        }
        public java.lang.String lookupPrefix (java.lang.String arg0) {
            java.lang.String ret = new java.lang.String(lookupPrefix_mid38.CallObject(this, arg0));
            return ret;
        }
        /// <summary>
        /// arg0 is the new child and arg1 is the child being replaced. As in the DOM, the replaced
        /// node is returned, wrapped as a NodeJNIImpl.
        /// </summary>
        public org.w3c.dom.Node replaceChild (org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(replaceChild_mid39.CallObject(this, arg0, arg1));
            return ret;
        }
        /// <summary>
        /// The three setters return nothing and pass their string argument unchanged through
        /// CallVoid.
        /// </summary>
        public void setPrefix (java.lang.String arg0) {
            setPrefix_mid40.CallVoid(this, arg0);
        }
        public void setTextContent (java.lang.String arg0) {
            setTextContent_mid41.CallVoid(this, arg0);
        }
        /// <summary>
        /// Stores arg1 under key arg0 with handler arg2 on the Java node. Under the DOM the
        /// previous value for that key is returned, here as a java.lang.Object wrapper.
        /// </summary>
        public java.lang.Object setUserData (java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2) {
            java.lang.Object ret = new java.lang.Object(setUserData_mid42.CallObject(this, arg0, arg1, arg2));
            return ret;
        }
    }
}
