/*
 * Wraps a Java object that implements the HTMLUListElement interface so C# code can call it
 * through JNI. A static constructor resolves the Java interface once, then looks up a handle for
 * each wrapped method by name and JNI type descriptor. Each handle is kept in a static readonly
 * field shared by all instances. Each public method calls its handle on the wrapped object,
 * passing its arguments in an object array in descriptor order, and then converts the result.
 * Primitive results come back through typed calls such as CallBoolean and CallShort. Object
 * results are wrapped in a new C# proxy: a string, node, attribute, list, document or base object
 * wrapper.
 */
namespace org.w3c.dom.html {
    /// <summary>
    /// One sealed wrapper stands for the Java interface and its DOM super-interfaces, so callers
    /// typed as any of them can use it. Every method handle is looked up on the single class handle
    /// below.
    /// </summary>
    public sealed class HTMLUListElementJNIImpl : java.lang.Object, HTMLUListElement, HTMLElement, Element, Node {
        /// <summary>
        /// Handle to the Java interface, resolved once in the static constructor. Every method
        /// handle is looked up on it, and the JClass property exposes it.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// One handle per wrapped Java method. The numeric suffix counts up from 0 to 70 in the
        /// order the static constructor assigns them, and each public method below uses exactly one
        /// handle.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getType_mid0;
        private static readonly Caffeine.Jni.JMethod setType_mid1;
        private static readonly Caffeine.Jni.JMethod getCompact_mid2;
        private static readonly Caffeine.Jni.JMethod setCompact_mid3;
        /// <summary>
        /// Handles 4 to 13 cover the generic HTML element properties (id, class name, title, lang,
        /// dir), as opposed to the list-specific type and compact handles above.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getId_mid4;
        private static readonly Caffeine.Jni.JMethod getClassName_mid5;
        private static readonly Caffeine.Jni.JMethod setId_mid6;
        private static readonly Caffeine.Jni.JMethod getTitle_mid7;
        private static readonly Caffeine.Jni.JMethod setTitle_mid8;
        private static readonly Caffeine.Jni.JMethod setClassName_mid9;
        private static readonly Caffeine.Jni.JMethod setLang_mid10;
        private static readonly Caffeine.Jni.JMethod setDir_mid11;
        private static readonly Caffeine.Jni.JMethod getDir_mid12;
        private static readonly Caffeine.Jni.JMethod getLang_mid13;
        /// <summary>
        /// Handles 14 to 33 cover the DOM Element methods: attribute access by name, namespace and
        /// node, tag-name queries, and marking ID attributes.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getAttribute_mid14;
        private static readonly Caffeine.Jni.JMethod setAttribute_mid15;
        private static readonly Caffeine.Jni.JMethod removeAttribute_mid16;
        private static readonly Caffeine.Jni.JMethod getAttributeNS_mid17;
        private static readonly Caffeine.Jni.JMethod getAttributeNode_mid18;
        private static readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid19;
        private static readonly Caffeine.Jni.JMethod getElementsByTagName_mid20;
        private static readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid21;
        private static readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid22;
        private static readonly Caffeine.Jni.JMethod getTagName_mid23;
        private static readonly Caffeine.Jni.JMethod hasAttribute_mid24;
        private static readonly Caffeine.Jni.JMethod hasAttributeNS_mid25;
        private static readonly Caffeine.Jni.JMethod removeAttributeNS_mid26;
        private static readonly Caffeine.Jni.JMethod removeAttributeNode_mid27;
        private static readonly Caffeine.Jni.JMethod setAttributeNS_mid28;
        private static readonly Caffeine.Jni.JMethod setAttributeNode_mid29;
        private static readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid30;
        private static readonly Caffeine.Jni.JMethod setIdAttribute_mid31;
        private static readonly Caffeine.Jni.JMethod setIdAttributeNS_mid32;
        private static readonly Caffeine.Jni.JMethod setIdAttributeNode_mid33;
        /// <summary>
        /// Handles 34 to 70 cover the DOM Node methods: tree navigation and mutation, namespaces,
        /// text content and user data.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod normalize_mid34;
        private static readonly Caffeine.Jni.JMethod isSupported_mid35;
        private static readonly Caffeine.Jni.JMethod getAttributes_mid36;
        private static readonly Caffeine.Jni.JMethod removeChild_mid37;
        private static readonly Caffeine.Jni.JMethod getLocalName_mid38;
        private static readonly Caffeine.Jni.JMethod appendChild_mid39;
        private static readonly Caffeine.Jni.JMethod setNodeValue_mid40;
        private static readonly Caffeine.Jni.JMethod cloneNode_mid41;
        private static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid42;
        private static readonly Caffeine.Jni.JMethod getBaseURI_mid43;
        private static readonly Caffeine.Jni.JMethod getChildNodes_mid44;
        private static readonly Caffeine.Jni.JMethod getFeature_mid45;
        private static readonly Caffeine.Jni.JMethod getFirstChild_mid46;
        private static readonly Caffeine.Jni.JMethod getLastChild_mid47;
        private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid48;
        private static readonly Caffeine.Jni.JMethod getNextSibling_mid49;
        private static readonly Caffeine.Jni.JMethod getNodeName_mid50;
        private static readonly Caffeine.Jni.JMethod getNodeType_mid51;
        private static readonly Caffeine.Jni.JMethod getNodeValue_mid52;
        private static readonly Caffeine.Jni.JMethod getOwnerDocument_mid53;
        private static readonly Caffeine.Jni.JMethod getParentNode_mid54;
        private static readonly Caffeine.Jni.JMethod getPrefix_mid55;
        private static readonly Caffeine.Jni.JMethod getPreviousSibling_mid56;
        private static readonly Caffeine.Jni.JMethod getTextContent_mid57;
        private static readonly Caffeine.Jni.JMethod getUserData_mid58;
        private static readonly Caffeine.Jni.JMethod hasAttributes_mid59;
        private static readonly Caffeine.Jni.JMethod hasChildNodes_mid60;
        private static readonly Caffeine.Jni.JMethod insertBefore_mid61;
        private static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid62;
        private static readonly Caffeine.Jni.JMethod isEqualNode_mid63;
        private static readonly Caffeine.Jni.JMethod isSameNode_mid64;
        private static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid65;
        private static readonly Caffeine.Jni.JMethod lookupPrefix_mid66;
        private static readonly Caffeine.Jni.JMethod replaceChild_mid67;
        private static readonly Caffeine.Jni.JMethod setPrefix_mid68;
        private static readonly Caffeine.Jni.JMethod setTextContent_mid69;
        private static readonly Caffeine.Jni.JMethod setUserData_mid70;

