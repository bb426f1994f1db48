/*
 * Exposes a Java org.w3c.dom.html.HTMLFrameElement object to C# by forwarding each member this
 * class declares through JNI. The static constructor resolves the Java interface once. It then
 * looks up one method ID per member by name and JNI type descriptor, storing each ID in a readonly
 * static field. The instance methods invoke those IDs on the wrapped Java object: boolean and
 * short results come back directly, strings are wrapped in java.lang.String, and DOM objects are
 * wrapped in the matching JNIImpl class such as NodeJNIImpl or AttrJNIImpl. Every call depends on
 * those fields, so the static constructor must finish before any member is used, and the runtime
 * runs it on first access to the class.
 */
using Caffeine.Jni;

namespace org.w3c.dom.html {
    /// <summary>
    /// Sealed wrapper whose java.lang.Object base holds the Java reference, while the
    /// HTMLFrameElement interface gives C# callers the frame, HTML element, element and node
    /// members as one type.
    /// </summary>
    public sealed class HTMLFrameElementJNIImpl : java.lang.Object, HTMLFrameElement {
        /// <summary>
        /// Resolved from the slash-separated JNI internal name of the Java interface, not the
        /// dotted form. Every method ID below is looked up on this interface, so the IDs apply to
        /// whatever Java class implements it.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// The numeric suffix on each ID field follows the order of the lookups in the static
        /// constructor, not any ordering in Java. Each field is written once there and only read
        /// afterwards.
        /// </summary>
        private static readonly JMethod getName_mid0;
        private static readonly JMethod setName_mid1;
        private static readonly JMethod getContentDocument_mid2;
        private static readonly JMethod getFrameBorder_mid3;
        private static readonly JMethod getLongDesc_mid4;
        private static readonly JMethod getMarginHeight_mid5;
        private static readonly JMethod getMarginWidth_mid6;
        private static readonly JMethod getNoResize_mid7;
        private static readonly JMethod getScrolling_mid8;
        private static readonly JMethod getSrc_mid9;
        private static readonly JMethod setFrameBorder_mid10;
        private static readonly JMethod setLongDesc_mid11;
        private static readonly JMethod setMarginHeight_mid12;
        private static readonly JMethod setMarginWidth_mid13;
        private static readonly JMethod setNoResize_mid14;
        private static readonly JMethod setScrolling_mid15;
        private static readonly JMethod setSrc_mid16;
        /// <summary>
        /// From here through getLang_mid26, the IDs cover the generic HTML element properties (id,
        /// class name, title, lang, dir) that a frame inherits, rather than frame-specific ones.
        /// </summary>
        private static readonly JMethod getId_mid17;
        private static readonly JMethod getClassName_mid18;
        private static readonly JMethod setId_mid19;
        private static readonly JMethod getTitle_mid20;
        private static readonly JMethod setTitle_mid21;
        private static readonly JMethod setClassName_mid22;
        private static readonly JMethod setLang_mid23;
        private static readonly JMethod setDir_mid24;
        private static readonly JMethod getDir_mid25;
        private static readonly JMethod getLang_mid26;
        /// <summary>
        /// The attribute, tag-name and ID-attribute lookups from here through
        /// setIdAttributeNode_mid46 belong to the DOM Element level of the interface chain.
        /// </summary>
        private static readonly JMethod getAttribute_mid27;
        private static readonly JMethod setAttribute_mid28;
        private static readonly JMethod removeAttribute_mid29;
        private static readonly JMethod getAttributeNS_mid30;
        private static readonly JMethod getAttributeNode_mid31;
        private static readonly JMethod getAttributeNodeNS_mid32;
        private static readonly JMethod getElementsByTagName_mid33;
        private static readonly JMethod getElementsByTagNameNS_mid34;
        private static readonly JMethod getSchemaTypeInfo_mid35;
        private static readonly JMethod getTagName_mid36;
        private static readonly JMethod hasAttribute_mid37;
        private static readonly JMethod hasAttributeNS_mid38;
        private static readonly JMethod removeAttributeNS_mid39;
        private static readonly JMethod removeAttributeNode_mid40;
        private static readonly JMethod setAttributeNS_mid41;
        private static readonly JMethod setAttributeNode_mid42;
        private static readonly JMethod setAttributeNodeNS_mid43;
        private static readonly JMethod setIdAttribute_mid44;
        private static readonly JMethod setIdAttributeNS_mid45;
        private static readonly JMethod setIdAttributeNode_mid46;
        /// <summary>
        /// From normalize onward, the IDs cover DOM Node operations such as tree navigation, child
        /// editing, namespace lookup and user data. All of them are invoked on the same wrapped
        /// element.
        /// </summary>
        private static readonly JMethod normalize_mid47;
        private static readonly JMethod isSupported_mid48;
        private static readonly JMethod getAttributes_mid49;
        private static readonly JMethod removeChild_mid50;
        private static readonly JMethod getLocalName_mid51;
        private static readonly JMethod appendChild_mid52;
        private static readonly JMethod setNodeValue_mid53;
        private static readonly JMethod cloneNode_mid54;
        private static readonly JMethod compareDocumentPosition_mid55;
        private static readonly JMethod getBaseURI_mid56;
        private static readonly JMethod getChildNodes_mid57;
        private static readonly JMethod getFeature_mid58;
        private static readonly JMethod getFirstChild_mid59;
        private static readonly JMethod getLastChild_mid60;
        private static readonly JMethod getNamespaceURI_mid61;
        private static readonly JMethod getNextSibling_mid62;
        private static readonly JMethod getNodeName_mid63;
        private static readonly JMethod getNodeType_mid64;
        private static readonly JMethod getNodeValue_mid65;
        private static readonly JMethod getOwnerDocument_mid66;
        private static readonly JMethod getParentNode_mid67;
        private static readonly JMethod getPrefix_mid68;
        private static readonly JMethod getPreviousSibling_mid69;
        private static readonly JMethod getTextContent_mid70;
        private static readonly JMethod getUserData_mid71;
        private static readonly JMethod hasAttributes_mid72;
        private static readonly JMethod hasChildNodes_mid73;
        private static readonly JMethod insertBefore_mid74;
        private static readonly JMethod isDefaultNamespace_mid75;
        private static readonly JMethod isEqualNode_mid76;
        private static readonly JMethod isSameNode_mid77;
        private static readonly JMethod lookupNamespaceURI_mid78;
        private static readonly JMethod lookupPrefix_mid79;
        private static readonly JMethod replaceChild_mid80;
        private static readonly JMethod setPrefix_mid81;
        private static readonly JMethod setTextContent_mid82;
        private static readonly JMethod setUserData_mid83;

