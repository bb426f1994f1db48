/*
 * Exposes a Java object of type org/w3c/dom/html/HTMLTableColElement to .NET code by forwarding
 * each interface call across JNI to the Java object this proxy wraps. The static constructor runs
 * once and resolves the Java class handle plus one method ID for every forwarded method, and
 * stores them in static readonly fields that all instances share. Each instance method then passes
 * the proxy itself as the receiver, with its arguments, to the matching cached method ID.
 * Primitive results are returned as they come back, while object results are wrapped in a new
 * proxy whose type is fixed by the declared return type. Apart from what the base class holds,
 * instances keep no state of their own.
 */
namespace org.w3c.dom.html {
    using System;
    using Caffeine;
    using Caffeine.Jni;
    
    
    /// <summary>
    /// Sealed proxy whose only per-object data lives in the java.lang.Object base, so the same Java
    /// reference can be wrapped by several proxies without any of them holding extra state to keep
    /// in sync.
    /// </summary>
    public sealed class HTMLTableColElementJNIImpl : java.lang.Object, HTMLTableColElement {
        
        /// <summary>Cached runtime handle of the corresponding Java class.</summary>
        private static readonly Caffeine.Jni.JClass clazz;
        
        // Java method declaration caching
        //   java.lang.String getWidth()
        private static readonly Caffeine.Jni.JMethod getWidth_mid0;
        //   void setWidth(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setWidth_mid1;
        //   void setSpan(int arg0)
        private static readonly Caffeine.Jni.JMethod setSpan_mid2;
        //   int getSpan()
        private static readonly Caffeine.Jni.JMethod getSpan_mid3;
        //   java.lang.String getAlign()
        private static readonly Caffeine.Jni.JMethod getAlign_mid4;
        //   void setAlign(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setAlign_mid5;
        //   java.lang.String getCh()
        private static readonly Caffeine.Jni.JMethod getCh_mid6;
        //   java.lang.String getChOff()
        private static readonly Caffeine.Jni.JMethod getChOff_mid7;
        //   java.lang.String getVAlign()
        private static readonly Caffeine.Jni.JMethod getVAlign_mid8;
        //   void setCh(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setCh_mid9;
        //   void setChOff(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setChOff_mid10;
        //   void setVAlign(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setVAlign_mid11;
        //   java.lang.String getId()
        private static readonly Caffeine.Jni.JMethod getId_mid12;
        //   java.lang.String getClassName()
        private static readonly Caffeine.Jni.JMethod getClassName_mid13;
        //   void setId(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setId_mid14;
        //   java.lang.String getTitle()
        private static readonly Caffeine.Jni.JMethod getTitle_mid15;
        //   void setTitle(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setTitle_mid16;
        //   void setClassName(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setClassName_mid17;
        //   void setLang(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setLang_mid18;
        //   void setDir(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setDir_mid19;
        //   java.lang.String getDir()
        private static readonly Caffeine.Jni.JMethod getDir_mid20;
        //   java.lang.String getLang()
        private static readonly Caffeine.Jni.JMethod getLang_mid21;
        //   java.lang.String getAttribute(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod getAttribute_mid22;
        //   void setAttribute(java.lang.String arg0, java.lang.String arg1)
        private static readonly Caffeine.Jni.JMethod setAttribute_mid23;
        //   void removeAttribute(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod removeAttribute_mid24;
        //   java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
        private static readonly Caffeine.Jni.JMethod getAttributeNS_mid25;
        //   org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod getAttributeNode_mid26;
        //   org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
        private static readonly Caffeine.Jni.JMethod getAttributeNodeNS_mid27;
        //   org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod getElementsByTagName_mid28;
        //   org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
        private static readonly Caffeine.Jni.JMethod getElementsByTagNameNS_mid29;
        //   org.w3c.dom.TypeInfo getSchemaTypeInfo()
        private static readonly Caffeine.Jni.JMethod getSchemaTypeInfo_mid30;
        //   java.lang.String getTagName()
        private static readonly Caffeine.Jni.JMethod getTagName_mid31;
        //   boolean hasAttribute(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod hasAttribute_mid32;
        //   boolean hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
        private static readonly Caffeine.Jni.JMethod hasAttributeNS_mid33;
        //   void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
        private static readonly Caffeine.Jni.JMethod removeAttributeNS_mid34;
        //   org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)
        private static readonly Caffeine.Jni.JMethod removeAttributeNode_mid35;
        //   void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        private static readonly Caffeine.Jni.JMethod setAttributeNS_mid36;
        //   org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)
        private static readonly Caffeine.Jni.JMethod setAttributeNode_mid37;
        //   org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)
        private static readonly Caffeine.Jni.JMethod setAttributeNodeNS_mid38;
        //   void setIdAttribute(java.lang.String arg0, boolean arg1)
        private static readonly Caffeine.Jni.JMethod setIdAttribute_mid39;
        //   void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, boolean arg2)
        private static readonly Caffeine.Jni.JMethod setIdAttributeNS_mid40;
        //   void setIdAttributeNode(org.w3c.dom.Attr arg0, boolean arg1)
        private static readonly Caffeine.Jni.JMethod setIdAttributeNode_mid41;
        //   void normalize()
        private static readonly Caffeine.Jni.JMethod normalize_mid42;
        //   boolean isSupported(java.lang.String arg0, java.lang.String arg1)
        private static readonly Caffeine.Jni.JMethod isSupported_mid43;
        //   org.w3c.dom.NamedNodeMap getAttributes()
        private static readonly Caffeine.Jni.JMethod getAttributes_mid44;
        //   org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
        private static readonly Caffeine.Jni.JMethod removeChild_mid45;
        //   java.lang.String getLocalName()
        private static readonly Caffeine.Jni.JMethod getLocalName_mid46;
        //   org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
        private static readonly Caffeine.Jni.JMethod appendChild_mid47;
        //   void setNodeValue(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setNodeValue_mid48;
        //   org.w3c.dom.Node cloneNode(boolean arg0)
        private static readonly Caffeine.Jni.JMethod cloneNode_mid49;
        //   short compareDocumentPosition(org.w3c.dom.Node arg0)
        private static readonly Caffeine.Jni.JMethod compareDocumentPosition_mid50;
        //   java.lang.String getBaseURI()
        private static readonly Caffeine.Jni.JMethod getBaseURI_mid51;
        //   org.w3c.dom.NodeList getChildNodes()
        private static readonly Caffeine.Jni.JMethod getChildNodes_mid52;
        //   java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        private static readonly Caffeine.Jni.JMethod getFeature_mid53;
        //   org.w3c.dom.Node getFirstChild()
        private static readonly Caffeine.Jni.JMethod getFirstChild_mid54;
        //   org.w3c.dom.Node getLastChild()
        private static readonly Caffeine.Jni.JMethod getLastChild_mid55;
        //   java.lang.String getNamespaceURI()
        private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid56;
        //   org.w3c.dom.Node getNextSibling()
        private static readonly Caffeine.Jni.JMethod getNextSibling_mid57;
        //   java.lang.String getNodeName()
        private static readonly Caffeine.Jni.JMethod getNodeName_mid58;
        //   short getNodeType()
        private static readonly Caffeine.Jni.JMethod getNodeType_mid59;
        //   java.lang.String getNodeValue()
        private static readonly Caffeine.Jni.JMethod getNodeValue_mid60;
        //   org.w3c.dom.Document getOwnerDocument()
        private static readonly Caffeine.Jni.JMethod getOwnerDocument_mid61;
        //   org.w3c.dom.Node getParentNode()
        private static readonly Caffeine.Jni.JMethod getParentNode_mid62;
        //   java.lang.String getPrefix()
        private static readonly Caffeine.Jni.JMethod getPrefix_mid63;
        //   org.w3c.dom.Node getPreviousSibling()
        private static readonly Caffeine.Jni.JMethod getPreviousSibling_mid64;
        //   java.lang.String getTextContent()
        private static readonly Caffeine.Jni.JMethod getTextContent_mid65;
        //   java.lang.Object getUserData(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod getUserData_mid66;
        //   boolean hasAttributes()
        private static readonly Caffeine.Jni.JMethod hasAttributes_mid67;
        //   boolean hasChildNodes()
        private static readonly Caffeine.Jni.JMethod hasChildNodes_mid68;
        //   org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        private static readonly Caffeine.Jni.JMethod insertBefore_mid69;
        //   boolean isDefaultNamespace(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod isDefaultNamespace_mid70;
        //   boolean isEqualNode(org.w3c.dom.Node arg0)
        private static readonly Caffeine.Jni.JMethod isEqualNode_mid71;
        //   boolean isSameNode(org.w3c.dom.Node arg0)
        private static readonly Caffeine.Jni.JMethod isSameNode_mid72;
        //   java.lang.String lookupNamespaceURI(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod lookupNamespaceURI_mid73;
        //   java.lang.String lookupPrefix(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod lookupPrefix_mid74;
        //   org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        private static readonly Caffeine.Jni.JMethod replaceChild_mid75;
        //   void setPrefix(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setPrefix_mid76;
        //   void setTextContent(java.lang.String arg0)
        private static readonly Caffeine.Jni.JMethod setTextContent_mid77;
        //   java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
        private static readonly Caffeine.Jni.JMethod setUserData_mid78;
        
