/*
 * Exposes a Java object that implements org.w3c.dom.html.HTMLFieldSetElement as a C# object
 * implementing the matching HTMLFieldSetElement, HTMLElement, Element and Node interfaces. Each
 * DOM method is forwarded across JNI. The Java class and one method handle per forwarded operation
 * are looked up once into static fields, and every instance shares them. Each public method passes
 * this wrapper plus its arguments to the matching handle's typed Call method. Primitive results
 * (bool, short) are returned directly, object results are wrapped in a new C# wrapper chosen by
 * the declared return type, and void calls return nothing. The only per-instance state is the Java
 * reference passed to the base class.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html {
public sealed class HTMLFieldSetElementJNIImpl : java.lang.Object, HTMLFieldSetElement, HTMLElement, Element, Node {
    /// <summary>
    /// The class is resolved by its slash-separated JNI name. It must stay the first static field:
    /// C# runs static initializers in textual order, and every handle below calls clazz.GetMethod,
    /// so moving it down would leave clazz null when they run.
    /// </summary>
    static readonly JClass clazz = JClass.ForName("org/w3c/dom/html/HTMLFieldSetElement");
    /// <summary>
    /// Each handle is looked up on the interface class by name plus JNI descriptor. The
    /// parenthesized part lists the parameter types and the tail is the return type, so
    /// ()Lorg/w3c/dom/html/HTMLFormElement; means no arguments and an HTMLFormElement result.
    /// </summary>
    static readonly JMethod getForm_mid0 = clazz.GetMethod("getForm", "()Lorg/w3c/dom/html/HTMLFormElement;");
    static readonly JMethod getId_mid1 = clazz.GetMethod("getId", "()Ljava/lang/String;");
    static readonly JMethod getClassName_mid2 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
    static readonly JMethod setId_mid3 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
    static readonly JMethod getTitle_mid4 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
    static readonly JMethod setTitle_mid5 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
    static readonly JMethod setClassName_mid6 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
    static readonly JMethod setLang_mid7 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
    static readonly JMethod setDir_mid8 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
    static readonly JMethod getDir_mid9 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
    static readonly JMethod getLang_mid10 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
    /// <summary>
    /// Multiple parameters are listed back to back with no separator. Here a single String argument
    /// yields a String result, while getAttributeNS below lists two String slots in a row.
    /// </summary>
    static readonly JMethod getAttribute_mid11 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
    static readonly JMethod setAttribute_mid12 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
    static readonly JMethod removeAttribute_mid13 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
    static readonly JMethod getAttributeNS_mid14 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
    static readonly JMethod getAttributeNode_mid15 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
    static readonly JMethod getAttributeNodeNS_mid16 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
    static readonly JMethod getElementsByTagName_mid17 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
    static readonly JMethod getElementsByTagNameNS_mid18 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
    static readonly JMethod getSchemaTypeInfo_mid19 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
    static readonly JMethod getTagName_mid20 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
    /// <summary>
    /// Z denotes a Java boolean, so this handle is invoked through CallBoolean below. S, as in
    /// getNodeType, denotes a 16-bit short read through CallShort, and V denotes void.
    /// </summary>
    static readonly JMethod hasAttribute_mid21 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
    static readonly JMethod hasAttributeNS_mid22 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
    static readonly JMethod removeAttributeNS_mid23 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
    static readonly JMethod removeAttributeNode_mid24 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
    static readonly JMethod setAttributeNS_mid25 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
    static readonly JMethod setAttributeNode_mid26 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
    static readonly JMethod setAttributeNodeNS_mid27 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
    /// <summary>
    /// A trailing Z marks a boolean parameter: (Ljava/lang/String;Z)V takes a name and a flag and
    /// returns void, matching the String and bool arguments setIdAttribute forwards in that order.
    /// </summary>
    static readonly JMethod setIdAttribute_mid28 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
    static readonly JMethod setIdAttributeNS_mid29 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
    static readonly JMethod setIdAttributeNode_mid30 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
    static readonly JMethod normalize_mid31 = clazz.GetMethod("normalize", "()V");
    static readonly JMethod isSupported_mid32 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
    static readonly JMethod getAttributes_mid33 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
    static readonly JMethod removeChild_mid34 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    static readonly JMethod getLocalName_mid35 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
    static readonly JMethod appendChild_mid36 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    static readonly JMethod setNodeValue_mid37 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
    static readonly JMethod cloneNode_mid38 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
    static readonly JMethod compareDocumentPosition_mid39 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
    static readonly JMethod getBaseURI_mid40 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
    static readonly JMethod getChildNodes_mid41 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
    static readonly JMethod getFeature_mid42 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
    static readonly JMethod getFirstChild_mid43 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
    static readonly JMethod getLastChild_mid44 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
    static readonly JMethod getNamespaceURI_mid45 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
    static readonly JMethod getNextSibling_mid46 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
    static readonly JMethod getNodeName_mid47 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
    static readonly JMethod getNodeType_mid48 = clazz.GetMethod("getNodeType", "()S");
    static readonly JMethod getNodeValue_mid49 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
    static readonly JMethod getOwnerDocument_mid50 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
    static readonly JMethod getParentNode_mid51 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
    static readonly JMethod getPrefix_mid52 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
    static readonly JMethod getPreviousSibling_mid53 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
    static readonly JMethod getTextContent_mid54 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
    static readonly JMethod getUserData_mid55 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
    static readonly JMethod hasAttributes_mid56 = clazz.GetMethod("hasAttributes", "()Z");
    static readonly JMethod hasChildNodes_mid57 = clazz.GetMethod("hasChildNodes", "()Z");
    static readonly JMethod insertBefore_mid58 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    static readonly JMethod isDefaultNamespace_mid59 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
    static readonly JMethod isEqualNode_mid60 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
    static readonly JMethod isSameNode_mid61 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
    static readonly JMethod lookupNamespaceURI_mid62 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
    static readonly JMethod lookupPrefix_mid63 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
    static readonly JMethod replaceChild_mid64 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    static readonly JMethod setPrefix_mid65 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
    static readonly JMethod setTextContent_mid66 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
    /// <summary>
    /// This is the last of the handles. setUserData's descriptor has three parameter entries
    /// (String key, Object value, UserDataHandler) plus an Object return, and the three arguments
    /// passed below must line up with those entries.
    /// </summary>
    static readonly JMethod setUserData_mid67 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");

    /// <summary>
    /// The constructor performs no type check on the reference, so callers must pass an object
    /// whose Java class implements HTMLFieldSetElement for the handles above to apply to it.
    /// </summary>
    public HTMLFieldSetElementJNIImpl(JObject other) : base(other) {
    }

    /// <summary>
    /// Returns the same statically resolved interface class on every read; nothing is looked up
    /// here.
    /// </summary>
    public static JClass JClass {
        get {
            return clazz;
        }
    }

    /// <summary>
    /// Calls getForm on the Java object and wraps the returned reference in a fresh
    /// HTMLFormElementJNIImpl. Two calls yield two distinct C# wrappers even when they refer to the
    /// same Java form, so compare results with isSameNode rather than with reference equality.
    /// </summary>
    public HTMLFormElement getForm() {
        HTMLFormElementJNIImpl temp = new HTMLFormElementJNIImpl(getForm_mid0.CallObject(this));
        return temp;
    }

    /// <summary>
    /// Java strings come back as object references and are wrapped in java.lang.String rather than
    /// converted to System.String.
    /// </summary>
    public java.lang.String getId() {
        java.lang.String temp = new java.lang.String(getId_mid1.CallObject(this));
        return temp;
    }

    public java.lang.String getClassName() {
        java.lang.String temp = new java.lang.String(getClassName_mid2.CallObject(this));
        return temp;
    }

    /// <summary>
    /// Setters forward the java.lang.String argument unchanged together with this. CallVoid yields
    /// no result, matching the V return in the descriptor.
    /// </summary>
    public void setId(java.lang.String arg0) {
        setId_mid3.CallVoid(this, arg0);
    }

    public java.lang.String getTitle() {
        java.lang.String temp = new java.lang.String(getTitle_mid4.CallObject(this));
        return temp;
    }

    public void setTitle(java.lang.String arg0) {
        setTitle_mid5.CallVoid(this, arg0);
    }

    public void setClassName(java.lang.String arg0) {
        setClassName_mid6.CallVoid(this, arg0);
    }

    public void setLang(java.lang.String arg0) {
        setLang_mid7.CallVoid(this, arg0);
    }

    public void setDir(java.lang.String arg0) {
        setDir_mid8.CallVoid(this, arg0);
    }

    public java.lang.String getDir() {
        java.lang.String temp = new java.lang.String(getDir_mid9.CallObject(this));
        return temp;
    }

    public java.lang.String getLang() {
        java.lang.String temp = new java.lang.String(getLang_mid10.CallObject(this));
        return temp;
    }

    /// <summary>
    /// Argument order in CallObject follows the descriptor: this is the receiver, then arg0 fills
    /// the single String parameter.
    /// </summary>
    public java.lang.String getAttribute(java.lang.String arg0) {
        java.lang.String temp = new java.lang.String(getAttribute_mid11.CallObject(this, arg0));
        return temp;
    }

    public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
        setAttribute_mid12.CallVoid(this, arg0, arg1);
    }

    public void removeAttribute(java.lang.String arg0) {
        removeAttribute_mid13.CallVoid(this, arg0);
    }

    /// <summary>
    /// arg0 and arg1 are passed in that order to fill the descriptor's two String slots. For the
    /// DOM namespace methods that order is namespace URI first, then local name.
    /// </summary>
    public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
        java.lang.String temp = new java.lang.String(getAttributeNS_mid14.CallObject(this, arg0, arg1));
        return temp;
    }

    /// <summary>
    /// The attribute node is wrapped as AttrJNIImpl, the concrete wrapper fixed by the declared
    /// Attr return type.
    /// </summary>
    public Attr getAttributeNode(java.lang.String arg0) {
        AttrJNIImpl temp = new AttrJNIImpl(getAttributeNode_mid15.CallObject(this, arg0));
        return temp;
    }

    public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
        AttrJNIImpl temp = new AttrJNIImpl(getAttributeNodeNS_mid16.CallObject(this, arg0, arg1));
        return temp;
    }

    /// <summary>
    /// The returned list is wrapped as NodeListJNIImpl, and arg0 is passed as the tag name to
    /// match.
    /// </summary>
    public NodeList getElementsByTagName(java.lang.String arg0) {
        NodeListJNIImpl temp = new NodeListJNIImpl(getElementsByTagName_mid17.CallObject(this, arg0));
        return temp;
    }

    public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
        NodeListJNIImpl temp = new NodeListJNIImpl(getElementsByTagNameNS_mid18.CallObject(this, arg0, arg1));
        return temp;
    }

    public TypeInfo getSchemaTypeInfo() {
        TypeInfoJNIImpl temp = new TypeInfoJNIImpl(getSchemaTypeInfo_mid19.CallObject(this));
        return temp;
    }

    public java.lang.String getTagName() {
        java.lang.String temp = new java.lang.String(getTagName_mid20.CallObject(this));
        return temp;
    }

    /// <summary>
    /// Boolean results need no wrapper, because CallBoolean yields a C# bool directly.
    /// </summary>
    public bool hasAttribute(java.lang.String arg0) {
        bool temp = hasAttribute_mid21.CallBoolean(this, arg0);
        return temp;
    }

    public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
        bool temp = hasAttributeNS_mid22.CallBoolean(this, arg0, arg1);
        return temp;
    }

    public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
        removeAttributeNS_mid23.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// arg0 is an Attr interface value passed straight to CallObject. It must refer to a Java Attr,
    /// since the descriptor declares an Lorg/w3c/dom/Attr; parameter.
    /// </summary>
    public Attr removeAttributeNode(Attr arg0) {
        AttrJNIImpl temp = new AttrJNIImpl(removeAttributeNode_mid24.CallObject(this, arg0));
        return temp;
    }

    /// <summary>
    /// Three String arguments are passed in descriptor order: namespace URI, qualified name, value.
    /// </summary>
    public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
        setAttributeNS_mid25.CallVoid(this, arg0, arg1, arg2);
    }

    public Attr setAttributeNode(Attr arg0) {
        AttrJNIImpl temp = new AttrJNIImpl(setAttributeNode_mid26.CallObject(this, arg0));
        return temp;
    }

    public Attr setAttributeNodeNS(Attr arg0) {
        AttrJNIImpl temp = new AttrJNIImpl(setAttributeNodeNS_mid27.CallObject(this, arg0));
        return temp;
    }

    /// <summary>
    /// The bool flag travels as the descriptor's Z parameter, and arg0 names the attribute whose ID
    /// status is set.
    /// </summary>
    public void setIdAttribute(java.lang.String arg0, bool arg1) {
        setIdAttribute_mid28.CallVoid(this, arg0, arg1);
    }

    public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
        setIdAttributeNS_mid29.CallVoid(this, arg0, arg1, arg2);
    }

    public void setIdAttributeNode(Attr arg0, bool arg1) {
        setIdAttributeNode_mid30.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// No arguments are passed beyond this; any merging of text children is done by the Java
    /// implementation.
    /// </summary>
    public void normalize() {
        normalize_mid31.CallVoid(this);
    }

    public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
        bool temp = isSupported_mid32.CallBoolean(this, arg0, arg1);
        return temp;
    }

    public NamedNodeMap getAttributes() {
        NamedNodeMapJNIImpl temp = new NamedNodeMapJNIImpl(getAttributes_mid33.CallObject(this));
        return temp;
    }

    /// <summary>
    /// Results typed as Node are always wrapped as NodeJNIImpl, chosen from the declared return
    /// type and not from the Java object's runtime class. A removed element therefore comes back in
    /// a NodeJNIImpl rather than in an element wrapper such as this one.
    /// </summary>
    public Node removeChild(Node arg0) {
        NodeJNIImpl temp = new NodeJNIImpl(removeChild_mid34.CallObject(this, arg0));
        return temp;
    }

    public java.lang.String getLocalName() {
        java.lang.String temp = new java.lang.String(getLocalName_mid35.CallObject(this));
        return temp;
    }

    public Node appendChild(Node arg0) {
        NodeJNIImpl temp = new NodeJNIImpl(appendChild_mid36.CallObject(this, arg0));
        return temp;
    }

    public void setNodeValue(java.lang.String arg0) {
        setNodeValue_mid37.CallVoid(this, arg0);
    }

    /// <summary>
    /// arg0 selects a deep copy when true, per the DOM cloneNode contract. The copy is an HTML
    /// element on the Java side but is returned in a NodeJNIImpl, like the other Node results.
    /// </summary>
    public Node cloneNode(bool arg0) {
        NodeJNIImpl temp = new NodeJNIImpl(cloneNode_mid38.CallObject(this, arg0));
        return temp;
    }

    /// <summary>
    /// Returns the DOM position bitmask as a C# short. Flags combine, so if arg0 contains this
    /// element and therefore precedes it, the result is 0x08 | 0x02 = 10.
    /// </summary>
    public short compareDocumentPosition(Node arg0) {
        short temp = compareDocumentPosition_mid39.CallShort(this, arg0);
        return temp;
    }

    public java.lang.String getBaseURI() {
        java.lang.String temp = new java.lang.String(getBaseURI_mid40.CallObject(this));
        return temp;
    }

    public NodeList getChildNodes() {
        NodeListJNIImpl temp = new NodeListJNIImpl(getChildNodes_mid41.CallObject(this));
        return temp;
    }

    /// <summary>
    /// The descriptor declares Ljava/lang/Object;, so the result gets a plain java.lang.Object
    /// wrapper. No DOM interface is available on it without wrapping it again.
    /// </summary>
    public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
        java.lang.Object temp = new java.lang.Object(getFeature_mid42.CallObject(this, arg0, arg1));
        return temp;
    }

    public Node getFirstChild() {
        NodeJNIImpl temp = new NodeJNIImpl(getFirstChild_mid43.CallObject(this));
        return temp;
    }

    public Node getLastChild() {
        NodeJNIImpl temp = new NodeJNIImpl(getLastChild_mid44.CallObject(this));
        return temp;
    }

    public java.lang.String getNamespaceURI() {
        java.lang.String temp = new java.lang.String(getNamespaceURI_mid45.CallObject(this));
        return temp;
    }

    public Node getNextSibling() {
        NodeJNIImpl temp = new NodeJNIImpl(getNextSibling_mid46.CallObject(this));
        return temp;
    }

    public java.lang.String getNodeName() {
        java.lang.String temp = new java.lang.String(getNodeName_mid47.CallObject(this));
        return temp;
    }

    /// <summary>
    /// The node type code is read through CallShort; for an element the DOM value is 1
    /// (ELEMENT_NODE).
    /// </summary>
    public short getNodeType() {
        short temp = getNodeType_mid48.CallShort(this);
        return temp;
    }

    public java.lang.String getNodeValue() {
        java.lang.String temp = new java.lang.String(getNodeValue_mid49.CallObject(this));
        return temp;
    }

    /// <summary>
    /// The owner is wrapped as DocumentJNIImpl, the concrete wrapper for the declared Document
    /// return type.
    /// </summary>
    public Document getOwnerDocument() {
        DocumentJNIImpl temp = new DocumentJNIImpl(getOwnerDocument_mid50.CallObject(this));
        return temp;
    }

    public Node getParentNode() {
        NodeJNIImpl temp = new NodeJNIImpl(getParentNode_mid51.CallObject(this));
        return temp;
    }

    public java.lang.String getPrefix() {
        java.lang.String temp = new java.lang.String(getPrefix_mid52.CallObject(this));
        return temp;
    }

    public Node getPreviousSibling() {
        NodeJNIImpl temp = new NodeJNIImpl(getPreviousSibling_mid53.CallObject(this));
        return temp;
    }

    public java.lang.String getTextContent() {
        java.lang.String temp = new java.lang.String(getTextContent_mid54.CallObject(this));
        return temp;
    }

    /// <summary>
    /// User data comes back as a generic java.lang.Object wrapper, the same type setUserData
    /// returns; arg0 is the key.
    /// </summary>
    public java.lang.Object getUserData(java.lang.String arg0) {
        java.lang.Object temp = new java.lang.Object(getUserData_mid55.CallObject(this, arg0));
        return temp;
    }

    public bool hasAttributes() {
        bool temp = hasAttributes_mid56.CallBoolean(this);
        return temp;
    }

    public bool hasChildNodes() {
        bool temp = hasChildNodes_mid57.CallBoolean(this);
        return temp;
    }

    /// <summary>
    /// arg0 is the node to insert and arg1 the reference child, in the order the descriptor lists
    /// them. Swapping them would insert the wrong node.
    /// </summary>
    public Node insertBefore(Node arg0, Node arg1) {
        NodeJNIImpl temp = new NodeJNIImpl(insertBefore_mid58.CallObject(this, arg0, arg1));
        return temp;
    }

    public bool isDefaultNamespace(java.lang.String arg0) {
        bool temp = isDefaultNamespace_mid59.CallBoolean(this, arg0);
        return temp;
    }

    public bool isEqualNode(Node arg0) {
        bool temp = isEqualNode_mid60.CallBoolean(this, arg0);
        return temp;
    }

    public bool isSameNode(Node arg0) {
        bool temp = isSameNode_mid61.CallBoolean(this, arg0);
        return temp;
    }

    public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
        java.lang.String temp = new java.lang.String(lookupNamespaceURI_mid62.CallObject(this, arg0));
        return temp;
    }

    public java.lang.String lookupPrefix(java.lang.String arg0) {
        java.lang.String temp = new java.lang.String(lookupPrefix_mid63.CallObject(this, arg0));
        return temp;
    }

    /// <summary>
    /// The same argument-order rule applies: arg0 is the new child and arg1 the child being
    /// replaced. The returned NodeJNIImpl wraps whatever the Java call returns.
    /// </summary>
    public Node replaceChild(Node arg0, Node arg1) {
        NodeJNIImpl temp = new NodeJNIImpl(replaceChild_mid64.CallObject(this, arg0, arg1));
        return temp;
    }

    public void setPrefix(java.lang.String arg0) {
        setPrefix_mid65.CallVoid(this, arg0);
    }

    public void setTextContent(java.lang.String arg0) {
        setTextContent_mid66.CallVoid(this, arg0);
    }

    /// <summary>
    /// Forwards key, value and handler in descriptor order and wraps the returned Object. Per the
    /// DOM contract, that is the value previously stored under the key.
    /// </summary>
    public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
        java.lang.Object temp = new java.lang.Object(setUserData_mid67.CallObject(this, arg0, arg1, arg2));
        return temp;
    }
} // HTMLFieldSetElementJNIImpl
} // org.w3c.dom.html
