/*
 * Wraps a Java HTML menu element reached through JNI so C# code can use it through the
 * HTMLMenuElement interface. A static constructor resolves the Java interface once and caches one
 * method handle per operation, each found by its Java name and JNI type descriptor. Each instance
 * then forwards every call through those handles, with itself as the target object. Primitive
 * results (boolean, short) come back directly, while object results are rewrapped in a fresh C#
 * wrapper such as java.lang.String, AttrJNIImpl or NodeJNIImpl. The handles are shared by all
 * instances and are set before any instance method can run, because a C# static constructor
 * completes before the type is first used.
 */
namespace org.w3c.dom.html {
    using System;
    using Caffeine.Jni;

    /// <summary>
    /// Declares no instance fields: apart from the Java reference handed to the base constructor,
    /// all it relies on is the static handle table below, so creating many wrappers costs no
    /// further lookups.
    /// </summary>
    public sealed class HTMLMenuElementJNIImpl : java.lang.Object, HTMLMenuElement {
        /// <summary>
        /// The resolved Java interface. Every handle below is looked up on it, and the JClass
        /// property hands the same value out to callers.
        /// </summary>
        new readonly private static Caffeine.Jni.JClass clazz;
        /// <summary>
        /// The numeric suffix on each handle name keeps the field names distinct and follows the
        /// order of the lookups in the static constructor; it plays no other part in the calls.
        /// </summary>
        new readonly private static Caffeine.Jni.JMethod getCompact_mid0;
        new readonly private static Caffeine.Jni.JMethod setCompact_mid1;
        /// <summary>
        /// These string handles cover id, class name, title, lang and dir, the members
        /// HTMLMenuElement inherits from the DOM HTMLElement interface rather than menu-specific
        /// ones.
        /// </summary>
        new readonly private static Caffeine.Jni.JMethod getId_mid2;
        new readonly private static Caffeine.Jni.JMethod getClassName_mid3;
        new readonly private static Caffeine.Jni.JMethod setId_mid4;
        new readonly private static Caffeine.Jni.JMethod getTitle_mid5;
        new readonly private static Caffeine.Jni.JMethod setTitle_mid6;
        new readonly private static Caffeine.Jni.JMethod setClassName_mid7;
        new readonly private static Caffeine.Jni.JMethod setLang_mid8;
        new readonly private static Caffeine.Jni.JMethod setDir_mid9;
        new readonly private static Caffeine.Jni.JMethod getDir_mid10;
        new readonly private static Caffeine.Jni.JMethod getLang_mid11;
        /// <summary>
        /// From here on the handles cover members inherited from the DOM Element and Node
        /// interfaces: attributes, children, siblings, namespaces and user data.
        /// </summary>
        new readonly private static Caffeine.Jni.JMethod getAttribute_mid12;
        new readonly private static Caffeine.Jni.JMethod setAttribute_mid13;
        new readonly private static Caffeine.Jni.JMethod removeAttribute_mid14;
        new readonly private static Caffeine.Jni.JMethod getAttributeNS_mid15;
        new readonly private static Caffeine.Jni.JMethod getAttributeNode_mid16;
        new readonly private static Caffeine.Jni.JMethod getAttributeNodeNS_mid17;
        new readonly private static Caffeine.Jni.JMethod getElementsByTagName_mid18;
        new readonly private static Caffeine.Jni.JMethod getElementsByTagNameNS_mid19;
        new readonly private static Caffeine.Jni.JMethod getSchemaTypeInfo_mid20;
        new readonly private static Caffeine.Jni.JMethod getTagName_mid21;
        new readonly private static Caffeine.Jni.JMethod hasAttribute_mid22;
        new readonly private static Caffeine.Jni.JMethod hasAttributeNS_mid23;
        new readonly private static Caffeine.Jni.JMethod removeAttributeNS_mid24;
        new readonly private static Caffeine.Jni.JMethod removeAttributeNode_mid25;
        new readonly private static Caffeine.Jni.JMethod setAttributeNS_mid26;
        new readonly private static Caffeine.Jni.JMethod setAttributeNode_mid27;
        new readonly private static Caffeine.Jni.JMethod setAttributeNodeNS_mid28;
        new readonly private static Caffeine.Jni.JMethod setIdAttribute_mid29;
        new readonly private static Caffeine.Jni.JMethod setIdAttributeNS_mid30;
        new readonly private static Caffeine.Jni.JMethod setIdAttributeNode_mid31;
        new readonly private static Caffeine.Jni.JMethod normalize_mid32;
        new readonly private static Caffeine.Jni.JMethod isSupported_mid33;
        new readonly private static Caffeine.Jni.JMethod getAttributes_mid34;
        new readonly private static Caffeine.Jni.JMethod removeChild_mid35;
        new readonly private static Caffeine.Jni.JMethod getLocalName_mid36;
        new readonly private static Caffeine.Jni.JMethod appendChild_mid37;
        new readonly private static Caffeine.Jni.JMethod setNodeValue_mid38;
        new readonly private static Caffeine.Jni.JMethod cloneNode_mid39;
        new readonly private static Caffeine.Jni.JMethod compareDocumentPosition_mid40;
        new readonly private static Caffeine.Jni.JMethod getBaseURI_mid41;
        new readonly private static Caffeine.Jni.JMethod getChildNodes_mid42;
        new readonly private static Caffeine.Jni.JMethod getFeature_mid43;
        new readonly private static Caffeine.Jni.JMethod getFirstChild_mid44;
        new readonly private static Caffeine.Jni.JMethod getLastChild_mid45;
        new readonly private static Caffeine.Jni.JMethod getNamespaceURI_mid46;
        new readonly private static Caffeine.Jni.JMethod getNextSibling_mid47;
        new readonly private static Caffeine.Jni.JMethod getNodeName_mid48;
        new readonly private static Caffeine.Jni.JMethod getNodeType_mid49;
        new readonly private static Caffeine.Jni.JMethod getNodeValue_mid50;
        new readonly private static Caffeine.Jni.JMethod getOwnerDocument_mid51;
        new readonly private static Caffeine.Jni.JMethod getParentNode_mid52;
        new readonly private static Caffeine.Jni.JMethod getPrefix_mid53;
        new readonly private static Caffeine.Jni.JMethod getPreviousSibling_mid54;
        new readonly private static Caffeine.Jni.JMethod getTextContent_mid55;
        new readonly private static Caffeine.Jni.JMethod getUserData_mid56;
        new readonly private static Caffeine.Jni.JMethod hasAttributes_mid57;
        new readonly private static Caffeine.Jni.JMethod hasChildNodes_mid58;
        new readonly private static Caffeine.Jni.JMethod insertBefore_mid59;
        new readonly private static Caffeine.Jni.JMethod isDefaultNamespace_mid60;
        new readonly private static Caffeine.Jni.JMethod isEqualNode_mid61;
        new readonly private static Caffeine.Jni.JMethod isSameNode_mid62;
        new readonly private static Caffeine.Jni.JMethod lookupNamespaceURI_mid63;
        new readonly private static Caffeine.Jni.JMethod lookupPrefix_mid64;
        new readonly private static Caffeine.Jni.JMethod replaceChild_mid65;
        new readonly private static Caffeine.Jni.JMethod setPrefix_mid66;
        new readonly private static Caffeine.Jni.JMethod setTextContent_mid67;
        new readonly private static Caffeine.Jni.JMethod setUserData_mid68;
    
