/*
 * Exposes a Java org.w3c.dom.html.HTMLLabelElement object to C# by forwarding each interface
 * method across JNI to the Java object this wrapper holds. A static constructor resolves the Java
 * interface class once. It then looks up a method handle for every forwarded method by name and
 * JNI signature, and stores them in static readonly fields shared by all instances. Each instance
 * method invokes its handle with this wrapper as the receiver and passes its arguments straight
 * through. Primitive results come back as C# bool or short, while object results are wrapped in a
 * newly constructed C# wrapper of the declared return type.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html {
  /// <summary>
  /// The members fall into three groups: the label's own members (access key, form, htmlFor), then
  /// the generic HTML element attributes (id, class name, title, lang, dir), then the DOM Element
  /// and Node operations that the label interface inherits. The class is sealed, so the forwarded
  /// set cannot be extended by subclassing.
  /// </summary>
  public sealed class HTMLLabelElementJNIImpl : global::java.lang.Object, org.w3c.dom.html.HTMLLabelElement {
    /// <summary>
    /// Adopts an existing Java reference instead of creating a Java object; the reference goes to
    /// the base constructor, and the class declares no instance fields of its own. The caller must
    /// pass an object that implements HTMLLabelElement, because every handle below was resolved
    /// against that interface and nothing here checks the object's type.
    /// </summary>
    public HTMLLabelElementJNIImpl(JObject other) : 
        base(other) {
    }
    /// <summary>
    /// Java class handle for the HTMLLabelElement interface. It is assigned once in the static
    /// constructor and also exposed through the JClass property, so other code can reach it without
    /// repeating the lookup by name.
    /// </summary>
    private static readonly JClass clazz;
    /// <summary>
    /// Each JMethod field holds one handle resolved by name and JNI signature, and each is assigned
    /// only in the static constructor. The numeric suffix follows the order of those lookups, from
    /// 0 to 71, and keeps the names unique.
    /// </summary>
    private static readonly JMethod getAccessKey_mid0;
    private static readonly JMethod setAccessKey_mid1;
    private static readonly JMethod getForm_mid2;
    private static readonly JMethod getHtmlFor_mid3;
    private static readonly JMethod setHtmlFor_mid4;
    /// <summary>
    /// The handles from here through getLang serve the generic HTML element attributes, though they
    /// are still looked up on the label interface.
    /// </summary>
    private static readonly JMethod getId_mid5;
    private static readonly JMethod getClassName_mid6;
    private static readonly JMethod setId_mid7;
    private static readonly JMethod getTitle_mid8;
    private static readonly JMethod setTitle_mid9;
    private static readonly JMethod setClassName_mid10;
    private static readonly JMethod setLang_mid11;
    private static readonly JMethod setDir_mid12;
    private static readonly JMethod getDir_mid13;
    private static readonly JMethod getLang_mid14;
    /// <summary>
    /// The handles from getAttribute through setIdAttributeNode serve the DOM Element operations
    /// that take attribute names, namespace URIs or Attr nodes.
    /// </summary>
    private static readonly JMethod getAttribute_mid15;
    private static readonly JMethod setAttribute_mid16;
    private static readonly JMethod removeAttribute_mid17;
    private static readonly JMethod getAttributeNS_mid18;
    private static readonly JMethod getAttributeNode_mid19;
    private static readonly JMethod getAttributeNodeNS_mid20;
    private static readonly JMethod getElementsByTagName_mid21;
    private static readonly JMethod getElementsByTagNameNS_mid22;
    private static readonly JMethod getSchemaTypeInfo_mid23;
    private static readonly JMethod getTagName_mid24;
    private static readonly JMethod hasAttribute_mid25;
    private static readonly JMethod hasAttributeNS_mid26;
    private static readonly JMethod removeAttributeNS_mid27;
    private static readonly JMethod removeAttributeNode_mid28;
    private static readonly JMethod setAttributeNS_mid29;
    private static readonly JMethod setAttributeNode_mid30;
    private static readonly JMethod setAttributeNodeNS_mid31;
    private static readonly JMethod setIdAttribute_mid32;
    private static readonly JMethod setIdAttributeNS_mid33;
    private static readonly JMethod setIdAttributeNode_mid34;
    /// <summary>
    /// The handles from normalize onward serve the DOM Node operations: tree navigation, child
    /// editing, namespace lookup and user data.
    /// </summary>
    private static readonly JMethod normalize_mid35;
    private static readonly JMethod isSupported_mid36;
    private static readonly JMethod getAttributes_mid37;
    private static readonly JMethod removeChild_mid38;
    private static readonly JMethod getLocalName_mid39;
    private static readonly JMethod appendChild_mid40;
    private static readonly JMethod setNodeValue_mid41;
    private static readonly JMethod cloneNode_mid42;
    private static readonly JMethod compareDocumentPosition_mid43;
    private static readonly JMethod getBaseURI_mid44;
    private static readonly JMethod getChildNodes_mid45;
    private static readonly JMethod getFeature_mid46;
    private static readonly JMethod getFirstChild_mid47;
    private static readonly JMethod getLastChild_mid48;
    private static readonly JMethod getNamespaceURI_mid49;
    private static readonly JMethod getNextSibling_mid50;
    private static readonly JMethod getNodeName_mid51;
    private static readonly JMethod getNodeType_mid52;
    private static readonly JMethod getNodeValue_mid53;
    private static readonly JMethod getOwnerDocument_mid54;
    private static readonly JMethod getParentNode_mid55;
    private static readonly JMethod getPrefix_mid56;
    private static readonly JMethod getPreviousSibling_mid57;
    private static readonly JMethod getTextContent_mid58;
    private static readonly JMethod getUserData_mid59;
    private static readonly JMethod hasAttributes_mid60;
    private static readonly JMethod hasChildNodes_mid61;
    private static readonly JMethod insertBefore_mid62;
    private static readonly JMethod isDefaultNamespace_mid63;
    private static readonly JMethod isEqualNode_mid64;
    private static readonly JMethod isSameNode_mid65;
    private static readonly JMethod lookupNamespaceURI_mid66;
    private static readonly JMethod lookupPrefix_mid67;
    private static readonly JMethod replaceChild_mid68;
    private static readonly JMethod setPrefix_mid69;
    private static readonly JMethod setTextContent_mid70;
    private static readonly JMethod setUserData_mid71;
    
    /// <summary>
    /// Runs once, before the first instance is built or any static member is read, so every handle
    /// is ready before a forwarding method can use it. The class must be resolved first because
    /// every later lookup is made on it. Each name and descriptor must match the Java declaration
    /// exactly, since that pair is how the lookup finds the method.
    /// </summary>
    static HTMLLabelElementJNIImpl() {
      clazz = JClass.ForName("org/w3c/dom/html/HTMLLabelElement");
      // In JNI descriptor notation, "()Ljava/lang/String;" means no parameters and a
      // java.lang.String result. The setter lookups that follow use "(Ljava/lang/String;)V", which
      // means one String in and void out.
      getAccessKey_mid0 = clazz.GetMethod("getAccessKey", "()Ljava/lang/String;");
      setAccessKey_mid1 = clazz.GetMethod("setAccessKey", "(Ljava/lang/String;)V");
      // This descriptor names HTMLFormElement as the return type, which is why getForm wraps its
      // result in an HTMLFormElementJNIImpl rather than a generic node.
      getForm_mid2 = clazz.GetMethod("getForm", "()Lorg/w3c/dom/html/HTMLFormElement;");
      getHtmlFor_mid3 = clazz.GetMethod("getHtmlFor", "()Ljava/lang/String;");
      setHtmlFor_mid4 = clazz.GetMethod("setHtmlFor", "(Ljava/lang/String;)V");
      getId_mid5 = clazz.GetMethod("getId", "()Ljava/lang/String;");
      getClassName_mid6 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
      setId_mid7 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
      getTitle_mid8 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
      setTitle_mid9 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
      setClassName_mid10 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
      setLang_mid11 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
      setDir_mid12 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
      getDir_mid13 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
      getLang_mid14 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
      // One String parameter and a String result, matching getAttribute(name). The C# method
      // passes its single argument to CallObject in that position.
      getAttribute_mid15 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
      setAttribute_mid16 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
      removeAttribute_mid17 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
      // Two String parameters, the namespace URI and then the local name, and a String result. The
      // C# method must pass arg0 and arg1 in that same order.
      getAttributeNS_mid18 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
      getAttributeNode_mid19 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
      getAttributeNodeNS_mid20 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
      getElementsByTagName_mid21 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
      getElementsByTagNameNS_mid22 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
      getSchemaTypeInfo_mid23 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
      getTagName_mid24 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
      hasAttribute_mid25 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
      hasAttributeNS_mid26 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
      removeAttributeNS_mid27 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
      // Takes an Attr and returns an Attr, so the C# method passes its Attr argument through and
      // wraps the returned reference as an AttrJNIImpl.
      removeAttributeNode_mid28 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      setAttributeNS_mid29 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
      setAttributeNode_mid30 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      setAttributeNodeNS_mid31 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      // Z is the JNI code for boolean, so this resolves setIdAttribute(String, boolean) with a
      // void result. It matches the C# bool that is passed to CallVoid as the second argument.
      setIdAttribute_mid32 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
      setIdAttributeNS_mid33 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
      setIdAttributeNode_mid34 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
      normalize_mid35 = clazz.GetMethod("normalize", "()V");
      isSupported_mid36 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
      getAttributes_mid37 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
      removeChild_mid38 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      getLocalName_mid39 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
      appendChild_mid40 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      setNodeValue_mid41 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
      // "(Z)" means a single boolean parameter, which the C# cloneNode passes through as arg0, and
      // the result is declared as a plain Node.
      cloneNode_mid42 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
      // S is the JNI code for short. Methods with this return code are invoked through CallShort
      // and return a C# short directly instead of a wrapped object.
      compareDocumentPosition_mid43 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
      getBaseURI_mid44 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
      getChildNodes_mid45 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
      getFeature_mid46 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
      getFirstChild_mid47 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
      getLastChild_mid48 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
      getNamespaceURI_mid49 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
      getNextSibling_mid50 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
      getNodeName_mid51 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
      getNodeType_mid52 = clazz.GetMethod("getNodeType", "()S");
      getNodeValue_mid53 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
      getOwnerDocument_mid54 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
      getParentNode_mid55 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
      getPrefix_mid56 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
      getPreviousSibling_mid57 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
      getTextContent_mid58 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
      getUserData_mid59 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
      hasAttributes_mid60 = clazz.GetMethod("hasAttributes", "()Z");
      hasChildNodes_mid61 = clazz.GetMethod("hasChildNodes", "()Z");
      insertBefore_mid62 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      isDefaultNamespace_mid63 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
      isEqualNode_mid64 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
      isSameNode_mid65 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
      lookupNamespaceURI_mid66 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
      lookupPrefix_mid67 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
      replaceChild_mid68 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      setPrefix_mid69 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
      setTextContent_mid70 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
      // Three parameters (a String key, an Object value and a UserDataHandler) and an Object
      // result. It is the longest signature in this class and matches the three-argument C#
      // setUserData.
      setUserData_mid71 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
    }
    
    /// <summary>
    /// Returns the class handle resolved in the static constructor. Reading it also triggers that
    /// constructor if it has not yet run.
    /// </summary>
    public static JClass JClass { get {
      return clazz;
    } }
    /// <summary>
    /// Every String getter follows this pattern. CallObject returns the raw Java reference, which
    /// is then wrapped in a new java.lang.String wrapper, so two calls always yield two distinct C#
    /// objects even when the Java side returns the same string.
    /// </summary>
    public global::java.lang.String getAccessKey() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getAccessKey_mid0.CallObject(this));
      return __return;
    }
    /// <summary>
    /// Every setter follows this pattern. The C# argument goes to CallVoid unchanged, with this
    /// wrapper as the receiver, and nothing comes back.
    /// </summary>
    public void setAccessKey(global::java.lang.String arg0) {
      setAccessKey_mid1.CallVoid(this, arg0);
    }
    public global::org.w3c.dom.html.HTMLFormElement getForm() {
      global::org.w3c.dom.html.HTMLFormElement __return;
      // The Java result is wrapped as an HTMLFormElementJNIImpl, so callers get form-specific
      // members. The result is not inspected before wrapping; how an absent form is represented
      // depends on that wrapper's constructor.
      __return = new global::org.w3c.dom.html.HTMLFormElementJNIImpl(getForm_mid2.CallObject(this));
      return __return;
    }
    public global::java.lang.String getHtmlFor() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getHtmlFor_mid3.CallObject(this));
      return __return;
    }
    public void setHtmlFor(global::java.lang.String arg0) {
      setHtmlFor_mid4.CallVoid(this, arg0);
    }
    public global::java.lang.String getId() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getId_mid5.CallObject(this));
      return __return;
    }
    public global::java.lang.String getClassName() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getClassName_mid6.CallObject(this));
      return __return;
    }
    public void setId(global::java.lang.String arg0) {
      setId_mid7.CallVoid(this, arg0);
    }
    public global::java.lang.String getTitle() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getTitle_mid8.CallObject(this));
      return __return;
    }
    public void setTitle(global::java.lang.String arg0) {
      setTitle_mid9.CallVoid(this, arg0);
    }
    public void setClassName(global::java.lang.String arg0) {
      setClassName_mid10.CallVoid(this, arg0);
    }
    public void setLang(global::java.lang.String arg0) {
      setLang_mid11.CallVoid(this, arg0);
    }
    public void setDir(global::java.lang.String arg0) {
      setDir_mid12.CallVoid(this, arg0);
    }
    public global::java.lang.String getDir() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getDir_mid13.CallObject(this));
      return __return;
    }
    public global::java.lang.String getLang() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getLang_mid14.CallObject(this));
      return __return;
    }
    /// <summary>
    /// The attribute name is passed straight to the Java method. Under DOM rules, an attribute that
    /// is not present gives an empty string rather than an error.
    /// </summary>
    public global::java.lang.String getAttribute(global::java.lang.String arg0) {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getAttribute_mid15.CallObject(this, arg0));
      return __return;
    }
    public void setAttribute(global::java.lang.String arg0, global::java.lang.String arg1) {
      setAttribute_mid16.CallVoid(this, arg0, arg1);
    }
    public void removeAttribute(global::java.lang.String arg0) {
      removeAttribute_mid17.CallVoid(this, arg0);
    }
    public global::java.lang.String getAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1) {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getAttributeNS_mid18.CallObject(this, arg0, arg1));
      return __return;
    }
    public global::org.w3c.dom.Attr getAttributeNode(global::java.lang.String arg0) {
      global::org.w3c.dom.Attr __return;
      // Attribute nodes are wrapped as AttrJNIImpl, giving callers the Attr members rather than
      // only generic Node ones.
      __return = new global::org.w3c.dom.AttrJNIImpl(getAttributeNode_mid19.CallObject(this, arg0));
      return __return;
    }
    public global::org.w3c.dom.Attr getAttributeNodeNS(global::java.lang.String arg0, global::java.lang.String arg1) {
      global::org.w3c.dom.Attr __return;
      __return = new global::org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid20.CallObject(this, arg0, arg1));
      return __return;
    }
    public global::org.w3c.dom.NodeList getElementsByTagName(global::java.lang.String arg0) {
      global::org.w3c.dom.NodeList __return;
      // The returned list is wrapped as a NodeListJNIImpl. Under DOM rules this list is live, so
      // later changes to the subtree show up in it without calling this method again.
      __return = new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid21.CallObject(this, arg0));
      return __return;
    }
    public global::org.w3c.dom.NodeList getElementsByTagNameNS(global::java.lang.String arg0, global::java.lang.String arg1) {
      global::org.w3c.dom.NodeList __return;
      __return = new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid22.CallObject(this, arg0, arg1));
      return __return;
    }
    public global::org.w3c.dom.TypeInfo getSchemaTypeInfo() {
      global::org.w3c.dom.TypeInfo __return;
      // The schema type information object is wrapped as a TypeInfoJNIImpl in the same way as the
      // other object results.
      __return = new global::org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid23.CallObject(this));
      return __return;
    }
    public global::java.lang.String getTagName() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getTagName_mid24.CallObject(this));
      return __return;
    }
    /// <summary>
    /// Boolean results come straight from CallBoolean with no wrapper object, unlike the
    /// object-returning methods above.
    /// </summary>
    public bool hasAttribute(global::java.lang.String arg0) {
      bool __return;
      __return = hasAttribute_mid25.CallBoolean(this, arg0);
      return __return;
    }
    public bool hasAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1) {
      bool __return;
      __return = hasAttributeNS_mid26.CallBoolean(this, arg0, arg1);
      return __return;
    }
    public void removeAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1) {
      removeAttributeNS_mid27.CallVoid(this, arg0, arg1);
    }
    /// <summary>
    /// The Attr argument is passed through as given. Under DOM rules it must already belong to this
    /// element, and the removed node is returned wrapped as an AttrJNIImpl.
    /// </summary>
    public global::org.w3c.dom.Attr removeAttributeNode(global::org.w3c.dom.Attr arg0) {
      global::org.w3c.dom.Attr __return;
      __return = new global::org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid28.CallObject(this, arg0));
      return __return;
    }
    public void setAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2) {
      setAttributeNS_mid29.CallVoid(this, arg0, arg1, arg2);
    }
    /// <summary>
    /// Under DOM rules, the result is the attribute node that was replaced, if any. It is wrapped
    /// as an AttrJNIImpl like the other Attr results.
    /// </summary>
    public global::org.w3c.dom.Attr setAttributeNode(global::org.w3c.dom.Attr arg0) {
      global::org.w3c.dom.Attr __return;
      __return = new global::org.w3c.dom.AttrJNIImpl(setAttributeNode_mid30.CallObject(this, arg0));
      return __return;
    }
    public global::org.w3c.dom.Attr setAttributeNodeNS(global::org.w3c.dom.Attr arg0) {
      global::org.w3c.dom.Attr __return;
      __return = new global::org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid31.CallObject(this, arg0));
      return __return;
    }
    /// <summary>
    /// The C# bool is forwarded as the JNI boolean declared by the "Z" in this method's descriptor.
    /// Under DOM, true marks the named attribute as a user-determined ID and false clears that
    /// mark.
    /// </summary>
    public void setIdAttribute(global::java.lang.String arg0, bool arg1) {
      setIdAttribute_mid32.CallVoid(this, arg0, arg1);
    }
    public void setIdAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, bool arg2) {
      setIdAttributeNS_mid33.CallVoid(this, arg0, arg1, arg2);
    }
    public void setIdAttributeNode(global::org.w3c.dom.Attr arg0, bool arg1) {
      setIdAttributeNode_mid34.CallVoid(this, arg0, arg1);
    }
    /// <summary>
    /// Forwarded with only the receiver. Under DOM, the Java side merges adjacent text nodes in
    /// this element's subtree.
    /// </summary>
    public void normalize() {
      normalize_mid35.CallVoid(this);
    }
    public bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1) {
      bool __return;
      __return = isSupported_mid36.CallBoolean(this, arg0, arg1);
      return __return;
    }
    /// <summary>
    /// The attribute map is wrapped as a NamedNodeMapJNIImpl. This is separate from the
    /// per-attribute Attr wrappers returned by getAttributeNode.
    /// </summary>
    public global::org.w3c.dom.NamedNodeMap getAttributes() {
      global::org.w3c.dom.NamedNodeMap __return;
      __return = new global::org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid37.CallObject(this));
      return __return;
    }
    public global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0) {
      global::org.w3c.dom.Node __return;
      // Whatever concrete node the Java side returns, the result is wrapped as the generic
      // NodeJNIImpl. The same holds for every Node-returning method below.
      __return = new global::org.w3c.dom.NodeJNIImpl(removeChild_mid38.CallObject(this, arg0));
      return __return;
    }
    public global::java.lang.String getLocalName() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getLocalName_mid39.CallObject(this));
      return __return;
    }
    /// <summary>
    /// Under DOM, the appended node is returned, and a node that already has a parent is first
    /// removed from it. The caller's wrapper and the returned wrapper are separate C# objects.
    /// </summary>
    public global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0) {
      global::org.w3c.dom.Node __return;
      __return = new global::org.w3c.dom.NodeJNIImpl(appendChild_mid40.CallObject(this, arg0));
      return __return;
    }
    public void setNodeValue(global::java.lang.String arg0) {
      setNodeValue_mid41.CallVoid(this, arg0);
    }
    public global::org.w3c.dom.Node cloneNode(bool arg0) {
      global::org.w3c.dom.Node __return;
      // The bool selects the copy depth under DOM: true copies the whole subtree, and false copies
      // only this element and its attributes. The copy is wrapped as a generic NodeJNIImpl.
      __return = new global::org.w3c.dom.NodeJNIImpl(cloneNode_mid42.CallObject(this, arg0));
      return __return;
    }
    /// <summary>
    /// Returns the DOM position bitmask as a short. For example, a node that lies inside this label
    /// gives CONTAINED_BY 16 plus FOLLOWING 4, which is 20.
    /// </summary>
    public short compareDocumentPosition(global::org.w3c.dom.Node arg0) {
      short __return;
      __return = compareDocumentPosition_mid43.CallShort(this, arg0);
      return __return;
    }
    public global::java.lang.String getBaseURI() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getBaseURI_mid44.CallObject(this));
      return __return;
    }
    public global::org.w3c.dom.NodeList getChildNodes() {
      global::org.w3c.dom.NodeList __return;
      __return = new global::org.w3c.dom.NodeListJNIImpl(getChildNodes_mid45.CallObject(this));
      return __return;
    }
    public global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1) {
      global::java.lang.Object __return;
      // Feature objects have no specific interface here, so the result is wrapped as a plain
      // java.lang.Object.
      __return = new global::java.lang.Object(getFeature_mid46.CallObject(this, arg0, arg1));
      return __return;
    }
    public global::org.w3c.dom.Node getFirstChild() {
      global::org.w3c.dom.Node __return;
      __return = new global::org.w3c.dom.NodeJNIImpl(getFirstChild_mid47.CallObject(this));
      return __return;
    }
    public global::org.w3c.dom.Node getLastChild() {
      global::org.w3c.dom.Node __return;
      __return = new global::org.w3c.dom.NodeJNIImpl(getLastChild_mid48.CallObject(this));
      return __return;
    }
    public global::java.lang.String getNamespaceURI() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getNamespaceURI_mid49.CallObject(this));
      return __return;
    }
    public global::org.w3c.dom.Node getNextSibling() {
      global::org.w3c.dom.Node __return;
      __return = new global::org.w3c.dom.NodeJNIImpl(getNextSibling_mid50.CallObject(this));
      return __return;
    }
    public global::java.lang.String getNodeName() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getNodeName_mid51.CallObject(this));
      return __return;
    }
    /// <summary>
    /// The node type code comes back as a raw short. Under DOM, an element such as this label
    /// reports 1, ELEMENT_NODE.
    /// </summary>
    public short getNodeType() {
      short __return;
      __return = getNodeType_mid52.CallShort(this);
      return __return;
    }
    public global::java.lang.String getNodeValue() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getNodeValue_mid53.CallObject(this));
      return __return;
    }
    public global::org.w3c.dom.Document getOwnerDocument() {
      global::org.w3c.dom.Document __return;
      // The owning document is wrapped as a DocumentJNIImpl, which gives callers document-level
      // members rather than generic Node ones.
      __return = new global::org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid54.CallObject(this));
      return __return;
    }
    public global::org.w3c.dom.Node getParentNode() {
      global::org.w3c.dom.Node __return;
      __return = new global::org.w3c.dom.NodeJNIImpl(getParentNode_mid55.CallObject(this));
      return __return;
    }
    public global::java.lang.String getPrefix() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getPrefix_mid56.CallObject(this));
      return __return;
    }
    public global::org.w3c.dom.Node getPreviousSibling() {
      global::org.w3c.dom.Node __return;
      __return = new global::org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid57.CallObject(this));
      return __return;
    }
    public global::java.lang.String getTextContent() {
      global::java.lang.String __return;
      __return = new global::java.lang.String(getTextContent_mid58.CallObject(this));
      return __return;
    }
    public global::java.lang.Object getUserData(global::java.lang.String arg0) {
      global::java.lang.Object __return;
      // The stored user data is wrapped as a plain java.lang.Object, because the key carries no
      // type information.
      __return = new global::java.lang.Object(getUserData_mid59.CallObject(this, arg0));
      return __return;
    }
    public bool hasAttributes() {
      bool __return;
      __return = hasAttributes_mid60.CallBoolean(this);
      return __return;
    }
    public bool hasChildNodes() {
      bool __return;
      __return = hasChildNodes_mid61.CallBoolean(this);
      return __return;
    }
    /// <summary>
    /// Under DOM, arg0 is the node to insert and arg1 is the reference child it goes before; they
    /// are forwarded in that order. Passing null as the reference child appends at the end.
    /// </summary>
    public global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1) {
      global::org.w3c.dom.Node __return;
      __return = new global::org.w3c.dom.NodeJNIImpl(insertBefore_mid62.CallObject(this, arg0, arg1));
      return __return;
    }
    public bool isDefaultNamespace(global::java.lang.String arg0) {
      bool __return;
      __return = isDefaultNamespace_mid63.CallBoolean(this, arg0);
      return __return;
    }
    public bool isEqualNode(global::org.w3c.dom.Node arg0) {
      bool __return;
      __return = isEqualNode_mid64.CallBoolean(this, arg0);
      return __return;
    }
    /// <summary>
    /// Every Node-returning method builds a new wrapper, so comparing two wrappers by C# reference
    /// says nothing about Java identity. This call asks the Java side instead.
    /// </summary>
    public bool isSameNode(global::org.w3c.dom.Node arg0) {
      bool __return;
      __return = isSameNode_mid65.CallBoolean(this, arg0);
      return __return;
    }
    /// <summary>
    /// Both namespace lookups take one String and return a String wrapped as java.lang.String,
    /// using the descriptors resolved for them in the static constructor.
    /// </summary>
    public global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0) {
      global::java.lang.String __return;
      __return = new global::java.lang.String(lookupNamespaceURI_mid66.CallObject(this, arg0));
      return __return;
    }
    public global::java.lang.String lookupPrefix(global::java.lang.String arg0) {
      global::java.lang.String __return;
      __return = new global::java.lang.String(lookupPrefix_mid67.CallObject(this, arg0));
      return __return;
    }
    /// <summary>
    /// Under DOM, arg0 is the new child and arg1 is the child being replaced. The replaced node
    /// comes back wrapped as a generic NodeJNIImpl.
    /// </summary>
    public global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1) {
      global::org.w3c.dom.Node __return;
      __return = new global::org.w3c.dom.NodeJNIImpl(replaceChild_mid68.CallObject(this, arg0, arg1));
      return __return;
    }
    public void setPrefix(global::java.lang.String arg0) {
      setPrefix_mid69.CallVoid(this, arg0);
    }
    /// <summary>
    /// Under DOM, setting text content on an element replaces all of its children with a single
    /// text node holding the given string.
    /// </summary>
    public void setTextContent(global::java.lang.String arg0) {
      setTextContent_mid70.CallVoid(this, arg0);
    }
    /// <summary>
    /// All three arguments are forwarded in descriptor order: key, data, then handler. Under DOM,
    /// the result is the data previously stored under that key, wrapped as a plain
    /// java.lang.Object.
    /// </summary>
    public global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2) {
      global::java.lang.Object __return;
      __return = new global::java.lang.Object(setUserData_mid71.CallObject(this, arg0, arg1, arg2));
      return __return;
    }
  }
}
