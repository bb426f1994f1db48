/*
 * Wraps a Java object that implements the DOM HTMLIFrameElement interface so that C# code can call
 * it through JNI. The static constructor resolves the Java type once and looks up one method
 * handle per wrapped method, by name and JNI descriptor, into static readonly fields. Each
 * instance method then invokes its handle on the wrapped Java object. Object results are wrapped
 * again in newly created JNI-backed C# objects, boolean and short results come back directly, and
 * void calls return nothing. Apart from the Java reference handed to the constructor, instances
 * hold no state of their own; the handles are shared by every instance.
 */
using Caffeine.Jni;

namespace org.w3c.dom.html
{
    /// <summary>
    /// Exposes the iframe, element and node members of the Java object in one flat class, so a
    /// single instance can be passed wherever any of the four interfaces is expected. Every member
    /// is a one-call pass-through with no caching or validation on the C# side.
    /// </summary>
    public sealed class HTMLIFrameElementJNIImpl : java.lang.Object, HTMLIFrameElement, HTMLElement, Element, Node
    {
        /// <summary>
        /// Java type handle shared by all instances. Every method lookup in the static constructor
        /// goes through it, so it is assigned before any of them.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Each of the following fields holds one resolved method handle. The numeric suffix only
        /// keeps the names unique and follows the order of lookup. The fields are private, so only
        /// this class reads them.
        /// </summary>
        private static readonly JMethod getName_mid0;
        private static readonly JMethod setName_mid1;
        private static readonly JMethod getHeight_mid2;
        private static readonly JMethod getWidth_mid3;
        private static readonly JMethod setHeight_mid4;
        private static readonly JMethod setWidth_mid5;
        private static readonly JMethod getAlign_mid6;
        private static readonly JMethod setAlign_mid7;
        /// <summary>
        /// The only iframe-specific handle whose Java return type is an object other than a string.
        /// </summary>
        private static readonly JMethod getContentDocument_mid8;
        private static readonly JMethod getFrameBorder_mid9;
        private static readonly JMethod getLongDesc_mid10;
        private static readonly JMethod getMarginHeight_mid11;
        private static readonly JMethod getMarginWidth_mid12;
        private static readonly JMethod getScrolling_mid13;
        private static readonly JMethod getSrc_mid14;
        private static readonly JMethod setFrameBorder_mid15;
        private static readonly JMethod setLongDesc_mid16;
        private static readonly JMethod setMarginHeight_mid17;
        private static readonly JMethod setMarginWidth_mid18;
        private static readonly JMethod setScrolling_mid19;
        private static readonly JMethod setSrc_mid20;
        private static readonly JMethod getId_mid21;
        private static readonly JMethod getClassName_mid22;
        private static readonly JMethod setId_mid23;
        private static readonly JMethod getTitle_mid24;
        private static readonly JMethod setTitle_mid25;
        private static readonly JMethod setClassName_mid26;
        private static readonly JMethod setLang_mid27;
        private static readonly JMethod setDir_mid28;
        private static readonly JMethod getDir_mid29;
        private static readonly JMethod getLang_mid30;
        /// <summary>
        /// Handles from here down to the normalize handle cover the Element members.
        /// </summary>
        private static readonly JMethod getAttribute_mid31;
        private static readonly JMethod setAttribute_mid32;
        private static readonly JMethod removeAttribute_mid33;
        private static readonly JMethod getAttributeNS_mid34;
        private static readonly JMethod getAttributeNode_mid35;
        private static readonly JMethod getAttributeNodeNS_mid36;
        private static readonly JMethod getElementsByTagName_mid37;
        private static readonly JMethod getElementsByTagNameNS_mid38;
        private static readonly JMethod getSchemaTypeInfo_mid39;
        private static readonly JMethod getTagName_mid40;
        private static readonly JMethod hasAttribute_mid41;
        private static readonly JMethod hasAttributeNS_mid42;
        private static readonly JMethod removeAttributeNS_mid43;
        private static readonly JMethod removeAttributeNode_mid44;
        private static readonly JMethod setAttributeNS_mid45;
        private static readonly JMethod setAttributeNode_mid46;
        private static readonly JMethod setAttributeNodeNS_mid47;
        private static readonly JMethod setIdAttribute_mid48;
        private static readonly JMethod setIdAttributeNS_mid49;
        private static readonly JMethod setIdAttributeNode_mid50;
        /// <summary>
        /// Handles from here to the end cover the Node members.
        /// </summary>
        private static readonly JMethod normalize_mid51;
        private static readonly JMethod isSupported_mid52;
        private static readonly JMethod getAttributes_mid53;
        private static readonly JMethod removeChild_mid54;
        private static readonly JMethod getLocalName_mid55;
        private static readonly JMethod appendChild_mid56;
        private static readonly JMethod setNodeValue_mid57;
        private static readonly JMethod cloneNode_mid58;
        private static readonly JMethod compareDocumentPosition_mid59;
        private static readonly JMethod getBaseURI_mid60;
        private static readonly JMethod getChildNodes_mid61;
        private static readonly JMethod getFeature_mid62;
        private static readonly JMethod getFirstChild_mid63;
        private static readonly JMethod getLastChild_mid64;
        private static readonly JMethod getNamespaceURI_mid65;
        private static readonly JMethod getNextSibling_mid66;
        private static readonly JMethod getNodeName_mid67;
        private static readonly JMethod getNodeType_mid68;
        private static readonly JMethod getNodeValue_mid69;
        private static readonly JMethod getOwnerDocument_mid70;
        private static readonly JMethod getParentNode_mid71;
        private static readonly JMethod getPrefix_mid72;
        private static readonly JMethod getPreviousSibling_mid73;
        private static readonly JMethod getTextContent_mid74;
        private static readonly JMethod getUserData_mid75;
        private static readonly JMethod hasAttributes_mid76;
        private static readonly JMethod hasChildNodes_mid77;
        private static readonly JMethod insertBefore_mid78;
        private static readonly JMethod isDefaultNamespace_mid79;
        private static readonly JMethod isEqualNode_mid80;
        private static readonly JMethod isSameNode_mid81;
        private static readonly JMethod lookupNamespaceURI_mid82;
        private static readonly JMethod lookupPrefix_mid83;
        private static readonly JMethod replaceChild_mid84;
        private static readonly JMethod setPrefix_mid85;
        private static readonly JMethod setTextContent_mid86;
        private static readonly JMethod setUserData_mid87;

