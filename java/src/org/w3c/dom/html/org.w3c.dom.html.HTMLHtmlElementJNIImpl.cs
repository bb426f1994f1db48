/*
 * Wraps a Java object that implements the HTML `html`-element DOM interface, forwarding each
 * member through JNI. The static constructor resolves the Java class once and looks up one method
 * handle per member by name and JNI signature. Each instance holds an existing Java object
 * reference passed to its constructor. Each public method packs its arguments into an object array
 * in signature order and invokes the cached handle with the Call variant that matches the
 * signature's return letter. Object results are wrapped in a `java.lang.String`, a
 * `java.lang.Object` or the matching `JNIImpl` wrapper, while boolean and short results are
 * returned directly.
 */
namespace org.w3c.dom.html
{

// Referenced classes of package org.w3c.dom.html:
//            HTMLHtmlElement

public sealed class HTMLHtmlElementJNIImpl : java.lang.Object, HTMLHtmlElement
{


	/// <summary>
	/// Java class handle for the interface. Every method handle below is looked up on it, and the
	/// `JClass` property returns it.
	/// </summary>
	private static readonly global::Caffeine.Jni.JClass clazz;
	/// <summary>
	/// Cached method handles, one per forwarded member. The numeric suffix follows the lookup order
	/// in the static constructor. They are static and readonly, so all instances share them and
	/// they are assigned only in the static constructor.
	/// </summary>
	private static readonly global::Caffeine.Jni.JMethod setVersion_mid0;
	private static readonly global::Caffeine.Jni.JMethod getVersion_mid1;
	private static readonly global::Caffeine.Jni.JMethod getId_mid2;
	private static readonly global::Caffeine.Jni.JMethod getClassName_mid3;
	private static readonly global::Caffeine.Jni.JMethod setId_mid4;
	private static readonly global::Caffeine.Jni.JMethod getTitle_mid5;
	private static readonly global::Caffeine.Jni.JMethod setTitle_mid6;
	private static readonly global::Caffeine.Jni.JMethod setClassName_mid7;
	private static readonly global::Caffeine.Jni.JMethod setLang_mid8;
	private static readonly global::Caffeine.Jni.JMethod setDir_mid9;
	private static readonly global::Caffeine.Jni.JMethod getDir_mid10;
	private static readonly global::Caffeine.Jni.JMethod getLang_mid11;
	private static readonly global::Caffeine.Jni.JMethod getAttribute_mid12;
	private static readonly global::Caffeine.Jni.JMethod setAttribute_mid13;
	private static readonly global::Caffeine.Jni.JMethod removeAttribute_mid14;
	private static readonly global::Caffeine.Jni.JMethod getAttributeNS_mid15;
	private static readonly global::Caffeine.Jni.JMethod getAttributeNode_mid16;
	private static readonly global::Caffeine.Jni.JMethod getAttributeNodeNS_mid17;
	private static readonly global::Caffeine.Jni.JMethod getElementsByTagName_mid18;
	private static readonly global::Caffeine.Jni.JMethod getElementsByTagNameNS_mid19;
	private static readonly global::Caffeine.Jni.JMethod getSchemaTypeInfo_mid20;
	private static readonly global::Caffeine.Jni.JMethod getTagName_mid21;
	private static readonly global::Caffeine.Jni.JMethod hasAttribute_mid22;
	private static readonly global::Caffeine.Jni.JMethod hasAttributeNS_mid23;
	private static readonly global::Caffeine.Jni.JMethod removeAttributeNS_mid24;
	private static readonly global::Caffeine.Jni.JMethod removeAttributeNode_mid25;
	private static readonly global::Caffeine.Jni.JMethod setAttributeNS_mid26;
	private static readonly global::Caffeine.Jni.JMethod setAttributeNode_mid27;
	private static readonly global::Caffeine.Jni.JMethod setAttributeNodeNS_mid28;
	private static readonly global::Caffeine.Jni.JMethod setIdAttribute_mid29;
	private static readonly global::Caffeine.Jni.JMethod setIdAttributeNS_mid30;
	private static readonly global::Caffeine.Jni.JMethod setIdAttributeNode_mid31;
	private static readonly global::Caffeine.Jni.JMethod normalize_mid32;
	private static readonly global::Caffeine.Jni.JMethod isSupported_mid33;
	private static readonly global::Caffeine.Jni.JMethod getAttributes_mid34;
	private static readonly global::Caffeine.Jni.JMethod removeChild_mid35;
	private static readonly global::Caffeine.Jni.JMethod getLocalName_mid36;
	private static readonly global::Caffeine.Jni.JMethod appendChild_mid37;
	private static readonly global::Caffeine.Jni.JMethod setNodeValue_mid38;
	private static readonly global::Caffeine.Jni.JMethod cloneNode_mid39;
	private static readonly global::Caffeine.Jni.JMethod compareDocumentPosition_mid40;
	private static readonly global::Caffeine.Jni.JMethod getBaseURI_mid41;
	private static readonly global::Caffeine.Jni.JMethod getChildNodes_mid42;
	private static readonly global::Caffeine.Jni.JMethod getFeature_mid43;
	private static readonly global::Caffeine.Jni.JMethod getFirstChild_mid44;
	private static readonly global::Caffeine.Jni.JMethod getLastChild_mid45;
	private static readonly global::Caffeine.Jni.JMethod getNamespaceURI_mid46;
	private static readonly global::Caffeine.Jni.JMethod getNextSibling_mid47;
	private static readonly global::Caffeine.Jni.JMethod getNodeName_mid48;
	private static readonly global::Caffeine.Jni.JMethod getNodeType_mid49;
	private static readonly global::Caffeine.Jni.JMethod getNodeValue_mid50;
	private static readonly global::Caffeine.Jni.JMethod getOwnerDocument_mid51;
	private static readonly global::Caffeine.Jni.JMethod getParentNode_mid52;
	private static readonly global::Caffeine.Jni.JMethod getPrefix_mid53;
	private static readonly global::Caffeine.Jni.JMethod getPreviousSibling_mid54;
	private static readonly global::Caffeine.Jni.JMethod getTextContent_mid55;
	private static readonly global::Caffeine.Jni.JMethod getUserData_mid56;
	private static readonly global::Caffeine.Jni.JMethod hasAttributes_mid57;
	private static readonly global::Caffeine.Jni.JMethod hasChildNodes_mid58;
	private static readonly global::Caffeine.Jni.JMethod insertBefore_mid59;
	private static readonly global::Caffeine.Jni.JMethod isDefaultNamespace_mid60;
	private static readonly global::Caffeine.Jni.JMethod isEqualNode_mid61;
	private static readonly global::Caffeine.Jni.JMethod isSameNode_mid62;
	private static readonly global::Caffeine.Jni.JMethod lookupNamespaceURI_mid63;
	private static readonly global::Caffeine.Jni.JMethod lookupPrefix_mid64;
	private static readonly global::Caffeine.Jni.JMethod replaceChild_mid65;
	private static readonly global::Caffeine.Jni.JMethod setPrefix_mid66;
	private static readonly global::Caffeine.Jni.JMethod setTextContent_mid67;
	private static readonly global::Caffeine.Jni.JMethod setUserData_mid68;
	/// <summary>
	/// C# runs this once, before the first instance is created or any static member is used, so
	/// every handle is set before a forwarding method can run. If any lookup throws here, the
	/// runtime reports a type-initialization failure and the type cannot be used afterwards.
	/// </summary>
	static HTMLHtmlElementJNIImpl()
    {
        // JNI class names use slashes instead of dots between package parts, so the interface name
        // is written in that form.
        clazz = global::Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLHtmlElement");
        // The second string is a JNI method descriptor: argument types in parentheses, then the
        // return type. Here `(Ljava/lang/String;)V` means one String argument and a void return,
        // so `setVersion` calls this handle with `CallVoid`. A descriptor that does not match the
        // Java method would make the lookup fail rather than bind to a different overload.
        setVersion_mid0 = clazz.GetMethod("setVersion", "(Ljava/lang/String;)V");
        // `()Ljava/lang/String;` means no arguments and an object return, which is why the
        // matching getter uses `CallObject` and wraps the result.
        getVersion_mid1 = clazz.GetMethod("getVersion", "()Ljava/lang/String;");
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
        // Descriptor with one String argument and a String return, so `getAttribute` passes a
        // one-element array and wraps the object result.
        getAttribute_mid12 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
        setAttribute_mid13 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
        removeAttribute_mid14 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
        getAttributeNS_mid15 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
        getAttributeNode_mid16 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
        getAttributeNodeNS_mid17 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
        getElementsByTagName_mid18 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
        getElementsByTagNameNS_mid19 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
        getSchemaTypeInfo_mid20 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
        getTagName_mid21 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
        // A trailing `Z` means a Java boolean return, so `hasAttribute` reads the result with
        // `CallBoolean`.
        hasAttribute_mid22 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
        hasAttributeNS_mid23 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
        removeAttributeNS_mid24 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
        removeAttributeNode_mid25 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        setAttributeNS_mid26 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        setAttributeNode_mid27 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        setAttributeNodeNS_mid28 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
        // A `Z` inside the parentheses is a boolean argument. `setIdAttribute` therefore passes a
        // C# bool as the second array element, matching this order of String then boolean.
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
        cloneNode_mid39 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
        // A trailing `S` is a Java short return, so `compareDocumentPosition` reads the result
        // with `CallShort`.
        compareDocumentPosition_mid40 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
        getBaseURI_mid41 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
        getChildNodes_mid42 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
        getFeature_mid43 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
        getFirstChild_mid44 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
        getLastChild_mid45 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
        getNamespaceURI_mid46 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
        getNextSibling_mid47 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
        getNodeName_mid48 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
        // Node type is also returned as a Java short, so `getNodeType` uses `CallShort` as well.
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
        insertBefore_mid59 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        isDefaultNamespace_mid60 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
        isEqualNode_mid61 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
        isSameNode_mid62 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
        lookupNamespaceURI_mid63 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
        lookupPrefix_mid64 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
        replaceChild_mid65 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
        setPrefix_mid66 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
        setTextContent_mid67 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
        // Three arguments in order (String, Object, UserDataHandler) with an Object return.
        // `setUserData` must build its array in exactly this order.
        setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
    }