        /// <summary>
        /// Runs once, before first use of the type. Each lookup pairs a Java method name with a JNI
        /// descriptor whose parenthesised part lists the parameter types and whose tail is the
        /// return type: Z is boolean, S short, V void, and L...; an object class. A descriptor must
        /// match the Java declaration exactly, or the lookup will not find the method.
        /// </summary>
        static HTMLMenuElementJNIImpl() {
            // The name uses slashes rather than dots, the JNI form of a fully qualified class
            // name: org.w3c.dom.html.HTMLMenuElement becomes org/w3c/dom/html/HTMLMenuElement.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLMenuElement");
            // "()Z" means no arguments and a boolean result, which is why getCompact reads it with
            // CallBoolean. The Call variant in each wrapper method must agree with its
            // descriptor's return letter.
            getCompact_mid0 = clazz.GetMethod("getCompact", "()Z");
            setCompact_mid1 = clazz.GetMethod("setCompact", "(Z)V");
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
            // Reads as one String parameter and a String result, so getAttribute passes a single
            // argument and wraps the returned object as a java.lang.String.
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
            setAttributeNS_mid26 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid27 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid28 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Worked reading: "(Ljava/lang/String;Z)V" takes a String, then a boolean, and returns
            // nothing. So setIdAttribute passes arg0 and then arg1, in that order, to CallVoid.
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
            cloneNode_mid39 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // The return letter S is a Java short. It is matched by CallShort in
            // compareDocumentPosition, and again for getNodeType.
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
            // The widest descriptor here: three object parameters (String, Object,
            // UserDataHandler) and an Object result. So setUserData passes three arguments and
            // rewraps the return as java.lang.Object.
            setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
    		
        /// <summary>
        /// Adopts a Java reference that was obtained elsewhere. Nothing here checks that it
        /// implements HTMLMenuElement, so the caller must make sure it does, since every cached
        /// handle was resolved against that interface.
        /// </summary>
        public HTMLMenuElementJNIImpl(JObject other) : base(other) {
        }
    
        /// <summary>
        /// Returns the same cached class the handles were resolved on. Reading it causes the static
        /// constructor to run first, if it has not yet done so.
        /// </summary>
        public static JClass JClass {
            get { 
                return clazz;
            }
        }
    
        /// <summary>
        /// Reads the menu's compact flag from the Java object. The boolean is returned as is, with
        /// no wrapper allocated.
        /// </summary>
        public bool getCompact() {
            bool a = getCompact_mid0.CallBoolean(this);
            return a;
        }
    
        /// <summary>
        /// The C# bool fills the single Z slot of the (Z)V descriptor; no result comes back.
        /// </summary>
        public void setCompact(bool arg0) {
            setCompact_mid1.CallVoid(this, arg0);
        }
    
        /// <summary>
        /// Every string getter follows this pattern: the call yields an object reference, which is
        /// wrapped in a new java.lang.String on each call. Two calls therefore give two distinct C#
        /// objects, even when the text is the same.
        /// </summary>
        public java.lang.String getId() {
            java.lang.String a = new java.lang.String(getId_mid2.CallObject(this));
            return a;
        }
    
        public java.lang.String getClassName() {
            java.lang.String a = new java.lang.String(getClassName_mid3.CallObject(this));
            return a;
        }
    
        /// <summary>
        /// The argument goes into the single String slot of the (Ljava/lang/String;)V descriptor.
        /// Like the other setters, it returns nothing, so a caller learns of the change only by
        /// reading it back.
        /// </summary>
        public void setId(java.lang.String arg0) {
            setId_mid4.CallVoid(this, arg0);
        }
    
        public java.lang.String getTitle() {
            java.lang.String a = new java.lang.String(getTitle_mid5.CallObject(this));
            return a;
        }
    
        public void setTitle(java.lang.String arg0) {
            setTitle_mid6.CallVoid(this, arg0);
        }
    
        public void setClassName(java.lang.String arg0) {
            setClassName_mid7.CallVoid(this, arg0);
        }
    
        public void setLang(java.lang.String arg0) {
            setLang_mid8.CallVoid(this, arg0);
        }
    
        public void setDir(java.lang.String arg0) {
            setDir_mid9.CallVoid(this, arg0);
        }
    
        public java.lang.String getDir() {
            java.lang.String a = new java.lang.String(getDir_mid10.CallObject(this));
            return a;
        }
    
        public java.lang.String getLang() {
            java.lang.String a = new java.lang.String(getLang_mid11.CallObject(this));
            return a;
        }
    
        public java.lang.String getAttribute(java.lang.String arg0) {
            java.lang.String a = new java.lang.String(getAttribute_mid12.CallObject(this, arg0));
            return a;
        }
    
        /// <summary>
        /// Argument order matters: arg0 is the attribute name and arg1 its value. They match the
        /// two String slots of the descriptor in the order of the DOM setAttribute call.
        /// </summary>
        public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
            setAttribute_mid13.CallVoid(this, arg0, arg1);
        }
    