        /// <summary>
        /// Assigns clazz first, because every GetMethod call that follows runs against it. If the
        /// lookups are reordered, clazz must still come before them.
        /// </summary>
        static HTMLFrameElementJNIImpl() {
            clazz = JClass.ForName("org/w3c/dom/html/HTMLFrameElement");
            // JNI descriptors list the parameter types in parentheses followed by the return type.
            // "()Ljava/lang/String;" means no arguments and a String result, so getName below uses
            // CallObject and wraps the result as a string.
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            setName_mid1 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
            getContentDocument_mid2 = clazz.GetMethod("getContentDocument", "()Lorg/w3c/dom/Document;");
            getFrameBorder_mid3 = clazz.GetMethod("getFrameBorder", "()Ljava/lang/String;");
            getLongDesc_mid4 = clazz.GetMethod("getLongDesc", "()Ljava/lang/String;");
            getMarginHeight_mid5 = clazz.GetMethod("getMarginHeight", "()Ljava/lang/String;");
            getMarginWidth_mid6 = clazz.GetMethod("getMarginWidth", "()Ljava/lang/String;");
            // "Z" is the JNI code for a Java boolean. That is why getNoResize later uses
            // CallBoolean instead of CallObject.
            getNoResize_mid7 = clazz.GetMethod("getNoResize", "()Z");
            getScrolling_mid8 = clazz.GetMethod("getScrolling", "()Ljava/lang/String;");
            getSrc_mid9 = clazz.GetMethod("getSrc", "()Ljava/lang/String;");
            setFrameBorder_mid10 = clazz.GetMethod("setFrameBorder", "(Ljava/lang/String;)V");
            setLongDesc_mid11 = clazz.GetMethod("setLongDesc", "(Ljava/lang/String;)V");
            setMarginHeight_mid12 = clazz.GetMethod("setMarginHeight", "(Ljava/lang/String;)V");
            setMarginWidth_mid13 = clazz.GetMethod("setMarginWidth", "(Ljava/lang/String;)V");
            setNoResize_mid14 = clazz.GetMethod("setNoResize", "(Z)V");
            setScrolling_mid15 = clazz.GetMethod("setScrolling", "(Ljava/lang/String;)V");
            setSrc_mid16 = clazz.GetMethod("setSrc", "(Ljava/lang/String;)V");
            getId_mid17 = clazz.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid18 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid19 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid20 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid21 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid22 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid23 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid24 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid25 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid26 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
            getAttribute_mid27 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid28 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid29 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid30 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getAttributeNode_mid31 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid32 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid33 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid34 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid35 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid36 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            hasAttribute_mid37 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid38 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid39 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid40 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNS_mid41 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid42 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid43 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // "(Ljava/lang/String;Z)V" takes a String and then a boolean and returns void.
            // setIdAttribute must therefore pass a java.lang.String first and a bool second, in
            // that order, to CallVoid.
            setIdAttribute_mid44 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid45 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid46 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid47 = clazz.GetMethod("normalize", "()V");
            isSupported_mid48 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid49 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid50 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid51 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid52 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid53 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            cloneNode_mid54 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // "S" is a Java short, which matches the C# short returned by CallShort in
            // compareDocumentPosition and getNodeType.
            compareDocumentPosition_mid55 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid56 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid57 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            getFeature_mid58 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid59 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid60 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid61 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid62 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid63 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid64 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid65 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid66 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid67 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid68 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid69 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid70 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid71 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid72 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid73 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid74 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid75 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid76 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid77 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid78 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid79 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid80 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid81 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid82 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // This lookup takes three arguments, a String key, an Object and a UserDataHandler,
            // and returns Object. setUserData must pass its arguments in that same order.
            setUserData_mid83 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Wraps an existing Java reference and creates no new Java object. Every forwarding method
        /// passes this instance to the Call methods as the receiver.
        /// </summary>
        public HTMLFrameElementJNIImpl(JObject other) : base(other) {}

        /// <summary>
        /// Exposes the interface class that the static constructor resolved, for callers that need
        /// the Java class itself rather than an instance.
        /// </summary>
        public static JClass JClass {
            get {
                return clazz;
            }
        }

        
        /// <summary>
        /// The getter pattern used throughout: CallObject returns a raw Java reference, and a new
        /// java.lang.String wrapper is built around it on every call, so two calls yield two
        /// distinct C# wrappers.
        /// </summary>
        public java.lang.String getName() {
            return new java.lang.String(getName_mid0.CallObject(this));
        }

        /// <summary>
        /// The setter pattern: the argument is handed to CallVoid unchanged, and no value comes
        /// back.
        /// </summary>
        public void setName(java.lang.String arg0) {
            setName_mid1.CallVoid(this, arg0);
        }


        
        /// <summary>
        /// The descriptor returns org/w3c/dom/Document, so the reference is wrapped in
        /// DocumentJNIImpl and exposed through the Document interface.
        /// </summary>
        public org.w3c.dom.Document getContentDocument() {
            return new org.w3c.dom.DocumentJNIImpl(getContentDocument_mid2.CallObject(this));
        }

        
        
        public java.lang.String getFrameBorder() {
            return new java.lang.String(getFrameBorder_mid3.CallObject(this));
        }

        
        
        public java.lang.String getLongDesc() {
            return new java.lang.String(getLongDesc_mid4.CallObject(this));
        }

        
        
        public java.lang.String getMarginHeight() {
            return new java.lang.String(getMarginHeight_mid5.CallObject(this));
        }

        
        
        public java.lang.String getMarginWidth() {
            return new java.lang.String(getMarginWidth_mid6.CallObject(this));
        }

        
        
        /// <summary>
        /// A primitive result needs no wrapper. CallBoolean returns the Java boolean as a C# bool
        /// directly.
        /// </summary>
        public bool getNoResize() {
            return getNoResize_mid7.CallBoolean(this);
        }

        
        
        public java.lang.String getScrolling() {
            return new java.lang.String(getScrolling_mid8.CallObject(this));
        }

        
        
        public java.lang.String getSrc() {
            return new java.lang.String(getSrc_mid9.CallObject(this));
        }

        
        
        public void setFrameBorder(java.lang.String arg0) {
            setFrameBorder_mid10.CallVoid(this, arg0);
        }

        
        
        public void setLongDesc(java.lang.String arg0) {
            setLongDesc_mid11.CallVoid(this, arg0);
        }

        
        
        public void setMarginHeight(java.lang.String arg0) {
            setMarginHeight_mid12.CallVoid(this, arg0);
        }

        
        
        public void setMarginWidth(java.lang.String arg0) {
            setMarginWidth_mid13.CallVoid(this, arg0);
        }

        
        
        /// <summary>
        /// The C# bool goes straight to CallVoid to match the single "Z" parameter in the "(Z)V"
        /// descriptor.
        /// </summary>
        public void setNoResize(bool arg0) {
            setNoResize_mid14.CallVoid(this, arg0);
        }

        
        
        public void setScrolling(java.lang.String arg0) {
            setScrolling_mid15.CallVoid(this, arg0);
        }

        
        
        public void setSrc(java.lang.String arg0) {
            setSrc_mid16.CallVoid(this, arg0);
        }

        
        
        /// <summary>
        /// The generic HTML element accessors start here. They forward to the same Java object,
        /// using IDs that were looked up on the frame interface.
        /// </summary>
        public java.lang.String getId() {
            return new java.lang.String(getId_mid17.CallObject(this));
        }

        
        
        public java.lang.String getClassName() {
            return new java.lang.String(getClassName_mid18.CallObject(this));
        }

        
        
        public void setId(java.lang.String arg0) {
            setId_mid19.CallVoid(this, arg0);
        }

        
        
        public java.lang.String getTitle() {
            return new java.lang.String(getTitle_mid20.CallObject(this));
        }

        
        
        public void setTitle(java.lang.String arg0) {
            setTitle_mid21.CallVoid(this, arg0);
        }

        
        
        public void setClassName(java.lang.String arg0) {
            setClassName_mid22.CallVoid(this, arg0);
        }

        
        
        public void setLang(java.lang.String arg0) {
            setLang_mid23.CallVoid(this, arg0);
        }

        
        
        public void setDir(java.lang.String arg0) {
            setDir_mid24.CallVoid(this, arg0);
        }

        
        
        public java.lang.String getDir() {
            return new java.lang.String(getDir_mid25.CallObject(this));
        }

        
        
        public java.lang.String getLang() {
            return new java.lang.String(getLang_mid26.CallObject(this));
        }

        
        
        /// <summary>
        /// A single String argument follows the receiver. The result is wrapped as a string exactly
        /// like the no-argument getters.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0) {
            return new java.lang.String(getAttribute_mid27.CallObject(this, arg0));
        }

        
        
