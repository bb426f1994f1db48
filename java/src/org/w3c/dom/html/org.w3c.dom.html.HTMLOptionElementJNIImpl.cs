/*
 * Exposes a Java org.w3c.dom.html.HTMLOptionElement object to C# by forwarding every interface
 * member to the matching Java method through JNI. The static constructor resolves the Java
 * interface and looks up one method handle per member, storing them in static read-only fields
 * that all instances share; each instance carries only the Java object reference it was
 * constructed with. Every public method passes this instance plus its arguments to the stored
 * handle. When the Java method returns an object, the raw result is wrapped in a fresh C# wrapper
 * chosen by the declared return type. Nothing is cached per instance, so each getter asks the Java
 * object anew.
 */
using Caffeine.Jni;
using System;
using org.w3c.dom;
using java.lang;

namespace org.w3c.dom.html {
/// <summary>
/// Derives from the Java object wrapper so that each instance can be passed as this to the method
/// handles below.
/// </summary>
public sealed class HTMLOptionElementJNIImpl : java.lang.Object, org.w3c.dom.html.HTMLOptionElement {
  /// <summary>
  /// Java interface handle resolved once in the static constructor; every method handle below is
  /// looked up on it, and the public JClass property hands it out to callers.
  /// </summary>
  private static readonly JClass clazz;

  /// <summary>
  /// Method handles for the option element's own members: value, index, label, text, selection,
  /// disabled state and owning form. Each is set once in the static constructor and shared by all
  /// instances, so a handle is bound to the interface rather than to a particular Java object; the
  /// object is supplied at call time.
  /// </summary>
  private static readonly JMethod getValue_mid0;
  private static readonly JMethod setValue_mid1;
  private static readonly JMethod getIndex_mid2;
  private static readonly JMethod setLabel_mid3;
  private static readonly JMethod getText_mid4;
  private static readonly JMethod getLabel_mid5;
  private static readonly JMethod setSelected_mid6;
  private static readonly JMethod getDisabled_mid7;
  private static readonly JMethod setDisabled_mid8;
  private static readonly JMethod getForm_mid9;
  private static readonly JMethod getDefaultSelected_mid10;
  private static readonly JMethod getSelected_mid11;
  private static readonly JMethod setDefaultSelected_mid12;
  /// <summary>
  /// Handles for the id, class name, title, lang and dir accessors, looked up on the same interface
  /// handle as the option-specific ones.
  /// </summary>
  private static readonly JMethod getId_mid13;
  private static readonly JMethod getClassName_mid14;
  private static readonly JMethod setId_mid15;
  private static readonly JMethod getTitle_mid16;
  private static readonly JMethod setTitle_mid17;
  private static readonly JMethod setClassName_mid18;
  private static readonly JMethod setLang_mid19;
  private static readonly JMethod setDir_mid20;
  private static readonly JMethod getDir_mid21;
  private static readonly JMethod getLang_mid22;
  /// <summary>
  /// Handles for the element operations on attributes, attribute nodes and descendant lookup by tag
  /// name; the namespace-aware variants take an extra string argument, as the descriptors in the
  /// static constructor show.
  /// </summary>
  private static readonly JMethod getAttribute_mid23;
  private static readonly JMethod setAttribute_mid24;
  private static readonly JMethod removeAttribute_mid25;
  private static readonly JMethod getAttributeNS_mid26;
  private static readonly JMethod getAttributeNode_mid27;
  private static readonly JMethod getAttributeNodeNS_mid28;
  private static readonly JMethod getElementsByTagName_mid29;
  private static readonly JMethod getElementsByTagNameNS_mid30;
  private static readonly JMethod getSchemaTypeInfo_mid31;
  private static readonly JMethod getTagName_mid32;
  private static readonly JMethod hasAttribute_mid33;
  private static readonly JMethod hasAttributeNS_mid34;
  private static readonly JMethod removeAttributeNS_mid35;
  private static readonly JMethod removeAttributeNode_mid36;
  private static readonly JMethod setAttributeNS_mid37;
  private static readonly JMethod setAttributeNode_mid38;
  private static readonly JMethod setAttributeNodeNS_mid39;
  private static readonly JMethod setIdAttribute_mid40;
  private static readonly JMethod setIdAttributeNS_mid41;
  private static readonly JMethod setIdAttributeNode_mid42;
  /// <summary>
  /// Handles for the tree and node operations (children, siblings, namespaces, text content, user
  /// data), the last group looked up in the static constructor.
  /// </summary>
  private static readonly JMethod normalize_mid43;
  private static readonly JMethod isSupported_mid44;
  private static readonly JMethod getAttributes_mid45;
  private static readonly JMethod removeChild_mid46;
  private static readonly JMethod getLocalName_mid47;
  private static readonly JMethod appendChild_mid48;
  private static readonly JMethod setNodeValue_mid49;
  private static readonly JMethod cloneNode_mid50;
  private static readonly JMethod compareDocumentPosition_mid51;
  private static readonly JMethod getBaseURI_mid52;
  private static readonly JMethod getChildNodes_mid53;
  private static readonly JMethod getFeature_mid54;
  private static readonly JMethod getFirstChild_mid55;
  private static readonly JMethod getLastChild_mid56;
  private static readonly JMethod getNamespaceURI_mid57;
  private static readonly JMethod getNextSibling_mid58;
  private static readonly JMethod getNodeName_mid59;
  private static readonly JMethod getNodeType_mid60;
  private static readonly JMethod getNodeValue_mid61;
  private static readonly JMethod getOwnerDocument_mid62;
  private static readonly JMethod getParentNode_mid63;
  private static readonly JMethod getPrefix_mid64;
  private static readonly JMethod getPreviousSibling_mid65;
  private static readonly JMethod getTextContent_mid66;
  private static readonly JMethod getUserData_mid67;
  private static readonly JMethod hasAttributes_mid68;
  private static readonly JMethod hasChildNodes_mid69;
  private static readonly JMethod insertBefore_mid70;
  private static readonly JMethod isDefaultNamespace_mid71;
  private static readonly JMethod isEqualNode_mid72;
  private static readonly JMethod isSameNode_mid73;
  private static readonly JMethod lookupNamespaceURI_mid74;
  private static readonly JMethod lookupPrefix_mid75;
  private static readonly JMethod replaceChild_mid76;
  private static readonly JMethod setPrefix_mid77;
  private static readonly JMethod setTextContent_mid78;
  private static readonly JMethod setUserData_mid79;