        /// <summary>
        /// Runs once, before the first instance is created or any static member is used, so the
        /// class handle and all method handles are ready before any call. If the class lookup or
        /// any method lookup throws, .NET reports it as a TypeInitializationException, and the type
        /// stays unusable for the rest of the application domain.
        /// </summary>
        static HTMLUListElementJNIImpl() {
            // The Java name is given in the JNI slash form of the fully qualified name, with
            // slashes in place of dots.
            clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLUListElement");
            // The second argument is the JNI type descriptor: parameter types in parentheses, then
            // the return type. Here there are no parameters and the return type is
            // java.lang.String. It must match the Java signature exactly, since JNI identifies a
            // method by its name and descriptor together.
            getType_mid0 = clazz.GetMethod("getType", "()Ljava/lang/String;");
            setType_mid1 = clazz.GetMethod("setType", "(Ljava/lang/String;)V");
            // Z is the JNI code for boolean, so getCompact returns a Java boolean. setCompact
            // takes one and returns V, which is void.
            getCompact_mid2 = clazz.GetMethod("getCompact", "()Z");
            setCompact_mid3 = clazz.GetMethod("setCompact", "(Z)V");
            getId_mid4 = clazz.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid5 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid6 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid7 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid8 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid9 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid10 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid11 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid12 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid13 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
            // Parameter types are written back to back with no separators. This descriptor means
            // one String in and one String out.
            getAttribute_mid14 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid15 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid16 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid17 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            // An L...; entry names an object type. This one returns an org.w3c.dom.Attr, which the
            // C# method wraps in an attribute proxy.
            getAttributeNode_mid18 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid19 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid20 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid21 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid22 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid23 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            hasAttribute_mid24 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid25 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid26 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid27 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Three String parameters in a row, so the calling method must pass exactly three
            // array elements in this order.
            setAttributeNS_mid28 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid29 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid30 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Mixed parameters, a String then a boolean, matching the two-element array that
            // setIdAttribute passes.
            setIdAttribute_mid31 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid32 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid33 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid34 = clazz.GetMethod("normalize", "()V");
            isSupported_mid35 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid36 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid37 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid38 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid39 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid40 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            cloneNode_mid41 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // S is the JNI code for short. This handle and getNodeType are the only two called
            // through CallShort.
            compareDocumentPosition_mid42 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid43 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid44 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            getFeature_mid45 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid46 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid47 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid48 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid49 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid50 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid51 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid52 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid53 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid54 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid55 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid56 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid57 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid58 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid59 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid60 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid61 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid62 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid63 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid64 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid65 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid66 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid67 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid68 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid69 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // The longest descriptor: String, Object and UserDataHandler in, Object out.
            setUserData_mid70 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Wraps an existing Java object reference by handing it to the base constructor. Every
        /// call made through this wrapper invokes this interface's method handles on that
        /// reference, so it needs to be an instance of the Java interface.
        /// </summary>
        public HTMLUListElementJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }

