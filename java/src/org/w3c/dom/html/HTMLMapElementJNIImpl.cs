/*
 * Exposes a Java HTML map element to C# by holding a JVM object reference and forwarding every
 * call across JNI. The first time the type is used, its static initializers look up the Java
 * interface class once and resolve each method ID against it with a JNI type descriptor. Each
 * instance method then invokes one of those cached IDs on the wrapped reference, passing its
 * arguments through unchanged. Boolean and short results come back directly. Object results are
 * wrapped in a new managed proxy matching the declared return type, such as NodeJNIImpl,
 * AttrJNIImpl or java.lang.String. The class keeps no per-instance state beyond the reference held
 * by its base, so a wrapper always reflects what the Java object holds at the moment of the call.
 */
using System;
using Caffeine.Jni;
using Caffeine;
namespace org.w3c.dom.html {
    /// <summary>
    /// The class implements HTMLMapElement, HTMLElement, Element and Node together, so one wrapper
    /// answers calls declared at any of those levels. Every method, whichever interface declares
    /// it, is resolved on the single clazz handle defined at the bottom of the class.
    /// </summary>
    public sealed class HTMLMapElementJNIImpl : java.lang.Object, HTMLMapElement, HTMLElement, Element, Node {
        /// <summary>
        /// The caller must pass a reference to a Java object that implements HTMLMapElement. The
        /// reference goes straight to the base class, and nothing here checks its type, so a
        /// mismatched object shows up only when a forwarded call runs against it.
        /// </summary>
        public HTMLMapElementJNIImpl (Caffeine.Jni.JObject other) : base (other) {
        }

        /// <summary>
        /// Returns the cached class handle so other code can reuse this lookup without calling
        /// ForName again. Reading clazz here guarantees the static field initializers have run by
        /// the time the value is returned.
        /// </summary>
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Shows the pattern every object-returning getter follows: invoke the cached method ID
        /// with this wrapper as receiver, then wrap the returned JObject. A new proxy is built on
        /// each call, so two calls yield two distinct C# objects even when they refer to the same
        /// Java string.
        /// </summary>
        public java.lang.String getName () {
            var __result = new java.lang.String (getName_mid0.CallObject (this));
            return __result;
        }

        /// <summary>
        /// Setters pass the argument through as is and return nothing. The change lives on the Java
        /// object, so a later getter on this or any other wrapper around the same reference reads
        /// the new value.
        /// </summary>
        public void setName (java.lang.String arg0) {
            setName_mid1.CallVoid (this, arg0);
        }

        /// <summary>
        /// The result is wrapped as HTMLCollectionJNIImpl, the proxy matching the HTMLCollection
        /// return type named in the getAreas descriptor.
        /// </summary>
        public HTMLCollection getAreas () {
            var __result = new HTMLCollectionJNIImpl (getAreas_mid2.CallObject (this));
            return __result;
        }

        public java.lang.String getId () {
            var __result = new java.lang.String (getId_mid3.CallObject (this));
            return __result;
        }

        public java.lang.String getClassName () {
            var __result = new java.lang.String (getClassName_mid4.CallObject (this));
            return __result;
        }

        public void setId (java.lang.String arg0) {
            setId_mid5.CallVoid (this, arg0);
        }

        public java.lang.String getTitle () {
            var __result = new java.lang.String (getTitle_mid6.CallObject (this));
            return __result;
        }

        public void setTitle (java.lang.String arg0) {
            setTitle_mid7.CallVoid (this, arg0);
        }

        public void setClassName (java.lang.String arg0) {
            setClassName_mid8.CallVoid (this, arg0);
        }

        public void setLang (java.lang.String arg0) {
            setLang_mid9.CallVoid (this, arg0);
        }

        public void setDir (java.lang.String arg0) {
            setDir_mid10.CallVoid (this, arg0);
        }

        public java.lang.String getDir () {
            var __result = new java.lang.String (getDir_mid11.CallObject (this));
            return __result;
        }

        public java.lang.String getLang () {
            var __result = new java.lang.String (getLang_mid12.CallObject (this));
            return __result;
        }

        /// <summary>
        /// Arguments follow the receiver in the same order as the parameters in the Java
        /// descriptor. Here that is a single String, matching
        /// "(Ljava/lang/String;)Ljava/lang/String;" on the getAttribute_mid13 field.
        /// </summary>
        public java.lang.String getAttribute (java.lang.String arg0) {
            var __result = new java.lang.String (getAttribute_mid13.CallObject (this, arg0));
            return __result;
        }

