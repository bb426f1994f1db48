/*
 * Exposes a Java HTML anchor element to C# through JNI. Each instance wraps a Java object
 * reference given to the constructor, and each public method forwards one call to the Java method
 * of the same name, returning the result as a C# value or wrapper. The Java class handle is
 * resolved once, when the type initializes. Every method identifier is then looked up from that
 * handle by name and JNI type descriptor into a static field placed just above the method that
 * uses it. Primitive results (int, short, boolean) come back directly, while object results are
 * wrapped in a new proxy chosen by the declared Java return type.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html {
  /// <summary>
  /// Declares no instance fields of its own: the Java reference is held by the java.lang.Object
  /// base, and every other field is static and shared by all instances.
  /// </summary>
  public sealed class HTMLAnchorElementJNIImpl : java.lang.Object, org.w3c.dom.html.HTMLAnchorElement {

    /// <summary>
    /// Performs no class check of its own. The caller must pass a reference to an object that
    /// implements HTMLAnchorElement, because every forwarding method below invokes identifiers
    /// resolved against that class on it.
    /// </summary>
    public HTMLAnchorElementJNIImpl(JObject other)
      : base(other) {
    }

    /// <summary>
    /// Must stay declared before every method identifier field. C# runs static field initializers
    /// in textual order, so moving this below any GetMethod field would leave clazz null while that
    /// field initializes, and the type initializer would fail with a TypeInitializationException.
    /// </summary>
    private static readonly JClass clazz = JClass.ForName("org/w3c/dom/html/HTMLAnchorElement");

    /// <summary>
    /// Returns the handle already cached in clazz, so reading this property performs no new class
    /// lookup.
    /// </summary>
    public static JClass JClass {
      get {
        return HTMLAnchorElementJNIImpl.clazz;
      }
    }

    /// <summary>
    /// The descriptor "()Ljava/lang/String;" means no parameters and a java.lang.String result.
    /// GetMethod is given this exact JNI signature, so if the Java method's parameters or return
    /// type change, the string must change with it. Every _mid field below follows the same pattern
    /// and is resolved only once per process, when the type initializes.
    /// </summary>
    private static readonly JMethod getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
    /// <summary>
    /// Each call crosses into the JVM and wraps the returned reference in a freshly allocated C#
    /// java.lang.String. Two calls therefore never yield the same wrapper instance, even when Java
    /// returns the same string.
    /// </summary>
    public java.lang.String getName() {
      return new java.lang.String(getName_mid0.CallObject(this));
    }

    private static readonly JMethod setName_mid1 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
    /// <summary>
    /// Passes the C# wrapper straight through as the single argument of "(Ljava/lang/String;)V".
    /// This method does no checking or conversion; the stored value is whatever the Java
    /// implementation keeps.
    /// </summary>
    public void setName(java.lang.String arg0) {
      setName_mid1.CallVoid(this, arg0);
    }

    private static readonly JMethod getType_mid2 = clazz.GetMethod("getType", "()Ljava/lang/String;");
    public java.lang.String getType() {
      return new java.lang.String(getType_mid2.CallObject(this));
    }

    private static readonly JMethod getTarget_mid3 = clazz.GetMethod("getTarget", "()Ljava/lang/String;");
    public java.lang.String getTarget() {
      return new java.lang.String(getTarget_mid3.CallObject(this));
    }

    private static readonly JMethod setTarget_mid4 = clazz.GetMethod("setTarget", "(Ljava/lang/String;)V");
    public void setTarget(java.lang.String arg0) {
      setTarget_mid4.CallVoid(this, arg0);
    }

    private static readonly JMethod getShape_mid5 = clazz.GetMethod("getShape", "()Ljava/lang/String;");
    public java.lang.String getShape() {
      return new java.lang.String(getShape_mid5.CallObject(this));
    }

    private static readonly JMethod setShape_mid6 = clazz.GetMethod("setShape", "(Ljava/lang/String;)V");
    public void setShape(java.lang.String arg0) {
      setShape_mid6.CallVoid(this, arg0);
    }

    private static readonly JMethod setType_mid7 = clazz.GetMethod("setType", "(Ljava/lang/String;)V");
    /// <summary>
    /// The get and set methods for one attribute are not always adjacent. The numeric suffixes
    /// follow declaration order and only keep the field names unique, so a new entry can take the
    /// next unused number without renumbering the others.
    /// </summary>
    public void setType(java.lang.String arg0) {
      setType_mid7.CallVoid(this, arg0);
    }

    /// <summary>
    /// The Call variant used must match the descriptor's return letter. Throughout this class that
    /// means CallVoid for V, CallInt for I, CallShort for S, CallBoolean for Z and CallObject for
    /// any L reference type. Here "()V" takes nothing and returns nothing, so CallVoid is used.
    /// </summary>
    private static readonly JMethod focus_mid8 = clazz.GetMethod("focus", "()V");
    public void focus() {
      focus_mid8.CallVoid(this);
    }

    private static readonly JMethod getTabIndex_mid9 = clazz.GetMethod("getTabIndex", "()I");
    /// <summary>
    /// The "I" return is a 32-bit Java int, the same width as a C# int, so CallInt's result is
    /// returned with no conversion. For example, a Java tab index of 3 comes back as 3.
    /// </summary>
    public int getTabIndex() {
      return getTabIndex_mid9.CallInt(this);
    }

    private static readonly JMethod getCharset_mid10 = clazz.GetMethod("getCharset", "()Ljava/lang/String;");
    public java.lang.String getCharset() {
      return new java.lang.String(getCharset_mid10.CallObject(this));
    }

    private static readonly JMethod setCharset_mid11 = clazz.GetMethod("setCharset", "(Ljava/lang/String;)V");
    public void setCharset(java.lang.String arg0) {
      setCharset_mid11.CallVoid(this, arg0);
    }

    private static readonly JMethod blur_mid12 = clazz.GetMethod("blur", "()V");
    public void blur() {
      blur_mid12.CallVoid(this);
    }

    private static readonly JMethod getHref_mid13 = clazz.GetMethod("getHref", "()Ljava/lang/String;");
    /// <summary>
    /// Returns whatever string the Java object reports. This wrapper does not resolve, validate or
    /// alter the address.
    /// </summary>
    public java.lang.String getHref() {
      return new java.lang.String(getHref_mid13.CallObject(this));
    }

    private static readonly JMethod getAccessKey_mid14 = clazz.GetMethod("getAccessKey", "()Ljava/lang/String;");
    public java.lang.String getAccessKey() {
      return new java.lang.String(getAccessKey_mid14.CallObject(this));
    }

    private static readonly JMethod getCoords_mid15 = clazz.GetMethod("getCoords", "()Ljava/lang/String;");
    public java.lang.String getCoords() {
      return new java.lang.String(getCoords_mid15.CallObject(this));
    }

    private static readonly JMethod getHreflang_mid16 = clazz.GetMethod("getHreflang", "()Ljava/lang/String;");
    public java.lang.String getHreflang() {
      return new java.lang.String(getHreflang_mid16.CallObject(this));
    }

    private static readonly JMethod getRel_mid17 = clazz.GetMethod("getRel", "()Ljava/lang/String;");
    public java.lang.String getRel() {
      return new java.lang.String(getRel_mid17.CallObject(this));
    }

    private static readonly JMethod getRev_mid18 = clazz.GetMethod("getRev", "()Ljava/lang/String;");
    public java.lang.String getRev() {
      return new java.lang.String(getRev_mid18.CallObject(this));
    }

    private static readonly JMethod setAccessKey_mid19 = clazz.GetMethod("setAccessKey", "(Ljava/lang/String;)V");
    public void setAccessKey(java.lang.String arg0) {
      setAccessKey_mid19.CallVoid(this, arg0);
    }

    private static readonly JMethod setCoords_mid20 = clazz.GetMethod("setCoords", "(Ljava/lang/String;)V");
    public void setCoords(java.lang.String arg0) {
      setCoords_mid20.CallVoid(this, arg0);
    }

    private static readonly JMethod setHref_mid21 = clazz.GetMethod("setHref", "(Ljava/lang/String;)V");
    public void setHref(java.lang.String arg0) {
      setHref_mid21.CallVoid(this, arg0);
    }

    private static readonly JMethod setHreflang_mid22 = clazz.GetMethod("setHreflang", "(Ljava/lang/String;)V");
    public void setHreflang(java.lang.String arg0) {
      setHreflang_mid22.CallVoid(this, arg0);
    }

    private static readonly JMethod setRel_mid23 = clazz.GetMethod("setRel", "(Ljava/lang/String;)V");
    public void setRel(java.lang.String arg0) {
      setRel_mid23.CallVoid(this, arg0);
    }

    private static readonly JMethod setRev_mid24 = clazz.GetMethod("setRev", "(Ljava/lang/String;)V");
    public void setRev(java.lang.String arg0) {
      setRev_mid24.CallVoid(this, arg0);
    }

    private static readonly JMethod setTabIndex_mid25 = clazz.GetMethod("setTabIndex", "(I)V");
    public void setTabIndex(int arg0) {
      setTabIndex_mid25.CallVoid(this, arg0);
    }

    /// <summary>
    /// From here through getLang, the methods read and write id, class name, title, language and
    /// direction. They resolve against the same clazz handle as the anchor-specific methods above.
    /// </summary>
    private static readonly JMethod getId_mid26 = clazz.GetMethod("getId", "()Ljava/lang/String;");
    public java.lang.String getId() {
      return new java.lang.String(getId_mid26.CallObject(this));
    }

    private static readonly JMethod getClassName_mid27 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
    public java.lang.String getClassName() {
      return new java.lang.String(getClassName_mid27.CallObject(this));
    }

    private static readonly JMethod setId_mid28 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
    public void setId(java.lang.String arg0) {
      setId_mid28.CallVoid(this, arg0);
    }

    private static readonly JMethod getTitle_mid29 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
    public java.lang.String getTitle() {
      return new java.lang.String(getTitle_mid29.CallObject(this));
    }

    private static readonly JMethod setTitle_mid30 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
    public void setTitle(java.lang.String arg0) {
      setTitle_mid30.CallVoid(this, arg0);
    }

    private static readonly JMethod setClassName_mid31 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
    public void setClassName(java.lang.String arg0) {
      setClassName_mid31.CallVoid(this, arg0);
    }

    private static readonly JMethod setLang_mid32 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
    public void setLang(java.lang.String arg0) {
      setLang_mid32.CallVoid(this, arg0);
    }

    private static readonly JMethod setDir_mid33 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
    public void setDir(java.lang.String arg0) {
      setDir_mid33.CallVoid(this, arg0);
    }

    private static readonly JMethod getDir_mid34 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
    public java.lang.String getDir() {
      return new java.lang.String(getDir_mid34.CallObject(this));
    }

    private static readonly JMethod getLang_mid35 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
    public java.lang.String getLang() {
      return new java.lang.String(getLang_mid35.CallObject(this));
    }

    private static readonly JMethod getAttribute_mid36 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
    /// <summary>
    /// CallObject receives the receiver first and then the arguments, in the order the descriptor
    /// lists them. Here there is one String in and one String out.
    /// </summary>
    public java.lang.String getAttribute(java.lang.String arg0) {
      return new java.lang.String(getAttribute_mid36.CallObject(this, arg0));
    }

    private static readonly JMethod setAttribute_mid37 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
    public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
      setAttribute_mid37.CallVoid(this, arg0, arg1);
    }

    private static readonly JMethod removeAttribute_mid38 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
    public void removeAttribute(java.lang.String arg0) {
      removeAttribute_mid38.CallVoid(this, arg0);
    }

    private static readonly JMethod getAttributeNS_mid39 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
    /// <summary>
    /// Arguments go positionally: following the DOM Element interface, the first is the namespace
    /// URI and the second the local name. Swapping them would still match the descriptor, because
    /// both are Strings, so the JNI lookup cannot catch the mistake.
    /// </summary>
    public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
      return new java.lang.String(getAttributeNS_mid39.CallObject(this, arg0, arg1));
    }

    private static readonly JMethod getAttributeNode_mid40 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
    public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0) {
      // The wrapper class is chosen from the descriptor's return type Lorg/w3c/dom/Attr;, so the
      // result is always constructed as an AttrJNIImpl around the returned reference.
      return new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid40.CallObject(this, arg0));
    }

    private static readonly JMethod getAttributeNodeNS_mid41 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
    public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
      return new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid41.CallObject(this, arg0, arg1));
    }

    private static readonly JMethod getElementsByTagName_mid42 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
    public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0) {
      // The returned NodeList reference is wrapped in NodeListJNIImpl. No items are read or copied
      // here, so any access to its entries goes through the returned wrapper.
      return new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid42.CallObject(this, arg0));
    }

    private static readonly JMethod getElementsByTagNameNS_mid43 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
    public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
      return new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid43.CallObject(this, arg0, arg1));
    }

    private static readonly JMethod getSchemaTypeInfo_mid44 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
    public org.w3c.dom.TypeInfo getSchemaTypeInfo() {
      // Follows the same wrapping rule as the Attr methods: the Lorg/w3c/dom/TypeInfo; return
      // yields a TypeInfoJNIImpl.
      return new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid44.CallObject(this));
    }

    private static readonly JMethod getTagName_mid45 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
    public java.lang.String getTagName() {
      return new java.lang.String(getTagName_mid45.CallObject(this));
    }

    private static readonly JMethod hasAttribute_mid46 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
    public bool hasAttribute(java.lang.String arg0) {
      // The "Z" return is a Java boolean, which CallBoolean hands back directly as a C# bool, with
      // no wrapper allocation.
      return hasAttribute_mid46.CallBoolean(this, arg0);
    }

    private static readonly JMethod hasAttributeNS_mid47 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
    public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
      return hasAttributeNS_mid47.CallBoolean(this, arg0, arg1);
    }

    private static readonly JMethod removeAttributeNS_mid48 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
    public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
      removeAttributeNS_mid48.CallVoid(this, arg0, arg1);
    }

    private static readonly JMethod removeAttributeNode_mid49 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
    public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0) {
      // Takes an Attr interface value and passes it as the JNI argument. The removed Attr returned
      // by Java is wrapped anew, so the result is always a different C# object from arg0, even
      // when Java returns that same node.
      return new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid49.CallObject(this, arg0));
    }

    private static readonly JMethod setAttributeNS_mid50 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
    public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
      setAttributeNS_mid50.CallVoid(this, arg0, arg1, arg2);
    }

    private static readonly JMethod setAttributeNode_mid51 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
    public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0) {
      return new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid51.CallObject(this, arg0));
    }

    private static readonly JMethod setAttributeNodeNS_mid52 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
    public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0) {
      return new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid52.CallObject(this, arg0));
    }

    private static readonly JMethod setIdAttribute_mid53 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
    public void setIdAttribute(java.lang.String arg0, bool arg1) {
      // The trailing Z in "(Ljava/lang/String;Z)V" is matched by the C# bool arg1. The String name
      // comes first, so the argument order must stay name then flag.
      setIdAttribute_mid53.CallVoid(this, arg0, arg1);
    }

    private static readonly JMethod setIdAttributeNS_mid54 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
    public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
      // Three positional arguments map to the descriptor's String, String and Z, in that order.
      setIdAttributeNS_mid54.CallVoid(this, arg0, arg1, arg2);
    }

    private static readonly JMethod setIdAttributeNode_mid55 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
    public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1) {
      setIdAttributeNode_mid55.CallVoid(this, arg0, arg1);
    }

    private static readonly JMethod normalize_mid56 = clazz.GetMethod("normalize", "()V");
    public void normalize() {
      normalize_mid56.CallVoid(this);
    }

    private static readonly JMethod isSupported_mid57 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
    public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
      return isSupported_mid57.CallBoolean(this, arg0, arg1);
    }

    private static readonly JMethod getAttributes_mid58 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
    /// <summary>
    /// The Lorg/w3c/dom/NamedNodeMap; return is wrapped in NamedNodeMapJNIImpl, following the same
    /// one-wrapper-per-declared-type rule.
    /// </summary>
    public org.w3c.dom.NamedNodeMap getAttributes() {
      return new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid58.CallObject(this));
    }

    private static readonly JMethod removeChild_mid59 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0) {
      // Every method declared to return Lorg/w3c/dom/Node; wraps its result in NodeJNIImpl,
      // whatever kind of node Java actually returns. A removed anchor child therefore comes back
      // as a NodeJNIImpl, not as an HTMLAnchorElementJNIImpl.
      return new org.w3c.dom.NodeJNIImpl(removeChild_mid59.CallObject(this, arg0));
    }

    private static readonly JMethod getLocalName_mid60 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
    public java.lang.String getLocalName() {
      return new java.lang.String(getLocalName_mid60.CallObject(this));
    }

    private static readonly JMethod appendChild_mid61 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0) {
      return new org.w3c.dom.NodeJNIImpl(appendChild_mid61.CallObject(this, arg0));
    }

    private static readonly JMethod setNodeValue_mid62 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
    public void setNodeValue(java.lang.String arg0) {
      setNodeValue_mid62.CallVoid(this, arg0);
    }

    private static readonly JMethod cloneNode_mid63 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
    public org.w3c.dom.Node cloneNode(bool arg0) {
      // The bool is passed as the descriptor's Z flag. The copy is wrapped as a NodeJNIImpl, not
      // as this class, even though it is cloned from an anchor.
      return new org.w3c.dom.NodeJNIImpl(cloneNode_mid63.CallObject(this, arg0));
    }

    private static readonly JMethod compareDocumentPosition_mid64 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
    public short compareDocumentPosition(org.w3c.dom.Node arg0) {
      // The "S" result is a 16-bit Java short, matching C# short, and holds the DOM position
      // bitmask. For example, asked about its child, a parent node reports CONTAINED_BY (16) plus
      // FOLLOWING (4), which arrives as 20.
      return compareDocumentPosition_mid64.CallShort(this, arg0);
    }

    private static readonly JMethod getBaseURI_mid65 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
    public java.lang.String getBaseURI() {
      return new java.lang.String(getBaseURI_mid65.CallObject(this));
    }

    private static readonly JMethod getChildNodes_mid66 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
    public org.w3c.dom.NodeList getChildNodes() {
      return new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid66.CallObject(this));
    }

    private static readonly JMethod getFeature_mid67 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
    public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
      // The Ljava/lang/Object; return is wrapped in a plain java.lang.Object, so the feature
      // object's more specific Java type is not reflected in the C# type.
      return new java.lang.Object(getFeature_mid67.CallObject(this, arg0, arg1));
    }

    private static readonly JMethod getFirstChild_mid68 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
    public org.w3c.dom.Node getFirstChild() {
      return new org.w3c.dom.NodeJNIImpl(getFirstChild_mid68.CallObject(this));
    }

    private static readonly JMethod getLastChild_mid69 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
    public org.w3c.dom.Node getLastChild() {
      return new org.w3c.dom.NodeJNIImpl(getLastChild_mid69.CallObject(this));
    }

    private static readonly JMethod getNamespaceURI_mid70 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
    public java.lang.String getNamespaceURI() {
      return new java.lang.String(getNamespaceURI_mid70.CallObject(this));
    }

    private static readonly JMethod getNextSibling_mid71 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
    public org.w3c.dom.Node getNextSibling() {
      return new org.w3c.dom.NodeJNIImpl(getNextSibling_mid71.CallObject(this));
    }

    private static readonly JMethod getNodeName_mid72 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
    public java.lang.String getNodeName() {
      return new java.lang.String(getNodeName_mid72.CallObject(this));
    }

    private static readonly JMethod getNodeType_mid73 = clazz.GetMethod("getNodeType", "()S");
    public short getNodeType() {
      // Returned as a raw short with no mapping to a C# enum. For a DOM element, ELEMENT_NODE is
      // 1.
      return getNodeType_mid73.CallShort(this);
    }

    private static readonly JMethod getNodeValue_mid74 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
    public java.lang.String getNodeValue() {
      return new java.lang.String(getNodeValue_mid74.CallObject(this));
    }

    private static readonly JMethod getOwnerDocument_mid75 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
    public org.w3c.dom.Document getOwnerDocument() {
      // The Lorg/w3c/dom/Document; return is wrapped in DocumentJNIImpl.
      return new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid75.CallObject(this));
    }

    private static readonly JMethod getParentNode_mid76 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
    public org.w3c.dom.Node getParentNode() {
      return new org.w3c.dom.NodeJNIImpl(getParentNode_mid76.CallObject(this));
    }

    private static readonly JMethod getPrefix_mid77 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
    public java.lang.String getPrefix() {
      return new java.lang.String(getPrefix_mid77.CallObject(this));
    }

    private static readonly JMethod getPreviousSibling_mid78 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
    public org.w3c.dom.Node getPreviousSibling() {
      return new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid78.CallObject(this));
    }

    private static readonly JMethod getTextContent_mid79 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
    public java.lang.String getTextContent() {
      return new java.lang.String(getTextContent_mid79.CallObject(this));
    }

    private static readonly JMethod getUserData_mid80 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
    public java.lang.Object getUserData(java.lang.String arg0) {
      // The stored user data is wrapped as a plain java.lang.Object, whatever type was stored
      // through setUserData.
      return new java.lang.Object(getUserData_mid80.CallObject(this, arg0));
    }

    private static readonly JMethod hasAttributes_mid81 = clazz.GetMethod("hasAttributes", "()Z");
    public bool hasAttributes() {
      return hasAttributes_mid81.CallBoolean(this);
    }

    private static readonly JMethod hasChildNodes_mid82 = clazz.GetMethod("hasChildNodes", "()Z");
    public bool hasChildNodes() {
      return hasChildNodes_mid82.CallBoolean(this);
    }

    private static readonly JMethod insertBefore_mid83 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
      // Arguments follow the DOM order: the node to insert, then the existing child it goes
      // before. Both are Node, so swapping them still matches the descriptor.
      return new org.w3c.dom.NodeJNIImpl(insertBefore_mid83.CallObject(this, arg0, arg1));
    }

    private static readonly JMethod isDefaultNamespace_mid84 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
    public bool isDefaultNamespace(java.lang.String arg0) {
      return isDefaultNamespace_mid84.CallBoolean(this, arg0);
    }

    private static readonly JMethod isEqualNode_mid85 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
    public bool isEqualNode(org.w3c.dom.Node arg0) {
      // Equality and identity are decided by Java, not by the C# wrappers. Because every
      // Node-returning method allocates a new wrapper, ReferenceEquals on two results for the same
      // Java node is false, so identity has to be asked through isSameNode.
      return isEqualNode_mid85.CallBoolean(this, arg0);
    }

    private static readonly JMethod isSameNode_mid86 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
    public bool isSameNode(org.w3c.dom.Node arg0) {
      return isSameNode_mid86.CallBoolean(this, arg0);
    }

    private static readonly JMethod lookupNamespaceURI_mid87 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
    public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
      return new java.lang.String(lookupNamespaceURI_mid87.CallObject(this, arg0));
    }

    private static readonly JMethod lookupPrefix_mid88 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
    public java.lang.String lookupPrefix(java.lang.String arg0) {
      return new java.lang.String(lookupPrefix_mid88.CallObject(this, arg0));
    }

    private static readonly JMethod replaceChild_mid89 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
      // Following the DOM order, the first argument is the new child and the second the child
      // being replaced. The returned replaced node is wrapped as a NodeJNIImpl.
      return new org.w3c.dom.NodeJNIImpl(replaceChild_mid89.CallObject(this, arg0, arg1));
    }

    private static readonly JMethod setPrefix_mid90 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
    public void setPrefix(java.lang.String arg0) {
      setPrefix_mid90.CallVoid(this, arg0);
    }

    private static readonly JMethod setTextContent_mid91 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
    /// <summary>
    /// Passes the string unchanged as the single argument of "(Ljava/lang/String;)V"; the Java
    /// implementation decides how the element's children are replaced.
    /// </summary>
    public void setTextContent(java.lang.String arg0) {
      setTextContent_mid91.CallVoid(this, arg0);
    }

    private static readonly JMethod setUserData_mid92 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
    /// <summary>
    /// Three positional arguments match the descriptor's String key, Object value and
    /// UserDataHandler. Following DOM, the result is the value previously stored under the key,
    /// wrapped as a plain java.lang.Object.
    /// </summary>
    public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2) {
      return new java.lang.Object(setUserData_mid92.CallObject(this, arg0, arg1, arg2));
    }
  }
}
