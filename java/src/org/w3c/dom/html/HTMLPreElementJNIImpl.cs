/*
 * Wraps a Java object that implements the DOM HTMLPreElement interface so that .NET code can call
 * its methods through JNI. The static constructor resolves the Java interface once and caches a
 * method handle for each member, looked up by name and JNI type descriptor. Each instance method
 * then invokes the matching cached handle with this wrapper as the Java receiver. Primitive
 * results come back as int, bool or short. Object results are wrapped in a new C# proxy
 * (java.lang.String, AttrJNIImpl, NodeJNIImpl and similar) around the returned reference, so a
 * result can be used like any other wrapped Java object.
 */
namespace org.w3c.dom.html {
    using Caffeine.Jni;

    /// <summary>
    /// Sealed proxy whose only state is the Java reference held by its java.lang.Object base plus
    /// the static handles shared by all instances. It covers the element's own pre-specific width,
    /// the common HTML element attributes (id, title, lang, dir, class name), the core Element
    /// members and the Node members. Each of these is a direct pass-through to the Java object.
    /// </summary>
    sealed public class HTMLPreElementJNIImpl : java.lang.Object, HTMLPreElement {
        /// <summary>
        /// Resolved Java class for org.w3c.dom.html.HTMLPreElement, set once by the static
        /// constructor. It is the lookup source for every method handle below, so it must be
        /// assigned before any of them.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// Adopts an existing Java object reference. Nothing checks that the object really
        /// implements HTMLPreElement, so a call on a handle whose class does not match that object
        /// fails inside the JNI layer rather than here.
        /// </summary>
        public HTMLPreElementJNIImpl(JObject other) : base(other) {
        }

