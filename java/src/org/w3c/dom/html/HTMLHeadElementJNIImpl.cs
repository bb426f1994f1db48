/*
 * Binds the C# head-element wrapper to the Java org/w3c/dom/html/HTMLHeadElement interface by
 * resolving the class once, plus a method handle for each forwarded DOM operation. The static
 * constructor looks up the class, then each method by name and JNI type descriptor. It stores the
 * results in static readonly fields, which the forwarding methods in the other part of this
 * partial class read on every call. Instances carry only the Java object reference handed to the
 * constructor, and all behaviour is delegated through the shared handles.
 */
namespace org.w3c.dom.html {
  sealed public partial class HTMLHeadElementJNIImpl : java.lang.Object, HTMLHeadElement, HTMLElement, Element, Node {
    /// <summary>
    /// Holds the interface class, not a concrete implementation class. Handles looked up from it
    /// are used to call methods on whatever Java object an instance wraps.
    /// </summary>
    static private readonly Caffeine.Jni.JClass clazz;
    /// <summary>
    /// These static readonly handles are assigned only in the static constructor and shared by
    /// every instance, so each handle is resolved once no matter how many wrappers exist.
    /// </summary>
    static private readonly Caffeine.Jni.JMethod getProfile_mid0;
    static private readonly Caffeine.Jni.JMethod setProfile_mid1;
    static private readonly Caffeine.Jni.JMethod getId_mid2;
    static private readonly Caffeine.Jni.JMethod getClassName_mid3;
    static private readonly Caffeine.Jni.JMethod setId_mid4;
    static private readonly Caffeine.Jni.JMethod getTitle_mid5;
    static private readonly Caffeine.Jni.JMethod setTitle_mid6;
    static private readonly Caffeine.Jni.JMethod setClassName_mid7;
    static private readonly Caffeine.Jni.JMethod setLang_mid8;
    static private readonly Caffeine.Jni.JMethod setDir_mid9;
    static private readonly Caffeine.Jni.JMethod getDir_mid10;
    static private readonly Caffeine.Jni.JMethod getLang_mid11;
    static private readonly Caffeine.Jni.JMethod getAttribute_mid12;
    static private readonly Caffeine.Jni.JMethod setAttribute_mid13;
    static private readonly Caffeine.Jni.JMethod removeAttribute_mid14;
    static private readonly Caffeine.Jni.JMethod getAttributeNS_mid15;
    static private readonly Caffeine.Jni.JMethod getAttributeNode_mid16;
    static private readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid17;
    static private readonly Caffeine.Jni.JMethod getElementsByTagName_mid18;
    static private readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid19;
    static private readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid20;
    static private readonly Caffeine.Jni.JMethod getTagName_mid21;
    static private readonly Caffeine.Jni.JMethod hasAttribute_mid22;
    static private readonly Caffeine.Jni.JMethod hasAttributeNS_mid23;
    static private readonly Caffeine.Jni.JMethod removeAttributeNS_mid24;
    static private readonly Caffeine.Jni.JMethod removeAttributeNode_mid25;
    static private readonly Caffeine.Jni.JMethod setAttributeNS_mid26;
    static private readonly Caffeine.Jni.JMethod setAttributeNode_mid27;
    static private readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid28;
    static private readonly Caffeine.Jni.JMethod setIdAttribute_mid29;
    static private readonly Caffeine.Jni.JMethod setIdAttributeNS_mid30;
    static private readonly Caffeine.Jni.JMethod setIdAttributeNode_mid31;
    static private readonly Caffeine.Jni.JMethod normalize_mid32;
    static private readonly Caffeine.Jni.JMethod isSupported_mid33;
    static private readonly Caffeine.Jni.JMethod getAttributes_mid34;
    static private readonly Caffeine.Jni.JMethod removeChild_mid35;
    static private readonly Caffeine.Jni.JMethod getLocalName_mid36;
    static private readonly Caffeine.Jni.JMethod appendChild_mid37;
    static private readonly Caffeine.Jni.JMethod setNodeValue_mid38;
    static private readonly Caffeine.Jni.JMethod cloneNode_mid39;
    static private readonly Caffeine.Jni.JMethod compareDocumentPosition_mid40;
    static private readonly Caffeine.Jni.JMethod getBaseURI_mid41;
    static private readonly Caffeine.Jni.JMethod getChildNodes_mid42;
    static private readonly Caffeine.Jni.JMethod getFeature_mid43;
    static private readonly Caffeine.Jni.JMethod getFirstChild_mid44;
    static private readonly Caffeine.Jni.JMethod getLastChild_mid45;
    static private readonly Caffeine.Jni.JMethod getNamespaceURI_mid46;
    static private readonly Caffeine.Jni.JMethod getNextSibling_mid47;
    static private readonly Caffeine.Jni.JMethod getNodeName_mid48;
    static private readonly Caffeine.Jni.JMethod getNodeType_mid49;
    static private readonly Caffeine.Jni.JMethod getNodeValue_mid50;
    static private readonly Caffeine.Jni.JMethod getOwnerDocument_mid51;
    static private readonly Caffeine.Jni.JMethod getParentNode_mid52;
    static private readonly Caffeine.Jni.JMethod getPrefix_mid53;
    static private readonly Caffeine.Jni.JMethod getPreviousSibling_mid54;
    static private readonly Caffeine.Jni.JMethod getTextContent_mid55;
    static private readonly Caffeine.Jni.JMethod getUserData_mid56;
    static private readonly Caffeine.Jni.JMethod hasAttributes_mid57;
    static private readonly Caffeine.Jni.JMethod hasChildNodes_mid58;
    static private readonly Caffeine.Jni.JMethod insertBefore_mid59;
    static private readonly Caffeine.Jni.JMethod isDefaultNamespace_mid60;
    static private readonly Caffeine.Jni.JMethod isEqualNode_mid61;
    static private readonly Caffeine.Jni.JMethod isSameNode_mid62;
    static private readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid63;
    static private readonly Caffeine.Jni.JMethod lookupPrefix_mid64;
    static private readonly Caffeine.Jni.JMethod replaceChild_mid65;
    static private readonly Caffeine.Jni.JMethod setPrefix_mid66;
    static private readonly Caffeine.Jni.JMethod setTextContent_mid67;
    static private readonly Caffeine.Jni.JMethod setUserData_mid68;