        /// <summary>
        /// Runs once, before the first instance is created or the JClass property is read, so every
        /// handle is ready before any wrapper method can run. If any lookup here throws, C# reports
        /// it as a TypeInitializationException and the type stays unusable for the rest of the
        /// process.
        /// </summary>
        static HTMLIFrameElementJNIImpl()
        {
			// JNI names classes with slashes instead of dots, and this is the interface type, not
			// a concrete implementation class.
			clazz = JClass.ForName("org/w3c/dom/html/HTMLIFrameElement");
			// The descriptor lists the parameter types in parentheses and then the return type.
			// Here "()Ljava/lang/String;" means no parameters and a java.lang.String result; an
			// object type is written as L, the slash-separated class name, then a semicolon.
			getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
			// In "(Ljava/lang/String;)V", V marks a void return, so this handle must later be
			// invoked with CallVoid.
			setName_mid1 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
			getHeight_mid2 = clazz.GetMethod("getHeight", "()Ljava/lang/String;");
			getWidth_mid3 = clazz.GetMethod("getWidth", "()Ljava/lang/String;");
			setHeight_mid4 = clazz.GetMethod("setHeight", "(Ljava/lang/String;)V");
			setWidth_mid5 = clazz.GetMethod("setWidth", "(Ljava/lang/String;)V");
			getAlign_mid6 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
			setAlign_mid7 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
			getContentDocument_mid8 = clazz.GetMethod("getContentDocument", "()Lorg/w3c/dom/Document;");
			getFrameBorder_mid9 = clazz.GetMethod("getFrameBorder", "()Ljava/lang/String;");
			getLongDesc_mid10 = clazz.GetMethod("getLongDesc", "()Ljava/lang/String;");
			getMarginHeight_mid11 = clazz.GetMethod("getMarginHeight", "()Ljava/lang/String;");
			getMarginWidth_mid12 = clazz.GetMethod("getMarginWidth", "()Ljava/lang/String;");
			getScrolling_mid13 = clazz.GetMethod("getScrolling", "()Ljava/lang/String;");
			getSrc_mid14 = clazz.GetMethod("getSrc", "()Ljava/lang/String;");
			setFrameBorder_mid15 = clazz.GetMethod("setFrameBorder", "(Ljava/lang/String;)V");
			setLongDesc_mid16 = clazz.GetMethod("setLongDesc", "(Ljava/lang/String;)V");
			setMarginHeight_mid17 = clazz.GetMethod("setMarginHeight", "(Ljava/lang/String;)V");
			setMarginWidth_mid18 = clazz.GetMethod("setMarginWidth", "(Ljava/lang/String;)V");
			setScrolling_mid19 = clazz.GetMethod("setScrolling", "(Ljava/lang/String;)V");
			setSrc_mid20 = clazz.GetMethod("setSrc", "(Ljava/lang/String;)V");
			getId_mid21 = clazz.GetMethod("getId", "()Ljava/lang/String;");
			getClassName_mid22 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
			setId_mid23 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
			getTitle_mid24 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
			setTitle_mid25 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
			setClassName_mid26 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
			setLang_mid27 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
			setDir_mid28 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
			getDir_mid29 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
			getLang_mid30 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
			// One String parameter and a String result. The name and descriptor must both match
			// the Java method exactly, because the lookup uses the pair.
			getAttribute_mid31 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
			setAttribute_mid32 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttribute_mid33 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
			getAttributeNS_mid34 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			getAttributeNode_mid35 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getAttributeNodeNS_mid36 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getElementsByTagName_mid37 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getElementsByTagNameNS_mid38 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getSchemaTypeInfo_mid39 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
			getTagName_mid40 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
			hasAttribute_mid41 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
			hasAttributeNS_mid42 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
			removeAttributeNS_mid43 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttributeNode_mid44 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// Three String parameters in a row, so the wrapper must pass exactly three arguments
			// in this order.
			setAttributeNS_mid45 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			setAttributeNode_mid46 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNodeNS_mid47 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// Z is the JNI code for boolean, so this descriptor takes a String and a boolean and
			// returns nothing.
			setIdAttribute_mid48 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
			setIdAttributeNS_mid49 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
			setIdAttributeNode_mid50 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
			normalize_mid51 = clazz.GetMethod("normalize", "()V");
			isSupported_mid52 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid53 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid54 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid55 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid56 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid57 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			// Takes a boolean and returns a Node. Because the return type is the Node interface,
			// the wrapper below can only use a Node-level wrapper for the result.
			cloneNode_mid58 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// S is the JNI code for a Java short, which maps to the C# short that CallShort
			// returns.
			compareDocumentPosition_mid59 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid60 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid61 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			// The result is declared as a plain java/lang/Object, so the wrapper cannot give it a
			// more specific type.
			getFeature_mid62 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid63 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid64 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid65 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid66 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid67 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			getNodeType_mid68 = clazz.GetMethod("getNodeType", "()S");
			getNodeValue_mid69 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
			getOwnerDocument_mid70 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
			getParentNode_mid71 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
			getPrefix_mid72 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
			getPreviousSibling_mid73 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
			getTextContent_mid74 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
			getUserData_mid75 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid76 = clazz.GetMethod("hasAttributes", "()Z");
			hasChildNodes_mid77 = clazz.GetMethod("hasChildNodes", "()Z");
			insertBefore_mid78 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid79 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid80 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid81 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid82 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid83 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid84 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid85 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid86 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			// The last and widest descriptor: a String, an Object and a UserDataHandler, returning
			// an Object.
			setUserData_mid87 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Gives other code the Java type handle without a new lookup. Reading it triggers the
        /// static constructor if it has not run yet.
        /// </summary>
        public static JClass JClass
        {
            get { return clazz; }
        }


        /// <summary>
        /// Adopts an existing Java reference and does no type check of its own. Every handle was
        /// resolved against the HTMLIFrameElement interface, so the caller must pass a reference
        /// whose Java object implements it.
        /// </summary>
        public HTMLIFrameElementJNIImpl(JObject other) : base(other)
        {

        }

        /// <summary>
        /// All string getters follow this pattern: invoke the handle on the wrapped object with
        /// CallObject, then wrap the returned reference in a new java.lang.String. Each call builds
        /// a fresh wrapper, so two calls never return the same C# instance.
        /// </summary>
        public java.lang.String getName()
        {
            return new java.lang.String(getName_mid0.CallObject(this));
        }

        /// <summary>
        /// All setters follow this pattern: the arguments go in an object array whose order must
        /// match the descriptor, and CallVoid is used because the descriptor ends in V.
        /// </summary>
        public void setName(java.lang.String arg0)
        {
            setName_mid1.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// Height and width are passed as strings in both directions, as the descriptors require,
        /// so no numeric conversion happens here.
        /// </summary>
        public java.lang.String getHeight()
        {
            return new java.lang.String(getHeight_mid2.CallObject(this));
        }

        public java.lang.String getWidth()
        {
            return new java.lang.String(getWidth_mid3.CallObject(this));
        }

        public void setHeight(java.lang.String arg0)
        {
            setHeight_mid4.CallVoid(this, new object[] { arg0 });
        }

        public void setWidth(java.lang.String arg0)
        {
            setWidth_mid5.CallVoid(this, new object[] { arg0 });
        }

        public java.lang.String getAlign()
        {
            return new java.lang.String(getAlign_mid6.CallObject(this));
        }

        public void setAlign(java.lang.String arg0)
        {
            setAlign_mid7.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// Wraps the returned reference in a DocumentJNIImpl, so the caller gets the document
        /// inside the frame typed as Document rather than as a plain object.
        /// </summary>
        public Document getContentDocument()
        {
            var tmp = getContentDocument_mid8.CallObject(this);
            return new DocumentJNIImpl(tmp);
        }

        public java.lang.String getFrameBorder()
        {
            return new java.lang.String(getFrameBorder_mid9.CallObject(this));
        }

        public java.lang.String getLongDesc()
        {
            return new java.lang.String(getLongDesc_mid10.CallObject(this));
        }

        public java.lang.String getMarginHeight()
        {
            return new java.lang.String(getMarginHeight_mid11.CallObject(this));
        }

        public java.lang.String getMarginWidth()
        {
            return new java.lang.String(getMarginWidth_mid12.CallObject(this));
        }

        public java.lang.String getScrolling()
        {
            return new java.lang.String(getScrolling_mid13.CallObject(this));
        }

        public java.lang.String getSrc()
        {
            // Returns the source as a Java string wrapper, not a C# string, like the other
            // getters.
            return new java.lang.String(getSrc_mid14.CallObject(this));
        }

        public void setFrameBorder(java.lang.String arg0)
        {
            setFrameBorder_mid15.CallVoid(this, new object[] { arg0 });
        }

        public void setLongDesc(java.lang.String arg0)
        {
            setLongDesc_mid16.CallVoid(this, new object[] { arg0 });
        }

        public void setMarginHeight(java.lang.String arg0)
        {
            setMarginHeight_mid17.CallVoid(this, new object[] { arg0 });
        }

        public void setMarginWidth(java.lang.String arg0)
        {
            setMarginWidth_mid18.CallVoid(this, new object[] { arg0 });
        }

        public void setScrolling(java.lang.String arg0)
        {
            setScrolling_mid19.CallVoid(this, new object[] { arg0 });
        }

        public void setSrc(java.lang.String arg0)
        {
            // Only forwards the value; whatever the Java side does after the change is outside
            // this wrapper.
            setSrc_mid20.CallVoid(this, new object[] { arg0 });
        }

        public java.lang.String getId()
        {
            return new java.lang.String(getId_mid21.CallObject(this));
        }

        public java.lang.String getClassName()
        {
            return new java.lang.String(getClassName_mid22.CallObject(this));
        }

        public void setId(java.lang.String arg0)
        {
            setId_mid23.CallVoid(this, new object[] { arg0 });
        }

        public java.lang.String getTitle()
        {
            return new java.lang.String(getTitle_mid24.CallObject(this));
        }

        public void setTitle(java.lang.String arg0)
        {
            setTitle_mid25.CallVoid(this, new object[] { arg0 });
        }

        public void setClassName(java.lang.String arg0)
        {
            setClassName_mid26.CallVoid(this, new object[] { arg0 });
        }

        public void setLang(java.lang.String arg0)
        {
            setLang_mid27.CallVoid(this, new object[] { arg0 });
        }

        public void setDir(java.lang.String arg0)
        {
            setDir_mid28.CallVoid(this, new object[] { arg0 });
        }

        public java.lang.String getDir()
        {
            return new java.lang.String(getDir_mid29.CallObject(this));
        }

        public java.lang.String getLang()
        {
            return new java.lang.String(getLang_mid30.CallObject(this));
        }

        /// <summary>
        /// Uses the CallObject overload that takes an argument array. The single name argument
        /// fills the one String slot in the descriptor.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0)
        {
            return new java.lang.String(getAttribute_mid31.CallObject(this, new object[] { arg0 }));
        }

        public void setAttribute(java.lang.String arg0, java.lang.String arg1)
        {
            setAttribute_mid32.CallVoid(this, new object[] { arg0, arg1 });
        }

        public void removeAttribute(java.lang.String arg0)
        {
            removeAttribute_mid33.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// Under the DOM interface, the first argument is the namespace URI and the second is the
        /// local name. Swapping them still matches the descriptor, so nothing here would catch the
        /// mistake.
        /// </summary>
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            return new java.lang.String(getAttributeNS_mid34.CallObject(this, new object[] { arg0, arg1 }));
        }

        /// <summary>
        /// The Attr result is wrapped in a new AttrJNIImpl, so it exposes the attribute members
        /// instead of plain Node ones.
        /// </summary>
        public Attr getAttributeNode(java.lang.String arg0)
        {
            return new AttrJNIImpl(getAttributeNode_mid35.CallObject(this, new object[] { arg0 }));
        }

        public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
        {
            return new AttrJNIImpl(getAttributeNodeNS_mid36.CallObject(this, new object[] { arg0, arg1 }));
        }

        /// <summary>
        /// Wraps the result in a NodeListJNIImpl; the list itself stays on the Java side, and this
        /// wrapper is only a handle to it.
        /// </summary>
        public NodeList getElementsByTagName(java.lang.String arg0)
        {
            return new NodeListJNIImpl(getElementsByTagName_mid37.CallObject(this, new object[] { arg0 }));
        }

        public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
        {
            return new NodeListJNIImpl(getElementsByTagNameNS_mid38.CallObject(this, new object[] { arg0, arg1 }));
        }

        /// <summary>
        /// The returned reference is wrapped in a TypeInfoJNIImpl, the same way as the other typed
        /// results.
        /// </summary>
        public TypeInfo getSchemaTypeInfo()
        {
            return new TypeInfoJNIImpl(getSchemaTypeInfo_mid39.CallObject(this));
        }

        public java.lang.String getTagName()
        {
            return new java.lang.String(getTagName_mid40.CallObject(this));
        }

        /// <summary>
        /// Boolean results come straight from CallBoolean with no wrapper object. The temporary
        /// only holds the value before it is returned.
        /// </summary>
        public bool hasAttribute(java.lang.String arg0)
        {
            var tmp = hasAttribute_mid41.CallBoolean(this, new object[] { arg0 });
            return tmp;
        }

        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            var tmp = hasAttributeNS_mid42.CallBoolean(this, new object[] { arg0, arg1 });
            return tmp;
        }

        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            removeAttributeNS_mid43.CallVoid(this, new object[] { arg0, arg1 });
        }

        /// <summary>
        /// Even when the Java side hands back the same Attr that was passed in, the result here is
        /// a new AttrJNIImpl, so comparing it by reference with arg0 gives false.
        /// </summary>
        public Attr removeAttributeNode(Attr arg0)
        {
            return new AttrJNIImpl(removeAttributeNode_mid44.CallObject(this, new object[] { arg0 }));
        }

        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            setAttributeNS_mid45.CallVoid(this, new object[] { arg0, arg1, arg2 });
        }

