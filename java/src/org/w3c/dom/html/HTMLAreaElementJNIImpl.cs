/*
 * Wraps a reference to a Java object implementing the DOM HTMLAreaElement interface and forwards
 * every DOM call to it through JNI. The static constructor resolves the Java class once and looks
 * up one method handle per operation, keeping them in static read-only fields shared by all
 * instances. Each public method calls its handle on the wrapped reference. Primitive results come
 * back directly from CallInt, CallBoolean or CallShort, while object results are wrapped in a
 * fresh C# wrapper such as java.lang.String, NodeJNIImpl or AttrJNIImpl. Instances hold no state
 * besides the reference passed to the constructor.
 */
namespace org.w3c.dom.html {
    using Caffeine.Jni;

    public sealed class HTMLAreaElementJNIImpl : java.lang.Object, HTMLAreaElement, HTMLElement, Element, Node {
        /// <summary>
        /// Class handle for the Java HTMLAreaElement interface. Every method handle below is looked
        /// up on it, including those for the HTMLElement, Element and Node methods, and the JClass
        /// property exposes it.
        /// </summary>
        static private readonly JClass clazz;
        /// <summary>
        /// Each _midN field holds the handle for one Java method and is set once in the static
        /// constructor. The number suffix only counts the fields in lookup order. Each wrapper
        /// method must use the handle looked up with the matching name and descriptor, or the call
        /// reaches a different Java method than the C# name suggests.
        /// </summary>
        static private readonly JMethod getTarget_mid0;
        static private readonly JMethod setTarget_mid1;
        static private readonly JMethod getShape_mid2;
        static private readonly JMethod setShape_mid3;
        static private readonly JMethod getTabIndex_mid4;
        static private readonly JMethod getHref_mid5;
        static private readonly JMethod getAccessKey_mid6;
        static private readonly JMethod getCoords_mid7;
        static private readonly JMethod setAccessKey_mid8;
        static private readonly JMethod setCoords_mid9;
        static private readonly JMethod setHref_mid10;
        static private readonly JMethod setTabIndex_mid11;
        static private readonly JMethod getAlt_mid12;
        static private readonly JMethod setAlt_mid13;
        static private readonly JMethod getNoHref_mid14;
        static private readonly JMethod setNoHref_mid15;
        static private readonly JMethod getId_mid16;
        static private readonly JMethod getClassName_mid17;
        static private readonly JMethod setId_mid18;
        static private readonly JMethod getTitle_mid19;
        static private readonly JMethod setTitle_mid20;
        static private readonly JMethod setClassName_mid21;
        static private readonly JMethod setLang_mid22;
        static private readonly JMethod setDir_mid23;
        static private readonly JMethod getDir_mid24;
        static private readonly JMethod getLang_mid25;
        static private readonly JMethod getAttribute_mid26;
        static private readonly JMethod setAttribute_mid27;
        static private readonly JMethod removeAttribute_mid28;
        static private readonly JMethod getAttributeNS_mid29;
        static private readonly JMethod getAttributeNode_mid30;
        static private readonly JMethod getAttributeNodeNS_mid31;
        static private readonly JMethod getElementsByTagName_mid32;
        static private readonly JMethod getElementsByTagNameNS_mid33;
        static private readonly JMethod getSchemaTypeInfo_mid34;
        static private readonly JMethod getTagName_mid35;
        static private readonly JMethod hasAttribute_mid36;
        static private readonly JMethod hasAttributeNS_mid37;
        static private readonly JMethod removeAttributeNS_mid38;
        static private readonly JMethod removeAttributeNode_mid39;
        static private readonly JMethod setAttributeNS_mid40;
        static private readonly JMethod setAttributeNode_mid41;
        static private readonly JMethod setAttributeNodeNS_mid42;
        static private readonly JMethod setIdAttribute_mid43;
        static private readonly JMethod setIdAttributeNS_mid44;
        static private readonly JMethod setIdAttributeNode_mid45;
        static private readonly JMethod normalize_mid46;
        static private readonly JMethod isSupported_mid47;
        static private readonly JMethod getAttributes_mid48;
        static private readonly JMethod removeChild_mid49;
        static private readonly JMethod getLocalName_mid50;
        static private readonly JMethod appendChild_mid51;
        static private readonly JMethod setNodeValue_mid52;
        static private readonly JMethod cloneNode_mid53;
        static private readonly JMethod compareDocumentPosition_mid54;
        static private readonly JMethod getBaseURI_mid55;
        static private readonly JMethod getChildNodes_mid56;
        static private readonly JMethod getFeature_mid57;
        static private readonly JMethod getFirstChild_mid58;
        static private readonly JMethod getLastChild_mid59;
        static private readonly JMethod getNamespaceURI_mid60;
        static private readonly JMethod getNextSibling_mid61;
        static private readonly JMethod getNodeName_mid62;
        static private readonly JMethod getNodeType_mid63;
        static private readonly JMethod getNodeValue_mid64;
        static private readonly JMethod getOwnerDocument_mid65;
        static private readonly JMethod getParentNode_mid66;
        static private readonly JMethod getPrefix_mid67;
        static private readonly JMethod getPreviousSibling_mid68;
        static private readonly JMethod getTextContent_mid69;
        static private readonly JMethod getUserData_mid70;
        static private readonly JMethod hasAttributes_mid71;
        static private readonly JMethod hasChildNodes_mid72;
        static private readonly JMethod insertBefore_mid73;
        static private readonly JMethod isDefaultNamespace_mid74;
        static private readonly JMethod isEqualNode_mid75;
        static private readonly JMethod isSameNode_mid76;
        static private readonly JMethod lookupNamespaceURI_mid77;
        static private readonly JMethod lookupPrefix_mid78;
        static private readonly JMethod replaceChild_mid79;
        static private readonly JMethod setPrefix_mid80;
        static private readonly JMethod setTextContent_mid81;
        static private readonly JMethod setUserData_mid82;

