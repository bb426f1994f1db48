/*
 * Wraps a Java object that implements org.w3c.dom.html.HTMLDivElement so that C# code can call its
 * methods through the Caffeine.Jni bridge. The static constructor resolves the Java type once. It
 * then looks up a method handle for each wrapped method by name and type descriptor, and stores
 * each handle in a static readonly field. Each instance method forwards to one of those handles,
 * with the wrapper itself as the receiver and its arguments passed through unchanged. Object
 * results come back in a new proxy chosen by the declared return type, while boolean and short
 * results are returned directly.
 */
using System;
using Caffeine.Jni;
namespace org.w3c.dom.html {
  /// <summary>
  /// Derives from java.lang.Object so that an instance can itself be the receiver handed to every
  /// Call method below. Each public method is a one-to-one pass-through to the Java method of the
  /// same name.
  /// </summary>
  public  sealed class HTMLDivElementJNIImpl : java.lang.Object, HTMLDivElement
  {
    /// <summary>
    /// The resolved Java type. It is shared by all instances, set once in the static constructor,
    /// and also handed out through the JClass property.
    /// </summary>
    private static readonly Caffeine.Jni.JClass clazz;
    /// <summary>
    /// Each handle field holds one looked-up Java method, numbered from 0 to 68 in the order of
    /// lookup; the number only keeps the names distinct. All are static readonly, so they are
    /// assigned once in the static constructor and then shared by every instance.
    /// </summary>
    private static readonly Caffeine.Jni.JMethod getAlign_mid0;
    private static readonly Caffeine.Jni.JMethod setAlign_mid1;
    private static readonly Caffeine.Jni.JMethod getId_mid2;
    private static readonly Caffeine.Jni.JMethod getClassName_mid3;
    private static readonly Caffeine.Jni.JMethod setId_mid4;
    private static readonly Caffeine.Jni.JMethod getTitle_mid5;
    private static readonly Caffeine.Jni.JMethod setTitle_mid6;
    private static readonly Caffeine.Jni.JMethod setClassName_mid7;
    private static readonly Caffeine.Jni.JMethod setLang_mid8;
    private static readonly Caffeine.Jni.JMethod setDir_mid9;
    private static readonly Caffeine.Jni.JMethod getDir_mid10;
    private static readonly Caffeine.Jni.JMethod getLang_mid11;
    private static readonly Caffeine.Jni.JMethod getAttribute_mid12;
    private static readonly Caffeine.Jni.JMethod setAttribute_mid13;
    private static readonly Caffeine.Jni.JMethod removeAttribute_mid14;
    private static readonly Caffeine.Jni.JMethod getAttributeNS_mid15;
    private static readonly Caffeine.Jni.JMethod getAttributeNode_mid16;
    private static readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid17;
    private static readonly Caffeine.Jni.JMethod getElementsByTagName_mid18;
    private static readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid19;
    private static readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid20;
    private static readonly Caffeine.Jni.JMethod getTagName_mid21;
    private static readonly Caffeine.Jni.JMethod hasAttribute_mid22;
    private static readonly Caffeine.Jni.JMethod hasAttributeNS_mid23;
    private static readonly Caffeine.Jni.JMethod removeAttributeNS_mid24;
    private static readonly Caffeine.Jni.JMethod removeAttributeNode_mid25;
    private static readonly Caffeine.Jni.JMethod setAttributeNS_mid26;
    private static readonly Caffeine.Jni.JMethod setAttributeNode_mid27;
    private static readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid28;
    private static readonly Caffeine.Jni.JMethod setIdAttribute_mid29;
    private static readonly Caffeine.Jni.JMethod setIdAttributeNS_mid30;
    private static readonly Caffeine.Jni.JMethod setIdAttributeNode_mid31;
    private static readonly Caffeine.Jni.JMethod normalize_mid32;
    private static readonly Caffeine.Jni.JMethod isSupported_mid33;
    private static readonly Caffeine.Jni.JMethod getAttributes_mid34;
    private static readonly Caffeine.Jni.JMethod removeChild_mid35;
    private static readonly Caffeine.Jni.JMethod getLocalName_mid36;
    private static readonly Caffeine.Jni.JMethod appendChild_mid37;
    private static readonly Caffeine.Jni.JMethod setNodeValue_mid38;
    private static readonly Caffeine.Jni.JMethod cloneNode_mid39;
    private static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid40;
    private static readonly Caffeine.Jni.JMethod getBaseURI_mid41;
    private static readonly Caffeine.Jni.JMethod getChildNodes_mid42;
    private static readonly Caffeine.Jni.JMethod getFeature_mid43;
    private static readonly Caffeine.Jni.JMethod getFirstChild_mid44;
    private static readonly Caffeine.Jni.JMethod getLastChild_mid45;
    private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid46;
    private static readonly Caffeine.Jni.JMethod getNextSibling_mid47;
    private static readonly Caffeine.Jni.JMethod getNodeName_mid48;
    private static readonly Caffeine.Jni.JMethod getNodeType_mid49;
    private static readonly Caffeine.Jni.JMethod getNodeValue_mid50;
    private static readonly Caffeine.Jni.JMethod getOwnerDocument_mid51;
    private static readonly Caffeine.Jni.JMethod getParentNode_mid52;
    private static readonly Caffeine.Jni.JMethod getPrefix_mid53;
    private static readonly Caffeine.Jni.JMethod getPreviousSibling_mid54;
    private static readonly Caffeine.Jni.JMethod getTextContent_mid55;
    private static readonly Caffeine.Jni.JMethod getUserData_mid56;
    private static readonly Caffeine.Jni.JMethod hasAttributes_mid57;
    private static readonly Caffeine.Jni.JMethod hasChildNodes_mid58;
    private static readonly Caffeine.Jni.JMethod insertBefore_mid59;
    private static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid60;
    private static readonly Caffeine.Jni.JMethod isEqualNode_mid61;
    private static readonly Caffeine.Jni.JMethod isSameNode_mid62;
    private static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid63;
    private static readonly Caffeine.Jni.JMethod lookupPrefix_mid64;
    private static readonly Caffeine.Jni.JMethod replaceChild_mid65;
    private static readonly Caffeine.Jni.JMethod setPrefix_mid66;
    private static readonly Caffeine.Jni.JMethod setTextContent_mid67;
    private static readonly Caffeine.Jni.JMethod setUserData_mid68;
    
