/*
 * Presents a Java DOM document type node to C# through the DocumentType and Node interfaces,
 * forwarding every call to the Java object this instance wraps. The static constructor looks up
 * the Java DocumentType interface and resolves one method handle per member by name and JNI
 * descriptor. C# runs it before the first instance is built or JClass is read, so the handles are
 * ready for every call. Each method passes this wrapper and its arguments to its handle, returns
 * primitives unchanged and wraps object results in a fresh wrapper.
 */
using System;
using Caffeine.Jni;
using java.lang;
using org.w3c.dom;
namespace org.w3c.dom {
public sealed class DocumentTypeJNIImpl : java.lang.Object, DocumentType, Node {
  /// <summary>
  /// Handle to the Java DocumentType interface, shared by all instances and exposed through the
  /// JClass property.
  /// </summary>
  static JClass clazz;
  /// <summary>
  /// One method handle per wrapped Java method; the numeric suffix keeps names unique and follows
  /// the order they are resolved in the static constructor.
  /// </summary>
  static JMethod getName_mid0;
  static JMethod getPublicId_mid1;
  static JMethod getSystemId_mid2;
  static JMethod getEntities_mid3;
  static JMethod getNotations_mid4;
  static JMethod getInternalSubset_mid5;
  static JMethod normalize_mid6;
  static JMethod isSupported_mid7;
  static JMethod getAttributes_mid8;
  static JMethod removeChild_mid9;
  static JMethod getLocalName_mid10;
  static JMethod appendChild_mid11;
  static JMethod setNodeValue_mid12;
  static JMethod cloneNode_mid13;
  static JMethod compareDocumentPosition_mid14;
  static JMethod getBaseURI_mid15;
  static JMethod getChildNodes_mid16;
  static JMethod getFeature_mid17;
  static JMethod getFirstChild_mid18;
  static JMethod getLastChild_mid19;
  static JMethod getNamespaceURI_mid20;
  static JMethod getNextSibling_mid21;
  static JMethod getNodeName_mid22;
  static JMethod getNodeType_mid23;
  static JMethod getNodeValue_mid24;
  static JMethod getOwnerDocument_mid25;
  static JMethod getParentNode_mid26;
  static JMethod getPrefix_mid27;
  static JMethod getPreviousSibling_mid28;
  static JMethod getTextContent_mid29;
  static JMethod getUserData_mid30;
  static JMethod hasAttributes_mid31;
  static JMethod hasChildNodes_mid32;
  static JMethod insertBefore_mid33;
  static JMethod isDefaultNamespace_mid34;
  static JMethod isEqualNode_mid35;
  static JMethod isSameNode_mid36;
  static JMethod lookupNamespaceURI_mid37;
  static JMethod lookupPrefix_mid38;
  static JMethod replaceChild_mid39;
  static JMethod setPrefix_mid40;
  static JMethod setTextContent_mid41;
  static JMethod setUserData_mid42;
  static DocumentTypeJNIImpl() {
    // The Node members below are resolved on this same DocumentType handle rather than on a
    // separate Node class handle.
    clazz = JClass.ForName("org/w3c/dom/DocumentType");
    // Descriptors use JNI form, with parameter types in parentheses followed by the return type,
    // so ()Ljava/lang/String; takes nothing and returns a String.
    getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
    getPublicId_mid1 = clazz.GetMethod("getPublicId", "()Ljava/lang/String;");
    getSystemId_mid2 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
    getEntities_mid3 = clazz.GetMethod("getEntities", "()Lorg/w3c/dom/NamedNodeMap;");
    getNotations_mid4 = clazz.GetMethod("getNotations", "()Lorg/w3c/dom/NamedNodeMap;");
    getInternalSubset_mid5 = clazz.GetMethod("getInternalSubset", "()Ljava/lang/String;");
    normalize_mid6 = clazz.GetMethod("normalize", "()V");
    isSupported_mid7 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
    getAttributes_mid8 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
    removeChild_mid9 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    getLocalName_mid10 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
    appendChild_mid11 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    setNodeValue_mid12 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
    // Z is a boolean parameter, so cloneNode passes its C# bool directly instead of casting it to
    // JObject.
    cloneNode_mid13 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
    // S is a Java short, which is why compareDocumentPosition reads the result with CallShort.
    compareDocumentPosition_mid14 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
    getBaseURI_mid15 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
    getChildNodes_mid16 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
    getFeature_mid17 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
    getFirstChild_mid18 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
    getLastChild_mid19 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
    getNamespaceURI_mid20 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
    getNextSibling_mid21 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
    getNodeName_mid22 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
    getNodeType_mid23 = clazz.GetMethod("getNodeType", "()S");
    getNodeValue_mid24 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
    getOwnerDocument_mid25 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
    getParentNode_mid26 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
    getPrefix_mid27 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
    getPreviousSibling_mid28 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
    getTextContent_mid29 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
    getUserData_mid30 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
    hasAttributes_mid31 = clazz.GetMethod("hasAttributes", "()Z");
    hasChildNodes_mid32 = clazz.GetMethod("hasChildNodes", "()Z");
    insertBefore_mid33 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    isDefaultNamespace_mid34 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
    isEqualNode_mid35 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
    isSameNode_mid36 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
    lookupNamespaceURI_mid37 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
    lookupPrefix_mid38 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
    replaceChild_mid39 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
    setPrefix_mid40 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
    setTextContent_mid41 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
    // Takes a String, an Object and a UserDataHandler and returns Object; setUserData casts all
    // three to JObject in this same order.
    setUserData_mid42 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
  }

