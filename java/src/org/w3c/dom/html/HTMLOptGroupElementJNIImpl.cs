/*
 * Wraps a Java object that implements the HTML optgroup element interface, so C# code can call its
 * label, disabled, element and node methods through the Caffeine.Jni bridge. A static constructor
 * resolves the Java class and every method handle once. It stores them in static readonly fields
 * that all instances share. Each instance method passes itself and its arguments to one cached
 * handle, using the Call variant that matches the return type at the end of that handle's
 * descriptor. Object results come back as raw references, which are wrapped in the C# type chosen
 * from the declared return type, such as AttrJNIImpl, NodeListJNIImpl or NodeJNIImpl.
 */
using Caffeine.Jni;

namespace org.w3c.dom.html
{
    
    /// <summary>
    /// Sealed and derived from java.lang.Object, which receives the wrapped Java reference through
    /// the constructor. The class adds no instance fields of its own, only the static table of
    /// resolved handles.
    /// </summary>
    public sealed class HTMLOptGroupElementJNIImpl : java.lang.Object, HTMLOptGroupElement
    {
        /// <summary>
        /// C# runs this once, before the first instance is built or the static JClass property is
        /// read, so every method below can assume its handle is assigned. If the class lookup or
        /// any method lookup throws, the type initializer fails. Later uses of the type then raise
        /// TypeInitializationException instead of retrying the lookups.
        /// </summary>
        static HTMLOptGroupElementJNIImpl()
        {
            // The class must be resolved first, because each GetMethod call below is made on it.
            // The name uses slash-separated form, as JNI class lookups expect, rather than dotted
            // Java names. Inside this class the simple name JClass is both this type's static
            // property and the bridge type; C# resolves ForName here to the bridge type's static
            // method.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLOptGroupElement");
            // Each descriptor lists parameter types in parentheses and the return type after them.
            // Here there is one java/lang/String argument and V for void, so setLabel below uses
            // CallVoid. A descriptor that does not match the Java method's real signature would
            // not name the intended method.
            setLabel_mid0 = clazz.GetMethod("setLabel", "(Ljava/lang/String;)V");
            getLabel_mid1 = clazz.GetMethod("getLabel", "()Ljava/lang/String;");
            // Z in the return slot is a Java boolean, which is why getDisabled reads its result
            // with CallBoolean. The Call variant used by each wrapper must follow the last part of
            // its descriptor, so changing one without the other breaks that call.
            getDisabled_mid2 = clazz.GetMethod("getDisabled", "()Z");
            setDisabled_mid3 = clazz.GetMethod("setDisabled", "(Z)V");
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
            // A descriptor can take arguments and still return a value. This one takes a String
            // and returns a String, which getAttribute reads with CallObject and then wraps in
            // java.lang.String.
            getAttribute_mid14 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid15 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid16 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid17 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            // Object types are written as L, then the slash-separated class name, then a
            // semicolon. Here the result is an org/w3c/dom/Attr, which getAttributeNode wraps in
            // AttrJNIImpl.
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
            // Worked reading: (Ljava/lang/String;Z)V means a String and a boolean with no result.
            // So setIdAttribute passes arg0 and then arg1 in that order, and swapping the C#
            // arguments would not fit these slots.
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
            // S is a Java short, and only this descriptor and getNodeType's are read with
            // CallShort. Both wrappers return the 16-bit value unchanged as a C# short.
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
            // This is the last of 71 handles, numbered mid0 through mid70 in lookup order. The
            // only ordering rule is that clazz comes first; the handle lookups do not depend on
            // one another. This descriptor takes a String, an Object and a UserDataHandler and
            // returns an Object.
            setUserData_mid70 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Takes an existing Java reference and passes it to the base java.lang.Object. The
        /// constructor does no check of its own on the reference's Java class; it relies on the
        /// caller to supply an object that the cached handles apply to.
        /// </summary>
        public HTMLOptGroupElementJNIImpl(JObject other) : base(other)
        {
        }

        /// <summary>
        /// Returns the class resolved by the static constructor, so other code can reach the same
        /// Java class without a second ForName lookup. Reading it first also triggers the static
        /// constructor if it has not run yet.
        /// </summary>
        public static JClass JClass
        {
            get { return clazz; }
        }

        /// <summary>
        /// Setter pattern: the instance and the argument go straight to the cached handle with no
        /// conversion in C#, and nothing comes back.
        /// </summary>
        public void setLabel(java.lang.String arg0)
        {
            setLabel_mid0.CallVoid(this, arg0);
        }

        /// <summary>
        /// String getter pattern: the raw reference from CallObject goes to a new java.lang.String
        /// wrapper. This method does not check that reference, so how a Java null result appears
        /// depends on that constructor. Each call builds a fresh wrapper.
        /// </summary>
        public java.lang.String getLabel()
        {
            java.lang.String __result = new java.lang.String(getLabel_mid1.CallObject(this));
            return __result;
        }

        /// <summary>
        /// Primitive results need no wrapping, because CallBoolean returns the bool directly.
        /// </summary>
        public bool getDisabled()
        {
            bool __result = getDisabled_mid2.CallBoolean(this);
            return __result;
        }

        /// <summary>
        /// The C# bool fills the single Z argument that the descriptor declares.
        /// </summary>
        public void setDisabled(bool arg0)
        {
            setDisabled_mid3.CallVoid(this, arg0);
        }

        public java.lang.String getId()
        {
            java.lang.String __result = new java.lang.String(getId_mid4.CallObject(this));
            return __result;
        }

        public java.lang.String getClassName()
        {
            java.lang.String __result = new java.lang.String(getClassName_mid5.CallObject(this));
            return __result;
        }

        public void setId(java.lang.String arg0)
        {
            setId_mid6.CallVoid(this, arg0);
        }

        public java.lang.String getTitle()
        {
            // Same string getter pattern as getLabel, reading the title through its own cached
            // handle.
            java.lang.String __result = new java.lang.String(getTitle_mid7.CallObject(this));
            return __result;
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
            java.lang.String __result = new java.lang.String(getDir_mid12.CallObject(this));
            return __result;
        }

        public java.lang.String getLang()
        {
            java.lang.String __result = new java.lang.String(getLang_mid13.CallObject(this));
            return __result;
        }

        /// <summary>
        /// The attribute name is passed right after the receiver, and the returned reference is
        /// wrapped like any other string result.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0)
        {
            java.lang.String __result = new java.lang.String(getAttribute_mid14.CallObject(this, arg0));
            return __result;
        }

        /// <summary>
        /// Arguments keep their order: arg0 fills the first String slot of the descriptor and arg1
        /// the second.
        /// </summary>
        public void setAttribute(java.lang.String arg0, java.lang.String arg1)
        {
            setAttribute_mid15.CallVoid(this, arg0, arg1);
        }

        public void removeAttribute(java.lang.String arg0)
        {
            removeAttribute_mid16.CallVoid(this, arg0);
        }

        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.String __result = new java.lang.String(getAttributeNS_mid17.CallObject(this, arg0, arg1));
            return __result;
        }