        public void setAttribute (java.lang.String arg0, java.lang.String arg1) {
            setAttribute_mid14.CallVoid (this, arg0, arg1);
        }

        public void removeAttribute (java.lang.String arg0) {
            removeAttribute_mid15.CallVoid (this, arg0);
        }

        public java.lang.String getAttributeNS (java.lang.String arg0, java.lang.String arg1) {
            var __result = new java.lang.String (getAttributeNS_mid16.CallObject (this, arg0, arg1));
            return __result;
        }

        /// <summary>
        /// Attr results are wrapped in AttrJNIImpl. getAttributeNodeNS, removeAttributeNode,
        /// setAttributeNode and setAttributeNodeNS below take the same path.
        /// </summary>
        public Attr getAttributeNode (java.lang.String arg0) {
            var __result = new AttrJNIImpl (getAttributeNode_mid17.CallObject (this, arg0));
            return __result;
        }

        public Attr getAttributeNodeNS (java.lang.String arg0, java.lang.String arg1) {
            var __result = new AttrJNIImpl (getAttributeNodeNS_mid18.CallObject (this, arg0, arg1));
            return __result;
        }

        public NodeList getElementsByTagName (java.lang.String arg0) {
            var __result = new NodeListJNIImpl (getElementsByTagName_mid19.CallObject (this, arg0));
            return __result;
        }

        public NodeList getElementsByTagNameNS (java.lang.String arg0, java.lang.String arg1) {
            var __result = new NodeListJNIImpl (getElementsByTagNameNS_mid20.CallObject (this, arg0, arg1));
            return __result;
        }

        /// <summary>
        /// The TypeInfo result is wrapped in its own proxy class, TypeInfoJNIImpl, instead of a
        /// generic object wrapper.
        /// </summary>
        public TypeInfo getSchemaTypeInfo () {
            var __result = new TypeInfoJNIImpl (getSchemaTypeInfo_mid21.CallObject (this));
            return __result;
        }

        public java.lang.String getTagName () {
            var __result = new java.lang.String (getTagName_mid22.CallObject (this));
            return __result;
        }

        /// <summary>
        /// Boolean results come back through CallBoolean and are returned with no wrapper, matching
        /// the Z return code in the hasAttribute descriptor.
        /// </summary>
        public bool hasAttribute (java.lang.String arg0) {
            var __result = hasAttribute_mid23.CallBoolean (this, arg0);
            return __result;
        }

        public bool hasAttributeNS (java.lang.String arg0, java.lang.String arg1) {
            var __result = hasAttributeNS_mid24.CallBoolean (this, arg0, arg1);
            return __result;
        }

        public void removeAttributeNS (java.lang.String arg0, java.lang.String arg1) {
            removeAttributeNS_mid25.CallVoid (this, arg0, arg1);
        }

        /// <summary>
        /// The Attr argument is handed to CallObject as the C# interface value, and the Java side's
        /// returned Attr is wrapped in a new AttrJNIImpl.
        /// </summary>
        public Attr removeAttributeNode (Attr arg0) {
            var __result = new AttrJNIImpl (removeAttributeNode_mid26.CallObject (this, arg0));
            return __result;
        }

        public void setAttributeNS (java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            setAttributeNS_mid27.CallVoid (this, arg0, arg1, arg2);
        }

        public Attr setAttributeNode (Attr arg0) {
            var __result = new AttrJNIImpl (setAttributeNode_mid28.CallObject (this, arg0));
            return __result;
        }

        public Attr setAttributeNodeNS (Attr arg0) {
            var __result = new AttrJNIImpl (setAttributeNodeNS_mid29.CallObject (this, arg0));
            return __result;
        }

        /// <summary>
        /// The C# bool maps to the Java boolean written as Z in "(Ljava/lang/String;Z)V". The
        /// argument order must therefore stay a String followed by the flag.
        /// </summary>
        public void setIdAttribute (java.lang.String arg0, bool arg1) {
            setIdAttribute_mid30.CallVoid (this, arg0, arg1);
        }

        public void setIdAttributeNS (java.lang.String arg0, java.lang.String arg1, bool arg2) {
            setIdAttributeNS_mid31.CallVoid (this, arg0, arg1, arg2);
        }

        public void setIdAttributeNode (Attr arg0, bool arg1) {
            setIdAttributeNode_mid32.CallVoid (this, arg0, arg1);
        }