        /// <summary>
        /// Runs once, before the first instance is created or any static member is used, so every
        /// handle is set before any wrapper method can run. If any lookup here throws, the C#
        /// runtime reports a TypeInitializationException, and later uses of the type keep failing.
        /// </summary>
        static HTMLAreaElementJNIImpl() {
            // The name is the slash-separated JNI form of the fully qualified Java name, not the
            // dotted form.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLAreaElement");
            getTarget_mid0 = clazz.GetMethod("getTarget", "()Ljava/lang/String;");
            setTarget_mid1 = clazz.GetMethod("setTarget", "(Ljava/lang/String;)V");
            getShape_mid2 = clazz.GetMethod("getShape", "()Ljava/lang/String;");
            setShape_mid3 = clazz.GetMethod("setShape", "(Ljava/lang/String;)V");
            getTabIndex_mid4 = clazz.GetMethod("getTabIndex", "()I");
            getHref_mid5 = clazz.GetMethod("getHref", "()Ljava/lang/String;");
            getAccessKey_mid6 = clazz.GetMethod("getAccessKey", "()Ljava/lang/String;");
            getCoords_mid7 = clazz.GetMethod("getCoords", "()Ljava/lang/String;");
            setAccessKey_mid8 = clazz.GetMethod("setAccessKey", "(Ljava/lang/String;)V");
            setCoords_mid9 = clazz.GetMethod("setCoords", "(Ljava/lang/String;)V");
            setHref_mid10 = clazz.GetMethod("setHref", "(Ljava/lang/String;)V");
            setTabIndex_mid11 = clazz.GetMethod("setTabIndex", "(I)V");
            getAlt_mid12 = clazz.GetMethod("getAlt", "()Ljava/lang/String;");
            setAlt_mid13 = clazz.GetMethod("setAlt", "(Ljava/lang/String;)V");
            getNoHref_mid14 = clazz.GetMethod("getNoHref", "()Z");
            setNoHref_mid15 = clazz.GetMethod("setNoHref", "(Z)V");
            getId_mid16 = clazz.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid17 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid18 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid19 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid20 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid21 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid22 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid23 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid24 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid25 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
            getAttribute_mid26 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid27 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid28 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid29 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getAttributeNode_mid30 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid31 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid32 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid33 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid34 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid35 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            hasAttribute_mid36 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid37 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid38 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid39 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNS_mid40 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid41 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid42 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // (Ljava/lang/String;Z)V takes a String and a boolean and returns nothing. The C# bool
            // passed to setIdAttribute fills the Z slot.
            setIdAttribute_mid43 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid44 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid45 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid46 = clazz.GetMethod("normalize", "()V");
            isSupported_mid47 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid48 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid49 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid50 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid51 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid52 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            cloneNode_mid53 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // S returns a Java short, which compareDocumentPosition and getNodeType read back with
            // CallShort.
            compareDocumentPosition_mid54 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid55 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid56 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            // The descriptor returns plain java/lang/Object, so getFeature can only wrap its
            // result as java.lang.Object.
            getFeature_mid57 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid58 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid59 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid60 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid61 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid62 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid63 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid64 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid65 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid66 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid67 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid68 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid69 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid70 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid71 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid72 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid73 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid74 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid75 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid76 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid77 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid78 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid79 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid80 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid81 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // The descriptor order is String, Object, UserDataHandler, the same order in which
            // setUserData passes arg0, arg1 and arg2.
            setUserData_mid82 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Wraps an existing Java object reference and does no type test of its own. The caller
        /// must pass an object that implements HTMLAreaElement, because every method below
        /// dispatches through handles taken from that class.
        /// </summary>
        public HTMLAreaElementJNIImpl(JObject other) : base(other) {
        }

        /// <summary>
        /// Gives callers the class handle the static constructor resolved, with no second lookup by
        /// name.
        /// </summary>
        public static JClass JClass {
            get { return clazz; }
        }

        /// <summary>
        /// Calls the Java getter on the wrapped object and wraps the returned reference in a new
        /// java.lang.String on each call. The other String getters in this class follow the same
        /// pattern.
        /// </summary>
        public java.lang.String getTarget() {
            return new java.lang.String(getTarget_mid0.CallObject(this));
        }

        /// <summary>
        /// Passes the java.lang.String wrapper straight to CallVoid as the single String argument
        /// of the (Ljava/lang/String;)V descriptor. The other single-String setters work the same
        /// way.
        /// </summary>
        public void setTarget(java.lang.String arg0) {
            setTarget_mid1.CallVoid(this, arg0);
        }

        public java.lang.String getShape() {
            return new java.lang.String(getShape_mid2.CallObject(this));
        }

        public void setShape(java.lang.String arg0) {
            setShape_mid3.CallVoid(this, arg0);
        }

        /// <summary>
        /// A Java int is 32 bits, like a C# int, so CallInt returns the value with no conversion
        /// and no wrapper object.
        /// </summary>
        public int getTabIndex() {
            return getTabIndex_mid4.CallInt(this);
        }

        public java.lang.String getHref() {
            return new java.lang.String(getHref_mid5.CallObject(this));
        }

        public java.lang.String getAccessKey() {
            return new java.lang.String(getAccessKey_mid6.CallObject(this));
        }

        public java.lang.String getCoords() {
            return new java.lang.String(getCoords_mid7.CallObject(this));
        }

        public void setAccessKey(java.lang.String arg0) {
            setAccessKey_mid8.CallVoid(this, arg0);
        }

        public void setCoords(java.lang.String arg0) {
            setCoords_mid9.CallVoid(this, arg0);
        }

        public void setHref(java.lang.String arg0) {
            setHref_mid10.CallVoid(this, arg0);
        }

        public void setTabIndex(int arg0) {
            setTabIndex_mid11.CallVoid(this, arg0);
        }

        public java.lang.String getAlt() {
            return new java.lang.String(getAlt_mid12.CallObject(this));
        }

        public void setAlt(java.lang.String arg0) {
            setAlt_mid13.CallVoid(this, arg0);
        }

        /// <summary>
        /// Z maps to C# bool through CallBoolean, so no wrapper object is created.
        /// </summary>
        public bool getNoHref() {
            return getNoHref_mid14.CallBoolean(this);
        }

        /// <summary>
        /// The bool is passed as the Z argument of (Z)V.
        /// </summary>
        public void setNoHref(bool arg0) {
            setNoHref_mid15.CallVoid(this, arg0);
        }

        public java.lang.String getId() {
            return new java.lang.String(getId_mid16.CallObject(this));
        }

        public java.lang.String getClassName() {
            return new java.lang.String(getClassName_mid17.CallObject(this));
        }

        public void setId(java.lang.String arg0) {
            setId_mid18.CallVoid(this, arg0);
        }

        public java.lang.String getTitle() {
            return new java.lang.String(getTitle_mid19.CallObject(this));
        }

        public void setTitle(java.lang.String arg0) {
            setTitle_mid20.CallVoid(this, arg0);
        }

        public void setClassName(java.lang.String arg0) {
            setClassName_mid21.CallVoid(this, arg0);
        }

        public void setLang(java.lang.String arg0) {
            setLang_mid22.CallVoid(this, arg0);
        }

        public void setDir(java.lang.String arg0) {
            setDir_mid23.CallVoid(this, arg0);
        }

        public java.lang.String getDir() {
            return new java.lang.String(getDir_mid24.CallObject(this));
        }

        public java.lang.String getLang() {
            return new java.lang.String(getLang_mid25.CallObject(this));
        }

        /// <summary>
        /// Passes the attribute name as the one String argument and wraps the reference Java
        /// returns in a new java.lang.String.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0) {
            return new java.lang.String(getAttribute_mid26.CallObject(this, arg0));
        }