        /// <summary>
        /// Exposes the class handle resolved in the static constructor. The new modifier makes the
        /// name refer to this handle when accessed through this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// Calls the Java getter with an empty argument array, matching the () in its descriptor.
        /// The returned reference is wrapped in a new C# string proxy, so each call yields a fresh
        /// wrapper object.
        /// </summary>
        public java.lang.String getType() {
            java.lang.String _temp = new java.lang.String(getType_mid0.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        /// <summary>
        /// Passes the caller's string proxy as the only element of the argument array. The Java
        /// setter returns void, so nothing comes back.
        /// </summary>
        public void setType(java.lang.String arg0) {
            setType_mid1.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0});
        }

        /// <summary>
        /// Uses CallBoolean because the descriptor returns Z. The result arrives as a C# bool, with
        /// no wrapper object created.
        /// </summary>
        public bool getCompact() {
            bool _temp = getCompact_mid2.CallBoolean((Caffeine.Jni.JObject)this, new object[]{});
            return _temp;
        }

        /// <summary>
        /// The C# bool is boxed into the object array, in the slot that matches the Z parameter of
        /// the descriptor.
        /// </summary>
        public void setCompact(bool arg0) {
            setCompact_mid3.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0});
        }

        /// <summary>
        /// Follows the same pattern as getType: no arguments, and the String result gets a new
        /// proxy on every call.
        /// </summary>
        public java.lang.String getId() {
            java.lang.String _temp = new java.lang.String(getId_mid4.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public java.lang.String getClassName() {
            java.lang.String _temp = new java.lang.String(getClassName_mid5.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public void setId(java.lang.String arg0) {
            setId_mid6.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0});
        }

        public java.lang.String getTitle() {
            java.lang.String _temp = new java.lang.String(getTitle_mid7.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public void setTitle(java.lang.String arg0) {
            setTitle_mid8.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0});
        }

        public void setClassName(java.lang.String arg0) {
            setClassName_mid9.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0});
        }

        public void setLang(java.lang.String arg0) {
            setLang_mid10.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0});
        }

        public void setDir(java.lang.String arg0) {
            setDir_mid11.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0});
        }

        public java.lang.String getDir() {
            java.lang.String _temp = new java.lang.String(getDir_mid12.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public java.lang.String getLang() {
            java.lang.String _temp = new java.lang.String(getLang_mid13.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        /// <summary>
        /// The one array element is the attribute name, placed where the descriptor's single String
        /// parameter sits.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0) {
            java.lang.String _temp = new java.lang.String(getAttribute_mid14.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0}));
            return _temp;
        }

        /// <summary>
        /// Array order is name then value, matching the two String parameters. Swapping them would
        /// make Java treat the value as the attribute name.
        /// </summary>
        public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
            setAttribute_mid15.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0,arg1});
        }

        public void removeAttribute(java.lang.String arg0) {
            removeAttribute_mid16.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0});
        }

        /// <summary>
        /// Array order is namespace URI then local name, as DOM defines getAttributeNS.
        /// </summary>
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            java.lang.String _temp = new java.lang.String(getAttributeNS_mid17.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0,arg1}));
            return _temp;
        }

        /// <summary>
        /// An object result of interface type is wrapped in the matching JNI proxy class, here the
        /// attribute wrapper, so callers receive a C# Attr.
        /// </summary>
        public Attr getAttributeNode(java.lang.String arg0) {
            Attr _temp = new AttrJNIImpl(getAttributeNode_mid18.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0}));
            return _temp;
        }

        public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
            Attr _temp = new AttrJNIImpl(getAttributeNodeNS_mid19.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0,arg1}));
            return _temp;
        }

        /// <summary>
        /// The returned Java NodeList reference is wrapped in a list proxy built from it.
        /// </summary>
        public NodeList getElementsByTagName(java.lang.String arg0) {
            NodeList _temp = new NodeListJNIImpl(getElementsByTagName_mid20.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0}));
            return _temp;
        }

        public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
            NodeList _temp = new NodeListJNIImpl(getElementsByTagNameNS_mid21.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0,arg1}));
            return _temp;
        }

        /// <summary>
        /// The schema type information is returned through its own proxy class, built from the Java
        /// reference.
        /// </summary>
        public TypeInfo getSchemaTypeInfo() {
            TypeInfo _temp = new TypeInfoJNIImpl(getSchemaTypeInfo_mid22.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public java.lang.String getTagName() {
            java.lang.String _temp = new java.lang.String(getTagName_mid23.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        /// <summary>
        /// The boolean answer comes straight from Java through CallBoolean, with no proxy created.
        /// </summary>
        public bool hasAttribute(java.lang.String arg0) {
            bool _temp = hasAttribute_mid24.CallBoolean((Caffeine.Jni.JObject)this, new object[]{arg0});
            return _temp;
        }

        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            bool _temp = hasAttributeNS_mid25.CallBoolean((Caffeine.Jni.JObject)this, new object[]{arg0,arg1});
            return _temp;
        }

        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            removeAttributeNS_mid26.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0,arg1});
        }

        /// <summary>
        /// The attribute proxy passed in goes into the argument array as is. The returned reference
        /// gets a new attribute wrapper, which is a different C# object from arg0 even when Java
        /// returns the same node.
        /// </summary>
        public Attr removeAttributeNode(Attr arg0) {
            Attr _temp = new AttrJNIImpl(removeAttributeNode_mid27.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0}));
            return _temp;
        }

        /// <summary>
        /// Array order is namespace URI, qualified name, then value, as DOM defines setAttributeNS.
        /// </summary>
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            setAttributeNS_mid28.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0,arg1,arg2});
        }

        /// <summary>
        /// As with removeAttributeNode, the result is always a newly created attribute wrapper
        /// around whatever reference Java returns.
        /// </summary>
        public Attr setAttributeNode(Attr arg0) {
            Attr _temp = new AttrJNIImpl(setAttributeNode_mid29.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0}));
            return _temp;
        }

        public Attr setAttributeNodeNS(Attr arg0) {
            Attr _temp = new AttrJNIImpl(setAttributeNodeNS_mid30.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0}));
            return _temp;
        }

        /// <summary>
        /// Two elements, the attribute name and a bool flag, matching the (String, Z) descriptor.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1) {
            setIdAttribute_mid31.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0,arg1});
        }

        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
            setIdAttributeNS_mid32.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0,arg1,arg2});
        }

        public void setIdAttributeNode(Attr arg0, bool arg1) {
            setIdAttributeNode_mid33.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0,arg1});
        }

        /// <summary>
        /// No arguments and no result, so the empty array matches the ()V descriptor.
        /// </summary>
        public void normalize() {
            normalize_mid34.CallVoid((Caffeine.Jni.JObject)this, new object[]{});
        }

        /// <summary>
        /// Array order is feature name then version, matching the two String parameters.
        /// </summary>
        public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
            bool _temp = isSupported_mid35.CallBoolean((Caffeine.Jni.JObject)this, new object[]{arg0,arg1});
            return _temp;
        }

        public NamedNodeMap getAttributes() {
            NamedNodeMap _temp = new NamedNodeMapJNIImpl(getAttributes_mid36.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        /// <summary>
        /// The returned child is wrapped in the generic node proxy, whatever its concrete Java
        /// type.
        /// </summary>
        public Node removeChild(Node arg0) {
            Node _temp = new NodeJNIImpl(removeChild_mid37.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0}));
            return _temp;
        }

        public java.lang.String getLocalName() {
            java.lang.String _temp = new java.lang.String(getLocalName_mid38.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        /// <summary>
        /// appendChild's result is wrapped the same way, in a new generic node proxy.
        /// </summary>
        public Node appendChild(Node arg0) {
            Node _temp = new NodeJNIImpl(appendChild_mid39.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0}));
            return _temp;
        }

        public void setNodeValue(java.lang.String arg0) {
            setNodeValue_mid40.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0});
        }

        /// <summary>
        /// The bool selects a deep or shallow clone on the Java side. The copy comes back wrapped
        /// in a generic node proxy.
        /// </summary>
        public Node cloneNode(bool arg0) {
            Node _temp = new NodeJNIImpl(cloneNode_mid41.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0}));
            return _temp;
        }

        /// <summary>
        /// Returns the raw short bit mask from Java through CallShort. DOM defines its bits as
        /// document position flags, and they can be combined.
        /// </summary>
        public short compareDocumentPosition(Node arg0) {
            short _temp = compareDocumentPosition_mid42.CallShort((Caffeine.Jni.JObject)this, new object[]{arg0});
            return _temp;
        }

        public java.lang.String getBaseURI() {
            java.lang.String _temp = new java.lang.String(getBaseURI_mid43.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        /// <summary>
        /// The children are returned as a list proxy around the Java NodeList, as in
        /// getElementsByTagName.
        /// </summary>
        public NodeList getChildNodes() {
            NodeList _temp = new NodeListJNIImpl(getChildNodes_mid44.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        /// <summary>
        /// The result type is plain Object, so it is wrapped in a base java.lang.Object proxy
        /// rather than a more specific wrapper.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
            java.lang.Object _temp = new java.lang.Object(getFeature_mid45.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0,arg1}));
            return _temp;
        }

        public Node getFirstChild() {
            Node _temp = new NodeJNIImpl(getFirstChild_mid46.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public Node getLastChild() {
            Node _temp = new NodeJNIImpl(getLastChild_mid47.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public java.lang.String getNamespaceURI() {
            java.lang.String _temp = new java.lang.String(getNamespaceURI_mid48.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public Node getNextSibling() {
            Node _temp = new NodeJNIImpl(getNextSibling_mid49.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public java.lang.String getNodeName() {
            java.lang.String _temp = new java.lang.String(getNodeName_mid50.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        /// <summary>
        /// Returns the DOM node type code as a short through CallShort, with no wrapper.
        /// </summary>
        public short getNodeType() {
            short _temp = getNodeType_mid51.CallShort((Caffeine.Jni.JObject)this, new object[]{});
            return _temp;
        }

        public java.lang.String getNodeValue() {
            java.lang.String _temp = new java.lang.String(getNodeValue_mid52.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        /// <summary>
        /// The owning document is wrapped in the document proxy class.
        /// </summary>
        public Document getOwnerDocument() {
            Document _temp = new DocumentJNIImpl(getOwnerDocument_mid53.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public Node getParentNode() {
            Node _temp = new NodeJNIImpl(getParentNode_mid54.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public java.lang.String getPrefix() {
            java.lang.String _temp = new java.lang.String(getPrefix_mid55.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public Node getPreviousSibling() {
            Node _temp = new NodeJNIImpl(getPreviousSibling_mid56.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        public java.lang.String getTextContent() {
            java.lang.String _temp = new java.lang.String(getTextContent_mid57.CallObject((Caffeine.Jni.JObject)this, new object[]{}));
            return _temp;
        }

        /// <summary>
        /// Stored user data is typed Object in Java, so it comes back in a base object proxy.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0) {
            java.lang.Object _temp = new java.lang.Object(getUserData_mid58.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0}));
            return _temp;
        }

        public bool hasAttributes() {
            bool _temp = hasAttributes_mid59.CallBoolean((Caffeine.Jni.JObject)this, new object[]{});
            return _temp;
        }

        public bool hasChildNodes() {
            bool _temp = hasChildNodes_mid60.CallBoolean((Caffeine.Jni.JObject)this, new object[]{});
            return _temp;
        }

        /// <summary>
        /// Array order is the new child first, then the reference child, matching DOM
        /// insertBefore(newChild, refChild).
        /// </summary>
        public Node insertBefore(Node arg0, Node arg1) {
            Node _temp = new NodeJNIImpl(insertBefore_mid61.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0,arg1}));
            return _temp;
        }

        public bool isDefaultNamespace(java.lang.String arg0) {
            bool _temp = isDefaultNamespace_mid62.CallBoolean((Caffeine.Jni.JObject)this, new object[]{arg0});
            return _temp;
        }

        public bool isEqualNode(Node arg0) {
            bool _temp = isEqualNode_mid63.CallBoolean((Caffeine.Jni.JObject)this, new object[]{arg0});
            return _temp;
        }

        /// <summary>
        /// Identity is decided on the Java side. Each getter here creates a new wrapper, so two C#
        /// wrappers of one Java node should be compared with this method, not by C# reference.
        /// </summary>
        public bool isSameNode(Node arg0) {
            bool _temp = isSameNode_mid64.CallBoolean((Caffeine.Jni.JObject)this, new object[]{arg0});
            return _temp;
        }

        public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
            java.lang.String _temp = new java.lang.String(lookupNamespaceURI_mid65.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0}));
            return _temp;
        }

        public java.lang.String lookupPrefix(java.lang.String arg0) {
            java.lang.String _temp = new java.lang.String(lookupPrefix_mid66.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0}));
            return _temp;
        }

        /// <summary>
        /// Array order is the new child first, then the child being replaced. DOM returns the
        /// replaced node, which is wrapped here in a generic node proxy.
        /// </summary>
        public Node replaceChild(Node arg0, Node arg1) {
            Node _temp = new NodeJNIImpl(replaceChild_mid67.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0,arg1}));
            return _temp;
        }

        public void setPrefix(java.lang.String arg0) {
            setPrefix_mid68.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0});
        }

        /// <summary>
        /// The one array element is the new text. Like every setter here, it returns nothing.
        /// </summary>
        public void setTextContent(java.lang.String arg0) {
            setTextContent_mid69.CallVoid((Caffeine.Jni.JObject)this, new object[]{arg0});
        }

        /// <summary>
        /// Three elements, key, data and handler, matching the descriptor. DOM returns the value
        /// previously stored under the key, and it is wrapped here as a base object proxy.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
            java.lang.Object _temp = new java.lang.Object(setUserData_mid70.CallObject((Caffeine.Jni.JObject)this, new object[]{arg0,arg1,arg2}));
            return _temp;
        }

    }

}