        public Attr setAttributeNode(Attr arg0)
        {
            // Under the DOM interface, the result is the attribute that the new node replaced. It
            // is wrapped the same way as any other Attr result.
            return new AttrJNIImpl(setAttributeNode_mid46.CallObject(this, new object[] { arg0 }));
        }

        public Attr setAttributeNodeNS(Attr arg0)
        {
            return new AttrJNIImpl(setAttributeNodeNS_mid47.CallObject(this, new object[] { arg0 }));
        }

        /// <summary>
        /// The C# bool goes into the array next to the name and fills the Z slot in the descriptor.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1)
        {
            setIdAttribute_mid48.CallVoid(this, new object[] { arg0, arg1 });
        }

        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
        {
            setIdAttributeNS_mid49.CallVoid(this, new object[] { arg0, arg1, arg2 });
        }

        /// <summary>
        /// Takes an Attr wrapper and a flag, in that order, to match the descriptor's
        /// object-then-boolean layout.
        /// </summary>
        public void setIdAttributeNode(Attr arg0, bool arg1)
        {
            setIdAttributeNode_mid50.CallVoid(this, new object[] { arg0, arg1 });
        }

        /// <summary>
        /// With no arguments, this uses the CallVoid overload that takes only the target object.
        /// </summary>
        public void normalize()
        {
            normalize_mid51.CallVoid(this);
        }

