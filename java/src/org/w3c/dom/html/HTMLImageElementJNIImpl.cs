/*
 * Wraps a Java object that implements org/w3c/dom/html/HTMLImageElement so C# code can call its
 * image, HTML element, DOM element and DOM node methods through JNI. A static constructor resolves
 * the Java class once and caches one method handle per Java method, each found by name and JNI
 * type descriptor. Every public method then forwards to its cached handle with this instance as
 * the receiver and passes its arguments through unchanged. Java object results come back in a
 * newly built C# wrapper of the matching type, such as java.lang.String, AttrJNIImpl or
 * NodeJNIImpl, while bool and short results are returned as plain values.
 */
using System;

namespace org.w3c.dom.html {

/// <summary>
/// JNI implementation of HTMLImageElement
/// 
/// </summary>
public sealed class HTMLImageElementJNIImpl : global::java.lang.Object, HTMLImageElement, HTMLElement, Element, Node {
    /// <summary>
    /// Wraps a Java reference that already exists; the body makes no JNI call of its own and only
    /// hands the reference to the base java.lang.Object constructor.
    /// </summary>
    public HTMLImageElementJNIImpl (Caffeine.Jni.JObject other)
    : base (other) {}

    /// <summary>
    /// Class handle for the Java HTMLImageElement type. It is set once in the static constructor
    /// and used there to look up all 93 method handles below.
    /// </summary>
    private static readonly Caffeine.Jni.JClass clazz;
    
    /// <summary>
    /// Reading this property runs the static constructor first if it has not yet run, so callers
    /// get the handle found by ForName.
    /// </summary>
    public static Caffeine.Jni.JClass JClass {
      get { return clazz; }
    }
    
    /// <summary>
    /// Cached Java method handles, one per forwarded method, numbered 0 to 92 in the order the
    /// static constructor looks them up. Being static, they are shared by all wrapper instances.
    /// Being readonly, only the static constructor can assign them.
    /// </summary>
    private static readonly Caffeine.Jni.JMethod getName_mid0;
    private static readonly Caffeine.Jni.JMethod setName_mid1;
    private static readonly Caffeine.Jni.JMethod getHeight_mid2;
    private static readonly Caffeine.Jni.JMethod getWidth_mid3;
    private static readonly Caffeine.Jni.JMethod getBorder_mid4;
    private static readonly Caffeine.Jni.JMethod setBorder_mid5;
    private static readonly Caffeine.Jni.JMethod setHeight_mid6;
    private static readonly Caffeine.Jni.JMethod setWidth_mid7;
    private static readonly Caffeine.Jni.JMethod getAlign_mid8;
    private static readonly Caffeine.Jni.JMethod getAlt_mid9;
    private static readonly Caffeine.Jni.JMethod getHspace_mid10;
    private static readonly Caffeine.Jni.JMethod getVspace_mid11;
    private static readonly Caffeine.Jni.JMethod setAlign_mid12;
    private static readonly Caffeine.Jni.JMethod setAlt_mid13;
    private static readonly Caffeine.Jni.JMethod setHspace_mid14;
    private static readonly Caffeine.Jni.JMethod setVspace_mid15;
    private static readonly Caffeine.Jni.JMethod getLongDesc_mid16;
    private static readonly Caffeine.Jni.JMethod getSrc_mid17;
    private static readonly Caffeine.Jni.JMethod setLongDesc_mid18;
    private static readonly Caffeine.Jni.JMethod setSrc_mid19;
    private static readonly Caffeine.Jni.JMethod getIsMap_mid20;
    private static readonly Caffeine.Jni.JMethod getLowSrc_mid21;
    private static readonly Caffeine.Jni.JMethod getUseMap_mid22;
    private static readonly Caffeine.Jni.JMethod setIsMap_mid23;
    private static readonly Caffeine.Jni.JMethod setLowSrc_mid24;
    private static readonly Caffeine.Jni.JMethod setUseMap_mid25;
    /// <summary>
    /// By name, handles 26 to 35 match the DOM HTMLElement members, and from here to 55 they match
    /// DOM Element members.
    /// </summary>
    private static readonly Caffeine.Jni.JMethod getId_mid26;
    private static readonly Caffeine.Jni.JMethod getClassName_mid27;
    private static readonly Caffeine.Jni.JMethod setId_mid28;
    private static readonly Caffeine.Jni.JMethod getTitle_mid29;
    private static readonly Caffeine.Jni.JMethod setTitle_mid30;
    private static readonly Caffeine.Jni.JMethod setClassName_mid31;
    private static readonly Caffeine.Jni.JMethod setLang_mid32;
    private static readonly Caffeine.Jni.JMethod setDir_mid33;
    private static readonly Caffeine.Jni.JMethod getDir_mid34;
    private static readonly Caffeine.Jni.JMethod getLang_mid35;
    private static readonly Caffeine.Jni.JMethod getAttribute_mid36;
    private static readonly Caffeine.Jni.JMethod setAttribute_mid37;
    private static readonly Caffeine.Jni.JMethod removeAttribute_mid38;
    private static readonly Caffeine.Jni.JMethod getAttributeNS_mid39;
    private static readonly Caffeine.Jni.JMethod getAttributeNode_mid40;
    private static readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid41;
    private static readonly Caffeine.Jni.JMethod getElementsByTagName_mid42;
    private static readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid43;
    private static readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid44;
    private static readonly Caffeine.Jni.JMethod getTagName_mid45;
    private static readonly Caffeine.Jni.JMethod hasAttribute_mid46;
    private static readonly Caffeine.Jni.JMethod hasAttributeNS_mid47;
    private static readonly Caffeine.Jni.JMethod removeAttributeNS_mid48;
    private static readonly Caffeine.Jni.JMethod removeAttributeNode_mid49;
    private static readonly Caffeine.Jni.JMethod setAttributeNS_mid50;
    private static readonly Caffeine.Jni.JMethod setAttributeNode_mid51;
    private static readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid52;
    private static readonly Caffeine.Jni.JMethod setIdAttribute_mid53;
    private static readonly Caffeine.Jni.JMethod setIdAttributeNS_mid54;
    private static readonly Caffeine.Jni.JMethod setIdAttributeNode_mid55;
    /// <summary>
    /// Handles from normalize_mid56 on match DOM Node members, all resolved on the same
    /// HTMLImageElement class.
    /// </summary>
    private static readonly Caffeine.Jni.JMethod normalize_mid56;
    private static readonly Caffeine.Jni.JMethod isSupported_mid57;
    private static readonly Caffeine.Jni.JMethod getAttributes_mid58;
    private static readonly Caffeine.Jni.JMethod removeChild_mid59;
    private static readonly Caffeine.Jni.JMethod getLocalName_mid60;
    private static readonly Caffeine.Jni.JMethod appendChild_mid61;
    private static readonly Caffeine.Jni.JMethod setNodeValue_mid62;
    private static readonly Caffeine.Jni.JMethod cloneNode_mid63;
    private static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid64;
    private static readonly Caffeine.Jni.JMethod getBaseURI_mid65;
    private static readonly Caffeine.Jni.JMethod getChildNodes_mid66;
    private static readonly Caffeine.Jni.JMethod getFeature_mid67;
    private static readonly Caffeine.Jni.JMethod getFirstChild_mid68;
    private static readonly Caffeine.Jni.JMethod getLastChild_mid69;
    private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid70;
    private static readonly Caffeine.Jni.JMethod getNextSibling_mid71;
    private static readonly Caffeine.Jni.JMethod getNodeName_mid72;
    private static readonly Caffeine.Jni.JMethod getNodeType_mid73;
    private static readonly Caffeine.Jni.JMethod getNodeValue_mid74;
    private static readonly Caffeine.Jni.JMethod getOwnerDocument_mid75;
    private static readonly Caffeine.Jni.JMethod getParentNode_mid76;
    private static readonly Caffeine.Jni.JMethod getPrefix_mid77;
    private static readonly Caffeine.Jni.JMethod getPreviousSibling_mid78;
    private static readonly Caffeine.Jni.JMethod getTextContent_mid79;
    private static readonly Caffeine.Jni.JMethod getUserData_mid80;
    private static readonly Caffeine.Jni.JMethod hasAttributes_mid81;
    private static readonly Caffeine.Jni.JMethod hasChildNodes_mid82;
    private static readonly Caffeine.Jni.JMethod insertBefore_mid83;
    private static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid84;
    private static readonly Caffeine.Jni.JMethod isEqualNode_mid85;
    private static readonly Caffeine.Jni.JMethod isSameNode_mid86;
    private static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid87;
    private static readonly Caffeine.Jni.JMethod lookupPrefix_mid88;
    private static readonly Caffeine.Jni.JMethod replaceChild_mid89;
    private static readonly Caffeine.Jni.JMethod setPrefix_mid90;
    private static readonly Caffeine.Jni.JMethod setTextContent_mid91;
    private static readonly Caffeine.Jni.JMethod setUserData_mid92;
    