        /// <summary>
        /// Only the receiver crosses to Java here. Any restructuring of child nodes happens on the
        /// Java object and is seen later through the child-navigation methods.
        /// </summary>
        public void normalize () {
            normalize_mid33.CallVoid (this);
        }

        public bool isSupported (java.lang.String arg0, java.lang.String arg1) {
            var __result = isSupported_mid34.CallBoolean (this, arg0, arg1);
            return __result;
        }

        public NamedNodeMap getAttributes () {
            var __result = new NamedNodeMapJNIImpl (getAttributes_mid35.CallObject (this));
            return __result;
        }

        /// <summary>
        /// Node-returning methods wrap the result in NodeJNIImpl whatever kind of node the Java
        /// side hands back. The C# type of the result is therefore that proxy class, not one
        /// reflecting the Java node's actual kind.
        /// </summary>
        public Node removeChild (Node arg0) {
            var __result = new NodeJNIImpl (removeChild_mid36.CallObject (this, arg0));
            return __result;
        }

        public java.lang.String getLocalName () {
            var __result = new java.lang.String (getLocalName_mid37.CallObject (this));
            return __result;
        }

        public Node appendChild (Node arg0) {
            var __result = new NodeJNIImpl (appendChild_mid38.CallObject (this, arg0));
            return __result;
        }

        public void setNodeValue (java.lang.String arg0) {
            setNodeValue_mid39.CallVoid (this, arg0);
        }

        /// <summary>
        /// The flag selects the kind of copy on the Java side. The copy returns as a NodeJNIImpl,
        /// not as another HTMLMapElementJNIImpl.
        /// </summary>
        public Node cloneNode (bool arg0) {
            var __result = new NodeJNIImpl (cloneNode_mid40.CallObject (this, arg0));
            return __result;
        }

        /// <summary>
        /// Short results go through CallShort, the S return code in "(Lorg/w3c/dom/Node;)S". The
        /// 16-bit value is returned exactly as the Java side produced it.
        /// </summary>
        public short compareDocumentPosition (Node arg0) {
            var __result = compareDocumentPosition_mid41.CallShort (this, arg0);
            return __result;
        }

        public java.lang.String getBaseURI () {
            var __result = new java.lang.String (getBaseURI_mid42.CallObject (this));
            return __result;
        }

        public NodeList getChildNodes () {
            var __result = new NodeListJNIImpl (getChildNodes_mid43.CallObject (this));
            return __result;
        }

        /// <summary>
        /// getFeature, getUserData and setUserData wrap their results as plain java.lang.Object,
        /// because their descriptors promise only Ljava/lang/Object;. Code that needs a specific
        /// type has to wrap the reference itself.
        /// </summary>
        public java.lang.Object getFeature (java.lang.String arg0, java.lang.String arg1) {
            var __result = new java.lang.Object (getFeature_mid44.CallObject (this, arg0, arg1));
            return __result;
        }

        public Node getFirstChild () {
            var __result = new NodeJNIImpl (getFirstChild_mid45.CallObject (this));
            return __result;
        }

        public Node getLastChild () {
            var __result = new NodeJNIImpl (getLastChild_mid46.CallObject (this));
            return __result;
        }

        public java.lang.String getNamespaceURI () {
            var __result = new java.lang.String (getNamespaceURI_mid47.CallObject (this));
            return __result;
        }

        public Node getNextSibling () {
            var __result = new NodeJNIImpl (getNextSibling_mid48.CallObject (this));
            return __result;
        }

        public java.lang.String getNodeName () {
            var __result = new java.lang.String (getNodeName_mid49.CallObject (this));
            return __result;
        }

        /// <summary>
        /// getNodeType uses the same CallShort path as compareDocumentPosition, matching the "()S"
        /// descriptor on its field.
        /// </summary>
        public short getNodeType () {
            var __result = getNodeType_mid50.CallShort (this);
            return __result;
        }

        public java.lang.String getNodeValue () {
            var __result = new java.lang.String (getNodeValue_mid51.CallObject (this));
            return __result;
        }

        /// <summary>
        /// The owning document is wrapped as DocumentJNIImpl, a more specific proxy than the
        /// NodeJNIImpl used for other node results.
        /// </summary>
        public Document getOwnerDocument () {
            var __result = new DocumentJNIImpl (getOwnerDocument_mid52.CallObject (this));
            return __result;
        }