        /// <summary>
        /// Passes the feature name and version in the descriptor's two String slots and returns the
        /// Java boolean unchanged.
        /// </summary>
        public bool isSupported(java.lang.String arg0, java.lang.String arg1)
        {
            var tmp = isSupported_mid52.CallBoolean(this, new object[] { arg0, arg1 });
            return tmp;
        }

        /// <summary>
        /// The attribute map is wrapped in a NamedNodeMapJNIImpl, keeping the live Java map behind
        /// it.
        /// </summary>
        public NamedNodeMap getAttributes()
        {
            return new NamedNodeMapJNIImpl(getAttributes_mid53.CallObject(this));
        }

        /// <summary>
        /// Node results from tree operations are wrapped in the generic NodeJNIImpl. A removed
        /// element therefore comes back typed only as Node, not as an element or iframe wrapper.
        /// </summary>
        public Node removeChild(Node arg0)
        {
            return new NodeJNIImpl(removeChild_mid54.CallObject(this, new object[] { arg0 }));
        }

        public java.lang.String getLocalName()
        {
            return new java.lang.String(getLocalName_mid55.CallObject(this));
        }

        public Node appendChild(Node arg0)
        {
            // Returns the appended node as a new NodeJNIImpl, distinct from the C# object that was
            // passed in.
            return new NodeJNIImpl(appendChild_mid56.CallObject(this, new object[] { arg0 }));
        }

