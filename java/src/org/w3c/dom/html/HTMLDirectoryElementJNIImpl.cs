using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace org.w3c.dom.html
{
  /// <summary>
  /// This class provides the implementation of the JRE/Dalvik interface
  /// <c>HTMLDirectoryElement</c>.
  /// </summary>
  /// <seealso cref="HTMLDirectoryElement"/>
  public sealed class HTMLDirectoryElementJNIImpl : java.lang.Object,
    HTMLDirectoryElement
  {

    /// <summary>
    /// The "new" modifier hides the JClass member inherited from java.lang.Object. Through this
    /// type, the static JClass therefore names the HTMLDirectoryElement interface rather than the
    /// base class.
    /// </summary>
    new 
      /// <summary>
      /// The <c>JClass</c> instance corresponding to the JRE/Dalvik interface 
      /// <c>org.w3c.dom.html.HTMLDirectoryElement</c>.
      /// </summary>
      /// <value>The corresponding <c>JClass</c> instance.</value>
      public static JClass JClass { get { return clazz; } }


      // Class: org/w3c/dom/html/HTMLDirectoryElement
      static readonly JClass clazz;
      /// <summary>
      /// Each field holds the JNI method handle for one Java method. The numeric suffix only keeps
      /// the names distinct. A renamed field must still be assigned in the static constructor, or
      /// calls through it will reach a null handle.
      /// </summary>
      static readonly JMethod getCompact_mid0;
      static readonly JMethod setCompact_mid1;
      static readonly JMethod getId_mid2;
      static readonly JMethod getClassName_mid3;
      static readonly JMethod setId_mid4;
      static readonly JMethod getTitle_mid5;
      static readonly JMethod setTitle_mid6;
      static readonly JMethod setClassName_mid7;
      static readonly JMethod setLang_mid8;
      static readonly JMethod setDir_mid9;
      static readonly JMethod getDir_mid10;
      static readonly JMethod getLang_mid11;
      static readonly JMethod getAttribute_mid12;
      static readonly JMethod setAttribute_mid13;
      static readonly JMethod removeAttribute_mid14;
      static readonly JMethod getAttributeNS_mid15;
      static readonly JMethod getAttributeNode_mid16;
      static readonly JMethod getAttributeNodeNS_mid17;
      static readonly JMethod getElementsByTagName_mid18;
      static readonly JMethod getElementsByTagNameNS_mid19;
      static readonly JMethod getSchemaTypeInfo_mid20;
      static readonly JMethod getTagName_mid21;
      static readonly JMethod hasAttribute_mid22;
      static readonly JMethod hasAttributeNS_mid23;
      static readonly JMethod removeAttributeNS_mid24;
      static readonly JMethod removeAttributeNode_mid25;
      static readonly JMethod setAttributeNS_mid26;
      static readonly JMethod setAttributeNode_mid27;
      static readonly JMethod setAttributeNodeNS_mid28;
      static readonly JMethod setIdAttribute_mid29;
      static readonly JMethod setIdAttributeNS_mid30;
      static readonly JMethod setIdAttributeNode_mid31;
      static readonly JMethod normalize_mid32;
      static readonly JMethod isSupported_mid33;
      static readonly JMethod getAttributes_mid34;
      static readonly JMethod removeChild_mid35;
      static readonly JMethod getLocalName_mid36;
      static readonly JMethod appendChild_mid37;
      static readonly JMethod setNodeValue_mid38;
      static readonly JMethod cloneNode_mid39;
      static readonly JMethod compareDocumentPosition_mid40;
      static readonly JMethod getBaseURI_mid41;
      static readonly JMethod getChildNodes_mid42;
      static readonly JMethod getFeature_mid43;
      static readonly JMethod getFirstChild_mid44;
      static readonly JMethod getLastChild_mid45;
      static readonly JMethod getNamespaceURI_mid46;
      static readonly JMethod getNextSibling_mid47;
      static readonly JMethod getNodeName_mid48;
      static readonly JMethod getNodeType_mid49;
      static readonly JMethod getNodeValue_mid50;
      static readonly JMethod getOwnerDocument_mid51;
      static readonly JMethod getParentNode_mid52;
      static readonly JMethod getPrefix_mid53;
      static readonly JMethod getPreviousSibling_mid54;
      static readonly JMethod getTextContent_mid55;
      static readonly JMethod getUserData_mid56;
      static readonly JMethod hasAttributes_mid57;
      static readonly JMethod hasChildNodes_mid58;
      static readonly JMethod insertBefore_mid59;
      static readonly JMethod isDefaultNamespace_mid60;
      static readonly JMethod isEqualNode_mid61;
      static readonly JMethod isSameNode_mid62;
      static readonly JMethod lookupNamespaceURI_mid63;
      static readonly JMethod lookupPrefix_mid64;
      static readonly JMethod replaceChild_mid65;
      static readonly JMethod setPrefix_mid66;
      static readonly JMethod setTextContent_mid67;
      static readonly JMethod setUserData_mid68;

    /// <summary>
    /// Every JMethod handle is resolved once, in this static constructor, before any instance
    /// member can run. If a name or descriptor does not match the loaded interface, the lookup
    /// fails here and the whole type becomes unusable, not just the single method. Each descriptor
    /// must therefore match the Java declaration exactly.
    /// </summary>
    static HTMLDirectoryElementJNIImpl() {
      // The class name uses slashes, not dots, because JNI lookups take the internal binary name.
      // Every GetMethod call below is made against this interface, so it must be resolved first.
      clazz = JClass.ForName("org/w3c/dom/html/HTMLDirectoryElement");
      // The "()Z" descriptor means no arguments and a Java boolean result. That is why getCompact
      // uses CallBoolean.
      getCompact_mid0 = clazz.GetMethod("getCompact", "()Z");
      // In "(Z)V", the argument is a Java boolean and the method returns void. setCompact's bool
      // argument must therefore stay a bool, or it will no longer match this descriptor.
      setCompact_mid1 = clazz.GetMethod("setCompact", "(Z)V");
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
      // Parameter descriptors are written back to back with no separator. The return type follows
      // the closing parenthesis.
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
      removeAttributeNode_mid25 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      setAttributeNS_mid26 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
      setAttributeNode_mid27 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      setAttributeNodeNS_mid28 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
      // A trailing Z after a String parameter marks the boolean isId flag. The Call arguments must
      // match this order: string first, then bool.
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
      // Unlike most lookups here, cloneNode takes a primitive boolean. The managed wrapper passes
      // arg0 as a bool so that it matches this descriptor.
      cloneNode_mid39 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
      // The "S" return is a Java short, which is why the wrapper calls CallShort. Changing the
      // managed return type to int would not change which JNI call is made here.
      compareDocumentPosition_mid40 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
      getBaseURI_mid41 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
      getChildNodes_mid42 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
      getFeature_mid43 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
      getFirstChild_mid44 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
      getLastChild_mid45 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
      getNamespaceURI_mid46 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
      getNextSibling_mid47 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
      getNodeName_mid48 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
      // nodeType is also declared as a Java short, so getNodeType must use CallShort for the same
      // reason.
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
      // The order of the three parameter descriptors has to match the order of arguments passed in
      // setUserData: key, data, handler.
      setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
    }

    // Constructor for existing instances of org.w3c.dom.html.HTMLDirectoryElement.
    public HTMLDirectoryElementJNIImpl(JObject other) : base(other) {}
          /// <summary>
      /// Get the value of the <c>compact</c> property.
      /// </summary>
      /// <value>The value of the <c>compact</c> property.</value>
      public bool getCompact() {
      // CallBoolean must be used because the descriptor declares a Z return. A call variant that
      // does not match the declared return type is not valid under JNI.
      bool __ret = getCompact_mid0.CallBoolean(this);
      return __ret;
    }

          /// <summary>
      /// Set the value of the <c>compact</c> property.
      /// </summary>
      /// <value>The new value of the <c>compact</c> property.</value>
      /// <param name="arg0">The <c>arg0</c> value for <c>setCompact</c>.</param>
      public void setCompact(bool arg0) {
      // The managed bool is handed straight to a method declared with a Java boolean parameter.
      setCompact_mid1.CallVoid(this, arg0);
    }

          /// <summary>
      /// Get the value of the <c>id</c> property.
      /// </summary>
      /// <value>The value of the <c>id</c> property.</value>
      public java.lang.String getId() {
      // The returned reference is wrapped without any null check. A Java null result still
      // produces a java.lang.String wrapper, not a C# null.
      java.lang.String __ret = new java.lang.String(getId_mid2.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>className</c> property.
      /// </summary>
      /// <value>The value of the <c>className</c> property.</value>
      public java.lang.String getClassName() {
      // Like the other string getters, this wraps the raw JNI result directly. Callers cannot test
      // the returned wrapper against C# null to detect a missing value.
      java.lang.String __ret = new java.lang.String(getClassName_mid3.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Set the value of the <c>id</c> property.
      /// </summary>
      /// <value>The new value of the <c>id</c> property.</value>
      /// <param name="arg0">The <c>arg0</c> value for <c>setId</c>.</param>
      public void setId(java.lang.String arg0) {
      setId_mid4.CallVoid(this, arg0);
    }

          /// <summary>
      /// Get the value of the <c>title</c> property.
      /// </summary>
      /// <value>The value of the <c>title</c> property.</value>
      public java.lang.String getTitle() {
      java.lang.String __ret = new java.lang.String(getTitle_mid5.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Set the value of the <c>title</c> property.
      /// </summary>
      /// <value>The new value of the <c>title</c> property.</value>
      /// <param name="arg0">The <c>arg0</c> value for <c>setTitle</c>.</param>
      public void setTitle(java.lang.String arg0) {
      setTitle_mid6.CallVoid(this, arg0);
    }

          /// <summary>
      /// Set the value of the <c>className</c> property.
      /// </summary>
      /// <value>The new value of the <c>className</c> property.</value>
      /// <param name="arg0">The <c>arg0</c> value for <c>setClassName</c>.</param>
      public void setClassName(java.lang.String arg0) {
      setClassName_mid7.CallVoid(this, arg0);
    }

          /// <summary>
      /// Set the value of the <c>lang</c> property.
      /// </summary>
      /// <value>The new value of the <c>lang</c> property.</value>
      /// <param name="arg0">The <c>arg0</c> value for <c>setLang</c>.</param>
      public void setLang(java.lang.String arg0) {
      setLang_mid8.CallVoid(this, arg0);
    }

          /// <summary>
      /// Set the value of the <c>dir</c> property.
      /// </summary>
      /// <value>The new value of the <c>dir</c> property.</value>
      /// <param name="arg0">The <c>arg0</c> value for <c>setDir</c>.</param>
      public void setDir(java.lang.String arg0) {
      setDir_mid9.CallVoid(this, arg0);
    }

          /// <summary>
      /// Get the value of the <c>dir</c> property.
      /// </summary>
      /// <value>The value of the <c>dir</c> property.</value>
      public java.lang.String getDir() {
      java.lang.String __ret = new java.lang.String(getDir_mid10.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>lang</c> property.
      /// </summary>
      /// <value>The value of the <c>lang</c> property.</value>
      public java.lang.String getLang() {
      java.lang.String __ret = new java.lang.String(getLang_mid11.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>getAttribute</c>.
      /// <para>Java Declaration:
      /// <code>        java.lang.String getAttribute(java.lang.String arg0)</code></para>
      /// </summary>
          public java.lang.String getAttribute(java.lang.String arg0) {
      // getAttribute wraps the result unconditionally. Whether an attribute was absent therefore
      // has to be decided by the caller from the wrapped value, not from a null C# reference.
      java.lang.String __ret = new java.lang.String(getAttribute_mid12.CallObject(this, arg0));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>setAttribute</c>.
      /// <para>Java Declaration:
      /// <code>        void setAttribute(java.lang.String arg0, java.lang.String arg1)</code></para>
      /// </summary>
          public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
      setAttribute_mid13.CallVoid(this, arg0, arg1);
    }

          /// <summary>
      /// Java Method <c>removeAttribute</c>.
      /// <para>Java Declaration:
      /// <code>        void removeAttribute(java.lang.String arg0)</code></para>
      /// </summary>
          public void removeAttribute(java.lang.String arg0) {
      removeAttribute_mid14.CallVoid(this, arg0);
    }

          /// <summary>
      /// Java Method <c>getAttributeNS</c>.
      /// <para>Java Declaration:
      /// <code>        java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)</code></para>
      /// </summary>
          public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
      // arg0 and arg1 are forwarded in declaration order: namespace URI first, then local name.
      // Swapping them would still match the descriptor, but it would query the wrong attribute.
      java.lang.String __ret = new java.lang.String(getAttributeNS_mid15.CallObject(this, arg0, arg1));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>getAttributeNode</c>.
      /// <para>Java Declaration:
      /// <code>        org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)</code></para>
      /// </summary>
          public Attr getAttributeNode(java.lang.String arg0) {
      // The result is always wrapped in AttrJNIImpl, whatever the Java side returns. The wrapper
      // type follows from the declared return type, not from the object's runtime class.
      Attr __ret = new AttrJNIImpl(getAttributeNode_mid16.CallObject(this, arg0));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>getAttributeNodeNS</c>.
      /// <para>Java Declaration:
      /// <code>        org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)</code></para>
      /// </summary>
          public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
      Attr __ret = new AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, arg0, arg1));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>getElementsByTagName</c>.
      /// <para>Java Declaration:
      /// <code>        org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)</code></para>
      /// </summary>
          public NodeList getElementsByTagName(java.lang.String arg0) {
      // The NodeList is wrapped as NodeListJNIImpl. Reads through it are forwarded to the Java
      // list each time.
      NodeList __ret = new NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, arg0));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>getElementsByTagNameNS</c>.
      /// <para>Java Declaration:
      /// <code>        org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)</code></para>
      /// </summary>
          public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
      NodeList __ret = new NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, arg0, arg1));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>schemaTypeInfo</c> property.
      /// </summary>
      /// <value>The value of the <c>schemaTypeInfo</c> property.</value>
      public TypeInfo getSchemaTypeInfo() {
      // getSchemaTypeInfo returns an interface reference, so it is wrapped in the matching
      // TypeInfoJNIImpl.
      TypeInfo __ret = new TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>tagName</c> property.
      /// </summary>
      /// <value>The value of the <c>tagName</c> property.</value>
      public java.lang.String getTagName() {
      java.lang.String __ret = new java.lang.String(getTagName_mid21.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>hasAttribute</c>.
      /// <para>Java Declaration:
      /// <code>        boolean hasAttribute(java.lang.String arg0)</code></para>
      /// </summary>
          public bool hasAttribute(java.lang.String arg0) {
      // hasAttribute returns a Java boolean, so it uses CallBoolean, as getCompact does.
      bool __ret = hasAttribute_mid22.CallBoolean(this, arg0);
      return __ret;
    }

          /// <summary>
      /// Java Method <c>hasAttributeNS</c>.
      /// <para>Java Declaration:
      /// <code>        boolean hasAttributeNS(java.lang.String arg0, java.lang.String arg1)</code></para>
      /// </summary>
          public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
      bool __ret = hasAttributeNS_mid23.CallBoolean(this, arg0, arg1);
      return __ret;
    }

          /// <summary>
      /// Java Method <c>removeAttributeNS</c>.
      /// <para>Java Declaration:
      /// <code>        void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)</code></para>
      /// </summary>
          public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
      removeAttributeNS_mid24.CallVoid(this, arg0, arg1);
    }

          /// <summary>
      /// Java Method <c>removeAttributeNode</c>.
      /// <para>Java Declaration:
      /// <code>        org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)</code></para>
      /// </summary>
          public Attr removeAttributeNode(Attr arg0) {
      // The Attr argument is passed as is, and the returned node is wrapped in a new AttrJNIImpl.
      // That wrapper is a separate managed object from arg0, even when both refer to the same Java
      // node.
      Attr __ret = new AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, arg0));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>setAttributeNS</c>.
      /// <para>Java Declaration:
      /// <code>        void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)</code></para>
      /// </summary>
          public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
      // The three strings are passed in declaration order: namespace, qualified name, value.
      // Reordering them would still match the descriptor but would set the wrong attribute.
      setAttributeNS_mid26.CallVoid(this, arg0, arg1, arg2);
    }

          /// <summary>
      /// Java Method <c>setAttributeNode</c>.
      /// <para>Java Declaration:
      /// <code>        org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)</code></para>
      /// </summary>
          public Attr setAttributeNode(Attr arg0) {
      Attr __ret = new AttrJNIImpl(setAttributeNode_mid27.CallObject(this, arg0));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>setAttributeNodeNS</c>.
      /// <para>Java Declaration:
      /// <code>        org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)</code></para>
      /// </summary>
          public Attr setAttributeNodeNS(Attr arg0) {
      Attr __ret = new AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, arg0));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>setIdAttribute</c>.
      /// <para>Java Declaration:
      /// <code>        void setIdAttribute(java.lang.String arg0, boolean arg1)</code></para>
      /// </summary>
          public void setIdAttribute(java.lang.String arg0, bool arg1) {
      // The string and the bool are passed in the order given by the "(Ljava/lang/String;Z)V"
      // descriptor.
      setIdAttribute_mid29.CallVoid(this, arg0, arg1);
    }

          /// <summary>
      /// Java Method <c>setIdAttributeNS</c>.
      /// <para>Java Declaration:
      /// <code>        void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, boolean arg2)</code></para>
      /// </summary>
          public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
      // Both strings come before the boolean flag, as the descriptor requires.
      setIdAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
    }

          /// <summary>
      /// Java Method <c>setIdAttributeNode</c>.
      /// <para>Java Declaration:
      /// <code>        void setIdAttributeNode(org.w3c.dom.Attr arg0, boolean arg1)</code></para>
      /// </summary>
          public void setIdAttributeNode(Attr arg0, bool arg1) {
      // The Attr comes first and the boolean flag second, matching "(Lorg/w3c/dom/Attr;Z)V".
      setIdAttributeNode_mid31.CallVoid(this, arg0, arg1);
    }

          /// <summary>
      /// Java Method <c>normalize</c>.
      /// <para>Java Declaration:
      /// <code>        void normalize()</code></para>
      /// </summary>
          public void normalize() {
      normalize_mid32.CallVoid(this);
    }

          /// <summary>
      /// Java Method <c>isSupported</c>.
      /// <para>Java Declaration:
      /// <code>        boolean isSupported(java.lang.String arg0, java.lang.String arg1)</code></para>
      /// </summary>
          public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
      bool __ret = isSupported_mid33.CallBoolean(this, arg0, arg1);
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>attributes</c> property.
      /// </summary>
      /// <value>The value of the <c>attributes</c> property.</value>
      public NamedNodeMap getAttributes() {
      // The attributes map is wrapped as NamedNodeMapJNIImpl, and reads through it go to Java.
      NamedNodeMap __ret = new NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>removeChild</c>.
      /// <para>Java Declaration:
      /// <code>        org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)</code></para>
      /// </summary>
          public Node removeChild(Node arg0) {
      // The removed node is returned as a general NodeJNIImpl, even if the Java object is more
      // specific. Casting it to an element interface in managed code will not work.
      Node __ret = new NodeJNIImpl(removeChild_mid35.CallObject(this, arg0));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>localName</c> property.
      /// </summary>
      /// <value>The value of the <c>localName</c> property.</value>
      public java.lang.String getLocalName() {
      java.lang.String __ret = new java.lang.String(getLocalName_mid36.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>appendChild</c>.
      /// <para>Java Declaration:
      /// <code>        org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)</code></para>
      /// </summary>
          public Node appendChild(Node arg0) {
      // appendChild gives back its result as a plain NodeJNIImpl, as removeChild does.
      Node __ret = new NodeJNIImpl(appendChild_mid37.CallObject(this, arg0));
      return __ret;
    }

          /// <summary>
      /// Set the value of the <c>nodeValue</c> property.
      /// </summary>
      /// <value>The new value of the <c>nodeValue</c> property.</value>
      /// <param name="arg0">The <c>arg0</c> value for <c>setNodeValue</c>.</param>
      public void setNodeValue(java.lang.String arg0) {
      setNodeValue_mid38.CallVoid(this, arg0);
    }

          /// <summary>
      /// Java Method <c>cloneNode</c>.
      /// <para>Java Declaration:
      /// <code>        org.w3c.dom.Node cloneNode(boolean arg0)</code></para>
      /// </summary>
          public Node cloneNode(bool arg0) {
      // A cloned element also comes back typed only as Node. To get access to the directory-list
      // members, wrap its reference in this class.
      Node __ret = new NodeJNIImpl(cloneNode_mid39.CallObject(this, arg0));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>compareDocumentPosition</c>.
      /// <para>Java Declaration:
      /// <code>        short compareDocumentPosition(org.w3c.dom.Node arg0)</code></para>
      /// </summary>
          public short compareDocumentPosition(Node arg0) {
      // compareDocumentPosition returns bit flags packed into a Java short, which are passed
      // through unchanged.
      short __ret = compareDocumentPosition_mid40.CallShort(this, arg0);
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>baseURI</c> property.
      /// </summary>
      /// <value>The value of the <c>baseURI</c> property.</value>
      public java.lang.String getBaseURI() {
      java.lang.String __ret = new java.lang.String(getBaseURI_mid41.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>childNodes</c> property.
      /// </summary>
      /// <value>The value of the <c>childNodes</c> property.</value>
      public NodeList getChildNodes() {
      NodeList __ret = new NodeListJNIImpl(getChildNodes_mid42.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>getFeature</c>.
      /// <para>Java Declaration:
      /// <code>        java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)</code></para>
      /// </summary>
          public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
      // getFeature is declared to return java.lang.Object, so the result is wrapped only as
      // java.lang.Object.
      java.lang.Object __ret = new java.lang.Object(getFeature_mid43.CallObject(this, arg0, arg1));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>firstChild</c> property.
      /// </summary>
      /// <value>The value of the <c>firstChild</c> property.</value>
      public Node getFirstChild() {
      // firstChild, lastChild, siblings and parent are all wrapped as NodeJNIImpl. A null Java
      // result still produces a wrapper object here.
      Node __ret = new NodeJNIImpl(getFirstChild_mid44.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>lastChild</c> property.
      /// </summary>
      /// <value>The value of the <c>lastChild</c> property.</value>
      public Node getLastChild() {
      Node __ret = new NodeJNIImpl(getLastChild_mid45.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>namespaceURI</c> property.
      /// </summary>
      /// <value>The value of the <c>namespaceURI</c> property.</value>
      public java.lang.String getNamespaceURI() {
      java.lang.String __ret = new java.lang.String(getNamespaceURI_mid46.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>nextSibling</c> property.
      /// </summary>
      /// <value>The value of the <c>nextSibling</c> property.</value>
      public Node getNextSibling() {
      Node __ret = new NodeJNIImpl(getNextSibling_mid47.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>nodeName</c> property.
      /// </summary>
      /// <value>The value of the <c>nodeName</c> property.</value>
      public java.lang.String getNodeName() {
      java.lang.String __ret = new java.lang.String(getNodeName_mid48.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>nodeType</c> property.
      /// </summary>
      /// <value>The value of the <c>nodeType</c> property.</value>
      public short getNodeType() {
      // The node type arrives as a Java short and is returned unchanged.
      short __ret = getNodeType_mid49.CallShort(this);
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>nodeValue</c> property.
      /// </summary>
      /// <value>The value of the <c>nodeValue</c> property.</value>
      public java.lang.String getNodeValue() {
      java.lang.String __ret = new java.lang.String(getNodeValue_mid50.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>ownerDocument</c> property.
      /// </summary>
      /// <value>The value of the <c>ownerDocument</c> property.</value>
      public Document getOwnerDocument() {
      // The owner document is wrapped as DocumentJNIImpl whether or not the node belongs to a
      // document.
      Document __ret = new DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>parentNode</c> property.
      /// </summary>
      /// <value>The value of the <c>parentNode</c> property.</value>
      public Node getParentNode() {
      Node __ret = new NodeJNIImpl(getParentNode_mid52.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>prefix</c> property.
      /// </summary>
      /// <value>The value of the <c>prefix</c> property.</value>
      public java.lang.String getPrefix() {
      java.lang.String __ret = new java.lang.String(getPrefix_mid53.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>previousSibling</c> property.
      /// </summary>
      /// <value>The value of the <c>previousSibling</c> property.</value>
      public Node getPreviousSibling() {
      Node __ret = new NodeJNIImpl(getPreviousSibling_mid54.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Get the value of the <c>textContent</c> property.
      /// </summary>
      /// <value>The value of the <c>textContent</c> property.</value>
      public java.lang.String getTextContent() {
      java.lang.String __ret = new java.lang.String(getTextContent_mid55.CallObject(this));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>getUserData</c>.
      /// <para>Java Declaration:
      /// <code>        java.lang.Object getUserData(java.lang.String arg0)</code></para>
      /// </summary>
          public java.lang.Object getUserData(java.lang.String arg0) {
      // User data comes back as a plain java.lang.Object wrapper, whatever type was stored.
      java.lang.Object __ret = new java.lang.Object(getUserData_mid56.CallObject(this, arg0));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>hasAttributes</c>.
      /// <para>Java Declaration:
      /// <code>        boolean hasAttributes()</code></para>
      /// </summary>
          public bool hasAttributes() {
      bool __ret = hasAttributes_mid57.CallBoolean(this);
      return __ret;
    }

          /// <summary>
      /// Java Method <c>hasChildNodes</c>.
      /// <para>Java Declaration:
      /// <code>        boolean hasChildNodes()</code></para>
      /// </summary>
          public bool hasChildNodes() {
      bool __ret = hasChildNodes_mid58.CallBoolean(this);
      return __ret;
    }

          /// <summary>
      /// Java Method <c>insertBefore</c>.
      /// <para>Java Declaration:
      /// <code>        org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)</code></para>
      /// </summary>
          public Node insertBefore(Node arg0, Node arg1) {
      // arg0 is the node to insert and arg1 is the reference child, in the order given by the
      // descriptor.
      Node __ret = new NodeJNIImpl(insertBefore_mid59.CallObject(this, arg0, arg1));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>isDefaultNamespace</c>.
      /// <para>Java Declaration:
      /// <code>        boolean isDefaultNamespace(java.lang.String arg0)</code></para>
      /// </summary>
          public bool isDefaultNamespace(java.lang.String arg0) {
      bool __ret = isDefaultNamespace_mid60.CallBoolean(this, arg0);
      return __ret;
    }

          /// <summary>
      /// Java Method <c>isEqualNode</c>.
      /// <para>Java Declaration:
      /// <code>        boolean isEqualNode(org.w3c.dom.Node arg0)</code></para>
      /// </summary>
          public bool isEqualNode(Node arg0) {
      bool __ret = isEqualNode_mid61.CallBoolean(this, arg0);
      return __ret;
    }

          /// <summary>
      /// Java Method <c>isSameNode</c>.
      /// <para>Java Declaration:
      /// <code>        boolean isSameNode(org.w3c.dom.Node arg0)</code></para>
      /// </summary>
          public bool isSameNode(Node arg0) {
      // isSameNode asks whether both refer to the same Java node, not whether the two managed
      // wrappers are the same object.
      bool __ret = isSameNode_mid62.CallBoolean(this, arg0);
      return __ret;
    }

          /// <summary>
      /// Java Method <c>lookupNamespaceURI</c>.
      /// <para>Java Declaration:
      /// <code>        java.lang.String lookupNamespaceURI(java.lang.String arg0)</code></para>
      /// </summary>
          public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
      java.lang.String __ret = new java.lang.String(lookupNamespaceURI_mid63.CallObject(this, arg0));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>lookupPrefix</c>.
      /// <para>Java Declaration:
      /// <code>        java.lang.String lookupPrefix(java.lang.String arg0)</code></para>
      /// </summary>
          public java.lang.String lookupPrefix(java.lang.String arg0) {
      java.lang.String __ret = new java.lang.String(lookupPrefix_mid64.CallObject(this, arg0));
      return __ret;
    }

          /// <summary>
      /// Java Method <c>replaceChild</c>.
      /// <para>Java Declaration:
      /// <code>        org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)</code></para>
      /// </summary>
          public Node replaceChild(Node arg0, Node arg1) {
      // arg0 is the new child and arg1 is the child it replaces. The returned node is wrapped as
      // NodeJNIImpl.
      Node __ret = new NodeJNIImpl(replaceChild_mid65.CallObject(this, arg0, arg1));
      return __ret;
    }

          /// <summary>
      /// Set the value of the <c>prefix</c> property.
      /// </summary>
      /// <value>The new value of the <c>prefix</c> property.</value>
      /// <param name="arg0">The <c>arg0</c> value for <c>setPrefix</c>.</param>
      public void setPrefix(java.lang.String arg0) {
      setPrefix_mid66.CallVoid(this, arg0);
    }

          /// <summary>
      /// Set the value of the <c>textContent</c> property.
      /// </summary>
      /// <value>The new value of the <c>textContent</c> property.</value>
      /// <param name="arg0">The <c>arg0</c> value for <c>setTextContent</c>.</param>
      public void setTextContent(java.lang.String arg0) {
      setTextContent_mid67.CallVoid(this, arg0);
    }

          /// <summary>
      /// Java Method <c>setUserData</c>.
      /// <para>Java Declaration:
      /// <code>        java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)</code></para>
      /// </summary>
          public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
      // The previous value is returned wrapped as java.lang.Object. The key, the data and the
      // handler are forwarded in declaration order.
      java.lang.Object __ret = new java.lang.Object(setUserData_mid68.CallObject(this, arg0, arg1, arg2));
      return __ret;
    }

  }
}