  /// <summary>
  /// Wraps an already obtained Java object reference, the same way the methods below wrap their
  /// results.
  /// </summary>
  public DocumentTypeJNIImpl(JObject other) : base(other) {
  }

  /// <summary>
  /// Hides the inherited JClass with the DocumentType handle, so DocumentTypeJNIImpl.JClass names
  /// this Java type.
  /// </summary>
  public static new JClass JClass {
    get {
      return clazz;
    }
  }

  public java.lang.String getName() {
    // CallObject yields the raw Java reference, which is wrapped in a new java.lang.String on each
    // call; every String getter here follows this pattern.
    java.lang.String __result = new java.lang.String(getName_mid0.CallObject(this));
    return __result;
  }

  public java.lang.String getPublicId() {
    java.lang.String __result = new java.lang.String(getPublicId_mid1.CallObject(this));
    return __result;
  }

  public java.lang.String getSystemId() {
    java.lang.String __result = new java.lang.String(getSystemId_mid2.CallObject(this));
    return __result;
  }

  public NamedNodeMap getEntities() {
    // Entities come back as a NamedNodeMapJNIImpl wrapper, exposed only as the NamedNodeMap
    // interface.
    NamedNodeMapJNIImpl __result = new NamedNodeMapJNIImpl(getEntities_mid3.CallObject(this));
    return __result;
  }

  public NamedNodeMap getNotations() {
    NamedNodeMapJNIImpl __result = new NamedNodeMapJNIImpl(getNotations_mid4.CallObject(this));
    return __result;
  }

  public java.lang.String getInternalSubset() {
    java.lang.String __result = new java.lang.String(getInternalSubset_mid5.CallObject(this));
    return __result;
  }

  public void normalize() {
    normalize_mid6.CallVoid(this);
  }

  public bool isSupported(java.lang.String arg0,java.lang.String arg1) {
    // Both strings are cast to JObject and passed in descriptor order, first argument then second.
    bool __result = isSupported_mid7.CallBoolean(this,(JObject)arg0,(JObject)arg1);
    return __result;
  }

  public NamedNodeMap getAttributes() {
    NamedNodeMapJNIImpl __result = new NamedNodeMapJNIImpl(getAttributes_mid8.CallObject(this));
    return __result;
  }

  public Node removeChild(Node arg0) {
    // Node is an interface, so the cast to JObject throws InvalidCastException unless the object
    // derives from JObject; the removed node comes back as a new NodeJNIImpl.
    NodeJNIImpl __result = new NodeJNIImpl(removeChild_mid9.CallObject(this,(JObject)arg0));
    return __result;
  }

  public java.lang.String getLocalName() {
    java.lang.String __result = new java.lang.String(getLocalName_mid10.CallObject(this));
    return __result;
  }

  public Node appendChild(Node arg0) {
    // The appended node returns as a new NodeJNIImpl, a different C# object from arg0; use
    // isSameNode to compare the underlying Java nodes.
    NodeJNIImpl __result = new NodeJNIImpl(appendChild_mid11.CallObject(this,(JObject)arg0));
    return __result;
  }

  public void setNodeValue(java.lang.String arg0) {
    setNodeValue_mid12.CallVoid(this,(JObject)arg0);
  }

  public Node cloneNode(bool arg0) {
    // The flag goes to the call as a primitive, and the shallow or deep clone it selects is
    // wrapped as a NodeJNIImpl.
    NodeJNIImpl __result = new NodeJNIImpl(cloneNode_mid13.CallObject(this,arg0));
    return __result;
  }

  public short compareDocumentPosition(Node arg0) {
    // The short is returned unchanged, so its bits are the Java method's document position flags.
    short __result = compareDocumentPosition_mid14.CallShort(this,(JObject)arg0);
    return __result;
  }

  public java.lang.String getBaseURI() {
    java.lang.String __result = new java.lang.String(getBaseURI_mid15.CallObject(this));
    return __result;
  }

  public NodeList getChildNodes() {
    NodeListJNIImpl __result = new NodeListJNIImpl(getChildNodes_mid16.CallObject(this));
    return __result;
  }

  public java.lang.Object getFeature(java.lang.String arg0,java.lang.String arg1) {
    // The feature object is wrapped as plain java.lang.Object whatever its Java class, so callers
    // see only the base type.
    java.lang.Object __result = new java.lang.Object(getFeature_mid17.CallObject(this,(JObject)arg0,(JObject)arg1));
    return __result;
  }

  public Node getFirstChild() {
    // Every Node-returning method here, starting with this one, wraps its result as NodeJNIImpl
    // regardless of the node's actual DOM kind.
    NodeJNIImpl __result = new NodeJNIImpl(getFirstChild_mid18.CallObject(this));
    return __result;
  }