    /// <summary>
    /// Wraps an existing Java object reference handed in by the caller; no Java object is created
    /// here. The reference is passed to the base `java.lang.Object`, and the forwarding methods
    /// pass `this` as the call target.
    /// </summary>
    public HTMLHtmlElementJNIImpl(global::Caffeine.Jni.JObject other) : base(other)
    { }

	/// <summary>
	/// Declared with `new`, so it hides the base class's member of the same name. Code that reaches
	/// it through this type gets the HTML element interface class resolved in the static
	/// constructor.
	/// </summary>
	public static new global::Caffeine.Jni.JClass JClass
	{
		get
		{
			return clazz;
		}
	}

	/// <summary>
	/// Passes the caller's String wrapper as the single argument. The handle's `CallVoid` matches
	/// the `V` return in its descriptor.
	/// </summary>
	public void setVersion(java.lang.String arg0)
	{
		setVersion_mid0.CallVoid(this, new object[] {	arg0 });
	}

	public java.lang.String getVersion()
	{
		// `CallObject` yields a raw object result, which is wrapped in a new `java.lang.String`
		// for the caller. Each call produces a fresh wrapper.
		return new java.lang.String(getVersion_mid1.CallObject(this, new object[] {	}));
	}

	public java.lang.String getId()
	{
		return new java.lang.String(getId_mid2.CallObject(this, new object[] {	}));
	}

