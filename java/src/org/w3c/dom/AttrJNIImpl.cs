/*
 * Wraps a Java org.w3c.dom.Attr so C# code can use it through JNI as both an Attr and a Node. The
 * static constructor binds the Attr class once and resolves one method handle per member. Each C#
 * member then calls its handle with the wrapper itself as receiver and its arguments in order.
 * Primitive results (bool, short) return by value. Object results are wrapped in a new C# object
 * on every call: a java.lang.String, a plain java.lang.Object, or the JNIImpl class of the
 * declared DOM interface. Nothing is cached apart from the static class and method handles.
 */
using System;
using Caffeine.Jni;
using CJ = Caffeine.Jni;

namespace org.w3c.dom {
public sealed class AttrJNIImpl : java.lang.Object, Attr, Node {
/// <summary>
/// Set only by the static constructor and shared by every instance.
/// </summary>
private static readonly JClass clazz;
/// <summary>
/// Handles 0 to 6 serve Attr's own members, and 7 to 43 serve the members inherited from Node.
/// </summary>
private static readonly JMethod getName_mid0;
private static readonly JMethod getValue_mid1;
private static readonly JMethod setValue_mid2;
private static readonly JMethod getSpecified_mid3;
private static readonly JMethod isId_mid4;
private static readonly JMethod getOwnerElement_mid5;
private static readonly JMethod getSchemaTypeInfo_mid6;
private static readonly JMethod normalize_mid7;
private static readonly JMethod isSupported_mid8;
private static readonly JMethod getAttributes_mid9;
private static readonly JMethod removeChild_mid10;
private static readonly JMethod getLocalName_mid11;
private static readonly JMethod appendChild_mid12;
private static readonly JMethod setNodeValue_mid13;
private static readonly JMethod cloneNode_mid14;
private static readonly JMethod compareDocumentPosition_mid15;
private static readonly JMethod getBaseURI_mid16;
private static readonly JMethod getChildNodes_mid17;
private static readonly JMethod getFeature_mid18;
private static readonly JMethod getFirstChild_mid19;
private static readonly JMethod getLastChild_mid20;
private static readonly JMethod getNamespaceURI_mid21;
private static readonly JMethod getNextSibling_mid22;
private static readonly JMethod getNodeName_mid23;
private static readonly JMethod getNodeType_mid24;
private static readonly JMethod getNodeValue_mid25;
private static readonly JMethod getOwnerDocument_mid26;
private static readonly JMethod getParentNode_mid27;
private static readonly JMethod getPrefix_mid28;
private static readonly JMethod getPreviousSibling_mid29;
private static readonly JMethod getTextContent_mid30;
private static readonly JMethod getUserData_mid31;
private static readonly JMethod hasAttributes_mid32;
private static readonly JMethod hasChildNodes_mid33;
private static readonly JMethod insertBefore_mid34;
private static readonly JMethod isDefaultNamespace_mid35;
private static readonly JMethod isEqualNode_mid36;
private static readonly JMethod isSameNode_mid37;
private static readonly JMethod lookupNamespaceURI_mid38;
private static readonly JMethod lookupPrefix_mid39;
private static readonly JMethod replaceChild_mid40;
private static readonly JMethod setPrefix_mid41;
private static readonly JMethod setTextContent_mid42;
private static readonly JMethod setUserData_mid43;
/// <summary>
/// All 44 handles, Node members included, are resolved through the one Attr class object. If any
/// lookup throws, the exception surfaces as TypeInitializationException and no member of this type
/// can be used.
/// </summary>
static AttrJNIImpl() {
clazz = JClass.ForName("org/w3c/dom/Attr");
getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
getValue_mid1 = clazz.GetMethod("getValue", "()Ljava/lang/String;");
setValue_mid2 = clazz.GetMethod("setValue", "(Ljava/lang/String;)V");
getSpecified_mid3 = clazz.GetMethod("getSpecified", "()Z");
isId_mid4 = clazz.GetMethod("isId", "()Z");
getOwnerElement_mid5 = clazz.GetMethod("getOwnerElement", "()Lorg/w3c/dom/Element;");
getSchemaTypeInfo_mid6 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
normalize_mid7 = clazz.GetMethod("normalize", "()V");
isSupported_mid8 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
getAttributes_mid9 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
removeChild_mid10 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
getLocalName_mid11 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
appendChild_mid12 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
setNodeValue_mid13 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
cloneNode_mid14 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
// S is the JNI descriptor for Java short, which pairs with CallShort and the C# short return.
compareDocumentPosition_mid15 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
getBaseURI_mid16 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
getChildNodes_mid17 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
// Two String parameters and a java.lang.Object result: the descriptor fixes both the argument
// order and the return kind.
getFeature_mid18 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
getFirstChild_mid19 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
getLastChild_mid20 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
getNamespaceURI_mid21 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
getNextSibling_mid22 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
getNodeName_mid23 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
getNodeType_mid24 = clazz.GetMethod("getNodeType", "()S");
getNodeValue_mid25 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
getOwnerDocument_mid26 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
getParentNode_mid27 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
getPrefix_mid28 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
getPreviousSibling_mid29 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
getTextContent_mid30 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
getUserData_mid31 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
hasAttributes_mid32 = clazz.GetMethod("hasAttributes", "()Z");
hasChildNodes_mid33 = clazz.GetMethod("hasChildNodes", "()Z");
insertBefore_mid34 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
isDefaultNamespace_mid35 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
isEqualNode_mid36 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
isSameNode_mid37 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
lookupNamespaceURI_mid38 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
lookupPrefix_mid39 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
replaceChild_mid40 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
setPrefix_mid41 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
setTextContent_mid42 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
// Three parameters (String, Object and UserDataHandler, in that order), returning an Object.
setUserData_mid43 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
}
/// <summary>
/// Wraps an existing Java reference; no Java object is created.
/// </summary>
public AttrJNIImpl(JObject other) : base(other) {}
public static JClass JClass {
get {
return clazz;
}
}
/// <summary>
/// Each call wraps the returned reference in a new java.lang.String; nothing is cached, so two
/// calls give two wrappers.
/// </summary>
public java.lang.String getName() {
java.lang.String result = new java.lang.String(getName_mid0.CallObject(this));
return result;
}
public java.lang.String getValue() {
java.lang.String result = new java.lang.String(getValue_mid1.CallObject(this));
return result;
}
/// <summary>
/// Void members use CallVoid with the wrapper as receiver and the C# argument passed as given.
/// </summary>
public void setValue(java.lang.String arg0) {
setValue_mid2.CallVoid(this, arg0);
}
/// <summary>
/// The Java boolean result (Z) arrives through CallBoolean as a C# bool.
/// </summary>
public bool getSpecified() {
bool result = getSpecified_mid3.CallBoolean(this);
return result;
}
public bool isId() {
bool result = isId_mid4.CallBoolean(this);
return result;
}
/// <summary>
/// The owner element is wrapped in ElementJNIImpl, the counterpart of the declared Element return
/// type.
/// </summary>
public Element getOwnerElement() {
ElementJNIImpl result = new ElementJNIImpl(getOwnerElement_mid5.CallObject(this));
return result;
}
/// <summary>
/// TypeInfoJNIImpl wraps the schema type result in the same way.
/// </summary>
public TypeInfo getSchemaTypeInfo() {
TypeInfoJNIImpl result = new TypeInfoJNIImpl(getSchemaTypeInfo_mid6.CallObject(this));
return result;
}
public void normalize() {
normalize_mid7.CallVoid(this);
}
public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
bool result = isSupported_mid8.CallBoolean(this, arg0, arg1);
return result;
}
public NamedNodeMap getAttributes() {
NamedNodeMapJNIImpl result = new NamedNodeMapJNIImpl(getAttributes_mid9.CallObject(this));
return result;
}
/// <summary>
/// Node results are wrapped in the generic NodeJNIImpl whatever kind of node the Java side returns,
/// so the C# runtime type does not reflect the DOM node type.
/// </summary>
public Node removeChild(Node arg0) {
NodeJNIImpl result = new NodeJNIImpl(removeChild_mid10.CallObject(this, arg0));
return result;
}
public java.lang.String getLocalName() {
java.lang.String result = new java.lang.String(getLocalName_mid11.CallObject(this));
return result;
}
/// <summary>
/// The argument is forwarded as is; the returned Node, like removeChild's, comes back as
/// NodeJNIImpl.
/// </summary>
public Node appendChild(Node arg0) {
NodeJNIImpl result = new NodeJNIImpl(appendChild_mid12.CallObject(this, arg0));
return result;
}
public void setNodeValue(java.lang.String arg0) {
setNodeValue_mid13.CallVoid(this, arg0);
}
/// <summary>
/// The flag fills the Z parameter of cloneNode, choosing a deep or shallow copy on the Java side;
/// the copy comes back as NodeJNIImpl.
/// </summary>
public Node cloneNode(bool arg0) {
NodeJNIImpl result = new NodeJNIImpl(cloneNode_mid14.CallObject(this, arg0));
return result;
}
/// <summary>
/// The Java short is returned unchanged, with no decoding of its value.
/// </summary>
public short compareDocumentPosition(Node arg0) {
short result = compareDocumentPosition_mid15.CallShort(this, arg0);
return result;
}
public java.lang.String getBaseURI() {
java.lang.String result = new java.lang.String(getBaseURI_mid16.CallObject(this));
return result;
}
/// <summary>
/// The child list is wrapped in NodeListJNIImpl, and each call makes a new wrapper.
/// </summary>
public NodeList getChildNodes() {
NodeListJNIImpl result = new NodeListJNIImpl(getChildNodes_mid17.CallObject(this));
return result;
}
/// <summary>
/// The result's actual Java type is not inspected: it is wrapped as a plain java.lang.Object.
/// </summary>
public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
java.lang.Object result = new java.lang.Object(getFeature_mid18.CallObject(this, arg0, arg1));
return result;
}
public Node getFirstChild() {
NodeJNIImpl result = new NodeJNIImpl(getFirstChild_mid19.CallObject(this));
return result;
}
public Node getLastChild() {
NodeJNIImpl result = new NodeJNIImpl(getLastChild_mid20.CallObject(this));
return result;
}
public java.lang.String getNamespaceURI() {
java.lang.String result = new java.lang.String(getNamespaceURI_mid21.CallObject(this));
return result;
}
public Node getNextSibling() {
NodeJNIImpl result = new NodeJNIImpl(getNextSibling_mid22.CallObject(this));
return result;
}
public java.lang.String getNodeName() {
java.lang.String result = new java.lang.String(getNodeName_mid23.CallObject(this));
return result;
}
/// <summary>
/// The node type code comes back as a Java short through CallShort, like compareDocumentPosition.
/// </summary>
public short getNodeType() {
short result = getNodeType_mid24.CallShort(this);
return result;
}
public java.lang.String getNodeValue() {
java.lang.String result = new java.lang.String(getNodeValue_mid25.CallObject(this));
return result;
}
/// <summary>
/// The owning document is wrapped in DocumentJNIImpl, the only Document-typed result here.
/// </summary>
public Document getOwnerDocument() {
DocumentJNIImpl result = new DocumentJNIImpl(getOwnerDocument_mid26.CallObject(this));
return result;
}
public Node getParentNode() {
NodeJNIImpl result = new NodeJNIImpl(getParentNode_mid27.CallObject(this));
return result;
}
public java.lang.String getPrefix() {
java.lang.String result = new java.lang.String(getPrefix_mid28.CallObject(this));
return result;
}
public Node getPreviousSibling() {
NodeJNIImpl result = new NodeJNIImpl(getPreviousSibling_mid29.CallObject(this));
return result;
}
public java.lang.String getTextContent() {
java.lang.String result = new java.lang.String(getTextContent_mid30.CallObject(this));
return result;
}
/// <summary>
/// As with getFeature, the user data is wrapped as a plain java.lang.Object.
/// </summary>
public java.lang.Object getUserData(java.lang.String arg0) {
java.lang.Object result = new java.lang.Object(getUserData_mid31.CallObject(this, arg0));
return result;
}
public bool hasAttributes() {
bool result = hasAttributes_mid32.CallBoolean(this);
return result;
}
public bool hasChildNodes() {
bool result = hasChildNodes_mid33.CallBoolean(this);
return result;
}
/// <summary>
/// The two nodes go to Java in the order given, matching the (Node, Node) descriptor; the result is
/// wrapped as NodeJNIImpl.
/// </summary>
public Node insertBefore(Node arg0, Node arg1) {
NodeJNIImpl result = new NodeJNIImpl(insertBefore_mid34.CallObject(this, arg0, arg1));
return result;
}
public bool isDefaultNamespace(java.lang.String arg0) {
bool result = isDefaultNamespace_mid35.CallBoolean(this, arg0);
return result;
}
/// <summary>
/// isEqualNode and isSameNode differ only in the handle used; both return the Java boolean
/// unchanged.
/// </summary>
public bool isEqualNode(Node arg0) {
bool result = isEqualNode_mid36.CallBoolean(this, arg0);
return result;
}
public bool isSameNode(Node arg0) {
bool result = isSameNode_mid37.CallBoolean(this, arg0);
return result;
}
/// <summary>
/// Namespace lookups return a new java.lang.String wrapper around whatever the Java call yields.
/// </summary>
public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
java.lang.String result = new java.lang.String(lookupNamespaceURI_mid38.CallObject(this, arg0));
return result;
}
public java.lang.String lookupPrefix(java.lang.String arg0) {
java.lang.String result = new java.lang.String(lookupPrefix_mid39.CallObject(this, arg0));
return result;
}
/// <summary>
/// Argument order is kept as given for the (Node, Node) descriptor, and the result is a
/// NodeJNIImpl.
/// </summary>
public Node replaceChild(Node arg0, Node arg1) {
NodeJNIImpl result = new NodeJNIImpl(replaceChild_mid40.CallObject(this, arg0, arg1));
return result;
}
public void setPrefix(java.lang.String arg0) {
setPrefix_mid41.CallVoid(this, arg0);
}
/// <summary>
/// setTextContent, like setPrefix above, is a void call forwarding one String.
/// </summary>
public void setTextContent(java.lang.String arg0) {
setTextContent_mid42.CallVoid(this, arg0);
}
/// <summary>
/// The returned Object is wrapped as a plain java.lang.Object without type inspection.
/// </summary>
public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
java.lang.Object result = new java.lang.Object(setUserData_mid43.CallObject(this, arg0, arg1, arg2));
return result;
}
}
}
