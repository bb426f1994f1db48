/*
 * Presents a Java org.w3c.dom.ProcessingInstruction as the C# ProcessingInstruction interface by
 * forwarding every call across JNI. A static constructor resolves the Java interface and forty
 * method handles once, and each public method then invokes its handle on the wrapped Java object.
 * Primitive results (bool, short) come back directly. Object results are wrapped in a matching C#
 * wrapper: Node results in NodeJNIImpl, strings in java.lang.String, and so on. The handle fields
 * are shared by all instances and are not reassigned after type initialization.
 */
using System;
using Caffeine.Jni;
namespace org.w3c.dom{
public sealed class ProcessingInstructionJNIImpl:java.lang.Object,ProcessingInstruction{
/// <summary>
/// Gives callers the resolved Java interface class; reading it runs the static constructor if it
/// has not run yet.
/// </summary>
public static Caffeine.Jni.JClass JClass{
get{return clazz;}
}public ProcessingInstructionJNIImpl(Caffeine.Jni.JObject other):base(other){}
private static readonly Caffeine.Jni.JClass clazz;
/// <summary>
/// There is one handle per Java interface method, and the numeric suffix follows the assignment
/// order in the static constructor.
/// </summary>
private static readonly Caffeine.Jni.JMethod getTarget_mid0;
private static readonly Caffeine.Jni.JMethod getData_mid1;
private static readonly Caffeine.Jni.JMethod setData_mid2;
private static readonly Caffeine.Jni.JMethod normalize_mid3;
private static readonly Caffeine.Jni.JMethod isSupported_mid4;
private static readonly Caffeine.Jni.JMethod getAttributes_mid5;
private static readonly Caffeine.Jni.JMethod removeChild_mid6;
private static readonly Caffeine.Jni.JMethod getLocalName_mid7;
private static readonly Caffeine.Jni.JMethod appendChild_mid8;
private static readonly Caffeine.Jni.JMethod setNodeValue_mid9;
private static readonly Caffeine.Jni.JMethod cloneNode_mid10;
private static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid11;
private static readonly Caffeine.Jni.JMethod getBaseURI_mid12;
private static readonly Caffeine.Jni.JMethod getChildNodes_mid13;
private static readonly Caffeine.Jni.JMethod getFeature_mid14;
private static readonly Caffeine.Jni.JMethod getFirstChild_mid15;
private static readonly Caffeine.Jni.JMethod getLastChild_mid16;
private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid17;
private static readonly Caffeine.Jni.JMethod getNextSibling_mid18;
private static readonly Caffeine.Jni.JMethod getNodeName_mid19;
private static readonly Caffeine.Jni.JMethod getNodeType_mid20;
private static readonly Caffeine.Jni.JMethod getNodeValue_mid21;
private static readonly Caffeine.Jni.JMethod getOwnerDocument_mid22;
private static readonly Caffeine.Jni.JMethod getParentNode_mid23;
private static readonly Caffeine.Jni.JMethod getPrefix_mid24;
private static readonly Caffeine.Jni.JMethod getPreviousSibling_mid25;
private static readonly Caffeine.Jni.JMethod getTextContent_mid26;
private static readonly Caffeine.Jni.JMethod getUserData_mid27;
private static readonly Caffeine.Jni.JMethod hasAttributes_mid28;
private static readonly Caffeine.Jni.JMethod hasChildNodes_mid29;
private static readonly Caffeine.Jni.JMethod insertBefore_mid30;
private static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid31;
private static readonly Caffeine.Jni.JMethod isEqualNode_mid32;
private static readonly Caffeine.Jni.JMethod isSameNode_mid33;
private static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid34;
private static readonly Caffeine.Jni.JMethod lookupPrefix_mid35;
private static readonly Caffeine.Jni.JMethod replaceChild_mid36;
private static readonly Caffeine.Jni.JMethod setPrefix_mid37;
private static readonly Caffeine.Jni.JMethod setTextContent_mid38;
private static readonly Caffeine.Jni.JMethod setUserData_mid39;
/// <summary>
/// Runs once, before the first instance is created or any static member is read. If ForName or
/// GetMethod throws here, the exception surfaces as a TypeInitializationException and the type
/// stays unusable for the rest of the app domain.
/// </summary>
static ProcessingInstructionJNIImpl(){
clazz=Caffeine.Jni.JClass.ForName("org/w3c/dom/ProcessingInstruction");
// Each descriptor lists the argument types in parentheses, then the return type;
// ()Ljava/lang/String; takes nothing and returns a String.
getTarget_mid0=clazz.GetMethod("getTarget","()Ljava/lang/String;");
getData_mid1=clazz.GetMethod("getData","()Ljava/lang/String;");
setData_mid2=clazz.GetMethod("setData","(Ljava/lang/String;)V");
normalize_mid3=clazz.GetMethod("normalize","()V");
isSupported_mid4=clazz.GetMethod("isSupported","(Ljava/lang/String;Ljava/lang/String;)Z");
getAttributes_mid5=clazz.GetMethod("getAttributes","()Lorg/w3c/dom/NamedNodeMap;");
removeChild_mid6=clazz.GetMethod("removeChild","(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
getLocalName_mid7=clazz.GetMethod("getLocalName","()Ljava/lang/String;");
appendChild_mid8=clazz.GetMethod("appendChild","(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
setNodeValue_mid9=clazz.GetMethod("setNodeValue","(Ljava/lang/String;)V");
// (Z) is one Java boolean argument: true requests a deep clone of the subtree and false the node
// alone.
cloneNode_mid10=clazz.GetMethod("cloneNode","(Z)Lorg/w3c/dom/Node;");
// The trailing S is a Java short, which compareDocumentPosition reads back with CallShort.
compareDocumentPosition_mid11=clazz.GetMethod("compareDocumentPosition","(Lorg/w3c/dom/Node;)S");
getBaseURI_mid12=clazz.GetMethod("getBaseURI","()Ljava/lang/String;");
getChildNodes_mid13=clazz.GetMethod("getChildNodes","()Lorg/w3c/dom/NodeList;");
getFeature_mid14=clazz.GetMethod("getFeature","(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
getFirstChild_mid15=clazz.GetMethod("getFirstChild","()Lorg/w3c/dom/Node;");
getLastChild_mid16=clazz.GetMethod("getLastChild","()Lorg/w3c/dom/Node;");
getNamespaceURI_mid17=clazz.GetMethod("getNamespaceURI","()Ljava/lang/String;");
getNextSibling_mid18=clazz.GetMethod("getNextSibling","()Lorg/w3c/dom/Node;");
getNodeName_mid19=clazz.GetMethod("getNodeName","()Ljava/lang/String;");
getNodeType_mid20=clazz.GetMethod("getNodeType","()S");
getNodeValue_mid21=clazz.GetMethod("getNodeValue","()Ljava/lang/String;");
getOwnerDocument_mid22=clazz.GetMethod("getOwnerDocument","()Lorg/w3c/dom/Document;");
getParentNode_mid23=clazz.GetMethod("getParentNode","()Lorg/w3c/dom/Node;");
getPrefix_mid24=clazz.GetMethod("getPrefix","()Ljava/lang/String;");
getPreviousSibling_mid25=clazz.GetMethod("getPreviousSibling","()Lorg/w3c/dom/Node;");
getTextContent_mid26=clazz.GetMethod("getTextContent","()Ljava/lang/String;");
getUserData_mid27=clazz.GetMethod("getUserData","(Ljava/lang/String;)Ljava/lang/Object;");
hasAttributes_mid28=clazz.GetMethod("hasAttributes","()Z");
hasChildNodes_mid29=clazz.GetMethod("hasChildNodes","()Z");
insertBefore_mid30=clazz.GetMethod("insertBefore","(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
isDefaultNamespace_mid31=clazz.GetMethod("isDefaultNamespace","(Ljava/lang/String;)Z");
isEqualNode_mid32=clazz.GetMethod("isEqualNode","(Lorg/w3c/dom/Node;)Z");
isSameNode_mid33=clazz.GetMethod("isSameNode","(Lorg/w3c/dom/Node;)Z");
lookupNamespaceURI_mid34=clazz.GetMethod("lookupNamespaceURI","(Ljava/lang/String;)Ljava/lang/String;");
lookupPrefix_mid35=clazz.GetMethod("lookupPrefix","(Ljava/lang/String;)Ljava/lang/String;");
replaceChild_mid36=clazz.GetMethod("replaceChild","(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
setPrefix_mid37=clazz.GetMethod("setPrefix","(Ljava/lang/String;)V");
setTextContent_mid38=clazz.GetMethod("setTextContent","(Ljava/lang/String;)V");
setUserData_mid39=clazz.GetMethod("setUserData","(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
}
/// <summary>
/// For &lt;?xml-stylesheet href="a.css"?&gt; the DOM target is xml-stylesheet, and getData returns
/// href="a.css".
/// </summary>
public java.lang.String getTarget(){
return new java.lang.String(getTarget_mid0.CallObject(this));
}
public java.lang.String getData(){
return new java.lang.String(getData_mid1.CallObject(this));
}
/// <summary>
/// Replaces the text after the target; this wrapper exposes no setter for the target itself.
/// </summary>
public void setData(java.lang.String arg0){
setData_mid2.CallVoid(this,(object)arg0);
}
public void normalize(){
normalize_mid3.CallVoid(this);
}
public bool isSupported(java.lang.String arg0,java.lang.String arg1){
return isSupported_mid4.CallBoolean(this,arg0,arg1);
}
public org.w3c.dom.NamedNodeMap getAttributes(){
return new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid5.CallObject(this));
}
public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0){
return new org.w3c.dom.NodeJNIImpl(removeChild_mid6.CallObject(this,(object)arg0));
}
public java.lang.String getLocalName(){
return new java.lang.String(getLocalName_mid7.CallObject(this));
}
public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0){
return new org.w3c.dom.NodeJNIImpl(appendChild_mid8.CallObject(this,(object)arg0));
}
/// <summary>
/// Per DOM, the node value of a processing instruction is its data, so this changes the Java node
/// the same way setData does.
/// </summary>
public void setNodeValue(java.lang.String arg0){
setNodeValue_mid9.CallVoid(this,(object)arg0);
}
/// <summary>
/// The copy comes back as NodeJNIImpl, the generic wrapper that every Node-returning method here
/// uses, not as a new ProcessingInstructionJNIImpl.
/// </summary>
public org.w3c.dom.Node cloneNode(bool arg0){
return new org.w3c.dom.NodeJNIImpl(cloneNode_mid10.CallObject(this,(object)arg0));
}
/// <summary>
/// Returns the DOM position bitmask of arg0 relative to this node; if arg0 is an ancestor, the
/// result is PRECEDING 0x02 plus CONTAINS 0x08, which is 10.
/// </summary>
public short compareDocumentPosition(org.w3c.dom.Node arg0){
return compareDocumentPosition_mid11.CallShort(this,(object)arg0);
}
public java.lang.String getBaseURI(){
return new java.lang.String(getBaseURI_mid12.CallObject(this));
}
public org.w3c.dom.NodeList getChildNodes(){
return new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid13.CallObject(this));
}
/// <summary>
/// getFeature and the user-data methods return arbitrary Java objects, so their results are wrapped
/// only as java.lang.Object and no more specific interface is applied here.
/// </summary>
public java.lang.Object getFeature(java.lang.String arg0,java.lang.String arg1){
return new java.lang.Object(getFeature_mid14.CallObject(this,arg0,arg1));
}
public org.w3c.dom.Node getFirstChild(){
return new org.w3c.dom.NodeJNIImpl(getFirstChild_mid15.CallObject(this));
}
public org.w3c.dom.Node getLastChild(){
return new org.w3c.dom.NodeJNIImpl(getLastChild_mid16.CallObject(this));
}
public java.lang.String getNamespaceURI(){
return new java.lang.String(getNamespaceURI_mid17.CallObject(this));
}
public org.w3c.dom.Node getNextSibling(){
return new org.w3c.dom.NodeJNIImpl(getNextSibling_mid18.CallObject(this));
}
/// <summary>
/// Per DOM, the node name of a processing instruction is its target, so this gives the same text as
/// getTarget.
/// </summary>
public java.lang.String getNodeName(){
return new java.lang.String(getNodeName_mid19.CallObject(this));
}
/// <summary>
/// For a processing instruction the DOM node type constant is 7 (PROCESSING_INSTRUCTION_NODE).
/// </summary>
public short getNodeType(){
return getNodeType_mid20.CallShort(this);
}
public java.lang.String getNodeValue(){
return new java.lang.String(getNodeValue_mid21.CallObject(this));
}
/// <summary>
/// Unlike the Node-returning methods, this result is wrapped as DocumentJNIImpl, which matches the
/// Document type in its descriptor.
/// </summary>
public org.w3c.dom.Document getOwnerDocument(){
return new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid22.CallObject(this));
}
public org.w3c.dom.Node getParentNode(){
return new org.w3c.dom.NodeJNIImpl(getParentNode_mid23.CallObject(this));
}
public java.lang.String getPrefix(){
return new java.lang.String(getPrefix_mid24.CallObject(this));
}
public org.w3c.dom.Node getPreviousSibling(){
return new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid25.CallObject(this));
}
public java.lang.String getTextContent(){
return new java.lang.String(getTextContent_mid26.CallObject(this));
}
public java.lang.Object getUserData(java.lang.String arg0){
return new java.lang.Object(getUserData_mid27.CallObject(this,(object)arg0));
}
public bool hasAttributes(){
return hasAttributes_mid28.CallBoolean(this);
}
public bool hasChildNodes(){
return hasChildNodes_mid29.CallBoolean(this);
}
/// <summary>
/// Per the DOM Node interface, arg0 is the node to insert and arg1 the reference child it goes
/// before. Both are forwarded in that order, and the inserted node is returned.
/// </summary>
public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0,org.w3c.dom.Node arg1){
return new org.w3c.dom.NodeJNIImpl(insertBefore_mid30.CallObject(this,arg0,(object)arg1));
}
public bool isDefaultNamespace(java.lang.String arg0){
return isDefaultNamespace_mid31.CallBoolean(this,(object)arg0);
}
public bool isEqualNode(org.w3c.dom.Node arg0){
return isEqualNode_mid32.CallBoolean(this,(object)arg0);
}
public bool isSameNode(org.w3c.dom.Node arg0){
return isSameNode_mid33.CallBoolean(this,(object)arg0);
}
/// <summary>
/// Maps a prefix to its namespace URI, and lookupPrefix below maps the other way; each takes and
/// returns a single String.
/// </summary>
public java.lang.String lookupNamespaceURI(java.lang.String arg0){
return new java.lang.String(lookupNamespaceURI_mid34.CallObject(this,(object)arg0));
}
public java.lang.String lookupPrefix(java.lang.String arg0){
return new java.lang.String(lookupPrefix_mid35.CallObject(this,(object)arg0));
}
/// <summary>
/// Per DOM, arg0 is the new child and arg1 the child being replaced, and the node returned is the
/// replaced one.
/// </summary>
public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0,org.w3c.dom.Node arg1){
return new org.w3c.dom.NodeJNIImpl(replaceChild_mid36.CallObject(this,arg0,(object)arg1));
}
public void setPrefix(java.lang.String arg0){
setPrefix_mid37.CallVoid(this,(object)arg0);
}
public void setTextContent(java.lang.String arg0){
setTextContent_mid38.CallVoid(this,(object)arg0);
}
/// <summary>
/// Forwards key, value and handler in that order. What comes back is the value previously stored
/// under the key, wrapped as java.lang.Object.
/// </summary>
public java.lang.Object setUserData(java.lang.String arg0,java.lang.Object arg1,org.w3c.dom.UserDataHandler arg2){
return new java.lang.Object(setUserData_mid39.CallObject(this,arg0,arg1,(object)arg2));
}
}}