        public void setNodeValue(java.lang.String arg0)
        {
            setNodeValue_mid57.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// Under the DOM interface, true asks for a deep copy with all descendants and false copies
        /// only this node and its attributes. The copy comes back as a generic Node wrapper.
        /// </summary>
        public Node cloneNode(bool arg0)
        {
            return new NodeJNIImpl(cloneNode_mid58.CallObject(this, new object[] { arg0 }));
        }

        /// <summary>
        /// Returns the DOM position bitmask as a raw short. For example, 20 is 0x04 (following)
        /// plus 0x10 (contained by), meaning the other node comes after this one and lies inside
        /// it.
        /// </summary>
        public short compareDocumentPosition(Node arg0)
        {
            var tmp = compareDocumentPosition_mid59.CallShort(this, new object[] { arg0 });
            return tmp;
        }

        public java.lang.String getBaseURI()
        {
            return new java.lang.String(getBaseURI_mid60.CallObject(this));
        }

        public NodeList getChildNodes()
        {
            return new NodeListJNIImpl(getChildNodes_mid61.CallObject(this));
        }

        /// <summary>
        /// The feature object is wrapped only as java.lang.Object, so any more specific interface
        /// on it is not reachable through this result.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            return new java.lang.Object(getFeature_mid62.CallObject(this, new object[] { arg0, arg1 }));
        }

