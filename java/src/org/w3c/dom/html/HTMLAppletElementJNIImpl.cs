/*
 * Wraps a Java object that implements the DOM HTML applet element interface, so C# code can call
 * its methods through the Caffeine.Jni layer. A static constructor resolves the Java interface
 * once. It then looks up one method handle per member from the member's name and JNI type
 * descriptor, and stores each handle in a static readonly field. Every public method forwards to
 * its handle with the wrapped object as receiver and passes its arguments in descriptor order.
 * Object results are wrapped in a new C# wrapper of the type the descriptor names, while boolean
 * and short results are returned directly. Instances hold no state beyond the base object they
 * were built from.
 */
using Caffeine.Jni;
using System;

namespace org.w3c.dom.html
{
/// <summary>
/// The class is sealed and declares no instance fields. Each interface member is met by a single
/// forwarding call, so the values it returns come from the Java side.
/// </summary>
public sealed class HTMLAppletElementJNIImpl : java.lang.Object, org.w3c.dom.html.HTMLAppletElement
{
    /// <summary>
    /// The resolved Java interface is shared by all instances. It also backs the public JClass
    /// property, so other code can get the class without resolving it again.
    /// </summary>
    private static readonly JClass clazz;

    /// <summary>
    /// Runs once, before the first instance is made or any static member is read, so the forwarding
    /// methods can use the handle fields without checking them. If ForName or any GetMethod call
    /// throws here, C# rethrows it as a TypeInitializationException, and every later use of this
    /// type fails the same way. A single wrong name or descriptor therefore disables the whole
    /// wrapper.
    /// </summary>
    static HTMLAppletElementJNIImpl()
    {
        // The class name uses slash-separated JNI form rather than dots, and it names the
        // interface. Each handle below is therefore found on the interface, not on the concrete
        // class of whatever object gets wrapped. This must run before the GetMethod calls that
        // read clazz.
        clazz = JClass.ForName("org/w3c/dom/html/HTMLAppletElement");
        // Each descriptor follows JNI signature syntax: argument types inside the parentheses and
        // the return type after them. Here the empty parentheses mean no arguments, and
        // Ljava/lang/String; means a String is returned, which is why getObject reads the result
        // with CallObject and wraps it in java.lang.String. The forwarding method must use the
        // call kind that matches the descriptor's return type.
        getObject_mid0 = clazz.GetMethod("getObject", "()Ljava/lang/String;");
        getName_mid1 = clazz.GetMethod("getName", "()Ljava/lang/String;");
        setName_mid2 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
        getCodeBase_mid3 = clazz.GetMethod("getCodeBase", "()Ljava/lang/String;");
        getHeight_mid4 = clazz.GetMethod("getHeight", "()Ljava/lang/String;");
        getWidth_mid5 = clazz.GetMethod("getWidth", "()Ljava/lang/String;");
        setObject_mid6 = clazz.GetMethod("setObject", "(Ljava/lang/String;)V");
        getCode_mid7 = clazz.GetMethod("getCode", "()Ljava/lang/String;");
        setHeight_mid8 = clazz.GetMethod("setHeight", "(Ljava/lang/String;)V");
        setWidth_mid9 = clazz.GetMethod("setWidth", "(Ljava/lang/String;)V");
        setCode_mid10 = clazz.GetMethod("setCode", "(Ljava/lang/String;)V");
        setArchive_mid11 = clazz.GetMethod("setArchive", "(Ljava/lang/String;)V");
        getAlign_mid12 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
        getAlt_mid13 = clazz.GetMethod("getAlt", "()Ljava/lang/String;");
        getArchive_mid14 = clazz.GetMethod("getArchive", "()Ljava/lang/String;");
        getHspace_mid15 = clazz.GetMethod("getHspace", "()Ljava/lang/String;");
        getVspace_mid16 = clazz.GetMethod("getVspace", "()Ljava/lang/String;");
        setAlign_mid17 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
        setAlt_mid18 = clazz.GetMethod("setAlt", "(Ljava/lang/String;)V");
        setCodeBase_mid19 = clazz.GetMethod("setCodeBase", "(Ljava/lang/String;)V");
        setHspace_mid20 = clazz.GetMethod("setHspace", "(Ljava/lang/String;)V");
        setVspace_mid21 = clazz.GetMethod("setVspace", "(Ljava/lang/String;)V");
        // From here the lookups cover members the Java interface inherits. The general HTML
        // element attributes come first, from getId to getLang, and the Element members begin at
        // getAttribute. The lookups above are the applet-specific members.
        getId_mid22 = clazz.GetMethod("getId", "()Ljava/lang/String;");
        getClassName_mid23 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
        setId_mid24 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
        getTitle_mid25 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
        setTitle_mid26 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
        setClassName_mid27 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
        setLang_mid28 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
        setDir_mid29 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
        getDir_mid30 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
        getLang_mid31 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
        // Element members taking arguments start here. Each descriptor lists its parameters in the
        // order the forwarding method passes them, so (Ljava/lang/String;Ljava/lang/String;)V for
        // setAttribute means name then value.
        getAttribute_mid32 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
        setAttribute_mid33 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
        removeAttribute_mid34 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
        getAttributeNS_mid35 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
        getAttributeNode_mid36 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
        getAttributeNodeNS_mid37 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
        getElementsByTagName_mid38 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
        getElementsByTagNameNS_mid39 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
        getSchemaTypeInfo_mid40 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
        getTagName_mid41 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
        hasAttribute_mid42 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
        hasAttributeNS_mid43 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
        removeAttributeNS_mid44 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
        removeAttributeNode_mid45 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        setAttributeNS_mid46 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        setAttributeNode_mid47 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        setAttributeNodeNS_mid48 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        // Z is the JNI code for a Java boolean. (Ljava/lang/String;Z)V reads as a String then a
        // boolean, returning void, which lines up with the C# String and bool parameters of
        // setIdAttribute.
        setIdAttribute_mid49 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
        setIdAttributeNS_mid50 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
        setIdAttributeNode_mid51 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
        // The lookups from normalize to the end are the Node members the interface inherits.
        normalize_mid52 = clazz.GetMethod("normalize", "()V");
        isSupported_mid53 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
        getAttributes_mid54 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
        removeChild_mid55 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        getLocalName_mid56 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
        appendChild_mid57 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        setNodeValue_mid58 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
        cloneNode_mid59 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
        // S is the JNI code for a Java short. This descriptor and getNodeType's are the only two
        // returning short, and their forwarding methods read the result with CallShort.
        compareDocumentPosition_mid60 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
        getBaseURI_mid61 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
        getChildNodes_mid62 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
        getFeature_mid63 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
        getFirstChild_mid64 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
        getLastChild_mid65 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
        getNamespaceURI_mid66 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
        getNextSibling_mid67 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
        getNodeName_mid68 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
        getNodeType_mid69 = clazz.GetMethod("getNodeType", "()S");
        getNodeValue_mid70 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
        getOwnerDocument_mid71 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
        getParentNode_mid72 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
        getPrefix_mid73 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
        getPreviousSibling_mid74 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
        getTextContent_mid75 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
        getUserData_mid76 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
        hasAttributes_mid77 = clazz.GetMethod("hasAttributes", "()Z");
        hasChildNodes_mid78 = clazz.GetMethod("hasChildNodes", "()Z");
        insertBefore_mid79 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        isDefaultNamespace_mid80 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
        isEqualNode_mid81 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
        isSameNode_mid82 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
        lookupNamespaceURI_mid83 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
        lookupPrefix_mid84 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
        replaceChild_mid85 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        setPrefix_mid86 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
        setTextContent_mid87 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
        // This last lookup has three parameters of three different reference types. Its forwarding
        // method passes a java.lang.String, a java.lang.Object and a UserDataHandler in that order
        // to match.
        setUserData_mid88 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
    }

