/*
 * Exposes a Java org.w3c.dom.html.HTMLFormElement object to C# through JNI. The static constructor
 * resolves the Java interface once and caches one method handle per operation. Each instance
 * method forwards its call through the matching handle to the Java object this wrapper holds.
 * Primitive results come back through the typed call that matches the JNI return descriptor (int,
 * boolean, short or void). Object results are wrapped in a new C# wrapper of the declared DOM
 * type. The only per-instance state is the inherited Java reference, so all instances share the
 * handles, and the static constructor has filled them before any method can run.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace org.w3c.dom.html
{
    /// <summary>
    /// A sealed adapter for the C# HTMLFormElement interface. It covers the form's own properties
    /// and actions and also the element and node operations the interface requires, all resolved
    /// against one Java class reference.
    /// </summary>
    public sealed class HTMLFormElementJNIImpl : java.lang.Object, HTMLFormElement
    {
        /// <summary>
        /// Class reference for the Java interface, assigned once in the static constructor and
        /// exposed through the JClass property so other code can reuse the same lookup instead of
        /// repeating it.
        /// </summary>
        private static readonly JClass clazz;
        public static JClass JClass { get { return clazz; } }

        /// <summary>
        /// Cached method handles, one per forwarded operation. The numeric suffix is only the
        /// position in this list and plays no part in the JNI call. Each field is readonly and is
        /// assigned exactly once, in the static constructor.
        /// </summary>
        private static readonly JMethod getLength_mid0;
        private static readonly JMethod getName_mid1;
        private static readonly JMethod getMethod_mid2;
        private static readonly JMethod setName_mid3;
        private static readonly JMethod getTarget_mid4;
        private static readonly JMethod setTarget_mid5;
        private static readonly JMethod reset_mid6;
        private static readonly JMethod setMethod_mid7;
        private static readonly JMethod getAction_mid8;
        private static readonly JMethod setAction_mid9;
        private static readonly JMethod submit_mid10;
        private static readonly JMethod getElements_mid11;
        private static readonly JMethod getAcceptCharset_mid12;
        private static readonly JMethod getEnctype_mid13;
        private static readonly JMethod setAcceptCharset_mid14;
        private static readonly JMethod setEnctype_mid15;
        private static readonly JMethod getId_mid16;
        private static readonly JMethod getClassName_mid17;
        private static readonly JMethod setId_mid18;
        private static readonly JMethod getTitle_mid19;
        private static readonly JMethod setTitle_mid20;
        private static readonly JMethod setClassName_mid21;
        private static readonly JMethod setLang_mid22;
        private static readonly JMethod setDir_mid23;
        private static readonly JMethod getDir_mid24;
        private static readonly JMethod getLang_mid25;
        private static readonly JMethod getAttribute_mid26;
        private static readonly JMethod setAttribute_mid27;
        private static readonly JMethod removeAttribute_mid28;
        private static readonly JMethod getAttributeNS_mid29;
        private static readonly JMethod getAttributeNode_mid30;
        private static readonly JMethod getAttributeNodeNS_mid31;
        private static readonly JMethod getElementsByTagName_mid32;
        private static readonly JMethod getElementsByTagNameNS_mid33;
        private static readonly JMethod getSchemaTypeInfo_mid34;
        private static readonly JMethod getTagName_mid35;
        private static readonly JMethod hasAttribute_mid36;
        private static readonly JMethod hasAttributeNS_mid37;
        private static readonly JMethod removeAttributeNS_mid38;
        private static readonly JMethod removeAttributeNode_mid39;
        private static readonly JMethod setAttributeNS_mid40;
        private static readonly JMethod setAttributeNode_mid41;
        private static readonly JMethod setAttributeNodeNS_mid42;
        private static readonly JMethod setIdAttribute_mid43;
        private static readonly JMethod setIdAttributeNS_mid44;
        private static readonly JMethod setIdAttributeNode_mid45;
        private static readonly JMethod normalize_mid46;
        private static readonly JMethod isSupported_mid47;
        private static readonly JMethod getAttributes_mid48;
        private static readonly JMethod removeChild_mid49;
        private static readonly JMethod getLocalName_mid50;
        private static readonly JMethod appendChild_mid51;
        private static readonly JMethod setNodeValue_mid52;
        private static readonly JMethod cloneNode_mid53;
        private static readonly JMethod compareDocumentPosition_mid54;
        private static readonly JMethod getBaseURI_mid55;
        private static readonly JMethod getChildNodes_mid56;
        private static readonly JMethod getFeature_mid57;
        private static readonly JMethod getFirstChild_mid58;
        private static readonly JMethod getLastChild_mid59;
        private static readonly JMethod getNamespaceURI_mid60;
        private static readonly JMethod getNextSibling_mid61;
        private static readonly JMethod getNodeName_mid62;
        private static readonly JMethod getNodeType_mid63;
        private static readonly JMethod getNodeValue_mid64;
        private static readonly JMethod getOwnerDocument_mid65;
        private static readonly JMethod getParentNode_mid66;
        private static readonly JMethod getPrefix_mid67;
        private static readonly JMethod getPreviousSibling_mid68;
        private static readonly JMethod getTextContent_mid69;
        private static readonly JMethod getUserData_mid70;
        private static readonly JMethod hasAttributes_mid71;
        private static readonly JMethod hasChildNodes_mid72;
        private static readonly JMethod insertBefore_mid73;
        private static readonly JMethod isDefaultNamespace_mid74;
        private static readonly JMethod isEqualNode_mid75;
        private static readonly JMethod isSameNode_mid76;
        private static readonly JMethod lookupNamespaceURI_mid77;
        private static readonly JMethod lookupPrefix_mid78;
        private static readonly JMethod replaceChild_mid79;
        private static readonly JMethod setPrefix_mid80;
        private static readonly JMethod setTextContent_mid81;
        private static readonly JMethod setUserData_mid82;

        /// <summary>
        /// Runs once, before the first instance is created or any static member is used, so every
        /// handle is ready when a method forwards. If the class lookup or any method lookup throws,
        /// the C# runtime reports a type initialization failure, and the type stays unusable for
        /// the rest of the process.
        /// </summary>
        static HTMLFormElementJNIImpl()
        {
            // The name uses slash separators, which is the JNI form of
            // org.w3c.dom.html.HTMLFormElement.
            JClass classRef = JClass.ForName("org/w3c/dom/html/HTMLFormElement");
            clazz = classRef;
            // Each lookup pairs the Java method name with its JNI descriptor: argument types in
            // parentheses, then the return type. For example, "()I" means no arguments and an int
            // result, which is why getLength reads it with CallInt. A descriptor that differs from
            // the Java declaration makes the lookup fail.
            getLength_mid0 = classRef.GetMethod("getLength", "()I");
            getName_mid1 = classRef.GetMethod("getName", "()Ljava/lang/String;");
            getMethod_mid2 = classRef.GetMethod("getMethod", "()Ljava/lang/String;");
            setName_mid3 = classRef.GetMethod("setName", "(Ljava/lang/String;)V");
            getTarget_mid4 = classRef.GetMethod("getTarget", "()Ljava/lang/String;");
            setTarget_mid5 = classRef.GetMethod("setTarget", "(Ljava/lang/String;)V");
            reset_mid6 = classRef.GetMethod("reset", "()V");
            setMethod_mid7 = classRef.GetMethod("setMethod", "(Ljava/lang/String;)V");
            getAction_mid8 = classRef.GetMethod("getAction", "()Ljava/lang/String;");
            setAction_mid9 = classRef.GetMethod("setAction", "(Ljava/lang/String;)V");
            submit_mid10 = classRef.GetMethod("submit", "()V");
            // Object types are spelled L<class>; so "()Lorg/w3c/dom/html/HTMLCollection;" returns
            // a collection reference, which getElements wraps in HTMLCollectionJNIImpl.
            getElements_mid11 = classRef.GetMethod("getElements", "()Lorg/w3c/dom/html/HTMLCollection;");
            getAcceptCharset_mid12 = classRef.GetMethod("getAcceptCharset", "()Ljava/lang/String;");
            getEnctype_mid13 = classRef.GetMethod("getEnctype", "()Ljava/lang/String;");
            setAcceptCharset_mid14 = classRef.GetMethod("setAcceptCharset", "(Ljava/lang/String;)V");
            setEnctype_mid15 = classRef.GetMethod("setEnctype", "(Ljava/lang/String;)V");
            getId_mid16 = classRef.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid17 = classRef.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid18 = classRef.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid19 = classRef.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid20 = classRef.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid21 = classRef.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid22 = classRef.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid23 = classRef.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid24 = classRef.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid25 = classRef.GetMethod("getLang", "()Ljava/lang/String;");
            getAttribute_mid26 = classRef.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid27 = classRef.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid28 = classRef.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid29 = classRef.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getAttributeNode_mid30 = classRef.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid31 = classRef.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid32 = classRef.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid33 = classRef.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid34 = classRef.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid35 = classRef.GetMethod("getTagName", "()Ljava/lang/String;");
            hasAttribute_mid36 = classRef.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid37 = classRef.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid38 = classRef.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid39 = classRef.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNS_mid40 = classRef.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid41 = classRef.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid42 = classRef.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Z is the JNI code for boolean and V for void, so this method takes a string and a
            // flag and returns nothing.
            setIdAttribute_mid43 = classRef.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid44 = classRef.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid45 = classRef.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid46 = classRef.GetMethod("normalize", "()V");
            isSupported_mid47 = classRef.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid48 = classRef.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid49 = classRef.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid50 = classRef.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid51 = classRef.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid52 = classRef.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            cloneNode_mid53 = classRef.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // S marks a Java short result, so compareDocumentPosition and getNodeType read it with
            // CallShort into a C# short.
            compareDocumentPosition_mid54 = classRef.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid55 = classRef.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid56 = classRef.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            getFeature_mid57 = classRef.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid58 = classRef.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid59 = classRef.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid60 = classRef.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid61 = classRef.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid62 = classRef.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid63 = classRef.GetMethod("getNodeType", "()S");
            getNodeValue_mid64 = classRef.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid65 = classRef.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid66 = classRef.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid67 = classRef.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid68 = classRef.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid69 = classRef.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid70 = classRef.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid71 = classRef.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid72 = classRef.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid73 = classRef.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid74 = classRef.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid75 = classRef.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid76 = classRef.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid77 = classRef.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid78 = classRef.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid79 = classRef.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid80 = classRef.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid81 = classRef.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // Three arguments: a key string, any Java object and a handler. The Object result is
            // wrapped as java.lang.Object by setUserData.
            setUserData_mid82 = classRef.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Wraps an existing Java reference without creating a Java object. Nothing here checks
        /// that the reference implements the form interface.
        /// </summary>
        public HTMLFormElementJNIImpl(JObject other) : base(other) {}

        public int getLength()
        {
            // Passing this hands the wrapped Java reference to the call as the receiver. The int
            // comes back directly, with no wrapping.
            int ret = getLength_mid0.CallInt(this);
            return ret;
        }

        public java.lang.String getName()
        {
            // The raw result of CallObject is wrapped in a new java.lang.String on every call, so
            // repeated calls give separate C# objects even when the Java string is the same one.
            java.lang.String ret = new java.lang.String(getName_mid1.CallObject(this));
            return ret;
        }

        public java.lang.String getMethod()
        {
            java.lang.String ret = new java.lang.String(getMethod_mid2.CallObject(this));
            return ret;
        }

        public void setName(java.lang.String arg0)
        {
            // The C# string wrapper is passed straight through as the argument; this method does
            // no conversion.
            setName_mid3.CallVoid(this, arg0);
        }

        public java.lang.String getTarget()
        {
            java.lang.String ret = new java.lang.String(getTarget_mid4.CallObject(this));
            return ret;
        }

        public void setTarget(java.lang.String arg0)
        {
            setTarget_mid5.CallVoid(this, arg0);
        }

        public void reset()
        {
            // reset and submit take no arguments and return nothing, so their whole effect happens
            // in the Java object.
            reset_mid6.CallVoid(this);
        }

        public void setMethod(java.lang.String arg0)
        {
            setMethod_mid7.CallVoid(this, arg0);
        }

        public java.lang.String getAction()
        {
            java.lang.String ret = new java.lang.String(getAction_mid8.CallObject(this));
            return ret;
        }

        public void setAction(java.lang.String arg0)
        {
            setAction_mid9.CallVoid(this, arg0);
        }

        /// <summary>
        /// Like reset, this is a bare void call on the wrapped reference, with no result to wrap.
        /// </summary>
        public void submit()
        {
            submit_mid10.CallVoid(this);
        }

        public HTMLCollection getElements()
        {
            // The concrete HTMLCollectionJNIImpl wrapper is returned under the HTMLCollection
            // interface type.
            HTMLCollectionJNIImpl ret = new HTMLCollectionJNIImpl(getElements_mid11.CallObject(this));
            return ret;
        }

        public java.lang.String getAcceptCharset()
        {
            java.lang.String ret = new java.lang.String(getAcceptCharset_mid12.CallObject(this));
            return ret;
        }

        public java.lang.String getEnctype()
        {
            java.lang.String ret = new java.lang.String(getEnctype_mid13.CallObject(this));
            return ret;
        }

        public void setAcceptCharset(java.lang.String arg0)
        {
            setAcceptCharset_mid14.CallVoid(this, arg0);
        }

        public void setEnctype(java.lang.String arg0)
        {
            setEnctype_mid15.CallVoid(this, arg0);
        }

        public java.lang.String getId()
        {
            // Same pattern as the other string getters: one call, then a new string wrapper around
            // the returned reference.
            java.lang.String ret = new java.lang.String(getId_mid16.CallObject(this));
            return ret;
        }

        public java.lang.String getClassName()
        {
            java.lang.String ret = new java.lang.String(getClassName_mid17.CallObject(this));
            return ret;
        }

        public void setId(java.lang.String arg0)
        {
            setId_mid18.CallVoid(this, arg0);
        }

        public java.lang.String getTitle()
        {
            java.lang.String ret = new java.lang.String(getTitle_mid19.CallObject(this));
            return ret;
        }

        public void setTitle(java.lang.String arg0)
        {
            setTitle_mid20.CallVoid(this, arg0);
        }

        public void setClassName(java.lang.String arg0)
        {
            setClassName_mid21.CallVoid(this, arg0);
        }

        public void setLang(java.lang.String arg0)
        {
            setLang_mid22.CallVoid(this, arg0);
        }

        public void setDir(java.lang.String arg0)
        {
            setDir_mid23.CallVoid(this, arg0);
        }

        public java.lang.String getDir()
        {
            java.lang.String ret = new java.lang.String(getDir_mid24.CallObject(this));
            return ret;
        }

        public java.lang.String getLang()
        {
            java.lang.String ret = new java.lang.String(getLang_mid25.CallObject(this));
            return ret;
        }

        public java.lang.String getAttribute(java.lang.String arg0)
        {
            // The attribute name is forwarded unchanged, and the result is wrapped in a new string
            // wrapper, as in the other string getters.
            java.lang.String ret = new java.lang.String(getAttribute_mid26.CallObject(this, arg0));
            return ret;
        }

        public void setAttribute(java.lang.String arg0, java.lang.String arg1)
        {
            // The name and value go in that order, matching the two String parameters in the
            // descriptor.
            setAttribute_mid27.CallVoid(this, arg0, arg1);
        }

        public void removeAttribute(java.lang.String arg0)
        {
            removeAttribute_mid28.CallVoid(this, arg0);
        }

        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.String ret = new java.lang.String(getAttributeNS_mid29.CallObject(this, arg0, arg1));
            return ret;
        }

        public Attr getAttributeNode(java.lang.String arg0)
        {
            // The returned attribute reference is wrapped in an AttrJNIImpl created new on each
            // call.
            AttrJNIImpl ret = new AttrJNIImpl(getAttributeNode_mid30.CallObject(this, arg0));
            return ret;
        }

        public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
        {
            AttrJNIImpl ret = new AttrJNIImpl(getAttributeNodeNS_mid31.CallObject(this, arg0, arg1));
            return ret;
        }

        public NodeList getElementsByTagName(java.lang.String arg0)
        {
            // Results typed NodeList in the descriptor are wrapped in NodeListJNIImpl, here and in
            // getChildNodes.
            NodeListJNIImpl ret = new NodeListJNIImpl(getElementsByTagName_mid32.CallObject(this, arg0));
            return ret;
        }

        public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
        {
            NodeListJNIImpl ret = new NodeListJNIImpl(getElementsByTagNameNS_mid33.CallObject(this, arg0, arg1));
            return ret;
        }

        public TypeInfo getSchemaTypeInfo()
        {
            TypeInfoJNIImpl ret = new TypeInfoJNIImpl(getSchemaTypeInfo_mid34.CallObject(this));
            return ret;
        }

        public java.lang.String getTagName()
        {
            java.lang.String ret = new java.lang.String(getTagName_mid35.CallObject(this));
            return ret;
        }

        public bool hasAttribute(java.lang.String arg0)
        {
            // CallBoolean matches the Z return in the descriptor and yields a C# bool.
            bool ret = hasAttribute_mid36.CallBoolean(this, arg0);
            return ret;
        }

        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            bool ret = hasAttributeNS_mid37.CallBoolean(this, arg0, arg1);
            return ret;
        }

        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            removeAttributeNS_mid38.CallVoid(this, arg0, arg1);
        }

        public Attr removeAttributeNode(Attr arg0)
        {
            // The Attr argument is passed as the C# object it is. The returned attribute is
            // wrapped anew, so it is a different C# instance from arg0 even if Java returns the
            // same node.
            AttrJNIImpl ret = new AttrJNIImpl(removeAttributeNode_mid39.CallObject(this, arg0));
            return ret;
        }

        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            setAttributeNS_mid40.CallVoid(this, arg0, arg1, arg2);
        }

        public Attr setAttributeNode(Attr arg0)
        {
            AttrJNIImpl ret = new AttrJNIImpl(setAttributeNode_mid41.CallObject(this, arg0));
            return ret;
        }

        public Attr setAttributeNodeNS(Attr arg0)
        {
            AttrJNIImpl ret = new AttrJNIImpl(setAttributeNodeNS_mid42.CallObject(this, arg0));
            return ret;
        }

        public void setIdAttribute(java.lang.String arg0, bool arg1)
        {
            // The bool is passed after the name to match the (Ljava/lang/String;Z)V descriptor;
            // the argument order must follow the descriptor.
            setIdAttribute_mid43.CallVoid(this, arg0, arg1);
        }

        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
        {
            setIdAttributeNS_mid44.CallVoid(this, arg0, arg1, arg2);
        }

        public void setIdAttributeNode(Attr arg0, bool arg1)
        {
            setIdAttributeNode_mid45.CallVoid(this, arg0, arg1);
        }

        public void normalize()
        {
            normalize_mid46.CallVoid(this);
        }

        public bool isSupported(java.lang.String arg0, java.lang.String arg1)
        {
            // The feature name and version are forwarded as given, and the boolean answer comes
            // from the Java side.
            bool ret = isSupported_mid47.CallBoolean(this, arg0, arg1);
            return ret;
        }

        public NamedNodeMap getAttributes()
        {
            NamedNodeMapJNIImpl ret = new NamedNodeMapJNIImpl(getAttributes_mid48.CallObject(this));
            return ret;
        }

        public Node removeChild(Node arg0)
        {
            // Whatever kind of node Java returns, the result is wrapped in the generic
            // NodeJNIImpl, so it is exposed only through the Node interface.
            NodeJNIImpl ret = new NodeJNIImpl(removeChild_mid49.CallObject(this, arg0));
            return ret;
        }

        public java.lang.String getLocalName()
        {
            java.lang.String ret = new java.lang.String(getLocalName_mid50.CallObject(this));
            return ret;
        }

        public Node appendChild(Node arg0)
        {
            NodeJNIImpl ret = new NodeJNIImpl(appendChild_mid51.CallObject(this, arg0));
            return ret;
        }

        public void setNodeValue(java.lang.String arg0)
        {
            setNodeValue_mid52.CallVoid(this, arg0);
        }

        public Node cloneNode(bool arg0)
        {
            // arg0 is the DOM deep-copy flag, passed as a boolean. The copy is wrapped as a
            // generic node, not as a form wrapper.
            NodeJNIImpl ret = new NodeJNIImpl(cloneNode_mid53.CallObject(this, arg0));
            return ret;
        }

        public short compareDocumentPosition(Node arg0)
        {
            // The short is the DOM Level 3 position bit mask, for example 0x02 for a preceding
            // node and 0x04 for a following one. It is returned exactly as received.
            short ret = compareDocumentPosition_mid54.CallShort(this, arg0);
            return ret;
        }

        public java.lang.String getBaseURI()
        {
            java.lang.String ret = new java.lang.String(getBaseURI_mid55.CallObject(this));
            return ret;
        }

        public NodeList getChildNodes()
        {
            NodeListJNIImpl ret = new NodeListJNIImpl(getChildNodes_mid56.CallObject(this));
            return ret;
        }

        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            // The feature result is typed Object, so only the generic java.lang.Object wrapper is
            // built. Code that needs a more specific type would have to wrap the reference again.
            java.lang.Object ret = new java.lang.Object(getFeature_mid57.CallObject(this, arg0, arg1));
            return ret;
        }

        public Node getFirstChild()
        {
            NodeJNIImpl ret = new NodeJNIImpl(getFirstChild_mid58.CallObject(this));
            return ret;
        }

        public Node getLastChild()
        {
            NodeJNIImpl ret = new NodeJNIImpl(getLastChild_mid59.CallObject(this));
            return ret;
        }

        public java.lang.String getNamespaceURI()
        {
            java.lang.String ret = new java.lang.String(getNamespaceURI_mid60.CallObject(this));
            return ret;
        }

        public Node getNextSibling()
        {
            NodeJNIImpl ret = new NodeJNIImpl(getNextSibling_mid61.CallObject(this));
            return ret;
        }

        public java.lang.String getNodeName()
        {
            java.lang.String ret = new java.lang.String(getNodeName_mid62.CallObject(this));
            return ret;
        }

        public short getNodeType()
        {
            // Returns the DOM node type code as a short; for an element node the DOM standard
            // value is 1.
            short ret = getNodeType_mid63.CallShort(this);
            return ret;
        }

        public java.lang.String getNodeValue()
        {
            java.lang.String ret = new java.lang.String(getNodeValue_mid64.CallObject(this));
            return ret;
        }

        public Document getOwnerDocument()
        {
            // The owner document is wrapped in DocumentJNIImpl rather than the generic node
            // wrapper, which matches the Document return type.
            DocumentJNIImpl ret = new DocumentJNIImpl(getOwnerDocument_mid65.CallObject(this));
            return ret;
        }

        public Node getParentNode()
        {
            NodeJNIImpl ret = new NodeJNIImpl(getParentNode_mid66.CallObject(this));
            return ret;
        }

        public java.lang.String getPrefix()
        {
            java.lang.String ret = new java.lang.String(getPrefix_mid67.CallObject(this));
            return ret;
        }

        public Node getPreviousSibling()
        {
            NodeJNIImpl ret = new NodeJNIImpl(getPreviousSibling_mid68.CallObject(this));
            return ret;
        }

        public java.lang.String getTextContent()
        {
            java.lang.String ret = new java.lang.String(getTextContent_mid69.CallObject(this));
            return ret;
        }

        public java.lang.Object getUserData(java.lang.String arg0)
        {
            // User data can be any Java object, so it comes back as a plain java.lang.Object
            // wrapper.
            java.lang.Object ret = new java.lang.Object(getUserData_mid70.CallObject(this, arg0));
            return ret;
        }

        public bool hasAttributes()
        {
            // Uses the no-argument boolean call; compare hasAttribute, which passes a name.
            bool ret = hasAttributes_mid71.CallBoolean(this);
            return ret;
        }

        public bool hasChildNodes()
        {
            bool ret = hasChildNodes_mid72.CallBoolean(this);
            return ret;
        }

        public Node insertBefore(Node arg0, Node arg1)
        {
            // Arguments go in the order of the Java method: first the node to insert, then the
            // reference node.
            NodeJNIImpl ret = new NodeJNIImpl(insertBefore_mid73.CallObject(this, arg0, arg1));
            return ret;
        }

        public bool isDefaultNamespace(java.lang.String arg0)
        {
            bool ret = isDefaultNamespace_mid74.CallBoolean(this, arg0);
            return ret;
        }

        public bool isEqualNode(Node arg0)
        {
            bool ret = isEqualNode_mid75.CallBoolean(this, arg0);
            return ret;
        }

        public bool isSameNode(Node arg0)
        {
            // Each getter returns a new C# wrapper, so C# reference equality between two results
            // says nothing about Java identity. This Java-side check is the one that does.
            bool ret = isSameNode_mid76.CallBoolean(this, arg0);
            return ret;
        }

        public java.lang.String lookupNamespaceURI(java.lang.String arg0)
        {
            java.lang.String ret = new java.lang.String(lookupNamespaceURI_mid77.CallObject(this, arg0));
            return ret;
        }

        public java.lang.String lookupPrefix(java.lang.String arg0)
        {
            java.lang.String ret = new java.lang.String(lookupPrefix_mid78.CallObject(this, arg0));
            return ret;
        }

        public Node replaceChild(Node arg0, Node arg1)
        {
            // The new child comes first and the child being replaced second, matching the Java
            // replaceChild signature. The returned node is wrapped as a generic node.
            NodeJNIImpl ret = new NodeJNIImpl(replaceChild_mid79.CallObject(this, arg0, arg1));
            return ret;
        }

        public void setPrefix(java.lang.String arg0)
        {
            setPrefix_mid80.CallVoid(this, arg0);
        }

        public void setTextContent(java.lang.String arg0)
        {
            setTextContent_mid81.CallVoid(this, arg0);
        }

        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2)
        {
            // Under DOM, the Java method returns the data previously stored under the key. It is
            // wrapped here as java.lang.Object, like the result of getUserData.
            java.lang.Object ret = new java.lang.Object(setUserData_mid82.CallObject(this, arg0, arg1, arg2));
            return ret;
        }

    }
}
