/*
 * Wraps a Java object that implements the org.w3c.dom.html HTMLIsIndexElement interface, so C#
 * code can call its DOM methods through JNI. A static constructor looks up the Java class once and
 * resolves a method handle for each wrapped Java method. It stores these handles in static
 * readonly fields that all instances share. Each public method passes this wrapper and its
 * arguments to the matching handle, choosing CallObject, CallVoid, CallBoolean or CallShort by the
 * Java return type. Object results are wrapped in a new C# proxy of the declared DOM type on every
 * call, and the class adds no instance fields of its own.
 */
using System;
using Caffeine.Jni;
using p1 = java.lang;
namespace org.w3c.dom.html {
#pragma warning disable 1591
    /// <summary>
    /// Every inherited HTMLElement, Element and Node method is looked up on the HTMLIsIndexElement
    /// class itself, not on its own interface, so each lookup depends on that class exposing the
    /// method.
    /// </summary>
    public sealed class HTMLIsIndexElementJNIImpl : p1::Object, HTMLIsIndexElement, HTMLElement, Element, Node {
        /// <summary>
        /// Adopts an existing Java reference through the base constructor. Every handle below was
        /// resolved against HTMLIsIndexElement, so the wrapped object is expected to implement that
        /// interface.
        /// </summary>
        public HTMLIsIndexElementJNIImpl(JObject other) : base(other) { }
        /// <summary>
        /// Reading this static property runs the static constructor first if it has not run yet, so
        /// the class lookup and all method lookups happen before any caller gets the class object.
        /// </summary>
        public static JClass JClass { get { return clazz; } }
    /// <summary>
    /// Each handle pairs a Java method name with its JNI type descriptor, and the numeric suffix
    /// only follows lookup order. In a descriptor, the argument types sit inside the parentheses
    /// and the return type follows them. For example, (Ljava/lang/String;Z)V takes a String and a
    /// boolean and returns void, while ()S takes nothing and returns a short. If ForName or any
    /// GetMethod throws here, the C# type initializer fails, and every use of this type afterwards
    /// raises TypeInitializationException.
    /// </summary>
    private static readonly JClass clazz; static private readonly JMethod getPrompt_mid0;static private readonly JMethod getForm_mid1;static private readonly JMethod setPrompt_mid2;static private readonly JMethod getId_mid3;static private readonly JMethod getClassName_mid4;static private readonly JMethod setId_mid5;static private readonly JMethod getTitle_mid6;static private readonly JMethod setTitle_mid7;static private readonly JMethod setClassName_mid8;static private readonly JMethod setLang_mid9;static private readonly JMethod setDir_mid10;static private readonly JMethod getDir_mid11;static private readonly JMethod getLang_mid12;static private readonly JMethod getAttribute_mid13;static private readonly JMethod setAttribute_mid14;static private readonly JMethod removeAttribute_mid15;static private readonly JMethod getAttributeNS_mid16;static private readonly JMethod getAttributeNode_mid17;static private readonly JMethod getAttributeNodeNS_mid18;static private readonly JMethod getElementsByTagName_mid19;static private readonly JMethod getElementsByTagNameNS_mid20;static private readonly JMethod getSchemaTypeInfo_mid21;static private readonly JMethod getTagName_mid22;static private readonly JMethod hasAttribute_mid23;static private readonly JMethod hasAttributeNS_mid24;static private readonly JMethod removeAttributeNS_mid25;static private readonly JMethod removeAttributeNode_mid26;static private readonly JMethod setAttributeNS_mid27;static private readonly JMethod setAttributeNode_mid28;static private readonly JMethod setAttributeNodeNS_mid29;static private readonly JMethod setIdAttribute_mid30;static private readonly JMethod setIdAttributeNS_mid31;static private readonly JMethod setIdAttributeNode_mid32;static private readonly JMethod normalize_mid33;static private readonly JMethod isSupported_mid34;static private readonly JMethod getAttributes_mid35;static private readonly JMethod removeChild_mid36;static private readonly JMethod getLocalName_mid37;static private readonly JMethod appendChild_mid38;static private readonly JMethod setNodeValue_mid39;static private readonly JMethod cloneNode_mid40;static private readonly JMethod compareDocumentPosition_mid41;static private readonly JMethod getBaseURI_mid42;static private readonly JMethod getChildNodes_mid43;static private readonly JMethod getFeature_mid44;static private readonly JMethod getFirstChild_mid45;static private readonly JMethod getLastChild_mid46;static private readonly JMethod getNamespaceURI_mid47;static private readonly JMethod getNextSibling_mid48;static private readonly JMethod getNodeName_mid49;static private readonly JMethod getNodeType_mid50;static private readonly JMethod getNodeValue_mid51;static private readonly JMethod getOwnerDocument_mid52;static private readonly JMethod getParentNode_mid53;static private readonly JMethod getPrefix_mid54;static private readonly JMethod getPreviousSibling_mid55;static private readonly JMethod getTextContent_mid56;static private readonly JMethod getUserData_mid57;static private readonly JMethod hasAttributes_mid58;static private readonly JMethod hasChildNodes_mid59;static private readonly JMethod insertBefore_mid60;static private readonly JMethod isDefaultNamespace_mid61;static private readonly JMethod isEqualNode_mid62;static private readonly JMethod isSameNode_mid63;static private readonly JMethod lookupNamespaceURI_mid64;static private readonly JMethod lookupPrefix_mid65;static private readonly JMethod replaceChild_mid66;static private readonly JMethod setPrefix_mid67;static private readonly JMethod setTextContent_mid68;static private readonly JMethod setUserData_mid69;static HTMLIsIndexElementJNIImpl() { clazz = JClass.ForName("org/w3c/dom/html/HTMLIsIndexElement");getPrompt_mid0 = clazz.GetMethod("getPrompt","()Ljava/lang/String;");getForm_mid1 = clazz.GetMethod("getForm","()Lorg/w3c/dom/html/HTMLFormElement;");setPrompt_mid2 = clazz.GetMethod("setPrompt","(Ljava/lang/String;)V");getId_mid3 = clazz.GetMethod("getId","()Ljava/lang/String;");getClassName_mid4 = clazz.GetMethod("getClassName","()Ljava/lang/String;");setId_mid5 = clazz.GetMethod("setId","(Ljava/lang/String;)V");getTitle_mid6 = clazz.GetMethod("getTitle","()Ljava/lang/String;");setTitle_mid7 = clazz.GetMethod("setTitle","(Ljava/lang/String;)V");setClassName_mid8 = clazz.GetMethod("setClassName","(Ljava/lang/String;)V");setLang_mid9 = clazz.GetMethod("setLang","(Ljava/lang/String;)V");setDir_mid10 = clazz.GetMethod("setDir","(Ljava/lang/String;)V");getDir_mid11 = clazz.GetMethod("getDir","()Ljava/lang/String;");getLang_mid12 = clazz.GetMethod("getLang","()Ljava/lang/String;");getAttribute_mid13 = clazz.GetMethod("getAttribute","(Ljava/lang/String;)Ljava/lang/String;");setAttribute_mid14 = clazz.GetMethod("setAttribute","(Ljava/lang/String;Ljava/lang/String;)V");removeAttribute_mid15 = clazz.GetMethod("removeAttribute","(Ljava/lang/String;)V");getAttributeNS_mid16 = clazz.GetMethod("getAttributeNS","(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");getAttributeNode_mid17 = clazz.GetMethod("getAttributeNode","(Ljava/lang/String;)Lorg/w3c/dom/Attr;");getAttributeNodeNS_mid18 = clazz.GetMethod("getAttributeNodeNS","(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");getElementsByTagName_mid19 = clazz.GetMethod("getElementsByTagName","(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");getElementsByTagNameNS_mid20 = clazz.GetMethod("getElementsByTagNameNS","(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");getSchemaTypeInfo_mid21 = clazz.GetMethod("getSchemaTypeInfo","()Lorg/w3c/dom/TypeInfo;");getTagName_mid22 = clazz.GetMethod("getTagName","()Ljava/lang/String;");hasAttribute_mid23 = clazz.GetMethod("hasAttribute","(Ljava/lang/String;)Z");hasAttributeNS_mid24 = clazz.GetMethod("hasAttributeNS","(Ljava/lang/String;Ljava/lang/String;)Z");removeAttributeNS_mid25 = clazz.GetMethod("removeAttributeNS","(Ljava/lang/String;Ljava/lang/String;)V");removeAttributeNode_mid26 = clazz.GetMethod("removeAttributeNode","(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");setAttributeNS_mid27 = clazz.GetMethod("setAttributeNS","(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");setAttributeNode_mid28 = clazz.GetMethod("setAttributeNode","(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");setAttributeNodeNS_mid29 = clazz.GetMethod("setAttributeNodeNS","(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");setIdAttribute_mid30 = clazz.GetMethod("setIdAttribute","(Ljava/lang/String;Z)V");setIdAttributeNS_mid31 = clazz.GetMethod("setIdAttributeNS","(Ljava/lang/String;Ljava/lang/String;Z)V");setIdAttributeNode_mid32 = clazz.GetMethod("setIdAttributeNode","(Lorg/w3c/dom/Attr;Z)V");normalize_mid33 = clazz.GetMethod("normalize","()V");isSupported_mid34 = clazz.GetMethod("isSupported","(Ljava/lang/String;Ljava/lang/String;)Z");getAttributes_mid35 = clazz.GetMethod("getAttributes","()Lorg/w3c/dom/NamedNodeMap;");removeChild_mid36 = clazz.GetMethod("removeChild","(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");getLocalName_mid37 = clazz.GetMethod("getLocalName","()Ljava/lang/String;");appendChild_mid38 = clazz.GetMethod("appendChild","(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");setNodeValue_mid39 = clazz.GetMethod("setNodeValue","(Ljava/lang/String;)V");cloneNode_mid40 = clazz.GetMethod("cloneNode","(Z)Lorg/w3c/dom/Node;");compareDocumentPosition_mid41 = clazz.GetMethod("compareDocumentPosition","(Lorg/w3c/dom/Node;)S");getBaseURI_mid42 = clazz.GetMethod("getBaseURI","()Ljava/lang/String;");getChildNodes_mid43 = clazz.GetMethod("getChildNodes","()Lorg/w3c/dom/NodeList;");getFeature_mid44 = clazz.GetMethod("getFeature","(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");getFirstChild_mid45 = clazz.GetMethod("getFirstChild","()Lorg/w3c/dom/Node;");getLastChild_mid46 = clazz.GetMethod("getLastChild","()Lorg/w3c/dom/Node;");getNamespaceURI_mid47 = clazz.GetMethod("getNamespaceURI","()Ljava/lang/String;");getNextSibling_mid48 = clazz.GetMethod("getNextSibling","()Lorg/w3c/dom/Node;");getNodeName_mid49 = clazz.GetMethod("getNodeName","()Ljava/lang/String;");getNodeType_mid50 = clazz.GetMethod("getNodeType","()S");getNodeValue_mid51 = clazz.GetMethod("getNodeValue","()Ljava/lang/String;");getOwnerDocument_mid52 = clazz.GetMethod("getOwnerDocument","()Lorg/w3c/dom/Document;");getParentNode_mid53 = clazz.GetMethod("getParentNode","()Lorg/w3c/dom/Node;");getPrefix_mid54 = clazz.GetMethod("getPrefix","()Ljava/lang/String;");getPreviousSibling_mid55 = clazz.GetMethod("getPreviousSibling","()Lorg/w3c/dom/Node;");getTextContent_mid56 = clazz.GetMethod("getTextContent","()Ljava/lang/String;");getUserData_mid57 = clazz.GetMethod("getUserData","(Ljava/lang/String;)Ljava/lang/Object;");hasAttributes_mid58 = clazz.GetMethod("hasAttributes","()Z");hasChildNodes_mid59 = clazz.GetMethod("hasChildNodes","()Z");insertBefore_mid60 = clazz.GetMethod("insertBefore","(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");isDefaultNamespace_mid61 = clazz.GetMethod("isDefaultNamespace","(Ljava/lang/String;)Z");isEqualNode_mid62 = clazz.GetMethod("isEqualNode","(Lorg/w3c/dom/Node;)Z");isSameNode_mid63 = clazz.GetMethod("isSameNode","(Lorg/w3c/dom/Node;)Z");lookupNamespaceURI_mid64 = clazz.GetMethod("lookupNamespaceURI","(Ljava/lang/String;)Ljava/lang/String;");lookupPrefix_mid65 = clazz.GetMethod("lookupPrefix","(Ljava/lang/String;)Ljava/lang/String;");replaceChild_mid66 = clazz.GetMethod("replaceChild","(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");setPrefix_mid67 = clazz.GetMethod("setPrefix","(Ljava/lang/String;)V");setTextContent_mid68 = clazz.GetMethod("setTextContent","(Ljava/lang/String;)V");setUserData_mid69 = clazz.GetMethod("setUserData","(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");}
        public p1::String getPrompt()
        {
            // The Java method takes no arguments. The object reference it returns goes to the
            // p1::String constructor, which builds the proxy the caller receives.
            p1::String result = new p1::String(getPrompt_mid0.CallObject(this));
            return result;
        }
        public HTMLFormElement getForm()
        {
            // The declared return type is the HTMLFormElement interface, but the result is built
            // as the concrete HTMLFormElementJNIImpl proxy around whatever reference Java returns.
            HTMLFormElementJNIImpl result = new HTMLFormElementJNIImpl(getForm_mid1.CallObject(this));
            return result;
        }
        public void setPrompt(p1::String arg0)
        {
            // Forwards arg0 unchanged as the single Java parameter. The descriptor resolved for
            // this handle declares one String parameter and a void return, which is why CallVoid
            // is used.
            setPrompt_mid2.CallVoid(this, arg0);
        }
        public p1::String getId()
        {
            p1::String result = new p1::String(getId_mid3.CallObject(this));
            return result;
        }
        public p1::String getClassName()
        {
            p1::String result = new p1::String(getClassName_mid4.CallObject(this));
            return result;
        }
        public void setId(p1::String arg0)
        {
            // Like the other setters here, this returns nothing to C#, and any effect is visible
            // only by reading the value back through the Java side.
            setId_mid5.CallVoid(this, arg0);
        }
        public p1::String getTitle()
        {
            p1::String result = new p1::String(getTitle_mid6.CallObject(this));
            return result;
        }
        public void setTitle(p1::String arg0)
        {
            setTitle_mid7.CallVoid(this, arg0);
        }
        public void setClassName(p1::String arg0)
        {
            setClassName_mid8.CallVoid(this, arg0);
        }
        public void setLang(p1::String arg0)
        {
            setLang_mid9.CallVoid(this, arg0);
        }
        public void setDir(p1::String arg0)
        {
            setDir_mid10.CallVoid(this, arg0);
        }
        public p1::String getDir()
        {
            p1::String result = new p1::String(getDir_mid11.CallObject(this));
            return result;
        }
        public p1::String getLang()
        {
            p1::String result = new p1::String(getLang_mid12.CallObject(this));
            return result;
        }
        public p1::String getAttribute(p1::String arg0)
        {
            // The attribute name is the only Java argument, and the string result is wrapped the
            // same way as in the plain string getters above.
            p1::String result = new p1::String(getAttribute_mid13.CallObject(this, arg0));
            return result;
        }
        public void setAttribute(p1::String arg0, p1::String arg1)
        {
            // Arguments reach Java in the order given. arg0 fills the first String slot of the
            // descriptor and arg1 the second, which in the DOM Element interface are the attribute
            // name and then its value.
            setAttribute_mid14.CallVoid(this, arg0, arg1);
        }
        public void removeAttribute(p1::String arg0)
        {
            removeAttribute_mid15.CallVoid(this, arg0);
        }
        public p1::String getAttributeNS(p1::String arg0, p1::String arg1)
        {
            // As in every NS method of this class, the namespace URI comes first and the local
            // name second, following the parameter order of the DOM Element interface.
            p1::String result = new p1::String(getAttributeNS_mid16.CallObject(this, arg0, arg1));
            return result;
        }
        public Attr getAttributeNode(p1::String arg0)
        {
            // Each call wraps the Java Attr reference in a fresh AttrJNIImpl, so two calls for the
            // same attribute give two separate C# proxies.
            AttrJNIImpl result = new AttrJNIImpl(getAttributeNode_mid17.CallObject(this, arg0));
            return result;
        }
        public Attr getAttributeNodeNS(p1::String arg0, p1::String arg1)
        {
            AttrJNIImpl result = new AttrJNIImpl(getAttributeNodeNS_mid18.CallObject(this, arg0, arg1));
            return result;
        }
        public NodeList getElementsByTagName(p1::String arg0)
        {
            // The tag name is the only Java argument. Under the DOM Element interface, the value
            // "*" matches every tag, and the result lists matching descendants in document order.
            NodeListJNIImpl result = new NodeListJNIImpl(getElementsByTagName_mid19.CallObject(this, arg0));
            return result;
        }
        public NodeList getElementsByTagNameNS(p1::String arg0, p1::String arg1)
        {
            NodeListJNIImpl result = new NodeListJNIImpl(getElementsByTagNameNS_mid20.CallObject(this, arg0, arg1));
            return result;
        }
        public TypeInfo getSchemaTypeInfo()
        {
            // The schema type information comes back as a TypeInfoJNIImpl proxy built on each
            // call.
            TypeInfoJNIImpl result = new TypeInfoJNIImpl(getSchemaTypeInfo_mid21.CallObject(this));
            return result;
        }
        public p1::String getTagName()
        {
            p1::String result = new p1::String(getTagName_mid22.CallObject(this));
            return result;
        }
        public bool hasAttribute(p1::String arg0)
        {
            // Primitive results are not wrapped: CallBoolean hands back the Java boolean (Z in the
            // descriptor) directly as a C# bool.
            bool result = hasAttribute_mid23.CallBoolean(this, arg0);
            return result;
        }
        public bool hasAttributeNS(p1::String arg0, p1::String arg1)
        {
            bool result = hasAttributeNS_mid24.CallBoolean(this, arg0, arg1);
            return result;
        }
        public void removeAttributeNS(p1::String arg0, p1::String arg1)
        {
            removeAttributeNS_mid25.CallVoid(this, arg0, arg1);
        }
        public Attr removeAttributeNode(Attr arg0)
        {
            // The Attr passed in goes to Java as is. The removed node comes back as a new
            // AttrJNIImpl proxy, not as the arg0 instance the caller supplied.
            AttrJNIImpl result = new AttrJNIImpl(removeAttributeNode_mid26.CallObject(this, arg0));
            return result;
        }
        public void setAttributeNS(p1::String arg0, p1::String arg1, p1::String arg2)
        {
            setAttributeNS_mid27.CallVoid(this, arg0, arg1, arg2);
        }
        public Attr setAttributeNode(Attr arg0)
        {
            // Under DOM rules, the Java call returns the attribute node that arg0 replaced, or
            // null when none had that name. Whatever reference comes back is wrapped in
            // AttrJNIImpl.
            AttrJNIImpl result = new AttrJNIImpl(setAttributeNode_mid28.CallObject(this, arg0));
            return result;
        }
        public Attr setAttributeNodeNS(Attr arg0)
        {
            AttrJNIImpl result = new AttrJNIImpl(setAttributeNodeNS_mid29.CallObject(this, arg0));
            return result;
        }
        public void setIdAttribute(p1::String arg0, bool arg1)
        {
            // The C# bool arg1 becomes the Java boolean Z in the descriptor. Under DOM rules, it
            // marks the named attribute as an ID attribute or removes that mark.
            setIdAttribute_mid30.CallVoid(this, arg0, arg1);
        }
        public void setIdAttributeNS(p1::String arg0, p1::String arg1, bool arg2)
        {
            setIdAttributeNS_mid31.CallVoid(this, arg0, arg1, arg2);
        }
        public void setIdAttributeNode(Attr arg0, bool arg1)
        {
            setIdAttributeNode_mid32.CallVoid(this, arg0, arg1);
        }
        public void normalize()
        {
            // The descriptor ()V takes no arguments and returns nothing. Under DOM rules, it
            // merges adjacent text nodes throughout the subtree beneath this element.
            normalize_mid33.CallVoid(this);
        }
        public bool isSupported(p1::String arg0, p1::String arg1)
        {
            // Feature name first, then version string. The Java boolean comes back directly
            // through CallBoolean.
            bool result = isSupported_mid34.CallBoolean(this, arg0, arg1);
            return result;
        }
        public NamedNodeMap getAttributes()
        {
            NamedNodeMapJNIImpl result = new NamedNodeMapJNIImpl(getAttributes_mid35.CallObject(this));
            return result;
        }
        public Node removeChild(Node arg0)
        {
            // The removed child is wrapped as a NodeJNIImpl whatever the Java object's own class
            // is, so the C# result is typed only as a Node, even when the child is an element.
            NodeJNIImpl result = new NodeJNIImpl(removeChild_mid36.CallObject(this, arg0));
            return result;
        }
        public p1::String getLocalName()
        {
            p1::String result = new p1::String(getLocalName_mid37.CallObject(this));
            return result;
        }
        public Node appendChild(Node arg0)
        {
            // As with removeChild, the returned node is wrapped as a plain NodeJNIImpl rather than
            // as a proxy matching its Java class.
            NodeJNIImpl result = new NodeJNIImpl(appendChild_mid38.CallObject(this, arg0));
            return result;
        }
        public void setNodeValue(p1::String arg0)
        {
            setNodeValue_mid39.CallVoid(this, arg0);
        }
        public Node cloneNode(bool arg0)
        {
            // The C# bool becomes the Java Z argument. Under DOM rules, true copies the whole
            // subtree, and false copies only this element and its attributes.
            NodeJNIImpl result = new NodeJNIImpl(cloneNode_mid40.CallObject(this, arg0));
            return result;
        }
        public short compareDocumentPosition(Node arg0)
        {
            // Returned as a raw short bitmask. For example, under DOM rules a result of 10 is
            // DOCUMENT_POSITION_CONTAINS (8) plus DOCUMENT_POSITION_PRECEDING (2), meaning arg0 is
            // an ancestor of this element.
            short result = compareDocumentPosition_mid41.CallShort(this, arg0);
            return result;
        }
        public p1::String getBaseURI()
        {
            p1::String result = new p1::String(getBaseURI_mid42.CallObject(this));
            return result;
        }
        public NodeList getChildNodes()
        {
            // Child nodes come back as a NodeListJNIImpl proxy, built anew on each call.
            NodeListJNIImpl result = new NodeListJNIImpl(getChildNodes_mid43.CallObject(this));
            return result;
        }
        public p1::Object getFeature(p1::String arg0, p1::String arg1)
        {
            // The result is a plain p1::Object proxy with no DOM interface attached, because the
            // Java descriptor returns java.lang.Object.
            p1::Object result = new p1::Object(getFeature_mid44.CallObject(this, arg0, arg1));
            return result;
        }
        public Node getFirstChild()
        {
            NodeJNIImpl result = new NodeJNIImpl(getFirstChild_mid45.CallObject(this));
            return result;
        }
        public Node getLastChild()
        {
            NodeJNIImpl result = new NodeJNIImpl(getLastChild_mid46.CallObject(this));
            return result;
        }
        public p1::String getNamespaceURI()
        {
            p1::String result = new p1::String(getNamespaceURI_mid47.CallObject(this));
            return result;
        }
        public Node getNextSibling()
        {
            NodeJNIImpl result = new NodeJNIImpl(getNextSibling_mid48.CallObject(this));
            return result;
        }
        public p1::String getNodeName()
        {
            p1::String result = new p1::String(getNodeName_mid49.CallObject(this));
            return result;
        }
        public short getNodeType()
        {
            // Read through CallShort because the descriptor returns S. Under DOM rules, an element
            // reports ELEMENT_NODE, which is 1.
            short result = getNodeType_mid50.CallShort(this);
            return result;
        }
        public p1::String getNodeValue()
        {
            p1::String result = new p1::String(getNodeValue_mid51.CallObject(this));
            return result;
        }
        public Document getOwnerDocument()
        {
            // The owning document is wrapped as a DocumentJNIImpl, so the caller gets Document
            // methods without casting.
            DocumentJNIImpl result = new DocumentJNIImpl(getOwnerDocument_mid52.CallObject(this));
            return result;
        }
        public Node getParentNode()
        {
            // The parent is wrapped as a plain NodeJNIImpl even when Java returns an element or a
            // document.
            NodeJNIImpl result = new NodeJNIImpl(getParentNode_mid53.CallObject(this));
            return result;
        }
        public p1::String getPrefix()
        {
            p1::String result = new p1::String(getPrefix_mid54.CallObject(this));
            return result;
        }
        public Node getPreviousSibling()
        {
            NodeJNIImpl result = new NodeJNIImpl(getPreviousSibling_mid55.CallObject(this));
            return result;
        }
        public p1::String getTextContent()
        {
            p1::String result = new p1::String(getTextContent_mid56.CallObject(this));
            return result;
        }
        public p1::Object getUserData(p1::String arg0)
        {
            // The key is the only argument. The stored value comes back as a generic p1::Object
            // proxy whatever its Java class, so callers needing a specific type must wrap it
            // themselves.
            p1::Object result = new p1::Object(getUserData_mid57.CallObject(this, arg0));
            return result;
        }
        public bool hasAttributes()
        {
            bool result = hasAttributes_mid58.CallBoolean(this);
            return result;
        }
        public bool hasChildNodes()
        {
            bool result = hasChildNodes_mid59.CallBoolean(this);
            return result;
        }
        public Node insertBefore(Node arg0, Node arg1)
        {
            // Java receives the new child first and the reference child second, matching the DOM
            // insertBefore order. The inserted node is returned wrapped as a NodeJNIImpl.
            NodeJNIImpl result = new NodeJNIImpl(insertBefore_mid60.CallObject(this, arg0, arg1));
            return result;
        }
        public bool isDefaultNamespace(p1::String arg0)
        {
            bool result = isDefaultNamespace_mid61.CallBoolean(this, arg0);
            return result;
        }
        public bool isEqualNode(Node arg0)
        {
            bool result = isEqualNode_mid62.CallBoolean(this, arg0);
            return result;
        }
        public bool isSameNode(Node arg0)
        {
            // Because every getter builds a new proxy, two C# wrappers may denote one Java node.
            // This call lets Java decide whether they are the same node.
            bool result = isSameNode_mid63.CallBoolean(this, arg0);
            return result;
        }
        public p1::String lookupNamespaceURI(p1::String arg0)
        {
            // Takes a prefix and returns the namespace URI that Java resolves for it from this
            // element's scope.
            p1::String result = new p1::String(lookupNamespaceURI_mid64.CallObject(this, arg0));
            return result;
        }
        public p1::String lookupPrefix(p1::String arg0)
        {
            p1::String result = new p1::String(lookupPrefix_mid65.CallObject(this, arg0));
            return result;
        }
        public Node replaceChild(Node arg0, Node arg1)
        {
            // The new child goes first and the child being replaced second, as in DOM
            // replaceChild. The node handed back is the one that was replaced.
            NodeJNIImpl result = new NodeJNIImpl(replaceChild_mid66.CallObject(this, arg0, arg1));
            return result;
        }
        public void setPrefix(p1::String arg0)
        {
            setPrefix_mid67.CallVoid(this, arg0);
        }
        public void setTextContent(p1::String arg0)
        {
            setTextContent_mid68.CallVoid(this, arg0);
        }
        public p1::Object setUserData(p1::String arg0, p1::Object arg1, UserDataHandler arg2)
        {
            // Three arguments reach Java in order: key, value and handler. Under DOM rules, the
            // returned object is the value previously stored under that key, wrapped as a plain
            // p1::Object.
            p1::Object result = new p1::Object(setUserData_mid69.CallObject(this, arg0, arg1, arg2));
            return result;
        }
#pragma warning restore 1591
    }
    // End of class HTMLIsIndexElementJNIImpl
}