	public java.lang.String getClassName()
	{
		return new java.lang.String(getClassName_mid3.CallObject(this, new object[] {	}));
	}

	public void setId(java.lang.String arg0)
	{
		// Same pattern as `setVersion`: a one-element argument array and `CallVoid`.
		setId_mid4.CallVoid(this, new object[] {	arg0 });
	}

	public java.lang.String getTitle()
	{
		return new java.lang.String(getTitle_mid5.CallObject(this, new object[] {	}));
	}

	public void setTitle(java.lang.String arg0)
	{
		setTitle_mid6.CallVoid(this, new object[] {	arg0 });
	}

	public void setClassName(java.lang.String arg0)
	{
		setClassName_mid7.CallVoid(this, new object[] {	arg0 });
	}

	public void setLang(java.lang.String arg0)
	{
		setLang_mid8.CallVoid(this, new object[] {	arg0 });
	}

	public void setDir(java.lang.String arg0)
	{
		setDir_mid9.CallVoid(this, new object[] {	arg0 });
	}

	public java.lang.String getDir()
	{
		return new java.lang.String(getDir_mid10.CallObject(this, new object[] {	}));
	}

	public java.lang.String getLang()
	{
		return new java.lang.String(getLang_mid11.CallObject(this, new object[] {	}));
	}

