/*
 * Wraps a Java object of the org.w3c.dom.html.HTMLTextAreaElement class so that C# code can use it
 * through the HTMLTextAreaElement interface, forwarding each interface method to the Java side
 * over JNI. The static constructor looks up the Java class once and resolves one method handle per
 * forwarded method by name and JNI type descriptor. These handles are cached in static readonly
 * fields that every instance shares. Each instance method passes `this` as the Java receiver,
 * along with its arguments in descriptor order, to the matching handle. Primitive results (bool,
 * int, short) are returned directly, while object results are wrapped in a freshly constructed C#
 * wrapper chosen by the method's declared return type. The type initializer is guaranteed to run
 * before any instance is built or the JClass property is read, so the handles are always set
 * before the first call.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html
{
    public sealed class HTMLTextAreaElementJNIImpl : java.lang.Object, HTMLTextAreaElement
{
    /// <summary>
    /// Handle to the Java class, assigned once in the static constructor; every method lookup and
    /// the public JClass property depend on it.
    /// </summary>
    private static readonly JClass clazz;

    /// <summary>
    /// One cached handle per forwarded Java method, and the only state the instance methods use
    /// besides the receiver itself. The numeric suffix is a running index that follows the order of
    /// lookup in the static constructor. Each handle must be invoked with the Call variant that
    /// matches its descriptor's return type: CallObject for L...; types, CallBoolean for Z, CallInt
    /// for I, CallShort for S and CallVoid for V.
    /// </summary>
    private static readonly JMethod getName_mid0, getValue_mid1, setReadOnly_mid2, setName_mid3, getType_mid4, getDefaultValue_mid5, setValue_mid6, select_mid7, focus_mid8, getTabIndex_mid9, setDefaultValue_mid10, getReadOnly_mid11, getRows_mid12, setRows_mid13, blur_mid14, getDisabled_mid15, setDisabled_mid16, getAccessKey_mid17, setAccessKey_mid18, setTabIndex_mid19, getForm_mid20, getCols_mid21, setCols_mid22, getId_mid23, getClassName_mid24, setId_mid25, getTitle_mid26, setTitle_mid27, setClassName_mid28, setLang_mid29, setDir_mid30, getDir_mid31, getLang_mid32, getAttribute_mid33, setAttribute_mid34, removeAttribute_mid35, getAttributeNS_mid36, getAttributeNode_mid37, getAttributeNodeNS_mid38, getElementsByTagName_mid39, getElementsByTagNameNS_mid40, getSchemaTypeInfo_mid41, getTagName_mid42, hasAttribute_mid43, hasAttributeNS_mid44, removeAttributeNS_mid45, removeAttributeNode_mid46, setAttributeNS_mid47, setAttributeNode_mid48, setAttributeNodeNS_mid49, setIdAttribute_mid50, setIdAttributeNS_mid51, setIdAttributeNode_mid52, normalize_mid53, isSupported_mid54, getAttributes_mid55, removeChild_mid56, getLocalName_mid57, appendChild_mid58, setNodeValue_mid59, cloneNode_mid60, compareDocumentPosition_mid61, getBaseURI_mid62, getChildNodes_mid63, getFeature_mid64, getFirstChild_mid65, getLastChild_mid66, getNamespaceURI_mid67, getNextSibling_mid68, getNodeName_mid69, getNodeType_mid70, getNodeValue_mid71, getOwnerDocument_mid72, getParentNode_mid73, getPrefix_mid74, getPreviousSibling_mid75, getTextContent_mid76, getUserData_mid77, hasAttributes_mid78, hasChildNodes_mid79, insertBefore_mid80, isDefaultNamespace_mid81, isEqualNode_mid82, isSameNode_mid83, lookupNamespaceURI_mid84, lookupPrefix_mid85, replaceChild_mid86, setPrefix_mid87, setTextContent_mid88, setUserData_mid89;

    /// <summary>
    /// Runs once before the first use of the type. clazz has to be assigned before any other line
    /// here, because every GetMethod call is made on it. If a descriptor is changed, the Call
    /// variant and argument list in the matching wrapper method must change with it.
    /// </summary>
    static HTMLTextAreaElementJNIImpl() {
        // JNI class names use slashes rather than dots as package separators, so the package path
        // is written with '/'.
        clazz = JClass.ForName("org/w3c/dom/html/HTMLTextAreaElement");
        // Descriptor "()Ljava/lang/String;" reads as no parameters returning a java.lang.String
        // reference, so getName calls it with CallObject.
        getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
        getValue_mid1 = clazz.GetMethod("getValue", "()Ljava/lang/String;");
        // "(Z)V" means one boolean parameter and a void return; the C# bool passed by setReadOnly
        // lines up with the Z.
        setReadOnly_mid2 = clazz.GetMethod("setReadOnly", "(Z)V");
        setName_mid3 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
        getType_mid4 = clazz.GetMethod("getType", "()Ljava/lang/String;");
        getDefaultValue_mid5 = clazz.GetMethod("getDefaultValue", "()Ljava/lang/String;");
        setValue_mid6 = clazz.GetMethod("setValue", "(Ljava/lang/String;)V");
        select_mid7 = clazz.GetMethod("select", "()V");
        focus_mid8 = clazz.GetMethod("focus", "()V");
        // "()I" returns a Java int, which getTabIndex reads with CallInt and returns without
        // wrapping.
        getTabIndex_mid9 = clazz.GetMethod("getTabIndex", "()I");
        setDefaultValue_mid10 = clazz.GetMethod("setDefaultValue", "(Ljava/lang/String;)V");
        getReadOnly_mid11 = clazz.GetMethod("getReadOnly", "()Z");
        getRows_mid12 = clazz.GetMethod("getRows", "()I");
        setRows_mid13 = clazz.GetMethod("setRows", "(I)V");
        blur_mid14 = clazz.GetMethod("blur", "()V");
        getDisabled_mid15 = clazz.GetMethod("getDisabled", "()Z");
        setDisabled_mid16 = clazz.GetMethod("setDisabled", "(Z)V");
        getAccessKey_mid17 = clazz.GetMethod("getAccessKey", "()Ljava/lang/String;");
        setAccessKey_mid18 = clazz.GetMethod("setAccessKey", "(Ljava/lang/String;)V");
        setTabIndex_mid19 = clazz.GetMethod("setTabIndex", "(I)V");
        // The return type here is HTMLFormElement rather than a generic Node, which is why getForm
        // wraps the result in the form-specific wrapper.
        getForm_mid20 = clazz.GetMethod("getForm", "()Lorg/w3c/dom/html/HTMLFormElement;");
        getCols_mid21 = clazz.GetMethod("getCols", "()I");
        setCols_mid22 = clazz.GetMethod("setCols", "(I)V");
        getId_mid23 = clazz.GetMethod("getId", "()Ljava/lang/String;");
        getClassName_mid24 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
        setId_mid25 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
        getTitle_mid26 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
        setTitle_mid27 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
        setClassName_mid28 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
        setLang_mid29 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
        setDir_mid30 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
        getDir_mid31 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
        getLang_mid32 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
        // "(Ljava/lang/String;)Ljava/lang/String;" takes one String (the attribute name) and
        // returns a String, so getAttribute passes one argument to CallObject.
        getAttribute_mid33 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
        setAttribute_mid34 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
        removeAttribute_mid35 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
        getAttributeNS_mid36 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
        getAttributeNode_mid37 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
        getAttributeNodeNS_mid38 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
        getElementsByTagName_mid39 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
        getElementsByTagNameNS_mid40 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
        getSchemaTypeInfo_mid41 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
        getTagName_mid42 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
        hasAttribute_mid43 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
        hasAttributeNS_mid44 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
        removeAttributeNS_mid45 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
        removeAttributeNode_mid46 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        // Three String parameters and a void return; in DOM these are the namespace URI, the
        // qualified name and the value, passed in that order by setAttributeNS.
        setAttributeNS_mid47 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        setAttributeNode_mid48 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        setAttributeNodeNS_mid49 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        // Two parameters, a String and a boolean, matching the (name, isId) pair that
        // setIdAttribute forwards.
        setIdAttribute_mid50 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
        setIdAttributeNS_mid51 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
        setIdAttributeNode_mid52 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
        normalize_mid53 = clazz.GetMethod("normalize", "()V");
        isSupported_mid54 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
        getAttributes_mid55 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
        removeChild_mid56 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        getLocalName_mid57 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
        appendChild_mid58 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        setNodeValue_mid59 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
        cloneNode_mid60 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
        // "S" is a Java short, so compareDocumentPosition reads the result with CallShort.
        compareDocumentPosition_mid61 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
        getBaseURI_mid62 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
        getChildNodes_mid63 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
        // Returns java.lang.Object, which getFeature wraps in the plain java.lang.Object wrapper
        // because no more specific type is declared.
        getFeature_mid64 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
        getFirstChild_mid65 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
        getLastChild_mid66 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
        getNamespaceURI_mid67 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
        getNextSibling_mid68 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
        getNodeName_mid69 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
        getNodeType_mid70 = clazz.GetMethod("getNodeType", "()S");
        getNodeValue_mid71 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
        getOwnerDocument_mid72 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
        getParentNode_mid73 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
        getPrefix_mid74 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
        getPreviousSibling_mid75 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
        getTextContent_mid76 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
        getUserData_mid77 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
        hasAttributes_mid78 = clazz.GetMethod("hasAttributes", "()Z");
        hasChildNodes_mid79 = clazz.GetMethod("hasChildNodes", "()Z");
        insertBefore_mid80 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        isDefaultNamespace_mid81 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
        isEqualNode_mid82 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
        isSameNode_mid83 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
        lookupNamespaceURI_mid84 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
        lookupPrefix_mid85 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
        replaceChild_mid86 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        setPrefix_mid87 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
        setTextContent_mid88 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
        // The widest descriptor in the class: three parameters (String key, Object data,
        // UserDataHandler handler), returning the Object that was previously stored under that
        // key.
        setUserData_mid89 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
    }

    /// <summary>
    /// Takes an existing JNI reference and hands it to the java.lang.Object base. That reference
    /// becomes the receiver for every cached handle, so it must refer to an instance of the Java
    /// HTMLTextAreaElement class for those method handles to apply.
    /// </summary>
    public HTMLTextAreaElementJNIImpl(JObject other) : base(other) {
    }

    /// <summary>
    /// Exposes the cached class handle statically, so callers can reach it without an instance.
    /// Reading it triggers the static constructor if it has not run yet.
    /// </summary>
    public static JClass JClass {
        get {
            return clazz;
        }
    }

    /// <summary>
    /// Calls the Java getName on this object and wraps the returned reference in a new
    /// java.lang.String. Each call creates a fresh wrapper, so two calls return distinct C#
    /// objects.
    /// </summary>
    public java.lang.String getName()
    {
        java.lang.String ret_ = new java.lang.String(getName_mid0.CallObject(this));
        return ret_;
    }

    public java.lang.String getValue()
    {
        java.lang.String ret_ = new java.lang.String(getValue_mid1.CallObject(this));
        return ret_;
    }

    /// <summary>
    /// The bool goes straight through as the single Z argument; no conversion happens on the C#
    /// side.
    /// </summary>
    public void setReadOnly(bool arg0)
    {
        setReadOnly_mid2.CallVoid(this, arg0);
    }

    public void setName(java.lang.String arg0)
    {
        setName_mid3.CallVoid(this, arg0);
    }

    public java.lang.String getType()
    {
        java.lang.String ret_ = new java.lang.String(getType_mid4.CallObject(this));
        return ret_;
    }

    /// <summary>
    /// Same pattern as getValue but bound to a different handle; the text-area value and its
    /// default value are read by separate Java methods.
    /// </summary>
    public java.lang.String getDefaultValue()
    {
        java.lang.String ret_ = new java.lang.String(getDefaultValue_mid5.CallObject(this));
        return ret_;
    }

    public void setValue(java.lang.String arg0)
    {
        setValue_mid6.CallVoid(this, arg0);
    }

    /// <summary>
    /// No arguments and no result: the call is made purely for its effect on the Java element.
    /// </summary>
    public void select()
    {
        select_mid7.CallVoid(this);
    }

    public void focus()
    {
        focus_mid8.CallVoid(this);
    }

    /// <summary>
    /// A primitive result needs no wrapper; the int from CallInt is returned as is.
    /// </summary>
    public int getTabIndex()
    {
        int ret_ = getTabIndex_mid9.CallInt(this);
        return ret_;
    }

    public void setDefaultValue(java.lang.String arg0)
    {
        setDefaultValue_mid10.CallVoid(this, arg0);
    }

    public bool getReadOnly()
    {
        bool ret_ = getReadOnly_mid11.CallBoolean(this);
        return ret_;
    }

    public int getRows()
    {
        int ret_ = getRows_mid12.CallInt(this);
        return ret_;
    }

    /// <summary>
    /// The int argument is forwarded unchanged, so any range checking is left to the Java
    /// implementation.
    /// </summary>
    public void setRows(int arg0)
    {
        setRows_mid13.CallVoid(this, arg0);
    }

    public void blur()
    {
        blur_mid14.CallVoid(this);
    }

    public bool getDisabled()
    {
        bool ret_ = getDisabled_mid15.CallBoolean(this);
        return ret_;
    }

    public void setDisabled(bool arg0)
    {
        setDisabled_mid16.CallVoid(this, arg0);
    }

    public java.lang.String getAccessKey()
    {
        java.lang.String ret_ = new java.lang.String(getAccessKey_mid17.CallObject(this));
        return ret_;
    }

    public void setAccessKey(java.lang.String arg0)
    {
        setAccessKey_mid18.CallVoid(this, arg0);
    }

    public void setTabIndex(int arg0)
    {
        setTabIndex_mid19.CallVoid(this, arg0);
    }

    /// <summary>
    /// The declared return type is the HTMLFormElement interface, but the object built is the
    /// concrete HTMLFormElementJNIImpl wrapper around the returned reference.
    /// </summary>
    public HTMLFormElement getForm()
    {
        HTMLFormElementJNIImpl ret_ = new HTMLFormElementJNIImpl(getForm_mid20.CallObject(this));
        return ret_;
    }

    public int getCols()
    {
        int ret_ = getCols_mid21.CallInt(this);
        return ret_;
    }

    public void setCols(int arg0)
    {
        setCols_mid22.CallVoid(this, arg0);
    }

    public java.lang.String getId()
    {
        java.lang.String ret_ = new java.lang.String(getId_mid23.CallObject(this));
        return ret_;
    }

    public java.lang.String getClassName()
    {
        java.lang.String ret_ = new java.lang.String(getClassName_mid24.CallObject(this));
        return ret_;
    }

    public void setId(java.lang.String arg0)
    {
        setId_mid25.CallVoid(this, arg0);
    }

    public java.lang.String getTitle()
    {
        java.lang.String ret_ = new java.lang.String(getTitle_mid26.CallObject(this));
        return ret_;
    }

    public void setTitle(java.lang.String arg0)
    {
        setTitle_mid27.CallVoid(this, arg0);
    }

    public void setClassName(java.lang.String arg0)
    {
        setClassName_mid28.CallVoid(this, arg0);
    }

    public void setLang(java.lang.String arg0)
    {
        setLang_mid29.CallVoid(this, arg0);
    }

    public void setDir(java.lang.String arg0)
    {
        setDir_mid30.CallVoid(this, arg0);
    }

    public java.lang.String getDir()
    {
        java.lang.String ret_ = new java.lang.String(getDir_mid31.CallObject(this));
        return ret_;
    }

    public java.lang.String getLang()
    {
        java.lang.String ret_ = new java.lang.String(getLang_mid32.CallObject(this));
        return ret_;
    }

    /// <summary>
    /// The name argument is forwarded as the single String parameter, and the String result is
    /// wrapped in a new java.lang.String.
    /// </summary>
    public java.lang.String getAttribute(java.lang.String arg0)
    {
        java.lang.String ret_ = new java.lang.String(getAttribute_mid33.CallObject(this, arg0));
        return ret_;
    }

    public void setAttribute(java.lang.String arg0, java.lang.String arg1)
    {
        setAttribute_mid34.CallVoid(this, arg0, arg1);
    }

    public void removeAttribute(java.lang.String arg0)
    {
        removeAttribute_mid35.CallVoid(this, arg0);
    }

    /// <summary>
    /// Arguments go in descriptor order, namespace URI first and local name second, as the DOM
    /// getAttributeNS defines them.
    /// </summary>
    public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
    {
        java.lang.String ret_ = new java.lang.String(getAttributeNS_mid36.CallObject(this, arg0, arg1));
        return ret_;
    }

    /// <summary>
    /// The returned reference is wrapped in AttrJNIImpl, the concrete wrapper for the Attr
    /// interface.
    /// </summary>
    public Attr getAttributeNode(java.lang.String arg0)
    {
        AttrJNIImpl ret_ = new AttrJNIImpl(getAttributeNode_mid37.CallObject(this, arg0));
        return ret_;
    }

    public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
    {
        AttrJNIImpl ret_ = new AttrJNIImpl(getAttributeNodeNS_mid38.CallObject(this, arg0, arg1));
        return ret_;
    }

    /// <summary>
    /// The result is wrapped in NodeListJNIImpl, so the list is read through the Java object and
    /// not copied into C# here.
    /// </summary>
    public NodeList getElementsByTagName(java.lang.String arg0)
    {
        NodeListJNIImpl ret_ = new NodeListJNIImpl(getElementsByTagName_mid39.CallObject(this, arg0));
        return ret_;
    }

    public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
    {
        NodeListJNIImpl ret_ = new NodeListJNIImpl(getElementsByTagNameNS_mid40.CallObject(this, arg0, arg1));
        return ret_;
    }

    /// <summary>
    /// Wraps the schema type information the Java side returns in TypeInfoJNIImpl.
    /// </summary>
    public TypeInfo getSchemaTypeInfo()
    {
        TypeInfoJNIImpl ret_ = new TypeInfoJNIImpl(getSchemaTypeInfo_mid41.CallObject(this));
        return ret_;
    }

    public java.lang.String getTagName()
    {
        java.lang.String ret_ = new java.lang.String(getTagName_mid42.CallObject(this));
        return ret_;
    }

    /// <summary>
    /// The Z result comes back through CallBoolean as a C# bool, with no wrapper.
    /// </summary>
    public bool hasAttribute(java.lang.String arg0)
    {
        bool ret_ = hasAttribute_mid43.CallBoolean(this, arg0);
        return ret_;
    }

    public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
    {
        bool ret_ = hasAttributeNS_mid44.CallBoolean(this, arg0, arg1);
        return ret_;
    }

    public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
    {
        removeAttributeNS_mid45.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// The Attr argument is passed as is, but the result is always wrapped in a new AttrJNIImpl.
    /// The C# object returned is therefore a different wrapper from the argument, even when Java
    /// returns the same node.
    /// </summary>
    public Attr removeAttributeNode(Attr arg0)
    {
        AttrJNIImpl ret_ = new AttrJNIImpl(removeAttributeNode_mid46.CallObject(this, arg0));
        return ret_;
    }

    public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
    {
        setAttributeNS_mid47.CallVoid(this, arg0, arg1, arg2);
    }

    /// <summary>
    /// Like removeAttributeNode, the result gets a new AttrJNIImpl wrapper; in DOM it is the
    /// attribute that was replaced, if any.
    /// </summary>
    public Attr setAttributeNode(Attr arg0)
    {
        AttrJNIImpl ret_ = new AttrJNIImpl(setAttributeNode_mid48.CallObject(this, arg0));
        return ret_;
    }

    public Attr setAttributeNodeNS(Attr arg0)
    {
        AttrJNIImpl ret_ = new AttrJNIImpl(setAttributeNodeNS_mid49.CallObject(this, arg0));
        return ret_;
    }

    /// <summary>
    /// Forwards the attribute name and the isId flag in that order, matching the
    /// "(Ljava/lang/String;Z)V" descriptor.
    /// </summary>
    public void setIdAttribute(java.lang.String arg0, bool arg1)
    {
        setIdAttribute_mid50.CallVoid(this, arg0, arg1);
    }

    public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
    {
        setIdAttributeNS_mid51.CallVoid(this, arg0, arg1, arg2);
    }

    /// <summary>
    /// Takes the Attr object itself instead of a name, followed by the same isId flag.
    /// </summary>
    public void setIdAttributeNode(Attr arg0, bool arg1)
    {
        setIdAttributeNode_mid52.CallVoid(this, arg0, arg1);
    }

    public void normalize()
    {
        normalize_mid53.CallVoid(this);
    }

    /// <summary>
    /// Passes the feature and version strings in that order and returns the Java boolean directly.
    /// </summary>
    public bool isSupported(java.lang.String arg0, java.lang.String arg1)
    {
        bool ret_ = isSupported_mid54.CallBoolean(this, arg0, arg1);
        return ret_;
    }

    /// <summary>
    /// Wraps the attribute collection in NamedNodeMapJNIImpl, a concrete wrapper for the
    /// NamedNodeMap interface.
    /// </summary>
    public NamedNodeMap getAttributes()
    {
        NamedNodeMapJNIImpl ret_ = new NamedNodeMapJNIImpl(getAttributes_mid55.CallObject(this));
        return ret_;
    }

    /// <summary>
    /// The wrapper class comes from the declared return type, not the runtime node type. A removed
    /// element child comes back as a NodeJNIImpl, not as an element-specific wrapper.
    /// </summary>
    public Node removeChild(Node arg0)
    {
        NodeJNIImpl ret_ = new NodeJNIImpl(removeChild_mid56.CallObject(this, arg0));
        return ret_;
    }

    public java.lang.String getLocalName()
    {
        java.lang.String ret_ = new java.lang.String(getLocalName_mid57.CallObject(this));
        return ret_;
    }

    public Node appendChild(Node arg0)
    {
        NodeJNIImpl ret_ = new NodeJNIImpl(appendChild_mid58.CallObject(this, arg0));
        return ret_;
    }

    public void setNodeValue(java.lang.String arg0)
    {
        setNodeValue_mid59.CallVoid(this, arg0);
    }

    /// <summary>
    /// The bool is the DOM deep flag: true also clones the subtree. The clone is wrapped as a
    /// generic NodeJNIImpl.
    /// </summary>
    public Node cloneNode(bool arg0)
    {
        NodeJNIImpl ret_ = new NodeJNIImpl(cloneNode_mid60.CallObject(this, arg0));
        return ret_;
    }

    /// <summary>
    /// Returns the DOM document-position bitmask as a short. For example, a result of 2 | 8 = 10
    /// means the other node precedes this one and contains it.
    /// </summary>
    public short compareDocumentPosition(Node arg0)
    {
        short ret_ = compareDocumentPosition_mid61.CallShort(this, arg0);
        return ret_;
    }

    public java.lang.String getBaseURI()
    {
        java.lang.String ret_ = new java.lang.String(getBaseURI_mid62.CallObject(this));
        return ret_;
    }

    public NodeList getChildNodes()
    {
        NodeListJNIImpl ret_ = new NodeListJNIImpl(getChildNodes_mid63.CallObject(this));
        return ret_;
    }

    /// <summary>
    /// The feature object has no more specific declared type, so it is exposed through the base
    /// java.lang.Object wrapper.
    /// </summary>
    public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
    {
        java.lang.Object ret_ = new java.lang.Object(getFeature_mid64.CallObject(this, arg0, arg1));
        return ret_;
    }

    public Node getFirstChild()
    {
        NodeJNIImpl ret_ = new NodeJNIImpl(getFirstChild_mid65.CallObject(this));
        return ret_;
    }

    public Node getLastChild()
    {
        NodeJNIImpl ret_ = new NodeJNIImpl(getLastChild_mid66.CallObject(this));
        return ret_;
    }

    public java.lang.String getNamespaceURI()
    {
        java.lang.String ret_ = new java.lang.String(getNamespaceURI_mid67.CallObject(this));
        return ret_;
    }

    public Node getNextSibling()
    {
        NodeJNIImpl ret_ = new NodeJNIImpl(getNextSibling_mid68.CallObject(this));
        return ret_;
    }

    public java.lang.String getNodeName()
    {
        java.lang.String ret_ = new java.lang.String(getNodeName_mid69.CallObject(this));
        return ret_;
    }

    /// <summary>
    /// The node type arrives as a Java short via CallShort; for an element node the DOM value is 1.
    /// </summary>
    public short getNodeType()
    {
        short ret_ = getNodeType_mid70.CallShort(this);
        return ret_;
    }

    public java.lang.String getNodeValue()
    {
        java.lang.String ret_ = new java.lang.String(getNodeValue_mid71.CallObject(this));
        return ret_;
    }

    /// <summary>
    /// The owning document is wrapped in DocumentJNIImpl, so document-level methods are available
    /// on the result.
    /// </summary>
    public Document getOwnerDocument()
    {
        DocumentJNIImpl ret_ = new DocumentJNIImpl(getOwnerDocument_mid72.CallObject(this));
        return ret_;
    }

    public Node getParentNode()
    {
        NodeJNIImpl ret_ = new NodeJNIImpl(getParentNode_mid73.CallObject(this));
        return ret_;
    }

    public java.lang.String getPrefix()
    {
        java.lang.String ret_ = new java.lang.String(getPrefix_mid74.CallObject(this));
        return ret_;
    }

    public Node getPreviousSibling()
    {
        NodeJNIImpl ret_ = new NodeJNIImpl(getPreviousSibling_mid75.CallObject(this));
        return ret_;
    }

    public java.lang.String getTextContent()
    {
        java.lang.String ret_ = new java.lang.String(getTextContent_mid76.CallObject(this));
        return ret_;
    }

    /// <summary>
    /// Looks up the value stored under the key on the Java node and wraps it as a plain
    /// java.lang.Object.
    /// </summary>
    public java.lang.Object getUserData(java.lang.String arg0)
    {
        java.lang.Object ret_ = new java.lang.Object(getUserData_mid77.CallObject(this, arg0));
        return ret_;
    }

    public bool hasAttributes()
    {
        bool ret_ = hasAttributes_mid78.CallBoolean(this);
        return ret_;
    }

    public bool hasChildNodes()
    {
        bool ret_ = hasChildNodes_mid79.CallBoolean(this);
        return ret_;
    }

    /// <summary>
    /// The argument order follows DOM insertBefore: the new child first, then the reference child
    /// it is inserted before.
    /// </summary>
    public Node insertBefore(Node arg0, Node arg1)
    {
        NodeJNIImpl ret_ = new NodeJNIImpl(insertBefore_mid80.CallObject(this, arg0, arg1));
        return ret_;
    }

    public bool isDefaultNamespace(java.lang.String arg0)
    {
        bool ret_ = isDefaultNamespace_mid81.CallBoolean(this, arg0);
        return ret_;
    }

    /// <summary>
    /// isEqualNode compares node content, while isSameNode below checks identity; both forward the
    /// other node and return the Java boolean.
    /// </summary>
    public bool isEqualNode(Node arg0)
    {
        bool ret_ = isEqualNode_mid82.CallBoolean(this, arg0);
        return ret_;
    }

    public bool isSameNode(Node arg0)
    {
        bool ret_ = isSameNode_mid83.CallBoolean(this, arg0);
        return ret_;
    }

    /// <summary>
    /// Maps a prefix to its namespace URI on the Java side and wraps the String result.
    /// </summary>
    public java.lang.String lookupNamespaceURI(java.lang.String arg0)
    {
        java.lang.String ret_ = new java.lang.String(lookupNamespaceURI_mid84.CallObject(this, arg0));
        return ret_;
    }

    public java.lang.String lookupPrefix(java.lang.String arg0)
    {
        java.lang.String ret_ = new java.lang.String(lookupPrefix_mid85.CallObject(this, arg0));
        return ret_;
    }

    /// <summary>
    /// The argument order follows DOM replaceChild: the new child first, then the child being
    /// replaced. The result is wrapped as a generic NodeJNIImpl.
    /// </summary>
    public Node replaceChild(Node arg0, Node arg1)
    {
        NodeJNIImpl ret_ = new NodeJNIImpl(replaceChild_mid86.CallObject(this, arg0, arg1));
        return ret_;
    }

    public void setPrefix(java.lang.String arg0)
    {
        setPrefix_mid87.CallVoid(this, arg0);
    }

    /// <summary>
    /// Forwards the new text in one call, leaving any effect on child nodes to the Java
    /// implementation.
    /// </summary>
    public void setTextContent(java.lang.String arg0)
    {
        setTextContent_mid88.CallVoid(this, arg0);
    }

    /// <summary>
    /// Forwards key, data and handler in descriptor order, and wraps the returned previous value in
    /// a new java.lang.Object.
    /// </summary>
    public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2)
    {
        java.lang.Object ret_ = new java.lang.Object(setUserData_mid89.CallObject(this, arg0, arg1, arg2));
        return ret_;
    }

} // defn HTMLTextAreaElementJNIImpl

}