        public void removeAttribute(java.lang.String arg0) {
            removeAttribute_mid14.CallVoid(this, arg0);
        }
    
        /// <summary>
        /// The first argument is the namespace URI and the second the local name, following the DOM
        /// Element method this handle names.
        /// </summary>
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            java.lang.String a = new java.lang.String(getAttributeNS_mid15.CallObject(this, arg0, arg1));
            return a;
        }
    
        /// <summary>
        /// The method is declared to return the Attr interface, but the result is built as the
        /// concrete AttrJNIImpl wrapper around the returned reference.
        /// </summary>
        public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0) {
            org.w3c.dom.AttrJNIImpl a = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid16.CallObject(this, arg0));
            return a;
        }
    
        public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
            org.w3c.dom.AttrJNIImpl a = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, arg0, arg1));
            return a;
        }
    
        /// <summary>
        /// Wraps the resulting Java NodeList in NodeListJNIImpl, so any further queries on the list
        /// go through that class rather than this one.
        /// </summary>
        public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0) {
            org.w3c.dom.NodeListJNIImpl a = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, arg0));
            return a;
        }
    
        public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
            org.w3c.dom.NodeListJNIImpl a = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, arg0, arg1));
            return a;
        }
    
        /// <summary>
        /// Takes no arguments, per "()Lorg/w3c/dom/TypeInfo;", and wraps the result in
        /// TypeInfoJNIImpl.
        /// </summary>
        public org.w3c.dom.TypeInfo getSchemaTypeInfo() {
            org.w3c.dom.TypeInfoJNIImpl a = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this));
            return a;
        }
    
        public java.lang.String getTagName() {
            java.lang.String a = new java.lang.String(getTagName_mid21.CallObject(this));
            return a;
        }
    
        /// <summary>
        /// Boolean queries like this one use CallBoolean and return the primitive directly. Unlike
        /// the string getters, they allocate no wrapper.
        /// </summary>
        public bool hasAttribute(java.lang.String arg0) {
            bool a = hasAttribute_mid22.CallBoolean(this, arg0);
            return a;
        }
    
        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            bool a = hasAttributeNS_mid23.CallBoolean(this, arg0, arg1);
            return a;
        }
    
        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            removeAttributeNS_mid24.CallVoid(this, arg0, arg1);
        }
    
        /// <summary>
        /// The Attr passed in is handed to Java unchanged. The returned value is a fresh
        /// AttrJNIImpl, never the same C# object that was passed in, even when both refer to the
        /// same Java attribute.
        /// </summary>
        public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0) {
            org.w3c.dom.AttrJNIImpl a = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, arg0));
            return a;
        }
    
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            setAttributeNS_mid26.CallVoid(this, arg0, arg1, arg2);
        }
    
        /// <summary>
        /// Same pattern as removeAttributeNode: the argument goes over as given, and whatever Java
        /// returns is placed in a new AttrJNIImpl.
        /// </summary>
        public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0) {
            org.w3c.dom.AttrJNIImpl a = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid27.CallObject(this, arg0));
            return a;
        }
    
        public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0) {
            org.w3c.dom.AttrJNIImpl a = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, arg0));
            return a;
        }
    
        /// <summary>
        /// arg1 fills the boolean Z slot that follows the name, as the (Ljava/lang/String;Z)V
        /// descriptor requires.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1) {
            setIdAttribute_mid29.CallVoid(this, arg0, arg1);
        }
    
        /// <summary>
        /// Three slots in order: namespace URI, local name, then the boolean flag, matching
        /// "(Ljava/lang/String;Ljava/lang/String;Z)V".
        /// </summary>
        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
            setIdAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
        }
    
        public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1) {
            setIdAttributeNode_mid31.CallVoid(this, arg0, arg1);
        }
    
        /// <summary>
        /// Has no arguments and no result; its whole effect takes place in the Java tree.
        /// </summary>
        public void normalize() {
            normalize_mid32.CallVoid(this);
        }
    
        public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
            bool a = isSupported_mid33.CallBoolean(this, arg0, arg1);
            return a;
        }
    
        /// <summary>
        /// The attribute map is wrapped in NamedNodeMapJNIImpl. Each call builds a new wrapper.
        /// </summary>
        public org.w3c.dom.NamedNodeMap getAttributes() {
            org.w3c.dom.NamedNodeMapJNIImpl a = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this));
            return a;
        }
    
        /// <summary>
        /// Calls that return a Node wrap the result as NodeJNIImpl, whatever the Java node's own
        /// class is. The C# object therefore offers only the Node view, and an element-specific
        /// wrapper must be built from it separately.
        /// </summary>
        public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0) {
            org.w3c.dom.NodeJNIImpl a = new org.w3c.dom.NodeJNIImpl(removeChild_mid35.CallObject(this, arg0));
            return a;
        }
    
        public java.lang.String getLocalName() {
            java.lang.String a = new java.lang.String(getLocalName_mid36.CallObject(this));
            return a;
        }
    
        public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0) {
            org.w3c.dom.NodeJNIImpl a = new org.w3c.dom.NodeJNIImpl(appendChild_mid37.CallObject(this, arg0));
            return a;
        }
    
        public void setNodeValue(java.lang.String arg0) {
            setNodeValue_mid38.CallVoid(this, arg0);
        }
    
        /// <summary>
        /// The boolean is the deep flag of DOM cloneNode. The copy comes back as a NodeJNIImpl, not
        /// as a new HTMLMenuElementJNIImpl.
        /// </summary>
        public org.w3c.dom.Node cloneNode(bool arg0) {
            org.w3c.dom.NodeJNIImpl a = new org.w3c.dom.NodeJNIImpl(cloneNode_mid39.CallObject(this, arg0));
            return a;
        }
    
        /// <summary>
        /// The short result is the DOM position bit mask, returned unchanged from CallShort.
        /// </summary>
        public short compareDocumentPosition(org.w3c.dom.Node arg0) {
            short a = compareDocumentPosition_mid40.CallShort(this, arg0);
            return a;
        }
    
        public java.lang.String getBaseURI() {
            java.lang.String a = new java.lang.String(getBaseURI_mid41.CallObject(this));
            return a;
        }
    
        public org.w3c.dom.NodeList getChildNodes() {
            org.w3c.dom.NodeListJNIImpl a = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid42.CallObject(this));
            return a;
        }
    
        /// <summary>
        /// Wraps the result only as a base java.lang.Object, so the C# object exposes none of the
        /// feature's own interface.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
            java.lang.Object a = new java.lang.Object(getFeature_mid43.CallObject(this, arg0, arg1));
            return a;
        }
    
        public org.w3c.dom.Node getFirstChild() {
            org.w3c.dom.NodeJNIImpl a = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid44.CallObject(this));
            return a;
        }
    
        public org.w3c.dom.Node getLastChild() {
            org.w3c.dom.NodeJNIImpl a = new org.w3c.dom.NodeJNIImpl(getLastChild_mid45.CallObject(this));
            return a;
        }
    
        public java.lang.String getNamespaceURI() {
            java.lang.String a = new java.lang.String(getNamespaceURI_mid46.CallObject(this));
            return a;
        }
    
        public org.w3c.dom.Node getNextSibling() {
            org.w3c.dom.NodeJNIImpl a = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid47.CallObject(this));
            return a;
        }
    
        public java.lang.String getNodeName() {
            java.lang.String a = new java.lang.String(getNodeName_mid48.CallObject(this));
            return a;
        }
    
        /// <summary>
        /// Returns the DOM node type code as a primitive short, read with CallShort to match the S
        /// in "()S".
        /// </summary>
        public short getNodeType() {
            short a = getNodeType_mid49.CallShort(this);
            return a;
        }
    
        public java.lang.String getNodeValue() {
            java.lang.String a = new java.lang.String(getNodeValue_mid50.CallObject(this));
            return a;
        }
    
        /// <summary>
        /// The owning document is wrapped in DocumentJNIImpl, not in a Node wrapper, so the caller
        /// gets the Document interface directly.
        /// </summary>
        public org.w3c.dom.Document getOwnerDocument() {
            org.w3c.dom.DocumentJNIImpl a = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this));
            return a;
        }
    
        public org.w3c.dom.Node getParentNode() {
            org.w3c.dom.NodeJNIImpl a = new org.w3c.dom.NodeJNIImpl(getParentNode_mid52.CallObject(this));
            return a;
        }
    
        public java.lang.String getPrefix() {
            java.lang.String a = new java.lang.String(getPrefix_mid53.CallObject(this));
            return a;
        }
    
        public org.w3c.dom.Node getPreviousSibling() {
            org.w3c.dom.NodeJNIImpl a = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid54.CallObject(this));
            return a;
        }
    
        public java.lang.String getTextContent() {
            java.lang.String a = new java.lang.String(getTextContent_mid55.CallObject(this));
            return a;
        }
    
        /// <summary>
        /// The string key selects the stored value, and the result is wrapped as a base
        /// java.lang.Object.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0) {
            java.lang.Object a = new java.lang.Object(getUserData_mid56.CallObject(this, arg0));
            return a;
        }
    
        public bool hasAttributes() {
            bool a = hasAttributes_mid57.CallBoolean(this);
            return a;
        }
    
        public bool hasChildNodes() {
            bool a = hasChildNodes_mid58.CallBoolean(this);
            return a;
        }
    
        /// <summary>
        /// arg0 is the node to insert and arg1 the existing child it goes before, in the order of
        /// the DOM insertBefore call. The result is a new NodeJNIImpl.
        /// </summary>
        public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
            org.w3c.dom.NodeJNIImpl a = new org.w3c.dom.NodeJNIImpl(insertBefore_mid59.CallObject(this, arg0, arg1));
            return a;
        }
    
        public bool isDefaultNamespace(java.lang.String arg0) {
            bool a = isDefaultNamespace_mid60.CallBoolean(this, arg0);
            return a;
        }
    
        public bool isEqualNode(org.w3c.dom.Node arg0) {
            bool a = isEqualNode_mid61.CallBoolean(this, arg0);
            return a;
        }
    
        /// <summary>
        /// Identity is decided on the Java side. Two different C# wrappers around the same Java
        /// node can therefore test as the same node here, even though they are distinct C# objects.
        /// </summary>
        public bool isSameNode(org.w3c.dom.Node arg0) {
            bool a = isSameNode_mid62.CallBoolean(this, arg0);
            return a;
        }
    
        public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
            java.lang.String a = new java.lang.String(lookupNamespaceURI_mid63.CallObject(this, arg0));
            return a;
        }
    
        public java.lang.String lookupPrefix(java.lang.String arg0) {
            java.lang.String a = new java.lang.String(lookupPrefix_mid64.CallObject(this, arg0));
            return a;
        }
    
        /// <summary>
        /// arg0 is the new child and arg1 the child being replaced, in DOM order. The returned
        /// wrapper holds the node that was taken out.
        /// </summary>
        public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
            org.w3c.dom.NodeJNIImpl a = new org.w3c.dom.NodeJNIImpl(replaceChild_mid65.CallObject(this, arg0, arg1));
            return a;
        }
    
        public void setPrefix(java.lang.String arg0) {
            setPrefix_mid66.CallVoid(this, arg0);
        }
    
        public void setTextContent(java.lang.String arg0) {
            setTextContent_mid67.CallVoid(this, arg0);
        }
    
        /// <summary>
        /// Stores arg1 under key arg0, with arg2 as the DOM handler for the data. The value
        /// formerly stored under that key comes back wrapped as java.lang.Object.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2) {
            java.lang.Object a = new java.lang.Object(setUserData_mid68.CallObject(this, arg0, arg1, arg2));
            return a;
        }
	}
}
