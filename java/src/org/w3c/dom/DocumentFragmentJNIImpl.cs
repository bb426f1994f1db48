/*
 * Wraps a Java DOM DocumentFragment reached through JNI so that C# code can use it through the
 * DocumentFragment and Node interfaces. The static constructor looks up the Java class once and
 * resolves one method handle per DOM operation from a name and a JNI type signature, and every
 * instance shares these handles. Each instance method passes the wrapped Java reference and its
 * arguments to the matching handle. The Call variant it uses follows the Java return type:
 * CallVoid, CallBoolean, CallShort or CallObject. Object results come back as fresh C# wrapper
 * objects, not as .NET values.
 */
namespace org.w3c.dom
{
    sealed public class DocumentFragmentJNIImpl : java.lang.Object, DocumentFragment, Node
    {
        /// <summary>
        /// Java class handle set once by the static constructor; the JClass property exposes it,
        /// and every method handle below is resolved from it.
        /// </summary>
        static readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// One handle per wrapped Java method, numbered in the order the static constructor
        /// resolves them; each is tied to its JNI signature, so the Call variant used later must
        /// match that signature's return code.
        /// </summary>
        static readonly Caffeine.Jni.JMethod normalize_mid0;
        static readonly Caffeine.Jni.JMethod isSupported_mid1;
        static readonly Caffeine.Jni.JMethod getAttributes_mid2;
        static readonly Caffeine.Jni.JMethod removeChild_mid3;
        static readonly Caffeine.Jni.JMethod getLocalName_mid4;
        static readonly Caffeine.Jni.JMethod appendChild_mid5;
        static readonly Caffeine.Jni.JMethod setNodeValue_mid6;
        static readonly Caffeine.Jni.JMethod cloneNode_mid7;
        static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid8;
        static readonly Caffeine.Jni.JMethod getBaseURI_mid9;
        static readonly Caffeine.Jni.JMethod getChildNodes_mid10;
        static readonly Caffeine.Jni.JMethod getFeature_mid11;
        static readonly Caffeine.Jni.JMethod getFirstChild_mid12;
        static readonly Caffeine.Jni.JMethod getLastChild_mid13;
        static readonly Caffeine.Jni.JMethod getNamespaceURI_mid14;
        static readonly Caffeine.Jni.JMethod getNextSibling_mid15;
        static readonly Caffeine.Jni.JMethod getNodeName_mid16;
        static readonly Caffeine.Jni.JMethod getNodeType_mid17;
        static readonly Caffeine.Jni.JMethod getNodeValue_mid18;
        static readonly Caffeine.Jni.JMethod getOwnerDocument_mid19;
        static readonly Caffeine.Jni.JMethod getParentNode_mid20;
        static readonly Caffeine.Jni.JMethod getPrefix_mid21;
        static readonly Caffeine.Jni.JMethod getPreviousSibling_mid22;
        static readonly Caffeine.Jni.JMethod getTextContent_mid23;
        static readonly Caffeine.Jni.JMethod getUserData_mid24;
        static readonly Caffeine.Jni.JMethod hasAttributes_mid25;
        static readonly Caffeine.Jni.JMethod hasChildNodes_mid26;
        static readonly Caffeine.Jni.JMethod insertBefore_mid27;
        static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid28;
        static readonly Caffeine.Jni.JMethod isEqualNode_mid29;
        static readonly Caffeine.Jni.JMethod isSameNode_mid30;
        static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid31;
        static readonly Caffeine.Jni.JMethod lookupPrefix_mid32;
        static readonly Caffeine.Jni.JMethod replaceChild_mid33;
        static readonly Caffeine.Jni.JMethod setPrefix_mid34;
        static readonly Caffeine.Jni.JMethod setTextContent_mid35;
        static readonly Caffeine.Jni.JMethod setUserData_mid36;