  /// <summary>
  /// Runs once, before the type is first used, so every handle is resolved before any instance
  /// method can call through it. To add a member, add a field, a lookup here with the exact Java
  /// name and descriptor, and a forwarding method that uses them.
  /// </summary>
  static HTMLOptionElementJNIImpl() {
    // The class name uses slashes instead of dots, the internal form that JNI expects.
    clazz = JClass.ForName("org/w3c/dom/html/HTMLOptionElement");
    // Each second argument is a JNI type descriptor: the parameters in parentheses, then the
    // return type. Here () means no parameters, and Ljava/lang/String; means a Java String result,
    // read back below with CallObject.
    getValue_mid0 = clazz.GetMethod("getValue", "()Ljava/lang/String;");
    setValue_mid1 = clazz.GetMethod("setValue", "(Ljava/lang/String;)V");
    getIndex_mid2 = clazz.GetMethod("getIndex", "()I");
    setLabel_mid3 = clazz.GetMethod("setLabel", "(Ljava/lang/String;)V");
    getText_mid4 = clazz.GetMethod("getText", "()Ljava/lang/String;");
    getLabel_mid5 = clazz.GetMethod("getLabel", "()Ljava/lang/String;");
    // (Z)V takes one Java boolean and returns nothing; the C# bool passed by setSelected fills
    // that Z slot.
    setSelected_mid6 = clazz.GetMethod("setSelected", "(Z)V");
    getDisabled_mid7 = clazz.GetMethod("getDisabled", "()Z");
    setDisabled_mid8 = clazz.GetMethod("setDisabled", "(Z)V");
    // The return descriptor names the form interface, and getForm matches it by wrapping the
    // result in the HTML form element wrapper rather than in a generic node wrapper.
    getForm_mid9 = clazz.GetMethod("getForm", "()Lorg/w3c/dom/html/HTMLFormElement;");
    getDefaultSelected_mid10 = clazz.GetMethod("getDefaultSelected", "()Z");
    getSelected_mid11 = clazz.GetMethod("getSelected", "()Z");
    setDefaultSelected_mid12 = clazz.GetMethod("setDefaultSelected", "(Z)V");
    getId_mid13 = clazz.GetMethod("getId", "()Ljava/lang/String;");
    getClassName_mid14 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
    setId_mid15 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
    getTitle_mid16 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
    setTitle_mid17 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
    setClassName_mid18 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
    setLang_mid19 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
    setDir_mid20 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
    getDir_mid21 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
    getLang_mid22 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
    // One String in and one String out; the parameter list must match the number and order of the
    // arguments that the forwarding method passes after this.
    getAttribute_mid23 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
    setAttribute_mid24 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
    removeAttribute_mid25 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
    getAttributeNS_mid26 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
    getAttributeNode_mid27 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
    getAttributeNodeNS_mid28 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
    getElementsByTagName_mid29 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
    getElementsByTagNameNS_mid30 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
    getSchemaTypeInfo_mid31 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
    getTagName_mid32 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
    hasAttribute_mid33 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
    hasAttributeNS_mid34 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
    removeAttributeNS_mid35 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
    removeAttributeNode_mid36 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
    // Three String parameters in a row; setAttributeNS forwards its three arguments in the same
    // order, so each one lands in the matching slot.
    setAttributeNS_mid37 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
    setAttributeNode_mid38 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
    setAttributeNodeNS_mid39 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
    // Mixed parameters: a String followed by a boolean, matching the two arguments of
    // setIdAttribute in order.
    setIdAttribute_mid40 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
    setIdAttributeNS_mid41 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
    setIdAttributeNode_mid42 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
    normalize_mid43 = clazz.GetMethod("normalize", "()V");
    isSupported_mid44 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
    getAttributes_mid45 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
    removeChild_mid46 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    getLocalName_mid47 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
    appendChild_mid48 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    setNodeValue_mid49 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
    cloneNode_mid50 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
    // S is a Java short, surfaced as a C# short through CallShort; getNodeType uses the same
    // return letter.
    compareDocumentPosition_mid51 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
    getBaseURI_mid52 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
    getChildNodes_mid53 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
    // Returns plain java/lang/Object, so getFeature can only wrap the result as a generic Java
    // object.
    getFeature_mid54 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
    getFirstChild_mid55 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
    getLastChild_mid56 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
    getNamespaceURI_mid57 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
    getNextSibling_mid58 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
    getNodeName_mid59 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
    getNodeType_mid60 = clazz.GetMethod("getNodeType", "()S");
    getNodeValue_mid61 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
    getOwnerDocument_mid62 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
    getParentNode_mid63 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
    getPrefix_mid64 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
    getPreviousSibling_mid65 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
    getTextContent_mid66 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
    getUserData_mid67 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
    hasAttributes_mid68 = clazz.GetMethod("hasAttributes", "()Z");
    hasChildNodes_mid69 = clazz.GetMethod("hasChildNodes", "()Z");
    insertBefore_mid70 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    isDefaultNamespace_mid71 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
    isEqualNode_mid72 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
    isSameNode_mid73 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
    lookupNamespaceURI_mid74 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
    lookupPrefix_mid75 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
    replaceChild_mid76 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    setPrefix_mid77 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
    setTextContent_mid78 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
    // The longest signature here: String, Object and UserDataHandler parameters with an Object
    // result, matching the three arguments of setUserData in order.
    setUserData_mid79 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
  }