        public Node getParentNode () {
            var __result = new NodeJNIImpl (getParentNode_mid53.CallObject (this));
            return __result;
        }

        public java.lang.String getPrefix () {
            var __result = new java.lang.String (getPrefix_mid54.CallObject (this));
            return __result;
        }

        public Node getPreviousSibling () {
            var __result = new NodeJNIImpl (getPreviousSibling_mid55.CallObject (this));
            return __result;
        }

        public java.lang.String getTextContent () {
            var __result = new java.lang.String (getTextContent_mid56.CallObject (this));
            return __result;
        }

        public java.lang.Object getUserData (java.lang.String arg0) {
            var __result = new java.lang.Object (getUserData_mid57.CallObject (this, arg0));
            return __result;
        }

        public bool hasAttributes () {
            var __result = hasAttributes_mid58.CallBoolean (this);
            return __result;
        }

        public bool hasChildNodes () {
            var __result = hasChildNodes_mid59.CallBoolean (this);
            return __result;
        }

        /// <summary>
        /// Both Node arguments go across in the order given, matching the two Node parameters in
        /// the insertBefore descriptor. Swapping them here would swap them on the Java side too.
        /// </summary>
        public Node insertBefore (Node arg0, Node arg1) {
            var __result = new NodeJNIImpl (insertBefore_mid60.CallObject (this, arg0, arg1));
            return __result;
        }

        public bool isDefaultNamespace (java.lang.String arg0) {
            var __result = isDefaultNamespace_mid61.CallBoolean (this, arg0);
            return __result;
        }

        public bool isEqualNode (Node arg0) {
            var __result = isEqualNode_mid62.CallBoolean (this, arg0);
            return __result;
        }

        public bool isSameNode (Node arg0) {
            var __result = isSameNode_mid63.CallBoolean (this, arg0);
            return __result;
        }

        public java.lang.String lookupNamespaceURI (java.lang.String arg0) {
            var __result = new java.lang.String (lookupNamespaceURI_mid64.CallObject (this, arg0));
            return __result;
        }

        public java.lang.String lookupPrefix (java.lang.String arg0) {
            var __result = new java.lang.String (lookupPrefix_mid65.CallObject (this, arg0));
            return __result;
        }

        /// <summary>
        /// replaceChild has the same two-Node shape as insertBefore, and its result is also wrapped
        /// in NodeJNIImpl.
        /// </summary>
        public Node replaceChild (Node arg0, Node arg1) {
            var __result = new NodeJNIImpl (replaceChild_mid66.CallObject (this, arg0, arg1));
            return __result;
        }

        public void setPrefix (java.lang.String arg0) {
            setPrefix_mid67.CallVoid (this, arg0);
        }

        public void setTextContent (java.lang.String arg0) {
            setTextContent_mid68.CallVoid (this, arg0);
        }

        /// <summary>
        /// The three arguments are passed in descriptor order: a String, an Object and a
        /// UserDataHandler. Whatever Java returns is wrapped as java.lang.Object.
        /// </summary>
        public java.lang.Object setUserData (java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
            var __result = new java.lang.Object (setUserData_mid69.CallObject (this, arg0, arg1, arg2));
            return __result;
        }