    /// <summary>
    /// C# runs this once, before the first instance is created or the JClass property is read.
    /// Every lookup goes through clazz, so the ForName call must come first. If any lookup throws,
    /// the runtime reports a TypeInitializationException and the whole type becomes unusable. One
    /// bad descriptor therefore breaks every method here, not only its own.
    /// </summary>
    static HTMLDivElementJNIImpl() {
      // The type name uses slashes instead of dots, the internal form used in JNI. The handles are
      // taken from the interface type rather than from a concrete class.
      clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLDivElement");
      // A descriptor lists the parameter types in parentheses, followed by the return type. For
      // example, "()Ljava/lang/String;" takes no parameters and returns a String, and
      // "(Ljava/lang/String;)V" on the next line takes one String and returns void.
      getAlign_mid0 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
      setAlign_mid1 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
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
      // Both name and descriptor are given because overloads share a name.
      // "(Ljava/lang/String;)Ljava/lang/String;" selects the form that takes one String and
      // returns one.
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
      hasAttribute_mid22 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
      hasAttributeNS_mid23 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
      removeAttributeNS_mid24 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
      // Object types in a descriptor are written as L, the slash-separated type name and a
      // semicolon, as with Attr here and Node further down.
      removeAttributeNode_mid25 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      setAttributeNS_mid26 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
      setAttributeNode_mid27 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      setAttributeNodeNS_mid28 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      // Z is the descriptor letter for a Java boolean, so this method takes a String and a boolean
      // and returns void; the matching wrapper passes a C# bool in that slot.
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
      // "(Z)Lorg/w3c/dom/Node;" is one boolean parameter returning a Node.
      cloneNode_mid39 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
      // S stands for a Java short, which is why the wrapper for this method uses CallShort rather
      // than CallObject.
      compareDocumentPosition_mid40 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
      getBaseURI_mid41 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
      getChildNodes_mid42 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
      getFeature_mid43 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
      getFirstChild_mid44 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
      getLastChild_mid45 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
      getNamespaceURI_mid46 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
      getNextSibling_mid47 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
      getNodeName_mid48 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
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
      // The last lookup. Its three object parameters line up, in the same order, with the three
      // arguments that setUserData forwards.
      setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
    }
    