        /// <summary>
        /// The wrapper type comes from the declared return type, so the Attr reference is wrapped
        /// in AttrJNIImpl. The other Attr-returning methods below do the same.
        /// </summary>
        public Attr getAttributeNode(java.lang.String arg0)
        {
            Attr __result = new AttrJNIImpl(getAttributeNode_mid18.CallObject(this, arg0));
            return __result;
        }

        public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
        {
            Attr __result = new AttrJNIImpl(getAttributeNodeNS_mid19.CallObject(this, arg0, arg1));
            return __result;
        }

        /// <summary>
        /// The Java NodeList reference is wrapped in NodeListJNIImpl. Each call makes a new
        /// wrapper, so two calls give two distinct C# objects.
        /// </summary>
        public NodeList getElementsByTagName(java.lang.String arg0)
        {
            NodeList __result = new NodeListJNIImpl(getElementsByTagName_mid20.CallObject(this, arg0));
            return __result;
        }

        public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
        {
            NodeList __result = new NodeListJNIImpl(getElementsByTagNameNS_mid21.CallObject(this, arg0, arg1));
            return __result;
        }

        public TypeInfo getSchemaTypeInfo()
        {
            TypeInfo __result = new TypeInfoJNIImpl(getSchemaTypeInfo_mid22.CallObject(this));
            return __result;
        }

        public java.lang.String getTagName()
        {
            java.lang.String __result = new java.lang.String(getTagName_mid23.CallObject(this));
            return __result;
        }

        public bool hasAttribute(java.lang.String arg0)
        {
            bool __result = hasAttribute_mid24.CallBoolean(this, arg0);
            return __result;
        }

        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            bool __result = hasAttributeNS_mid25.CallBoolean(this, arg0, arg1);
            return __result;
        }

        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            removeAttributeNS_mid26.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// The Attr argument is passed as it is, and the Attr returned by Java goes into a new
        /// AttrJNIImpl. Reference equality in C# between arg0 and the result is therefore false.
        /// </summary>
        public Attr removeAttributeNode(Attr arg0)
        {
            Attr __result = new AttrJNIImpl(removeAttributeNode_mid27.CallObject(this, arg0));
            return __result;
        }