  public Node getLastChild() {
    NodeJNIImpl __result = new NodeJNIImpl(getLastChild_mid19.CallObject(this));
    return __result;
  }

  public java.lang.String getNamespaceURI() {
    java.lang.String __result = new java.lang.String(getNamespaceURI_mid20.CallObject(this));
    return __result;
  }

  public Node getNextSibling() {
    NodeJNIImpl __result = new NodeJNIImpl(getNextSibling_mid21.CallObject(this));
    return __result;
  }

  public java.lang.String getNodeName() {
    java.lang.String __result = new java.lang.String(getNodeName_mid22.CallObject(this));
    return __result;
  }

  public short getNodeType() {
    // The node type code comes back as a Java short and is returned without mapping to any C#
    // enum.
    short __result = getNodeType_mid23.CallShort(this);
    return __result;
  }

  public java.lang.String getNodeValue() {
    java.lang.String __result = new java.lang.String(getNodeValue_mid24.CallObject(this));
    return __result;
  }

  public Document getOwnerDocument() {
    // The owner document is wrapped as DocumentJNIImpl, the only result in this class given that
    // wrapper type.
    DocumentJNIImpl __result = new DocumentJNIImpl(getOwnerDocument_mid25.CallObject(this));
    return __result;
  }

  public Node getParentNode() {
    NodeJNIImpl __result = new NodeJNIImpl(getParentNode_mid26.CallObject(this));
    return __result;
  }

  public java.lang.String getPrefix() {
    java.lang.String __result = new java.lang.String(getPrefix_mid27.CallObject(this));
    return __result;
  }

  public Node getPreviousSibling() {
    NodeJNIImpl __result = new NodeJNIImpl(getPreviousSibling_mid28.CallObject(this));
    return __result;
  }

  public java.lang.String getTextContent() {
    java.lang.String __result = new java.lang.String(getTextContent_mid29.CallObject(this));
    return __result;
  }

  public java.lang.Object getUserData(java.lang.String arg0) {
    // User data is looked up by the string key and returned as a plain java.lang.Object wrapper,
    // so its Java class is not reflected in the C# type.
    java.lang.Object __result = new java.lang.Object(getUserData_mid30.CallObject(this,(JObject)arg0));
    return __result;
  }

  public bool hasAttributes() {
    bool __result = hasAttributes_mid31.CallBoolean(this);
    return __result;
  }

  public bool hasChildNodes() {
    bool __result = hasChildNodes_mid32.CallBoolean(this);
    return __result;
  }

  public Node insertBefore(Node arg0,Node arg1) {
    // Arguments go in descriptor order, new child then reference child, each cast to JObject; the
    // inserted node returns as a new NodeJNIImpl.
    NodeJNIImpl __result = new NodeJNIImpl(insertBefore_mid33.CallObject(this,(JObject)arg0,(JObject)arg1));
    return __result;
  }

  public bool isDefaultNamespace(java.lang.String arg0) {
    bool __result = isDefaultNamespace_mid34.CallBoolean(this,(JObject)arg0);
    return __result;
  }

  public bool isEqualNode(Node arg0) {
    bool __result = isEqualNode_mid35.CallBoolean(this,(JObject)arg0);
    return __result;
  }

  public bool isSameNode(Node arg0) {
    // The comparison runs in Java, so it can match two wrappers for one Java node even though each
    // wrapper is a separate C# object.
    bool __result = isSameNode_mid36.CallBoolean(this,(JObject)arg0);
    return __result;
  }

  public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
    // Prefix-to-namespace lookup runs in Java; the result is wrapped in a new java.lang.String.
    java.lang.String __result = new java.lang.String(lookupNamespaceURI_mid37.CallObject(this,(JObject)arg0));
    return __result;
  }

  public java.lang.String lookupPrefix(java.lang.String arg0) {
    java.lang.String __result = new java.lang.String(lookupPrefix_mid38.CallObject(this,(JObject)arg0));
    return __result;
  }

  public Node replaceChild(Node arg0,Node arg1) {
    // First argument is the new child and second the child being replaced, per descriptor order;
    // the returned node is wrapped as NodeJNIImpl.
    NodeJNIImpl __result = new NodeJNIImpl(replaceChild_mid39.CallObject(this,(JObject)arg0,(JObject)arg1));
    return __result;
  }

  public void setPrefix(java.lang.String arg0) {
    // Setters forward the string cast to JObject and return nothing.
    setPrefix_mid40.CallVoid(this,(JObject)arg0);
  }

  public void setTextContent(java.lang.String arg0) {
    setTextContent_mid41.CallVoid(this,(JObject)arg0);
  }

  public java.lang.Object setUserData(java.lang.String arg0,java.lang.Object arg1,UserDataHandler arg2) {
    // The value previously stored under that key comes back wrapped as plain java.lang.Object.
    java.lang.Object __result = new java.lang.Object(setUserData_mid42.CallObject(this,(JObject)arg0,(JObject)arg1,(JObject)arg2));
    return __result;
  }
}
}