    /// <summary>
    /// The runtime runs this once, before the first instance is built or the JClass property is
    /// read, so the forwarding methods only ever read handles already assigned here.
    /// </summary>
    static HTMLHeadElementJNIImpl() {
      // The class has to be resolved first because every GetMethod call below is made on it. The
      // slash-separated form is the JNI internal name for org.w3c.dom.html.HTMLHeadElement.
      clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLHeadElement");
      // Each lookup pairs a method name with its JNI descriptor: parameters in parentheses, then
      // the return type. Here, () and Ljava/lang/String; mean no arguments and a String result.
      // The pair has to match the Java declaration for the lookup to find that method.
      getProfile_mid0 = clazz.GetMethod("getProfile", "()Ljava/lang/String;");
      // V means a void return, which is why the matching setter calls this handle with CallVoid.
      setProfile_mid1 = clazz.GetMethod("setProfile", "(Ljava/lang/String;)V");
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
      // Descriptor return types line up with the Call variant each forwarding method uses: an
      // object return such as String pairs with CallObject.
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
      // Z is the JNI boolean, matching the CallBoolean used by hasAttribute.
      hasAttribute_mid22 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
      hasAttributeNS_mid23 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
      removeAttributeNS_mid24 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
      // Attr and Node parameters and results use the interface descriptors, such as
      // Lorg/w3c/dom/Attr;, so any DOM implementation object fits the call.
      removeAttributeNode_mid25 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      // Three String parameters in a row: namespace URI, qualified name and value.
      setAttributeNS_mid26 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
      setAttributeNode_mid27 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      setAttributeNodeNS_mid28 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      // (Ljava/lang/String;Z)V reads as a String, then a boolean, returning void; these are the
      // name and isId flag that setIdAttribute passes.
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
      // The single Z parameter is the deep-clone flag, and the result is declared as Node.
      cloneNode_mid39 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
      // S is the JNI short, which is why compareDocumentPosition and getNodeType use CallShort.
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
      // Three parameters (String key, Object data, UserDataHandler) and an Object result, which is
      // the previously stored data.
      setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
    }

    /// <summary>
    /// Wraps an existing Java reference. The caller has to pass an object that implements
    /// HTMLHeadElement, because every handle above was resolved from that interface.
    /// </summary>
    public HTMLHeadElementJNIImpl(Caffeine.Jni.JObject other) : base(other) {
    }

    /// <summary>
    /// Exposes the resolved interface class; reading it runs the static constructor first if that
    /// has not happened yet.
    /// </summary>
    static public Caffeine.Jni.JClass JClass {
      get { return clazz; }
    }
  }
}