  /// <summary>
  /// Accepts any Java object reference and hands it to the base constructor; the methods below
  /// assume that the object implements the Java interface resolved in clazz.
  /// </summary>
  public HTMLOptionElementJNIImpl(JObject other) : base(other) {
  }

  /// <summary>
  /// Exposes the shared interface handle, so callers reuse the single resolution made in the static
  /// constructor.
  /// </summary>
  public static JClass JClass {
    get {
      return clazz;
    }
  }

  /// <summary>
  /// Pattern for String getters: CallObject returns the raw Java reference, and a new C#
  /// java.lang.String wrapper is built around it. Two calls therefore yield two distinct wrapper
  /// instances.
  /// </summary>
  public java.lang.String getValue() {
    java.lang.String returnValue = new java.lang.String(getValue_mid0.CallObject(this));
    return returnValue;
  }

  /// <summary>
  /// Setters pass this and the argument straight to CallVoid; the C# wrapper is handed over as is,
  /// with no copying or converting of its text here.
  /// </summary>
  public void setValue(java.lang.String arg0) {
    setValue_mid1.CallVoid(this, arg0);
  }

  /// <summary>
  /// Primitive results need no wrapper: CallInt returns the Java int directly as a C# int.
  /// </summary>
  public int getIndex() {
    int returnValue = getIndex_mid2.CallInt(this);
    return returnValue;
  }

