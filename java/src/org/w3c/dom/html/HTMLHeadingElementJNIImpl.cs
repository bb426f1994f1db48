// Generated code. Do not modify!
using Caffeine.Jni;
using java.lang;
namespace org.w3c.dom.html
{

    /// <summary>
    /// Wraps a Java object that implements the HTML heading element interface, so C# code can call
    /// it through the same interface. The class adds no state of its own beyond the handle its
    /// java.lang.Object base keeps. Every member forwards to the matching Java method through a
    /// method handle cached in a static field. Because the class is sealed, no subclass can change
    /// how these calls are dispatched.
    /// </summary>
    public sealed class HTMLHeadingElementJNIImpl
        : java.lang.Object
        , HTMLHeadingElement
    {

        /// <summary>
        /// The Java class for the interface, looked up once in the static constructor. Every method
        /// handle below is resolved against it, so it must be assigned before any of them.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Each Java method has one cached handle, assigned once in the static constructor and then
        /// shared by all instances. The numeric suffix only records the order of lookup and has no
        /// meaning at call time. Caching the handle means a call does not look the method up by
        /// name and signature each time.
        /// </summary>
        private static readonly JMethod getAlign_mid0;
        private static readonly JMethod setAlign_mid1;
        private static readonly JMethod getId_mid2;
        private static readonly JMethod getClassName_mid3;
        private static readonly JMethod setId_mid4;
        private static readonly JMethod getTitle_mid5;
        private static readonly JMethod setTitle_mid6;
        private static readonly JMethod setClassName_mid7;
        private static readonly JMethod setLang_mid8;
        private static readonly JMethod setDir_mid9;
        private static readonly JMethod getDir_mid10;
        private static readonly JMethod getLang_mid11;
        private static readonly JMethod getAttribute_mid12;
        private static readonly JMethod setAttribute_mid13;
        private static readonly JMethod removeAttribute_mid14;
        private static readonly JMethod getAttributeNS_mid15;
        private static readonly JMethod getAttributeNode_mid16;
        private static readonly JMethod getAttributeNodeNS_mid17;
        private static readonly JMethod getElementsByTagName_mid18;
        private static readonly JMethod getElementsByTagNameNS_mid19;
        private static readonly JMethod getSchemaTypeInfo_mid20;
        private static readonly JMethod getTagName_mid21;
        private static readonly JMethod hasAttribute_mid22;
        private static readonly JMethod hasAttributeNS_mid23;
        private static readonly JMethod removeAttributeNS_mid24;
        private static readonly JMethod removeAttributeNode_mid25;
        private static readonly JMethod setAttributeNS_mid26;
        private static readonly JMethod setAttributeNode_mid27;
        private static readonly JMethod setAttributeNodeNS_mid28;
        private static readonly JMethod setIdAttribute_mid29;
        private static readonly JMethod setIdAttributeNS_mid30;
        private static readonly JMethod setIdAttributeNode_mid31;
        private static readonly JMethod normalize_mid32;
        private static readonly JMethod isSupported_mid33;
        private static readonly JMethod getAttributes_mid34;
        private static readonly JMethod removeChild_mid35;
        private static readonly JMethod getLocalName_mid36;
        private static readonly JMethod appendChild_mid37;
        private static readonly JMethod setNodeValue_mid38;
        private static readonly JMethod cloneNode_mid39;
        private static readonly JMethod compareDocumentPosition_mid40;
        private static readonly JMethod getBaseURI_mid41;
        private static readonly JMethod getChildNodes_mid42;
        private static readonly JMethod getFeature_mid43;
        private static readonly JMethod getFirstChild_mid44;
        private static readonly JMethod getLastChild_mid45;
        private static readonly JMethod getNamespaceURI_mid46;
        private static readonly JMethod getNextSibling_mid47;
        private static readonly JMethod getNodeName_mid48;
        private static readonly JMethod getNodeType_mid49;
        private static readonly JMethod getNodeValue_mid50;
        private static readonly JMethod getOwnerDocument_mid51;
        private static readonly JMethod getParentNode_mid52;
        private static readonly JMethod getPrefix_mid53;
        private static readonly JMethod getPreviousSibling_mid54;
        private static readonly JMethod getTextContent_mid55;
        private static readonly JMethod getUserData_mid56;
        private static readonly JMethod hasAttributes_mid57;
        private static readonly JMethod hasChildNodes_mid58;
        private static readonly JMethod insertBefore_mid59;
        private static readonly JMethod isDefaultNamespace_mid60;
        private static readonly JMethod isEqualNode_mid61;
        private static readonly JMethod isSameNode_mid62;
        private static readonly JMethod lookupNamespaceURI_mid63;
        private static readonly JMethod lookupPrefix_mid64;
        private static readonly JMethod replaceChild_mid65;
        private static readonly JMethod setPrefix_mid66;
        private static readonly JMethod setTextContent_mid67;
        private static readonly JMethod setUserData_mid68;

        /// <summary>
        /// Runs once, before the first instance is created or the JClass property is read. It
        /// resolves the class, then each method by name plus JNI type descriptor. A descriptor
        /// lists the argument types in parentheses, followed by the return type: L...; names a
        /// class, Z is boolean, S is short and V is void. Name and descriptor together must match
        /// the Java declaration exactly. If a C# parameter type changes without its descriptor
        /// changing here, the two fall out of step.
        /// </summary>
        static HTMLHeadingElementJNIImpl()
        {
            // The class name is in the slash-separated internal form that JNI uses, not the dotted
            // form of Java source.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLHeadingElement");
            // Empty parentheses mean no arguments, and the trailing Ljava/lang/String; means a
            // string result. That is why getAlign reads the result with CallObject and then wraps
            // it.
            getAlign_mid0 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
            // Takes one string and returns void (V), which matches the CallVoid use in setAlign.
            setAlign_mid1 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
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
            // Unlike the property getters, this method takes the attribute name as an argument, so
            // a String appears inside the parentheses as well as in the return position.
            getAttribute_mid12 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid13 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid14 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid15 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            // The return type here is the DOM Attr interface, so the C# method wraps the result in
            // an Attr implementation rather than a string wrapper.
            getAttributeNode_mid16 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid17 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid18 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid19 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid20 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid21 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            // A Z return is a Java boolean, which is read with CallBoolean and handed back as a C#
            // bool with no wrapper object.
            hasAttribute_mid22 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid23 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid24 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid25 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Takes three String arguments in DOM order: namespace URI, qualified name, then
            // value. setAttributeNS passes them to Java in that same order.
            setAttributeNS_mid26 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid27 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid28 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // The Z inside the parentheses is the boolean flag. Its position after the String must
            // match setIdAttribute, which passes the name first and the bool second.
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
            // cloneNode takes only a boolean, so its descriptor is (Z) followed by the Node return
            // type.
            cloneNode_mid39 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // S is a Java short. Both this method and getNodeType are read with CallShort and map
            // to C# short.
            compareDocumentPosition_mid40 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid41 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid42 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            // Returns a plain Java Object, so the C# method can only give the result the generic
            // java.lang.Object wrapper type.
            getFeature_mid43 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid44 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid45 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid46 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid47 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid48 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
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
            // Takes two Node arguments. insertBefore must pass them in the order this descriptor
            // declares.
            insertBefore_mid59 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid60 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid61 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid62 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid63 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid64 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid65 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid66 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid67 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // The only lookup here whose three arguments are of different kinds: a String key, an
            // arbitrary Object and a UserDataHandler. It returns an Object.
            setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
        /// <summary>
        /// Adopts an existing Java reference rather than creating a new Java object. The caller
        /// must pass a reference whose class implements the heading element interface, because
        /// every cached method handle was resolved against that interface and is invoked on this
        /// reference.
        /// </summary>
        public HTMLHeadingElementJNIImpl(JObject other)
            : base(other)
        {

        }

        /// <summary>
        /// Exposes the class resolved by the static constructor. Reading the property runs that
        /// constructor first if it has not yet run, so the value returned is always the initialised
        /// one.
        /// </summary>
        public static JClass JClass
        {

            get
            {
                return clazz;
            }
        }
 
        /// <summary>
        /// Calls the Java getter on the wrapped object and wraps the returned reference in a new C#
        /// string wrapper. Each call allocates a fresh wrapper, so two calls give distinct C#
        /// objects even when Java returns the same string.
        /// </summary>
        public java.lang.String getAlign()
        {
            java.lang.String _result = new java.lang.String(getAlign_mid0.CallObject(this));
            return _result;
        }
 
        /// <summary>
        /// Passes the argument unchanged to the Java setter, with this object as receiver. Nothing
        /// is returned, so the effect shows only through a later getAlign call.
        /// </summary>
        public void setAlign( java.lang.String arg0)
        {
            setAlign_mid1.CallVoid(this, arg0);
        }
 
        public java.lang.String getId()
        {
            java.lang.String _result = new java.lang.String(getId_mid2.CallObject(this));
            return _result;
        }
 
        public java.lang.String getClassName()
        {
            java.lang.String _result = new java.lang.String(getClassName_mid3.CallObject(this));
            return _result;
        }
 
        public void setId( java.lang.String arg0)
        {
            setId_mid4.CallVoid(this, arg0);
        }
 
        public java.lang.String getTitle()
        {
            java.lang.String _result = new java.lang.String(getTitle_mid5.CallObject(this));
            return _result;
        }
 
        public void setTitle( java.lang.String arg0)
        {
            setTitle_mid6.CallVoid(this, arg0);
        }
 
        public void setClassName( java.lang.String arg0)
        {
            setClassName_mid7.CallVoid(this, arg0);
        }
 
        public void setLang( java.lang.String arg0)
        {
            setLang_mid8.CallVoid(this, arg0);
        }
 
        public void setDir( java.lang.String arg0)
        {
            setDir_mid9.CallVoid(this, arg0);
        }
 
        /// <summary>
        /// Follows the same pattern as the other string getters: one Java call, then a new wrapper
        /// around its result.
        /// </summary>
        public java.lang.String getDir()
        {
            java.lang.String _result = new java.lang.String(getDir_mid10.CallObject(this));
            return _result;
        }
 
        public java.lang.String getLang()
        {
            java.lang.String _result = new java.lang.String(getLang_mid11.CallObject(this));
            return _result;
        }
 
        /// <summary>
        /// The attribute name passes through unchanged, and the result gets a new string wrapper
        /// just as the plain getters' results do.
        /// </summary>
        public java.lang.String getAttribute( java.lang.String arg0)
        {
            java.lang.String _result = new java.lang.String(getAttribute_mid12.CallObject(this, arg0));
            return _result;
        }
 
        /// <summary>
        /// The first argument is the attribute name and the second is the value, in the (String,
        /// String) order the descriptor declares.
        /// </summary>
        public void setAttribute( java.lang.String arg0,  java.lang.String arg1)
        {
            setAttribute_mid13.CallVoid(this, arg0, arg1);
        }
 
        public void removeAttribute( java.lang.String arg0)
        {
            removeAttribute_mid14.CallVoid(this, arg0);
        }
 
        /// <summary>
        /// The first argument is the namespace URI and the second is the local name, as in the DOM
        /// getAttributeNS signature.
        /// </summary>
        public java.lang.String getAttributeNS( java.lang.String arg0,  java.lang.String arg1)
        {
            java.lang.String _result = new java.lang.String(getAttributeNS_mid15.CallObject(this, arg0, arg1));
            return _result;
        }
 
        /// <summary>
        /// The Java Attr reference is wrapped in AttrJNIImpl, so the caller gets a C# object whose
        /// own calls go on to the Java attribute node.
        /// </summary>
        public Attr getAttributeNode( java.lang.String arg0)
        {
            Attr _result = new AttrJNIImpl(getAttributeNode_mid16.CallObject(this, arg0));
            return _result;
        }
 
        public Attr getAttributeNodeNS( java.lang.String arg0,  java.lang.String arg1)
        {
            Attr _result = new AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, arg0, arg1));
            return _result;
        }
 