    /// <summary>
    /// Wraps an existing Java object reference. No check is made here that the object implements
    /// HTMLDivElement; the base constructor receives the reference as given.
    /// </summary>
    public HTMLDivElementJNIImpl(Caffeine.Jni.JObject other) : 
        base(other) {
    }
    
    /// <summary>
    /// Exposes the type resolved by the static constructor. Reading this property also triggers
    /// that constructor if it has not run yet.
    /// </summary>
    public static Caffeine.Jni.JClass JClass {
      get {
        return clazz;
      }
    }
    
    /// <summary>
    /// Every String getter has this shape: CallObject runs the Java getter on this object, and the
    /// raw result is wrapped in a new java.lang.String proxy. Because of the new, two calls never
    /// return the same C# instance, even for an unchanged value.
    /// </summary>
    public java.lang.String getAlign() {
      java.lang.String @__return = new java.lang.String(getAlign_mid0.CallObject(this));
      return @__return;
    }
    
    /// <summary>
    /// Setters hand the argument object to CallVoid as is; nothing is converted, copied or checked
    /// on the C# side before the call.
    /// </summary>
    public void setAlign(java.lang.String arg0) {
      setAlign_mid1.CallVoid(this, arg0);
    }
    
    public java.lang.String getId() {
      java.lang.String @__return = new java.lang.String(getId_mid2.CallObject(this));
      return @__return;
    }
    
    public java.lang.String getClassName() {
      java.lang.String @__return = new java.lang.String(getClassName_mid3.CallObject(this));
      return @__return;
    }
    
    public void setId(java.lang.String arg0) {
      setId_mid4.CallVoid(this, arg0);
    }
    
    public java.lang.String getTitle() {
      java.lang.String @__return = new java.lang.String(getTitle_mid5.CallObject(this));
      return @__return;
    }
    
    public void setTitle(java.lang.String arg0) {
      setTitle_mid6.CallVoid(this, arg0);
    }
    
    public void setClassName(java.lang.String arg0) {
      setClassName_mid7.CallVoid(this, arg0);
    }
    
    public void setLang(java.lang.String arg0) {
      setLang_mid8.CallVoid(this, arg0);
    }
    
    public void setDir(java.lang.String arg0) {
      setDir_mid9.CallVoid(this, arg0);
    }
    
    public java.lang.String getDir() {
      java.lang.String @__return = new java.lang.String(getDir_mid10.CallObject(this));
      return @__return;
    }
    
    public java.lang.String getLang() {
      java.lang.String @__return = new java.lang.String(getLang_mid11.CallObject(this));
      return @__return;
    }
    
    /// <summary>
    /// Arguments follow the receiver in the same order as the Java parameters in the descriptor.
    /// </summary>
    public java.lang.String getAttribute(java.lang.String arg0) {
      java.lang.String @__return = new java.lang.String(getAttribute_mid12.CallObject(this, arg0));
      return @__return;
    }
    
    /// <summary>
    /// arg0 goes first and arg1 second, matching the descriptor order. Both are Strings, so the
    /// compiler would not catch a swap at a call site.
    /// </summary>
    public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
      setAttribute_mid13.CallVoid(this, arg0, arg1);
    }
    