        public Node getFirstChild()
        {
            return new NodeJNIImpl(getFirstChild_mid63.CallObject(this));
        }

        public Node getLastChild()
        {
            return new NodeJNIImpl(getLastChild_mid64.CallObject(this));
        }

        public java.lang.String getNamespaceURI()
        {
            return new java.lang.String(getNamespaceURI_mid65.CallObject(this));
        }

        public Node getNextSibling()
        {
            return new NodeJNIImpl(getNextSibling_mid66.CallObject(this));
        }

        public java.lang.String getNodeName()
        {
            return new java.lang.String(getNodeName_mid67.CallObject(this));
        }

        /// <summary>
        /// Returns the DOM node-type code directly. For an element the DOM constant is 1
        /// (ELEMENT_NODE).
        /// </summary>
        public short getNodeType()
        {
            var tmp = getNodeType_mid68.CallShort(this);
            return tmp;
        }

        /// <summary>
        /// Wrapped in a new string wrapper like the other string results.
        /// </summary>
        public java.lang.String getNodeValue()
        {
            return new java.lang.String(getNodeValue_mid69.CallObject(this));
        }

        /// <summary>
        /// Wrapped as a DocumentJNIImpl, the same wrapper type that getContentDocument uses.
        /// </summary>
        public Document getOwnerDocument()
        {
            return new DocumentJNIImpl(getOwnerDocument_mid70.CallObject(this));
        }