  public void setLabel(java.lang.String arg0) {
    setLabel_mid3.CallVoid(this, arg0);
  }

  public java.lang.String getText() {
    java.lang.String returnValue = new java.lang.String(getText_mid4.CallObject(this));
    return returnValue;
  }

  public java.lang.String getLabel() {
    java.lang.String returnValue = new java.lang.String(getLabel_mid5.CallObject(this));
    return returnValue;
  }

  public void setSelected(bool arg0) {
    setSelected_mid6.CallVoid(this, arg0);
  }

  public bool getDisabled() {
    bool returnValue = getDisabled_mid7.CallBoolean(this);
    return returnValue;
  }

  public void setDisabled(bool arg0) {
    setDisabled_mid8.CallVoid(this, arg0);
  }

  /// <summary>
  /// Object-typed getter: the raw reference from CallObject becomes a new HTMLFormElementJNIImpl,
  /// so the result is usable through the form interface without a cast.
  /// </summary>
  public org.w3c.dom.html.HTMLFormElement getForm() {
    org.w3c.dom.html.HTMLFormElement returnValue = new org.w3c.dom.html.HTMLFormElementJNIImpl(getForm_mid9.CallObject(this));
    return returnValue;
  }

  /// <summary>
  /// Reads a separate Java property from getSelected below; the two are written through distinct
  /// handles, setDefaultSelected and setSelected.
  /// </summary>
  public bool getDefaultSelected() {
    bool returnValue = getDefaultSelected_mid10.CallBoolean(this);
    return returnValue;
  }

  public bool getSelected() {
    bool returnValue = getSelected_mid11.CallBoolean(this);
    return returnValue;
  }

  public void setDefaultSelected(bool arg0) {
    setDefaultSelected_mid12.CallVoid(this, arg0);
  }

  public java.lang.String getId() {
    java.lang.String returnValue = new java.lang.String(getId_mid13.CallObject(this));
    return returnValue;
  }

  public java.lang.String getClassName() {
    java.lang.String returnValue = new java.lang.String(getClassName_mid14.CallObject(this));
    return returnValue;
  }

  public void setId(java.lang.String arg0) {
    setId_mid15.CallVoid(this, arg0);
  }

  public java.lang.String getTitle() {
    java.lang.String returnValue = new java.lang.String(getTitle_mid16.CallObject(this));
    return returnValue;
  }

  public void setTitle(java.lang.String arg0) {
    setTitle_mid17.CallVoid(this, arg0);
  }

  public void setClassName(java.lang.String arg0) {
    setClassName_mid18.CallVoid(this, arg0);
  }

