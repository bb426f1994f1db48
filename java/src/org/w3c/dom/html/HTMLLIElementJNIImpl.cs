/*
 * Exposes a Java object implementing org/w3c/dom/html/HTMLLIElement to C# code through JNI. Each
 * C# method forwards to the Java method of the same name on the wrapped object and converts the
 * result. The static constructor resolves the Java interface once, then looks up every method
 * handle by name and JNI type signature and stores it in a static field that all instances share.
 * Instance methods call those handles with this as the receiver. Primitive results are returned
 * directly, and object results are wrapped in a new C# proxy such as java.lang.String, AttrJNIImpl
 * or NodeListJNIImpl. Because the lookups run in the type initializer, the handles are filled
 * before any instance method can use them.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace org.w3c.dom.html
{
    /// <summary>
    /// Sealed proxy whose base java.lang.Object holds the Java reference given to the constructor.
    /// It implements HTMLLIElement purely by delegation, including the Element and Node members
    /// that the interface brings along, and keeps no C# state of its own beyond that reference.
    /// </summary>
    public sealed class HTMLLIElementJNIImpl : java.lang.Object, HTMLLIElement
    {
        /// <summary>
        /// Resolved handle for the Java interface. Every method handle below is looked up from it,
        /// and the JClass property hands the same handle to other code.
        /// </summary>
        static JClass clazz;

        /// <summary>
        /// Each handle field serves the wrapper method of the same name. The numeric suffix only
        /// keeps field names distinct and follows the order of the lookups in the static
        /// constructor. Changing a Java method's signature means updating both its lookup string
        /// and the argument list passed at the call site.
        /// </summary>
        static JMethod getValue_mid0;
        static JMethod getType_mid1;
        static JMethod setValue_mid2;
        static JMethod setType_mid3;
        static JMethod getId_mid4;
        static JMethod getClassName_mid5;
        static JMethod setId_mid6;
        static JMethod getTitle_mid7;
        static JMethod setTitle_mid8;
        static JMethod setClassName_mid9;
        static JMethod setLang_mid10;
        static JMethod setDir_mid11;
        static JMethod getDir_mid12;
        static JMethod getLang_mid13;
        static JMethod getAttribute_mid14;
        static JMethod setAttribute_mid15;
        static JMethod removeAttribute_mid16;
        static JMethod getAttributeNS_mid17;
        static JMethod getAttributeNode_mid18;
        static JMethod getAttributeNodeNS_mid19;
        static JMethod getElementsByTagName_mid20;
        static JMethod getElementsByTagNameNS_mid21;
        static JMethod getSchemaTypeInfo_mid22;
        static JMethod getTagName_mid23;
        static JMethod hasAttribute_mid24;
        static JMethod hasAttributeNS_mid25;
        static JMethod removeAttributeNS_mid26;
        static JMethod removeAttributeNode_mid27;
        static JMethod setAttributeNS_mid28;
        static JMethod setAttributeNode_mid29;
        static JMethod setAttributeNodeNS_mid30;
        static JMethod setIdAttribute_mid31;
        static JMethod setIdAttributeNS_mid32;
        static JMethod setIdAttributeNode_mid33;
        static JMethod normalize_mid34;
        static JMethod isSupported_mid35;
        static JMethod getAttributes_mid36;
        static JMethod removeChild_mid37;
        static JMethod getLocalName_mid38;
        static JMethod appendChild_mid39;
        static JMethod setNodeValue_mid40;
        static JMethod cloneNode_mid41;
        static JMethod compareDocumentPosition_mid42;
        static JMethod getBaseURI_mid43;
        static JMethod getChildNodes_mid44;
        static JMethod getFeature_mid45;
        static JMethod getFirstChild_mid46;
        static JMethod getLastChild_mid47;
        static JMethod getNamespaceURI_mid48;
        static JMethod getNextSibling_mid49;
        static JMethod getNodeName_mid50;
        static JMethod getNodeType_mid51;
        static JMethod getNodeValue_mid52;
        static JMethod getOwnerDocument_mid53;
        static JMethod getParentNode_mid54;
        static JMethod getPrefix_mid55;
        static JMethod getPreviousSibling_mid56;
        static JMethod getTextContent_mid57;
        static JMethod getUserData_mid58;
        static JMethod hasAttributes_mid59;
        static JMethod hasChildNodes_mid60;
        static JMethod insertBefore_mid61;
        static JMethod isDefaultNamespace_mid62;
        static JMethod isEqualNode_mid63;
        static JMethod isSameNode_mid64;
        static JMethod lookupNamespaceURI_mid65;
        static JMethod lookupPrefix_mid66;
        static JMethod replaceChild_mid67;
        static JMethod setPrefix_mid68;
        static JMethod setTextContent_mid69;
        static JMethod setUserData_mid70;

        /// <summary>
        /// Runs once, before the first use of the type, so that every static handle is set before
        /// an instance method reads it. Each lookup pairs a method name with a JNI descriptor that
        /// must match the Java declaration exactly. For example, "()I" means no parameters
        /// returning int, and "(Ljava/lang/String;Z)V" means a String and a boolean returning void.
        /// </summary>
        static HTMLLIElementJNIImpl()
        {
            // JNI class names use slashes rather than dots between package parts. Handles for the
            // Element and Node methods are also looked up on this interface, not on separate
            // classes.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLLIElement");
            // The descriptor ends in I, a Java int, which is why getValue reads the result with
            // CallInt rather than CallObject.
            getValue_mid0 = clazz.GetMethod("getValue", "()I");
            getType_mid1 = clazz.GetMethod("getType", "()Ljava/lang/String;");
            setValue_mid2 = clazz.GetMethod("setValue", "(I)V");
            setType_mid3 = clazz.GetMethod("setType", "(Ljava/lang/String;)V");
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
            // Object types appear in descriptors as L plus the slash-separated class name plus a
            // semicolon. Here that means one String in and one String out, which matches the
            // single-argument CallObject in getAttribute.
            getAttribute_mid14 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid15 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid16 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid17 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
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
            setAttributeNS_mid28 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid29 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid30 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Z is the JNI code for boolean, so setIdAttribute passes its C# bool as the second
            // argument after the name.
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
            // S is the JNI code for short, matching the CallShort used by compareDocumentPosition
            // and, from its own lookup, getNodeType.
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
            // This is the widest signature here, with three object parameters and an Object
            // result, so setUserData passes three arguments after the receiver.
            setUserData_mid70 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Returns the interface handle resolved in the static constructor. Reading it also
        /// triggers that constructor if it has not yet run.
        /// </summary>
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Wraps an existing Java reference, which the base class keeps. Nothing here checks that
        /// the referenced object really implements HTMLLIElement, so a mismatched object is only
        /// noticed when a method call reaches Java.
        /// </summary>
        public HTMLLIElementJNIImpl(JObject other)
            : base(other)
        {
        }

        public int getValue()
        {
            // A Java int and a C# int are both 32-bit, so the value returns with no conversion.
            int result = getValue_mid0.CallInt(this);
            return result;
        }
        public java.lang.String getType()
        {
            // A fresh String wrapper is built on every call. Two calls therefore give two distinct
            // C# objects even when Java returns the same string.
            java.lang.String result = new java.lang.String(getType_mid1.CallObject(this));
            return result;
        }
        public void setValue(int arg0)
        {
            // After the receiver, the argument list must follow the "(I)V" descriptor: one int and
            // no result.
            setValue_mid2.CallVoid(this, arg0);
        }
        public void setType(java.lang.String arg0)
        {
            // Only one argument follows this, matching the "(Ljava/lang/String;)V" descriptor
            // looked up for setType.
            setType_mid3.CallVoid(this, arg0);
        }
        public java.lang.String getId()
        {
            java.lang.String result = new java.lang.String(getId_mid4.CallObject(this));
            return result;
        }
        public java.lang.String getClassName()
        {
            java.lang.String result = new java.lang.String(getClassName_mid5.CallObject(this));
            return result;
        }
        public void setId(java.lang.String arg0)
        {
            setId_mid6.CallVoid(this, arg0);
        }
        public java.lang.String getTitle()
        {
            java.lang.String result = new java.lang.String(getTitle_mid7.CallObject(this));
            return result;
        }
        public void setTitle(java.lang.String arg0)
        {
            setTitle_mid8.CallVoid(this, arg0);
        }
        public void setClassName(java.lang.String arg0)
        {
            setClassName_mid9.CallVoid(this, arg0);
        }
        public void setLang(java.lang.String arg0)
        {
            setLang_mid10.CallVoid(this, arg0);
        }
        public void setDir(java.lang.String arg0)
        {
            setDir_mid11.CallVoid(this, arg0);
        }
        public java.lang.String getDir()
        {
            java.lang.String result = new java.lang.String(getDir_mid12.CallObject(this));
            return result;
        }
        public java.lang.String getLang()
        {
            java.lang.String result = new java.lang.String(getLang_mid13.CallObject(this));
            return result;
        }
        public java.lang.String getAttribute(java.lang.String arg0)
        {
            java.lang.String result;
            // Both the attribute name and the Java result pass through the bridge. The result is
            // wrapped in a new C# String in the same way the getters above do it.
            result = new java.lang.String(getAttribute_mid14.CallObject(this, arg0));
            return result;
        }
        public void setAttribute(java.lang.String arg0, java.lang.String arg1)
        {
            // Name first, value second, in the order the two-String descriptor and the DOM
            // setAttribute method use.
            setAttribute_mid15.CallVoid(this, arg0, arg1);
        }
        public void removeAttribute(java.lang.String arg0)
        {
            removeAttribute_mid16.CallVoid(this, arg0);
        }
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.String result;
            result = new java.lang.String(getAttributeNS_mid17.CallObject(this, arg0, arg1));
            return result;
        }
        public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
        {
            org.w3c.dom.Attr result;
            // Although the declared return type is the Attr interface, the concrete proxy chosen
            // here is always AttrJNIImpl.
            result = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid18.CallObject(this, arg0));
            return result;
        }
        public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
        {
            org.w3c.dom.Attr result;
            result = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid19.CallObject(this, arg0, arg1));
            return result;
        }
        public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
        {
            org.w3c.dom.NodeList result;
            // The returned list is wrapped in NodeListJNIImpl, so its item lookups also go through
            // JNI rather than being copied into C# here.
            result = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid20.CallObject(this, arg0));
            return result;
        }
        public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
        {
            org.w3c.dom.NodeList result;
            result = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid21.CallObject(this, arg0, arg1));
            return result;
        }
        public org.w3c.dom.TypeInfo getSchemaTypeInfo()
        {
            // The schema type info is wrapped in its own proxy class, TypeInfoJNIImpl.
            org.w3c.dom.TypeInfo result = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid22.CallObject(this));
            return result;
        }
        public java.lang.String getTagName()
        {
            java.lang.String result = new java.lang.String(getTagName_mid23.CallObject(this));
            return result;
        }
        public bool hasAttribute(java.lang.String arg0)
        {
            bool result;
            // CallBoolean turns the Java boolean into a C# bool for the single-name attribute
            // test.
            result = hasAttribute_mid24.CallBoolean(this, arg0);
            return result;
        }
        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            bool result;
            // Namespace URI first, local name second, in the order the two-String descriptor lists
            // them.
            result = hasAttributeNS_mid25.CallBoolean(this, arg0, arg1);
            return result;
        }
        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            removeAttributeNS_mid26.CallVoid(this, arg0, arg1);
        }
        public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)
        {
            org.w3c.dom.Attr result;
            // The result is a new AttrJNIImpl, never the arg0 instance passed in. Comparing the
            // two with C# reference equality therefore gives false, and isSameNode is the call
            // that compares the underlying Java nodes.
            result = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid27.CallObject(this, arg0));
            return result;
        }
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            // Three Strings are passed in descriptor order: namespace URI, qualified name, then
            // value.
            setAttributeNS_mid28.CallVoid(this, arg0, arg1, arg2);
        }
        public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)
        {
            org.w3c.dom.Attr result;
            // As with removeAttributeNode, the returned attribute is a freshly built proxy and not
            // the C# object that was passed in.
            result = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid29.CallObject(this, arg0));
            return result;
        }
        public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)
        {
            org.w3c.dom.Attr result;
            result = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid30.CallObject(this, arg0));
            return result;
        }
        public void setIdAttribute(java.lang.String arg0, bool arg1)
        {
            // The bool becomes the Z parameter that the descriptor for setIdAttribute expects.
            setIdAttribute_mid31.CallVoid(this, arg0, arg1);
        }
        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
        {
            setIdAttributeNS_mid32.CallVoid(this, arg0, arg1, arg2);
        }
        public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1)
        {
            setIdAttributeNode_mid33.CallVoid(this, arg0, arg1);
        }
        public void normalize()
        {
            // No arguments and no result. Any change to the child nodes happens on the Java side
            // and is seen through later calls.
            normalize_mid34.CallVoid(this);
        }
        public bool isSupported(java.lang.String arg0, java.lang.String arg1)
        {
            bool result;
            result = isSupported_mid35.CallBoolean(this, arg0, arg1);
            return result;
        }
        public org.w3c.dom.NamedNodeMap getAttributes()
        {
            // The attribute map is wrapped in NamedNodeMapJNIImpl, whose own methods reach back
            // into Java.
            org.w3c.dom.NamedNodeMap result = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid36.CallObject(this));
            return result;
        }
        public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
        {
            org.w3c.dom.Node result;
            // The removed child is always wrapped as a generic NodeJNIImpl, whatever kind of node
            // Java returned. For example, removing a list-item child gives back a NodeJNIImpl, not
            // an HTMLLIElementJNIImpl.
            result = new org.w3c.dom.NodeJNIImpl(removeChild_mid37.CallObject(this, arg0));
            return result;
        }
        public java.lang.String getLocalName()
        {
            java.lang.String result = new java.lang.String(getLocalName_mid38.CallObject(this));
            return result;
        }
        public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
        {
            org.w3c.dom.Node result;
            // The appended node comes back as a new NodeJNIImpl, distinct from the arg0 object
            // passed in.
            result = new org.w3c.dom.NodeJNIImpl(appendChild_mid39.CallObject(this, arg0));
            return result;
        }
        public void setNodeValue(java.lang.String arg0)
        {
            setNodeValue_mid40.CallVoid(this, arg0);
        }
        public org.w3c.dom.Node cloneNode(bool arg0)
        {
            org.w3c.dom.Node result;
            // The single bool fills the Z slot of "(Z)Lorg/w3c/dom/Node;" and selects a deep or
            // shallow clone. The copy is wrapped as a plain NodeJNIImpl.
            result = new org.w3c.dom.NodeJNIImpl(cloneNode_mid41.CallObject(this, arg0));
            return result;
        }
        public short compareDocumentPosition(org.w3c.dom.Node arg0)
        {
            short result;
            // The DOM position bitmask comes back as a 16-bit short. Its flags can be tested with
            // bitwise AND against the DOM position constants.
            result = compareDocumentPosition_mid42.CallShort(this, arg0);
            return result;
        }
        public java.lang.String getBaseURI()
        {
            java.lang.String result = new java.lang.String(getBaseURI_mid43.CallObject(this));
            return result;
        }
        public org.w3c.dom.NodeList getChildNodes()
        {
            org.w3c.dom.NodeList result = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid44.CallObject(this));
            return result;
        }
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.Object result;
            // The feature object has no more specific proxy, so it is wrapped as a plain
            // java.lang.Object.
            result = new java.lang.Object(getFeature_mid45.CallObject(this, arg0, arg1));
            return result;
        }
        public org.w3c.dom.Node getFirstChild()
        {
            org.w3c.dom.Node result = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid46.CallObject(this));
            return result;
        }
        public org.w3c.dom.Node getLastChild()
        {
            org.w3c.dom.Node result = new org.w3c.dom.NodeJNIImpl(getLastChild_mid47.CallObject(this));
            return result;
        }
        public java.lang.String getNamespaceURI()
        {
            java.lang.String result = new java.lang.String(getNamespaceURI_mid48.CallObject(this));
            return result;
        }
        public org.w3c.dom.Node getNextSibling()
        {
            org.w3c.dom.Node result = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid49.CallObject(this));
            return result;
        }
        public java.lang.String getNodeName()
        {
            java.lang.String result = new java.lang.String(getNodeName_mid50.CallObject(this));
            return result;
        }
        public short getNodeType()
        {
            // Read with CallShort to match the S return in the lookup. The value is the DOM
            // node-type code.
            short result = getNodeType_mid51.CallShort(this);
            return result;
        }
        public java.lang.String getNodeValue()
        {
            java.lang.String result = new java.lang.String(getNodeValue_mid52.CallObject(this));
            return result;
        }
        public org.w3c.dom.Document getOwnerDocument()
        {
            // The owning document gets the DocumentJNIImpl proxy rather than the generic node
            // wrapper.
            org.w3c.dom.Document result = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid53.CallObject(this));
            return result;
        }
        public org.w3c.dom.Node getParentNode()
        {
            // Parent and sibling navigation all wrap their results as NodeJNIImpl, so walking the
            // tree from here yields generic node proxies.
            org.w3c.dom.Node result = new org.w3c.dom.NodeJNIImpl(getParentNode_mid54.CallObject(this));
            return result;
        }
        public java.lang.String getPrefix()
        {
            java.lang.String result = new java.lang.String(getPrefix_mid55.CallObject(this));
            return result;
        }
        public org.w3c.dom.Node getPreviousSibling()
        {
            org.w3c.dom.Node result = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid56.CallObject(this));
            return result;
        }
        public java.lang.String getTextContent()
        {
            java.lang.String result = new java.lang.String(getTextContent_mid57.CallObject(this));
            return result;
        }
        public java.lang.Object getUserData(java.lang.String arg0)
        {
            java.lang.Object result;
            // Whatever the user data object was, it returns as a plain java.lang.Object wrapper
            // around the Java reference.
            result = new java.lang.Object(getUserData_mid58.CallObject(this, arg0));
            return result;
        }
        public bool hasAttributes()
        {
            bool result = hasAttributes_mid59.CallBoolean(this);
            return result;
        }
        public bool hasChildNodes()
        {
            bool result = hasChildNodes_mid60.CallBoolean(this);
            return result;
        }
        public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        {
            org.w3c.dom.Node result;
            // The new node goes first and the reference node second, matching the DOM insertBefore
            // order. Swapping them would insert the wrong node.
            result = new org.w3c.dom.NodeJNIImpl(insertBefore_mid61.CallObject(this, arg0, arg1));
            return result;
        }
        public bool isDefaultNamespace(java.lang.String arg0)
        {
            bool result;
            result = isDefaultNamespace_mid62.CallBoolean(this, arg0);
            return result;
        }
        public bool isEqualNode(org.w3c.dom.Node arg0)
        {
            bool result;
            // Structural equality is decided by the Java side. For comparing identity of the
            // underlying nodes, isSameNode is the method to use.
            result = isEqualNode_mid63.CallBoolean(this, arg0);
            return result;
        }
        public bool isSameNode(org.w3c.dom.Node arg0)
        {
            bool result;
            result = isSameNode_mid64.CallBoolean(this, arg0);
            return result;
        }
        public java.lang.String lookupNamespaceURI(java.lang.String arg0)
        {
            java.lang.String result;
            result = new java.lang.String(lookupNamespaceURI_mid65.CallObject(this, arg0));
            return result;
        }
        public java.lang.String lookupPrefix(java.lang.String arg0)
        {
            java.lang.String result;
            result = new java.lang.String(lookupPrefix_mid66.CallObject(this, arg0));
            return result;
        }
        public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        {
            org.w3c.dom.Node result;
            // The replacement node goes first and the node being replaced second, as in the DOM
            // replaceChild order. The returned node is wrapped as a new NodeJNIImpl.
            result = new org.w3c.dom.NodeJNIImpl(replaceChild_mid67.CallObject(this, arg0, arg1));
            return result;
        }
        public void setPrefix(java.lang.String arg0)
        {
            setPrefix_mid68.CallVoid(this, arg0);
        }
        public void setTextContent(java.lang.String arg0)
        {
            // The text is handed to Java unchanged. Any effect on existing children is decided by
            // the Java implementation.
            setTextContent_mid69.CallVoid(this, arg0);
        }
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
        {
            java.lang.Object result;
            // Key, data and handler are passed in descriptor order. The Java result, the data
            // previously stored under that key, is wrapped as a plain java.lang.Object.
            result = new java.lang.Object(setUserData_mid70.CallObject(this, arg0, arg1, arg2));
            return result;
        }
    }
}
