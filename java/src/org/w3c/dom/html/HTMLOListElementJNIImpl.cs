/*
 * Exposes a Java org.w3c.dom.html.HTMLOListElement object to C# code by forwarding each DOM member
 * over JNI through the Caffeine.Jni handles. The static constructor resolves the Java class once.
 * It then looks up one method handle per forwarded member by name and JNI type descriptor, and
 * stores the handles in static fields that all instances share. Each instance wraps one Java
 * object reference given to its constructor, and each public method calls the matching cached
 * handle on that reference, passing its arguments through. Primitive results come back as C# int,
 * short or bool. Object results are wrapped in a newly built proxy such as java.lang.String,
 * NodeJNIImpl or AttrJNIImpl.
 */
using Caffeine.Jni;
using java.lang;

namespace org.w3c.dom.html
{
    /// <summary>
    /// Sealed proxy that lists HTMLElement, Element and Node beside HTMLOListElement, so one
    /// instance can be handed to code expecting any of those interfaces; the Java reference it
    /// forwards to is held by the java.lang.Object base.
    /// </summary>
    public sealed class HTMLOListElementJNIImpl : java.lang.Object, HTMLOListElement, HTMLElement, Element, Node
    {
        /// <summary>
        /// Handle to the Java HTMLOListElement type; every method handle below is resolved against
        /// this one class, and the JClass property exposes it.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Cached method handles, one per forwarded member and 73 in all; the numeric suffix
        /// numbers them in the order the static constructor looks them up.
        /// </summary>
        private static readonly JMethod getType_mid0;
        private static readonly JMethod setType_mid1;
        private static readonly JMethod getStart_mid2;
        private static readonly JMethod setStart_mid3;
        private static readonly JMethod getCompact_mid4;
        private static readonly JMethod setCompact_mid5;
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
        /// forwarding method can rely on its handle being set. The fields are readonly, so they can
        /// only be assigned here; if any lookup throws, C# reports it as a
        /// TypeInitializationException and the type cannot be used afterwards.
        /// </summary>
        static HTMLOListElementJNIImpl()
        {
            // JNI names classes with slashes instead of dots; this resolves the interface type
            // whose methods are looked up on the following lines.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLOListElement");
            // The second argument is a JNI method descriptor: parameter types in parentheses, then
            // the return type, where Ljava/lang/String; stands for a String. Name and descriptor
            // must both match the Java method, because overloads differ only by descriptor.
            getType_mid0 = clazz.GetMethod("getType", "()Ljava/lang/String;");
            setType_mid1 = clazz.GetMethod("setType", "(Ljava/lang/String;)V");
            getStart_mid2 = clazz.GetMethod("getStart", "()I");
            setStart_mid3 = clazz.GetMethod("setStart", "(I)V");
            // Z is the JNI code for boolean, paired with CallBoolean in getCompact and with the
            // bool argument of setCompact.
            getCompact_mid4 = clazz.GetMethod("getCompact", "()Z");
            setCompact_mid5 = clazz.GetMethod("setCompact", "(Z)V");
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
            getAttribute_mid16 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid17 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid18 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            // Two String parameters, namespace URI then local name in DOM order, with a String
            // result.
            getAttributeNS_mid19 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getAttributeNode_mid20 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid21 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid22 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid23 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid24 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid25 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            hasAttribute_mid26 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid27 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid28 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid29 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNS_mid30 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid31 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid32 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // A String followed by a boolean, returning void, so setIdAttribute must pass exactly
            // those two arguments in that order.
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
            cloneNode_mid43 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // S is the JNI code for short; the DOM returns the position bitmask as a Java short,
            // which is why compareDocumentPosition uses CallShort.
            compareDocumentPosition_mid44 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid45 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid46 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            // The return type is plain Ljava/lang/Object;, so the C# side can only wrap the result
            // as java.lang.Object.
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
            // Three parameters (a String key, an Object value and a UserDataHandler) with an
            // Object result.
            setUserData_mid72 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Wraps an existing Java object reference by passing it to the java.lang.Object base;
        /// every cached handle was resolved for HTMLOListElement, so the forwarded calls expect
        /// this reference to implement it.
        /// </summary>
        public HTMLOListElementJNIImpl(JObject other) : base(other) { }


        /// <summary>
        /// Gives callers the class handle that the static constructor resolved, so they need not
        /// repeat the ForName lookup.
        /// </summary>
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// Calls the Java getType and wraps the returned reference in a new java.lang.String proxy.
        /// Each call builds a new wrapper, so two calls yield distinct C# objects even when Java
        /// hands back the same string.
        /// </summary>
        public java.lang.String getType()
        {
            java.lang.String str = new java.lang.String(getType_mid0.CallObject(this));
            return str;

        }

        /// <summary>
        /// Forwards the java.lang.String proxy as the single argument that the
        /// (Ljava/lang/String;)V descriptor declares; this method does no conversion of its own.
        /// </summary>
        public void setType(java.lang.String arg0)
        {
            setType_mid1.CallVoid(this, arg0);
        }

        /// <summary>
        /// Java int and C# int are both 32-bit signed, so the value from CallInt is returned
        /// without any range change.
        /// </summary>
        public int getStart()
        {
            int ret = getStart_mid2.CallInt(this);
            return ret;

        }

        /// <summary>
        /// Same mapping in reverse: the C# int is sent as the Java int parameter.
        /// </summary>
        public void setStart(int arg0)
        {
            setStart_mid3.CallVoid(this, arg0);
        }

        /// <summary>
        /// The Java boolean comes back as a C# bool through CallBoolean.
        /// </summary>
        public bool getCompact()
        {
            bool ret = getCompact_mid4.CallBoolean(this);
            return ret;

        }

        public void setCompact(bool arg0)
        {
            setCompact_mid5.CallVoid(this, arg0);
        }

        public java.lang.String getId()
        {
            java.lang.String str = new java.lang.String(getId_mid6.CallObject(this));
            return str;

        }

        public java.lang.String getClassName()
        {
            java.lang.String str = new java.lang.String(getClassName_mid7.CallObject(this));
            return str;

        }

        /// <summary>
        /// Getters and setters are separate forwarded calls, and this class keeps no instance
        /// fields. A value set here is therefore read back from Java by getId, including any change
        /// that other Java code made in between.
        /// </summary>
        public void setId(java.lang.String arg0)
        {
            setId_mid8.CallVoid(this, arg0);
        }

        public java.lang.String getTitle()
        {
            java.lang.String str = new java.lang.String(getTitle_mid9.CallObject(this));
            return str;

        }

        public void setTitle(java.lang.String arg0)
        {
            setTitle_mid10.CallVoid(this, arg0);
        }

        public void setClassName(java.lang.String arg0)
        {
            setClassName_mid11.CallVoid(this, arg0);
        }

        public void setLang(java.lang.String arg0)
        {
            setLang_mid12.CallVoid(this, arg0);
        }

        public void setDir(java.lang.String arg0)
        {
            setDir_mid13.CallVoid(this, arg0);
        }

        public java.lang.String getDir()
        {
            java.lang.String str = new java.lang.String(getDir_mid14.CallObject(this));
            return str;

        }

        public java.lang.String getLang()
        {
            java.lang.String str = new java.lang.String(getLang_mid15.CallObject(this));
            return str;

        }

        /// <summary>
        /// Sends the attribute name and wraps the Java result as a new java.lang.String; the
        /// wrapper is built whatever the Java side returns.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0)
        {
            java.lang.String str = new java.lang.String(getAttribute_mid16.CallObject(this, arg0));
            return str;

        }

        /// <summary>
        /// The name goes first and the value second, following the (String, String) order of the
        /// descriptor; swapped arguments would create an attribute named after the value.
        /// </summary>
        public void setAttribute(java.lang.String arg0, java.lang.String arg1)
        {
            setAttribute_mid17.CallVoid(this, arg0, arg1);
        }

        public void removeAttribute(java.lang.String arg0)
        {
            removeAttribute_mid18.CallVoid(this, arg0);
        }

        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.String str = new java.lang.String(getAttributeNS_mid19.CallObject(this, arg0, arg1));
            return str;

        }

