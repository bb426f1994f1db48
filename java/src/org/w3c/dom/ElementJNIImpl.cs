namespace org.w3c.dom {
    
    
    /// <summary>Wrapper class for org.w3c.dom.Element</summary>
    /// <remarks>
    ///     The Element interface represents an element in an HTML or XML document.
    ///     Elements may have attributes associated with them; since the Element
    ///     interface inherits from Node,the generic Node interface attribute
    ///     attributes may be used to retrieve the set of all attributes for an
    ///     element.  There are methods on the Element interface to retrieve either
    ///     an Attr object by name or an attribute value by name.  In XML, where an
    ///     attribute value may contain entity references, an Attr object should be
    ///     retrieved to examine the possibly fairly complex sub-tree representing
    ///     the attribute value.  On the other hand, in HTML, where all attributes
    ///     have simple string values, methods to directly access an attribute
    ///     value can safely be used as a convenience.
    ///     <p>See also the <a href='http://www.w3.org/TR/2003/WD-DOM-Level-3-Core-20030226'>Document Object Model (DOM) Level 3 Core Specification</a>.
    ///     @since 1.5, DOM Level 3
    /// </remarks>
    public sealed class ElementJNIImpl : java.lang.Object, Element, Node {
        
        /// <summary>The JClass representing the org.w3c.dom.Element class.</summary>
        private static Caffeine.Jni.JClass clazz;
        
        /// <summary>Method ID (mid) for method java.lang.String getAttribute(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod getAttribute_mid0;
        
        /// <summary>Method ID (mid) for method void setAttribute(java.lang.String, java.lang.String)</summary>
        private static Caffeine.Jni.JMethod setAttribute_mid1;
        
        /// <summary>Method ID (mid) for method void removeAttribute(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod removeAttribute_mid2;
        
        /// <summary>Method ID (mid) for method java.lang.String getAttributeNS(java.lang.String, java.lang.String)</summary>
        private static Caffeine.Jni.JMethod getAttributeNS_mid3;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Attr getAttributeNode(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod getAttributeNode_mid4;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Attr getAttributeNodeNS(java.lang.String, java.lang.String)</summary>
        private static Caffeine.Jni.JMethod getAttributeNodeNS_mid5;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.NodeList getElementsByTagName(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod getElementsByTagName_mid6;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String, java.lang.String)</summary>
        private static Caffeine.Jni.JMethod getElementsByTagNameNS_mid7;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.TypeInfo getSchemaTypeInfo()</summary>
        private static Caffeine.Jni.JMethod getSchemaTypeInfo_mid8;
        
        /// <summary>Method ID (mid) for method java.lang.String getTagName()</summary>
        private static Caffeine.Jni.JMethod getTagName_mid9;
        
        /// <summary>Method ID (mid) for method boolean hasAttribute(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod hasAttribute_mid10;
        
        /// <summary>Method ID (mid) for method boolean hasAttributeNS(java.lang.String, java.lang.String)</summary>
        private static Caffeine.Jni.JMethod hasAttributeNS_mid11;
        
        /// <summary>Method ID (mid) for method void removeAttributeNS(java.lang.String, java.lang.String)</summary>
        private static Caffeine.Jni.JMethod removeAttributeNS_mid12;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr)</summary>
        private static Caffeine.Jni.JMethod removeAttributeNode_mid13;
        
        /// <summary>Method ID (mid) for method void setAttributeNS(java.lang.String, java.lang.String, java.lang.String)</summary>
        private static Caffeine.Jni.JMethod setAttributeNS_mid14;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr)</summary>
        private static Caffeine.Jni.JMethod setAttributeNode_mid15;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr)</summary>
        private static Caffeine.Jni.JMethod setAttributeNodeNS_mid16;
        
        /// <summary>Method ID (mid) for method void setIdAttribute(java.lang.String, boolean)</summary>
        private static Caffeine.Jni.JMethod setIdAttribute_mid17;
        
        /// <summary>Method ID (mid) for method void setIdAttributeNS(java.lang.String, java.lang.String, boolean)</summary>
        private static Caffeine.Jni.JMethod setIdAttributeNS_mid18;
        
        /// <summary>Method ID (mid) for method void setIdAttributeNode(org.w3c.dom.Attr, boolean)</summary>
        private static Caffeine.Jni.JMethod setIdAttributeNode_mid19;
        
        /// <summary>Method ID (mid) for method void normalize()</summary>
        private static Caffeine.Jni.JMethod normalize_mid20;
        
        /// <summary>Method ID (mid) for method boolean isSupported(java.lang.String, java.lang.String)</summary>
        private static Caffeine.Jni.JMethod isSupported_mid21;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.NamedNodeMap getAttributes()</summary>
        private static Caffeine.Jni.JMethod getAttributes_mid22;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Node removeChild(org.w3c.dom.Node)</summary>
        private static Caffeine.Jni.JMethod removeChild_mid23;
        
        /// <summary>Method ID (mid) for method java.lang.String getLocalName()</summary>
        private static Caffeine.Jni.JMethod getLocalName_mid24;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Node appendChild(org.w3c.dom.Node)</summary>
        private static Caffeine.Jni.JMethod appendChild_mid25;
        
        /// <summary>Method ID (mid) for method void setNodeValue(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod setNodeValue_mid26;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Node cloneNode(boolean)</summary>
        private static Caffeine.Jni.JMethod cloneNode_mid27;
        
        /// <summary>Method ID (mid) for method short compareDocumentPosition(org.w3c.dom.Node)</summary>
        private static Caffeine.Jni.JMethod compareDocumentPosition_mid28;
        
        /// <summary>Method ID (mid) for method java.lang.String getBaseURI()</summary>
        private static Caffeine.Jni.JMethod getBaseURI_mid29;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.NodeList getChildNodes()</summary>
        private static Caffeine.Jni.JMethod getChildNodes_mid30;
        
        /// <summary>Method ID (mid) for method java.lang.Object getFeature(java.lang.String, java.lang.String)</summary>
        private static Caffeine.Jni.JMethod getFeature_mid31;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Node getFirstChild()</summary>
        private static Caffeine.Jni.JMethod getFirstChild_mid32;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Node getLastChild()</summary>
        private static Caffeine.Jni.JMethod getLastChild_mid33;
        
        /// <summary>Method ID (mid) for method java.lang.String getNamespaceURI()</summary>
        private static Caffeine.Jni.JMethod getNamespaceURI_mid34;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Node getNextSibling()</summary>
        private static Caffeine.Jni.JMethod getNextSibling_mid35;
        
        /// <summary>Method ID (mid) for method java.lang.String getNodeName()</summary>
        private static Caffeine.Jni.JMethod getNodeName_mid36;
        
        /// <summary>Method ID (mid) for method short getNodeType()</summary>
        private static Caffeine.Jni.JMethod getNodeType_mid37;
        
        /// <summary>Method ID (mid) for method java.lang.String getNodeValue()</summary>
        private static Caffeine.Jni.JMethod getNodeValue_mid38;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Document getOwnerDocument()</summary>
        private static Caffeine.Jni.JMethod getOwnerDocument_mid39;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Node getParentNode()</summary>
        private static Caffeine.Jni.JMethod getParentNode_mid40;
        
        /// <summary>Method ID (mid) for method java.lang.String getPrefix()</summary>
        private static Caffeine.Jni.JMethod getPrefix_mid41;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Node getPreviousSibling()</summary>
        private static Caffeine.Jni.JMethod getPreviousSibling_mid42;
        
        /// <summary>Method ID (mid) for method java.lang.String getTextContent()</summary>
        private static Caffeine.Jni.JMethod getTextContent_mid43;
        
        /// <summary>Method ID (mid) for method java.lang.Object getUserData(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod getUserData_mid44;
        
        /// <summary>Method ID (mid) for method boolean hasAttributes()</summary>
        private static Caffeine.Jni.JMethod hasAttributes_mid45;
        
        /// <summary>Method ID (mid) for method boolean hasChildNodes()</summary>
        private static Caffeine.Jni.JMethod hasChildNodes_mid46;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Node insertBefore(org.w3c.dom.Node, org.w3c.dom.Node)</summary>
        private static Caffeine.Jni.JMethod insertBefore_mid47;
        
        /// <summary>Method ID (mid) for method boolean isDefaultNamespace(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod isDefaultNamespace_mid48;
        
        /// <summary>Method ID (mid) for method boolean isEqualNode(org.w3c.dom.Node)</summary>
        private static Caffeine.Jni.JMethod isEqualNode_mid49;
        
        /// <summary>Method ID (mid) for method boolean isSameNode(org.w3c.dom.Node)</summary>
        private static Caffeine.Jni.JMethod isSameNode_mid50;
        
        /// <summary>Method ID (mid) for method java.lang.String lookupNamespaceURI(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod lookupNamespaceURI_mid51;
        
        /// <summary>Method ID (mid) for method java.lang.String lookupPrefix(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod lookupPrefix_mid52;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.Node replaceChild(org.w3c.dom.Node, org.w3c.dom.Node)</summary>
        private static Caffeine.Jni.JMethod replaceChild_mid53;
        
        /// <summary>Method ID (mid) for method void setPrefix(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod setPrefix_mid54;
        
        /// <summary>Method ID (mid) for method void setTextContent(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod setTextContent_mid55;
        
        /// <summary>Method ID (mid) for method java.lang.Object setUserData(java.lang.String, java.lang.Object, org.w3c.dom.UserDataHandler)</summary>
        private static Caffeine.Jni.JMethod setUserData_mid56;
        
        /// <summary>
        /// Runs once per type, before the first instance or static member is used, and resolves
        /// every method ID up front, so each later call is a lookup-free invoke. If a class or
        /// signature cannot be found, the failure surfaces here, on first touch of the type, rather
        /// than at the individual call.
        /// </summary>
        static ElementJNIImpl() {
            // The name uses the JNI internal form, with slashes in place of dots. The ID lookups
            // below run against the Element interface, and the Node methods resolve through it
            // because Element extends Node in Java.
            clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/Element");
            // Each descriptor must match the Java signature exactly: the argument types sit in
            // parentheses and the return type follows. For example,
            // "(Ljava/lang/String;)Ljava/lang/String;" takes one String and returns a String. A
            // single wrong character makes the lookup miss.
            getAttribute_mid0 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid1 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid2 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid3 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getAttributeNode_mid4 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid5 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid6 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid7 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid8 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid9 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            // A trailing Z marks a boolean return. The caller must pair it with CallBoolean, not
            // CallObject, or the result is read as the wrong type.
            hasAttribute_mid10 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid11 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid12 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid13 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNS_mid14 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid15 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid16 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // The Z inside the parentheses is a boolean argument, so this takes a String and a
            // boolean and returns void (V). The C# bool passed at the call site has to line up
            // with it.
            setIdAttribute_mid17 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid18 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid19 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid20 = clazz.GetMethod("normalize", "()V");
            isSupported_mid21 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid22 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid23 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid24 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid25 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid26 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            // The argument is a single boolean and the return is a Node. The deep or shallow
            // choice is passed straight through unchanged.
            cloneNode_mid27 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // S marks a short return. The call site uses CallShort to match, so the Java bit mask
            // arrives intact as a 16-bit value.
            compareDocumentPosition_mid28 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid29 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid30 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            getFeature_mid31 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid32 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid33 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid34 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid35 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid36 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            // This also returns a short, read with CallShort. Widening the field to int on the
            // Java side would break the descriptor match.
            getNodeType_mid37 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid38 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid39 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid40 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid41 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid42 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid43 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid44 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid45 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid46 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid47 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid48 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid49 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid50 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid51 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid52 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid53 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid54 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid55 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // Three arguments, ending in a UserDataHandler, with an Object return. The argument
            // order here must stay the same as the order passed in setUserData.
            setUserData_mid56 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Takes an existing Java object reference and hands it to the base class. No check is made
        /// here that the object really implements Element.
        /// </summary>
        public ElementJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        /// <summary>Gets the JClass representing the org.w3c.dom.Element class.</summary>
        /// <returns>the JClass representing the org.w3c.dom.Element class</returns>
        public static Caffeine.Jni.JClass JClass {
            // Returns the class resolved in the static constructor. Reading this property
            // therefore triggers all the method lookups on first use.
            get {
                return clazz;
            }
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.getAttribute method.</summary>
        /// <returns>@return  The <code>Attr</code> value as a string, or
        ///    the empty string if that attribute does not have a
        ///    specified or default value.</returns>
        public java.lang.String getAttribute(java.lang.String arg0) {
            // The raw object reference from Java is always wrapped in a new java.lang.String. No
            // null check happens in this method before the wrapping.
            java.lang.String jNIResult = new java.lang.String(getAttribute_mid0.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.setAttribute method.</summary>
        public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
            // The void call returns nothing. The arguments are passed in Java order, name first
            // and value second.
            setAttribute_mid1.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.removeAttribute method.</summary>
        public void removeAttribute(java.lang.String arg0) {
            removeAttribute_mid2.CallVoid(this, arg0);
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.getAttributeNS method.</summary>
        /// <returns>@return  The <code>Attr</code> value as a string, or
        ///    the empty string if that attribute does not have a
        ///    specified or default value.</returns>
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            // The arguments follow the Java order: namespace URI first, then local name.
            java.lang.String jNIResult = new java.lang.String(getAttributeNS_mid3.CallObject(this, arg0, arg1));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.getAttributeNode method.</summary>
        /// <returns>@return The <code>Attr</code> node with the specified attribute
        ///   name or <code>null</code> if there is no such attribute.</returns>
        public Attr getAttributeNode(java.lang.String arg0) {
            // The result is always wrapped in a new AttrJNIImpl, whatever Java returned. This
            // method does not itself test the reference for null.
            AttrJNIImpl jNIResult = new AttrJNIImpl(getAttributeNode_mid4.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.getAttributeNodeNS method.</summary>
        /// <returns>@return The <code>Attr</code> node with the specified
        ///    attribute or <code>null</code> if there is no such attribute.</returns>
        public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
            // The namespace URI and the local name are forwarded in that order. The result is
            // always wrapped, as in getAttributeNode.
            AttrJNIImpl jNIResult = new AttrJNIImpl(getAttributeNodeNS_mid5.CallObject(this, arg0, arg1));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.getElementsByTagName method.</summary>
        /// <returns>@return A new <code>NodeList</code> object containing all the matched
        ///   <code>Elements</code>.</returns>
        public NodeList getElementsByTagName(java.lang.String arg0) {
            // The NodeList stays a Java object. The wrapper only holds the reference, so reads go
            // back to the running virtual machine.
            NodeListJNIImpl jNIResult = new NodeListJNIImpl(getElementsByTagName_mid6.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.getElementsByTagNameNS method.</summary>
        /// <returns>@return A new <code>NodeList</code> object containing all the matched
        ///   <code>Elements</code>.</returns>
        public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
            // The namespace URI comes first, then the local name.
            NodeListJNIImpl jNIResult = new NodeListJNIImpl(getElementsByTagNameNS_mid7.CallObject(this, arg0, arg1));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.getSchemaTypeInfo method.</summary>
        /// <returns>@return The schema type information for this element.</returns>
        /// <exception cref="DOMException">
        ///   NOT_SUPPORTED_ERR: The implementation does not support the DOM
        ///   Level 3 Abstract Schemas feature.
        /// </exception>
        public TypeInfo getSchemaTypeInfo() {
            // The wrapped TypeInfo is backed by the Java object, and any Java-side exception
            // arises inside CallObject.
            TypeInfoJNIImpl jNIResult = new TypeInfoJNIImpl(getSchemaTypeInfo_mid8.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.getTagName method.</summary>
        /// <returns>@return The name of the element.</returns>
        public java.lang.String getTagName() {
            // The tag name is read fresh from Java on every call and is not cached on this
            // wrapper.
            java.lang.String jNIResult = new java.lang.String(getTagName_mid9.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.hasAttribute method.</summary>
        public bool hasAttribute(java.lang.String arg0) {
            // The Java boolean comes back directly as a C# bool, with no wrapping.
            bool jNIResult = hasAttribute_mid10.CallBoolean(this, arg0);
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.hasAttributeNS method.</summary>
        /// <returns>@return <code>true</code> if an attribute with the given name is
        ///   specified on this element or has a default value, <code>false</code>
        ///   otherwise.</returns>
        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            // The namespace URI comes before the local name.
            bool jNIResult = hasAttributeNS_mid11.CallBoolean(this, arg0, arg1);
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.removeAttributeNS method.</summary>
        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            // The argument order is namespace URI, then local name.
            removeAttributeNS_mid12.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.removeAttributeNode method.</summary>
        /// <returns>@return The <code>Attr</code> node that was removed.</returns>
        public Attr removeAttributeNode(Attr arg0) {
            // The argument is passed as the Attr interface, and the call relies on it being backed
            // by a Java object. The removed node that Java returns is always wrapped in a new
            // AttrJNIImpl.
            AttrJNIImpl jNIResult = new AttrJNIImpl(removeAttributeNode_mid13.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.setAttributeNS method.</summary>
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            // The three strings are namespace URI, qualified name and value, in the Java order.
            setAttributeNS_mid14.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.setAttributeNode method.</summary>
        /// <returns>@return If the newly added attribute replaces an existing
        ///   attribute, the replaced <code>Attr</code> node is returned,
        ///   otherwise <code>null</code> is returned.</returns>
        public Attr setAttributeNode(Attr arg0) {
            // The node that Java returns is always wrapped, as with the other Attr results.
            AttrJNIImpl jNIResult = new AttrJNIImpl(setAttributeNode_mid15.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.setAttributeNodeNS method.</summary>
        /// <returns>@return If the newly added attribute replaces an existing
        ///   attribute with the same local name and namespace URI, the replaced
        ///   <code>Attr</code> node is returned, otherwise <code>null</code> is
        ///   returned.</returns>
        public Attr setAttributeNodeNS(Attr arg0) {
            // The result is wrapped in the same way as in setAttributeNode.
            AttrJNIImpl jNIResult = new AttrJNIImpl(setAttributeNodeNS_mid16.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.setIdAttribute method.</summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1) {
            // The bool is passed through unchanged to match the Z in the descriptor.
            setIdAttribute_mid17.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.setIdAttributeNS method.</summary>
        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
            // The namespace URI and local name come first, then the flag.
            setIdAttributeNS_mid18.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Element.setIdAttributeNode method.</summary>
        public void setIdAttributeNode(Attr arg0, bool arg1) {
            // The Attr argument must be backed by a Java object for the call to carry it across.
            setIdAttributeNode_mid19.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.normalize method.</summary>
        public void normalize() {
            // This is resolved through the Element class, but the Java method is declared on Node.
            normalize_mid20.CallVoid(this);
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.isSupported method.</summary>
        /// <returns>@return  Returns <code> true</code> if the specified feature is
        ///   supported on this node, <code>false</code> otherwise.</returns>
        public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
            // The feature name is passed first, then the version.
            bool jNIResult = isSupported_mid21.CallBoolean(this, arg0, arg1);
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getAttributes method.</summary>
        /// <returns>@return A <code>NamedNodeMap</code> containing the attributes of this node
        ///   (if it is an <code>Element</code>) or <code>null</code> otherwise.</returns>
        public NamedNodeMap getAttributes() {
            // The map is always wrapped in a new NamedNodeMapJNIImpl, without a null check here.
            NamedNodeMapJNIImpl jNIResult = new NamedNodeMapJNIImpl(getAttributes_mid22.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.removeChild method.</summary>
        /// <returns>@return The node removed from the list of children.</returns>
        public Node removeChild(Node arg0) {
            // The result is wrapped as the generic NodeJNIImpl, not as a type specific to the
            // node's kind, so callers needing an Element must rewrap it.
            NodeJNIImpl jNIResult = new NodeJNIImpl(removeChild_mid23.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getLocalName method.</summary>
        /// <returns>@return Returns  the local part of the qualified name of this node.</returns>
        public java.lang.String getLocalName() {
            // The value is wrapped as a string, as with the other string results.
            java.lang.String jNIResult = new java.lang.String(getLocalName_mid24.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.appendChild method.</summary>
        /// <returns>@return The node added.</returns>
        public Node appendChild(Node arg0) {
            // The returned node is wrapped as a generic NodeJNIImpl, even when it is the same Java
            // object that was passed in.
            NodeJNIImpl jNIResult = new NodeJNIImpl(appendChild_mid25.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.setNodeValue method.</summary>
        public void setNodeValue(java.lang.String arg0) {
            // The value is forwarded as is. What it does for an element is decided on the Java
            // side.
            setNodeValue_mid26.CallVoid(this, arg0);
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.cloneNode method.</summary>
        /// <returns>@return The duplicate node.</returns>
        public Node cloneNode(bool arg0) {
            // The copy is a new Java node that is wrapped generically, so it is not an
            // ElementJNIImpl.
            NodeJNIImpl jNIResult = new NodeJNIImpl(cloneNode_mid27.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.compareDocumentPosition method.</summary>
        public short compareDocumentPosition(Node arg0) {
            // The mask is read with CallShort to match the S return in the descriptor.
            short jNIResult = compareDocumentPosition_mid28.CallShort(this, arg0);
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getBaseURI method.</summary>
        /// <returns>@return  The absolute base URI of this node or <code>null</code> if the
        ///   implementation cannot obtain an absolute URI.</returns>
        public java.lang.String getBaseURI() {
            // The URI string is always wrapped, without a null test in this method.
            java.lang.String jNIResult = new java.lang.String(getBaseURI_mid29.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getChildNodes method.</summary>
        /// <returns>@return A <code>NodeList</code> that contains all children of this node.</returns>
        public NodeList getChildNodes() {
            // The list stays on the Java side, and the wrapper forwards reads to it.
            NodeListJNIImpl jNIResult = new NodeListJNIImpl(getChildNodes_mid30.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getFeature method.</summary>
        /// <returns>@return  Returns <code>DOMObject</code> which can be any object. For example,
        /// Node object which can implement more than one feature can be
        /// returned by this method.</returns>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
            // The result is wrapped as a plain java.lang.Object. Callers must wrap it again to
            // reach any more specific interface.
            java.lang.Object jNIResult = new java.lang.Object(getFeature_mid31.CallObject(this, arg0, arg1));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getFirstChild method.</summary>
        /// <returns>@return The first child of this node or <code>null</code> if there is
        ///   none.</returns>
        public Node getFirstChild() {
            // The result is wrapped as a generic NodeJNIImpl, with no null test in this method.
            NodeJNIImpl jNIResult = new NodeJNIImpl(getFirstChild_mid32.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getLastChild method.</summary>
        /// <returns>@return The last child of this node or <code>null</code> if there is
        ///   none.</returns>
        public Node getLastChild() {
            // The result is wrapped as a generic NodeJNIImpl, as in getFirstChild.
            NodeJNIImpl jNIResult = new NodeJNIImpl(getLastChild_mid33.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getNamespaceURI method.</summary>
        /// <returns>@return  The namespace URI of this node or <code>null</code> if it is
        ///   unspecified.</returns>
        public java.lang.String getNamespaceURI() {
            // The string result is wrapped without a null test.
            java.lang.String jNIResult = new java.lang.String(getNamespaceURI_mid34.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getNextSibling method.</summary>
        /// <returns>@return The node immediately following this node or
        ///   <code>null</code> if there is no such node.</returns>
        public Node getNextSibling() {
            // The sibling is wrapped as a generic NodeJNIImpl.
            NodeJNIImpl jNIResult = new NodeJNIImpl(getNextSibling_mid35.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getNodeName method.</summary>
        /// <returns>@return The name of this node, depending on its type; see the table above.</returns>
        public java.lang.String getNodeName() {
            // The name is read from Java on each call.
            java.lang.String jNIResult = new java.lang.String(getNodeName_mid36.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getNodeType method.</summary>
        /// <returns>@return An integer representing the type of the underlying object.
        /// See <a href='#node-info'>Node Type Constants table</a> above.</returns>
        public short getNodeType() {
            // The short result comes straight from CallShort, with no wrapping.
            short jNIResult = getNodeType_mid37.CallShort(this);
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getNodeValue method.</summary>
        /// <returns>@return The value of this node, depending on its type; see the table
        ///   above.</returns>
        public java.lang.String getNodeValue() {
            // The string result is wrapped without a null test.
            java.lang.String jNIResult = new java.lang.String(getNodeValue_mid38.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getOwnerDocument method.</summary>
        /// <returns>@return The <code>Document</code> object associated with this node.
        ///   This is also the <code>Document</code> object used to create new
        ///   nodes. When this node is a <code>Document</code> or a
        ///   <code>DocumentType</code> which is not used with any
        ///   <code>Document</code> yet, this is <code>null</code>.</returns>
        public Document getOwnerDocument() {
            // This wraps the result as a DocumentJNIImpl, the only place in this class where the
            // result type is a document.
            DocumentJNIImpl jNIResult = new DocumentJNIImpl(getOwnerDocument_mid39.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getParentNode method.</summary>
        /// <returns>@return The parent of this node. If a node has just been created and
        ///   not yet added to the tree, or if it has been removed from the tree,
        ///   this is <code>null</code>.</returns>
        public Node getParentNode() {
            // The parent is wrapped as a generic NodeJNIImpl.
            NodeJNIImpl jNIResult = new NodeJNIImpl(getParentNode_mid40.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getPrefix method.</summary>
        /// <returns>@return The namespace prefix of this node, or <code>null</code>
        ///   if it is unspecified.</returns>
        public java.lang.String getPrefix() {
            // The string result is wrapped without a null test.
            java.lang.String jNIResult = new java.lang.String(getPrefix_mid41.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getPreviousSibling method.</summary>
        /// <returns>@return The node immediately preceding this node. If there is no such
        ///   node, this returns <code>null</code>.</returns>
        public Node getPreviousSibling() {
            // The sibling is wrapped as a generic NodeJNIImpl.
            NodeJNIImpl jNIResult = new NodeJNIImpl(getPreviousSibling_mid42.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getTextContent method.</summary>
        /// <returns>@return  The textual content of the tree under this node, or
        ///   <code>null</code> if the node type is of type
        /// <code>DOCUMENT_TYPE_NODE</code> or <code>NOTATION_NODE</code>.</returns>
        public java.lang.String getTextContent() {
            // The text is gathered on the Java side, and only the resulting string crosses over.
            java.lang.String jNIResult = new java.lang.String(getTextContent_mid43.CallObject(this));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.getUserData method.</summary>
        /// <returns>@return Returns the object or <code>null</code> if the
        ///   specified key is not associated to any <code>DOMUserData</code>.
        ///   on this node.</returns>
        public java.lang.Object getUserData(java.lang.String arg0) {
            // The stored Java object is wrapped as a plain java.lang.Object, whatever its real
            // type.
            java.lang.Object jNIResult = new java.lang.Object(getUserData_mid44.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.hasAttributes method.</summary>
        /// <returns>@return Returns <code>true</code> if this node has any attributes,
        ///   <code>false</code> otherwise.</returns>
        public bool hasAttributes() {
            // The Java boolean maps directly to a C# bool.
            bool jNIResult = hasAttributes_mid45.CallBoolean(this);
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.hasChildNodes method.</summary>
        /// <returns>@return <code>true</code> if the node has any children,
        ///   <code>false</code> if the node has no children.</returns>
        public bool hasChildNodes() {
            // The Java boolean maps directly to a C# bool.
            bool jNIResult = hasChildNodes_mid46.CallBoolean(this);
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.insertBefore method.</summary>
        /// <returns>@return The node being inserted.</returns>
        public Node insertBefore(Node arg0, Node arg1) {
            // The new node comes first and the reference child second, matching the Java order.
            NodeJNIImpl jNIResult = new NodeJNIImpl(insertBefore_mid47.CallObject(this, arg0, arg1));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.isDefaultNamespace method.</summary>
        /// <returns>@return Returns <code>true</code> if the specified
        ///   <code>namespaceURI</code> is the default namespace,
        ///   <code>false</code> otherwise.</returns>
        public bool isDefaultNamespace(java.lang.String arg0) {
            // The Java boolean maps directly to a C# bool.
            bool jNIResult = isDefaultNamespace_mid48.CallBoolean(this, arg0);
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.isEqualNode method.</summary>
        /// <returns>@return Returns <code>true</code> if the nodes are equal,
        ///   <code>false</code>otherwise.</returns>
        public bool isEqualNode(Node arg0) {
            // The Java boolean maps directly to a C# bool.
            bool jNIResult = isEqualNode_mid49.CallBoolean(this, arg0);
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.isSameNode method.</summary>
        /// <returns>@return Returns if the nodes are the same object.</returns>
        public bool isSameNode(Node arg0) {
            // Identity is decided by Java on the underlying objects, not by comparing the two C#
            // wrappers.
            bool jNIResult = isSameNode_mid50.CallBoolean(this, arg0);
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.lookupNamespaceURI method.</summary>
        /// <returns>@return Returns  the associated namespace URI or <code>null</code> if not
        ///    found.</returns>
        public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
            // The prefix is passed in, and the string result is wrapped without a null test.
            java.lang.String jNIResult = new java.lang.String(lookupNamespaceURI_mid51.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.lookupPrefix method.</summary>
        /// <returns>@return Returns the associated namespace prefix or <code>null</code>
        /// if not found.</returns>
        public java.lang.String lookupPrefix(java.lang.String arg0) {
            // The namespace URI is passed in, and the string result is wrapped without a null
            // test.
            java.lang.String jNIResult = new java.lang.String(lookupPrefix_mid52.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.replaceChild method.</summary>
        /// <returns>@return The node replaced.</returns>
        public Node replaceChild(Node arg0, Node arg1) {
            // The new child comes first and the old child second, matching the Java order.
            NodeJNIImpl jNIResult = new NodeJNIImpl(replaceChild_mid53.CallObject(this, arg0, arg1));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.setPrefix method.</summary>
        public void setPrefix(java.lang.String arg0) {
            // The new prefix is forwarded unchanged to Java.
            setPrefix_mid54.CallVoid(this, arg0);
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.setTextContent method.</summary>
        public void setTextContent(java.lang.String arg0) {
            // The text is forwarded unchanged to Java.
            setTextContent_mid55.CallVoid(this, arg0);
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.Node.setUserData method.</summary>
        /// <returns>@return Returns the <code>DOMUserData</code> previously
        ///   associated to the given key on this node, or <code>null</code> if
        ///   there was none.</returns>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
            // The key, data and handler follow the Java order. The previous value is wrapped as a
            // plain java.lang.Object.
            java.lang.Object jNIResult = new java.lang.Object(setUserData_mid56.CallObject(this, arg0, arg1, arg2));
            return jNIResult;
        }
    }
}