  public void setLang(java.lang.String arg0) {
    setLang_mid19.CallVoid(this, arg0);
  }

  public void setDir(java.lang.String arg0) {
    setDir_mid20.CallVoid(this, arg0);
  }

  public java.lang.String getDir() {
    java.lang.String returnValue = new java.lang.String(getDir_mid21.CallObject(this));
    return returnValue;
  }

  public java.lang.String getLang() {
    java.lang.String returnValue = new java.lang.String(getLang_mid22.CallObject(this));
    return returnValue;
  }

  /// <summary>
  /// Getters that take arguments pass them after this in parameter order; the single name argument
  /// fills the one String slot of the descriptor.
  /// </summary>
  public java.lang.String getAttribute(java.lang.String arg0) {
    java.lang.String returnValue = new java.lang.String(getAttribute_mid23.CallObject(this, arg0));
    return returnValue;
  }

  public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
    setAttribute_mid24.CallVoid(this, arg0, arg1);
  }

  public void removeAttribute(java.lang.String arg0) {
    removeAttribute_mid25.CallVoid(this, arg0);
  }

  /// <summary>
  /// Both strings go through in the order given, arg0 first, matching the two String slots of the
  /// descriptor; swapping them here would query a different pair of strings.
  /// </summary>
  public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
    java.lang.String returnValue = new java.lang.String(getAttributeNS_mid26.CallObject(this, arg0, arg1));
    return returnValue;
  }

  /// <summary>
  /// The attribute node comes back wrapped in an AttrJNIImpl that is built anew on every call.
  /// </summary>
  public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0) {
    org.w3c.dom.Attr returnValue = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid27.CallObject(this, arg0));
    return returnValue;
  }

  public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
    org.w3c.dom.Attr returnValue = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid28.CallObject(this, arg0, arg1));
    return returnValue;
  }

  public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0) {
    org.w3c.dom.NodeList returnValue = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid29.CallObject(this, arg0));
    return returnValue;
  }

  public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
    org.w3c.dom.NodeList returnValue = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid30.CallObject(this, arg0, arg1));
    return returnValue;
  }

  public org.w3c.dom.TypeInfo getSchemaTypeInfo() {
    org.w3c.dom.TypeInfo returnValue = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid31.CallObject(this));
    return returnValue;
  }

  public java.lang.String getTagName() {
    java.lang.String returnValue = new java.lang.String(getTagName_mid32.CallObject(this));
    return returnValue;
  }

  public bool hasAttribute(java.lang.String arg0) {
    bool returnValue = hasAttribute_mid33.CallBoolean(this, arg0);
    return returnValue;
  }

  public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
    bool returnValue = hasAttributeNS_mid34.CallBoolean(this, arg0, arg1);
    return returnValue;
  }

  public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
    removeAttributeNS_mid35.CallVoid(this, arg0, arg1);
  }

  /// <summary>
  /// Passes the C# Attr wrapper as the argument and wraps the returned reference in a new
  /// AttrJNIImpl, so the result is a different C# object from arg0 even when both refer to the same
  /// Java node.
  /// </summary>
  public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0) {
    org.w3c.dom.Attr returnValue = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid36.CallObject(this, arg0));
    return returnValue;
  }

  public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
    setAttributeNS_mid37.CallVoid(this, arg0, arg1, arg2);
  }

  public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0) {
    org.w3c.dom.Attr returnValue = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid38.CallObject(this, arg0));
    return returnValue;
  }

  public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0) {
    org.w3c.dom.Attr returnValue = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid39.CallObject(this, arg0));
    return returnValue;
  }

  public void setIdAttribute(java.lang.String arg0, bool arg1) {
    setIdAttribute_mid40.CallVoid(this, arg0, arg1);
  }

  public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
    setIdAttributeNS_mid41.CallVoid(this, arg0, arg1, arg2);
  }

  public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1) {
    setIdAttributeNode_mid42.CallVoid(this, arg0, arg1);
  }

  /// <summary>
  /// No arguments and no result: the ()V descriptor maps to CallVoid with only this.
  /// </summary>
  public void normalize() {
    normalize_mid43.CallVoid(this);
  }

  public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
    bool returnValue = isSupported_mid44.CallBoolean(this, arg0, arg1);
    return returnValue;
  }

  public org.w3c.dom.NamedNodeMap getAttributes() {
    org.w3c.dom.NamedNodeMap returnValue = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid45.CallObject(this));
    return returnValue;
  }

  /// <summary>
  /// Node-returning methods wrap the result in NodeJNIImpl. The wrapper class is fixed by the
  /// declared return type, not by the runtime class of the Java node.
  /// </summary>
  public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0) {
    org.w3c.dom.Node returnValue = new org.w3c.dom.NodeJNIImpl(removeChild_mid46.CallObject(this, arg0));
    return returnValue;
  }

  public java.lang.String getLocalName() {
    java.lang.String returnValue = new java.lang.String(getLocalName_mid47.CallObject(this));
    return returnValue;
  }

  public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0) {
    org.w3c.dom.Node returnValue = new org.w3c.dom.NodeJNIImpl(appendChild_mid48.CallObject(this, arg0));
    return returnValue;
  }

  public void setNodeValue(java.lang.String arg0) {
    setNodeValue_mid49.CallVoid(this, arg0);
  }

  /// <summary>
  /// The bool chooses deep or shallow cloning on the Java side; the copy comes back as a generic
  /// node wrapper, not as another HTMLOptionElementJNIImpl.
  /// </summary>
  public org.w3c.dom.Node cloneNode(bool arg0) {
    org.w3c.dom.Node returnValue = new org.w3c.dom.NodeJNIImpl(cloneNode_mid50.CallObject(this, arg0));
    return returnValue;
  }

  /// <summary>
  /// Returns the Java short unchanged; the bits of the position mask are defined by the DOM Node
  /// interface and are not decoded here.
  /// </summary>
  public short compareDocumentPosition(org.w3c.dom.Node arg0) {
    short returnValue = compareDocumentPosition_mid51.CallShort(this, arg0);
    return returnValue;
  }

  public java.lang.String getBaseURI() {
    java.lang.String returnValue = new java.lang.String(getBaseURI_mid52.CallObject(this));
    return returnValue;
  }

  public org.w3c.dom.NodeList getChildNodes() {
    org.w3c.dom.NodeList returnValue = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid53.CallObject(this));
    return returnValue;
  }

  /// <summary>
  /// Wrapped as a plain java.lang.Object, so no wrapper specific to an interface is created here
  /// for the returned feature object.
  /// </summary>
  public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
    java.lang.Object returnValue = new java.lang.Object(getFeature_mid54.CallObject(this, arg0, arg1));
    return returnValue;
  }

  public org.w3c.dom.Node getFirstChild() {
    org.w3c.dom.Node returnValue = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid55.CallObject(this));
    return returnValue;
  }

  public org.w3c.dom.Node getLastChild() {
    org.w3c.dom.Node returnValue = new org.w3c.dom.NodeJNIImpl(getLastChild_mid56.CallObject(this));
    return returnValue;
  }

  public java.lang.String getNamespaceURI() {
    java.lang.String returnValue = new java.lang.String(getNamespaceURI_mid57.CallObject(this));
    return returnValue;
  }

  public org.w3c.dom.Node getNextSibling() {
    org.w3c.dom.Node returnValue = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid58.CallObject(this));
    return returnValue;
  }

  public java.lang.String getNodeName() {
    java.lang.String returnValue = new java.lang.String(getNodeName_mid59.CallObject(this));
    return returnValue;
  }

  /// <summary>
  /// Node type codes are Java shorts and pass through as a C# short without any mapping.
  /// </summary>
  public short getNodeType() {
    short returnValue = getNodeType_mid60.CallShort(this);
    return returnValue;
  }

  public java.lang.String getNodeValue() {
    java.lang.String returnValue = new java.lang.String(getNodeValue_mid61.CallObject(this));
    return returnValue;
  }

  /// <summary>
  /// The owner document is wrapped in DocumentJNIImpl, the only result in this class typed as a
  /// Document.
  /// </summary>
  public org.w3c.dom.Document getOwnerDocument() {
    org.w3c.dom.Document returnValue = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid62.CallObject(this));
    return returnValue;
  }

  public org.w3c.dom.Node getParentNode() {
    org.w3c.dom.Node returnValue = new org.w3c.dom.NodeJNIImpl(getParentNode_mid63.CallObject(this));
    return returnValue;
  }

  public java.lang.String getPrefix() {
    java.lang.String returnValue = new java.lang.String(getPrefix_mid64.CallObject(this));
    return returnValue;
  }

  public org.w3c.dom.Node getPreviousSibling() {
    org.w3c.dom.Node returnValue = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid65.CallObject(this));
    return returnValue;
  }

  public java.lang.String getTextContent() {
    java.lang.String returnValue = new java.lang.String(getTextContent_mid66.CallObject(this));
    return returnValue;
  }

  /// <summary>
  /// User data comes back through the same generic java.lang.Object wrapper as getFeature; the
  /// stored object's own type is not recovered here.
  /// </summary>
  public java.lang.Object getUserData(java.lang.String arg0) {
    java.lang.Object returnValue = new java.lang.Object(getUserData_mid67.CallObject(this, arg0));
    return returnValue;
  }

  public bool hasAttributes() {
    bool returnValue = hasAttributes_mid68.CallBoolean(this);
    return returnValue;
  }

  public bool hasChildNodes() {
    bool returnValue = hasChildNodes_mid69.CallBoolean(this);
    return returnValue;
  }

  /// <summary>
  /// arg0 and arg1 are forwarded in order into the two Node slots of the descriptor; the DOM
  /// defines the first as the node to insert and the second as the reference child.
  /// </summary>
  public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
    org.w3c.dom.Node returnValue = new org.w3c.dom.NodeJNIImpl(insertBefore_mid70.CallObject(this, arg0, arg1));
    return returnValue;
  }

  public bool isDefaultNamespace(java.lang.String arg0) {
    bool returnValue = isDefaultNamespace_mid71.CallBoolean(this, arg0);
    return returnValue;
  }

  public bool isEqualNode(org.w3c.dom.Node arg0) {
    bool returnValue = isEqualNode_mid72.CallBoolean(this, arg0);
    return returnValue;
  }

  public bool isSameNode(org.w3c.dom.Node arg0) {
    bool returnValue = isSameNode_mid73.CallBoolean(this, arg0);
    return returnValue;
  }

  public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
    java.lang.String returnValue = new java.lang.String(lookupNamespaceURI_mid74.CallObject(this, arg0));
    return returnValue;
  }

  public java.lang.String lookupPrefix(java.lang.String arg0) {
    java.lang.String returnValue = new java.lang.String(lookupPrefix_mid75.CallObject(this, arg0));
    return returnValue;
  }

  /// <summary>
  /// Uses the same two-Node order as insertBefore: in the DOM, the first is the new child and the
  /// second is the child it replaces. The returned node is wrapped as a generic node.
  /// </summary>
  public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1) {
    org.w3c.dom.Node returnValue = new org.w3c.dom.NodeJNIImpl(replaceChild_mid76.CallObject(this, arg0, arg1));
    return returnValue;
  }

  public void setPrefix(java.lang.String arg0) {
    setPrefix_mid77.CallVoid(this, arg0);
  }

  public void setTextContent(java.lang.String arg0) {
    setTextContent_mid78.CallVoid(this, arg0);
  }

  /// <summary>
  /// Forwards key, data and handler in order, then wraps the returned Java object as a generic
  /// java.lang.Object; the DOM defines that object as the data previously stored under the key.
  /// </summary>
  public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2) {
    java.lang.Object returnValue = new java.lang.Object(setUserData_mid79.CallObject(this, arg0, arg1, arg2));
    return returnValue;
  }
}
}