        /// <summary>
        /// arg0 is the attribute name and arg1 the value, matching DOM setAttribute. Their order in
        /// CallVoid must follow the descriptor's two String parameters.
        /// </summary>
        public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
            setAttribute_mid28.CallVoid(this, arg0, arg1);
        }

        
        
        public void removeAttribute(java.lang.String arg0) {
            removeAttribute_mid29.CallVoid(this, arg0);
        }

        
        
        /// <summary>
        /// For the namespaced variant, arg0 is the namespace URI and arg1 the local name, both
        /// passed through in that order.
        /// </summary>
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            return new java.lang.String(getAttributeNS_mid30.CallObject(this, arg0, arg1));
        }

        
        
        /// <summary>
        /// The reference returned by Java is wrapped in AttrJNIImpl so that callers get the Attr
        /// interface instead of a plain object.
        /// </summary>
        public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0) {
            return new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid31.CallObject(this, arg0));
        }

        
        
        public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
            return new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid32.CallObject(this, arg0, arg1));
        }

        
        
        public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0) {
            return new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid33.CallObject(this, arg0));
        }

        
        
        public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
            return new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid34.CallObject(this, arg0, arg1));
        }

        
        
        /// <summary>
        /// The schema type information returned by Java is wrapped in TypeInfoJNIImpl.
        /// </summary>
        public org.w3c.dom.TypeInfo getSchemaTypeInfo() {
            return new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid35.CallObject(this));
        }

        
        
        public java.lang.String getTagName() {
            return new java.lang.String(getTagName_mid36.CallObject(this));
        }

        
        
        /// <summary>
        /// Answers from the Java side through CallBoolean, with no string wrapping of the result.
        /// </summary>
        public bool hasAttribute(java.lang.String arg0) {
            return hasAttribute_mid37.CallBoolean(this, arg0);
        }

        
        
        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            return hasAttributeNS_mid38.CallBoolean(this, arg0, arg1);
        }

        
        
        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            removeAttributeNS_mid39.CallVoid(this, arg0, arg1);
        }

        
        
        /// <summary>
        /// The Attr passed in goes to Java as is, but the returned node gets a fresh AttrJNIImpl.
        /// That wrapper is a separate C# object from arg0, even when Java hands back the same
        /// attribute node.
        /// </summary>
        public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0) {
            return new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid40.CallObject(this, arg0));
        }

        
        
        /// <summary>
        /// Three strings are passed in DOM order: namespace URI, qualified name, then value, as the
        /// "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V" descriptor requires.
        /// </summary>
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            setAttributeNS_mid41.CallVoid(this, arg0, arg1, arg2);
        }

        
        
        /// <summary>
        /// As with removeAttributeNode, the result is always rewrapped as a new AttrJNIImpl around
        /// whatever reference Java returns.
        /// </summary>
        public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0) {
            return new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid42.CallObject(this, arg0));
        }

        
        
        public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0) {
            return new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid43.CallObject(this, arg0));
        }

        
        
        /// <summary>
        /// arg0 names the attribute and arg1 sets whether it is treated as an ID. The string must
        /// come before the flag to match the descriptor.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1) {
            setIdAttribute_mid44.CallVoid(this, arg0, arg1);
        }

        
        
        /// <summary>
        /// The namespace URI and local name come first, then the ID flag, mirroring the three-part
        /// descriptor looked up for setIdAttributeNS_mid45.
        /// </summary>
        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
            setIdAttributeNS_mid45.CallVoid(this, arg0, arg1, arg2);
        }

        
        
        /// <summary>
        /// Takes the Attr node itself plus the ID flag. Both are passed straight to CallVoid.
        /// </summary>
        public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1) {
            setIdAttributeNode_mid46.CallVoid(this, arg0, arg1);
        }

        
        
        /// <summary>
        /// Takes no arguments and returns nothing, so it only needs the receiver.
        /// </summary>
        public void normalize() {
            normalize_mid47.CallVoid(this);
        }

        
        
        
        /// <summary>
        /// The feature name and version strings are forwarded in that order, and the boolean answer
        /// comes straight from CallBoolean.
        /// </summary>
        public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
            return isSupported_mid48.CallBoolean(this, arg0, arg1);
        }

        
        
        
        /// <summary>
        /// The attribute map comes back as a NamedNodeMapJNIImpl wrapper over the Java map.
        /// </summary>
        public org.w3c.dom.NamedNodeMap getAttributes() {
            return new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid49.CallObject(this));
        }

        
        
        
        
        
        /// <summary>
        /// The removed child comes back wrapped as a generic NodeJNIImpl, not as any more specific
        /// wrapper, whatever the child's Java type.
        /// </summary>
        public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0) {
            return new org.w3c.dom.NodeJNIImpl(removeChild_mid50.CallObject(this, arg0));
        }

        
        
        
        public java.lang.String getLocalName() {
            return new java.lang.String(getLocalName_mid51.CallObject(this));
        }

        
        
        
        
        /// <summary>
        /// The node Java returns is wrapped as NodeJNIImpl. That wrapper is a separate C# object
        /// from arg0 even if it refers to the same Java node.
        /// </summary>
        public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0) {
            return new org.w3c.dom.NodeJNIImpl(appendChild_mid52.CallObject(this, arg0));
        }

        
        
        public void setNodeValue(java.lang.String arg0) {
            setNodeValue_mid53.CallVoid(this, arg0);
        }

        
        
        
        /// <summary>
        /// arg0 selects a deep or shallow clone. The copy is wrapped as NodeJNIImpl, so through
        /// this return value it exposes only Node members, even though it is a clone of a frame
        /// element.
        /// </summary>
        public org.w3c.dom.Node cloneNode(bool arg0) {
            return new org.w3c.dom.NodeJNIImpl(cloneNode_mid54.CallObject(this, arg0));
        }

        
        
        
        
        /// <summary>
        /// The short is a DOM position bitmask. For example, if arg0 is an ancestor of this frame,
        /// the DOM sets CONTAINS (0x08) and PRECEDING (0x02), giving 0x0A.
        /// </summary>
        public short compareDocumentPosition(org.w3c.dom.Node arg0) {
            return compareDocumentPosition_mid55.CallShort(this, arg0);
        }

        
        
        
        public java.lang.String getBaseURI() {
            return new java.lang.String(getBaseURI_mid56.CallObject(this));
        }

        
        
        
        /// <summary>
        /// The child list is wrapped in NodeListJNIImpl around the Java list reference.
        /// </summary>
        public org.w3c.dom.NodeList getChildNodes() {
            return new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid57.CallObject(this));
        }

        
        
        
        /// <summary>
        /// The feature object's type is unknown here, so the result is wrapped only as
        /// java.lang.Object. Callers must rewrap it themselves to reach any specific interface.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
            return new java.lang.Object(getFeature_mid58.CallObject(this, arg0, arg1));
        }

        
        
        /// <summary>
        /// The first child is wrapped as a generic node. getLastChild, getNextSibling,
        /// getParentNode and getPreviousSibling follow the same pattern.
        /// </summary>
        public org.w3c.dom.Node getFirstChild() {
            return new org.w3c.dom.NodeJNIImpl(getFirstChild_mid59.CallObject(this));
        }

        
        
        public org.w3c.dom.Node getLastChild() {
            return new org.w3c.dom.NodeJNIImpl(getLastChild_mid60.CallObject(this));
        }

        
        
        
        public java.lang.String getNamespaceURI() {
            return new java.lang.String(getNamespaceURI_mid61.CallObject(this));
        }

        
        
        public org.w3c.dom.Node getNextSibling() {
            return new org.w3c.dom.NodeJNIImpl(getNextSibling_mid62.CallObject(this));
        }

        
        
        public java.lang.String getNodeName() {
            return new java.lang.String(getNodeName_mid63.CallObject(this));
        }

        
        
        /// <summary>
        /// Returned directly from CallShort. For an element such as this frame, the DOM node type
        /// constant is ELEMENT_NODE, which is 1.
        /// </summary>
        public short getNodeType() {
            return getNodeType_mid64.CallShort(this);
        }

        
        
        public java.lang.String getNodeValue() {
            return new java.lang.String(getNodeValue_mid65.CallObject(this));
        }

        
        
        /// <summary>
        /// The owning document is wrapped in DocumentJNIImpl, the same wrapper getContentDocument
        /// uses, although the two calls refer to different documents.
        /// </summary>
        public org.w3c.dom.Document getOwnerDocument() {
            return new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid66.CallObject(this));
        }

        
        
        public org.w3c.dom.Node getParentNode() {
            return new org.w3c.dom.NodeJNIImpl(getParentNode_mid67.CallObject(this));
        }

        
        
        
        public java.lang.String getPrefix() {
            return new java.lang.String(getPrefix_mid68.CallObject(this));
        }

        
        
        public org.w3c.dom.Node getPreviousSibling() {
            return new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid69.CallObject(this));
        }

        
        
        
        /// <summary>
        /// The text content is wrapped as a string just like the other string getters.
        /// </summary>
        public java.lang.String getTextContent() {
            return new java.lang.String(getTextContent_mid70.CallObject(this));
        }

        
        
        
        /// <summary>
        /// arg0 is the user-data key. The stored value is wrapped as a plain java.lang.Object
        /// because its real type is not known here.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0) {
            return new java.lang.Object(getUserData_mid71.CallObject(this, arg0));
        }

        
        
        public bool hasAttributes() {
            return hasAttributes_mid72.CallBoolean(this);
        }

        
        
        public bool hasChildNodes() {
            return hasChildNodes_mid73.CallBoolean(this);
        }

        
        
        
        
        /// <summary>
        /// Per the DOM, arg0 is the node to insert and arg1 the existing child it goes before.
        /// Swapping them changes which node moves.
        /// </summary>
        public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
            return new org.w3c.dom.NodeJNIImpl(insertBefore_mid74.CallObject(this, arg0, arg1));
        }

        
        
        
        public bool isDefaultNamespace(java.lang.String arg0) {
            return isDefaultNamespace_mid75.CallBoolean(this, arg0);
        }

        
        
        
        /// <summary>
        /// Equality is checked on the Java side. The C# wrapper of arg0 is passed through to Java
        /// unchanged.
        /// </summary>
        public bool isEqualNode(org.w3c.dom.Node arg0) {
            return isEqualNode_mid76.CallBoolean(this, arg0);
        }

        
        
        
        /// <summary>
        /// Identity is judged in Java on the underlying references, not on the C# wrapper objects.
        /// Two different wrappers around the same Java node therefore compare as the same node
        /// here.
        /// </summary>
        public bool isSameNode(org.w3c.dom.Node arg0) {
            return isSameNode_mid77.CallBoolean(this, arg0);
        }

        
        
        
        /// <summary>
        /// Takes a prefix and answers with a namespace URI wrapped as a string. lookupPrefix below
        /// does the reverse lookup with the same wrapping.
        /// </summary>
        public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
            return new java.lang.String(lookupNamespaceURI_mid78.CallObject(this, arg0));
        }

        
        
        
        public java.lang.String lookupPrefix(java.lang.String arg0) {
            return new java.lang.String(lookupPrefix_mid79.CallObject(this, arg0));
        }

        
        
        
        
        /// <summary>
        /// Per the DOM, arg0 is the new child and arg1 the child being replaced. The argument order
        /// must follow the descriptor's two Node parameters.
        /// </summary>
        public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
            return new org.w3c.dom.NodeJNIImpl(replaceChild_mid80.CallObject(this, arg0, arg1));
        }

        
        
        public void setPrefix(java.lang.String arg0) {
            setPrefix_mid81.CallVoid(this, arg0);
        }

        
        
        /// <summary>
        /// Replaces the element's text content through a single string argument passed to CallVoid.
        /// </summary>
        public void setTextContent(java.lang.String arg0) {
            setTextContent_mid82.CallVoid(this, arg0);
        }

        
        
        /// <summary>
        /// Passes the key, the data object and the handler in descriptor order. The DOM returns the
        /// previous data for that key, which comes back wrapped as java.lang.Object.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2) {
            return new java.lang.Object(setUserData_mid83.CallObject(this, arg0, arg1, arg2));
        }

    }
}