        /// <summary>
        /// Takes an existing Java reference and hands it to the base java.lang.Object constructor;
        /// nothing here checks the referenced object's Java type, so callers must pass something
        /// that implements DocumentFragment.
        /// </summary>
        public DocumentFragmentJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }
        /// <summary>
        /// Gives other code the resolved Java class without a second lookup by name.
        /// </summary>
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Runs once before any member of the type is used, so every handle is ready before the
        /// first instance call.
        /// </summary>
        static DocumentFragmentJNIImpl()
        {
            // JNI class lookups take the slash-separated internal name, not the dotted Java name.
            clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/DocumentFragment");

            // Signatures read as argument codes in parentheses followed by a return code; for
            // example "()V" means no arguments and void, and
            // "(Ljava/lang/String;Ljava/lang/String;)Z" means two strings in and a boolean out.
            normalize_mid0 = clazz.GetMethod("normalize", "()V");
            isSupported_mid1 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid2 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid3 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid4 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid5 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid6 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            // "(Z)" declares one boolean argument, which matches the C# bool parameter of
            // cloneNode.
            cloneNode_mid7 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // The trailing "S" is a Java short, which is why compareDocumentPosition later uses
            // CallShort.
            compareDocumentPosition_mid8 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid9 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid10 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            getFeature_mid11 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid12 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid13 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid14 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid15 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid16 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid17 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid18 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid19 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid20 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid21 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid22 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid23 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid24 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid25 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid26 = clazz.GetMethod("hasChildNodes", "()Z");
            // Two Node arguments here, in the same order the C# insertBefore forwards them.
            insertBefore_mid27 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid28 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid29 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid30 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid31 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid32 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid33 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid34 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid35 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // Three arguments (key, data and handler) and an Object result; changing this
            // signature means changing the CallObject argument list in setUserData as well.
            setUserData_mid36 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        public void normalize()
        {
            // The call is void, so nothing is wrapped; any effect happens on the Java object
            // itself.
            normalize_mid0.CallVoid(this);
        }

        public bool isSupported(java.lang.String arg0, java.lang.String arg1)
        {
            // CallBoolean matches the "Z" return code in this method's signature.
            bool __ret = isSupported_mid1.CallBoolean(this, arg0, arg1);
            return __ret;
        }

        public NamedNodeMap getAttributes()
        {
            // Each call builds a new NamedNodeMapJNIImpl around the returned reference, so two
            // calls give two distinct C# wrappers.
            NamedNodeMapJNIImpl __ret = new NamedNodeMapJNIImpl(getAttributes_mid2.CallObject(this));
            return __ret;
        }

        public Node removeChild(Node arg0)
        {
            // The child is forwarded as given, and the result is wrapped as a plain NodeJNIImpl
            // whatever the concrete Java node type is.
            NodeJNIImpl __ret = new NodeJNIImpl(removeChild_mid3.CallObject(this, arg0));
            return __ret;
        }

        public java.lang.String getLocalName()
        {
            // The result stays a java.lang.String wrapper around a Java reference and is not
            // turned into a .NET string.
            java.lang.String __ret = new java.lang.String(getLocalName_mid4.CallObject(this));
            return __ret;
        }

        public Node appendChild(Node arg0)
        {
            // As with removeChild, the returned node is wrapped as NodeJNIImpl, so type-specific
            // members are reached only by rewrapping the reference.
            NodeJNIImpl __ret = new NodeJNIImpl(appendChild_mid5.CallObject(this, arg0));
            return __ret;
        }

        public void setNodeValue(java.lang.String arg0)
        {
            // The string wrapper goes to Java unchanged; any DOM rule about node values for
            // fragments is enforced on the Java side.
            setNodeValue_mid6.CallVoid(this, arg0);
        }

        public Node cloneNode(bool arg0)
        {
            // The bool flag is passed straight through to the "(Z)" signature; in DOM, true
            // requests a deep copy of the children.
            NodeJNIImpl __ret = new NodeJNIImpl(cloneNode_mid7.CallObject(this, arg0));
            return __ret;
        }

        public short compareDocumentPosition(Node arg0)
        {
            // CallShort returns the DOM position bitmask, so callers test individual bits rather
            // than comparing the whole value.
            short __ret = compareDocumentPosition_mid8.CallShort(this, arg0);
            return __ret;
        }

        public java.lang.String getBaseURI()
        {
            java.lang.String __ret = new java.lang.String(getBaseURI_mid9.CallObject(this));
            return __ret;
        }

        public NodeList getChildNodes()
        {
            // The returned list is wrapped in NodeListJNIImpl, and its items are read through that
            // wrapper.
            NodeListJNIImpl __ret = new NodeListJNIImpl(getChildNodes_mid10.CallObject(this));
            return __ret;
        }

        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            // The result is wrapped as a plain java.lang.Object whatever object the Java side
            // returns for the feature.
            java.lang.Object __ret = new java.lang.Object(getFeature_mid11.CallObject(this, arg0, arg1));
            return __ret;
        }

        public Node getFirstChild()
        {
            // Wrapped as NodeJNIImpl like every other node result in this class.
            NodeJNIImpl __ret = new NodeJNIImpl(getFirstChild_mid12.CallObject(this));
            return __ret;
        }

        public Node getLastChild()
        {
            NodeJNIImpl __ret = new NodeJNIImpl(getLastChild_mid13.CallObject(this));
            return __ret;
        }

        public java.lang.String getNamespaceURI()
        {
            java.lang.String __ret = new java.lang.String(getNamespaceURI_mid14.CallObject(this));
            return __ret;
        }

        public Node getNextSibling()
        {
            // Sibling results go through the same NodeJNIImpl wrapping as children.
            NodeJNIImpl __ret = new NodeJNIImpl(getNextSibling_mid15.CallObject(this));
            return __ret;
        }