    public void removeAttribute(java.lang.String arg0) {
      removeAttribute_mid14.CallVoid(this, arg0);
    }
    
    public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
      java.lang.String @__return = new java.lang.String(getAttributeNS_mid15.CallObject(this, arg0, arg1));
      return @__return;
    }
    
    /// <summary>
    /// Returns the concrete AttrJNIImpl proxy because the declared return type is Attr. The proxy
    /// class is fixed by the declared type, not by the runtime class of the Java object.
    /// </summary>
    public Attr getAttributeNode(java.lang.String arg0) {
      AttrJNIImpl @__return = new AttrJNIImpl(getAttributeNode_mid16.CallObject(this, arg0));
      return @__return;
    }
    
    public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
      AttrJNIImpl @__return = new AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, arg0, arg1));
      return @__return;
    }
    
    /// <summary>
    /// The returned list is wrapped in a NodeListJNIImpl. All matching of tag names happens inside
    /// the Java call; this method walks nothing itself.
    /// </summary>
    public NodeList getElementsByTagName(java.lang.String arg0) {
      NodeListJNIImpl @__return = new NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, arg0));
      return @__return;
    }
    
    public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
      NodeListJNIImpl @__return = new NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, arg0, arg1));
      return @__return;
    }
    
    /// <summary>
    /// TypeInfo results get the TypeInfoJNIImpl proxy, chosen by the declared type as elsewhere.
    /// </summary>
    public TypeInfo getSchemaTypeInfo() {
      TypeInfoJNIImpl @__return = new TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this));
      return @__return;
    }
    
    public java.lang.String getTagName() {
      java.lang.String @__return = new java.lang.String(getTagName_mid21.CallObject(this));
      return @__return;
    }
    
    /// <summary>
    /// Boolean results come straight back from CallBoolean, so unlike the object getters no wrapper
    /// is allocated.
    /// </summary>
    public bool hasAttribute(java.lang.String arg0) {
      bool @__return = hasAttribute_mid22.CallBoolean(this, arg0);
      return @__return;
    }
    
    public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
      bool @__return = hasAttributeNS_mid23.CallBoolean(this, arg0, arg1);
      return @__return;
    }
    
    public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
      removeAttributeNS_mid24.CallVoid(this, arg0, arg1);
    }
    
    /// <summary>
    /// The Attr argument is forwarded as the object it is. The result is always a new AttrJNIImpl,
    /// even when the Java method returns the same attribute that was passed in. Comparing arg0 and
    /// the result by C# reference equality therefore yields false.
    /// </summary>
    public Attr removeAttributeNode(Attr arg0) {
      AttrJNIImpl @__return = new AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, arg0));
      return @__return;
    }
    
    public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
      setAttributeNS_mid26.CallVoid(this, arg0, arg1, arg2);
    }
    
    public Attr setAttributeNode(Attr arg0) {
      AttrJNIImpl @__return = new AttrJNIImpl(setAttributeNode_mid27.CallObject(this, arg0));
      return @__return;
    }
    
    public Attr setAttributeNodeNS(Attr arg0) {
      AttrJNIImpl @__return = new AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, arg0));
      return @__return;
    }
    
    /// <summary>
    /// A C# bool fills the slot that the descriptor "(Ljava/lang/String;Z)V" marks as a Java
    /// boolean.
    /// </summary>
    public void setIdAttribute(java.lang.String arg0, bool arg1) {
      setIdAttribute_mid29.CallVoid(this, arg0, arg1);
    }
    
    public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
      setIdAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
    }
    
    public void setIdAttributeNode(Attr arg0, bool arg1) {
      setIdAttributeNode_mid31.CallVoid(this, arg0, arg1);
    }
    
    /// <summary>
    /// Takes no arguments and returns nothing, so CallVoid receives only the receiver.
    /// </summary>
    public void normalize() {
      normalize_mid32.CallVoid(this);
    }
    
    public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
      bool @__return = isSupported_mid33.CallBoolean(this, arg0, arg1);
      return @__return;
    }
    
    /// <summary>
    /// NamedNodeMap results get the NamedNodeMapJNIImpl proxy.
    /// </summary>
    public NamedNodeMap getAttributes() {
      NamedNodeMapJNIImpl @__return = new NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this));
      return @__return;
    }
    
    /// <summary>
    /// Node results from this method and from appendChild, cloneNode, insertBefore, replaceChild
    /// and the navigation getters are all wrapped as NodeJNIImpl. A returned element is therefore
    /// never an HTMLDivElementJNIImpl here, even when the Java object is an HTMLDivElement.
    /// </summary>
    public Node removeChild(Node arg0) {
      NodeJNIImpl @__return = new NodeJNIImpl(removeChild_mid35.CallObject(this, arg0));
      return @__return;
    }
    
    public java.lang.String getLocalName() {
      java.lang.String @__return = new java.lang.String(getLocalName_mid36.CallObject(this));
      return @__return;
    }
    
    public Node appendChild(Node arg0) {
      NodeJNIImpl @__return = new NodeJNIImpl(appendChild_mid37.CallObject(this, arg0));
      return @__return;
    }
    
    public void setNodeValue(java.lang.String arg0) {
      setNodeValue_mid38.CallVoid(this, arg0);
    }
    
    /// <summary>
    /// The bool selects a deep or shallow copy in DOM terms. The copy is a new Java node and comes
    /// back in a NodeJNIImpl proxy.
    /// </summary>
    public Node cloneNode(bool arg0) {
      NodeJNIImpl @__return = new NodeJNIImpl(cloneNode_mid39.CallObject(this, arg0));
      return @__return;
    }
    
    /// <summary>
    /// The short is the DOM bit set of document-position flags, returned unchanged without any
    /// decoding on the C# side.
    /// </summary>
    public short compareDocumentPosition(Node arg0) {
      short @__return = compareDocumentPosition_mid40.CallShort(this, arg0);
      return @__return;
    }
    
    public java.lang.String getBaseURI() {
      java.lang.String @__return = new java.lang.String(getBaseURI_mid41.CallObject(this));
      return @__return;
    }
    
    public NodeList getChildNodes() {
      NodeListJNIImpl @__return = new NodeListJNIImpl(getChildNodes_mid42.CallObject(this));
      return @__return;
    }
    
    /// <summary>
    /// getFeature and getUserData results are wrapped in a plain java.lang.Object proxy because the
    /// declared Java return type is Object; the caller has to recover any more specific type.
    /// </summary>
    public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
      java.lang.Object @__return = new java.lang.Object(getFeature_mid43.CallObject(this, arg0, arg1));
      return @__return;
    }
    
    public Node getFirstChild() {
      NodeJNIImpl @__return = new NodeJNIImpl(getFirstChild_mid44.CallObject(this));
      return @__return;
    }
    
    public Node getLastChild() {
      NodeJNIImpl @__return = new NodeJNIImpl(getLastChild_mid45.CallObject(this));
      return @__return;
    }
    
    public java.lang.String getNamespaceURI() {
      java.lang.String @__return = new java.lang.String(getNamespaceURI_mid46.CallObject(this));
      return @__return;
    }
    
    public Node getNextSibling() {
      NodeJNIImpl @__return = new NodeJNIImpl(getNextSibling_mid47.CallObject(this));
      return @__return;
    }
    
    public java.lang.String getNodeName() {
      java.lang.String @__return = new java.lang.String(getNodeName_mid48.CallObject(this));
      return @__return;
    }
    
    /// <summary>
    /// The node type comes back as a raw short; for an element node the DOM standard value is 1.
    /// </summary>
    public short getNodeType() {
      short @__return = getNodeType_mid49.CallShort(this);
      return @__return;
    }
    
    public java.lang.String getNodeValue() {
      java.lang.String @__return = new java.lang.String(getNodeValue_mid50.CallObject(this));
      return @__return;
    }
    
    /// <summary>
    /// The owner document gets its own proxy type, DocumentJNIImpl, rather than the NodeJNIImpl
    /// used for other node results.
    /// </summary>
    public Document getOwnerDocument() {
      DocumentJNIImpl @__return = new DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this));
      return @__return;
    }
    
    public Node getParentNode() {
      NodeJNIImpl @__return = new NodeJNIImpl(getParentNode_mid52.CallObject(this));
      return @__return;
    }
    
    public java.lang.String getPrefix() {
      java.lang.String @__return = new java.lang.String(getPrefix_mid53.CallObject(this));
      return @__return;
    }
    
    public Node getPreviousSibling() {
      NodeJNIImpl @__return = new NodeJNIImpl(getPreviousSibling_mid54.CallObject(this));
      return @__return;
    }
    
    public java.lang.String getTextContent() {
      java.lang.String @__return = new java.lang.String(getTextContent_mid55.CallObject(this));
      return @__return;
    }
    
    public java.lang.Object getUserData(java.lang.String arg0) {
      java.lang.Object @__return = new java.lang.Object(getUserData_mid56.CallObject(this, arg0));
      return @__return;
    }
    
    /// <summary>
    /// Takes no arguments; only the receiver is passed to CallBoolean.
    /// </summary>
    public bool hasAttributes() {
      bool @__return = hasAttributes_mid57.CallBoolean(this);
      return @__return;
    }
    
    public bool hasChildNodes() {
      bool @__return = hasChildNodes_mid58.CallBoolean(this);
      return @__return;
    }
    
    /// <summary>
    /// arg0 is the node to insert and arg1 the reference node, in the order the descriptor lists
    /// them. The proxy wraps whatever node the Java method returns.
    /// </summary>
    public Node insertBefore(Node arg0, Node arg1) {
      NodeJNIImpl @__return = new NodeJNIImpl(insertBefore_mid59.CallObject(this, arg0, arg1));
      return @__return;
    }
    
    public bool isDefaultNamespace(java.lang.String arg0) {
      bool @__return = isDefaultNamespace_mid60.CallBoolean(this, arg0);
      return @__return;
    }
    
    public bool isEqualNode(Node arg0) {
      bool @__return = isEqualNode_mid61.CallBoolean(this, arg0);
      return @__return;
    }
    
    public bool isSameNode(Node arg0) {
      bool @__return = isSameNode_mid62.CallBoolean(this, arg0);
      return @__return;
    }
    
    public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
      java.lang.String @__return = new java.lang.String(lookupNamespaceURI_mid63.CallObject(this, arg0));
      return @__return;
    }
    
    public java.lang.String lookupPrefix(java.lang.String arg0) {
      java.lang.String @__return = new java.lang.String(lookupPrefix_mid64.CallObject(this, arg0));
      return @__return;
    }
    
    /// <summary>
    /// Same ordering rule: following DOM order, arg0 is the new child and arg1 is the child being
    /// replaced.
    /// </summary>
    public Node replaceChild(Node arg0, Node arg1) {
      NodeJNIImpl @__return = new NodeJNIImpl(replaceChild_mid65.CallObject(this, arg0, arg1));
      return @__return;
    }
    
    public void setPrefix(java.lang.String arg0) {
      setPrefix_mid66.CallVoid(this, arg0);
    }
    
    public void setTextContent(java.lang.String arg0) {
      setTextContent_mid67.CallVoid(this, arg0);
    }
    
    /// <summary>
    /// The three arguments are forwarded in descriptor order: key, data object, then handler.
    /// Whatever value Java returns comes back wrapped as a java.lang.Object.
    /// </summary>
    public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
      java.lang.Object @__return = new java.lang.Object(setUserData_mid68.CallObject(this, arg0, arg1, arg2));
      return @__return;
    }
  }
}
