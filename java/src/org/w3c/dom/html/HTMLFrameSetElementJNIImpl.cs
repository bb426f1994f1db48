/*
 * Wraps a Java-side HTML frameset element, reached through a JObject reference, so .NET code can
 * call its DOM methods through the HTMLFrameSetElement interface. A static constructor resolves
 * the Java type once and caches one JMethod per callable Java method in static readonly fields
 * that all instances share. Each instance method invokes its cached JMethod with this object as
 * the receiver and forwards its own arguments unchanged. Boolean and short results come back
 * directly and void calls return nothing. Object results are wrapped in a new wrapper of the
 * declared type, such as java.lang.String, AttrJNIImpl or NodeJNIImpl, before being returned.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html
{
    /// <summary>
    /// Sealed wrapper that derives from java.lang.Object, which receives the wrapped reference
    /// through the constructor's base call. It implements HTMLFrameSetElement entirely by
    /// delegating each member to the Java object.
    /// </summary>
    public sealed class HTMLFrameSetElementJNIImpl : java.lang.Object, HTMLFrameSetElement
    {
        /// <summary>
        /// C# runs this static constructor once, before the first access to the type, so every
        /// cached field is filled before any instance method reads it. If it throws, the runtime
        /// reports a TypeInitializationException and the type stays unusable afterwards. Each
        /// GetMethod call pairs a Java method name with a JNI type descriptor: parameter types go
        /// in parentheses, followed by the return type. For example,
        /// "(Ljava/lang/String;Ljava/lang/String;)V" takes two Strings and returns void.
        /// </summary>
        static HTMLFrameSetElementJNIImpl()
        {
            // The class name uses the slash-separated JNI internal form, not the dotted Java form.
            // Every following lookup is made against this one class, so it has to be resolved
            // first.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLFrameSetElement");
            // "()Ljava/lang/String;" means no parameters and a String result. That object return
            // type is why getRows reads the result with CallObject and then wraps it.
            getRows_mid0 = clazz.GetMethod("getRows", "()Ljava/lang/String;");
            setRows_mid1 = clazz.GetMethod("setRows", "(Ljava/lang/String;)V");
            getCols_mid2 = clazz.GetMethod("getCols", "()Ljava/lang/String;");
            setCols_mid3 = clazz.GetMethod("setCols", "(Ljava/lang/String;)V");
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
            // One String parameter and a String result. getAttribute therefore forwards a single
            // argument and wraps the returned object.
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
            // Three String parameters and a void result. setAttributeNS forwards arg0, arg1 and
            // arg2 in exactly this order through CallVoid.
            setAttributeNS_mid28 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid29 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid30 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // "Z" is the JNI boolean, so this method takes a String followed by a boolean. That
            // matches the C# (string, bool) parameters of setIdAttribute.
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
            // "(Z)" means cloneNode takes a single boolean and returns a Node, which the wrapper
            // turns into a NodeJNIImpl.
            cloneNode_mid41 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // The "S" return type is a Java short. compareDocumentPosition reads it with CallShort
            // rather than CallObject, so no wrapper is built.
            compareDocumentPosition_mid42 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid43 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid44 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            // The result type here is java.lang.Object, not a DOM interface, so the C# method
            // wraps it only as a plain java.lang.Object.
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
            // This is the widest signature in the class: a String, an Object and a UserDataHandler
            // in, and an Object out.
            setUserData_mid70 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
        /// <summary>
        /// Wraps an existing Java object instead of creating one. The caller must pass a reference
        /// to an object of the resolved Java type, because every call made through this wrapper
        /// uses method handles looked up on that type.
        /// </summary>
        public HTMLFrameSetElementJNIImpl(JObject other) : base(other)
        {
        }
        /// <summary>
        /// Exposes the resolved Java class to other code. The first read of this property triggers
        /// the static constructor if it has not run yet.
        /// </summary>
        public static JClass JClass
        {
            get { return clazz; }
        }

        /// <summary>
        /// Assigned only in the static constructor and readonly afterwards. The same class handle
        /// is shared by every instance.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// The numeric suffixes 0 through 70 follow the lookup order in the static constructor,
        /// giving 71 cached handles. Each handle is assigned once there and then reused by its
        /// matching instance method on every call.
        /// </summary>
        private static readonly JMethod getRows_mid0;
        private static readonly JMethod setRows_mid1;
        private static readonly JMethod getCols_mid2;
        private static readonly JMethod setCols_mid3;
        private static readonly JMethod getId_mid4;
        private static readonly JMethod getClassName_mid5;
        private static readonly JMethod setId_mid6;
        private static readonly JMethod getTitle_mid7;
        private static readonly JMethod setTitle_mid8;
        private static readonly JMethod setClassName_mid9;
        private static readonly JMethod setLang_mid10;
        private static readonly JMethod setDir_mid11;
        private static readonly JMethod getDir_mid12;
        private static readonly JMethod getLang_mid13;
        private static readonly JMethod getAttribute_mid14;
        private static readonly JMethod setAttribute_mid15;
        private static readonly JMethod removeAttribute_mid16;
        private static readonly JMethod getAttributeNS_mid17;
        private static readonly JMethod getAttributeNode_mid18;
        private static readonly JMethod getAttributeNodeNS_mid19;
        private static readonly JMethod getElementsByTagName_mid20;
        private static readonly JMethod getElementsByTagNameNS_mid21;
        private static readonly JMethod getSchemaTypeInfo_mid22;
        private static readonly JMethod getTagName_mid23;
        private static readonly JMethod hasAttribute_mid24;
        private static readonly JMethod hasAttributeNS_mid25;
        private static readonly JMethod removeAttributeNS_mid26;
        private static readonly JMethod removeAttributeNode_mid27;
        private static readonly JMethod setAttributeNS_mid28;
        private static readonly JMethod setAttributeNode_mid29;
        private static readonly JMethod setAttributeNodeNS_mid30;
        private static readonly JMethod setIdAttribute_mid31;
        private static readonly JMethod setIdAttributeNS_mid32;
        private static readonly JMethod setIdAttributeNode_mid33;
        private static readonly JMethod normalize_mid34;
        private static readonly JMethod isSupported_mid35;
        private static readonly JMethod getAttributes_mid36;
        private static readonly JMethod removeChild_mid37;
        private static readonly JMethod getLocalName_mid38;
        private static readonly JMethod appendChild_mid39;
        private static readonly JMethod setNodeValue_mid40;
        private static readonly JMethod cloneNode_mid41;
        private static readonly JMethod compareDocumentPosition_mid42;
        private static readonly JMethod getBaseURI_mid43;
        private static readonly JMethod getChildNodes_mid44;
        private static readonly JMethod getFeature_mid45;
        private static readonly JMethod getFirstChild_mid46;
        private static readonly JMethod getLastChild_mid47;
        private static readonly JMethod getNamespaceURI_mid48;
        private static readonly JMethod getNextSibling_mid49;
        private static readonly JMethod getNodeName_mid50;
        private static readonly JMethod getNodeType_mid51;
        private static readonly JMethod getNodeValue_mid52;
        private static readonly JMethod getOwnerDocument_mid53;
        private static readonly JMethod getParentNode_mid54;
        private static readonly JMethod getPrefix_mid55;
        private static readonly JMethod getPreviousSibling_mid56;
        private static readonly JMethod getTextContent_mid57;
        private static readonly JMethod getUserData_mid58;
        private static readonly JMethod hasAttributes_mid59;
        private static readonly JMethod hasChildNodes_mid60;
        private static readonly JMethod insertBefore_mid61;
        private static readonly JMethod isDefaultNamespace_mid62;
        private static readonly JMethod isEqualNode_mid63;
        private static readonly JMethod isSameNode_mid64;
        private static readonly JMethod lookupNamespaceURI_mid65;
        private static readonly JMethod lookupPrefix_mid66;
        private static readonly JMethod replaceChild_mid67;
        private static readonly JMethod setPrefix_mid68;
        private static readonly JMethod setTextContent_mid69;
        private static readonly JMethod setUserData_mid70;

        /// <summary>
        /// Calls the Java method with this wrapper as the receiver and no other arguments. Each
        /// call builds a new java.lang.String wrapper, so two calls return two distinct C# objects.
        /// </summary>
        public java.lang.String getRows()
        {
            java.lang.String ret = new java.lang.String(getRows_mid0.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Passes arg0 unchanged as the single argument. CallVoid is used because the descriptor
        /// returns V.
        /// </summary>
        public void setRows(java.lang.String arg0)
        {
            setRows_mid1.CallVoid(this, arg0);
        }

        public java.lang.String getCols()
        {
            java.lang.String ret = new java.lang.String(getCols_mid2.CallObject(this));
            return ret;
        }

        public void setCols(java.lang.String arg0)
        {
            setCols_mid3.CallVoid(this, arg0);
        }

        /// <summary>
        /// Same pattern as getRows: an object result wrapped in a new java.lang.String.
        /// </summary>
        public java.lang.String getId()
        {
            java.lang.String ret = new java.lang.String(getId_mid4.CallObject(this));
            return ret;
        }

        /// <summary>
        /// The getters and setters appear in the same order as their lookups in the static
        /// constructor, not grouped by property.
        /// </summary>
        public java.lang.String getClassName()
        {
            java.lang.String ret = new java.lang.String(getClassName_mid5.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Forwards the new value as the only argument, through CallVoid.
        /// </summary>
        public void setId(java.lang.String arg0)
        {
            setId_mid6.CallVoid(this, arg0);
        }

        public java.lang.String getTitle()
        {
            java.lang.String ret = new java.lang.String(getTitle_mid7.CallObject(this));
            return ret;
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
            java.lang.String ret = new java.lang.String(getDir_mid12.CallObject(this));
            return ret;
        }

        public java.lang.String getLang()
        {
            java.lang.String ret = new java.lang.String(getLang_mid13.CallObject(this));
            return ret;
        }

        /// <summary>
        /// The attribute name is the only argument, and the returned string is wrapped in a new
        /// java.lang.String on each call.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0)
        {
            java.lang.String ret = new java.lang.String(getAttribute_mid14.CallObject(this, arg0));
            return ret;
        }

        /// <summary>
        /// Forwards the name and the value in that order, matching the Java signature. Swapping
        /// them would set an attribute under the wrong name.
        /// </summary>
        public void setAttribute(java.lang.String arg0, java.lang.String arg1)
        {
            setAttribute_mid15.CallVoid(this, arg0, arg1);
        }

        public void removeAttribute(java.lang.String arg0)
        {
            removeAttribute_mid16.CallVoid(this, arg0);
        }

        /// <summary>
        /// Forwards two arguments in the Java parameter order. For the DOM this is the namespace
        /// URI first and the local name second.
        /// </summary>
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.String ret = new java.lang.String(getAttributeNS_mid17.CallObject(this, arg0, arg1));
            return ret;
        }

        /// <summary>
        /// The returned Java object is always wrapped in AttrJNIImpl, whatever its concrete Java
        /// class.
        /// </summary>
        public Attr getAttributeNode(java.lang.String arg0)
        {
            Attr ret = new AttrJNIImpl(getAttributeNode_mid18.CallObject(this, arg0));
            return ret;
        }

        public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
        {
            Attr ret = new AttrJNIImpl(getAttributeNodeNS_mid19.CallObject(this, arg0, arg1));
            return ret;
        }

        /// <summary>
        /// Returns a NodeListJNIImpl over the Java list, and items are reached through that
        /// wrapper. Each call builds a new wrapper.
        /// </summary>
        public NodeList getElementsByTagName(java.lang.String arg0)
        {
            NodeList ret = new NodeListJNIImpl(getElementsByTagName_mid20.CallObject(this, arg0));
            return ret;
        }

        public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
        {
            NodeList ret = new NodeListJNIImpl(getElementsByTagNameNS_mid21.CallObject(this, arg0, arg1));
            return ret;
        }

        /// <summary>
        /// The result is wrapped in TypeInfoJNIImpl, the only wrapper type this method ever
        /// produces.
        /// </summary>
        public TypeInfo getSchemaTypeInfo()
        {
            TypeInfo ret = new TypeInfoJNIImpl(getSchemaTypeInfo_mid22.CallObject(this));
            return ret;
        }

        public java.lang.String getTagName()
        {
            java.lang.String ret = new java.lang.String(getTagName_mid23.CallObject(this));
            return ret;
        }

        /// <summary>
        /// CallBoolean yields a C# bool directly, so no wrapper object is created for this result.
        /// </summary>
        public bool hasAttribute(java.lang.String arg0)
        {
            bool ret = hasAttribute_mid24.CallBoolean(this, arg0);
            return ret;
        }

        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            bool ret = hasAttributeNS_mid25.CallBoolean(this, arg0, arg1);
            return ret;
        }

        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            removeAttributeNS_mid26.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// The Attr argument, a C# interface value, is handed straight to CallObject. The returned
        /// attribute is always a new AttrJNIImpl, so it is a different C# object from arg0 even
        /// when the Java side returns the same node.
        /// </summary>
        public Attr removeAttributeNode(Attr arg0)
        {
            Attr ret = new AttrJNIImpl(removeAttributeNode_mid27.CallObject(this, arg0));
            return ret;
        }

        /// <summary>
        /// Three strings are forwarded in the Java order. For the DOM this is namespace URI,
        /// qualified name, then value.
        /// </summary>
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            setAttributeNS_mid28.CallVoid(this, arg0, arg1, arg2);
        }

        public Attr setAttributeNode(Attr arg0)
        {
            Attr ret = new AttrJNIImpl(setAttributeNode_mid29.CallObject(this, arg0));
            return ret;
        }

        public Attr setAttributeNodeNS(Attr arg0)
        {
            Attr ret = new AttrJNIImpl(setAttributeNodeNS_mid30.CallObject(this, arg0));
            return ret;
        }

        /// <summary>
        /// The C# bool is forwarded as the second argument, matching the "Z" in the cached
        /// descriptor.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1)
        {
            setIdAttribute_mid31.CallVoid(this, arg0, arg1);
        }

        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
        {
            setIdAttributeNS_mid32.CallVoid(this, arg0, arg1, arg2);
        }

        /// <summary>
        /// The Attr and the flag are forwarded together in one void call.
        /// </summary>
        public void setIdAttributeNode(Attr arg0, bool arg1)
        {
            setIdAttributeNode_mid33.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// Takes no arguments beyond the receiver and returns nothing.
        /// </summary>
        public void normalize()
        {
            normalize_mid34.CallVoid(this);
        }

        public bool isSupported(java.lang.String arg0, java.lang.String arg1)
        {
            bool ret = isSupported_mid35.CallBoolean(this, arg0, arg1);
            return ret;
        }

        /// <summary>
        /// The attribute map is returned as a new NamedNodeMapJNIImpl on each call.
        /// </summary>
        public NamedNodeMap getAttributes()
        {
            NamedNodeMap ret = new NamedNodeMapJNIImpl(getAttributes_mid36.CallObject(this));
            return ret;
        }

        /// <summary>
        /// The removed node comes back as a new NodeJNIImpl, a C# object distinct from the arg0
        /// that was passed in. isSameNode asks the Java side whether two wrappers refer to one
        /// node.
        /// </summary>
        public Node removeChild(Node arg0)
        {
            Node ret = new NodeJNIImpl(removeChild_mid37.CallObject(this, arg0));
            return ret;
        }

        public java.lang.String getLocalName()
        {
            java.lang.String ret = new java.lang.String(getLocalName_mid38.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Returns the appended child wrapped as a new NodeJNIImpl, not the arg0 object itself.
        /// </summary>
        public Node appendChild(Node arg0)
        {
            Node ret = new NodeJNIImpl(appendChild_mid39.CallObject(this, arg0));
            return ret;
        }

        public void setNodeValue(java.lang.String arg0)
        {
            setNodeValue_mid40.CallVoid(this, arg0);
        }

        /// <summary>
        /// The bool is forwarded as the single "Z" argument, which in the DOM selects a deep or a
        /// shallow copy. The copy is wrapped as NodeJNIImpl.
        /// </summary>
        public Node cloneNode(bool arg0)
        {
            Node ret = new NodeJNIImpl(cloneNode_mid41.CallObject(this, arg0));
            return ret;
        }

        /// <summary>
        /// CallShort returns the Java short directly. In the DOM this value is a bit mask of
        /// position flags.
        /// </summary>
        public short compareDocumentPosition(Node arg0)
        {
            short ret = compareDocumentPosition_mid42.CallShort(this, arg0);
            return ret;
        }

        public java.lang.String getBaseURI()
        {
            java.lang.String ret = new java.lang.String(getBaseURI_mid43.CallObject(this));
            return ret;
        }

        public NodeList getChildNodes()
        {
            NodeList ret = new NodeListJNIImpl(getChildNodes_mid44.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Whatever Java object comes back, the result keeps only the java.lang.Object wrapper
        /// type.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.Object ret = new java.lang.Object(getFeature_mid45.CallObject(this, arg0, arg1));
            return ret;
        }

        /// <summary>
        /// Tree-navigation results are always wrapped as NodeJNIImpl, even when the Java node is an
        /// element. Because this class is sealed, such a result can never be cast to
        /// HTMLFrameSetElementJNIImpl.
        /// </summary>
        public Node getFirstChild()
        {
            Node ret = new NodeJNIImpl(getFirstChild_mid46.CallObject(this));
            return ret;
        }

        public Node getLastChild()
        {
            Node ret = new NodeJNIImpl(getLastChild_mid47.CallObject(this));
            return ret;
        }

        public java.lang.String getNamespaceURI()
        {
            java.lang.String ret = new java.lang.String(getNamespaceURI_mid48.CallObject(this));
            return ret;
        }

        public Node getNextSibling()
        {
            Node ret = new NodeJNIImpl(getNextSibling_mid49.CallObject(this));
            return ret;
        }

        public java.lang.String getNodeName()
        {
            java.lang.String ret = new java.lang.String(getNodeName_mid50.CallObject(this));
            return ret;
        }

        /// <summary>
        /// The node type comes back as a raw short through CallShort, with no wrapping.
        /// </summary>
        public short getNodeType()
        {
            short ret = getNodeType_mid51.CallShort(this);
            return ret;
        }

        public java.lang.String getNodeValue()
        {
            java.lang.String ret = new java.lang.String(getNodeValue_mid52.CallObject(this));
            return ret;
        }

        /// <summary>
        /// The owner document is wrapped in a new DocumentJNIImpl on each call.
        /// </summary>
        public Document getOwnerDocument()
        {
            Document ret = new DocumentJNIImpl(getOwnerDocument_mid53.CallObject(this));
            return ret;
        }

        public Node getParentNode()
        {
            Node ret = new NodeJNIImpl(getParentNode_mid54.CallObject(this));
            return ret;
        }

        public java.lang.String getPrefix()
        {
            java.lang.String ret = new java.lang.String(getPrefix_mid55.CallObject(this));
            return ret;
        }

        public Node getPreviousSibling()
        {
            Node ret = new NodeJNIImpl(getPreviousSibling_mid56.CallObject(this));
            return ret;
        }

        public java.lang.String getTextContent()
        {
            java.lang.String ret = new java.lang.String(getTextContent_mid57.CallObject(this));
            return ret;
        }

        /// <summary>
        /// The key is forwarded as the only argument, and the stored value is wrapped as a plain
        /// java.lang.Object.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0)
        {
            java.lang.Object ret = new java.lang.Object(getUserData_mid58.CallObject(this, arg0));
            return ret;
        }

        public bool hasAttributes()
        {
            bool ret = hasAttributes_mid59.CallBoolean(this);
            return ret;
        }

        public bool hasChildNodes()
        {
            bool ret = hasChildNodes_mid60.CallBoolean(this);
            return ret;
        }

        /// <summary>
        /// In DOM order, arg0 is the node to insert and arg1 is the reference child it goes before.
        /// Both are forwarded unchanged.
        /// </summary>
        public Node insertBefore(Node arg0, Node arg1)
        {
            Node ret = new NodeJNIImpl(insertBefore_mid61.CallObject(this, arg0, arg1));
            return ret;
        }

        /// <summary>
        /// The namespace string is forwarded as is, and the boolean answer is returned without a
        /// wrapper.
        /// </summary>
        public bool isDefaultNamespace(java.lang.String arg0)
        {
            bool ret = isDefaultNamespace_mid62.CallBoolean(this, arg0);
            return ret;
        }

        public bool isEqualNode(Node arg0)
        {
            bool ret = isEqualNode_mid63.CallBoolean(this, arg0);
            return ret;
        }

        /// <summary>
        /// The identity check runs on the Java side between the two underlying nodes, not between
        /// the C# wrapper objects.
        /// </summary>
        public bool isSameNode(Node arg0)
        {
            bool ret = isSameNode_mid64.CallBoolean(this, arg0);
            return ret;
        }

        public java.lang.String lookupNamespaceURI(java.lang.String arg0)
        {
            java.lang.String ret = new java.lang.String(lookupNamespaceURI_mid65.CallObject(this, arg0));
            return ret;
        }

        public java.lang.String lookupPrefix(java.lang.String arg0)
        {
            java.lang.String ret = new java.lang.String(lookupPrefix_mid66.CallObject(this, arg0));
            return ret;
        }

        /// <summary>
        /// In DOM order, arg0 is the new child and arg1 is the child being replaced. Swapping them
        /// reverses the operation.
        /// </summary>
        public Node replaceChild(Node arg0, Node arg1)
        {
            Node ret = new NodeJNIImpl(replaceChild_mid67.CallObject(this, arg0, arg1));
            return ret;
        }

        /// <summary>
        /// Forwards the new prefix as the single argument through CallVoid.
        /// </summary>
        public void setPrefix(java.lang.String arg0)
        {
            setPrefix_mid68.CallVoid(this, arg0);
        }

        public void setTextContent(java.lang.String arg0)
        {
            setTextContent_mid69.CallVoid(this, arg0);
        }

        /// <summary>
        /// Forwards the key, the value and the handler in the Java order. The object returned by
        /// Java is wrapped as a plain java.lang.Object.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2)
        {
            java.lang.Object ret = new java.lang.Object(setUserData_mid70.CallObject(this, arg0, arg1, arg2));
            return ret;
        }

    }
}
