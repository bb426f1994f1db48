/*
 * Exposes a Java HTMLBaseFontElement object to C# through JNI, covering its size, color and face
 * properties along with the generic element and node operations listed below. A static constructor
 * resolves one Java class handle and 73 method IDs once, before any member of the type is used,
 * and keeps them in static readonly fields shared by every instance. Each instance wraps an
 * existing Java reference handed to its constructor, and each public method forwards to its cached
 * method ID with this as the receiver and its own arguments in the same order. Results come back
 * either as primitives (bool, short) or as object references that are put into a fresh C# wrapper
 * on every call.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html {
    /// <summary>
    /// Sealed, so the set of forwarding methods is fixed; it passes the wrapped reference to its
    /// java.lang.Object base and implements the HTMLBaseFontElement interface by delegating every
    /// member to the Java side.
    /// </summary>
    public sealed class HTMLBaseFontElementJNIImpl : java.lang.Object, HTMLBaseFontElement {
        /// <summary>
        /// Class handle for the Java interface named in the static constructor; every method ID
        /// below is looked up against it, and the static JClass property returns it.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Cached method IDs, one per forwarded Java method; the numeric suffix is only the lookup
        /// order in the static constructor, and each field is read by exactly one public method
        /// further down.
        /// </summary>
        private static readonly JMethod getSize_mid0;
        private static readonly JMethod setSize_mid1;
        private static readonly JMethod setColor_mid2;
        private static readonly JMethod getColor_mid3;
        private static readonly JMethod getFace_mid4;
        private static readonly JMethod setFace_mid5;
        private static readonly JMethod getId_mid6;
        private static readonly JMethod getClassName_mid7;
        private static readonly JMethod setId_mid8;
        private static readonly JMethod getTitle_mid9;
        private static readonly JMethod setTitle_mid10;
        private static readonly JMethod setClassName_mid11;
        private static readonly JMethod setLang_mid12;
        private static readonly JMethod setDir_mid13;
        private static readonly JMethod getDir_mid14;
        private static readonly JMethod getLang_mid15;
        private static readonly JMethod getAttribute_mid16;
        private static readonly JMethod setAttribute_mid17;
        private static readonly JMethod removeAttribute_mid18;
        private static readonly JMethod getAttributeNS_mid19;
        private static readonly JMethod getAttributeNode_mid20;
        private static readonly JMethod getAttributeNodeNS_mid21;
        private static readonly JMethod getElementsByTagName_mid22;
        private static readonly JMethod getElementsByTagNameNS_mid23;
        private static readonly JMethod getSchemaTypeInfo_mid24;
        private static readonly JMethod getTagName_mid25;
        private static readonly JMethod hasAttribute_mid26;
        private static readonly JMethod hasAttributeNS_mid27;
        private static readonly JMethod removeAttributeNS_mid28;
        private static readonly JMethod removeAttributeNode_mid29;
        private static readonly JMethod setAttributeNS_mid30;
        private static readonly JMethod setAttributeNode_mid31;
        private static readonly JMethod setAttributeNodeNS_mid32;
        private static readonly JMethod setIdAttribute_mid33;
        private static readonly JMethod setIdAttributeNS_mid34;
        private static readonly JMethod setIdAttributeNode_mid35;
        private static readonly JMethod normalize_mid36;
        private static readonly JMethod isSupported_mid37;
        private static readonly JMethod getAttributes_mid38;
        private static readonly JMethod removeChild_mid39;
        private static readonly JMethod getLocalName_mid40;
        private static readonly JMethod appendChild_mid41;
        private static readonly JMethod setNodeValue_mid42;
        private static readonly JMethod cloneNode_mid43;
        private static readonly JMethod compareDocumentPosition_mid44;
        private static readonly JMethod getBaseURI_mid45;
        private static readonly JMethod getChildNodes_mid46;
        private static readonly JMethod getFeature_mid47;
        private static readonly JMethod getFirstChild_mid48;
        private static readonly JMethod getLastChild_mid49;
        private static readonly JMethod getNamespaceURI_mid50;
        private static readonly JMethod getNextSibling_mid51;
        private static readonly JMethod getNodeName_mid52;
        private static readonly JMethod getNodeType_mid53;
        private static readonly JMethod getNodeValue_mid54;
        private static readonly JMethod getOwnerDocument_mid55;
        private static readonly JMethod getParentNode_mid56;
        private static readonly JMethod getPrefix_mid57;
        private static readonly JMethod getPreviousSibling_mid58;
        private static readonly JMethod getTextContent_mid59;
        private static readonly JMethod getUserData_mid60;
        private static readonly JMethod hasAttributes_mid61;
        private static readonly JMethod hasChildNodes_mid62;
        private static readonly JMethod insertBefore_mid63;
        private static readonly JMethod isDefaultNamespace_mid64;
        private static readonly JMethod isEqualNode_mid65;
        private static readonly JMethod isSameNode_mid66;
        private static readonly JMethod lookupNamespaceURI_mid67;
        private static readonly JMethod lookupPrefix_mid68;
        private static readonly JMethod replaceChild_mid69;
        private static readonly JMethod setPrefix_mid70;
        private static readonly JMethod setTextContent_mid71;
        private static readonly JMethod setUserData_mid72;
        /// <summary>
        /// Runs once, before the first instance is built or any static member is read, so every
        /// method below has its ID ready. If the class lookup or any GetMethod call throws, C#
        /// wraps the exception in a TypeInitializationException and the type stays unusable for the
        /// rest of the application domain's life.
        /// </summary>
        static HTMLBaseFontElementJNIImpl() {
            // The class is named in JNI slash form, with slashes between package parts rather than
            // dots.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLBaseFontElement");
            // Each lookup pairs a method name with a JNI descriptor: argument types in
            // parentheses, then the return type. Here the empty parentheses and Ljava/lang/String;
            // mean no arguments and a String result. Java tells overloads apart by descriptor, so
            // a name paired with the wrong descriptor does not find the method.
            getSize_mid0 = clazz.GetMethod("getSize" , "()Ljava/lang/String;");
            // V marks a void return; this setter takes one String, which is why setSize uses
            // CallVoid and passes a single argument.
            setSize_mid1 = clazz.GetMethod("setSize" , "(Ljava/lang/String;)V");
            setColor_mid2 = clazz.GetMethod("setColor" , "(Ljava/lang/String;)V");
            getColor_mid3 = clazz.GetMethod("getColor" , "()Ljava/lang/String;");
            getFace_mid4 = clazz.GetMethod("getFace" , "()Ljava/lang/String;");
            setFace_mid5 = clazz.GetMethod("setFace" , "(Ljava/lang/String;)V");
            getId_mid6 = clazz.GetMethod("getId" , "()Ljava/lang/String;");
            getClassName_mid7 = clazz.GetMethod("getClassName" , "()Ljava/lang/String;");
            setId_mid8 = clazz.GetMethod("setId" , "(Ljava/lang/String;)V");
            getTitle_mid9 = clazz.GetMethod("getTitle" , "()Ljava/lang/String;");
            setTitle_mid10 = clazz.GetMethod("setTitle" , "(Ljava/lang/String;)V");
            setClassName_mid11 = clazz.GetMethod("setClassName" , "(Ljava/lang/String;)V");
            setLang_mid12 = clazz.GetMethod("setLang" , "(Ljava/lang/String;)V");
            setDir_mid13 = clazz.GetMethod("setDir" , "(Ljava/lang/String;)V");
            getDir_mid14 = clazz.GetMethod("getDir" , "()Ljava/lang/String;");
            getLang_mid15 = clazz.GetMethod("getLang" , "()Ljava/lang/String;");
            // getAttribute takes one String and returns a String, so the descriptor holds two
            // Ljava/lang/String; entries, one inside the parentheses and one after.
            getAttribute_mid16 = clazz.GetMethod("getAttribute" , "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid17 = clazz.GetMethod("setAttribute" , "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid18 = clazz.GetMethod("removeAttribute" , "(Ljava/lang/String;)V");
            getAttributeNS_mid19 = clazz.GetMethod("getAttributeNS" , "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            // The return type here is an org/w3c/dom/Attr reference, which the C# method later
            // wraps in AttrJNIImpl.
            getAttributeNode_mid20 = clazz.GetMethod("getAttributeNode" , "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid21 = clazz.GetMethod("getAttributeNodeNS" , "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid22 = clazz.GetMethod("getElementsByTagName" , "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid23 = clazz.GetMethod("getElementsByTagNameNS" , "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid24 = clazz.GetMethod("getSchemaTypeInfo" , "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid25 = clazz.GetMethod("getTagName" , "()Ljava/lang/String;");
            // Z is the JNI code for boolean, so hasAttribute is called through CallBoolean rather
            // than CallObject.
            hasAttribute_mid26 = clazz.GetMethod("hasAttribute" , "(Ljava/lang/String;)Z");
            hasAttributeNS_mid27 = clazz.GetMethod("hasAttributeNS" , "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid28 = clazz.GetMethod("removeAttributeNS" , "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid29 = clazz.GetMethod("removeAttributeNode" , "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNS_mid30 = clazz.GetMethod("setAttributeNS" , "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid31 = clazz.GetMethod("setAttributeNode" , "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid32 = clazz.GetMethod("setAttributeNodeNS" , "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Reads as a String then a boolean, with a void return; the C# setIdAttribute passes
            // its two arguments in this same order.
            setIdAttribute_mid33 = clazz.GetMethod("setIdAttribute" , "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid34 = clazz.GetMethod("setIdAttributeNS" , "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid35 = clazz.GetMethod("setIdAttributeNode" , "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid36 = clazz.GetMethod("normalize" , "()V");
            isSupported_mid37 = clazz.GetMethod("isSupported" , "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid38 = clazz.GetMethod("getAttributes" , "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid39 = clazz.GetMethod("removeChild" , "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid40 = clazz.GetMethod("getLocalName" , "()Ljava/lang/String;");
            appendChild_mid41 = clazz.GetMethod("appendChild" , "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid42 = clazz.GetMethod("setNodeValue" , "(Ljava/lang/String;)V");
            // cloneNode takes one boolean (Z) and returns a Node reference.
            cloneNode_mid43 = clazz.GetMethod("cloneNode" , "(Z)Lorg/w3c/dom/Node;");
            // S is the JNI code for short, which is why compareDocumentPosition and getNodeType
            // use CallShort.
            compareDocumentPosition_mid44 = clazz.GetMethod("compareDocumentPosition" , "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid45 = clazz.GetMethod("getBaseURI" , "()Ljava/lang/String;");
            getChildNodes_mid46 = clazz.GetMethod("getChildNodes" , "()Lorg/w3c/dom/NodeList;");
            getFeature_mid47 = clazz.GetMethod("getFeature" , "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid48 = clazz.GetMethod("getFirstChild" , "()Lorg/w3c/dom/Node;");
            getLastChild_mid49 = clazz.GetMethod("getLastChild" , "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid50 = clazz.GetMethod("getNamespaceURI" , "()Ljava/lang/String;");
            getNextSibling_mid51 = clazz.GetMethod("getNextSibling" , "()Lorg/w3c/dom/Node;");
            getNodeName_mid52 = clazz.GetMethod("getNodeName" , "()Ljava/lang/String;");
            getNodeType_mid53 = clazz.GetMethod("getNodeType" , "()S");
            getNodeValue_mid54 = clazz.GetMethod("getNodeValue" , "()Ljava/lang/String;");
            getOwnerDocument_mid55 = clazz.GetMethod("getOwnerDocument" , "()Lorg/w3c/dom/Document;");
            getParentNode_mid56 = clazz.GetMethod("getParentNode" , "()Lorg/w3c/dom/Node;");
            getPrefix_mid57 = clazz.GetMethod("getPrefix" , "()Ljava/lang/String;");
            getPreviousSibling_mid58 = clazz.GetMethod("getPreviousSibling" , "()Lorg/w3c/dom/Node;");
            getTextContent_mid59 = clazz.GetMethod("getTextContent" , "()Ljava/lang/String;");
            getUserData_mid60 = clazz.GetMethod("getUserData" , "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid61 = clazz.GetMethod("hasAttributes" , "()Z");
            hasChildNodes_mid62 = clazz.GetMethod("hasChildNodes" , "()Z");
            insertBefore_mid63 = clazz.GetMethod("insertBefore" , "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid64 = clazz.GetMethod("isDefaultNamespace" , "(Ljava/lang/String;)Z");
            isEqualNode_mid65 = clazz.GetMethod("isEqualNode" , "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid66 = clazz.GetMethod("isSameNode" , "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid67 = clazz.GetMethod("lookupNamespaceURI" , "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid68 = clazz.GetMethod("lookupPrefix" , "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid69 = clazz.GetMethod("replaceChild" , "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid70 = clazz.GetMethod("setPrefix" , "(Ljava/lang/String;)V");
            setTextContent_mid71 = clazz.GetMethod("setTextContent" , "(Ljava/lang/String;)V");
            // The longest descriptor here: a String, an Object and a UserDataHandler go in and an
            // Object comes out, matching the three-argument setUserData at the end of the class.
            setUserData_mid72 = clazz.GetMethod("setUserData" , "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
        /// <summary>
        /// Wraps a Java reference obtained elsewhere; nothing here creates a Java object. The calls
        /// below reach the Java methods only if the wrapped object provides the methods looked up
        /// in the static constructor.
        /// </summary>
        public HTMLBaseFontElementJNIImpl(JObject other) : base(other) {
        }
        /// <summary>
        /// The new modifier hides a same-named member inherited from the base type, so code that
        /// names this type gets the HTMLBaseFontElement class handle cached by the static
        /// constructor.
        /// </summary>
        public static new JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Calls getSize on the wrapped object and wraps the returned reference in a new
        /// java.lang.String; because of the new, two calls give two distinct C# objects even if
        /// Java returns the same string.
        /// </summary>
        public java.lang.String getSize() {
            java.lang.String __return = new java.lang.String(getSize_mid0.CallObject(this));
            return __return;
        }
        /// <summary>
        /// arg0 goes straight through as the single String argument the setSize descriptor expects;
        /// nothing is checked or converted on the C# side.
        /// </summary>
        public void setSize(java.lang.String arg0) {
            setSize_mid1.CallVoid(this, arg0);
        }
        /// <summary>
        /// Same single-String forwarding as setSize; any validation of the color value is left to
        /// the Java side.
        /// </summary>
        public void setColor(java.lang.String arg0) {
            setColor_mid2.CallVoid(this, arg0);
        }
        public java.lang.String getColor() {
            java.lang.String __return = new java.lang.String(getColor_mid3.CallObject(this));
            return __return;
        }
        /// <summary>
        /// Same shape as getSize: the String reference from Java gets a new wrapper on each call.
        /// </summary>
        public java.lang.String getFace() {
            java.lang.String __return = new java.lang.String(getFace_mid4.CallObject(this));
            return __return;
        }
        public void setFace(java.lang.String arg0) {
            setFace_mid5.CallVoid(this, arg0);
        }
        /// <summary>
        /// getId and the other string getters below repeat this pattern: CallObject with only the
        /// receiver, then a new java.lang.String around the result.
        /// </summary>
        public java.lang.String getId() {
            java.lang.String __return = new java.lang.String(getId_mid6.CallObject(this));
            return __return;
        }
        public java.lang.String getClassName() {
            java.lang.String __return = new java.lang.String(getClassName_mid7.CallObject(this));
            return __return;
        }
        public void setId(java.lang.String arg0) {
            setId_mid8.CallVoid(this, arg0);
        }
        public java.lang.String getTitle() {
            java.lang.String __return = new java.lang.String(getTitle_mid9.CallObject(this));
            return __return;
        }
        public void setTitle(java.lang.String arg0) {
            setTitle_mid10.CallVoid(this, arg0);
        }
        public void setClassName(java.lang.String arg0) {
            setClassName_mid11.CallVoid(this, arg0);
        }
        public void setLang(java.lang.String arg0) {
            setLang_mid12.CallVoid(this, arg0);
        }
        public void setDir(java.lang.String arg0) {
            setDir_mid13.CallVoid(this, arg0);
        }
        public java.lang.String getDir() {
            java.lang.String __return = new java.lang.String(getDir_mid14.CallObject(this));
            return __return;
        }
        public java.lang.String getLang() {
            java.lang.String __return = new java.lang.String(getLang_mid15.CallObject(this));
            return __return;
        }
        /// <summary>
        /// The attribute name in arg0 is the only argument; the returned String reference is
        /// wrapped the same way as the property getters.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0) {
            java.lang.String __return = new java.lang.String(getAttribute_mid16.CallObject(this, arg0));
            return __return;
        }
        /// <summary>
        /// arg0 is sent first and arg1 second, matching the descriptor order; swapping them would
        /// swap the DOM name and value on the Java side.
        /// </summary>
        public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
            setAttribute_mid17.CallVoid(this, arg0, arg1);
        }
        public void removeAttribute(java.lang.String arg0) {
            removeAttribute_mid18.CallVoid(this, arg0);
        }
        /// <summary>
        /// Both strings go through in the order given, matching the two String slots of the
        /// getAttributeNS descriptor.
        /// </summary>
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            java.lang.String __return = new java.lang.String(getAttributeNS_mid19.CallObject(this, arg0, arg1));
            return __return;
        }
        /// <summary>
        /// The Attr reference from Java is wrapped in AttrJNIImpl, the concrete C# type returned
        /// through the Attr interface.
        /// </summary>
        public Attr getAttributeNode(java.lang.String arg0) {
            Attr __return = new AttrJNIImpl(getAttributeNode_mid20.CallObject(this, arg0));
            return __return;
        }
        public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
            Attr __return = new AttrJNIImpl(getAttributeNodeNS_mid21.CallObject(this, arg0, arg1));
            return __return;
        }
        /// <summary>
        /// The NodeList reference is wrapped in NodeListJNIImpl; no items are read or copied by
        /// this method.
        /// </summary>
        public NodeList getElementsByTagName(java.lang.String arg0) {
            NodeList __return = new NodeListJNIImpl(getElementsByTagName_mid22.CallObject(this, arg0));
            return __return;
        }
        public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
            NodeList __return = new NodeListJNIImpl(getElementsByTagNameNS_mid23.CallObject(this, arg0, arg1));
            return __return;
        }
        /// <summary>
        /// Wrapped in TypeInfoJNIImpl to satisfy the TypeInfo return type.
        /// </summary>
        public TypeInfo getSchemaTypeInfo() {
            TypeInfo __return = new TypeInfoJNIImpl(getSchemaTypeInfo_mid24.CallObject(this));
            return __return;
        }
        public java.lang.String getTagName() {
            java.lang.String __return = new java.lang.String(getTagName_mid25.CallObject(this));
            return __return;
        }
        /// <summary>
        /// A primitive result: CallBoolean returns a bool directly, so no wrapper object is made.
        /// </summary>
        public bool hasAttribute(java.lang.String arg0) {
            bool __return = hasAttribute_mid26.CallBoolean(this, arg0);
            return __return;
        }
        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            bool __return = hasAttributeNS_mid27.CallBoolean(this, arg0, arg1);
            return __return;
        }
        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            removeAttributeNS_mid28.CallVoid(this, arg0, arg1);
        }
        /// <summary>
        /// The Attr argument is handed to the call as it is; the returned reference is put into a
        /// new AttrJNIImpl, separate from the C# object passed in.
        /// </summary>
        public Attr removeAttributeNode(Attr arg0) {
            Attr __return = new AttrJNIImpl(removeAttributeNode_mid29.CallObject(this, arg0));
            return __return;
        }
        /// <summary>
        /// Three strings go through in order, matching the three String slots of the setAttributeNS
        /// descriptor.
        /// </summary>
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            setAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
        }
        /// <summary>
        /// Like removeAttributeNode, the result is always put into a fresh AttrJNIImpl.
        /// </summary>
        public Attr setAttributeNode(Attr arg0) {
            Attr __return = new AttrJNIImpl(setAttributeNode_mid31.CallObject(this, arg0));
            return __return;
        }
        public Attr setAttributeNodeNS(Attr arg0) {
            Attr __return = new AttrJNIImpl(setAttributeNodeNS_mid32.CallObject(this, arg0));
            return __return;
        }
        /// <summary>
        /// The C# bool fills the Z slot of the descriptor, after the String name.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1) {
            setIdAttribute_mid33.CallVoid(this, arg0, arg1);
        }
        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
            setIdAttributeNS_mid34.CallVoid(this, arg0, arg1, arg2);
        }
        /// <summary>
        /// An Attr and a bool, in the order of the (Lorg/w3c/dom/Attr;Z)V descriptor.
        /// </summary>
        public void setIdAttributeNode(Attr arg0, bool arg1) {
            setIdAttributeNode_mid35.CallVoid(this, arg0, arg1);
        }
        /// <summary>
        /// No arguments and no result; any effect happens only on the Java object.
        /// </summary>
        public void normalize() {
            normalize_mid36.CallVoid(this);
        }
        /// <summary>
        /// Both strings pass through in order and the Java boolean comes back directly.
        /// </summary>
        public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
            bool __return = isSupported_mid37.CallBoolean(this, arg0, arg1);
            return __return;
        }
        /// <summary>
        /// Wrapped in NamedNodeMapJNIImpl for the NamedNodeMap return type.
        /// </summary>
        public NamedNodeMap getAttributes() {
            NamedNodeMap __return = new NamedNodeMapJNIImpl(getAttributes_mid38.CallObject(this));
            return __return;
        }
        /// <summary>
        /// The result is wrapped as a general NodeJNIImpl, whatever kind of node the Java side
        /// returns.
        /// </summary>
        public Node removeChild(Node arg0) {
            Node __return = new NodeJNIImpl(removeChild_mid39.CallObject(this, arg0));
            return __return;
        }
        public java.lang.String getLocalName() {
            java.lang.String __return = new java.lang.String(getLocalName_mid40.CallObject(this));
            return __return;
        }
        /// <summary>
        /// As with removeChild, the returned node gets a plain NodeJNIImpl wrapper.
        /// </summary>
        public Node appendChild(Node arg0) {
            Node __return = new NodeJNIImpl(appendChild_mid41.CallObject(this, arg0));
            return __return;
        }
        public void setNodeValue(java.lang.String arg0) {
            setNodeValue_mid42.CallVoid(this, arg0);
        }
        /// <summary>
        /// The clone comes back as a plain NodeJNIImpl, so it is not an HTMLBaseFontElementJNIImpl
        /// even when the Java clone is that kind of element.
        /// </summary>
        public Node cloneNode(bool arg0) {
            Node __return = new NodeJNIImpl(cloneNode_mid43.CallObject(this, arg0));
            return __return;
        }
        /// <summary>
        /// CallShort matches the S return code in the descriptor, and the short is returned
        /// unchanged.
        /// </summary>
        public short compareDocumentPosition(Node arg0) {
            short __return = compareDocumentPosition_mid44.CallShort(this, arg0);
            return __return;
        }
        public java.lang.String getBaseURI() {
            java.lang.String __return = new java.lang.String(getBaseURI_mid45.CallObject(this));
            return __return;
        }
        public NodeList getChildNodes() {
            NodeList __return = new NodeListJNIImpl(getChildNodes_mid46.CallObject(this));
            return __return;
        }
        /// <summary>
        /// The result is wrapped only as a java.lang.Object, since the descriptor gives no narrower
        /// type.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
            java.lang.Object __return = new java.lang.Object(getFeature_mid47.CallObject(this, arg0, arg1));
            return __return;
        }
        public Node getFirstChild() {
            Node __return = new NodeJNIImpl(getFirstChild_mid48.CallObject(this));
            return __return;
        }
        public Node getLastChild() {
            Node __return = new NodeJNIImpl(getLastChild_mid49.CallObject(this));
            return __return;
        }
        public java.lang.String getNamespaceURI() {
            java.lang.String __return = new java.lang.String(getNamespaceURI_mid50.CallObject(this));
            return __return;
        }
        public Node getNextSibling() {
            Node __return = new NodeJNIImpl(getNextSibling_mid51.CallObject(this));
            return __return;
        }
        public java.lang.String getNodeName() {
            java.lang.String __return = new java.lang.String(getNodeName_mid52.CallObject(this));
            return __return;
        }
        /// <summary>
        /// The node type arrives as a short through CallShort, with no wrapper involved.
        /// </summary>
        public short getNodeType() {
            short __return = getNodeType_mid53.CallShort(this);
            return __return;
        }
        public java.lang.String getNodeValue() {
            java.lang.String __return = new java.lang.String(getNodeValue_mid54.CallObject(this));
            return __return;
        }
        /// <summary>
        /// The owning document is wrapped in DocumentJNIImpl for the Document return type.
        /// </summary>
        public Document getOwnerDocument() {
            Document __return = new DocumentJNIImpl(getOwnerDocument_mid55.CallObject(this));
            return __return;
        }
        public Node getParentNode() {
            Node __return = new NodeJNIImpl(getParentNode_mid56.CallObject(this));
            return __return;
        }
        public java.lang.String getPrefix() {
            java.lang.String __return = new java.lang.String(getPrefix_mid57.CallObject(this));
            return __return;
        }
        public Node getPreviousSibling() {
            Node __return = new NodeJNIImpl(getPreviousSibling_mid58.CallObject(this));
            return __return;
        }
        public java.lang.String getTextContent() {
            java.lang.String __return = new java.lang.String(getTextContent_mid59.CallObject(this));
            return __return;
        }
        /// <summary>
        /// Like getFeature, the stored value is wrapped only as a java.lang.Object.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0) {
            java.lang.Object __return = new java.lang.Object(getUserData_mid60.CallObject(this, arg0));
            return __return;
        }
        public bool hasAttributes() {
            bool __return = hasAttributes_mid61.CallBoolean(this);
            return __return;
        }
        public bool hasChildNodes() {
            bool __return = hasChildNodes_mid62.CallBoolean(this);
            return __return;
        }
        /// <summary>
        /// arg0 is the node to insert and arg1 the reference child, passed in the descriptor's
        /// order; the returned node is wrapped as NodeJNIImpl.
        /// </summary>
        public Node insertBefore(Node arg0, Node arg1) {
            Node __return = new NodeJNIImpl(insertBefore_mid63.CallObject(this, arg0, arg1));
            return __return;
        }
        public bool isDefaultNamespace(java.lang.String arg0) {
            bool __return = isDefaultNamespace_mid64.CallBoolean(this, arg0);
            return __return;
        }
        public bool isEqualNode(Node arg0) {
            bool __return = isEqualNode_mid65.CallBoolean(this, arg0);
            return __return;
        }
        public bool isSameNode(Node arg0) {
            bool __return = isSameNode_mid66.CallBoolean(this, arg0);
            return __return;
        }
        /// <summary>
        /// The lookup string goes in as the only argument and the String result is wrapped like the
        /// other string getters.
        /// </summary>
        public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
            java.lang.String __return = new java.lang.String(lookupNamespaceURI_mid67.CallObject(this, arg0));
            return __return;
        }
        public java.lang.String lookupPrefix(java.lang.String arg0) {
            java.lang.String __return = new java.lang.String(lookupPrefix_mid68.CallObject(this, arg0));
            return __return;
        }
        /// <summary>
        /// arg0 is the new child and arg1 the child it replaces, in the order the descriptor lists
        /// them; the returned node is wrapped as NodeJNIImpl.
        /// </summary>
        public Node replaceChild(Node arg0, Node arg1) {
            Node __return = new NodeJNIImpl(replaceChild_mid69.CallObject(this, arg0, arg1));
            return __return;
        }
        public void setPrefix(java.lang.String arg0) {
            setPrefix_mid70.CallVoid(this, arg0);
        }
        public void setTextContent(java.lang.String arg0) {
            setTextContent_mid71.CallVoid(this, arg0);
        }
        /// <summary>
        /// All three arguments go through in order, and the Object returned by Java is wrapped as a
        /// java.lang.Object, just like getUserData's result.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
            java.lang.Object __return = new java.lang.Object(setUserData_mid72.CallObject(this, arg0, arg1, arg2));
            return __return;
        }
    }
}