        /// <summary>
        /// Exposes the cached class so other code can use it without resolving it again. Because
        /// the property has the same name as its type, the C# "Color Color" rule lets
        /// JClass.ForName in the static constructor still bind to the type's static method.
        /// </summary>
        public static JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Runs once, before first use of the class. It fills every static readonly handle, and
        /// only a static constructor may assign those fields. If ForName or any GetMethod call here
        /// throws, the runtime wraps the exception in a TypeInitializationException, and every
        /// later use of this class fails the same way.
        /// </summary>
        static HTMLPreElementJNIImpl() {
            // The class name uses JNI's slash-separated internal form, not the dotted Java source
            // form. Every lookup that follows depends on this result, so the assignment has to
            // come first.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLPreElement");
            // A descriptor lists the parameter types in parentheses, followed by the return type.
            // "()I" means no arguments and a Java int result, which is why getWidth reads it back
            // with CallInt.
            getWidth_mid0 = clazz.GetMethod("getWidth", "()I");
            setWidth_mid1 = clazz.GetMethod("setWidth", "(I)V");
            // An L...; entry names an object type, so "()Ljava/lang/String;" takes nothing and
            // returns a String reference. The matching wrapper calls CallObject and wraps the
            // result.
            getId_mid2 = clazz.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid3 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid4 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid5 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid6 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid7 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid8 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid9 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid10 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid11 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
            // Takes one String (the attribute name) and returns a String. A wrong descriptor makes
            // the lookup fail, or makes the later call use the wrong argument or return layout.
            // Each descriptor must therefore match the Java signature exactly.
            getAttribute_mid12 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid13 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid14 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid15 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getAttributeNode_mid16 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid17 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid18 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid19 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid20 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid21 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            hasAttribute_mid22 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid23 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid24 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid25 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Three String parameters and a V (void) return. Under the DOM Level 2 signature these
            // are the namespace URI, the qualified name and the value, in that order.
            setAttributeNS_mid26 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid27 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid28 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Z is the JNI code for boolean, so this takes a String and a boolean and returns
            // nothing. The C# bool argument of setIdAttribute is passed in that slot.
            setIdAttribute_mid29 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid30 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid31 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid32 = clazz.GetMethod("normalize", "()V");
            isSupported_mid33 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid34 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid35 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid36 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid37 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid38 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            // Takes one boolean (deep or shallow copy) and returns a Node reference. The result is
            // wrapped as the generic Node proxy.
            cloneNode_mid39 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // S is the JNI code for short. Both compareDocumentPosition and getNodeType return
            // one, and they read it with CallShort.
            compareDocumentPosition_mid40 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid41 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid42 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            getFeature_mid43 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid44 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid45 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid46 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid47 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid48 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid49 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid50 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid51 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid52 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid53 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid54 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid55 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid56 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid57 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid58 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid59 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid60 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid61 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid62 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid63 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid64 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid65 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid66 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid67 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // The widest signature here: three object parameters (String key, Object data,
            // UserDataHandler) with an Object result.
            setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Cached method handles. There is one per proxied Java method, numbered 0 to 68 in the
        /// order the static constructor assigns them. The numeric suffix only keeps the names
        /// unique. The handles are shared by all instances and never change after type
        /// initialisation.
        /// </summary>
        private static readonly JMethod getWidth_mid0;
        private static readonly JMethod setWidth_mid1;
        private static readonly JMethod getId_mid2;
        private static readonly JMethod getClassName_mid3;
        private static readonly JMethod setId_mid4;
        private static readonly JMethod getTitle_mid5;
        private static readonly JMethod setTitle_mid6;
        private static readonly JMethod setClassName_mid7;
        private static readonly JMethod setLang_mid8;
        private static readonly JMethod setDir_mid9;
        private static readonly JMethod getDir_mid10;
        private static readonly JMethod getLang_mid11;
        private static readonly JMethod getAttribute_mid12;
        private static readonly JMethod setAttribute_mid13;
        private static readonly JMethod removeAttribute_mid14;
        private static readonly JMethod getAttributeNS_mid15;
        private static readonly JMethod getAttributeNode_mid16;
        private static readonly JMethod getAttributeNodeNS_mid17;
        private static readonly JMethod getElementsByTagName_mid18;
        private static readonly JMethod getElementsByTagNameNS_mid19;
        private static readonly JMethod getSchemaTypeInfo_mid20;
        private static readonly JMethod getTagName_mid21;
        private static readonly JMethod hasAttribute_mid22;
        private static readonly JMethod hasAttributeNS_mid23;
        private static readonly JMethod removeAttributeNS_mid24;
        private static readonly JMethod removeAttributeNode_mid25;
        private static readonly JMethod setAttributeNS_mid26;
        private static readonly JMethod setAttributeNode_mid27;
        private static readonly JMethod setAttributeNodeNS_mid28;
        private static readonly JMethod setIdAttribute_mid29;
        private static readonly JMethod setIdAttributeNS_mid30;
        private static readonly JMethod setIdAttributeNode_mid31;
        private static readonly JMethod normalize_mid32;
        private static readonly JMethod isSupported_mid33;
        private static readonly JMethod getAttributes_mid34;
        private static readonly JMethod removeChild_mid35;
        private static readonly JMethod getLocalName_mid36;
        private static readonly JMethod appendChild_mid37;
        private static readonly JMethod setNodeValue_mid38;
        private static readonly JMethod cloneNode_mid39;
        private static readonly JMethod compareDocumentPosition_mid40;
        private static readonly JMethod getBaseURI_mid41;
        private static readonly JMethod getChildNodes_mid42;
        private static readonly JMethod getFeature_mid43;
        private static readonly JMethod getFirstChild_mid44;
        private static readonly JMethod getLastChild_mid45;
        private static readonly JMethod getNamespaceURI_mid46;
        private static readonly JMethod getNextSibling_mid47;
        private static readonly JMethod getNodeName_mid48;
        private static readonly JMethod getNodeType_mid49;
        private static readonly JMethod getNodeValue_mid50;
        private static readonly JMethod getOwnerDocument_mid51;
        private static readonly JMethod getParentNode_mid52;
        private static readonly JMethod getPrefix_mid53;
        private static readonly JMethod getPreviousSibling_mid54;
        private static readonly JMethod getTextContent_mid55;
        private static readonly JMethod getUserData_mid56;
        private static readonly JMethod hasAttributes_mid57;
        private static readonly JMethod hasChildNodes_mid58;
        private static readonly JMethod insertBefore_mid59;
        private static readonly JMethod isDefaultNamespace_mid60;
        private static readonly JMethod isEqualNode_mid61;
        private static readonly JMethod isSameNode_mid62;
        private static readonly JMethod lookupNamespaceURI_mid63;
        private static readonly JMethod lookupPrefix_mid64;
        private static readonly JMethod replaceChild_mid65;
        private static readonly JMethod setPrefix_mid66;
        private static readonly JMethod setTextContent_mid67;
        private static readonly JMethod setUserData_mid68;
        /// <summary>
        /// Reads the pre element's width attribute as a Java int, using the handle resolved with
        /// descriptor "()I". Both Java int and C# int are 32-bit signed, so the value passes
        /// through unchanged.
        /// </summary>
        public int getWidth() {
            int _rtn;
            _rtn = getWidth_mid0.CallInt(this);
            return _rtn;
        }

        /// <summary>
        /// Writes the width through the "(I)V" handle. The C# int is passed as the single Java int
        /// argument, and nothing is returned.
        /// </summary>
        public void setWidth(int arg0) {
            setWidth_mid1.CallVoid(this, arg0);
            return;
        }

        /// <summary>
        /// CallObject returns a raw Java reference, which is wrapped in a new java.lang.String
        /// proxy. Each call builds a fresh wrapper, even when the Java side returns the same string
        /// twice.
        /// </summary>
        public java.lang.String getId() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getId_mid2.CallObject(this));
            return _rtn;
        }