        /// <summary>
        /// The three String slots are filled in order from arg0 to arg2.
        /// </summary>
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            setAttributeNS_mid28.CallVoid(this, arg0, arg1, arg2);
        }

        public Attr setAttributeNode(Attr arg0)
        {
            Attr __result = new AttrJNIImpl(setAttributeNode_mid29.CallObject(this, arg0));
            return __result;
        }

        public Attr setAttributeNodeNS(Attr arg0)
        {
            Attr __result = new AttrJNIImpl(setAttributeNodeNS_mid30.CallObject(this, arg0));
            return __result;
        }

        /// <summary>
        /// The String names the attribute and the bool fills the Z slot, in the order the
        /// descriptor gives.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1)
        {
            setIdAttribute_mid31.CallVoid(this, arg0, arg1);
        }

        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
        {
            setIdAttributeNS_mid32.CallVoid(this, arg0, arg1, arg2);
        }

        public void setIdAttributeNode(Attr arg0, bool arg1)
        {
            setIdAttributeNode_mid33.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// Takes only the receiver, because the descriptor ()V declares no arguments and no result.
        /// </summary>
        public void normalize()
        {
            normalize_mid34.CallVoid(this);
        }

        public bool isSupported(java.lang.String arg0, java.lang.String arg1)
        {
            bool __result = isSupported_mid35.CallBoolean(this, arg0, arg1);
            return __result;
        }

        /// <summary>
        /// The attribute map is wrapped in NamedNodeMapJNIImpl, following the same declared-type
        /// rule as the other wrappers.
        /// </summary>
        public NamedNodeMap getAttributes()
        {
            NamedNodeMap __result = new NamedNodeMapJNIImpl(getAttributes_mid36.CallObject(this));
            return __result;
        }

        /// <summary>
        /// Node results are wrapped in NodeJNIImpl whatever the Java class of the returned node, so
        /// a removed element comes back as a plain node wrapper. This holds for every
        /// Node-returning method in this class.
        /// </summary>
        public Node removeChild(Node arg0)
        {
            Node __result = new NodeJNIImpl(removeChild_mid37.CallObject(this, arg0));
            return __result;
        }

        public java.lang.String getLocalName()
        {
            java.lang.String __result = new java.lang.String(getLocalName_mid38.CallObject(this));
            return __result;
        }

        public Node appendChild(Node arg0)
        {
            Node __result = new NodeJNIImpl(appendChild_mid39.CallObject(this, arg0));
            return __result;
        }

        public void setNodeValue(java.lang.String arg0)
        {
            setNodeValue_mid40.CallVoid(this, arg0);
        }

        /// <summary>
        /// arg0 fills the Z slot of the cloneNode descriptor. The copy comes back as a NodeJNIImpl,
        /// not as another HTMLOptGroupElementJNIImpl, even though it is a clone of this element.
        /// </summary>
        public Node cloneNode(bool arg0)
        {
            Node __result = new NodeJNIImpl(cloneNode_mid41.CallObject(this, arg0));
            return __result;
        }

        /// <summary>
        /// The other node is passed as the single argument, and the short result is returned as
        /// Java gave it.
        /// </summary>
        public short compareDocumentPosition(Node arg0)
        {
            short __result = compareDocumentPosition_mid42.CallShort(this, arg0);
            return __result;
        }

        public java.lang.String getBaseURI()
        {
            java.lang.String __result = new java.lang.String(getBaseURI_mid43.CallObject(this));
            return __result;
        }

        public NodeList getChildNodes()
        {
            NodeList __result = new NodeListJNIImpl(getChildNodes_mid44.CallObject(this));
            return __result;
        }

        /// <summary>
        /// The descriptor types the result as java/lang/Object, so it is wrapped in the base
        /// java.lang.Object. Callers must convert it themselves to reach any more specific
        /// interface.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.Object __result = new java.lang.Object(getFeature_mid45.CallObject(this, arg0, arg1));
            return __result;
        }

        public Node getFirstChild()
        {
            Node __result = new NodeJNIImpl(getFirstChild_mid46.CallObject(this));
            return __result;
        }

        public Node getLastChild()
        {
            Node __result = new NodeJNIImpl(getLastChild_mid47.CallObject(this));
            return __result;
        }

        public java.lang.String getNamespaceURI()
        {
            java.lang.String __result = new java.lang.String(getNamespaceURI_mid48.CallObject(this));
            return __result;
        }

        public Node getNextSibling()
        {
            Node __result = new NodeJNIImpl(getNextSibling_mid49.CallObject(this));
            return __result;
        }

        public java.lang.String getNodeName()
        {
            java.lang.String __result = new java.lang.String(getNodeName_mid50.CallObject(this));
            return __result;
        }

        /// <summary>
        /// Like compareDocumentPosition, this reads a Java short through CallShort and returns it
        /// unchanged.
        /// </summary>
        public short getNodeType()
        {
            short __result = getNodeType_mid51.CallShort(this);
            return __result;
        }

        public java.lang.String getNodeValue()
        {
            java.lang.String __result = new java.lang.String(getNodeValue_mid52.CallObject(this));
            return __result;
        }

        /// <summary>
        /// The only method here that returns a Document; the reference is wrapped in
        /// DocumentJNIImpl.
        /// </summary>
        public Document getOwnerDocument()
        {
            Document __result = new DocumentJNIImpl(getOwnerDocument_mid53.CallObject(this));
            return __result;
        }

        public Node getParentNode()
        {
            Node __result = new NodeJNIImpl(getParentNode_mid54.CallObject(this));
            return __result;
        }

        public java.lang.String getPrefix()
        {
            java.lang.String __result = new java.lang.String(getPrefix_mid55.CallObject(this));
            return __result;
        }

        public Node getPreviousSibling()
        {
            Node __result = new NodeJNIImpl(getPreviousSibling_mid56.CallObject(this));
            return __result;
        }

        public java.lang.String getTextContent()
        {
            java.lang.String __result = new java.lang.String(getTextContent_mid57.CallObject(this));
            return __result;
        }

        /// <summary>
        /// Same wrapping as getFeature: whatever is stored under the key comes back as a base
        /// java.lang.Object.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0)
        {
            java.lang.Object __result = new java.lang.Object(getUserData_mid58.CallObject(this, arg0));
            return __result;
        }

        public bool hasAttributes()
        {
            bool __result = hasAttributes_mid59.CallBoolean(this);
            return __result;
        }

        public bool hasChildNodes()
        {
            bool __result = hasChildNodes_mid60.CallBoolean(this);
            return __result;
        }

        /// <summary>
        /// arg0 and arg1 fill the two Node slots in order, which the DOM defines as the new child
        /// and then the reference child.
        /// </summary>
        public Node insertBefore(Node arg0, Node arg1)
        {
            Node __result = new NodeJNIImpl(insertBefore_mid61.CallObject(this, arg0, arg1));
            return __result;
        }

        public bool isDefaultNamespace(java.lang.String arg0)
        {
            bool __result = isDefaultNamespace_mid62.CallBoolean(this, arg0);
            return __result;
        }

        public bool isEqualNode(Node arg0)
        {
            bool __result = isEqualNode_mid63.CallBoolean(this, arg0);
            return __result;
        }

        public bool isSameNode(Node arg0)
        {
            bool __result = isSameNode_mid64.CallBoolean(this, arg0);
            return __result;
        }

        public java.lang.String lookupNamespaceURI(java.lang.String arg0)
        {
            java.lang.String __result = new java.lang.String(lookupNamespaceURI_mid65.CallObject(this, arg0));
            return __result;
        }

        public java.lang.String lookupPrefix(java.lang.String arg0)
        {
            java.lang.String __result = new java.lang.String(lookupPrefix_mid66.CallObject(this, arg0));
            return __result;
        }

        /// <summary>
        /// In DOM order arg0 is the new child and arg1 the child being replaced. The returned node
        /// is wrapped in a fresh NodeJNIImpl.
        /// </summary>
        public Node replaceChild(Node arg0, Node arg1)
        {
            Node __result = new NodeJNIImpl(replaceChild_mid67.CallObject(this, arg0, arg1));
            return __result;
        }

        public void setPrefix(java.lang.String arg0)
        {
            setPrefix_mid68.CallVoid(this, arg0);
        }

        public void setTextContent(java.lang.String arg0)
        {
            setTextContent_mid69.CallVoid(this, arg0);
        }

        /// <summary>
        /// The three arguments fill the String, Object and UserDataHandler slots in that order. The
        /// value returned by Java is wrapped in java.lang.Object.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2)
        {
            java.lang.Object __result = new java.lang.Object(setUserData_mid70.CallObject(this, arg0, arg1, arg2));
            return __result;
        }

        /// <summary>
        /// The resolved Java class, assigned once by the static constructor and read by the JClass
        /// property.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Handles in this block are static readonly, so only the static constructor can assign
        /// them and all instances share one table. Each name pairs the Java method with its lookup
        /// index.
        /// </summary>
        private static readonly JMethod setLabel_mid0;
        private static readonly JMethod getLabel_mid1;
        private static readonly JMethod getDisabled_mid2;
        private static readonly JMethod setDisabled_mid3;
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
    }
}