        public java.lang.String getNodeName()
        {
            java.lang.String __ret = new java.lang.String(getNodeName_mid16.CallObject(this));
            return __ret;
        }

        public short getNodeType()
        {
            // The DOM type code comes back as a short; DOM defines 11 for a document fragment
            // node.
            short __ret = getNodeType_mid17.CallShort(this);
            return __ret;
        }

        public java.lang.String getNodeValue()
        {
            java.lang.String __ret = new java.lang.String(getNodeValue_mid18.CallObject(this));
            return __ret;
        }

        public Document getOwnerDocument()
        {
            // The owner is wrapped in DocumentJNIImpl, which matches the "Lorg/w3c/dom/Document;"
            // return code.
            DocumentJNIImpl __ret = new DocumentJNIImpl(getOwnerDocument_mid19.CallObject(this));
            return __ret;
        }

        public Node getParentNode()
        {
            // Parent lookups use the same NodeJNIImpl wrapping as the other navigation methods.
            NodeJNIImpl __ret = new NodeJNIImpl(getParentNode_mid20.CallObject(this));
            return __ret;
        }

        public java.lang.String getPrefix()
        {
            java.lang.String __ret = new java.lang.String(getPrefix_mid21.CallObject(this));
            return __ret;
        }

        public Node getPreviousSibling()
        {
            NodeJNIImpl __ret = new NodeJNIImpl(getPreviousSibling_mid22.CallObject(this));
            return __ret;
        }

        public java.lang.String getTextContent()
        {
            // Wrapped like the other string results and not converted.
            java.lang.String __ret = new java.lang.String(getTextContent_mid23.CallObject(this));
            return __ret;
        }

        public java.lang.Object getUserData(java.lang.String arg0)
        {
            // The stored value is wrapped as a generic java.lang.Object, so its original Java type
            // is not visible through this wrapper.
            java.lang.Object __ret = new java.lang.Object(getUserData_mid24.CallObject(this, arg0));
            return __ret;
        }

        public bool hasAttributes()
        {
            // Both has-methods use CallBoolean because their signatures are "()Z".
            bool __ret = hasAttributes_mid25.CallBoolean(this);
            return __ret;
        }

        public bool hasChildNodes()
        {
            bool __ret = hasChildNodes_mid26.CallBoolean(this);
            return __ret;
        }

        public Node insertBefore(Node arg0, Node arg1)
        {
            // In DOM argument order, arg0 is the node to insert and arg1 is the existing child it
            // goes in front of.
            NodeJNIImpl __ret = new NodeJNIImpl(insertBefore_mid27.CallObject(this, arg0, arg1));
            return __ret;
        }

        public bool isDefaultNamespace(java.lang.String arg0)
        {
            bool __ret = isDefaultNamespace_mid28.CallBoolean(this, arg0);
            return __ret;
        }

        public bool isEqualNode(Node arg0)
        {
            // isEqualNode compares structure and isSameNode compares identity; both run on the
            // Java side, and only the boolean crosses back.
            bool __ret = isEqualNode_mid29.CallBoolean(this, arg0);
            return __ret;
        }

        public bool isSameNode(Node arg0)
        {
            bool __ret = isSameNode_mid30.CallBoolean(this, arg0);
            return __ret;
        }

        public java.lang.String lookupNamespaceURI(java.lang.String arg0)
        {
            // Both lookups take one Java string and return one, wrapped in the same way as
            // getLocalName.
            java.lang.String __ret = new java.lang.String(lookupNamespaceURI_mid31.CallObject(this, arg0));
            return __ret;
        }

        public java.lang.String lookupPrefix(java.lang.String arg0)
        {
            java.lang.String __ret = new java.lang.String(lookupPrefix_mid32.CallObject(this, arg0));
            return __ret;
        }

        public Node replaceChild(Node arg0, Node arg1)
        {
            // In DOM argument order, arg0 is the new child and arg1 is the child being replaced;
            // per DOM, the returned node is the one that was removed.
            NodeJNIImpl __ret = new NodeJNIImpl(replaceChild_mid33.CallObject(this, arg0, arg1));
            return __ret;
        }

        public void setPrefix(java.lang.String arg0)
        {
            // setPrefix and setTextContent are void calls that pass one string wrapper through as
            // given.
            setPrefix_mid34.CallVoid(this, arg0);
        }

        public void setTextContent(java.lang.String arg0)
        {
            setTextContent_mid35.CallVoid(this, arg0);
        }

        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2)
        {
            // Key, data and handler are forwarded in signature order; per DOM, the result is the
            // data previously stored under that key, wrapped as a plain Object.
            java.lang.Object __ret = new java.lang.Object(setUserData_mid36.CallObject(this, arg0, arg1, arg2));
            return __ret;
        }
    }
}