        public Node getParentNode()
        {
            // The parent is wrapped as a generic Node, whatever its real kind.
            return new NodeJNIImpl(getParentNode_mid71.CallObject(this));
        }

        public java.lang.String getPrefix()
        {
            return new java.lang.String(getPrefix_mid72.CallObject(this));
        }

        public Node getPreviousSibling()
        {
            // Like the other navigation getters, each call creates a new wrapper, even when
            // repeated calls reach the same Java node.
            return new NodeJNIImpl(getPreviousSibling_mid73.CallObject(this));
        }

        public java.lang.String getTextContent()
        {
            return new java.lang.String(getTextContent_mid74.CallObject(this));
        }

        public java.lang.Object getUserData(java.lang.String arg0)
        {
            // The user data is typed only as java.lang.Object, whatever was stored under the key.
            return new java.lang.Object(getUserData_mid75.CallObject(this, new object[] { arg0 }));
        }

        public bool hasAttributes()
        {
            var tmp = hasAttributes_mid76.CallBoolean(this);
            return tmp;
        }

        /// <summary>
        /// Returned directly from CallBoolean, with no object created.
        /// </summary>
        public bool hasChildNodes()
        {
            var tmp = hasChildNodes_mid77.CallBoolean(this);
            return tmp;
        }

        /// <summary>
        /// The DOM argument order is new child first, then the reference child to insert before.
        /// The array keeps that order to match the descriptor.
        /// </summary>
        public Node insertBefore(Node arg0, Node arg1)
        {
            return new NodeJNIImpl(insertBefore_mid78.CallObject(this, new object[] { arg0, arg1 }));
        }

        public bool isDefaultNamespace(java.lang.String arg0)
        {
            var tmp = isDefaultNamespace_mid79.CallBoolean(this, new object[] { arg0 });
            return tmp;
        }

        /// <summary>
        /// Under the DOM interface, this compares structure and content, not identity. Since every
        /// getter here returns a fresh wrapper, use isSameNode to test whether two wrappers point
        /// to the same Java node.
        /// </summary>
        public bool isEqualNode(Node arg0)
        {
            var tmp = isEqualNode_mid80.CallBoolean(this, new object[] { arg0 });
            return tmp;
        }

        /// <summary>
        /// Identity is decided on the Java side, which makes it the dependable test across the
        /// fresh wrappers this class produces.
        /// </summary>
        public bool isSameNode(Node arg0)
        {
            var tmp = isSameNode_mid81.CallBoolean(this, new object[] { arg0 });
            return tmp;
        }

        public java.lang.String lookupNamespaceURI(java.lang.String arg0)
        {
            // Takes a prefix and returns the namespace URI bound to it, wrapped as a Java string.
            return new java.lang.String(lookupNamespaceURI_mid82.CallObject(this, new object[] { arg0 }));
        }

        public java.lang.String lookupPrefix(java.lang.String arg0)
        {
            return new java.lang.String(lookupPrefix_mid83.CallObject(this, new object[] { arg0 }));
        }

        /// <summary>
        /// The DOM argument order is the new child first, then the old child to replace. Under the
        /// DOM interface the result is the node that was replaced, wrapped as a generic Node.
        /// </summary>
        public Node replaceChild(Node arg0, Node arg1)
        {
            return new NodeJNIImpl(replaceChild_mid84.CallObject(this, new object[] { arg0, arg1 }));
        }

        public void setPrefix(java.lang.String arg0)
        {
            setPrefix_mid85.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// Under the DOM interface, this replaces all children with the given text. This wrapper
        /// only forwards the string.
        /// </summary>
        public void setTextContent(java.lang.String arg0)
        {
            setTextContent_mid86.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// The key, data and handler fill the three descriptor slots in order. Under the DOM
        /// interface, the result is the data previously stored under that key, typed only as
        /// java.lang.Object.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2)
        {
            return new java.lang.Object(setUserData_mid87.CallObject(this, new object[] { arg0, arg1, arg2 }));
        }
    }
}