        public java.lang.String getClassName() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getClassName_mid3.CallObject(this));
            return _rtn;
        }

        /// <summary>
        /// The string wrapper is passed as-is to the JNI call. Any conversion to a Java reference
        /// happens inside the Jni library, not here.
        /// </summary>
        public void setId(java.lang.String arg0) {
            setId_mid4.CallVoid(this, arg0);
            return;
        }

        public java.lang.String getTitle() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getTitle_mid5.CallObject(this));
            return _rtn;
        }

        public void setTitle(java.lang.String arg0) {
            setTitle_mid6.CallVoid(this, arg0);
            return;
        }

        public void setClassName(java.lang.String arg0) {
            setClassName_mid7.CallVoid(this, arg0);
            return;
        }

        public void setLang(java.lang.String arg0) {
            setLang_mid8.CallVoid(this, arg0);
            return;
        }

        public void setDir(java.lang.String arg0) {
            setDir_mid9.CallVoid(this, arg0);
            return;
        }

        public java.lang.String getDir() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getDir_mid10.CallObject(this));
            return _rtn;
        }

        public java.lang.String getLang() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getLang_mid11.CallObject(this));
            return _rtn;
        }

        /// <summary>
        /// Returns the named attribute's value as a new String proxy around whatever reference the
        /// Java getAttribute produces.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0) {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getAttribute_mid12.CallObject(this, arg0));
            return _rtn;
        }

        public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
            setAttribute_mid13.CallVoid(this, arg0, arg1);
            return;
        }

        public void removeAttribute(java.lang.String arg0) {
            removeAttribute_mid14.CallVoid(this, arg0);
            return;
        }

        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getAttributeNS_mid15.CallObject(this, arg0, arg1));
            return _rtn;
        }

        /// <summary>
        /// The Java Attr reference is wrapped in AttrJNIImpl, so the caller gets an Attr-typed
        /// proxy that forwards later calls the same way this class does.
        /// </summary>
        public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0) {
            org.w3c.dom.Attr _rtn;
            _rtn = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid16.CallObject(this, arg0));
            return _rtn;
        }

        /// <summary>
        /// Same as getAttributeNode, with a namespace URI and a local name as the two String
        /// arguments.
        /// </summary>
        public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
            org.w3c.dom.Attr _rtn;
            _rtn = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, arg0, arg1));
            return _rtn;
        }

        /// <summary>
        /// Returns the matching descendants wrapped in a NodeListJNIImpl. Reads of the list go
        /// through that proxy to the underlying Java NodeList.
        /// </summary>
        public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0) {
            org.w3c.dom.NodeList _rtn;
            _rtn = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, arg0));
            return _rtn;
        }

        public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
            org.w3c.dom.NodeList _rtn;
            _rtn = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, arg0, arg1));
            return _rtn;
        }

        /// <summary>
        /// Wraps the Java TypeInfo result in TypeInfoJNIImpl. The call is always forwarded; the C#
        /// side adds no check of its own.
        /// </summary>
        public org.w3c.dom.TypeInfo getSchemaTypeInfo() {
            org.w3c.dom.TypeInfo _rtn;
            _rtn = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this));
            return _rtn;
        }

        public java.lang.String getTagName() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getTagName_mid21.CallObject(this));
            return _rtn;
        }

        /// <summary>
        /// Boolean results come back through CallBoolean as a C# bool, with no wrapper object. The
        /// same holds for hasAttributeNS, isSupported, hasAttributes, hasChildNodes and the isX
        /// methods below.
        /// </summary>
        public bool hasAttribute(java.lang.String arg0) {
            bool _rtn;
            _rtn = hasAttribute_mid22.CallBoolean(this, arg0);
            return _rtn;
        }

        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            bool _rtn;
            _rtn = hasAttributeNS_mid23.CallBoolean(this, arg0, arg1);
            return _rtn;
        }

        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            removeAttributeNS_mid24.CallVoid(this, arg0, arg1);
            return;
        }

        /// <summary>
        /// Passes the Attr proxy as the argument and wraps the returned reference in a new
        /// AttrJNIImpl. That wrapper is a different C# object from the argument, even when the Java
        /// side hands back the same attribute.
        /// </summary>
        public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0) {
            org.w3c.dom.Attr _rtn;
            _rtn = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, arg0));
            return _rtn;
        }

        /// <summary>
        /// The three strings are passed straight through in namespace URI, qualified name, value
        /// order. Swapping them would set a differently named attribute.
        /// </summary>
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            setAttributeNS_mid26.CallVoid(this, arg0, arg1, arg2);
            return;
        }

        /// <summary>
        /// The Java setAttributeNode result is wrapped as an Attr proxy, exactly as the other
        /// Attr-returning methods do.
        /// </summary>
        public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0) {
            org.w3c.dom.Attr _rtn;
            _rtn = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid27.CallObject(this, arg0));
            return _rtn;
        }

        public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0) {
            org.w3c.dom.Attr _rtn;
            _rtn = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, arg0));
            return _rtn;
        }

        /// <summary>
        /// The bool argument is sent as the Java boolean slot described by
        /// "(Ljava/lang/String;Z)V". It tells the Java DOM whether the named attribute is to be
        /// treated as an ID.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1) {
            setIdAttribute_mid29.CallVoid(this, arg0, arg1);
            return;
        }

        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
            setIdAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
            return;
        }

        /// <summary>
        /// Same as setIdAttribute, but the attribute is given as an Attr proxy instead of by name.
        /// </summary>
        public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1) {
            setIdAttributeNode_mid31.CallVoid(this, arg0, arg1);
            return;
        }

        /// <summary>
        /// No arguments and no result. Any change the Java normalize makes to the child nodes is
        /// visible only through later calls on this or other proxies.
        /// </summary>
        public void normalize() {
            normalize_mid32.CallVoid(this);
            return;
        }

        public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
            bool _rtn;
            _rtn = isSupported_mid33.CallBoolean(this, arg0, arg1);
            return _rtn;
        }

        /// <summary>
        /// Wraps the attribute map in NamedNodeMapJNIImpl, which follows the same proxy pattern.
        /// </summary>
        public org.w3c.dom.NamedNodeMap getAttributes() {
            org.w3c.dom.NamedNodeMap _rtn;
            _rtn = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this));
            return _rtn;
        }

        /// <summary>
        /// The removed child is returned as a NodeJNIImpl. Whatever the child's real Java type, the
        /// C# result exposes only the Node members.
        /// </summary>
        public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0) {
            org.w3c.dom.Node _rtn;
            _rtn = new org.w3c.dom.NodeJNIImpl(removeChild_mid35.CallObject(this, arg0));
            return _rtn;
        }

        public java.lang.String getLocalName() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getLocalName_mid36.CallObject(this));
            return _rtn;
        }

        /// <summary>
        /// Appends through the Java DOM and wraps the returned node in a new NodeJNIImpl. Comparing
        /// that wrapper with the argument by C# reference will not show whether they are the same
        /// Java node; isSameNode does that.
        /// </summary>
        public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0) {
            org.w3c.dom.Node _rtn;
            _rtn = new org.w3c.dom.NodeJNIImpl(appendChild_mid37.CallObject(this, arg0));
            return _rtn;
        }

        public void setNodeValue(java.lang.String arg0) {
            setNodeValue_mid38.CallVoid(this, arg0);
            return;
        }

        /// <summary>
        /// The bool selects a deep or shallow clone, passed through descriptor
        /// "(Z)Lorg/w3c/dom/Node;". The copy comes back as a generic Node proxy, not as another
        /// HTMLPreElementJNIImpl.
        /// </summary>
        public org.w3c.dom.Node cloneNode(bool arg0) {
            org.w3c.dom.Node _rtn;
            _rtn = new org.w3c.dom.NodeJNIImpl(cloneNode_mid39.CallObject(this, arg0));
            return _rtn;
        }

        /// <summary>
        /// Returns the Java short unchanged. Under the DOM Level 3 definition it is a bit mask of
        /// position flags, so callers test individual bits rather than compare the whole value.
        /// </summary>
        public short compareDocumentPosition(org.w3c.dom.Node arg0) {
            short _rtn;
            _rtn = compareDocumentPosition_mid40.CallShort(this, arg0);
            return _rtn;
        }

        public java.lang.String getBaseURI() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getBaseURI_mid41.CallObject(this));
            return _rtn;
        }

        /// <summary>
        /// The children come back as a NodeListJNIImpl wrapping the Java NodeList reference.
        /// </summary>
        public org.w3c.dom.NodeList getChildNodes() {
            org.w3c.dom.NodeList _rtn;
            _rtn = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid42.CallObject(this));
            return _rtn;
        }

        /// <summary>
        /// The result is wrapped only as java.lang.Object, because the Java return type is Object.
        /// Reaching a more specific interface needs a further wrapper built around it.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
            java.lang.Object _rtn;
            _rtn = new java.lang.Object(getFeature_mid43.CallObject(this, arg0, arg1));
            return _rtn;
        }

        /// <summary>
        /// Wrapped as a generic Node proxy, as are getLastChild, getNextSibling, getParentNode and
        /// getPreviousSibling below.
        /// </summary>
        public org.w3c.dom.Node getFirstChild() {
            org.w3c.dom.Node _rtn;
            _rtn = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid44.CallObject(this));
            return _rtn;
        }

        public org.w3c.dom.Node getLastChild() {
            org.w3c.dom.Node _rtn;
            _rtn = new org.w3c.dom.NodeJNIImpl(getLastChild_mid45.CallObject(this));
            return _rtn;
        }

        public java.lang.String getNamespaceURI() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getNamespaceURI_mid46.CallObject(this));
            return _rtn;
        }

        public org.w3c.dom.Node getNextSibling() {
            org.w3c.dom.Node _rtn;
            _rtn = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid47.CallObject(this));
            return _rtn;
        }

        public java.lang.String getNodeName() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getNodeName_mid48.CallObject(this));
            return _rtn;
        }

        /// <summary>
        /// Returns the DOM node type code as a raw short, read via the "()S" descriptor with no
        /// conversion.
        /// </summary>
        public short getNodeType() {
            short _rtn;
            _rtn = getNodeType_mid49.CallShort(this);
            return _rtn;
        }

        public java.lang.String getNodeValue() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getNodeValue_mid50.CallObject(this));
            return _rtn;
        }

        /// <summary>
        /// The owning document is wrapped in DocumentJNIImpl, so calls made on it reach the same
        /// Java document object.
        /// </summary>
        public org.w3c.dom.Document getOwnerDocument() {
            org.w3c.dom.Document _rtn;
            _rtn = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this));
            return _rtn;
        }

        /// <summary>
        /// Each call creates a new NodeJNIImpl around the Java parent reference. Repeated calls
        /// return distinct C# objects that refer to the same Java node.
        /// </summary>
        public org.w3c.dom.Node getParentNode() {
            org.w3c.dom.Node _rtn;
            _rtn = new org.w3c.dom.NodeJNIImpl(getParentNode_mid52.CallObject(this));
            return _rtn;
        }

        public java.lang.String getPrefix() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getPrefix_mid53.CallObject(this));
            return _rtn;
        }

        public org.w3c.dom.Node getPreviousSibling() {
            org.w3c.dom.Node _rtn;
            _rtn = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid54.CallObject(this));
            return _rtn;
        }

        /// <summary>
        /// Returns the Java text content wrapped in a new String proxy, like the other String
        /// getters.
        /// </summary>
        public java.lang.String getTextContent() {
            java.lang.String _rtn;
            _rtn = new java.lang.String(getTextContent_mid55.CallObject(this));
            return _rtn;
        }

        /// <summary>
        /// User data is returned only as java.lang.Object, whatever type was stored under the key.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0) {
            java.lang.Object _rtn;
            _rtn = new java.lang.Object(getUserData_mid56.CallObject(this, arg0));
            return _rtn;
        }

        public bool hasAttributes() {
            bool _rtn;
            _rtn = hasAttributes_mid57.CallBoolean(this);
            return _rtn;
        }

        public bool hasChildNodes() {
            bool _rtn;
            _rtn = hasChildNodes_mid58.CallBoolean(this);
            return _rtn;
        }

        /// <summary>
        /// The arguments go in new-node, reference-node order, matching the
        /// "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)" descriptor. The inserted node comes back as a
        /// new NodeJNIImpl.
        /// </summary>
        public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
            org.w3c.dom.Node _rtn;
            _rtn = new org.w3c.dom.NodeJNIImpl(insertBefore_mid59.CallObject(this, arg0, arg1));
            return _rtn;
        }

        public bool isDefaultNamespace(java.lang.String arg0) {
            bool _rtn;
            _rtn = isDefaultNamespace_mid60.CallBoolean(this, arg0);
            return _rtn;
        }

        /// <summary>
        /// Structural comparison is done entirely by the Java isEqualNode. This proxy adds no C#
        /// equality logic of its own.
        /// </summary>
        public bool isEqualNode(org.w3c.dom.Node arg0) {
            bool _rtn;
            _rtn = isEqualNode_mid61.CallBoolean(this, arg0);
            return _rtn;
        }

        /// <summary>
        /// Java-side identity test. Because every getter here returns a new wrapper, C# reference
        /// equality cannot tell whether two proxies refer to one Java node, so this is the method
        /// to use for that.
        /// </summary>
        public bool isSameNode(org.w3c.dom.Node arg0) {
            bool _rtn;
            _rtn = isSameNode_mid62.CallBoolean(this, arg0);
            return _rtn;
        }

        /// <summary>
        /// Sends the prefix argument to the Java method and wraps the namespace URI it returns as a
        /// String proxy.
        /// </summary>
        public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
            java.lang.String _rtn;
            _rtn = new java.lang.String(lookupNamespaceURI_mid63.CallObject(this, arg0));
            return _rtn;
        }

        public java.lang.String lookupPrefix(java.lang.String arg0) {
            java.lang.String _rtn;
            _rtn = new java.lang.String(lookupPrefix_mid64.CallObject(this, arg0));
            return _rtn;
        }

        /// <summary>
        /// The first argument is the new node and the second is the node being replaced, in that
        /// order. The replaced node is returned as a new Node proxy.
        /// </summary>
        public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
            org.w3c.dom.Node _rtn;
            _rtn = new org.w3c.dom.NodeJNIImpl(replaceChild_mid65.CallObject(this, arg0, arg1));
            return _rtn;
        }

        public void setPrefix(java.lang.String arg0) {
            setPrefix_mid66.CallVoid(this, arg0);
            return;
        }

        /// <summary>
        /// Sends the string to the Java setTextContent, with no transformation on the C# side.
        /// </summary>
        public void setTextContent(java.lang.String arg0) {
            setTextContent_mid67.CallVoid(this, arg0);
            return;
        }

        /// <summary>
        /// The key, the data object and the handler proxy are passed through in descriptor order.
        /// The previous value the Java method returns under that key is wrapped only as
        /// java.lang.Object.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2) {
            java.lang.Object _rtn;
            _rtn = new java.lang.Object(setUserData_mid68.CallObject(this, arg0, arg1, arg2));
            return _rtn;
        }
    }
}