        /// <summary>
        /// The Java NodeList is wrapped in NodeListJNIImpl and returned under the NodeList
        /// interface.
        /// </summary>
        public NodeList getElementsByTagName( java.lang.String arg0)
        {
            NodeList _result = new NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, arg0));
            return _result;
        }
 
        public NodeList getElementsByTagNameNS( java.lang.String arg0,  java.lang.String arg1)
        {
            NodeList _result = new NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, arg0, arg1));
            return _result;
        }
 
        /// <summary>
        /// The schema type information is wrapped in TypeInfoJNIImpl, in the same way the Attr and
        /// NodeList results are wrapped.
        /// </summary>
        public TypeInfo getSchemaTypeInfo()
        {
            TypeInfo _result = new TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this));
            return _result;
        }
 
        public java.lang.String getTagName()
        {
            java.lang.String _result = new java.lang.String(getTagName_mid21.CallObject(this));
            return _result;
        }
 
        /// <summary>
        /// Boolean results come back as primitives through CallBoolean and need no wrapper object,
        /// unlike the methods that return references.
        /// </summary>
        public bool hasAttribute( java.lang.String arg0)
        {
            bool _result = hasAttribute_mid22.CallBoolean(this, arg0);
            return _result;
        }
 
        public bool hasAttributeNS( java.lang.String arg0,  java.lang.String arg1)
        {
            bool _result = hasAttributeNS_mid23.CallBoolean(this, arg0, arg1);
            return _result;
        }
 
        public void removeAttributeNS( java.lang.String arg0,  java.lang.String arg1)
        {
            removeAttributeNS_mid24.CallVoid(this, arg0, arg1);
        }
 
        /// <summary>
        /// The argument object is passed through as given. The removed attribute that Java returns
        /// is wrapped in a new AttrJNIImpl.
        /// </summary>
        public Attr removeAttributeNode( Attr arg0)
        {
            Attr _result = new AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, arg0));
            return _result;
        }
 
        public void setAttributeNS( java.lang.String arg0,  java.lang.String arg1,  java.lang.String arg2)
        {
            setAttributeNS_mid26.CallVoid(this, arg0, arg1, arg2);
        }
 
        /// <summary>
        /// Per DOM, the Java method returns the attribute that the new one replaced. That result is
        /// wrapped in AttrJNIImpl.
        /// </summary>
        public Attr setAttributeNode( Attr arg0)
        {
            Attr _result = new AttrJNIImpl(setAttributeNode_mid27.CallObject(this, arg0));
            return _result;
        }
 
        public Attr setAttributeNodeNS( Attr arg0)
        {
            Attr _result = new AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, arg0));
            return _result;
        }
 
        /// <summary>
        /// Per DOM, true marks the named attribute as an ID attribute and false unmarks it. The
        /// bool goes in the second position, as the descriptor expects.
        /// </summary>
        public void setIdAttribute( java.lang.String arg0,  bool arg1)
        {
            setIdAttribute_mid29.CallVoid(this, arg0, arg1);
        }
 
        public void setIdAttributeNS( java.lang.String arg0,  java.lang.String arg1,  bool arg2)
        {
            setIdAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
        }
 
        /// <summary>
        /// Same flag meaning as setIdAttribute, but this version identifies the attribute by its
        /// Attr object rather than by name.
        /// </summary>
        public void setIdAttributeNode( Attr arg0,  bool arg1)
        {
            setIdAttributeNode_mid31.CallVoid(this, arg0, arg1);
        }
 
        /// <summary>
        /// Takes no arguments and returns nothing. Per DOM, it merges adjacent text nodes in the
        /// Java subtree under this element.
        /// </summary>
        public void normalize()
        {
            normalize_mid32.CallVoid(this);
        }
 
        public bool isSupported( java.lang.String arg0,  java.lang.String arg1)
        {
            bool _result = isSupported_mid33.CallBoolean(this, arg0, arg1);
            return _result;
        }
 
        /// <summary>
        /// The attribute map is wrapped in NamedNodeMapJNIImpl and returned under the NamedNodeMap
        /// interface.
        /// </summary>
        public NamedNodeMap getAttributes()
        {
            NamedNodeMap _result = new NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this));
            return _result;
        }
 
        /// <summary>
        /// The removed child comes back as a NodeJNIImpl, a general Node wrapper. Even when Java
        /// returns an element, this C# object exposes only the Node interface, so callers who need
        /// element methods must wrap the reference again.
        /// </summary>
        public Node removeChild( Node arg0)
        {
            Node _result = new NodeJNIImpl(removeChild_mid35.CallObject(this, arg0));
            return _result;
        }
 
        public java.lang.String getLocalName()
        {
            java.lang.String _result = new java.lang.String(getLocalName_mid36.CallObject(this));
            return _result;
        }
 
        /// <summary>
        /// Per DOM, returns the appended node. As with removeChild, it comes back as a general
        /// NodeJNIImpl wrapper.
        /// </summary>
        public Node appendChild( Node arg0)
        {
            Node _result = new NodeJNIImpl(appendChild_mid37.CallObject(this, arg0));
            return _result;
        }
 
        public void setNodeValue( java.lang.String arg0)
        {
            setNodeValue_mid38.CallVoid(this, arg0);
        }
 
        /// <summary>
        /// Per DOM, true copies the whole subtree and false copies only the node and its
        /// attributes. The copy is returned as a general Node wrapper, not as a
        /// HTMLHeadingElementJNIImpl.
        /// </summary>
        public Node cloneNode( bool arg0)
        {
            Node _result = new NodeJNIImpl(cloneNode_mid39.CallObject(this, arg0));
            return _result;
        }
 
        /// <summary>
        /// Returns the DOM bitmask describing where the argument lies relative to this node. For
        /// example, a result of 4 (DOCUMENT_POSITION_FOLLOWING) means the argument comes after this
        /// node in document order.
        /// </summary>
        public short compareDocumentPosition( Node arg0)
        {
            short _result = compareDocumentPosition_mid40.CallShort(this, arg0);
            return _result;
        }
 
        public java.lang.String getBaseURI()
        {
            java.lang.String _result = new java.lang.String(getBaseURI_mid41.CallObject(this));
            return _result;
        }
 
        public NodeList getChildNodes()
        {
            NodeList _result = new NodeListJNIImpl(getChildNodes_mid42.CallObject(this));
            return _result;
        }
 
        /// <summary>
        /// The feature object is wrapped only as a generic java.lang.Object, so a caller who needs
        /// a specific interface must wrap its reference in the matching implementation.
        /// </summary>
        public java.lang.Object getFeature( java.lang.String arg0,  java.lang.String arg1)
        {
            java.lang.Object _result = new java.lang.Object(getFeature_mid43.CallObject(this, arg0, arg1));
            return _result;
        }
 
        /// <summary>
        /// Same as getLastChild, getNextSibling, getParentNode and getPreviousSibling: the Java
        /// node comes back in a general NodeJNIImpl wrapper.
        /// </summary>
        public Node getFirstChild()
        {
            Node _result = new NodeJNIImpl(getFirstChild_mid44.CallObject(this));
            return _result;
        }
 
        public Node getLastChild()
        {
            Node _result = new NodeJNIImpl(getLastChild_mid45.CallObject(this));
            return _result;
        }
 
        public java.lang.String getNamespaceURI()
        {
            java.lang.String _result = new java.lang.String(getNamespaceURI_mid46.CallObject(this));
            return _result;
        }
 
        public Node getNextSibling()
        {
            Node _result = new NodeJNIImpl(getNextSibling_mid47.CallObject(this));
            return _result;
        }
 
        public java.lang.String getNodeName()
        {
            java.lang.String _result = new java.lang.String(getNodeName_mid48.CallObject(this));
            return _result;
        }
 
        /// <summary>
        /// For an element, the Java DOM returns ELEMENT_NODE, whose value is 1, and it arrives here
        /// as a C# short.
        /// </summary>
        public short getNodeType()
        {
            short _result = getNodeType_mid49.CallShort(this);
            return _result;
        }
 
        public java.lang.String getNodeValue()
        {
            java.lang.String _result = new java.lang.String(getNodeValue_mid50.CallObject(this));
            return _result;
        }
 
        /// <summary>
        /// The owning document is wrapped in DocumentJNIImpl, so it exposes the Document interface
        /// rather than just Node.
        /// </summary>
        public Document getOwnerDocument()
        {
            Document _result = new DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this));
            return _result;
        }
 
        public Node getParentNode()
        {
            Node _result = new NodeJNIImpl(getParentNode_mid52.CallObject(this));
            return _result;
        }
 
        public java.lang.String getPrefix()
        {
            java.lang.String _result = new java.lang.String(getPrefix_mid53.CallObject(this));
            return _result;
        }
 
        public Node getPreviousSibling()
        {
            Node _result = new NodeJNIImpl(getPreviousSibling_mid54.CallObject(this));
            return _result;
        }
 
        public java.lang.String getTextContent()
        {
            java.lang.String _result = new java.lang.String(getTextContent_mid55.CallObject(this));
            return _result;
        }
 
        /// <summary>
        /// Looks up user data by its String key. The value stored on the Java side is returned in a
        /// generic Object wrapper.
        /// </summary>
        public java.lang.Object getUserData( java.lang.String arg0)
        {
            java.lang.Object _result = new java.lang.Object(getUserData_mid56.CallObject(this, arg0));
            return _result;
        }
 
        public bool hasAttributes()
        {
            bool _result = hasAttributes_mid57.CallBoolean(this);
            return _result;
        }
 
        public bool hasChildNodes()
        {
            bool _result = hasChildNodes_mid58.CallBoolean(this);
            return _result;
        }
 
        /// <summary>
        /// The first argument is the node to insert and the second is the reference child it goes
        /// before, following DOM order. Swapping them changes which node is moved.
        /// </summary>
        public Node insertBefore( Node arg0,  Node arg1)
        {
            Node _result = new NodeJNIImpl(insertBefore_mid59.CallObject(this, arg0, arg1));
            return _result;
        }
 
        public bool isDefaultNamespace( java.lang.String arg0)
        {
            bool _result = isDefaultNamespace_mid60.CallBoolean(this, arg0);
            return _result;
        }
 
        /// <summary>
        /// Per DOM, isEqualNode compares node structure and content, while isSameNode tests whether
        /// both arguments are the same node object.
        /// </summary>
        public bool isEqualNode( Node arg0)
        {
            bool _result = isEqualNode_mid61.CallBoolean(this, arg0);
            return _result;
        }
 
        public bool isSameNode( Node arg0)
        {
            bool _result = isSameNode_mid62.CallBoolean(this, arg0);
            return _result;
        }
 
        public java.lang.String lookupNamespaceURI( java.lang.String arg0)
        {
            java.lang.String _result = new java.lang.String(lookupNamespaceURI_mid63.CallObject(this, arg0));
            return _result;
        }
 
        public java.lang.String lookupPrefix( java.lang.String arg0)
        {
            java.lang.String _result = new java.lang.String(lookupPrefix_mid64.CallObject(this, arg0));
            return _result;
        }
 
        /// <summary>
        /// The first argument is the new child and the second is the child being replaced, as in
        /// DOM. The returned node is the replaced child, wrapped as a general Node.
        /// </summary>
        public Node replaceChild( Node arg0,  Node arg1)
        {
            Node _result = new NodeJNIImpl(replaceChild_mid65.CallObject(this, arg0, arg1));
            return _result;
        }
 
        public void setPrefix( java.lang.String arg0)
        {
            setPrefix_mid66.CallVoid(this, arg0);
        }
 
        /// <summary>
        /// Per DOM, setting text content on an element replaces all of its children with a single
        /// text node holding the given string.
        /// </summary>
        public void setTextContent( java.lang.String arg0)
        {
            setTextContent_mid67.CallVoid(this, arg0);
        }
 
        /// <summary>
        /// The key, the value and the handler all pass through to Java. Per DOM, the result is the
        /// value previously tied to that key, wrapped as a generic Object.
        /// </summary>
        public java.lang.Object setUserData( java.lang.String arg0,  java.lang.Object arg1,  UserDataHandler arg2)
        {
            java.lang.Object _result = new java.lang.Object(setUserData_mid68.CallObject(this, arg0, arg1, arg2));
            return _result;
        }
    }
}