	public java.lang.String getAttribute(java.lang.String arg0)
	{
		// The attribute name is the only array element. The returned reference is wrapped as a
		// String just like the no-argument getters.
		return new java.lang.String(getAttribute_mid12.CallObject(this, new object[] {	arg0 }));
	}

	public void setAttribute(java.lang.String arg0, java.lang.String arg1)
	{
		// Argument order follows the descriptor (String, String): `arg0` first, then `arg1`.
		setAttribute_mid13.CallVoid(this, new object[] {	arg0, arg1 });
	}

	public void removeAttribute(java.lang.String arg0)
	{
		removeAttribute_mid14.CallVoid(this, new object[] {	arg0 });
	}

	public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
	{
		// Two String arguments in descriptor order, returning a String wrapped for the caller.
		return new java.lang.String(getAttributeNS_mid15.CallObject(this, new object[] {	arg0, arg1 }));
	}

	public global::org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
	{
		// The result is always wrapped in the concrete `AttrJNIImpl` and returned as the `Attr`
		// interface, whatever Java class the object actually has.
		return new global::org.w3c.dom.AttrJNIImpl(getAttributeNode_mid16.CallObject(this, new object[] {	arg0 }));
	}

	public global::org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
	{
		return new global::org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, new object[] {	arg0, arg1 }));
	}

	public global::org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
	{
		// A `NodeList` result is wrapped in `NodeListJNIImpl`. The list's own methods go through
		// that wrapper, not this class.
		return new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, new object[] {	arg0 }));
	}

	public global::org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
	{
		return new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, new object[] {	arg0, arg1 }));
	}

	public global::org.w3c.dom.TypeInfo getSchemaTypeInfo()
	{
		// A `TypeInfo` result is wrapped in `TypeInfoJNIImpl`, following the same
		// wrap-by-declared-type rule as the other object returns.
		return new global::org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this, new object[] {	}));
	}

	public java.lang.String getTagName()
	{
		return new java.lang.String(getTagName_mid21.CallObject(this, new object[] {	}));
	}

	public bool hasAttribute(java.lang.String arg0)
	{
		// The result comes back through `CallBoolean`, matching the `Z` return in the descriptor,
		// and is returned unwrapped.
		return hasAttribute_mid22.CallBoolean(this, new object[] {	arg0 });
	}

	public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
	{
		return hasAttributeNS_mid23.CallBoolean(this, new object[] {	arg0, arg1 });
	}

	public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
	{
		removeAttributeNS_mid24.CallVoid(this, new object[] {	arg0, arg1 });
	}

	public global::org.w3c.dom.Attr removeAttributeNode(global::org.w3c.dom.Attr arg0)
	{
		// The `Attr` argument goes into the array as given, and the returned reference is wrapped
		// in a new `AttrJNIImpl`.
		return new global::org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, new object[] {	arg0 }));
	}

	public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
	{
		// Three String arguments in descriptor order, so `arg0`, `arg1`, `arg2` must stay in this
		// sequence.
		setAttributeNS_mid26.CallVoid(this, new object[] {	arg0, arg1, arg2 });
	}

	public global::org.w3c.dom.Attr setAttributeNode(global::org.w3c.dom.Attr arg0)
	{
		return new global::org.w3c.dom.AttrJNIImpl(setAttributeNode_mid27.CallObject(this, new object[] {	arg0 }));
	}

	public global::org.w3c.dom.Attr setAttributeNodeNS(global::org.w3c.dom.Attr arg0)
	{
		// Same shape as `setAttributeNode`, one `Attr` in and one wrapped `Attr` out, but it calls
		// the separately resolved NS handle.
		return new global::org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, new object[] {	arg0 }));
	}

	public void setIdAttribute(java.lang.String arg0, bool arg1)
	{
		// The C# bool is boxed into the object array in the position of the descriptor's `Z`
		// argument, after the String.
		setIdAttribute_mid29.CallVoid(this, new object[] {	arg0, arg1 });
	}

	public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
	{
		// The two Strings come first, then the bool, matching
		// `(Ljava/lang/String;Ljava/lang/String;Z)V`.
		setIdAttributeNS_mid30.CallVoid(this, new object[] {	arg0, arg1, arg2 });
	}

	public void setIdAttributeNode(global::org.w3c.dom.Attr arg0, bool arg1)
	{
		// An `Attr` first, then a bool, as in the handle's descriptor.
		setIdAttributeNode_mid31.CallVoid(this, new object[] {	arg0, arg1 });
	}

	public void normalize()
	{
		// A no-argument Java method still receives an empty object array.
		normalize_mid32.CallVoid(this, new object[] {	});
	}

	public bool isSupported(java.lang.String arg0, java.lang.String arg1)
	{
		// Two String arguments and a boolean result read through `CallBoolean`.
		return isSupported_mid33.CallBoolean(this, new object[] {	arg0, arg1 });
	}

	public global::org.w3c.dom.NamedNodeMap getAttributes()
	{
		// The attribute map is wrapped in `NamedNodeMapJNIImpl`.
		return new global::org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this, new object[] {	}));
	}

	public global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0)
	{
		// The returned node is wrapped in the generic `NodeJNIImpl`, not in an element-specific
		// wrapper.
		return new global::org.w3c.dom.NodeJNIImpl(removeChild_mid35.CallObject(this, new object[] {	arg0 }));
	}

	public java.lang.String getLocalName()
	{
		return new java.lang.String(getLocalName_mid36.CallObject(this, new object[] {	}));
	}

	public global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0)
	{
		// Like `removeChild`, the Java result is exposed as a plain `NodeJNIImpl`.
		return new global::org.w3c.dom.NodeJNIImpl(appendChild_mid37.CallObject(this, new object[] {	arg0 }));
	}

	public void setNodeValue(java.lang.String arg0)
	{
		setNodeValue_mid38.CallVoid(this, new object[] {	arg0 });
	}

	public global::org.w3c.dom.Node cloneNode(bool arg0)
	{
		// The bool is the single argument in the descriptor `(Z)`. The copy is wrapped as a
		// `NodeJNIImpl`, so members declared only on the HTML element interface are not reachable
		// on it through that wrapper.
		return new global::org.w3c.dom.NodeJNIImpl(cloneNode_mid39.CallObject(this, new object[] {	arg0 }));
	}

	public short compareDocumentPosition(global::org.w3c.dom.Node arg0)
	{
		// Returns the Java short unchanged as a C# short.
		return compareDocumentPosition_mid40.CallShort(this, new object[] {	arg0 });
	}

	public java.lang.String getBaseURI()
	{
		return new java.lang.String(getBaseURI_mid41.CallObject(this, new object[] {	}));
	}

	public global::org.w3c.dom.NodeList getChildNodes()
	{
		return new global::org.w3c.dom.NodeListJNIImpl(getChildNodes_mid42.CallObject(this, new object[] {	}));
	}

	public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
	{
		// Two String arguments. The result is wrapped as a plain `java.lang.Object`, since the
		// descriptor's return type is `Ljava/lang/Object;`.
		return new java.lang.Object(getFeature_mid43.CallObject(this, new object[] {	arg0, arg1 }));
	}

	public global::org.w3c.dom.Node getFirstChild()
	{
		// First and last child, and both siblings below, follow the same no-argument `CallObject`
		// pattern with a `NodeJNIImpl` wrapper.
		return new global::org.w3c.dom.NodeJNIImpl(getFirstChild_mid44.CallObject(this, new object[] {	}));
	}

	public global::org.w3c.dom.Node getLastChild()
	{
		return new global::org.w3c.dom.NodeJNIImpl(getLastChild_mid45.CallObject(this, new object[] {	}));
	}

	public java.lang.String getNamespaceURI()
	{
		return new java.lang.String(getNamespaceURI_mid46.CallObject(this, new object[] {	}));
	}

	public global::org.w3c.dom.Node getNextSibling()
	{
		return new global::org.w3c.dom.NodeJNIImpl(getNextSibling_mid47.CallObject(this, new object[] {	}));
	}

	public java.lang.String getNodeName()
	{
		return new java.lang.String(getNodeName_mid48.CallObject(this, new object[] {	}));
	}

	public short getNodeType()
	{
		// `CallShort` matches the `S` return, so the value is returned directly with no wrapper.
		return getNodeType_mid49.CallShort(this, new object[] {	});
	}

	public java.lang.String getNodeValue()
	{
		return new java.lang.String(getNodeValue_mid50.CallObject(this, new object[] {	}));
	}

	public global::org.w3c.dom.Document getOwnerDocument()
	{
		// The owner document is wrapped in `DocumentJNIImpl`, the wrapper for the declared
		// `Document` return type.
		return new global::org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this, new object[] {	}));
	}

	public global::org.w3c.dom.Node getParentNode()
	{
		return new global::org.w3c.dom.NodeJNIImpl(getParentNode_mid52.CallObject(this, new object[] {	}));
	}

	public java.lang.String getPrefix()
	{
		return new java.lang.String(getPrefix_mid53.CallObject(this, new object[] {	}));
	}

	public global::org.w3c.dom.Node getPreviousSibling()
	{
		return new global::org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid54.CallObject(this, new object[] {	}));
	}

	public java.lang.String getTextContent()
	{
		return new java.lang.String(getTextContent_mid55.CallObject(this, new object[] {	}));
	}

	public java.lang.Object getUserData(java.lang.String arg0)
	{
		// The key is the single argument. The stored value comes back wrapped as a plain
		// `java.lang.Object`.
		return new java.lang.Object(getUserData_mid56.CallObject(this, new object[] {	arg0 }));
	}

	public bool hasAttributes()
	{
		return hasAttributes_mid57.CallBoolean(this, new object[] {	});
	}

	public bool hasChildNodes()
	{
		// No arguments, and the boolean result is read through `CallBoolean`.
		return hasChildNodes_mid58.CallBoolean(this, new object[] {	});
	}

	public global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
	{
		// Both nodes are passed in parameter order, `arg0` then `arg1`, as the descriptor lists
		// them. The returned node is wrapped in `NodeJNIImpl`.
		return new global::org.w3c.dom.NodeJNIImpl(insertBefore_mid59.CallObject(this, new object[] {	arg0, arg1 }));
	}

	public bool isDefaultNamespace(java.lang.String arg0)
	{
		return isDefaultNamespace_mid60.CallBoolean(this, new object[] {	arg0 });
	}

	public bool isEqualNode(global::org.w3c.dom.Node arg0)
	{
		return isEqualNode_mid61.CallBoolean(this, new object[] {	arg0 });
	}

	public bool isSameNode(global::org.w3c.dom.Node arg0)
	{
		// The other node is passed through as given. The Java side decides identity, and the
		// boolean result is returned unchanged.
		return isSameNode_mid62.CallBoolean(this, new object[] {	arg0 });
	}

	public java.lang.String lookupNamespaceURI(java.lang.String arg0)
	{
		// One String in and a String result wrapped for the caller. `lookupPrefix` below has the
		// same shape.
		return new java.lang.String(lookupNamespaceURI_mid63.CallObject(this, new object[] {	arg0 }));
	}

	public java.lang.String lookupPrefix(java.lang.String arg0)
	{
		return new java.lang.String(lookupPrefix_mid64.CallObject(this, new object[] {	arg0 }));
	}

	public global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
	{
		// Argument order is kept exactly as received, so swapping `arg0` and `arg1` at a call site
		// changes which node the Java side treats as the new one.
		return new global::org.w3c.dom.NodeJNIImpl(replaceChild_mid65.CallObject(this, new object[] {	arg0, arg1 }));
	}

	public void setPrefix(java.lang.String arg0)
	{
		setPrefix_mid66.CallVoid(this, new object[] {	arg0 });
	}

	public void setTextContent(java.lang.String arg0)
	{
		// A single String argument with a void return, forwarded through `CallVoid`.
		setTextContent_mid67.CallVoid(this, new object[] {	arg0 });
	}

	public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2)
	{
		// Three arguments in descriptor order: key, value, then handler. The returned object is
		// wrapped as a plain `java.lang.Object`.
		return new java.lang.Object(setUserData_mid68.CallObject(this, new object[] {	arg0, arg1, arg2 }));
	}

}
}