        /// <summary>
        /// Object results are wrapped in the proxy class for the declared return type, here
        /// AttrJNIImpl for org.w3c.dom.Attr, and returned through the interface.
        /// </summary>
        public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
        {
            AttrJNIImpl obj = new AttrJNIImpl(getAttributeNode_mid20.CallObject(this, arg0));
            return obj;

        }

        public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
        {
            AttrJNIImpl obj = new AttrJNIImpl(getAttributeNodeNS_mid21.CallObject(this, arg0, arg1));
            return obj;

        }

        /// <summary>
        /// The matching elements come back as one NodeListJNIImpl proxy around the Java list
        /// reference.
        /// </summary>
        public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
        {
            NodeListJNIImpl obj = new NodeListJNIImpl(getElementsByTagName_mid22.CallObject(this, arg0));
            return obj;

        }

        public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
        {
            NodeListJNIImpl obj = new NodeListJNIImpl(getElementsByTagNameNS_mid23.CallObject(this, arg0, arg1));
            return obj;

        }

        /// <summary>
        /// The schema type information is wrapped in a TypeInfoJNIImpl proxy.
        /// </summary>
        public org.w3c.dom.TypeInfo getSchemaTypeInfo()
        {
            TypeInfoJNIImpl obj = new TypeInfoJNIImpl(getSchemaTypeInfo_mid24.CallObject(this));
            return obj;

        }