        /// <summary>
        /// Argument order follows the DOM setAttribute signature: arg0 is the attribute name and
        /// arg1 its value.
        /// </summary>
        public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
            setAttribute_mid27.CallVoid(this, arg0, arg1);
        }

        public void removeAttribute(java.lang.String arg0) {
            removeAttribute_mid28.CallVoid(this, arg0);
        }

        /// <summary>
        /// The two String arguments follow the DOM getAttributeNS order: arg0 is the namespace URI
        /// and arg1 the local name.
        /// </summary>
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            return new java.lang.String(getAttributeNS_mid29.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// Wraps the returned Attr reference in a new AttrJNIImpl. getAttributeNodeNS,
        /// removeAttributeNode, setAttributeNode and setAttributeNodeNS do the same.
        /// </summary>
        public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0) {
            return new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid30.CallObject(this, arg0));
        }

        public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
            return new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid31.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// The NodeList reference is wrapped in a new NodeListJNIImpl. This class itself reads none
        /// of its items.
        /// </summary>
        public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0) {
            return new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid32.CallObject(this, arg0));
        }

        public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
            return new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid33.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// Wraps the TypeInfo reference in a new TypeInfoJNIImpl on each call.
        /// </summary>
        public org.w3c.dom.TypeInfo getSchemaTypeInfo() {
            return new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid34.CallObject(this));
        }

        public java.lang.String getTagName() {
            return new java.lang.String(getTagName_mid35.CallObject(this));
        }

        /// <summary>
        /// Returns the Java boolean directly through CallBoolean. Unlike the String getters, it
        /// builds no wrapper.
        /// </summary>
        public bool hasAttribute(java.lang.String arg0) {
            return hasAttribute_mid36.CallBoolean(this, arg0);
        }

        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            return hasAttributeNS_mid37.CallBoolean(this, arg0, arg1);
        }

        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            removeAttributeNS_mid38.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// The Attr passed in goes to Java as given, and the Attr Java returns is wrapped afresh.
        /// The result is therefore a different C# object from arg0, even when Java returns the same
        /// node.
        /// </summary>
        public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0) {
            return new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid39.CallObject(this, arg0));
        }

        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            setAttributeNS_mid40.CallVoid(this, arg0, arg1, arg2);
        }

        /// <summary>
        /// Per the DOM, Java returns the Attr that the new node replaced. That reference is wrapped
        /// in a new AttrJNIImpl.
        /// </summary>
        public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0) {
            return new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid41.CallObject(this, arg0));
        }

        public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0) {
            return new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid42.CallObject(this, arg0));
        }

        /// <summary>
        /// All three setIdAttribute variants end in a boolean Z argument that the C# bool fills.
        /// They differ only in how the attribute is named: by name, by namespace URI and local
        /// name, or by Attr node.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1) {
            setIdAttribute_mid43.CallVoid(this, arg0, arg1);
        }

        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
            setIdAttributeNS_mid44.CallVoid(this, arg0, arg1, arg2);
        }

        public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1) {
            setIdAttributeNode_mid45.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// Takes no arguments and returns nothing, so it is a single CallVoid on the wrapped
        /// object.
        /// </summary>
        public void normalize() {
            normalize_mid46.CallVoid(this);
        }

        public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
            return isSupported_mid47.CallBoolean(this, arg0, arg1);
        }

        /// <summary>
        /// Wraps the attribute map reference in a new NamedNodeMapJNIImpl.
        /// </summary>
        public org.w3c.dom.NamedNodeMap getAttributes() {
            return new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid48.CallObject(this));
        }

        /// <summary>
        /// Node results are always wrapped as NodeJNIImpl, whatever the Java node's actual type.
        /// This applies to removeChild, appendChild, cloneNode, insertBefore, replaceChild and the
        /// child, sibling and parent getters. The C# type of the result is the generic node wrapper
        /// even when the Java node is an area element.
        /// </summary>
        public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0) {
            return new org.w3c.dom.NodeJNIImpl(removeChild_mid49.CallObject(this, arg0));
        }

        public java.lang.String getLocalName() {
            return new java.lang.String(getLocalName_mid50.CallObject(this));
        }

        public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0) {
            return new org.w3c.dom.NodeJNIImpl(appendChild_mid51.CallObject(this, arg0));
        }

        public void setNodeValue(java.lang.String arg0) {
            setNodeValue_mid52.CallVoid(this, arg0);
        }

        /// <summary>
        /// The bool becomes the Z argument. In the DOM, true asks for a deep copy that includes
        /// descendants, and false copies the node alone. The copy comes back as a NodeJNIImpl, not
        /// as an HTMLAreaElementJNIImpl.
        /// </summary>
        public org.w3c.dom.Node cloneNode(bool arg0) {
            return new org.w3c.dom.NodeJNIImpl(cloneNode_mid53.CallObject(this, arg0));
        }

        /// <summary>
        /// Returns the DOM bitmask of DOCUMENT_POSITION flags as a short. For example, if arg0 is
        /// an ancestor of this element, the DOM sets CONTAINS (8) and PRECEDING (2), giving 10.
        /// </summary>
        public short compareDocumentPosition(org.w3c.dom.Node arg0) {
            return compareDocumentPosition_mid54.CallShort(this, arg0);
        }

        public java.lang.String getBaseURI() {
            return new java.lang.String(getBaseURI_mid55.CallObject(this));
        }

        public org.w3c.dom.NodeList getChildNodes() {
            return new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid56.CallObject(this));
        }

        /// <summary>
        /// The descriptor returns Object, so the result is wrapped only as java.lang.Object.
        /// getUserData and setUserData do the same.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
            return new java.lang.Object(getFeature_mid57.CallObject(this, arg0, arg1));
        }

        public org.w3c.dom.Node getFirstChild() {
            return new org.w3c.dom.NodeJNIImpl(getFirstChild_mid58.CallObject(this));
        }

        public org.w3c.dom.Node getLastChild() {
            return new org.w3c.dom.NodeJNIImpl(getLastChild_mid59.CallObject(this));
        }

        public java.lang.String getNamespaceURI() {
            return new java.lang.String(getNamespaceURI_mid60.CallObject(this));
        }

        public org.w3c.dom.Node getNextSibling() {
            return new org.w3c.dom.NodeJNIImpl(getNextSibling_mid61.CallObject(this));
        }

        public java.lang.String getNodeName() {
            return new java.lang.String(getNodeName_mid62.CallObject(this));
        }

        /// <summary>
        /// For an element node, the DOM defines this value as ELEMENT_NODE, which is 1.
        /// </summary>
        public short getNodeType() {
            return getNodeType_mid63.CallShort(this);
        }

        public java.lang.String getNodeValue() {
            return new java.lang.String(getNodeValue_mid64.CallObject(this));
        }

        /// <summary>
        /// Wraps the owner document reference in a new DocumentJNIImpl.
        /// </summary>
        public org.w3c.dom.Document getOwnerDocument() {
            return new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid65.CallObject(this));
        }

        public org.w3c.dom.Node getParentNode() {
            return new org.w3c.dom.NodeJNIImpl(getParentNode_mid66.CallObject(this));
        }

        public java.lang.String getPrefix() {
            return new java.lang.String(getPrefix_mid67.CallObject(this));
        }

        public org.w3c.dom.Node getPreviousSibling() {
            return new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid68.CallObject(this));
        }

        public java.lang.String getTextContent() {
            return new java.lang.String(getTextContent_mid69.CallObject(this));
        }

        public java.lang.Object getUserData(java.lang.String arg0) {
            return new java.lang.Object(getUserData_mid70.CallObject(this, arg0));
        }

        public bool hasAttributes() {
            return hasAttributes_mid71.CallBoolean(this);
        }

        public bool hasChildNodes() {
            return hasChildNodes_mid72.CallBoolean(this);
        }

        /// <summary>
        /// arg0 is the node to insert and arg1 the child it goes before, matching both the
        /// descriptor order and the DOM insertBefore signature.
        /// </summary>
        public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
            return new org.w3c.dom.NodeJNIImpl(insertBefore_mid73.CallObject(this, arg0, arg1));
        }

        public bool isDefaultNamespace(java.lang.String arg0) {
            return isDefaultNamespace_mid74.CallBoolean(this, arg0);
        }

        public bool isEqualNode(org.w3c.dom.Node arg0) {
            return isEqualNode_mid75.CallBoolean(this, arg0);
        }

        /// <summary>
        /// Each getter builds a new wrapper, so two C# results can be different objects for the
        /// same Java node. This call asks Java whether the nodes are identical, which comparing
        /// wrapper references in C# cannot tell.
        /// </summary>
        public bool isSameNode(org.w3c.dom.Node arg0) {
            return isSameNode_mid76.CallBoolean(this, arg0);
        }

        public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
            return new java.lang.String(lookupNamespaceURI_mid77.CallObject(this, arg0));
        }

        public java.lang.String lookupPrefix(java.lang.String arg0) {
            return new java.lang.String(lookupPrefix_mid78.CallObject(this, arg0));
        }

        /// <summary>
        /// arg0 is the new child and arg1 the child it replaces, per the DOM replaceChild
        /// signature. The replaced node comes back wrapped as a NodeJNIImpl.
        /// </summary>
        public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
            return new org.w3c.dom.NodeJNIImpl(replaceChild_mid79.CallObject(this, arg0, arg1));
        }

        public void setPrefix(java.lang.String arg0) {
            setPrefix_mid80.CallVoid(this, arg0);
        }

        public void setTextContent(java.lang.String arg0) {
            setTextContent_mid81.CallVoid(this, arg0);
        }

        /// <summary>
        /// The value arg1 and the handler arg2 go to Java as given. Per the DOM, Java returns the
        /// value previously stored under the key arg0, and that value is wrapped as
        /// java.lang.Object.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2) {
            return new java.lang.Object(setUserData_mid82.CallObject(this, arg0, arg1, arg2));
        }
    }
}
