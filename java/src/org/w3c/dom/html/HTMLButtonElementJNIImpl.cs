/*
 * Wraps a Java HTML button element so C# code can call it through the HTMLButtonElement interface,
 * with every call forwarded into the Java object over JNI. The static constructor looks up the
 * Java class once and resolves a method handle for each wrapped Java method from its name and JNI
 * type descriptor. Each handle is stored in a static readonly field beside the wrapper method that
 * uses it. At call time the wrapper passes itself as the receiver and its arguments in Java
 * parameter order. Primitive results are returned as they come back. Object results are wrapped in
 * a new C# proxy chosen by the declared Java return type.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html {
    /// <summary>
    /// Covers button members, the shared HTML element members, and the Element and Node members of
    /// the interface. Instances add no fields of their own, so all per-object state is the Java
    /// reference held by the base class.
    /// </summary>
    public sealed class HTMLButtonElementJNIImpl : java.lang.Object, HTMLButtonElement {
        /// <summary>
        /// Handle to the Java interface type, shared by all instances; every method handle below is
        /// resolved against it, and the JClass property exposes it.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// C# runs this once, before the first instance is created or any static member is read, so
        /// every handle is set before any wrapper method can use it. The handle fields have no
        /// initializers, so the values set here are the only ones they get. If any lookup here
        /// throws, the type fails to initialize and stays unusable for the rest of the app domain.
        /// </summary>
        static HTMLButtonElementJNIImpl() {
            // The name uses the JNI internal form, with slashes between package parts rather than
            // dots.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLButtonElement");
            // Each descriptor lists parameter types in parentheses followed by the return type;
            // here "()Ljava/lang/String;" means no parameters and a String result, which matches
            // the CallObject plus String wrapping in getName.
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            getValue_mid1 = clazz.GetMethod("getValue", "()Ljava/lang/String;");
            // "(Ljava/lang/String;)V" means one String parameter and a void result, so setName
            // uses CallVoid.
            setName_mid2 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
            getType_mid3 = clazz.GetMethod("getType", "()Ljava/lang/String;");
            setValue_mid4 = clazz.GetMethod("setValue", "(Ljava/lang/String;)V");
            // "I" is the JNI code for int, which is why getTabIndex reads the result with CallInt
            // and returns it without wrapping.
            getTabIndex_mid5 = clazz.GetMethod("getTabIndex", "()I");
            // "Z" is the JNI code for boolean; both getDisabled, via CallBoolean, and setDisabled,
            // via its "(Z)V" parameter, rely on it.
            getDisabled_mid6 = clazz.GetMethod("getDisabled", "()Z");
            setDisabled_mid7 = clazz.GetMethod("setDisabled", "(Z)V");
            getAccessKey_mid8 = clazz.GetMethod("getAccessKey", "()Ljava/lang/String;");
            setAccessKey_mid9 = clazz.GetMethod("setAccessKey", "(Ljava/lang/String;)V");
            setTabIndex_mid10 = clazz.GetMethod("setTabIndex", "(I)V");
            // An "L...;" return type names a Java class, so getForm gets back an object reference
            // and wraps it in the matching C# proxy.
            getForm_mid11 = clazz.GetMethod("getForm", "()Lorg/w3c/dom/html/HTMLFormElement;");
            getId_mid12 = clazz.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid13 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid14 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid15 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid16 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid17 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid18 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid19 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid20 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid21 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
            getAttribute_mid22 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid23 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid24 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            // With two parameters the types follow one another with no separator: String, String,
            // and then a String result.
            getAttributeNS_mid25 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getAttributeNode_mid26 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid27 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid28 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid29 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid30 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid31 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            hasAttribute_mid32 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid33 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid34 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid35 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Three String parameters in order, which setAttributeNS must match when it passes its
            // arguments.
            setAttributeNS_mid36 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid37 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid38 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // A String followed by a boolean, with a void result.
            setIdAttribute_mid39 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid40 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid41 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid42 = clazz.GetMethod("normalize", "()V");
            isSupported_mid43 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid44 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid45 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid46 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid47 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid48 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            cloneNode_mid49 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // "S" is the JNI code for short, which is why compareDocumentPosition and getNodeType
            // read their results with CallShort.
            compareDocumentPosition_mid50 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid51 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid52 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            // A java.lang.Object result, so getFeature can only wrap it in the plain Object proxy.
            getFeature_mid53 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid54 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid55 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid56 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid57 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid58 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid59 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid60 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid61 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid62 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid63 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid64 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid65 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid66 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid67 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid68 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid69 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid70 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid71 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid72 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid73 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid74 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid75 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid76 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid77 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // Three parameters, String, Object and UserDataHandler, returning Object; the order
            // must match the arguments passed in setUserData.
            setUserData_mid78 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Wraps an existing Java object reference; nothing here checks that the object really
        /// implements the Java button interface, so a mismatch only shows up when a forwarded call
        /// runs.
        /// </summary>
        public HTMLButtonElementJNIImpl(JObject other) : base(other) {}

        /// <summary>
        /// Gives callers the same class handle the method lookups were resolved against.
        /// </summary>
        public static JClass JClass {
            get { return clazz; }
        }

        /// <summary>
        /// Each wrapper method has its own handle field of this kind, assigned only in the static
        /// constructor and never changed afterwards.
        /// </summary>
        private static readonly JMethod getName_mid0;
        /// <summary>
        /// The Java result is wrapped in a freshly constructed java.lang.String, so the C#
        /// reference returned is never null; whether it stands for a Java null depends on what
        /// CallObject returned.
        /// </summary>
        public java.lang.String getName() {
            java.lang.String result = new java.lang.String(getName_mid0.CallObject(this));
            return result;
        }

        private static readonly JMethod getValue_mid1;
        /// <summary>
        /// Same pattern as getName: call the Java getter on this object and wrap the returned
        /// reference as a String.
        /// </summary>
        public java.lang.String getValue() {
            java.lang.String result = new java.lang.String(getValue_mid1.CallObject(this));
            return result;
        }

        private static readonly JMethod setName_mid2;
        /// <summary>
        /// The wrapper itself is passed as the receiver, followed by the argument exactly as given;
        /// nothing is converted or checked on the C# side.
        /// </summary>
        public void setName(java.lang.String arg0) {
            setName_mid2.CallVoid(this, arg0);
        }

        private static readonly JMethod getType_mid3;
        public java.lang.String getType() {
            // The returned type string comes straight from the Java object.
            java.lang.String result = new java.lang.String(getType_mid3.CallObject(this));
            return result;
        }

        private static readonly JMethod setValue_mid4;
        public void setValue(java.lang.String arg0) {
            setValue_mid4.CallVoid(this, arg0);
        }

        private static readonly JMethod getTabIndex_mid5;
        public int getTabIndex() {
            // A primitive result needs no proxy, so the int from CallInt is returned unchanged.
            int result = getTabIndex_mid5.CallInt(this);
            return result;
        }

        private static readonly JMethod getDisabled_mid6;
        public bool getDisabled() {
            // Read with CallBoolean to match the "()Z" descriptor resolved for this method.
            bool result = getDisabled_mid6.CallBoolean(this);
            return result;
        }

        private static readonly JMethod setDisabled_mid7;
        public void setDisabled(bool arg0) {
            // The C# bool is handed on as the single parameter of the "(Z)V" method.
            setDisabled_mid7.CallVoid(this, arg0);
        }

        private static readonly JMethod getAccessKey_mid8;
        public java.lang.String getAccessKey() {
            java.lang.String result = new java.lang.String(getAccessKey_mid8.CallObject(this));
            return result;
        }

        private static readonly JMethod setAccessKey_mid9;
        public void setAccessKey(java.lang.String arg0) {
            setAccessKey_mid9.CallVoid(this, arg0);
        }

        private static readonly JMethod setTabIndex_mid10;
        public void setTabIndex(int arg0) {
            // The int argument fills the single "I" parameter in the "(I)V" descriptor.
            setTabIndex_mid10.CallVoid(this, arg0);
        }

        private static readonly JMethod getForm_mid11;
        public HTMLFormElement getForm() {
            // The proxy type is picked from the declared Java return type, so the result is always
            // an HTMLFormElementJNIImpl around whatever reference Java returned.
            HTMLFormElement result = new HTMLFormElementJNIImpl(getForm_mid11.CallObject(this));
            return result;
        }

        private static readonly JMethod getId_mid12;
        public java.lang.String getId() {
            java.lang.String result = new java.lang.String(getId_mid12.CallObject(this));
            return result;
        }

        private static readonly JMethod getClassName_mid13;
        public java.lang.String getClassName() {
            java.lang.String result = new java.lang.String(getClassName_mid13.CallObject(this));
            return result;
        }

        private static readonly JMethod setId_mid14;
        public void setId(java.lang.String arg0) {
            setId_mid14.CallVoid(this, arg0);
        }

        private static readonly JMethod getTitle_mid15;
        public java.lang.String getTitle() {
            java.lang.String result = new java.lang.String(getTitle_mid15.CallObject(this));
            return result;
        }

        private static readonly JMethod setTitle_mid16;
        public void setTitle(java.lang.String arg0) {
            setTitle_mid16.CallVoid(this, arg0);
        }

        private static readonly JMethod setClassName_mid17;
        public void setClassName(java.lang.String arg0) {
            setClassName_mid17.CallVoid(this, arg0);
        }

        private static readonly JMethod setLang_mid18;
        public void setLang(java.lang.String arg0) {
            setLang_mid18.CallVoid(this, arg0);
        }

        private static readonly JMethod setDir_mid19;
        public void setDir(java.lang.String arg0) {
            setDir_mid19.CallVoid(this, arg0);
        }

        private static readonly JMethod getDir_mid20;
        public java.lang.String getDir() {
            java.lang.String result = new java.lang.String(getDir_mid20.CallObject(this));
            return result;
        }

        private static readonly JMethod getLang_mid21;
        public java.lang.String getLang() {
            java.lang.String result = new java.lang.String(getLang_mid21.CallObject(this));
            return result;
        }

        private static readonly JMethod getAttribute_mid22;
        public java.lang.String getAttribute(java.lang.String arg0) {
            // The attribute name is the only argument; the returned reference is wrapped as a
            // String like every other String getter here.
            java.lang.String result = new java.lang.String(getAttribute_mid22.CallObject(this, arg0));
            return result;
        }

        private static readonly JMethod setAttribute_mid23;
        public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
            // Arguments go through in Java order, name first and then value, so swapping them
            // would set the wrong attribute.
            setAttribute_mid23.CallVoid(this, arg0, arg1);
        }

        private static readonly JMethod removeAttribute_mid24;
        public void removeAttribute(java.lang.String arg0) {
            removeAttribute_mid24.CallVoid(this, arg0);
        }

        private static readonly JMethod getAttributeNS_mid25;
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            // Following the DOM signature, the namespace URI comes first and the local name
            // second.
            java.lang.String result = new java.lang.String(getAttributeNS_mid25.CallObject(this, arg0, arg1));
            return result;
        }

        private static readonly JMethod getAttributeNode_mid26;
        public Attr getAttributeNode(java.lang.String arg0) {
            // Wraps the returned reference in an AttrJNIImpl, a new proxy on each call.
            Attr result = new AttrJNIImpl(getAttributeNode_mid26.CallObject(this, arg0));
            return result;
        }

        private static readonly JMethod getAttributeNodeNS_mid27;
        public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
            Attr result = new AttrJNIImpl(getAttributeNodeNS_mid27.CallObject(this, arg0, arg1));
            return result;
        }

        private static readonly JMethod getElementsByTagName_mid28;
        public NodeList getElementsByTagName(java.lang.String arg0) {
            // The returned Java list is wrapped once; reads through the NodeListJNIImpl proxy
            // reach the Java list itself.
            NodeList result = new NodeListJNIImpl(getElementsByTagName_mid28.CallObject(this, arg0));
            return result;
        }

        private static readonly JMethod getElementsByTagNameNS_mid29;
        public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
            NodeList result = new NodeListJNIImpl(getElementsByTagNameNS_mid29.CallObject(this, arg0, arg1));
            return result;
        }

        private static readonly JMethod getSchemaTypeInfo_mid30;
        public TypeInfo getSchemaTypeInfo() {
            // Wraps the Java schema type info in a TypeInfoJNIImpl proxy.
            TypeInfo result = new TypeInfoJNIImpl(getSchemaTypeInfo_mid30.CallObject(this));
            return result;
        }

        private static readonly JMethod getTagName_mid31;
        public java.lang.String getTagName() {
            java.lang.String result = new java.lang.String(getTagName_mid31.CallObject(this));
            return result;
        }

        private static readonly JMethod hasAttribute_mid32;
        public bool hasAttribute(java.lang.String arg0) {
            // The boolean from CallBoolean is returned as is.
            bool result = hasAttribute_mid32.CallBoolean(this, arg0);
            return result;
        }

        private static readonly JMethod hasAttributeNS_mid33;
        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            bool result = hasAttributeNS_mid33.CallBoolean(this, arg0, arg1);
            return result;
        }

        private static readonly JMethod removeAttributeNS_mid34;
        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            removeAttributeNS_mid34.CallVoid(this, arg0, arg1);
        }

        private static readonly JMethod removeAttributeNode_mid35;
        public Attr removeAttributeNode(Attr arg0) {
            // The returned Attr is a new proxy, never the same C# object that was passed in, so C#
            // reference equality between the two does not hold even when they refer to the same
            // Java node.
            Attr result = new AttrJNIImpl(removeAttributeNode_mid35.CallObject(this, arg0));
            return result;
        }

        private static readonly JMethod setAttributeNS_mid36;
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            // Per the DOM signature the order is namespace URI, qualified name, then value,
            // matching the three-String descriptor.
            setAttributeNS_mid36.CallVoid(this, arg0, arg1, arg2);
        }

        private static readonly JMethod setAttributeNode_mid37;
        public Attr setAttributeNode(Attr arg0) {
            // Whatever Java returns, the result is again wrapped in a fresh AttrJNIImpl.
            Attr result = new AttrJNIImpl(setAttributeNode_mid37.CallObject(this, arg0));
            return result;
        }

        private static readonly JMethod setAttributeNodeNS_mid38;
        public Attr setAttributeNodeNS(Attr arg0) {
            Attr result = new AttrJNIImpl(setAttributeNodeNS_mid38.CallObject(this, arg0));
            return result;
        }

        private static readonly JMethod setIdAttribute_mid39;
        public void setIdAttribute(java.lang.String arg0, bool arg1) {
            // The attribute name is followed by the boolean flag, matching the
            // "(Ljava/lang/String;Z)V" descriptor.
            setIdAttribute_mid39.CallVoid(this, arg0, arg1);
        }

        private static readonly JMethod setIdAttributeNS_mid40;
        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
            // Two Strings and then the flag, matching the descriptor resolved for this method.
            setIdAttributeNS_mid40.CallVoid(this, arg0, arg1, arg2);
        }

        private static readonly JMethod setIdAttributeNode_mid41;
        public void setIdAttributeNode(Attr arg0, bool arg1) {
            // The Attr proxy and the boolean are passed in that order.
            setIdAttributeNode_mid41.CallVoid(this, arg0, arg1);
        }

        private static readonly JMethod normalize_mid42;
        public void normalize() {
            // No arguments and no result; all the work happens on the Java side.
            normalize_mid42.CallVoid(this);
        }

        private static readonly JMethod isSupported_mid43;
        public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
            // Feature name, then version, as two String arguments.
            bool result = isSupported_mid43.CallBoolean(this, arg0, arg1);
            return result;
        }

        private static readonly JMethod getAttributes_mid44;
        public NamedNodeMap getAttributes() {
            // Wraps the Java attribute map in a NamedNodeMapJNIImpl proxy.
            NamedNodeMap result = new NamedNodeMapJNIImpl(getAttributes_mid44.CallObject(this));
            return result;
        }

        private static readonly JMethod removeChild_mid45;
        public Node removeChild(Node arg0) {
            // The result is always a NodeJNIImpl, based on the declared Node return type and not
            // on the runtime class of the removed Java node.
            Node result = new NodeJNIImpl(removeChild_mid45.CallObject(this, arg0));
            return result;
        }

        private static readonly JMethod getLocalName_mid46;
        public java.lang.String getLocalName() {
            // Wrapped as a String in the same way as the other String getters.
            java.lang.String result = new java.lang.String(getLocalName_mid46.CallObject(this));
            return result;
        }

        private static readonly JMethod appendChild_mid47;
        public Node appendChild(Node arg0) {
            // The appended node comes back as a new NodeJNIImpl, separate from the argument
            // object.
            Node result = new NodeJNIImpl(appendChild_mid47.CallObject(this, arg0));
            return result;
        }

        private static readonly JMethod setNodeValue_mid48;
        public void setNodeValue(java.lang.String arg0) {
            setNodeValue_mid48.CallVoid(this, arg0);
        }

        private static readonly JMethod cloneNode_mid49;
        public Node cloneNode(bool arg0) {
            // The boolean is the DOM deep flag: true copies the subtree, false copies only this
            // node; the copy is wrapped as a plain NodeJNIImpl.
            Node result = new NodeJNIImpl(cloneNode_mid49.CallObject(this, arg0));
            return result;
        }

        private static readonly JMethod compareDocumentPosition_mid50;
        public short compareDocumentPosition(Node arg0) {
            // The DOM result is a bitmask of position flags, read with CallShort because the
            // descriptor ends in "S".
            short result = compareDocumentPosition_mid50.CallShort(this, arg0);
            return result;
        }

        private static readonly JMethod getBaseURI_mid51;
        public java.lang.String getBaseURI() {
            java.lang.String result = new java.lang.String(getBaseURI_mid51.CallObject(this));
            return result;
        }

        private static readonly JMethod getChildNodes_mid52;
        public NodeList getChildNodes() {
            // Wraps the Java child list in a NodeListJNIImpl.
            NodeList result = new NodeListJNIImpl(getChildNodes_mid52.CallObject(this));
            return result;
        }

        private static readonly JMethod getFeature_mid53;
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
            // Only a plain java.lang.Object proxy can be built here because the descriptor returns
            // Object.
            java.lang.Object result = new java.lang.Object(getFeature_mid53.CallObject(this, arg0, arg1));
            return result;
        }

        private static readonly JMethod getFirstChild_mid54;
        public Node getFirstChild() {
            // Each call builds a new NodeJNIImpl, so two calls for the same child return distinct
            // C# objects.
            Node result = new NodeJNIImpl(getFirstChild_mid54.CallObject(this));
            return result;
        }

        private static readonly JMethod getLastChild_mid55;
        public Node getLastChild() {
            Node result = new NodeJNIImpl(getLastChild_mid55.CallObject(this));
            return result;
        }

        private static readonly JMethod getNamespaceURI_mid56;
        public java.lang.String getNamespaceURI() {
            java.lang.String result = new java.lang.String(getNamespaceURI_mid56.CallObject(this));
            return result;
        }

        private static readonly JMethod getNextSibling_mid57;
        public Node getNextSibling() {
            // Same wrapping as the other node navigation getters.
            Node result = new NodeJNIImpl(getNextSibling_mid57.CallObject(this));
            return result;
        }

        private static readonly JMethod getNodeName_mid58;
        public java.lang.String getNodeName() {
            java.lang.String result = new java.lang.String(getNodeName_mid58.CallObject(this));
            return result;
        }

        private static readonly JMethod getNodeType_mid59;
        public short getNodeType() {
            // The DOM node type code is returned as a short straight from CallShort, without
            // wrapping.
            short result = getNodeType_mid59.CallShort(this);
            return result;
        }

        private static readonly JMethod getNodeValue_mid60;
        public java.lang.String getNodeValue() {
            java.lang.String result = new java.lang.String(getNodeValue_mid60.CallObject(this));
            return result;
        }

        private static readonly JMethod getOwnerDocument_mid61;
        public Document getOwnerDocument() {
            // Wraps the owning Java document in a DocumentJNIImpl proxy.
            Document result = new DocumentJNIImpl(getOwnerDocument_mid61.CallObject(this));
            return result;
        }

        private static readonly JMethod getParentNode_mid62;
        public Node getParentNode() {
            // The parent is wrapped as a generic NodeJNIImpl whatever its runtime kind.
            Node result = new NodeJNIImpl(getParentNode_mid62.CallObject(this));
            return result;
        }

        private static readonly JMethod getPrefix_mid63;
        public java.lang.String getPrefix() {
            java.lang.String result = new java.lang.String(getPrefix_mid63.CallObject(this));
            return result;
        }

        private static readonly JMethod getPreviousSibling_mid64;
        public Node getPreviousSibling() {
            Node result = new NodeJNIImpl(getPreviousSibling_mid64.CallObject(this));
            return result;
        }

        private static readonly JMethod getTextContent_mid65;
        public java.lang.String getTextContent() {
            // Text content is wrapped as a String like the other String results.
            java.lang.String result = new java.lang.String(getTextContent_mid65.CallObject(this));
            return result;
        }

        private static readonly JMethod getUserData_mid66;
        public java.lang.Object getUserData(java.lang.String arg0) {
            // The stored value comes back as a plain Object proxy.
            java.lang.Object result = new java.lang.Object(getUserData_mid66.CallObject(this, arg0));
            return result;
        }

        private static readonly JMethod hasAttributes_mid67;
        public bool hasAttributes() {
            bool result = hasAttributes_mid67.CallBoolean(this);
            return result;
        }

        private static readonly JMethod hasChildNodes_mid68;
        public bool hasChildNodes() {
            bool result = hasChildNodes_mid68.CallBoolean(this);
            return result;
        }

        private static readonly JMethod insertBefore_mid69;
        public Node insertBefore(Node arg0, Node arg1) {
            // Per the DOM signature the new node comes first and the reference node second.
            Node result = new NodeJNIImpl(insertBefore_mid69.CallObject(this, arg0, arg1));
            return result;
        }

        private static readonly JMethod isDefaultNamespace_mid70;
        public bool isDefaultNamespace(java.lang.String arg0) {
            // The namespace URI is passed through, and the boolean result is returned directly.
            bool result = isDefaultNamespace_mid70.CallBoolean(this, arg0);
            return result;
        }

        private static readonly JMethod isEqualNode_mid71;
        public bool isEqualNode(Node arg0) {
            // Structural comparison happens in Java; only the boolean result crosses back.
            bool result = isEqualNode_mid71.CallBoolean(this, arg0);
            return result;
        }

        private static readonly JMethod isSameNode_mid72;
        public bool isSameNode(Node arg0) {
            // Because every call above builds a new proxy, this Java-side identity check is the
            // way to tell whether two wrappers refer to the same Java node.
            bool result = isSameNode_mid72.CallBoolean(this, arg0);
            return result;
        }

        private static readonly JMethod lookupNamespaceURI_mid73;
        public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
            // Prefix in, namespace URI out, with the result wrapped as a String.
            java.lang.String result = new java.lang.String(lookupNamespaceURI_mid73.CallObject(this, arg0));
            return result;
        }

        private static readonly JMethod lookupPrefix_mid74;
        public java.lang.String lookupPrefix(java.lang.String arg0) {
            java.lang.String result = new java.lang.String(lookupPrefix_mid74.CallObject(this, arg0));
            return result;
        }

        private static readonly JMethod replaceChild_mid75;
        public Node replaceChild(Node arg0, Node arg1) {
            // Per the DOM signature the replacement node comes first and the node being replaced
            // second; the result is wrapped as a new NodeJNIImpl.
            Node result = new NodeJNIImpl(replaceChild_mid75.CallObject(this, arg0, arg1));
            return result;
        }

        private static readonly JMethod setPrefix_mid76;
        public void setPrefix(java.lang.String arg0) {
            // The new prefix is passed through unchanged.
            setPrefix_mid76.CallVoid(this, arg0);
        }

        private static readonly JMethod setTextContent_mid77;
        public void setTextContent(java.lang.String arg0) {
            // The text is handed to the Java setter unchanged.
            setTextContent_mid77.CallVoid(this, arg0);
        }

        private static readonly JMethod setUserData_mid78;
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
            // Key, value and handler go in descriptor order, and the Object result is wrapped in a
            // new plain java.lang.Object proxy.
            java.lang.Object result = new java.lang.Object(setUserData_mid78.CallObject(this, arg0, arg1, arg2));
            return result;
        }
    }
}