        /// <summary>
        /// Runs once, before the first static member access or instance creation. If any lookup
        /// here throws, the type initializer fails and every later use of this class throws
        /// TypeInitializationException instead of retrying.
        /// </summary>
        static HTMLTableColElementJNIImpl() {
            // Must come first, because every GetMethod call below is made on this class handle.
            // The name uses slashes rather than dots, as JNI class names do.
            clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLTableColElement");
            // Each descriptor below follows the JNI format: argument types in parentheses, then
            // the return type. Here "()Ljava/lang/String;" means no arguments and a String result.
            // The name and descriptor must match the Java declaration exactly for the method to be
            // found.
            getWidth_mid0 = clazz.GetMethod("getWidth", "()Ljava/lang/String;");
            setWidth_mid1 = clazz.GetMethod("setWidth", "(Ljava/lang/String;)V");
            // "(I)V" means one Java int argument and a void result, which matches the C# int
            // parameter of setSpan since both are 32-bit.
            setSpan_mid2 = clazz.GetMethod("setSpan", "(I)V");
            // "()I" returns a primitive int, which is why getSpan uses CallInt rather than
            // CallObject plus a wrapper.
            getSpan_mid3 = clazz.GetMethod("getSpan", "()I");
            getAlign_mid4 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
            setAlign_mid5 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
            getCh_mid6 = clazz.GetMethod("getCh", "()Ljava/lang/String;");
            getChOff_mid7 = clazz.GetMethod("getChOff", "()Ljava/lang/String;");
            getVAlign_mid8 = clazz.GetMethod("getVAlign", "()Ljava/lang/String;");
            setCh_mid9 = clazz.GetMethod("setCh", "(Ljava/lang/String;)V");
            setChOff_mid10 = clazz.GetMethod("setChOff", "(Ljava/lang/String;)V");
            setVAlign_mid11 = clazz.GetMethod("setVAlign", "(Ljava/lang/String;)V");
            getId_mid12 = clazz.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid13 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid14 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid15 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid16 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid17 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid18 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid19 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid20 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid21 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
            // Two object types per descriptor: "(Ljava/lang/String;)Ljava/lang/String;" takes one
            // String and returns a String. Each L-type ends with its own semicolon.
            getAttribute_mid22 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid23 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid24 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            // Two String arguments, namespace first and local name second in the DOM convention,
            // followed by a String return type.
            getAttributeNS_mid25 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getAttributeNode_mid26 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid27 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid28 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid29 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid30 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid31 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            // "Z" is the JNI code for a Java boolean, here as the return type, so hasAttribute
            // reads its result with CallBoolean.
            hasAttribute_mid32 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid33 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid34 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid35 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNS_mid36 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid37 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid38 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Here Z appears as an argument: "(Ljava/lang/String;Z)V" takes a String and a boolean
            // and returns nothing, which matches setIdAttribute(java.lang.String, bool).
            setIdAttribute_mid39 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid40 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid41 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid42 = clazz.GetMethod("normalize", "()V");
            isSupported_mid43 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid44 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid45 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid46 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid47 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid48 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            // "(Z)Lorg/w3c/dom/Node;" takes one boolean and returns a Node reference, which
            // cloneNode wraps in a NodeJNIImpl.
            cloneNode_mid49 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // "S" is the JNI code for a Java short, a 16-bit value, so compareDocumentPosition
            // reads it with CallShort into a C# short.
            compareDocumentPosition_mid50 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid51 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid52 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            getFeature_mid53 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid54 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid55 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid56 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid57 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid58 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid59 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid60 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid61 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid62 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid63 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid64 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid65 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid66 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid67 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid68 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid69 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid70 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid71 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid72 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid73 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid74 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid75 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid76 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid77 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // The last and longest descriptor: three arguments (String, Object, UserDataHandler)
            // and an Object result. All 79 method fields are assigned by the time the constructor
            // ends.
            setUserData_mid78 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
        
        /// <summary>
        /// Constructor called for Java to .NET proxy objects when
        /// passing arguments or returning values to .NET methods.
        /// </summary>
        public HTMLTableColElementJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        /// <summary>
        /// The runtime type of the corresponding Java class.
        /// </summary>
        public static Caffeine.Jni.JClass JClass {
            // Returns the handle cached by the static constructor. Reading it also triggers that
            // constructor if it has not run yet.
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// Pattern for every String getter: CallObject runs the Java method on the wrapped object,
        /// and the raw result is wrapped in a new java.lang.String. Because `new` never yields a
        /// null reference, the C# caller always gets a wrapper object, even where the Java side may
        /// have returned null.
        /// </summary>
        public java.lang.String getWidth() {
            java.lang.String returnObj = new java.lang.String(getWidth_mid0.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// Setters pass the C# wrapper straight through as the JNI argument. CallVoid discards any
        /// result and returns once the Java method has finished.
        /// </summary>
        public void setWidth(java.lang.String arg0) {
            setWidth_mid1.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// The int goes to Java unchanged, with no range check here. Whatever validation exists is
        /// done by the Java implementation.
        /// </summary>
        public void setSpan(int arg0) {
            setSpan_mid2.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// A primitive return needs no wrapper. The int from CallInt is returned as-is, for example
        /// 3 if the Java object reports a span of 3.
        /// </summary>
        public int getSpan() {
            int returnObj = getSpan_mid3.CallInt(this);
            return returnObj;
        }
        
        /// <summary>
        /// Same wrapping pattern as getWidth, bound to the method ID resolved from "getAlign".
        /// </summary>
        public java.lang.String getAlign() {
            java.lang.String returnObj = new java.lang.String(getAlign_mid4.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// Forwards to the "setAlign" method ID with a single String argument.
        /// </summary>
        public void setAlign(java.lang.String arg0) {
            setAlign_mid5.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Uses the cached getCh ID, whose descriptor takes no arguments and returns a String.
        /// </summary>
        public java.lang.String getCh() {
            java.lang.String returnObj = new java.lang.String(getCh_mid6.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// Uses the cached getChOff ID. Its result is wrapped the same way as the other String
        /// getters.
        /// </summary>
        public java.lang.String getChOff() {
            java.lang.String returnObj = new java.lang.String(getChOff_mid7.CallObject(this));
            return returnObj;
        }
        
        public java.lang.String getVAlign() {
            java.lang.String returnObj = new java.lang.String(getVAlign_mid8.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// Paired with getCh: a value written here is read back by that getter through the same
        /// Java object.
        /// </summary>
        public void setCh(java.lang.String arg0) {
            setCh_mid9.CallVoid(this, arg0);
        }
        
        public void setChOff(java.lang.String arg0) {
            setChOff_mid10.CallVoid(this, arg0);
        }
        
        public void setVAlign(java.lang.String arg0) {
            setVAlign_mid11.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// getId and the getters that follow forward to methods inherited from the wider Java
        /// element interfaces. They were resolved against HTMLTableColElement, so they are found
        /// through that interface's inheritance.
        /// </summary>
        public java.lang.String getId() {
            java.lang.String returnObj = new java.lang.String(getId_mid12.CallObject(this));
            return returnObj;
        }
        
        public java.lang.String getClassName() {
            java.lang.String returnObj = new java.lang.String(getClassName_mid13.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// Forwards with the same receiver-then-argument order as every other setter: this proxy
        /// first, then arg0.
        /// </summary>
        public void setId(java.lang.String arg0) {
            setId_mid14.CallVoid(this, arg0);
        }
        
        public java.lang.String getTitle() {
            java.lang.String returnObj = new java.lang.String(getTitle_mid15.CallObject(this));
            return returnObj;
        }
        
        public void setTitle(java.lang.String arg0) {
            setTitle_mid16.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// The Java attribute behind className is resolved by the Java side. This method only
        /// forwards the string it is given.
        /// </summary>
        public void setClassName(java.lang.String arg0) {
            setClassName_mid17.CallVoid(this, arg0);
        }
        
        public void setLang(java.lang.String arg0) {
            setLang_mid18.CallVoid(this, arg0);
        }
        
        public void setDir(java.lang.String arg0) {
            setDir_mid19.CallVoid(this, arg0);
        }
        
        public java.lang.String getDir() {
            java.lang.String returnObj = new java.lang.String(getDir_mid20.CallObject(this));
            return returnObj;
        }
        
        public java.lang.String getLang() {
            java.lang.String returnObj = new java.lang.String(getLang_mid21.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// The attribute name in arg0 is passed to Java as given. The result is always wrapped in a
        /// new String proxy, so a missing attribute is not a null reference on the C# side.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0) {
            java.lang.String returnObj = new java.lang.String(getAttribute_mid22.CallObject(this, arg0));
            return returnObj;
        }
        
        /// <summary>
        /// The first argument is the name and the second the value, in the order the descriptor
        /// "(Ljava/lang/String;Ljava/lang/String;)V" lists them.
        /// </summary>
        public void setAttribute(java.lang.String arg0, java.lang.String arg1) {
            setAttribute_mid23.CallVoid(this, arg0, arg1);
        }
        
        public void removeAttribute(java.lang.String arg0) {
            removeAttribute_mid24.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Both strings are forwarded in the order received. Swapping namespace and local name
        /// would look up a different attribute on the Java side.
        /// </summary>
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            java.lang.String returnObj = new java.lang.String(getAttributeNS_mid25.CallObject(this, arg0, arg1));
            return returnObj;
        }
        
        /// <summary>
        /// Object results are wrapped in a proxy chosen by the declared return type. An Attr result
        /// always becomes an AttrJNIImpl, whatever the Java object's runtime class is.
        /// </summary>
        public Attr getAttributeNode(java.lang.String arg0) {
            AttrJNIImpl returnObj = new AttrJNIImpl(getAttributeNode_mid26.CallObject(this, arg0));
            return returnObj;
        }
        
        public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1) {
            AttrJNIImpl returnObj = new AttrJNIImpl(getAttributeNodeNS_mid27.CallObject(this, arg0, arg1));
            return returnObj;
        }
        
        /// <summary>
        /// Returns a NodeListJNIImpl wrapper around the Java list. Reads through it go back to Java
        /// on each call through that proxy, not to a snapshot copied here.
        /// </summary>
        public NodeList getElementsByTagName(java.lang.String arg0) {
            NodeListJNIImpl returnObj = new NodeListJNIImpl(getElementsByTagName_mid28.CallObject(this, arg0));
            return returnObj;
        }
        
        /// <summary>
        /// Same as getElementsByTagName, except the cached descriptor takes a namespace and a local
        /// name.
        /// </summary>
        public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1) {
            NodeListJNIImpl returnObj = new NodeListJNIImpl(getElementsByTagNameNS_mid29.CallObject(this, arg0, arg1));
            return returnObj;
        }
        
        /// <summary>
        /// Wraps the result in a TypeInfoJNIImpl, following the same fixed return-type pattern as
        /// the Attr and Node methods.
        /// </summary>
        public TypeInfo getSchemaTypeInfo() {
            TypeInfoJNIImpl returnObj = new TypeInfoJNIImpl(getSchemaTypeInfo_mid30.CallObject(this));
            return returnObj;
        }
        
        public java.lang.String getTagName() {
            java.lang.String returnObj = new java.lang.String(getTagName_mid31.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// Boolean results come straight from CallBoolean, since the descriptor's Z return maps to
        /// C# bool without a wrapper.
        /// </summary>
        public bool hasAttribute(java.lang.String arg0) {
            bool returnObj = hasAttribute_mid32.CallBoolean(this, arg0);
            return returnObj;
        }
        
        /// <summary>
        /// Namespace-aware form of hasAttribute, with two String arguments forwarded in order.
        /// </summary>
        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            bool returnObj = hasAttributeNS_mid33.CallBoolean(this, arg0, arg1);
            return returnObj;
        }
        
        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1) {
            removeAttributeNS_mid34.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>
        /// The Attr argument is passed to JNI as the interface reference it is. The returned node
        /// is rewrapped in a new AttrJNIImpl rather than handing back arg0, so reference equality
        /// with the argument is not guaranteed on the C# side.
        /// </summary>
        public Attr removeAttributeNode(Attr arg0) {
            AttrJNIImpl returnObj = new AttrJNIImpl(removeAttributeNode_mid35.CallObject(this, arg0));
            return returnObj;
        }
        
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) {
            setAttributeNS_mid36.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>
        /// Returns whatever Attr the Java side hands back, wrapped in a fresh AttrJNIImpl on each
        /// call.
        /// </summary>
        public Attr setAttributeNode(Attr arg0) {
            AttrJNIImpl returnObj = new AttrJNIImpl(setAttributeNode_mid37.CallObject(this, arg0));
            return returnObj;
        }
        
        /// <summary>
        /// Same forwarding and wrapping as setAttributeNode, bound to the setAttributeNodeNS method
        /// ID.
        /// </summary>
        public Attr setAttributeNodeNS(Attr arg0) {
            AttrJNIImpl returnObj = new AttrJNIImpl(setAttributeNodeNS_mid38.CallObject(this, arg0));
            return returnObj;
        }
        
        /// <summary>
        /// The C# bool maps to the Java boolean in the "(Ljava/lang/String;Z)V" descriptor, so
        /// true/false reach Java unchanged.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1) {
            setIdAttribute_mid39.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>
        /// Three arguments in descriptor order: namespace, local name, then the boolean flag.
        /// </summary>
        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2) {
            setIdAttributeNS_mid40.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>
        /// Takes an Attr proxy plus a boolean, matching the "(Lorg/w3c/dom/Attr;Z)V" descriptor.
        /// </summary>
        public void setIdAttributeNode(Attr arg0, bool arg1) {
            setIdAttributeNode_mid41.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>
        /// No arguments and no result: the whole operation runs inside the Java object, and this
        /// method returns once that call finishes.
        /// </summary>
        public void normalize() {
            normalize_mid42.CallVoid(this);
        }
        
        /// <summary>
        /// Two strings in, and a boolean returned as-is from CallBoolean.
        /// </summary>
        public bool isSupported(java.lang.String arg0, java.lang.String arg1) {
            bool returnObj = isSupported_mid43.CallBoolean(this, arg0, arg1);
            return returnObj;
        }
        
        /// <summary>
        /// Wraps the Java attribute map in a NamedNodeMapJNIImpl, so later reads through it are
        /// again JNI calls.
        /// </summary>
        public NamedNodeMap getAttributes() {
            NamedNodeMapJNIImpl returnObj = new NamedNodeMapJNIImpl(getAttributes_mid44.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// Node results are always wrapped as NodeJNIImpl, even when the Java node is really a more
        /// specific type such as an element. The C# static type of the result is therefore the
        /// plain Node proxy.
        /// </summary>
        public Node removeChild(Node arg0) {
            NodeJNIImpl returnObj = new NodeJNIImpl(removeChild_mid45.CallObject(this, arg0));
            return returnObj;
        }
        
        /// <summary>
        /// Same String-wrapping pattern as the other getters, bound to the "getLocalName" method
        /// ID.
        /// </summary>
        public java.lang.String getLocalName() {
            java.lang.String returnObj = new java.lang.String(getLocalName_mid46.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// The child proxy is forwarded as the JNI argument. The return value is a new NodeJNIImpl
        /// around the node Java reports, not the proxy passed in.
        /// </summary>
        public Node appendChild(Node arg0) {
            NodeJNIImpl returnObj = new NodeJNIImpl(appendChild_mid47.CallObject(this, arg0));
            return returnObj;
        }
        
        /// <summary>
        /// Forwards a single String to the Java object through the cached setNodeValue ID.
        /// </summary>
        public void setNodeValue(java.lang.String arg0) {
            setNodeValue_mid48.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// The bool selects deep or shallow cloning on the Java side. The copy lives in Java, and
        /// only a new NodeJNIImpl proxy is created here.
        /// </summary>
        public Node cloneNode(bool arg0) {
            NodeJNIImpl returnObj = new NodeJNIImpl(cloneNode_mid49.CallObject(this, arg0));
            return returnObj;
        }
        
        /// <summary>
        /// Returns the Java short unchanged. Callers test individual bits of this value rather than
        /// comparing it as a single number.
        /// </summary>
        public short compareDocumentPosition(Node arg0) {
            short returnObj = compareDocumentPosition_mid50.CallShort(this, arg0);
            return returnObj;
        }
        
        /// <summary>
        /// Same String-wrapping pattern, bound to the "getBaseURI" method ID.
        /// </summary>
        public java.lang.String getBaseURI() {
            java.lang.String returnObj = new java.lang.String(getBaseURI_mid51.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// Wraps the child list in a NodeListJNIImpl. As with getElementsByTagName, later reads
        /// through it call back into Java.
        /// </summary>
        public NodeList getChildNodes() {
            NodeListJNIImpl returnObj = new NodeListJNIImpl(getChildNodes_mid52.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// The result is wrapped as a plain java.lang.Object, since the descriptor returns
        /// java/lang/Object. Callers needing a specific type must convert it themselves.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1) {
            java.lang.Object returnObj = new java.lang.Object(getFeature_mid53.CallObject(this, arg0, arg1));
            return returnObj;
        }
        
        /// <summary>
        /// getFirstChild, getLastChild and the sibling getters each wrap their result in a new
        /// NodeJNIImpl on every call.
        /// </summary>
        public Node getFirstChild() {
            NodeJNIImpl returnObj = new NodeJNIImpl(getFirstChild_mid54.CallObject(this));
            return returnObj;
        }
        
        public Node getLastChild() {
            NodeJNIImpl returnObj = new NodeJNIImpl(getLastChild_mid55.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// String getter following the same pattern: the result is always a non-null C# wrapper.
        /// </summary>
        public java.lang.String getNamespaceURI() {
            java.lang.String returnObj = new java.lang.String(getNamespaceURI_mid56.CallObject(this));
            return returnObj;
        }
        
        public Node getNextSibling() {
            NodeJNIImpl returnObj = new NodeJNIImpl(getNextSibling_mid57.CallObject(this));
            return returnObj;
        }
        
        public java.lang.String getNodeName() {
            java.lang.String returnObj = new java.lang.String(getNodeName_mid58.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// The node type arrives as a 16-bit short via CallShort and is returned without mapping to
        /// any C# enum.
        /// </summary>
        public short getNodeType() {
            short returnObj = getNodeType_mid59.CallShort(this);
            return returnObj;
        }
        
        public java.lang.String getNodeValue() {
            java.lang.String returnObj = new java.lang.String(getNodeValue_mid60.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// Uses the dedicated DocumentJNIImpl wrapper because the descriptor returns
        /// org/w3c/dom/Document rather than Node.
        /// </summary>
        public Document getOwnerDocument() {
            DocumentJNIImpl returnObj = new DocumentJNIImpl(getOwnerDocument_mid61.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// Parent, like the other navigation results, comes back as a NodeJNIImpl regardless of the
        /// parent's actual Java type.
        /// </summary>
        public Node getParentNode() {
            NodeJNIImpl returnObj = new NodeJNIImpl(getParentNode_mid62.CallObject(this));
            return returnObj;
        }
        
        public java.lang.String getPrefix() {
            java.lang.String returnObj = new java.lang.String(getPrefix_mid63.CallObject(this));
            return returnObj;
        }
        
        public Node getPreviousSibling() {
            NodeJNIImpl returnObj = new NodeJNIImpl(getPreviousSibling_mid64.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// Fetches the text content in one JNI call. Any collecting of text from descendants
        /// happens inside the Java implementation.
        /// </summary>
        public java.lang.String getTextContent() {
            java.lang.String returnObj = new java.lang.String(getTextContent_mid65.CallObject(this));
            return returnObj;
        }
        
        /// <summary>
        /// The key goes to Java, and the stored value comes back wrapped as a plain
        /// java.lang.Object.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0) {
            java.lang.Object returnObj = new java.lang.Object(getUserData_mid66.CallObject(this, arg0));
            return returnObj;
        }
        
        /// <summary>
        /// Forwards with no arguments and returns the Java boolean as a C# bool.
        /// </summary>
        public bool hasAttributes() {
            bool returnObj = hasAttributes_mid67.CallBoolean(this);
            return returnObj;
        }
        
        /// <summary>
        /// Same as hasAttributes but bound to the hasChildNodes ID.
        /// </summary>
        public bool hasChildNodes() {
            bool returnObj = hasChildNodes_mid68.CallBoolean(this);
            return returnObj;
        }
        
        /// <summary>
        /// Argument order follows the descriptor: the node to insert first, then the reference node
        /// it goes before.
        /// </summary>
        public Node insertBefore(Node arg0, Node arg1) {
            NodeJNIImpl returnObj = new NodeJNIImpl(insertBefore_mid69.CallObject(this, arg0, arg1));
            return returnObj;
        }
        
        public bool isDefaultNamespace(java.lang.String arg0) {
            bool returnObj = isDefaultNamespace_mid70.CallBoolean(this, arg0);
            return returnObj;
        }
        
        /// <summary>
        /// isEqualNode and isSameNode both compare on the Java side. Comparing two C# proxies with
        /// == would only compare the wrappers, not the Java nodes they hold.
        /// </summary>
        public bool isEqualNode(Node arg0) {
            bool returnObj = isEqualNode_mid71.CallBoolean(this, arg0);
            return returnObj;
        }
        
        public bool isSameNode(Node arg0) {
            bool returnObj = isSameNode_mid72.CallBoolean(this, arg0);
            return returnObj;
        }
        
        /// <summary>
        /// Forwards the prefix in arg0 and wraps the namespace string that Java returns.
        /// </summary>
        public java.lang.String lookupNamespaceURI(java.lang.String arg0) {
            java.lang.String returnObj = new java.lang.String(lookupNamespaceURI_mid73.CallObject(this, arg0));
            return returnObj;
        }
        
        /// <summary>
        /// Reverse of lookupNamespaceURI: a namespace string goes in and the prefix comes back
        /// wrapped.
        /// </summary>
        public java.lang.String lookupPrefix(java.lang.String arg0) {
            java.lang.String returnObj = new java.lang.String(lookupPrefix_mid74.CallObject(this, arg0));
            return returnObj;
        }
        
        /// <summary>
        /// Argument order follows the descriptor: the new node first, then the node being replaced.
        /// The returned node is wrapped in a fresh NodeJNIImpl.
        /// </summary>
        public Node replaceChild(Node arg0, Node arg1) {
            NodeJNIImpl returnObj = new NodeJNIImpl(replaceChild_mid75.CallObject(this, arg0, arg1));
            return returnObj;
        }
        
        /// <summary>
        /// Forwards a single String through the cached setPrefix ID.
        /// </summary>
        public void setPrefix(java.lang.String arg0) {
            setPrefix_mid76.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Sends the whole string in one JNI call. Any change to child nodes is made by the Java
        /// implementation.
        /// </summary>
        public void setTextContent(java.lang.String arg0) {
            setTextContent_mid77.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Three arguments forwarded in descriptor order (key, data, handler). The Object that Java
        /// returns is wrapped as a plain java.lang.Object.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2) {
            java.lang.Object returnObj = new java.lang.Object(setUserData_mid78.CallObject(this, arg0, arg1, arg2));
            return returnObj;
        }
    }
}