        public java.lang.String getTagName()
        {
            java.lang.String str = new java.lang.String(getTagName_mid25.CallObject(this));
            return str;

        }

        public bool hasAttribute(java.lang.String arg0)
        {
            bool ret = hasAttribute_mid26.CallBoolean(this, arg0);
            return ret;

        }

        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            bool ret = hasAttributeNS_mid27.CallBoolean(this, arg0, arg1);
            return ret;

        }

        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            removeAttributeNS_mid28.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// The Attr argument is passed through, and the Java result (the removed attribute) is
        /// wrapped in a new AttrJNIImpl, so it is a different C# object from the argument.
        /// </summary>
        public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)
        {
            AttrJNIImpl obj = new AttrJNIImpl(removeAttributeNode_mid29.CallObject(this, arg0));
            return obj;

        }

        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            setAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
        }

        /// <summary>
        /// In the DOM, the Java call returns the Attr that the new one replaced; that result is
        /// wrapped in a new AttrJNIImpl.
        /// </summary>
        public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)
        {
            AttrJNIImpl obj = new AttrJNIImpl(setAttributeNode_mid31.CallObject(this, arg0));
            return obj;

        }

        public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)
        {
            AttrJNIImpl obj = new AttrJNIImpl(setAttributeNodeNS_mid32.CallObject(this, arg0));
            return obj;

        }

        /// <summary>
        /// The bool arg1 travels as the Java boolean Z declared in the descriptor, after the String
        /// name.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1)
        {
            setIdAttribute_mid33.CallVoid(this, arg0, arg1);
        }

        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
        {
            setIdAttributeNS_mid34.CallVoid(this, arg0, arg1, arg2);
        }

        public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1)
        {
            setIdAttributeNode_mid35.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// Void call with no arguments: only the Java side changes, and the proxy holds no state
        /// that would need refreshing.
        /// </summary>
        public void normalize()
        {
            normalize_mid36.CallVoid(this);
        }

        public bool isSupported(java.lang.String arg0, java.lang.String arg1)
        {
            bool ret = isSupported_mid37.CallBoolean(this, arg0, arg1);
            return ret;

        }

        /// <summary>
        /// The attribute map is wrapped in a NamedNodeMapJNIImpl proxy around the Java map.
        /// </summary>
        public org.w3c.dom.NamedNodeMap getAttributes()
        {
            NamedNodeMapJNIImpl obj = new NamedNodeMapJNIImpl(getAttributes_mid38.CallObject(this));
            return obj;

        }

        /// <summary>
        /// Whatever kind of node is removed, the result is wrapped as a generic NodeJNIImpl, so
        /// Element and HTML members are not reachable through the returned object.
        /// </summary>
        public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
        {
            NodeJNIImpl obj = new NodeJNIImpl(removeChild_mid39.CallObject(this, arg0));
            return obj;

        }

        public java.lang.String getLocalName()
        {
            java.lang.String str = new java.lang.String(getLocalName_mid40.CallObject(this));
            return str;

        }

        public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
        {
            NodeJNIImpl obj = new NodeJNIImpl(appendChild_mid41.CallObject(this, arg0));
            return obj;

        }

        public void setNodeValue(java.lang.String arg0)
        {
            setNodeValue_mid42.CallVoid(this, arg0);
        }

        /// <summary>
        /// arg0 is the DOM deep flag: true also clones the subtree, false copies only this node.
        /// The copy is wrapped as NodeJNIImpl rather than as HTMLOListElementJNIImpl, so list
        /// members such as getStart are not on the returned type.
        /// </summary>
        public org.w3c.dom.Node cloneNode(bool arg0)
        {
            NodeJNIImpl obj = new NodeJNIImpl(cloneNode_mid43.CallObject(this, arg0));
            return obj;

        }

        /// <summary>
        /// Returns the DOM position bitmask. For example, a node that follows this one and lies
        /// inside it yields 0x04 | 0x10 = 20, and 0 means the same node.
        /// </summary>
        public short compareDocumentPosition(org.w3c.dom.Node arg0)
        {
            short ret = compareDocumentPosition_mid44.CallShort(this, arg0);
            return ret;

        }

        public java.lang.String getBaseURI()
        {
            java.lang.String str = new java.lang.String(getBaseURI_mid45.CallObject(this));
            return str;

        }

        /// <summary>
        /// The children come back as a NodeListJNIImpl proxy around the Java list.
        /// </summary>
        public org.w3c.dom.NodeList getChildNodes()
        {
            NodeListJNIImpl obj = new NodeListJNIImpl(getChildNodes_mid46.CallObject(this));
            return obj;

        }

        /// <summary>
        /// The feature object is wrapped only as java.lang.Object, so its specific Java type is not
        /// reflected in the C# type.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            Object obj = new Object(getFeature_mid47.CallObject(this, arg0, arg1));
            return obj;

        }

        public org.w3c.dom.Node getFirstChild()
        {
            NodeJNIImpl obj = new NodeJNIImpl(getFirstChild_mid48.CallObject(this));
            return obj;

        }

        public org.w3c.dom.Node getLastChild()
        {
            NodeJNIImpl obj = new NodeJNIImpl(getLastChild_mid49.CallObject(this));
            return obj;

        }

        public java.lang.String getNamespaceURI()
        {
            java.lang.String str = new java.lang.String(getNamespaceURI_mid50.CallObject(this));
            return str;

        }

        public org.w3c.dom.Node getNextSibling()
        {
            NodeJNIImpl obj = new NodeJNIImpl(getNextSibling_mid51.CallObject(this));
            return obj;

        }

        public java.lang.String getNodeName()
        {
            java.lang.String str = new java.lang.String(getNodeName_mid52.CallObject(this));
            return str;

        }

        /// <summary>
        /// Returns the DOM node type code as a short; the DOM constant for an element node is 1.
        /// </summary>
        public short getNodeType()
        {
            short ret = getNodeType_mid53.CallShort(this);
            return ret;

        }

        public java.lang.String getNodeValue()
        {
            java.lang.String str = new java.lang.String(getNodeValue_mid54.CallObject(this));
            return str;

        }

        /// <summary>
        /// The owning document is wrapped in a DocumentJNIImpl proxy.
        /// </summary>
        public org.w3c.dom.Document getOwnerDocument()
        {
            DocumentJNIImpl obj = new DocumentJNIImpl(getOwnerDocument_mid55.CallObject(this));
            return obj;

        }

        /// <summary>
        /// The parent is wrapped as a generic NodeJNIImpl, whatever its actual DOM type.
        /// </summary>
        public org.w3c.dom.Node getParentNode()
        {
            NodeJNIImpl obj = new NodeJNIImpl(getParentNode_mid56.CallObject(this));
            return obj;

        }

        public java.lang.String getPrefix()
        {
            java.lang.String str = new java.lang.String(getPrefix_mid57.CallObject(this));
            return str;

        }

        public org.w3c.dom.Node getPreviousSibling()
        {
            NodeJNIImpl obj = new NodeJNIImpl(getPreviousSibling_mid58.CallObject(this));
            return obj;

        }

        /// <summary>
        /// In the DOM, an element's text content is the concatenated text of its descendant text
        /// nodes; the result is wrapped in a new java.lang.String.
        /// </summary>
        public java.lang.String getTextContent()
        {
            java.lang.String str = new java.lang.String(getTextContent_mid59.CallObject(this));
            return str;

        }

        /// <summary>
        /// The data stored under key arg0 comes back wrapped only as java.lang.Object.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0)
        {
            Object obj = new Object(getUserData_mid60.CallObject(this, arg0));
            return obj;

        }

        public bool hasAttributes()
        {
            bool ret = hasAttributes_mid61.CallBoolean(this);
            return ret;

        }

        /// <summary>
        /// Asks the Java node directly rather than checking a C# list, since the proxy keeps no
        /// copy of the children.
        /// </summary>
        public bool hasChildNodes()
        {
            bool ret = hasChildNodes_mid62.CallBoolean(this);
            return ret;

        }

        /// <summary>
        /// arg0 is the node to insert and arg1 the child it goes before, the DOM order that the two
        /// Node parameters of the descriptor follow; the inserted node comes back as a new
        /// NodeJNIImpl.
        /// </summary>
        public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        {
            NodeJNIImpl obj = new NodeJNIImpl(insertBefore_mid63.CallObject(this, arg0, arg1));
            return obj;

        }

        public bool isDefaultNamespace(java.lang.String arg0)
        {
            bool ret = isDefaultNamespace_mid64.CallBoolean(this, arg0);
            return ret;

        }

        public bool isEqualNode(org.w3c.dom.Node arg0)
        {
            bool ret = isEqualNode_mid65.CallBoolean(this, arg0);
            return ret;

        }

        /// <summary>
        /// Every getter here builds a new wrapper, so C# reference equality between two returned
        /// proxies says nothing about DOM identity; this call asks the Java side instead.
        /// </summary>
        public bool isSameNode(org.w3c.dom.Node arg0)
        {
            bool ret = isSameNode_mid66.CallBoolean(this, arg0);
            return ret;

        }

        /// <summary>
        /// arg0 is a prefix, and the namespace URI bound to it on the Java side comes back wrapped
        /// as java.lang.String.
        /// </summary>
        public java.lang.String lookupNamespaceURI(java.lang.String arg0)
        {
            java.lang.String str = new java.lang.String(lookupNamespaceURI_mid67.CallObject(this, arg0));
            return str;

        }

        /// <summary>
        /// The reverse lookup: arg0 is a namespace URI, and the prefix bound to it is returned as a
        /// java.lang.String proxy.
        /// </summary>
        public java.lang.String lookupPrefix(java.lang.String arg0)
        {
            java.lang.String str = new java.lang.String(lookupPrefix_mid68.CallObject(this, arg0));
            return str;

        }

        /// <summary>
        /// The DOM order is new child first and old child second; the Java result (the replaced
        /// node) is wrapped as a NodeJNIImpl.
        /// </summary>
        public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        {
            NodeJNIImpl obj = new NodeJNIImpl(replaceChild_mid69.CallObject(this, arg0, arg1));
            return obj;

        }

        public void setPrefix(java.lang.String arg0)
        {
            setPrefix_mid70.CallVoid(this, arg0);
        }

        /// <summary>
        /// In the DOM, setting text content replaces all children of this element with a single
        /// text node holding the string.
        /// </summary>
        public void setTextContent(java.lang.String arg0)
        {
            setTextContent_mid71.CallVoid(this, arg0);
        }

        /// <summary>
        /// Stores arg1 under key arg0 with handler arg2 on the Java node, and returns the value
        /// previously stored under that key, wrapped as java.lang.Object.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
        {
            Object obj = new Object(setUserData_mid72.CallObject(this, arg0, arg1, arg2));
            return obj;

        }


    }

}