        /// <summary>
        /// The class handle is resolved once, by its slash-separated JNI name. It must stay
        /// declared above the method-ID fields, because C# runs static field initializers in
        /// textual order and each field below calls GetMethod on it.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName ("org/w3c/dom/html/HTMLMapElement");
        /// <summary>
        /// Method IDs are looked up by name plus JNI descriptor. Parameter types go inside the
        /// parentheses and the return type follows them; object types are written L...; and Z, S
        /// and V mean boolean, short and void. So "()Ljava/lang/String;" means no parameters and a
        /// String result.
        /// </summary>
        private static readonly JMethod getName_mid0 = clazz.GetMethod ("getName", "()Ljava/lang/String;");
        private static readonly JMethod setName_mid1 = clazz.GetMethod ("setName", "(Ljava/lang/String;)V");
        private static readonly JMethod getAreas_mid2 = clazz.GetMethod ("getAreas", "()Lorg/w3c/dom/html/HTMLCollection;");
        private static readonly JMethod getId_mid3 = clazz.GetMethod ("getId", "()Ljava/lang/String;");
        private static readonly JMethod getClassName_mid4 = clazz.GetMethod ("getClassName", "()Ljava/lang/String;");
        private static readonly JMethod setId_mid5 = clazz.GetMethod ("setId", "(Ljava/lang/String;)V");
        private static readonly JMethod getTitle_mid6 = clazz.GetMethod ("getTitle", "()Ljava/lang/String;");
        private static readonly JMethod setTitle_mid7 = clazz.GetMethod ("setTitle", "(Ljava/lang/String;)V");
        private static readonly JMethod setClassName_mid8 = clazz.GetMethod ("setClassName", "(Ljava/lang/String;)V");
        private static readonly JMethod setLang_mid9 = clazz.GetMethod ("setLang", "(Ljava/lang/String;)V");
        private static readonly JMethod setDir_mid10 = clazz.GetMethod ("setDir", "(Ljava/lang/String;)V");
        private static readonly JMethod getDir_mid11 = clazz.GetMethod ("getDir", "()Ljava/lang/String;");
        private static readonly JMethod getLang_mid12 = clazz.GetMethod ("getLang", "()Ljava/lang/String;");
        /// <summary>
        /// "(Ljava/lang/String;)Ljava/lang/String;" takes one String and returns one, which is why
        /// getAttribute passes a single argument and wraps the result as java.lang.String.
        /// </summary>
        private static readonly JMethod getAttribute_mid13 = clazz.GetMethod ("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
        private static readonly JMethod setAttribute_mid14 = clazz.GetMethod ("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
        private static readonly JMethod removeAttribute_mid15 = clazz.GetMethod ("removeAttribute", "(Ljava/lang/String;)V");
        private static readonly JMethod getAttributeNS_mid16 = clazz.GetMethod ("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
        private static readonly JMethod getAttributeNode_mid17 = clazz.GetMethod ("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
        private static readonly JMethod getAttributeNodeNS_mid18 = clazz.GetMethod ("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
        private static readonly JMethod getElementsByTagName_mid19 = clazz.GetMethod ("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
        private static readonly JMethod getElementsByTagNameNS_mid20 = clazz.GetMethod ("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
        private static readonly JMethod getSchemaTypeInfo_mid21 = clazz.GetMethod ("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
        private static readonly JMethod getTagName_mid22 = clazz.GetMethod ("getTagName", "()Ljava/lang/String;");
        private static readonly JMethod hasAttribute_mid23 = clazz.GetMethod ("hasAttribute", "(Ljava/lang/String;)Z");
        private static readonly JMethod hasAttributeNS_mid24 = clazz.GetMethod ("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
        private static readonly JMethod removeAttributeNS_mid25 = clazz.GetMethod ("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
        /// <summary>
        /// "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;" takes an Attr and returns one. The same
        /// descriptor serves setAttributeNode and setAttributeNodeNS below, which are told apart
        /// only by their names.
        /// </summary>
        private static readonly JMethod removeAttributeNode_mid26 = clazz.GetMethod ("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        private static readonly JMethod setAttributeNS_mid27 = clazz.GetMethod ("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        private static readonly JMethod setAttributeNode_mid28 = clazz.GetMethod ("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        private static readonly JMethod setAttributeNodeNS_mid29 = clazz.GetMethod ("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        private static readonly JMethod setIdAttribute_mid30 = clazz.GetMethod ("setIdAttribute", "(Ljava/lang/String;Z)V");
        /// <summary>
        /// "(Ljava/lang/String;Ljava/lang/String;Z)V" reads as two Strings, then a boolean, with a
        /// void result. setIdAttributeNS passes its arguments in exactly that order.
        /// </summary>
        private static readonly JMethod setIdAttributeNS_mid31 = clazz.GetMethod ("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
        private static readonly JMethod setIdAttributeNode_mid32 = clazz.GetMethod ("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
        private static readonly JMethod normalize_mid33 = clazz.GetMethod ("normalize", "()V");
        private static readonly JMethod isSupported_mid34 = clazz.GetMethod ("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
        private static readonly JMethod getAttributes_mid35 = clazz.GetMethod ("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
        private static readonly JMethod removeChild_mid36 = clazz.GetMethod ("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        private static readonly JMethod getLocalName_mid37 = clazz.GetMethod ("getLocalName", "()Ljava/lang/String;");
        private static readonly JMethod appendChild_mid38 = clazz.GetMethod ("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        private static readonly JMethod setNodeValue_mid39 = clazz.GetMethod ("setNodeValue", "(Ljava/lang/String;)V");
        /// <summary>
        /// "(Z)Lorg/w3c/dom/Node;" takes one boolean and returns a Node, which is why cloneNode
        /// forwards its flag and wraps the result in NodeJNIImpl.
        /// </summary>
        private static readonly JMethod cloneNode_mid40 = clazz.GetMethod ("cloneNode", "(Z)Lorg/w3c/dom/Node;");
        private static readonly JMethod compareDocumentPosition_mid41 = clazz.GetMethod ("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
        private static readonly JMethod getBaseURI_mid42 = clazz.GetMethod ("getBaseURI", "()Ljava/lang/String;");
        private static readonly JMethod getChildNodes_mid43 = clazz.GetMethod ("getChildNodes", "()Lorg/w3c/dom/NodeList;");
        private static readonly JMethod getFeature_mid44 = clazz.GetMethod ("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
        private static readonly JMethod getFirstChild_mid45 = clazz.GetMethod ("getFirstChild", "()Lorg/w3c/dom/Node;");
        private static readonly JMethod getLastChild_mid46 = clazz.GetMethod ("getLastChild", "()Lorg/w3c/dom/Node;");
        private static readonly JMethod getNamespaceURI_mid47 = clazz.GetMethod ("getNamespaceURI", "()Ljava/lang/String;");
        private static readonly JMethod getNextSibling_mid48 = clazz.GetMethod ("getNextSibling", "()Lorg/w3c/dom/Node;");
        private static readonly JMethod getNodeName_mid49 = clazz.GetMethod ("getNodeName", "()Ljava/lang/String;");
        /// <summary>
        /// "()S" takes nothing and returns a Java short, which is why getNodeType calls CallShort
        /// rather than CallObject.
        /// </summary>
        private static readonly JMethod getNodeType_mid50 = clazz.GetMethod ("getNodeType", "()S");
        private static readonly JMethod getNodeValue_mid51 = clazz.GetMethod ("getNodeValue", "()Ljava/lang/String;");
        private static readonly JMethod getOwnerDocument_mid52 = clazz.GetMethod ("getOwnerDocument", "()Lorg/w3c/dom/Document;");
        private static readonly JMethod getParentNode_mid53 = clazz.GetMethod ("getParentNode", "()Lorg/w3c/dom/Node;");
        private static readonly JMethod getPrefix_mid54 = clazz.GetMethod ("getPrefix", "()Ljava/lang/String;");
        private static readonly JMethod getPreviousSibling_mid55 = clazz.GetMethod ("getPreviousSibling", "()Lorg/w3c/dom/Node;");
        private static readonly JMethod getTextContent_mid56 = clazz.GetMethod ("getTextContent", "()Ljava/lang/String;");
        private static readonly JMethod getUserData_mid57 = clazz.GetMethod ("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
        private static readonly JMethod hasAttributes_mid58 = clazz.GetMethod ("hasAttributes", "()Z");
        private static readonly JMethod hasChildNodes_mid59 = clazz.GetMethod ("hasChildNodes", "()Z");
        /// <summary>
        /// "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;" takes two Nodes and returns
        /// one. replaceChild's descriptor below has the same shape.
        /// </summary>
        private static readonly JMethod insertBefore_mid60 = clazz.GetMethod ("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        private static readonly JMethod isDefaultNamespace_mid61 = clazz.GetMethod ("isDefaultNamespace", "(Ljava/lang/String;)Z");
        private static readonly JMethod isEqualNode_mid62 = clazz.GetMethod ("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
        private static readonly JMethod isSameNode_mid63 = clazz.GetMethod ("isSameNode", "(Lorg/w3c/dom/Node;)Z");
        private static readonly JMethod lookupNamespaceURI_mid64 = clazz.GetMethod ("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
        private static readonly JMethod lookupPrefix_mid65 = clazz.GetMethod ("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
        private static readonly JMethod replaceChild_mid66 = clazz.GetMethod ("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        private static readonly JMethod setPrefix_mid67 = clazz.GetMethod ("setPrefix", "(Ljava/lang/String;)V");
        private static readonly JMethod setTextContent_mid68 = clazz.GetMethod ("setTextContent", "(Ljava/lang/String;)V");
        /// <summary>
        /// "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;"
        /// takes three object parameters and returns an Object, matching the arguments setUserData
        /// forwards.
        /// </summary>
        private static readonly JMethod setUserData_mid69 = clazz.GetMethod ("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
    }
}
