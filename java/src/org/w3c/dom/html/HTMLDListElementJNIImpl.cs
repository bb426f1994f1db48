/*
 * Lets C# code drive a Java HTML definition-list element through JNI by holding a reference to the
 * Java object and forwarding each call to it. The static constructor resolves the Java interface
 * by name once, then looks up a method handle for each wrapped method by name and JNI type
 * descriptor and keeps it in a static readonly field. Each instance method passes this object plus
 * its arguments to its handle's typed call (CallBoolean, CallShort, CallVoid or CallObject). Calls
 * returning a Java object build a fresh C# proxy of the declared return type around the result.
 * Only the class and method handles are shared across instances; each instance carries just the
 * Java reference held by its base class.
 */
namespace org.w3c.dom.html {
    /// <summary>
    /// Sealed proxy that implements the definition-list, HTML element, element and node interfaces,
    /// so one wrapper can be handed to code expecting any of those views. The methods keep no C#
    /// state of their own; the Java object behind the reference holds all element data.
    /// </summary>
    public sealed class HTMLDListElementJNIImpl : java.lang.Object, HTMLDListElement, HTMLElement, Element, Node {
        /// <summary>
        /// Handle for the Java interface, resolved once in the static constructor. Every method
        /// handle below is looked up on this class, so it must name a type that declares or
        /// inherits each listed method.
        /// </summary>
        static readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Wraps an existing Java reference; no Java object is created here. The wrapped object
        /// must implement the interface in clazz, because every method call uses handles resolved
        /// against it.
        /// </summary>
        public HTMLDListElementJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
        /// <summary>
        /// Gives other code the same resolved class handle, so the interface does not have to be
        /// looked up again by name.
        /// </summary>
        public static Caffeine.Jni.JClass JClass { get { return clazz; } }