    /// <summary>
    /// The caller must pass an object that implements HTMLAppletElement. The constructor only hands
    /// it to the base class, and the handles used by every method were looked up on that interface.
    /// </summary>
    public HTMLAppletElementJNIImpl(JObject other) : base(other) { }

    /// <summary>
    /// Exposes the resolved interface class. Reading it runs the static constructor like any other
    /// static member.
    /// </summary>
    public static JClass JClass { get { return clazz; } }

    /// <summary>
    /// Each handle field sits just above the one method that uses it. All are assigned in the
    /// static constructor and, being static readonly, are never reassigned afterwards.
    /// </summary>
    private static readonly JMethod getObject_mid0;
    /// <summary>
    /// This getter pattern is used throughout: call through the handle with this as the receiver,
    /// then wrap the returned reference in a new java.lang.String. A new wrapper is built on every
    /// call, so two calls return distinct C# objects.
    /// </summary>
    public java.lang.String getObject() { java.lang.String __return; __return = new java.lang.String(getObject_mid0.CallObject(this)); return __return; }
    private static readonly JMethod getName_mid1;
    public java.lang.String getName() { java.lang.String __return; __return = new java.lang.String(getName_mid1.CallObject(this)); return __return; }
    private static readonly JMethod setName_mid2;
    /// <summary>
    /// This setter pattern is used throughout: CallVoid with this as receiver and the argument
    /// after it. Nothing is returned because the descriptor ends in V.
    /// </summary>
    public void setName(java.lang.String arg0) { setName_mid2.CallVoid(this, (object)arg0); }
    private static readonly JMethod getCodeBase_mid3;
    public java.lang.String getCodeBase() { java.lang.String __return; __return = new java.lang.String(getCodeBase_mid3.CallObject(this)); return __return; }
    private static readonly JMethod getHeight_mid4;
    public java.lang.String getHeight() { java.lang.String __return; __return = new java.lang.String(getHeight_mid4.CallObject(this)); return __return; }
    private static readonly JMethod getWidth_mid5;
    public java.lang.String getWidth() { java.lang.String __return; __return = new java.lang.String(getWidth_mid5.CallObject(this)); return __return; }
    private static readonly JMethod setObject_mid6;
    public void setObject(java.lang.String arg0) { setObject_mid6.CallVoid(this, (object)arg0); }
    private static readonly JMethod getCode_mid7;
    public java.lang.String getCode() { java.lang.String __return; __return = new java.lang.String(getCode_mid7.CallObject(this)); return __return; }
    private static readonly JMethod setHeight_mid8;
    public void setHeight(java.lang.String arg0) { setHeight_mid8.CallVoid(this, (object)arg0); }
    private static readonly JMethod setWidth_mid9;
    public void setWidth(java.lang.String arg0) { setWidth_mid9.CallVoid(this, (object)arg0); }
    private static readonly JMethod setCode_mid10;
    public void setCode(java.lang.String arg0) { setCode_mid10.CallVoid(this, (object)arg0); }
    private static readonly JMethod setArchive_mid11;
    public void setArchive(java.lang.String arg0) { setArchive_mid11.CallVoid(this, (object)arg0); }
    private static readonly JMethod getAlign_mid12;
    public java.lang.String getAlign() { java.lang.String __return; __return = new java.lang.String(getAlign_mid12.CallObject(this)); return __return; }
    private static readonly JMethod getAlt_mid13;
    public java.lang.String getAlt() { java.lang.String __return; __return = new java.lang.String(getAlt_mid13.CallObject(this)); return __return; }
    private static readonly JMethod getArchive_mid14;
    public java.lang.String getArchive() { java.lang.String __return; __return = new java.lang.String(getArchive_mid14.CallObject(this)); return __return; }
    private static readonly JMethod getHspace_mid15;
    public java.lang.String getHspace() { java.lang.String __return; __return = new java.lang.String(getHspace_mid15.CallObject(this)); return __return; }
    private static readonly JMethod getVspace_mid16;
    public java.lang.String getVspace() { java.lang.String __return; __return = new java.lang.String(getVspace_mid16.CallObject(this)); return __return; }
    private static readonly JMethod setAlign_mid17;
    public void setAlign(java.lang.String arg0) { setAlign_mid17.CallVoid(this, (object)arg0); }
    private static readonly JMethod setAlt_mid18;
    public void setAlt(java.lang.String arg0) { setAlt_mid18.CallVoid(this, (object)arg0); }
    private static readonly JMethod setCodeBase_mid19;
    public void setCodeBase(java.lang.String arg0) { setCodeBase_mid19.CallVoid(this, (object)arg0); }
    private static readonly JMethod setHspace_mid20;
    public void setHspace(java.lang.String arg0) { setHspace_mid20.CallVoid(this, (object)arg0); }
    private static readonly JMethod setVspace_mid21;
    public void setVspace(java.lang.String arg0) { setVspace_mid21.CallVoid(this, (object)arg0); }
    private static readonly JMethod getId_mid22;
    public java.lang.String getId() { java.lang.String __return; __return = new java.lang.String(getId_mid22.CallObject(this)); return __return; }
    private static readonly JMethod getClassName_mid23;
    public java.lang.String getClassName() { java.lang.String __return; __return = new java.lang.String(getClassName_mid23.CallObject(this)); return __return; }
    private static readonly JMethod setId_mid24;
    public void setId(java.lang.String arg0) { setId_mid24.CallVoid(this, (object)arg0); }
    private static readonly JMethod getTitle_mid25;
    public java.lang.String getTitle() { java.lang.String __return; __return = new java.lang.String(getTitle_mid25.CallObject(this)); return __return; }
    private static readonly JMethod setTitle_mid26;
    public void setTitle(java.lang.String arg0) { setTitle_mid26.CallVoid(this, (object)arg0); }
    private static readonly JMethod setClassName_mid27;
    public void setClassName(java.lang.String arg0) { setClassName_mid27.CallVoid(this, (object)arg0); }
    private static readonly JMethod setLang_mid28;
    public void setLang(java.lang.String arg0) { setLang_mid28.CallVoid(this, (object)arg0); }
    private static readonly JMethod setDir_mid29;
    public void setDir(java.lang.String arg0) { setDir_mid29.CallVoid(this, (object)arg0); }
    private static readonly JMethod getDir_mid30;
    public java.lang.String getDir() { java.lang.String __return; __return = new java.lang.String(getDir_mid30.CallObject(this)); return __return; }
    private static readonly JMethod getLang_mid31;
    public java.lang.String getLang() { java.lang.String __return; __return = new java.lang.String(getLang_mid31.CallObject(this)); return __return; }
    private static readonly JMethod getAttribute_mid32;
    public java.lang.String getAttribute(java.lang.String arg0) { java.lang.String __return; __return = new java.lang.String(getAttribute_mid32.CallObject(this, arg0)); return __return; }
    private static readonly JMethod setAttribute_mid33;
    /// <summary>
    /// arg0 and arg1 follow the (String, String)V order of the descriptor. Under the DOM contract
    /// the first is the attribute name and the second its value, so swapping them would store the
    /// value as the name.
    /// </summary>
    public void setAttribute(java.lang.String arg0, java.lang.String arg1) { setAttribute_mid33.CallVoid(this, arg0, arg1); }
    private static readonly JMethod removeAttribute_mid34;
    public void removeAttribute(java.lang.String arg0) { removeAttribute_mid34.CallVoid(this, (object)arg0); }
    private static readonly JMethod getAttributeNS_mid35;
    public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) { java.lang.String __return; __return = new java.lang.String(getAttributeNS_mid35.CallObject(this, arg0, arg1)); return __return; }
    private static readonly JMethod getAttributeNode_mid36;
    /// <summary>
    /// Attribute nodes come back wrapped in AttrJNIImpl, which matches the Lorg/w3c/dom/Attr;
    /// return type. The other Attr-returning members below do the same.
    /// </summary>
    public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0) { org.w3c.dom.Attr __return; __return = new AttrJNIImpl(getAttributeNode_mid36.CallObject(this, arg0)); return __return; }
    private static readonly JMethod getAttributeNodeNS_mid37;
    public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) { org.w3c.dom.Attr __return; __return = new AttrJNIImpl(getAttributeNodeNS_mid37.CallObject(this, arg0, arg1)); return __return; }
    private static readonly JMethod getElementsByTagName_mid38;
    /// <summary>
    /// NodeList results, here and in getElementsByTagNameNS and getChildNodes, are wrapped in
    /// NodeListJNIImpl to match the descriptor's return type.
    /// </summary>
    public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0) { org.w3c.dom.NodeList __return; __return = new NodeListJNIImpl(getElementsByTagName_mid38.CallObject(this, arg0)); return __return; }
    private static readonly JMethod getElementsByTagNameNS_mid39;
    public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) { org.w3c.dom.NodeList __return; __return = new NodeListJNIImpl(getElementsByTagNameNS_mid39.CallObject(this, arg0, arg1)); return __return; }
    private static readonly JMethod getSchemaTypeInfo_mid40;
    public org.w3c.dom.TypeInfo getSchemaTypeInfo() { org.w3c.dom.TypeInfo __return; __return = new TypeInfoJNIImpl(getSchemaTypeInfo_mid40.CallObject(this)); return __return; }
    private static readonly JMethod getTagName_mid41;
    public java.lang.String getTagName() { java.lang.String __return; __return = new java.lang.String(getTagName_mid41.CallObject(this)); return __return; }
    private static readonly JMethod hasAttribute_mid42;
    /// <summary>
    /// Boolean results need no wrapper. CallBoolean yields a C# bool directly, matching the Z
    /// return code in the descriptor.
    /// </summary>
    public bool hasAttribute(java.lang.String arg0) { bool __return; __return = hasAttribute_mid42.CallBoolean(this, arg0); return __return; }
    private static readonly JMethod hasAttributeNS_mid43;
    public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) { bool __return; __return = hasAttributeNS_mid43.CallBoolean(this, arg0, arg1); return __return; }
    private static readonly JMethod removeAttributeNS_mid44;
    public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) { removeAttributeNS_mid44.CallVoid(this, arg0, arg1); }
    private static readonly JMethod removeAttributeNode_mid45;
    /// <summary>
    /// The Attr argument goes to the call as it is, after this. The returned Attr is wrapped in a
    /// fresh AttrJNIImpl, so comparing it by C# reference with arg0 says nothing about whether both
    /// refer to the same Java node.
    /// </summary>
    public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0) { org.w3c.dom.Attr __return; __return = new AttrJNIImpl(removeAttributeNode_mid45.CallObject(this, arg0)); return __return; }
    private static readonly JMethod setAttributeNS_mid46;
    public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) { setAttributeNS_mid46.CallVoid(this, arg0, arg1, arg2); }
    private static readonly JMethod setAttributeNode_mid47;
    public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0) { org.w3c.dom.Attr __return; __return = new AttrJNIImpl(setAttributeNode_mid47.CallObject(this, arg0)); return __return; }
    private static readonly JMethod setAttributeNodeNS_mid48;
    public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0) { org.w3c.dom.Attr __return; __return = new AttrJNIImpl(setAttributeNodeNS_mid48.CallObject(this, arg0)); return __return; }
    private static readonly JMethod setIdAttribute_mid49;
    /// <summary>
    /// arg1 is the C# bool matched to the Z in (Ljava/lang/String;Z)V. For example,
    /// setIdAttribute(name, true) passes the String first and then true.
    /// </summary>
    public void setIdAttribute(java.lang.String arg0, bool arg1) { setIdAttribute_mid49.CallVoid(this, arg0, arg1); }
    private static readonly JMethod setIdAttributeNS_mid50;
    /// <summary>
    /// The three arguments follow descriptor order: the namespace String, the local-name String,
    /// then the boolean, matching (Ljava/lang/String;Ljava/lang/String;Z)V.
    /// </summary>
    public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) { setIdAttributeNS_mid50.CallVoid(this, arg0, arg1, arg2); }
    private static readonly JMethod setIdAttributeNode_mid51;
    public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1) { setIdAttributeNode_mid51.CallVoid(this, arg0, arg1); }
    private static readonly JMethod normalize_mid52;
    /// <summary>
    /// This is the only forwarding call that passes the receiver alone and reads no result,
    /// matching the ()V descriptor of normalize.
    /// </summary>
    public void normalize() { normalize_mid52.CallVoid(this); }
    private static readonly JMethod isSupported_mid53;
    public bool isSupported(java.lang.String arg0, java.lang.String arg1) { bool __return; __return = isSupported_mid53.CallBoolean(this, arg0, arg1); return __return; }
    private static readonly JMethod getAttributes_mid54;
    /// <summary>
    /// The attribute map is wrapped in NamedNodeMapJNIImpl. No other member here returns that type.
    /// </summary>
    public org.w3c.dom.NamedNodeMap getAttributes() { org.w3c.dom.NamedNodeMap __return; __return = new NamedNodeMapJNIImpl(getAttributes_mid54.CallObject(this)); return __return; }
    private static readonly JMethod removeChild_mid55;
    /// <summary>
    /// Node results are wrapped in NodeJNIImpl. Every Node-returning member here uses that same
    /// wrapper type, whatever kind of node the Java side returns.
    /// </summary>
    public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0) { org.w3c.dom.Node __return; __return = new NodeJNIImpl(removeChild_mid55.CallObject(this, arg0)); return __return; }
    private static readonly JMethod getLocalName_mid56;
    public java.lang.String getLocalName() { java.lang.String __return; __return = new java.lang.String(getLocalName_mid56.CallObject(this)); return __return; }
    private static readonly JMethod appendChild_mid57;
    public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0) { org.w3c.dom.Node __return; __return = new NodeJNIImpl(appendChild_mid57.CallObject(this, arg0)); return __return; }
    private static readonly JMethod setNodeValue_mid58;
    public void setNodeValue(java.lang.String arg0) { setNodeValue_mid58.CallVoid(this, (object)arg0); }
    private static readonly JMethod cloneNode_mid59;
    /// <summary>
    /// The bool becomes the Java boolean in (Z)Lorg/w3c/dom/Node;. Under the DOM contract, true
    /// asks for a deep copy that includes children.
    /// </summary>
    public org.w3c.dom.Node cloneNode(bool arg0) { org.w3c.dom.Node __return; __return = new NodeJNIImpl(cloneNode_mid59.CallObject(this, arg0)); return __return; }
    private static readonly JMethod compareDocumentPosition_mid60;
    /// <summary>
    /// The short is the DOM document-position bit mask, returned unchanged from CallShort. A result
    /// of 0 means both arguments are the same node.
    /// </summary>
    public short compareDocumentPosition(org.w3c.dom.Node arg0) { short __return; __return = compareDocumentPosition_mid60.CallShort(this, arg0); return __return; }
    private static readonly JMethod getBaseURI_mid61;
    public java.lang.String getBaseURI() { java.lang.String __return; __return = new java.lang.String(getBaseURI_mid61.CallObject(this)); return __return; }
    private static readonly JMethod getChildNodes_mid62;
    public org.w3c.dom.NodeList getChildNodes() { org.w3c.dom.NodeList __return; __return = new NodeListJNIImpl(getChildNodes_mid62.CallObject(this)); return __return; }
    private static readonly JMethod getFeature_mid63;
    /// <summary>
    /// The descriptor returns java.lang.Object, so the result is wrapped only as java.lang.Object.
    /// Callers that need a more specific type must convert it themselves.
    /// </summary>
    public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) { java.lang.Object __return; __return = new java.lang.Object(getFeature_mid63.CallObject(this, arg0, arg1)); return __return; }
    private static readonly JMethod getFirstChild_mid64;
    public org.w3c.dom.Node getFirstChild() { org.w3c.dom.Node __return; __return = new NodeJNIImpl(getFirstChild_mid64.CallObject(this)); return __return; }
    private static readonly JMethod getLastChild_mid65;
    public org.w3c.dom.Node getLastChild() { org.w3c.dom.Node __return; __return = new NodeJNIImpl(getLastChild_mid65.CallObject(this)); return __return; }
    private static readonly JMethod getNamespaceURI_mid66;
    public java.lang.String getNamespaceURI() { java.lang.String __return; __return = new java.lang.String(getNamespaceURI_mid66.CallObject(this)); return __return; }
    private static readonly JMethod getNextSibling_mid67;
    public org.w3c.dom.Node getNextSibling() { org.w3c.dom.Node __return; __return = new NodeJNIImpl(getNextSibling_mid67.CallObject(this)); return __return; }
    private static readonly JMethod getNodeName_mid68;
    public java.lang.String getNodeName() { java.lang.String __return; __return = new java.lang.String(getNodeName_mid68.CallObject(this)); return __return; }
    private static readonly JMethod getNodeType_mid69;
    /// <summary>
    /// The value is returned directly as a short. For an element node the DOM constant ELEMENT_NODE
    /// is 1, so an object of the expected kind yields 1 here.
    /// </summary>
    public short getNodeType() { short __return; __return = getNodeType_mid69.CallShort(this); return __return; }
    private static readonly JMethod getNodeValue_mid70;
    public java.lang.String getNodeValue() { java.lang.String __return; __return = new java.lang.String(getNodeValue_mid70.CallObject(this)); return __return; }
    private static readonly JMethod getOwnerDocument_mid71;
    /// <summary>
    /// The owning document is wrapped in DocumentJNIImpl. This is the only member here that
    /// produces that wrapper.
    /// </summary>
    public org.w3c.dom.Document getOwnerDocument() { org.w3c.dom.Document __return; __return = new DocumentJNIImpl(getOwnerDocument_mid71.CallObject(this)); return __return; }
    private static readonly JMethod getParentNode_mid72;
    public org.w3c.dom.Node getParentNode() { org.w3c.dom.Node __return; __return = new NodeJNIImpl(getParentNode_mid72.CallObject(this)); return __return; }
    private static readonly JMethod getPrefix_mid73;
    public java.lang.String getPrefix() { java.lang.String __return; __return = new java.lang.String(getPrefix_mid73.CallObject(this)); return __return; }
    private static readonly JMethod getPreviousSibling_mid74;
    public org.w3c.dom.Node getPreviousSibling() { org.w3c.dom.Node __return; __return = new NodeJNIImpl(getPreviousSibling_mid74.CallObject(this)); return __return; }
    private static readonly JMethod getTextContent_mid75;
    public java.lang.String getTextContent() { java.lang.String __return; __return = new java.lang.String(getTextContent_mid75.CallObject(this)); return __return; }
    private static readonly JMethod getUserData_mid76;
    /// <summary>
    /// Like getFeature, this returns the user data stored under the String key as a plain
    /// java.lang.Object wrapper.
    /// </summary>
    public java.lang.Object getUserData(java.lang.String arg0) { java.lang.Object __return; __return = new java.lang.Object(getUserData_mid76.CallObject(this, arg0)); return __return; }
    private static readonly JMethod hasAttributes_mid77;
    public bool hasAttributes() { bool __return; __return = hasAttributes_mid77.CallBoolean(this); return __return; }
    private static readonly JMethod hasChildNodes_mid78;
    public bool hasChildNodes() { bool __return; __return = hasChildNodes_mid78.CallBoolean(this); return __return; }
    private static readonly JMethod insertBefore_mid79;
    /// <summary>
    /// Order matters here: under the DOM contract arg0 is the node being inserted and arg1 is the
    /// existing child it goes in front of. Both are passed to the call in that order.
    /// </summary>
    public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) { org.w3c.dom.Node __return; __return = new NodeJNIImpl(insertBefore_mid79.CallObject(this, arg0, arg1)); return __return; }
    private static readonly JMethod isDefaultNamespace_mid80;
    public bool isDefaultNamespace(java.lang.String arg0) { bool __return; __return = isDefaultNamespace_mid80.CallBoolean(this, arg0); return __return; }
    private static readonly JMethod isEqualNode_mid81;
    public bool isEqualNode(org.w3c.dom.Node arg0) { bool __return; __return = isEqualNode_mid81.CallBoolean(this, arg0); return __return; }
    private static readonly JMethod isSameNode_mid82;
    /// <summary>
    /// Every getter builds a new wrapper, so use this call rather than C# reference equality to
    /// test whether two wrappers refer to the same Java node.
    /// </summary>
    public bool isSameNode(org.w3c.dom.Node arg0) { bool __return; __return = isSameNode_mid82.CallBoolean(this, arg0); return __return; }
    private static readonly JMethod lookupNamespaceURI_mid83;
    public java.lang.String lookupNamespaceURI(java.lang.String arg0) { java.lang.String __return; __return = new java.lang.String(lookupNamespaceURI_mid83.CallObject(this, arg0)); return __return; }
    private static readonly JMethod lookupPrefix_mid84;
    public java.lang.String lookupPrefix(java.lang.String arg0) { java.lang.String __return; __return = new java.lang.String(lookupPrefix_mid84.CallObject(this, arg0)); return __return; }
    private static readonly JMethod replaceChild_mid85;
    /// <summary>
    /// arg0 is the new node and arg1 the child being replaced, matching the order passed to the
    /// call. Under the DOM contract the returned node, wrapped in NodeJNIImpl, is the one that was
    /// replaced.
    /// </summary>
    public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) { org.w3c.dom.Node __return; __return = new NodeJNIImpl(replaceChild_mid85.CallObject(this, arg0, arg1)); return __return; }
    private static readonly JMethod setPrefix_mid86;
    public void setPrefix(java.lang.String arg0) { setPrefix_mid86.CallVoid(this, (object)arg0); }
    private static readonly JMethod setTextContent_mid87;
    public void setTextContent(java.lang.String arg0) { setTextContent_mid87.CallVoid(this, (object)arg0); }
    private static readonly JMethod setUserData_mid88;
    /// <summary>
    /// Passes the key, the data object and the handler in descriptor order, then wraps the returned
    /// Object. Under the DOM contract that Object is the value previously stored under the same
    /// key.
    /// </summary>
    public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2) { java.lang.Object __return; __return = new java.lang.Object(setUserData_mid88.CallObject(this, arg0, arg1, arg2)); return __return; }

}

}