    /// <summary>
    /// C# runs this once, before any instance is built or any static member is read, so every
    /// wrapper method can rely on its handle being set. If ForName or any GetMethod call throws,
    /// the type fails to initialize and later uses raise TypeInitializationException.
    /// </summary>
    static HTMLImageElementJNIImpl () {
      // JNI class names use slashes rather than dots between package parts.
      clazz = Caffeine.Jni.JClass.ForName ("org/w3c/dom/html/HTMLImageElement");
      // A JNI signature lists the argument types in parentheses and then the return type. Here
      // "()Ljava/lang/String;" means no arguments and a java.lang.String result, which matches
      // getName. A name or descriptor that matches no Java method makes the lookup fail.
      getName_mid0 = clazz.GetMethod ("getName", "()Ljava/lang/String;");
      // "(Ljava/lang/String;)V" means one String argument and a void result, the shape shared by
      // the single-value setters.
      setName_mid1 = clazz.GetMethod ("setName", "(Ljava/lang/String;)V");
      getHeight_mid2 = clazz.GetMethod ("getHeight", "()Ljava/lang/String;");
      getWidth_mid3 = clazz.GetMethod ("getWidth", "()Ljava/lang/String;");
      getBorder_mid4 = clazz.GetMethod ("getBorder", "()Ljava/lang/String;");
      setBorder_mid5 = clazz.GetMethod ("setBorder", "(Ljava/lang/String;)V");
      setHeight_mid6 = clazz.GetMethod ("setHeight", "(Ljava/lang/String;)V");
      setWidth_mid7 = clazz.GetMethod ("setWidth", "(Ljava/lang/String;)V");
      getAlign_mid8 = clazz.GetMethod ("getAlign", "()Ljava/lang/String;");
      getAlt_mid9 = clazz.GetMethod ("getAlt", "()Ljava/lang/String;");
      getHspace_mid10 = clazz.GetMethod ("getHspace", "()Ljava/lang/String;");
      getVspace_mid11 = clazz.GetMethod ("getVspace", "()Ljava/lang/String;");
      setAlign_mid12 = clazz.GetMethod ("setAlign", "(Ljava/lang/String;)V");
      setAlt_mid13 = clazz.GetMethod ("setAlt", "(Ljava/lang/String;)V");
      setHspace_mid14 = clazz.GetMethod ("setHspace", "(Ljava/lang/String;)V");
      setVspace_mid15 = clazz.GetMethod ("setVspace", "(Ljava/lang/String;)V");
      getLongDesc_mid16 = clazz.GetMethod ("getLongDesc", "()Ljava/lang/String;");
      getSrc_mid17 = clazz.GetMethod ("getSrc", "()Ljava/lang/String;");
      setLongDesc_mid18 = clazz.GetMethod ("setLongDesc", "(Ljava/lang/String;)V");
      setSrc_mid19 = clazz.GetMethod ("setSrc", "(Ljava/lang/String;)V");
      // "Z" is the JNI code for boolean, so this handle is read with CallBoolean rather than
      // CallObject.
      getIsMap_mid20 = clazz.GetMethod ("getIsMap", "()Z");
      getLowSrc_mid21 = clazz.GetMethod ("getLowSrc", "()Ljava/lang/String;");
      getUseMap_mid22 = clazz.GetMethod ("getUseMap", "()Ljava/lang/String;");
      // "(Z)V": one boolean argument and no result, matching setIsMap(bool).
      setIsMap_mid23 = clazz.GetMethod ("setIsMap", "(Z)V");
      setLowSrc_mid24 = clazz.GetMethod ("setLowSrc", "(Ljava/lang/String;)V");
      setUseMap_mid25 = clazz.GetMethod ("setUseMap", "(Ljava/lang/String;)V");
      getId_mid26 = clazz.GetMethod ("getId", "()Ljava/lang/String;");
      getClassName_mid27 = clazz.GetMethod ("getClassName", "()Ljava/lang/String;");
      setId_mid28 = clazz.GetMethod ("setId", "(Ljava/lang/String;)V");
      getTitle_mid29 = clazz.GetMethod ("getTitle", "()Ljava/lang/String;");
      setTitle_mid30 = clazz.GetMethod ("setTitle", "(Ljava/lang/String;)V");
      setClassName_mid31 = clazz.GetMethod ("setClassName", "(Ljava/lang/String;)V");
      setLang_mid32 = clazz.GetMethod ("setLang", "(Ljava/lang/String;)V");
      setDir_mid33 = clazz.GetMethod ("setDir", "(Ljava/lang/String;)V");
      getDir_mid34 = clazz.GetMethod ("getDir", "()Ljava/lang/String;");
      getLang_mid35 = clazz.GetMethod ("getLang", "()Ljava/lang/String;");
      // One String in and one String out. The call in getAttribute must pass exactly one argument.
      getAttribute_mid36 = clazz.GetMethod ("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
      setAttribute_mid37 = clazz.GetMethod ("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
      removeAttribute_mid38 = clazz.GetMethod ("removeAttribute", "(Ljava/lang/String;)V");
      // Two String parameters and then a String result, so getAttributeNS must pass arg0 and arg1
      // in that order.
      getAttributeNS_mid39 = clazz.GetMethod ("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
      // The return type is given by its full JNI name, org/w3c/dom/Attr. The C# side wraps that
      // result in AttrJNIImpl.
      getAttributeNode_mid40 = clazz.GetMethod ("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
      getAttributeNodeNS_mid41 = clazz.GetMethod ("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
      getElementsByTagName_mid42 = clazz.GetMethod ("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
      getElementsByTagNameNS_mid43 = clazz.GetMethod ("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
      getSchemaTypeInfo_mid44 = clazz.GetMethod ("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
      getTagName_mid45 = clazz.GetMethod ("getTagName", "()Ljava/lang/String;");
      hasAttribute_mid46 = clazz.GetMethod ("hasAttribute", "(Ljava/lang/String;)Z");
      hasAttributeNS_mid47 = clazz.GetMethod ("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
      removeAttributeNS_mid48 = clazz.GetMethod ("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
      removeAttributeNode_mid49 = clazz.GetMethod ("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      // Three String parameters and a void result; setAttributeNS passes arg0, arg1 and arg2 in
      // this order.
      setAttributeNS_mid50 = clazz.GetMethod ("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
      setAttributeNode_mid51 = clazz.GetMethod ("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      setAttributeNodeNS_mid52 = clazz.GetMethod ("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      // Mixed descriptor: a String followed by a boolean, with a void result.
      setIdAttribute_mid53 = clazz.GetMethod ("setIdAttribute", "(Ljava/lang/String;Z)V");
      setIdAttributeNS_mid54 = clazz.GetMethod ("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
      setIdAttributeNode_mid55 = clazz.GetMethod ("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
      normalize_mid56 = clazz.GetMethod ("normalize", "()V");
      isSupported_mid57 = clazz.GetMethod ("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
      getAttributes_mid58 = clazz.GetMethod ("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
      removeChild_mid59 = clazz.GetMethod ("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      getLocalName_mid60 = clazz.GetMethod ("getLocalName", "()Ljava/lang/String;");
      appendChild_mid61 = clazz.GetMethod ("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      setNodeValue_mid62 = clazz.GetMethod ("setNodeValue", "(Ljava/lang/String;)V");
      cloneNode_mid63 = clazz.GetMethod ("cloneNode", "(Z)Lorg/w3c/dom/Node;");
      // "S" is JNI short. This handle and getNodeType's are the only ones read with CallShort.
      compareDocumentPosition_mid64 = clazz.GetMethod ("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
      getBaseURI_mid65 = clazz.GetMethod ("getBaseURI", "()Ljava/lang/String;");
      getChildNodes_mid66 = clazz.GetMethod ("getChildNodes", "()Lorg/w3c/dom/NodeList;");
      // The result is declared as plain java.lang.Object, so the C# method can only wrap it in the
      // base java.lang.Object type.
      getFeature_mid67 = clazz.GetMethod ("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
      getFirstChild_mid68 = clazz.GetMethod ("getFirstChild", "()Lorg/w3c/dom/Node;");
      getLastChild_mid69 = clazz.GetMethod ("getLastChild", "()Lorg/w3c/dom/Node;");
      getNamespaceURI_mid70 = clazz.GetMethod ("getNamespaceURI", "()Ljava/lang/String;");
      getNextSibling_mid71 = clazz.GetMethod ("getNextSibling", "()Lorg/w3c/dom/Node;");
      getNodeName_mid72 = clazz.GetMethod ("getNodeName", "()Ljava/lang/String;");
      getNodeType_mid73 = clazz.GetMethod ("getNodeType", "()S");
      getNodeValue_mid74 = clazz.GetMethod ("getNodeValue", "()Ljava/lang/String;");
      getOwnerDocument_mid75 = clazz.GetMethod ("getOwnerDocument", "()Lorg/w3c/dom/Document;");
      getParentNode_mid76 = clazz.GetMethod ("getParentNode", "()Lorg/w3c/dom/Node;");
      getPrefix_mid77 = clazz.GetMethod ("getPrefix", "()Ljava/lang/String;");
      getPreviousSibling_mid78 = clazz.GetMethod ("getPreviousSibling", "()Lorg/w3c/dom/Node;");
      getTextContent_mid79 = clazz.GetMethod ("getTextContent", "()Ljava/lang/String;");
      // Same plain Object result as getFeature, wrapped the same way.
      getUserData_mid80 = clazz.GetMethod ("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
      hasAttributes_mid81 = clazz.GetMethod ("hasAttributes", "()Z");
      hasChildNodes_mid82 = clazz.GetMethod ("hasChildNodes", "()Z");
      insertBefore_mid83 = clazz.GetMethod ("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      isDefaultNamespace_mid84 = clazz.GetMethod ("isDefaultNamespace", "(Ljava/lang/String;)Z");
      isEqualNode_mid85 = clazz.GetMethod ("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
      isSameNode_mid86 = clazz.GetMethod ("isSameNode", "(Lorg/w3c/dom/Node;)Z");
      lookupNamespaceURI_mid87 = clazz.GetMethod ("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
      lookupPrefix_mid88 = clazz.GetMethod ("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
      replaceChild_mid89 = clazz.GetMethod ("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
      setPrefix_mid90 = clazz.GetMethod ("setPrefix", "(Ljava/lang/String;)V");
      setTextContent_mid91 = clazz.GetMethod ("setTextContent", "(Ljava/lang/String;)V");
      // Widest signature here: a String, an Object and a UserDataHandler in, and an Object out.
      setUserData_mid92 = clazz.GetMethod ("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
    }

    /// <summary>
    /// Calls Java getName on the wrapped object and wraps the returned reference in a new
    /// java.lang.String. Each call builds a fresh C# wrapper.
    /// </summary>
    public global::java.lang.String getName () {
      global::java.lang.String var = new global::java.lang.String (getName_mid0.CallObject (this));
      return var;
    }

    /// <summary>
    /// Forwards arg0 to Java setName through CallVoid and returns nothing. No check on arg0 is made
    /// here.
    /// </summary>
    public  void setName (global::java.lang.String arg0) {
      setName_mid1.CallVoid (this, arg0);
    }

    /// <summary>
    /// Height comes back as a Java string rather than a number, as its descriptor shows. Callers
    /// that need a number must parse it themselves.
    /// </summary>
    public global::java.lang.String getHeight () {
      global::java.lang.String var = new global::java.lang.String (getHeight_mid2.CallObject (this));
      return var;
    }

    /// <summary>
    /// Width uses the same string form as height.
    /// </summary>
    public global::java.lang.String getWidth () {
      global::java.lang.String var = new global::java.lang.String (getWidth_mid3.CallObject (this));
      return var;
    }

    /// <summary>
    /// Border is read as a string, like the other size attributes.
    /// </summary>
    public global::java.lang.String getBorder () {
      global::java.lang.String var = new global::java.lang.String (getBorder_mid4.CallObject (this));
      return var;
    }

    /// <summary>
    /// Border is written as a string. This method neither checks nor converts the value.
    /// </summary>
    public  void setBorder (global::java.lang.String arg0) {
      setBorder_mid5.CallVoid (this, arg0);
    }

    /// <summary>
    /// Height is set as a string, matching what getHeight returns.
    /// </summary>
    public  void setHeight (global::java.lang.String arg0) {
      setHeight_mid6.CallVoid (this, arg0);
    }

    /// <summary>
    /// Width is set as a string, matching what getWidth returns.
    /// </summary>
    public  void setWidth (global::java.lang.String arg0) {
      setWidth_mid7.CallVoid (this, arg0);
    }

    /// <summary>
    /// Alignment is returned as a string wrapped in a new java.lang.String.
    /// </summary>
    public global::java.lang.String getAlign () {
      global::java.lang.String var = new global::java.lang.String (getAlign_mid8.CallObject (this));
      return var;
    }

    /// <summary>
    /// Alternate text is returned as a string wrapped in a new java.lang.String.
    /// </summary>
    public global::java.lang.String getAlt () {
      global::java.lang.String var = new global::java.lang.String (getAlt_mid9.CallObject (this));
      return var;
    }

    /// <summary>
    /// Horizontal space comes back as a string, not a number.
    /// </summary>
    public global::java.lang.String getHspace () {
      global::java.lang.String var = new global::java.lang.String (getHspace_mid10.CallObject (this));
      return var;
    }

    /// <summary>
    /// Vertical space comes back as a string, not a number.
    /// </summary>
    public global::java.lang.String getVspace () {
      global::java.lang.String var = new global::java.lang.String (getVspace_mid11.CallObject (this));
      return var;
    }

    /// <summary>
    /// Forwards the alignment string unchanged.
    /// </summary>
    public void setAlign (global::java.lang.String arg0) {
      setAlign_mid12.CallVoid (this, arg0);
    }

    /// <summary>
    /// Forwards the alternate text unchanged.
    /// </summary>
    public  void setAlt (global::java.lang.String arg0) {
      setAlt_mid13.CallVoid (this, arg0);
    }

    /// <summary>
    /// The space value goes to Java as a string, so no numeric range is checked on the C# side.
    /// </summary>
    public  void setHspace (global::java.lang.String arg0) {
      setHspace_mid14.CallVoid (this, arg0);
    }

    /// <summary>
    /// Same string path as setHspace.
    /// </summary>
    public  void setVspace (global::java.lang.String arg0) {
      setVspace_mid15.CallVoid (this, arg0);
    }

    /// <summary>
    /// Returns the Java value wrapped in a new java.lang.String.
    /// </summary>
    public global::java.lang.String getLongDesc () {
      global::java.lang.String var = new global::java.lang.String (getLongDesc_mid16.CallObject (this));
      return var;
    }

    /// <summary>
    /// Returns the source string that the Java object holds, wrapped and otherwise unchanged.
    /// </summary>
    public global::java.lang.String getSrc () {
      global::java.lang.String var = new global::java.lang.String (getSrc_mid17.CallObject (this));
      return var;
    }

    /// <summary>
    /// Forwards arg0 to Java setLongDesc.
    /// </summary>
    public  void setLongDesc (global::java.lang.String arg0) {
      setLongDesc_mid18.CallVoid (this, arg0);
    }

    /// <summary>
    /// Forwards arg0 to Java setSrc. Any handling of the new source is done on the Java side.
    /// </summary>
    public void setSrc (global::java.lang.String arg0) {
      setSrc_mid19.CallVoid (this, arg0);
    }

    /// <summary>
    /// The boolean is read directly with CallBoolean and returned without a wrapper, unlike the
    /// string getters.
    /// </summary>
    public  bool getIsMap () {
      bool var = getIsMap_mid20.CallBoolean (this);
      return var;
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public global::java.lang.String getLowSrc () {
      global::java.lang.String var = new global::java.lang.String (getLowSrc_mid21.CallObject (this));
      return var;
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public global::java.lang.String getUseMap () {
      global::java.lang.String var = new global::java.lang.String (getUseMap_mid22.CallObject (this));
      return var;
    }

    /// <summary>
    /// Passes a C# bool to the handle whose descriptor is "(Z)V".
    /// </summary>
    public  void setIsMap (bool arg0) {
      setIsMap_mid23.CallVoid (this, arg0);
    }

    /// <summary>
    /// Forwards arg0 to Java setLowSrc.
    /// </summary>
    public  void setLowSrc (global::java.lang.String arg0) {
      setLowSrc_mid24.CallVoid (this, arg0);
    }

    /// <summary>
    /// Forwards arg0 to Java setUseMap.
    /// </summary>
    public  void setUseMap (global::java.lang.String arg0) {
      setUseMap_mid25.CallVoid (this, arg0);
    }

    /// <summary>
    /// First of the HTMLElement-level getters. Like the image getters, it returns a newly wrapped
    /// java.lang.String.
    /// </summary>
    public global::java.lang.String getId () {
      global::java.lang.String var = new global::java.lang.String (getId_mid26.CallObject (this));
      return var;
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public global::java.lang.String getClassName () {
      global::java.lang.String var = new global::java.lang.String (getClassName_mid27.CallObject (this));
      return var;
    }

    /// <summary>
    /// Forwards arg0 to Java setId.
    /// </summary>
    public void setId (global::java.lang.String arg0) {
      setId_mid28.CallVoid (this, arg0);
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public  global::java.lang.String getTitle () {
      global::java.lang.String var = new global::java.lang.String (getTitle_mid29.CallObject (this));
      return var;
    }

    /// <summary>
    /// Forwards arg0 to Java setTitle.
    /// </summary>
    public  void setTitle (global::java.lang.String arg0) {
      setTitle_mid30.CallVoid (this, arg0);
    }

    /// <summary>
    /// Forwards arg0 to Java setClassName.
    /// </summary>
    public  void setClassName (global::java.lang.String arg0) {
      setClassName_mid31.CallVoid (this, arg0);
    }

    /// <summary>
    /// Forwards arg0 to Java setLang.
    /// </summary>
    public  void setLang (global::java.lang.String arg0) {
      setLang_mid32.CallVoid (this, arg0);
    }

    /// <summary>
    /// Forwards arg0 to Java setDir.
    /// </summary>
    public  void setDir (global::java.lang.String arg0) {
      setDir_mid33.CallVoid (this, arg0);
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public  global::java.lang.String getDir () {
      global::java.lang.String var = new global::java.lang.String (getDir_mid34.CallObject (this));
      return var;
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public  global::java.lang.String getLang () {
      global::java.lang.String var = new global::java.lang.String (getLang_mid35.CallObject (this));
      return var;
    }

    /// <summary>
    /// Passes the attribute name through and wraps the Java string result.
    /// </summary>
    public  global::java.lang.String getAttribute (global::java.lang.String arg0) {
      global::java.lang.String var = new global::java.lang.String (getAttribute_mid36.CallObject (this, arg0));
      return var;
    }

    /// <summary>
    /// arg0 and arg1 reach Java in this order, matching the two String slots in the descriptor.
    /// </summary>
    public void setAttribute (global::java.lang.String arg0, global::java.lang.String arg1) {
      setAttribute_mid37.CallVoid (this, arg0, arg1);
    }

    /// <summary>
    /// Forwards the single name argument; nothing is returned.
    /// </summary>
    public void removeAttribute (global::java.lang.String arg0) {
      removeAttribute_mid38.CallVoid (this, arg0);
    }

    /// <summary>
    /// Both strings go to Java in the order given, and the string result is wrapped.
    /// </summary>
    public global::java.lang.String getAttributeNS (global::java.lang.String arg0, global::java.lang.String arg1) {
      global::java.lang.String var = new global::java.lang.String (getAttributeNS_mid39.CallObject (this, arg0, arg1));
      return var;
    }
    
    /// <summary>
    /// Wraps the Java Attr result in a new AttrJNIImpl and returns it through the Attr interface.
    /// </summary>
    public Attr getAttributeNode (global::java.lang.String arg0) {
      Attr var = new AttrJNIImpl (getAttributeNode_mid40.CallObject (this, arg0));
      return var;
    }

    /// <summary>
    /// Same wrapping as getAttributeNode, but with two string arguments.
    /// </summary>
    public Attr getAttributeNodeNS (global::java.lang.String arg0, global::java.lang.String arg1) {
      Attr var = new AttrJNIImpl (getAttributeNodeNS_mid41.CallObject (this, arg0, arg1));
      return var;
    }

    /// <summary>
    /// Wraps the Java NodeList result in a new NodeListJNIImpl.
    /// </summary>
    public  NodeList getElementsByTagName (global::java.lang.String arg0) {
      NodeList var = new NodeListJNIImpl (getElementsByTagName_mid42.CallObject (this, arg0));
      return var;
    }

    /// <summary>
    /// Two string arguments in order, with the NodeList result wrapped in NodeListJNIImpl.
    /// </summary>
    public  NodeList getElementsByTagNameNS (global::java.lang.String arg0, 
      global::java.lang.String arg1) {
      NodeList var = new NodeListJNIImpl (getElementsByTagNameNS_mid43.CallObject (this, arg0, arg1));
      return var;
    }

    /// <summary>
    /// Wraps the Java TypeInfo result in a new TypeInfoJNIImpl.
    /// </summary>
    public TypeInfo getSchemaTypeInfo () {
      TypeInfo var = new TypeInfoJNIImpl (getSchemaTypeInfo_mid44.CallObject (this));
      return var;
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java tag name result.
    /// </summary>
    public  global::java.lang.String getTagName () {
      global::java.lang.String var = new global::java.lang.String (getTagName_mid45.CallObject (this));
      return var;
    }

    /// <summary>
    /// The boolean result is returned directly without a wrapper.
    /// </summary>
    public  bool hasAttribute (global::java.lang.String arg0) {
      bool var = hasAttribute_mid46.CallBoolean (this, arg0);
      return var;
    }

    /// <summary>
    /// Two string arguments in order; the boolean result is returned directly.
    /// </summary>
    public  bool hasAttributeNS (global::java.lang.String arg0, global::java.lang.String arg1) {
      bool var = hasAttributeNS_mid47.CallBoolean (this, arg0, arg1);
      return var;
    }

    /// <summary>
    /// Forwards both strings in order; nothing is returned.
    /// </summary>
    public  void removeAttributeNS (global::java.lang.String arg0, global::java.lang.String arg1) {
      removeAttributeNS_mid48.CallVoid (this, arg0, arg1);
    }

    /// <summary>
    /// The result is wrapped in a new AttrJNIImpl, so the returned C# object is a different
    /// instance from arg0.
    /// </summary>
    public Attr removeAttributeNode (Attr arg0) {
      Attr var = new AttrJNIImpl (removeAttributeNode_mid49.CallObject (this, arg0));
      return var;
    }

    /// <summary>
    /// The three strings reach Java in the order arg0, arg1, arg2.
    /// </summary>
    public void setAttributeNS (global::java.lang.String arg0, global::java.lang.String arg1, 
      global::java.lang.String arg2) {
      setAttributeNS_mid50.CallVoid (this, arg0, arg1, arg2);
    }

    /// <summary>
    /// Returns a newly built AttrJNIImpl around whatever Java returns.
    /// </summary>
    public Attr setAttributeNode (Attr arg0) {
      Attr var = new AttrJNIImpl (setAttributeNode_mid51.CallObject (this, arg0));
      return var;
    }

    /// <summary>
    /// Same wrapping as setAttributeNode.
    /// </summary>
    public Attr setAttributeNodeNS (Attr arg0) {
      Attr var = new AttrJNIImpl (setAttributeNodeNS_mid52.CallObject (this, arg0));
      return var;
    }
    
    /// <summary>
    /// A String then a bool, matching the "(Ljava/lang/String;Z)V" descriptor.
    /// </summary>
    public  void setIdAttribute (global::java.lang.String arg0, bool arg1) {
      setIdAttribute_mid53.CallVoid (this, arg0, arg1);
    }

    /// <summary>
    /// Two strings then a bool, in descriptor order.
    /// </summary>
    public  void setIdAttributeNS (global::java.lang.String arg0, 
      global::java.lang.String arg1, bool arg2) {
      setIdAttributeNS_mid54.CallVoid (this, arg0, arg1, arg2);
    }

    /// <summary>
    /// An Attr then a bool; the Attr argument is passed as given.
    /// </summary>
    public  void setIdAttributeNode (Attr arg0, bool arg1) {
      setIdAttributeNode_mid55.CallVoid (this, arg0, arg1);
    }

    /// <summary>
    /// No arguments and no result; any change happens in the Java object.
    /// </summary>
    public  void normalize () {
      normalize_mid56.CallVoid (this);
    }

    /// <summary>
    /// Two strings in; the boolean result is returned directly.
    /// </summary>
    public  bool isSupported (global::java.lang.String arg0, global::java.lang.String arg1) {
      bool var = isSupported_mid57.CallBoolean (this, arg0, arg1);
      return var;
    }

    /// <summary>
    /// Wraps the Java NamedNodeMap result in a new NamedNodeMapJNIImpl.
    /// </summary>
    public  NamedNodeMap getAttributes () {
      NamedNodeMap var = new NamedNodeMapJNIImpl (getAttributes_mid58.CallObject (this));
      return var;
    }

    /// <summary>
    /// The removed node is wrapped as NodeJNIImpl, the general node wrapper, whatever its Java
    /// type.
    /// </summary>
    public Node removeChild (Node arg0) {
      Node var = new NodeJNIImpl (removeChild_mid59.CallObject (this, arg0));
      return var;
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public  global::java.lang.String getLocalName () {
      global::java.lang.String var = new global::java.lang.String (getLocalName_mid60.CallObject (this));
      return var;
    }

    /// <summary>
    /// The Java result is wrapped as a new NodeJNIImpl, not returned as arg0 itself.
    /// </summary>
    public Node appendChild (Node arg0) {
      Node var = new NodeJNIImpl (appendChild_mid61.CallObject (this, arg0));
      return var;
    }

    /// <summary>
    /// Forwards arg0 to Java setNodeValue.
    /// </summary>
    public void setNodeValue (global::java.lang.String arg0) {
      setNodeValue_mid62.CallVoid (this, arg0);
    }

    /// <summary>
    /// The bool maps to the "Z" argument. A clone comes back as a general NodeJNIImpl, not as this
    /// image wrapper type.
    /// </summary>
    public Node cloneNode (bool arg0) {
      Node var = new NodeJNIImpl (cloneNode_mid63.CallObject (this, arg0));
      return var;
    }

    /// <summary>
    /// The short result from CallShort is returned as a C# short.
    /// </summary>
    public  short compareDocumentPosition (Node arg0) {
      short var = compareDocumentPosition_mid64.CallShort (this, arg0);
      return var;
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public global::java.lang.String getBaseURI () {
      global::java.lang.String var = new global::java.lang.String (getBaseURI_mid65.CallObject (this));
      return var;
    }

    /// <summary>
    /// Wraps the Java NodeList result in a new NodeListJNIImpl.
    /// </summary>
    public NodeList getChildNodes () {
      NodeList var = new NodeListJNIImpl (getChildNodes_mid66.CallObject (this));
      return var;
    }

    /// <summary>
    /// Two strings in; the result is wrapped only as base java.lang.Object, as its descriptor
    /// declares.
    /// </summary>
    public global::java.lang.Object getFeature (global::java.lang.String arg0, global::java.lang.String arg1) {
      global::java.lang.Object var = new global::java.lang.Object (getFeature_mid67.CallObject (this, arg0, arg1));
      return var;
    }

    /// <summary>
    /// The Java result is wrapped as NodeJNIImpl.
    /// </summary>
    public Node getFirstChild () {
      Node var = new NodeJNIImpl (getFirstChild_mid68.CallObject (this));
      return var;
    }

    /// <summary>
    /// The Java result is wrapped as NodeJNIImpl.
    /// </summary>
    public Node getLastChild () {
      Node var = new NodeJNIImpl (getLastChild_mid69.CallObject (this));
      return var;
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public global::java.lang.String getNamespaceURI () {
      global::java.lang.String var = new global::java.lang.String (getNamespaceURI_mid70.CallObject (this));
      return var;
    }

    /// <summary>
    /// The sibling is wrapped as a general NodeJNIImpl.
    /// </summary>
    public Node getNextSibling () {
      Node var = new NodeJNIImpl (getNextSibling_mid71.CallObject (this));
      return var;
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public  global::java.lang.String getNodeName () {
      global::java.lang.String var = new global::java.lang.String (getNodeName_mid72.CallObject (this));
      return var;
    }

    /// <summary>
    /// The Java short node type is returned as a C# short with no mapping.
    /// </summary>
    public short getNodeType () {
      short var = getNodeType_mid73.CallShort (this);
      return var;
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public  global::java.lang.String getNodeValue () {
      global::java.lang.String var = new global::java.lang.String (getNodeValue_mid74.CallObject (this));
      return var;
    }

    /// <summary>
    /// Wraps the Java Document result in a new DocumentJNIImpl.
    /// </summary>
    public Document getOwnerDocument () {
      Document var = new DocumentJNIImpl (getOwnerDocument_mid75.CallObject (this));
      return var;
    }

    /// <summary>
    /// The parent is wrapped as a general NodeJNIImpl.
    /// </summary>
    public Node getParentNode () {
      Node var = new NodeJNIImpl (getParentNode_mid76.CallObject (this));
      return var;
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public global::java.lang.String getPrefix () {
      global::java.lang.String var = new global::java.lang.String (getPrefix_mid77.CallObject (this));
      return var;
    }

    /// <summary>
    /// The sibling is wrapped as a general NodeJNIImpl.
    /// </summary>
    public  Node getPreviousSibling () {
      Node var = new NodeJNIImpl (getPreviousSibling_mid78.CallObject (this));
      return var;
    }

    /// <summary>
    /// Returns a new java.lang.String wrapper around the Java result.
    /// </summary>
    public global::java.lang.String getTextContent () {
      global::java.lang.String var = new global::java.lang.String (getTextContent_mid79.CallObject (this));
      return var;
    }

    /// <summary>
    /// The key goes to Java as given, and the stored value is wrapped as base java.lang.Object.
    /// </summary>
    public global::java.lang.Object getUserData (global::java.lang.String arg0) {
      global::java.lang.Object var = new global::java.lang.Object (getUserData_mid80.CallObject (this, arg0));
      return var;
    }

    /// <summary>
    /// The boolean result is returned directly.
    /// </summary>
    public  bool hasAttributes () {
      bool var = hasAttributes_mid81.CallBoolean (this);
      return var;
    }

    /// <summary>
    /// The boolean result is returned directly.
    /// </summary>
    public bool hasChildNodes () {
      bool var = hasChildNodes_mid82.CallBoolean (this);
      return var;
    }

    /// <summary>
    /// The new node arg0 and the reference node arg1 are passed in that order, and the result is
    /// wrapped as NodeJNIImpl.
    /// </summary>
    public Node insertBefore (Node arg0, Node arg1) {
      Node var = new NodeJNIImpl (insertBefore_mid83.CallObject (this, arg0, arg1));
      return var;
    }

    /// <summary>
    /// The string argument goes to Java as given; the boolean result is returned directly.
    /// </summary>
    public bool isDefaultNamespace (global::java.lang.String arg0) {
      bool var = isDefaultNamespace_mid84.CallBoolean (this, arg0);
      return var;
    }

    /// <summary>
    /// The comparison is done in Java; this method only returns the boolean result.
    /// </summary>
    public bool isEqualNode (Node arg0) {
      bool var = isEqualNode_mid85.CallBoolean (this, arg0);
      return var;
    }

    /// <summary>
    /// The comparison is done in Java, not by comparing C# wrapper instances.
    /// </summary>
    public  bool isSameNode (Node arg0) {
      bool var = isSameNode_mid86.CallBoolean (this, arg0);
      return var;
    }

    /// <summary>
    /// Returns the Java result in a new java.lang.String wrapper.
    /// </summary>
    public global::java.lang.String lookupNamespaceURI (global::java.lang.String arg0) {
      global::java.lang.String var = new global::java.lang.String (lookupNamespaceURI_mid87.CallObject (this, arg0));
      return var;
    }

    /// <summary>
    /// Returns the Java result in a new java.lang.String wrapper.
    /// </summary>
    public  global::java.lang.String lookupPrefix (global::java.lang.String arg0) {
      global::java.lang.String var = new global::java.lang.String (lookupPrefix_mid88.CallObject (this, arg0));
      return var;
    }

    /// <summary>
    /// arg0 and arg1 go to Java in this order, and the result is wrapped as NodeJNIImpl.
    /// </summary>
    public Node replaceChild (Node arg0, Node arg1) {
      Node var = new NodeJNIImpl (replaceChild_mid89.CallObject (this, arg0, arg1));
      return var;
    }

    /// <summary>
    /// Forwards arg0 to Java setPrefix.
    /// </summary>
    public  void setPrefix (global::java.lang.String arg0) {
      setPrefix_mid90.CallVoid (this, arg0);
    }

    /// <summary>
    /// Forwards arg0 to Java setTextContent.
    /// </summary>
    public  void setTextContent (global::java.lang.String arg0) {
      setTextContent_mid91.CallVoid (this, arg0);
    }

    /// <summary>
    /// Key, data and handler go to Java in that order. The previous value that Java returns is
    /// wrapped as base java.lang.Object.
    /// </summary>
    public global::java.lang.Object setUserData (global::java.lang.String arg0, global::java.lang.Object arg1, 
      UserDataHandler arg2) {
      global::java.lang.Object var = new global::java.lang.Object (setUserData_mid92.CallObject (this, arg0, arg1, arg2));
      return var;
    }
}

}