        /// <summary>
        /// Uses CallBoolean because the descriptor for this handle is "()Z", which means no
        /// arguments and a Java boolean result. The call method must match the descriptor's return
        /// type.
        /// </summary>
        public bool getCompact () {
            return getCompact_mid0.CallBoolean(this);
        }
        /// <summary>
        /// Method handle set once by the static constructor and then only read. The numeric suffix
        /// on each handle field is a unique index that follows the lookup order in the static
        /// constructor; it has no other meaning.
        /// </summary>
        static readonly Caffeine.Jni.JMethod getCompact_mid0;
        /// <summary>
        /// Passes the C# bool as the single JNI argument, which matches the "(Z)V" descriptor: one
        /// boolean in, nothing back.
        /// </summary>
        public void setCompact (bool arg0) {
            setCompact_mid1.CallVoid(this , arg0);
        }
        static readonly Caffeine.Jni.JMethod setCompact_mid1;
        /// <summary>
        /// The Java string comes back as a raw object reference and is wrapped in a new
        /// java.lang.String proxy, so each call returns a separate wrapper even when the Java value
        /// is unchanged.
        /// </summary>
        public java.lang.String getId () {
            return new java.lang.String(getId_mid2.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getId_mid2;
        public java.lang.String getClassName () {
            return new java.lang.String(getClassName_mid3.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getClassName_mid3;
        /// <summary>
        /// The java.lang.String proxy is passed as the JNI argument as it is; no conversion from a
        /// C# string happens in this method.
        /// </summary>
        public void setId (java.lang.String arg0) {
            setId_mid4.CallVoid(this , arg0);
        }
        static readonly Caffeine.Jni.JMethod setId_mid4;
        public java.lang.String getTitle () {
            return new java.lang.String(getTitle_mid5.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getTitle_mid5;
        public void setTitle (java.lang.String arg0) {
            setTitle_mid6.CallVoid(this , arg0);
        }
        static readonly Caffeine.Jni.JMethod setTitle_mid6;
        public void setClassName (java.lang.String arg0) {
            setClassName_mid7.CallVoid(this , arg0);
        }
        static readonly Caffeine.Jni.JMethod setClassName_mid7;
        public void setLang (java.lang.String arg0) {
            setLang_mid8.CallVoid(this , arg0);
        }
        static readonly Caffeine.Jni.JMethod setLang_mid8;
        public void setDir (java.lang.String arg0) {
            setDir_mid9.CallVoid(this , arg0);
        }
        static readonly Caffeine.Jni.JMethod setDir_mid9;
        public java.lang.String getDir () {
            return new java.lang.String(getDir_mid10.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getDir_mid10;
        public java.lang.String getLang () {
            return new java.lang.String(getLang_mid11.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getLang_mid11;
        /// <summary>
        /// Arguments follow the instance in the order the descriptor lists them. For example,
        /// "(Ljava/lang/String;)Ljava/lang/String;" takes one string and returns one, so swapping
        /// or dropping an argument here would no longer match that descriptor.
        /// </summary>
        public java.lang.String getAttribute (java.lang.String arg0) {
            return new java.lang.String(getAttribute_mid12.CallObject(this, arg0));
        }
        static readonly Caffeine.Jni.JMethod getAttribute_mid12;
        /// <summary>
        /// Two string arguments in order (name, then value) match
        /// "(Ljava/lang/String;Ljava/lang/String;)V".
        /// </summary>
        public void setAttribute (java.lang.String arg0, java.lang.String arg1) {
            setAttribute_mid13.CallVoid(this , arg0 , arg1);
        }
        static readonly Caffeine.Jni.JMethod setAttribute_mid13;
        public void removeAttribute (java.lang.String arg0) {
            removeAttribute_mid14.CallVoid(this , arg0);
        }
        static readonly Caffeine.Jni.JMethod removeAttribute_mid14;
        /// <summary>
        /// The two strings go to Java in the order given here, the same order as the two string
        /// parameters in the descriptor.
        /// </summary>
        public java.lang.String getAttributeNS (java.lang.String arg0, java.lang.String arg1) {
            return new java.lang.String(getAttributeNS_mid15.CallObject(this, arg0, arg1));
        }
        static readonly Caffeine.Jni.JMethod getAttributeNS_mid15;
        /// <summary>
        /// The C# result is always an AttrJNIImpl, because the wrapper type is chosen from the
        /// declared Java return type "Lorg/w3c/dom/Attr;" and not from the runtime object.
        /// </summary>
        public Attr getAttributeNode (java.lang.String arg0) {
            return new AttrJNIImpl(getAttributeNode_mid16.CallObject(this, arg0));
        }
        static readonly Caffeine.Jni.JMethod getAttributeNode_mid16;
        public Attr getAttributeNodeNS (java.lang.String arg0, java.lang.String arg1) {
            return new AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, arg0, arg1));
        }
        static readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid17;
        /// <summary>
        /// The returned node list is wrapped as NodeListJNIImpl; every later read of it is another
        /// JNI call through that proxy.
        /// </summary>
        public NodeList getElementsByTagName (java.lang.String arg0) {
            return new NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, arg0));
        }
        static readonly Caffeine.Jni.JMethod getElementsByTagName_mid18;
        public NodeList getElementsByTagNameNS (java.lang.String arg0, java.lang.String arg1) {
            return new NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, arg0, arg1));
        }
        static readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid19;
        /// <summary>
        /// Returns a TypeInfoJNIImpl around the Java result, matching the
        /// "()Lorg/w3c/dom/TypeInfo;" descriptor.
        /// </summary>
        public TypeInfo getSchemaTypeInfo () {
            return new TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid20;
        public java.lang.String getTagName () {
            return new java.lang.String(getTagName_mid21.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getTagName_mid21;
        public bool hasAttribute (java.lang.String arg0) {
            return hasAttribute_mid22.CallBoolean(this, arg0);
        }
        static readonly Caffeine.Jni.JMethod hasAttribute_mid22;
        public bool hasAttributeNS (java.lang.String arg0, java.lang.String arg1) {
            return hasAttributeNS_mid23.CallBoolean(this, arg0, arg1);
        }
        static readonly Caffeine.Jni.JMethod hasAttributeNS_mid23;
        public void removeAttributeNS (java.lang.String arg0, java.lang.String arg1) {
            removeAttributeNS_mid24.CallVoid(this , arg0 , arg1);
        }
        static readonly Caffeine.Jni.JMethod removeAttributeNS_mid24;
        /// <summary>
        /// An Attr interface value is passed straight into CallObject as the JNI argument, and the
        /// returned node is wrapped in a new AttrJNIImpl, not the object passed in.
        /// </summary>
        public Attr removeAttributeNode (Attr arg0) {
            return new AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, arg0));
        }
        static readonly Caffeine.Jni.JMethod removeAttributeNode_mid25;
        /// <summary>
        /// Three strings in order match the three-string "V" descriptor; changing this argument
        /// list means changing the lookup string as well.
        /// </summary>
        public void setAttributeNS (java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            setAttributeNS_mid26.CallVoid(this , arg0 , arg1 , arg2);
        }
        static readonly Caffeine.Jni.JMethod setAttributeNS_mid26;
        public Attr setAttributeNode (Attr arg0) {
            return new AttrJNIImpl(setAttributeNode_mid27.CallObject(this, arg0));
        }
        static readonly Caffeine.Jni.JMethod setAttributeNode_mid27;
        public Attr setAttributeNodeNS (Attr arg0) {
            return new AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, arg0));
        }
        static readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid28;
        /// <summary>
        /// Mixes a string and a bool, matching "(Ljava/lang/String;Z)V"; the bool becomes a JNI
        /// boolean.
        /// </summary>
        public void setIdAttribute (java.lang.String arg0, bool arg1) {
            setIdAttribute_mid29.CallVoid(this , arg0 , arg1);
        }
        static readonly Caffeine.Jni.JMethod setIdAttribute_mid29;
        public void setIdAttributeNS (java.lang.String arg0, java.lang.String arg1, bool arg2) {
            setIdAttributeNS_mid30.CallVoid(this , arg0 , arg1 , arg2);
        }
        static readonly Caffeine.Jni.JMethod setIdAttributeNS_mid30;
        public void setIdAttributeNode (Attr arg0, bool arg1) {
            setIdAttributeNode_mid31.CallVoid(this , arg0 , arg1);
        }
        static readonly Caffeine.Jni.JMethod setIdAttributeNode_mid31;
        /// <summary>
        /// Takes no arguments and returns nothing, so only the instance is passed, matching "()V".
        /// </summary>
        public void normalize () {
            normalize_mid32.CallVoid(this);
        }
        static readonly Caffeine.Jni.JMethod normalize_mid32;
        public bool isSupported (java.lang.String arg0, java.lang.String arg1) {
            return isSupported_mid33.CallBoolean(this, arg0, arg1);
        }
        static readonly Caffeine.Jni.JMethod isSupported_mid33;
        /// <summary>
        /// The attribute map is wrapped as NamedNodeMapJNIImpl, the proxy type for the
        /// "Lorg/w3c/dom/NamedNodeMap;" return descriptor.
        /// </summary>
        public NamedNodeMap getAttributes () {
            return new NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getAttributes_mid34;
        /// <summary>
        /// Whatever kind of node the Java side returns, the C# result is a NodeJNIImpl, because the
        /// descriptor declares a Node return. The same holds for every other method here whose Java
        /// return type is Node.
        /// </summary>
        public Node removeChild (Node arg0) {
            return new NodeJNIImpl(removeChild_mid35.CallObject(this, arg0));
        }
        static readonly Caffeine.Jni.JMethod removeChild_mid35;
        public java.lang.String getLocalName () {
            return new java.lang.String(getLocalName_mid36.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getLocalName_mid36;
        public Node appendChild (Node arg0) {
            return new NodeJNIImpl(appendChild_mid37.CallObject(this, arg0));
        }
        static readonly Caffeine.Jni.JMethod appendChild_mid37;
        public void setNodeValue (java.lang.String arg0) {
            setNodeValue_mid38.CallVoid(this , arg0);
        }
        static readonly Caffeine.Jni.JMethod setNodeValue_mid38;
        /// <summary>
        /// The bool goes in as the single "Z" argument of "(Z)Lorg/w3c/dom/Node;", and the clone
        /// comes back wrapped as a new NodeJNIImpl.
        /// </summary>
        public Node cloneNode (bool arg0) {
            return new NodeJNIImpl(cloneNode_mid39.CallObject(this, arg0));
        }
        static readonly Caffeine.Jni.JMethod cloneNode_mid39;
        /// <summary>
        /// CallShort matches the "S" return in "(Lorg/w3c/dom/Node;)S"; the Java short maps
        /// straight to a C# short.
        /// </summary>
        public short compareDocumentPosition (Node arg0) {
            return compareDocumentPosition_mid40.CallShort(this, arg0);
        }
        static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid40;
        public java.lang.String getBaseURI () {
            return new java.lang.String(getBaseURI_mid41.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getBaseURI_mid41;
        public NodeList getChildNodes () {
            return new NodeListJNIImpl(getChildNodes_mid42.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getChildNodes_mid42;
        /// <summary>
        /// Returns a plain java.lang.Object proxy because the descriptor's return type is
        /// java/lang/Object; a more specific wrapper must be built by the caller.
        /// </summary>
        public java.lang.Object getFeature (java.lang.String arg0, java.lang.String arg1) {
            return new java.lang.Object(getFeature_mid43.CallObject(this, arg0, arg1));
        }
        static readonly Caffeine.Jni.JMethod getFeature_mid43;
        public Node getFirstChild () {
            return new NodeJNIImpl(getFirstChild_mid44.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getFirstChild_mid44;
        public Node getLastChild () {
            return new NodeJNIImpl(getLastChild_mid45.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getLastChild_mid45;
        public java.lang.String getNamespaceURI () {
            return new java.lang.String(getNamespaceURI_mid46.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getNamespaceURI_mid46;
        public Node getNextSibling () {
            return new NodeJNIImpl(getNextSibling_mid47.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getNextSibling_mid47;
        public java.lang.String getNodeName () {
            return new java.lang.String(getNodeName_mid48.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getNodeName_mid48;
        /// <summary>
        /// Read with CallShort to match the "()S" descriptor, so the node type arrives as a C#
        /// short.
        /// </summary>
        public short getNodeType () {
            return getNodeType_mid49.CallShort(this);
        }
        static readonly Caffeine.Jni.JMethod getNodeType_mid49;
        public java.lang.String getNodeValue () {
            return new java.lang.String(getNodeValue_mid50.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getNodeValue_mid50;
        /// <summary>
        /// The owner document is wrapped as DocumentJNIImpl, as the "Lorg/w3c/dom/Document;" return
        /// in its descriptor requires.
        /// </summary>
        public Document getOwnerDocument () {
            return new DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getOwnerDocument_mid51;
        public Node getParentNode () {
            return new NodeJNIImpl(getParentNode_mid52.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getParentNode_mid52;
        public java.lang.String getPrefix () {
            return new java.lang.String(getPrefix_mid53.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getPrefix_mid53;
        public Node getPreviousSibling () {
            return new NodeJNIImpl(getPreviousSibling_mid54.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getPreviousSibling_mid54;
        public java.lang.String getTextContent () {
            return new java.lang.String(getTextContent_mid55.CallObject(this));
        }
        static readonly Caffeine.Jni.JMethod getTextContent_mid55;
        /// <summary>
        /// The user data value is wrapped as a generic java.lang.Object proxy, since the descriptor
        /// returns java/lang/Object.
        /// </summary>
        public java.lang.Object getUserData (java.lang.String arg0) {
            return new java.lang.Object(getUserData_mid56.CallObject(this, arg0));
        }
        static readonly Caffeine.Jni.JMethod getUserData_mid56;
        public bool hasAttributes () {
            return hasAttributes_mid57.CallBoolean(this);
        }
        static readonly Caffeine.Jni.JMethod hasAttributes_mid57;
        public bool hasChildNodes () {
            return hasChildNodes_mid58.CallBoolean(this);
        }
        static readonly Caffeine.Jni.JMethod hasChildNodes_mid58;
        /// <summary>
        /// Both node arguments go to Java in the order given here, which is the order in the
        /// two-Node descriptor.
        /// </summary>
        public Node insertBefore (Node arg0, Node arg1) {
            return new NodeJNIImpl(insertBefore_mid59.CallObject(this, arg0, arg1));
        }
        static readonly Caffeine.Jni.JMethod insertBefore_mid59;
        public bool isDefaultNamespace (java.lang.String arg0) {
            return isDefaultNamespace_mid60.CallBoolean(this, arg0);
        }
        static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid60;
        /// <summary>
        /// Passes the other node as the single "Lorg/w3c/dom/Node;" argument and reads a JNI
        /// boolean back.
        /// </summary>
        public bool isEqualNode (Node arg0) {
            return isEqualNode_mid61.CallBoolean(this, arg0);
        }
        static readonly Caffeine.Jni.JMethod isEqualNode_mid61;
        public bool isSameNode (Node arg0) {
            return isSameNode_mid62.CallBoolean(this, arg0);
        }
        static readonly Caffeine.Jni.JMethod isSameNode_mid62;
        public java.lang.String lookupNamespaceURI (java.lang.String arg0) {
            return new java.lang.String(lookupNamespaceURI_mid63.CallObject(this, arg0));
        }
        static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid63;
        public java.lang.String lookupPrefix (java.lang.String arg0) {
            return new java.lang.String(lookupPrefix_mid64.CallObject(this, arg0));
        }
        static readonly Caffeine.Jni.JMethod lookupPrefix_mid64;
        /// <summary>
        /// Passes the two node arguments in the order given and wraps the node Java returns as a
        /// new NodeJNIImpl.
        /// </summary>
        public Node replaceChild (Node arg0, Node arg1) {
            return new NodeJNIImpl(replaceChild_mid65.CallObject(this, arg0, arg1));
        }
        static readonly Caffeine.Jni.JMethod replaceChild_mid65;
        public void setPrefix (java.lang.String arg0) {
            setPrefix_mid66.CallVoid(this , arg0);
        }
        static readonly Caffeine.Jni.JMethod setPrefix_mid66;
        public void setTextContent (java.lang.String arg0) {
            setTextContent_mid67.CallVoid(this , arg0);
        }
        static readonly Caffeine.Jni.JMethod setTextContent_mid67;
        /// <summary>
        /// Three arguments (string key, object value, handler) go to Java in descriptor order, and
        /// the object Java returns is wrapped as a java.lang.Object proxy.
        /// </summary>
        public java.lang.Object setUserData (java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
            return new java.lang.Object(setUserData_mid68.CallObject(this, arg0, arg1, arg2));
        }
        /// <summary>
        /// Adding a wrapped method takes three matching edits: a static handle field, a forwarding
        /// method that uses the call method for the return type, and a GetMethod line in the static
        /// constructor with the exact JNI descriptor.
        /// </summary>
        static readonly Caffeine.Jni.JMethod setUserData_mid68;
        /// <summary>
        /// Runs once, before the first use of the type, and fills every handle field before any
        /// forwarding method can run. If the class lookup or any method lookup throws here, C#
        /// raises a type initializer exception and the type cannot be used again in that
        /// application domain.
        /// </summary>
        static HTMLDListElementJNIImpl () {
            // JNI class names use slashes instead of dots, so the interface is named in slash
            // form; each later lookup depends on this handle.
            clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLDListElement");
            // Each descriptor lists parameter types in parentheses, then the return type: Z is
            // boolean, S is short, V is void, and L...; is an object type. Here "()Z" means no
            // parameters and a boolean result.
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
            // Example descriptor: "(Ljava/lang/String;)Ljava/lang/String;" has one string
            // parameter and a string result, which is why getAttribute passes one argument and
            // wraps the result in a java.lang.String.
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
            // Three string parameters and a void result; setAttributeNS above passes exactly three
            // arguments to match.
            setAttributeNS_mid26 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid27 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid28 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // The boolean after the string in "(Ljava/lang/String;Z)V" lines up with
            // setIdAttribute's bool parameter.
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
            // The "S" at the end selects a short result, which is why compareDocumentPosition
            // reads it with CallShort.
            compareDocumentPosition_mid40 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid41 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid42 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            getFeature_mid43 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid44 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid45 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid46 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid47 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid48 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            // "()S" again calls for a short result, so getNodeType also uses CallShort.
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
            // Last lookup: three parameters and an object result, matching setUserData's three
            // arguments and its java.lang.Object wrapper.
            setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
        
    }
}
