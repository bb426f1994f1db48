/*
 * Wraps an existing Java object that implements org.w3c.dom.html.HTMLFontElement so that .NET code
 * can call its methods through JNI. The static constructor resolves the Java interface once. It
 * then looks up one method handle per forwarded operation by name and JNI type descriptor, and
 * stores each in a static readonly field. Each public method passes this instance and its
 * arguments to the matching handle, using CallObject, CallVoid, CallBoolean or CallShort according
 * to the Java return type. Object results come back as new .NET proxies such as java.lang.String,
 * AttrJNIImpl or NodeJNIImpl.
 */
using Caffeine.Jni;
namespace org.w3c.dom.html
{
    /// <summary>
    /// Sealed, so no subclass can change how calls are forwarded. The java.lang.Object base
    /// receives the Java reference through the constructor, and each forwarding call passes this
    /// instance as the receiver.
    /// </summary>
    public sealed class HTMLFontElementJNIImpl : java.lang.Object, org.w3c.dom.html.HTMLFontElement
    {
        /// <summary>
        /// Binds the wrapper to a Java object that already exists by handing the reference to the
        /// base class. No Java object is created here. The static handles are resolved once for the
        /// type, before the first instance is constructed, not once per wrapper.
        /// </summary>
        public HTMLFontElementJNIImpl(JObject other) : base(other) { }
        /// <summary>
        /// Resolved Java interface shared by all instances. Every method handle below is looked up
        /// through it, so the static constructor must assign it before any GetMethod call.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Reading this static property runs the static constructor first if it has not run yet, so
        /// callers never see the field before it is assigned.
        /// </summary>
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// One handle per forwarded Java method. Each is static readonly, so it is assigned exactly
        /// once in the static constructor and then shared by every wrapper instance.
        /// </summary>
        private static readonly JMethod getSize_mid0;
        private static readonly JMethod setSize_mid1;
        private static readonly JMethod setColor_mid2;
        private static readonly JMethod getColor_mid3;
        private static readonly JMethod getFace_mid4;
        private static readonly JMethod setFace_mid5;
        /// <summary>
        /// The handles from getId_mid6 to getLang_mid15 cover the id, className, title, lang and
        /// dir properties, each as a getter and setter pair resolved on the same interface.
        /// </summary>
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
        /// <summary>
        /// Attribute handles come in three forms: plain name, namespace-qualified (the NS variants
        /// take one more String) and Attr node.
        /// </summary>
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
        /// <summary>
        /// The remaining handles cover tree navigation, child editing, namespace lookup, node
        /// comparison and user data on the wrapped node.
        /// </summary>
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
        /// Runs once, before the first instance is created or any static member is read. All
        /// lookups are in this one block, so every handle is ready before any forwarding method can
        /// run, and no method looks up a handle itself.
        /// </summary>
        static HTMLFontElementJNIImpl()
        {
            // Uses the slash-separated JNI form of the class name rather than the dotted Java
            // form. All the GetMethod calls that follow go through this reference.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLFontElement");
            // The second argument is a JNI method descriptor: parameter types inside the
            // parentheses, return type after them. Here () means no parameters, and
            // Ljava/lang/String; means a String result, which is why getSize uses CallObject.
            getSize_mid0 = clazz.GetMethod("getSize", "()Ljava/lang/String;");
            // (Ljava/lang/String;)V means one String parameter and V for void, which matches the
            // CallVoid in setSize.
            setSize_mid1 = clazz.GetMethod("setSize", "(Ljava/lang/String;)V");
            setColor_mid2 = clazz.GetMethod("setColor", "(Ljava/lang/String;)V");
            getColor_mid3 = clazz.GetMethod("getColor", "()Ljava/lang/String;");
            getFace_mid4 = clazz.GetMethod("getFace", "()Ljava/lang/String;");
            setFace_mid5 = clazz.GetMethod("setFace", "(Ljava/lang/String;)V");
            // getId and the other properties whose summaries name HTMLElement are looked up
            // through the same HTMLFontElement class reference as the font-specific ones.
            getId_mid6 = clazz.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid7 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid8 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid9 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid10 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid11 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid12 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid13 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid14 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid15 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
            // One String in and one String out. A type inside the parentheses is a parameter; the
            // type after the closing parenthesis is the returned value.
            getAttribute_mid16 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            // Two String parameters written back to back with no separator. Their order must match
            // the arg0, arg1 order that setAttribute passes to CallVoid.
            setAttribute_mid17 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid18 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid19 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            // The return type names the DOM Attr interface, and getAttributeNode wraps the result
            // in AttrJNIImpl to match it.
            getAttributeNode_mid20 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid21 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid22 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid23 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid24 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid25 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            // Z is the JNI code for boolean, so hasAttribute reads its result with CallBoolean
            // instead of CallObject.
            hasAttribute_mid26 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid27 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid28 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid29 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Three Strings in and void out. setAttributeNS passes arg0, arg1 and arg2 in exactly
            // this order.
            setAttributeNS_mid30 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid31 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid32 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Mixed parameters: a String followed by Z (boolean). setIdAttribute forwards its C#
            // bool as the second argument to fill the Z slot.
            setIdAttribute_mid33 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid34 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid35 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid36 = clazz.GetMethod("normalize", "()V");
            isSupported_mid37 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid38 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid39 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid40 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid41 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid42 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            // (Z)Lorg/w3c/dom/Node; means one boolean in and a Node out. cloneNode wraps that Node
            // in NodeJNIImpl.
            cloneNode_mid43 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // S is the JNI code for short. It is matched by CallShort here in
            // compareDocumentPosition and again in the parameterless getNodeType.
            compareDocumentPosition_mid44 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid45 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid46 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            // Returns Ljava/lang/Object;, the most general Java type, so getFeature can only wrap
            // its result as java.lang.Object.
            getFeature_mid47 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid48 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid49 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid50 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid51 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid52 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid53 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid54 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid55 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid56 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid57 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid58 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid59 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid60 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid61 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid62 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid63 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid64 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid65 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid66 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid67 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid68 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid69 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid70 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid71 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // The longest descriptor: String, Object and UserDataHandler in, Object out.
            // setUserData forwards all three arguments in this order.
            setUserData_mid72 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getSize</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getSize()
        {
            java.lang.String ret;
            // CallObject invokes getSize on the Java object this wrapper holds and returns a
            // reference, which is wrapped in a new java.lang.String. Each call builds a fresh
            // proxy, so two calls give two distinct .NET objects.
            ret = new java.lang.String(getSize_mid0.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setSize</summary>
        /// <param name="arg0">java.lang.String</param>

        public void setSize(java.lang.String arg0)
        {
            // Forwards the receiver and arg0 to the Java setter. Nothing is returned, and this
            // class keeps no copy of the value, so a later getSize reads it from the Java side.
            setSize_mid1.CallVoid(this, arg0);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setColor</summary>
        /// <param name="arg0">java.lang.String</param>

        public void setColor(java.lang.String arg0)
        {
            // Same forwarding pattern as setSize with a different handle. The arguments passed
            // here must agree with the (Ljava/lang/String;)V descriptor used to resolve
            // setColor_mid2.
            setColor_mid2.CallVoid(this, arg0);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getColor</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getColor()
        {
            java.lang.String ret;
            // Reads the color value from Java and wraps the returned reference in a fresh
            // java.lang.String proxy.
            ret = new java.lang.String(getColor_mid3.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getFace</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getFace()
        {
            java.lang.String ret;
            // Reads the face value through its own handle and wraps it the same way as the other
            // String getters.
            ret = new java.lang.String(getFace_mid4.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setFace</summary>
        /// <param name="arg0">java.lang.String</param>

        public void setFace(java.lang.String arg0)
        {
            // Passes arg0 as the single String parameter the setFace descriptor expects. There is
            // no return value to wrap.
            setFace_mid5.CallVoid(this, arg0);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLElement#getId</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getId()
        {
            java.lang.String ret;
            // Forwards through getId_mid6, which the static constructor resolved on clazz, and
            // wraps the String result like the font-specific getters.
            ret = new java.lang.String(getId_mid6.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLElement#getClassName</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getClassName()
        {
            java.lang.String ret;
            // Same String-getter pattern using the className handle. A new proxy is built on every
            // call.
            ret = new java.lang.String(getClassName_mid7.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLElement#setId</summary>
        /// <param name="arg0">java.lang.String</param>

        public void setId(java.lang.String arg0)
        {
            // Void setter. arg0 fills the single String slot of the setId descriptor.
            setId_mid8.CallVoid(this, arg0);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLElement#getTitle</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getTitle()
        {
            java.lang.String ret;
            // Reads title through its handle and wraps the reference in java.lang.String.
            ret = new java.lang.String(getTitle_mid9.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLElement#setTitle</summary>
        /// <param name="arg0">java.lang.String</param>

        public void setTitle(java.lang.String arg0)
        {
            // Forwards arg0 unchanged to the Java setTitle method.
            setTitle_mid10.CallVoid(this, arg0);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLElement#setClassName</summary>
        /// <param name="arg0">java.lang.String</param>

        public void setClassName(java.lang.String arg0)
        {
            // Forwards arg0 unchanged to setClassName. Reading the value back later goes through
            // getClassName and the Java object.
            setClassName_mid11.CallVoid(this, arg0);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLElement#setLang</summary>
        /// <param name="arg0">java.lang.String</param>

        public void setLang(java.lang.String arg0)
        {
            // Forwards arg0 to setLang. The value is stored only on the Java side.
            setLang_mid12.CallVoid(this, arg0);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLElement#setDir</summary>
        /// <param name="arg0">java.lang.String</param>

        public void setDir(java.lang.String arg0)
        {
            // Forwards arg0 to setDir, matching the one-String void descriptor.
            setDir_mid13.CallVoid(this, arg0);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLElement#getDir</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getDir()
        {
            java.lang.String ret;
            // Reads dir from Java and returns it as a fresh java.lang.String wrapper.
            ret = new java.lang.String(getDir_mid14.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLElement#getLang</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getLang()
        {
            java.lang.String ret;
            // Reads lang from Java and returns it as a fresh java.lang.String wrapper.
            ret = new java.lang.String(getLang_mid15.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getAttribute</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getAttribute(java.lang.String arg0)
        {
            java.lang.String ret;
            // arg0 is passed straight through as the single String parameter the descriptor
            // expects. The returned reference is wrapped in java.lang.String.
            ret = new java.lang.String(getAttribute_mid16.CallObject(this, arg0));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setAttribute</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <param name="arg1">java.lang.String</param>

        public void setAttribute(java.lang.String arg0, java.lang.String arg1)
        {
            // Argument order matters: arg0 and arg1 fill the two String slots of the descriptor in
            // sequence, so swapping them swaps their roles on the Java side.
            setAttribute_mid17.CallVoid(this, arg0, arg1);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#removeAttribute</summary>
        /// <param name="arg0">java.lang.String</param>

        public void removeAttribute(java.lang.String arg0)
        {
            // Forwards one String to the void removeAttribute method. No result comes back.
            removeAttribute_mid18.CallVoid(this, arg0);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getAttributeNS</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <param name="arg1">java.lang.String</param>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.String ret;
            // Two String arguments go in the order given, and the single String result is wrapped.
            ret = new java.lang.String(getAttributeNS_mid19.CallObject(this, arg0, arg1));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getAttributeNode</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <returns>Returns a org.w3c.dom.Attr.</returns>
        public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
        {
            org.w3c.dom.Attr ret;
            // The result is wrapped in AttrJNIImpl, so the caller receives an object typed as Attr
            // rather than a raw reference.
            ret = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid20.CallObject(this, arg0));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getAttributeNodeNS</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <param name="arg1">java.lang.String</param>
        /// <returns>Returns a org.w3c.dom.Attr.</returns>
        public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
        {
            org.w3c.dom.Attr ret;
            // Namespace-qualified form: two Strings in, an Attr wrapped in AttrJNIImpl out.
            ret = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid21.CallObject(this, arg0, arg1));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getElementsByTagName</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <returns>Returns a org.w3c.dom.NodeList.</returns>
        public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
        {
            org.w3c.dom.NodeList ret;
            // The returned collection is wrapped in NodeListJNIImpl, giving the caller an object
            // typed as NodeList.
            ret = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid22.CallObject(this, arg0));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getElementsByTagNameNS</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <param name="arg1">java.lang.String</param>
        /// <returns>Returns a org.w3c.dom.NodeList.</returns>
        public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
        {
            org.w3c.dom.NodeList ret;
            // Same as getElementsByTagName but with two String arguments forwarded in order.
            ret = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid23.CallObject(this, arg0, arg1));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getSchemaTypeInfo</summary>
        /// <returns>Returns a org.w3c.dom.TypeInfo.</returns>
        public org.w3c.dom.TypeInfo getSchemaTypeInfo()
        {
            org.w3c.dom.TypeInfo ret;
            // Wraps the result in TypeInfoJNIImpl to match the TypeInfo return type in the
            // descriptor.
            ret = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid24.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getTagName</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getTagName()
        {
            java.lang.String ret;
            // Plain String getter. A new java.lang.String proxy is built per call.
            ret = new java.lang.String(getTagName_mid25.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#hasAttribute</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <returns>Returns a bool.</returns>
        public bool hasAttribute(java.lang.String arg0)
        {
            bool ret;
            // CallBoolean returns a C# bool directly, so unlike the object getters no proxy is
            // built.
            ret = hasAttribute_mid26.CallBoolean(this, arg0);
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#hasAttributeNS</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <param name="arg1">java.lang.String</param>
        /// <returns>Returns a bool.</returns>
        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            bool ret;
            // Two Strings in, a bool straight back from CallBoolean with no wrapping.
            ret = hasAttributeNS_mid27.CallBoolean(this, arg0, arg1);
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#removeAttributeNS</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <param name="arg1">java.lang.String</param>

        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            // Forwards both Strings in order to the void removeAttributeNS method.
            removeAttributeNS_mid28.CallVoid(this, arg0, arg1);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#removeAttributeNode</summary>
        /// <param name="arg0">org.w3c.dom.Attr</param>
        /// <returns>Returns a org.w3c.dom.Attr.</returns>
        public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)
        {
            org.w3c.dom.Attr ret;
            // The Attr passed in goes to Java as given, and the Attr that comes back is wrapped in
            // a new AttrJNIImpl, so the returned object is a different .NET instance from arg0.
            ret = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid29.CallObject(this, arg0));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setAttributeNS</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <param name="arg1">java.lang.String</param>
        /// <param name="arg2">java.lang.String</param>

        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            // All three String arguments are forwarded in the order of the descriptor's three
            // String slots.
            setAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setAttributeNode</summary>
        /// <param name="arg0">org.w3c.dom.Attr</param>
        /// <returns>Returns a org.w3c.dom.Attr.</returns>
        public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)
        {
            org.w3c.dom.Attr ret;
            // The node argument is forwarded as given, and the returned Attr is wrapped in a new
            // AttrJNIImpl.
            ret = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid31.CallObject(this, arg0));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setAttributeNodeNS</summary>
        /// <param name="arg0">org.w3c.dom.Attr</param>
        /// <returns>Returns a org.w3c.dom.Attr.</returns>
        public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)
        {
            org.w3c.dom.Attr ret;
            // Same shape as setAttributeNode, using the handle resolved for setAttributeNodeNS.
            ret = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid32.CallObject(this, arg0));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setIdAttribute</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <param name="arg1">bool</param>

        public void setIdAttribute(java.lang.String arg0, bool arg1)
        {
            // arg1, a C# bool, fills the Z slot that follows the String in the descriptor.
            setIdAttribute_mid33.CallVoid(this, arg0, arg1);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setIdAttributeNS</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <param name="arg1">java.lang.String</param>
        /// <param name="arg2">bool</param>

        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
        {
            // Two Strings, then the bool, in the same order as
            // (Ljava/lang/String;Ljava/lang/String;Z)V.
            setIdAttributeNS_mid34.CallVoid(this, arg0, arg1, arg2);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setIdAttributeNode</summary>
        /// <param name="arg0">org.w3c.dom.Attr</param>
        /// <param name="arg1">bool</param>

        public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1)
        {
            // An Attr followed by a bool, matching (Lorg/w3c/dom/Attr;Z)V.
            setIdAttributeNode_mid35.CallVoid(this, arg0, arg1);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#normalize</summary>

        public void normalize()
        {
            // Passes only the receiver, matching the ()V descriptor with no parameters and no
            // result.
            normalize_mid36.CallVoid(this);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#isSupported</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <param name="arg1">java.lang.String</param>
        /// <returns>Returns a bool.</returns>
        public bool isSupported(java.lang.String arg0, java.lang.String arg1)
        {
            bool ret;
            // Two Strings in. The boolean answer is returned directly without wrapping.
            ret = isSupported_mid37.CallBoolean(this, arg0, arg1);
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getAttributes</summary>
        /// <returns>Returns a org.w3c.dom.NamedNodeMap.</returns>
        public org.w3c.dom.NamedNodeMap getAttributes()
        {
            org.w3c.dom.NamedNodeMap ret;
            // Wraps the attribute collection in NamedNodeMapJNIImpl to match the NamedNodeMap
            // return type.
            ret = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid38.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#removeChild</summary>
        /// <param name="arg0">org.w3c.dom.Node</param>
        /// <returns>Returns a org.w3c.dom.Node.</returns>
        public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
        {
            org.w3c.dom.Node ret;
            // Forwards the child node and wraps the returned Node in a new NodeJNIImpl, which is a
            // separate .NET instance from arg0.
            ret = new org.w3c.dom.NodeJNIImpl(removeChild_mid39.CallObject(this, arg0));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getLocalName</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getLocalName()
        {
            java.lang.String ret;
            // String getter with the usual fresh java.lang.String wrapper.
            ret = new java.lang.String(getLocalName_mid40.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#appendChild</summary>
        /// <param name="arg0">org.w3c.dom.Node</param>
        /// <returns>Returns a org.w3c.dom.Node.</returns>
        public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
        {
            org.w3c.dom.Node ret;
            // The node to append goes to Java as given, and the returned Node is wrapped in
            // NodeJNIImpl.
            ret = new org.w3c.dom.NodeJNIImpl(appendChild_mid41.CallObject(this, arg0));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setNodeValue</summary>
        /// <param name="arg0">java.lang.String</param>

        public void setNodeValue(java.lang.String arg0)
        {
            // Forwards one String to the void setNodeValue method.
            setNodeValue_mid42.CallVoid(this, arg0);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#cloneNode</summary>
        /// <param name="arg0">bool</param>
        /// <returns>Returns a org.w3c.dom.Node.</returns>
        public org.w3c.dom.Node cloneNode(bool arg0)
        {
            org.w3c.dom.Node ret;
            // arg0 fills the single Z slot. The returned Node is wrapped in NodeJNIImpl.
            ret = new org.w3c.dom.NodeJNIImpl(cloneNode_mid43.CallObject(this, arg0));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#compareDocumentPosition</summary>
        /// <param name="arg0">org.w3c.dom.Node</param>
        /// <returns>Returns a short.</returns>
        public short compareDocumentPosition(org.w3c.dom.Node arg0)
        {
            short ret;
            // CallShort hands back the Java short directly as a C# short.
            ret = compareDocumentPosition_mid44.CallShort(this, arg0);
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getBaseURI</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getBaseURI()
        {
            java.lang.String ret;
            // String getter for the base URI, wrapped like the others.
            ret = new java.lang.String(getBaseURI_mid45.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getChildNodes</summary>
        /// <returns>Returns a org.w3c.dom.NodeList.</returns>
        public org.w3c.dom.NodeList getChildNodes()
        {
            org.w3c.dom.NodeList ret;
            // Child list result is wrapped in NodeListJNIImpl.
            ret = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid46.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getFeature</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <param name="arg1">java.lang.String</param>
        /// <returns>Returns a java.lang.Object.</returns>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.Object ret;
            // Two Strings in. The result is wrapped only as java.lang.Object, matching the
            // descriptor's Object return type.
            ret = new java.lang.Object(getFeature_mid47.CallObject(this, arg0, arg1));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getFirstChild</summary>
        /// <returns>Returns a org.w3c.dom.Node.</returns>
        public org.w3c.dom.Node getFirstChild()
        {
            org.w3c.dom.Node ret;
            // No parameters. The returned Node is wrapped in NodeJNIImpl.
            ret = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid48.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getLastChild</summary>
        /// <returns>Returns a org.w3c.dom.Node.</returns>
        public org.w3c.dom.Node getLastChild()
        {
            org.w3c.dom.Node ret;
            // Same shape as getFirstChild with the last-child handle.
            ret = new org.w3c.dom.NodeJNIImpl(getLastChild_mid49.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getNamespaceURI</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getNamespaceURI()
        {
            java.lang.String ret;
            // String getter for the namespace URI. A fresh proxy is built per call.
            ret = new java.lang.String(getNamespaceURI_mid50.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getNextSibling</summary>
        /// <returns>Returns a org.w3c.dom.Node.</returns>
        public org.w3c.dom.Node getNextSibling()
        {
            org.w3c.dom.Node ret;
            // Sibling result is wrapped in NodeJNIImpl.
            ret = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid51.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getNodeName</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getNodeName()
        {
            java.lang.String ret;
            // String getter using the node-name handle.
            ret = new java.lang.String(getNodeName_mid52.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getNodeType</summary>
        /// <returns>Returns a short.</returns>
        public short getNodeType()
        {
            short ret;
            // Parameterless call whose short result comes straight from CallShort.
            ret = getNodeType_mid53.CallShort(this);
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getNodeValue</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getNodeValue()
        {
            java.lang.String ret;
            // String getter using the node-value handle.
            ret = new java.lang.String(getNodeValue_mid54.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getOwnerDocument</summary>
        /// <returns>Returns a org.w3c.dom.Document.</returns>
        public org.w3c.dom.Document getOwnerDocument()
        {
            org.w3c.dom.Document ret;
            // The owning document is wrapped in DocumentJNIImpl to match the Document return type.
            ret = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid55.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getParentNode</summary>
        /// <returns>Returns a org.w3c.dom.Node.</returns>
        public org.w3c.dom.Node getParentNode()
        {
            org.w3c.dom.Node ret;
            // Parent result is wrapped in NodeJNIImpl.
            ret = new org.w3c.dom.NodeJNIImpl(getParentNode_mid56.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getPrefix</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getPrefix()
        {
            java.lang.String ret;
            // String getter for the prefix.
            ret = new java.lang.String(getPrefix_mid57.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getPreviousSibling</summary>
        /// <returns>Returns a org.w3c.dom.Node.</returns>
        public org.w3c.dom.Node getPreviousSibling()
        {
            org.w3c.dom.Node ret;
            // Sibling result is wrapped in NodeJNIImpl, mirroring getNextSibling.
            ret = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid58.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getTextContent</summary>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String getTextContent()
        {
            java.lang.String ret;
            // String getter for the text content, wrapped in a fresh proxy.
            ret = new java.lang.String(getTextContent_mid59.CallObject(this));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#getUserData</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <returns>Returns a java.lang.Object.</returns>
        public java.lang.Object getUserData(java.lang.String arg0)
        {
            java.lang.Object ret;
            // One String in. The Object result is wrapped as java.lang.Object.
            ret = new java.lang.Object(getUserData_mid60.CallObject(this, arg0));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#hasAttributes</summary>
        /// <returns>Returns a bool.</returns>
        public bool hasAttributes()
        {
            bool ret;
            // No arguments. The bool comes back directly from CallBoolean.
            ret = hasAttributes_mid61.CallBoolean(this);
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#hasChildNodes</summary>
        /// <returns>Returns a bool.</returns>
        public bool hasChildNodes()
        {
            bool ret;
            // No arguments. The bool comes back directly from CallBoolean.
            ret = hasChildNodes_mid62.CallBoolean(this);
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#insertBefore</summary>
        /// <param name="arg0">org.w3c.dom.Node</param>
        /// <param name="arg1">org.w3c.dom.Node</param>
        /// <returns>Returns a org.w3c.dom.Node.</returns>
        public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        {
            org.w3c.dom.Node ret;
            // arg0 and arg1 go to Java in this order, matching the two Node slots of the
            // descriptor. The returned Node is wrapped.
            ret = new org.w3c.dom.NodeJNIImpl(insertBefore_mid63.CallObject(this, arg0, arg1));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#isDefaultNamespace</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <returns>Returns a bool.</returns>
        public bool isDefaultNamespace(java.lang.String arg0)
        {
            bool ret;
            // One String in, and the boolean result from Java is returned unchanged.
            ret = isDefaultNamespace_mid64.CallBoolean(this, arg0);
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#isEqualNode</summary>
        /// <param name="arg0">org.w3c.dom.Node</param>
        /// <returns>Returns a bool.</returns>
        public bool isEqualNode(org.w3c.dom.Node arg0)
        {
            bool ret;
            // Passes arg0 to the Java side and returns its boolean answer. No comparison is done
            // in .NET.
            ret = isEqualNode_mid65.CallBoolean(this, arg0);
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#isSameNode</summary>
        /// <param name="arg0">org.w3c.dom.Node</param>
        /// <returns>Returns a bool.</returns>
        public bool isSameNode(org.w3c.dom.Node arg0)
        {
            bool ret;
            // Same forwarding as isEqualNode through its own handle. The answer is computed on the
            // Java side.
            ret = isSameNode_mid66.CallBoolean(this, arg0);
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#lookupNamespaceURI</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String lookupNamespaceURI(java.lang.String arg0)
        {
            java.lang.String ret;
            // One String in, with the String result wrapped in java.lang.String.
            ret = new java.lang.String(lookupNamespaceURI_mid67.CallObject(this, arg0));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#lookupPrefix</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <returns>Returns a java.lang.String.</returns>
        public java.lang.String lookupPrefix(java.lang.String arg0)
        {
            java.lang.String ret;
            // Same shape as lookupNamespaceURI, using the prefix handle.
            ret = new java.lang.String(lookupPrefix_mid68.CallObject(this, arg0));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#replaceChild</summary>
        /// <param name="arg0">org.w3c.dom.Node</param>
        /// <param name="arg1">org.w3c.dom.Node</param>
        /// <returns>Returns a org.w3c.dom.Node.</returns>
        public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        {
            org.w3c.dom.Node ret;
            // Both nodes are forwarded in argument order, and the returned Node is wrapped in a
            // new NodeJNIImpl.
            ret = new org.w3c.dom.NodeJNIImpl(replaceChild_mid69.CallObject(this, arg0, arg1));
            return ret;
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setPrefix</summary>
        /// <param name="arg0">java.lang.String</param>

        public void setPrefix(java.lang.String arg0)
        {
            // Forwards one String to the void setPrefix method.
            setPrefix_mid70.CallVoid(this, arg0);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setTextContent</summary>
        /// <param name="arg0">java.lang.String</param>

        public void setTextContent(java.lang.String arg0)
        {
            // Forwards one String to the void setTextContent method. Later reads go through
            // getTextContent.
            setTextContent_mid71.CallVoid(this, arg0);
        }
        /// <summary>Corresponds to calling org.w3c.dom.html.HTMLFontElement#setUserData</summary>
        /// <param name="arg0">java.lang.String</param>
        /// <param name="arg1">java.lang.Object</param>
        /// <param name="arg2">org.w3c.dom.UserDataHandler</param>
        /// <returns>Returns a java.lang.Object.</returns>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
        {
            java.lang.Object ret;
            // All three arguments are forwarded in descriptor order, and the Object result is
            // wrapped as java.lang.Object.
            ret = new java.lang.Object(setUserData_mid72.CallObject(this, arg0, arg1, arg2));
            return ret;
        }
    }
}
