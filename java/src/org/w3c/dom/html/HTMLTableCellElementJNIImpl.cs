/*
 * Wraps a Java HTML table-cell element so C# code can call it through JNI with the Caffeine.Jni
 * bindings. The static constructor resolves the Java interface once and looks up a method handle
 * for each wrapped method by name and JNI type descriptor. Each instance method then invokes one
 * of those shared handles on the Java object this wrapper holds. Object results from Java are
 * wrapped in new C# proxy objects, while int, short and boolean results are returned directly. An
 * instance can only be built from an existing JObject reference, so the Java object must already
 * exist.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html {
    /// <summary>
    /// Sealed proxy that satisfies the HTMLTableCellElement interface by forwarding each call to
    /// Java. The Java reference it operates on is the one passed to the constructor and held by the
    /// java.lang.Object base class. The class keeps no per-instance state of its own.
    /// </summary>
    public  sealed class HTMLTableCellElementJNIImpl
        : java.lang.Object, org.w3c.dom.html.HTMLTableCellElement {
        /// <summary>
        /// Handle to the Java interface org/w3c/dom/html/HTMLTableCellElement. It is set once in
        /// the static constructor and shared by every instance. Every method handle below is looked
        /// up against it.
        /// </summary>
        static readonly JClass clazz;
        /// <summary>
        /// One JNI method handle per wrapped Java method, all resolved in the static constructor
        /// and read-only afterwards. The numeric suffix is the order in which each handle is looked
        /// up there, so a new method needs a new field, a matching lookup, and a wrapper method
        /// that uses the same field.
        /// </summary>
        static readonly JMethod getHeaders_mid0, getHeight_mid1, getWidth_mid2, setHeight_mid3, setWidth_mid4, setHeaders_mid5, getScope_mid6, getAxis_mid7, setAxis_mid8, setScope_mid9, getRowSpan_mid10, getAlign_mid11, setAlign_mid12, getBgColor_mid13, setBgColor_mid14, getAbbr_mid15, getCellIndex_mid16, getCh_mid17, getChOff_mid18, getColSpan_mid19, getNoWrap_mid20, getVAlign_mid21, setAbbr_mid22, setCh_mid23, setChOff_mid24, setColSpan_mid25, setNoWrap_mid26, setRowSpan_mid27, setVAlign_mid28, getId_mid29, getClassName_mid30, setId_mid31, getTitle_mid32, setTitle_mid33, setClassName_mid34, setLang_mid35, setDir_mid36, getDir_mid37, getLang_mid38, getAttribute_mid39, setAttribute_mid40, removeAttribute_mid41, getAttributeNS_mid42, getAttributeNode_mid43, getAttributeNodeNS_mid44, getElementsByTagName_mid45, getElementsByTagNameNS_mid46, getSchemaTypeInfo_mid47, getTagName_mid48, hasAttribute_mid49, hasAttributeNS_mid50, removeAttributeNS_mid51, removeAttributeNode_mid52, setAttributeNS_mid53, setAttributeNode_mid54, setAttributeNodeNS_mid55, setIdAttribute_mid56, setIdAttributeNS_mid57, setIdAttributeNode_mid58, normalize_mid59, isSupported_mid60, getAttributes_mid61, removeChild_mid62, getLocalName_mid63, appendChild_mid64, setNodeValue_mid65, cloneNode_mid66, compareDocumentPosition_mid67, getBaseURI_mid68, getChildNodes_mid69, getFeature_mid70, getFirstChild_mid71, getLastChild_mid72, getNamespaceURI_mid73, getNextSibling_mid74, getNodeName_mid75, getNodeType_mid76, getNodeValue_mid77, getOwnerDocument_mid78, getParentNode_mid79, getPrefix_mid80, getPreviousSibling_mid81, getTextContent_mid82, getUserData_mid83, hasAttributes_mid84, hasChildNodes_mid85, insertBefore_mid86, isDefaultNamespace_mid87, isEqualNode_mid88, isSameNode_mid89, lookupNamespaceURI_mid90, lookupPrefix_mid91, replaceChild_mid92, setPrefix_mid93, setTextContent_mid94, setUserData_mid95;
        
        /// <summary>
        /// Runs once, before the first use of the type, so all handles exist before any instance
        /// method can run. Each lookup pairs a Java method name with its JNI descriptor: argument
        /// types go inside the parentheses and the return type follows them. For example,
        /// "(Ljava/lang/String;)V" takes one String and returns void, and "()I" takes nothing and
        /// returns an int. The descriptor must match the Java declaration exactly for the lookup to
        /// find the method.
        /// </summary>
        static HTMLTableCellElementJNIImpl() {
            // JNI expects the slash-separated internal class name, not the dotted Java source
            // form.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLTableCellElement");
            // "()Ljava/lang/String;" means no arguments and a String result, so the wrapper must
            // read it with CallObject and wrap the raw reference.
            getHeaders_mid0 = clazz.GetMethod("getHeaders", "()Ljava/lang/String;");
            getHeight_mid1 = clazz.GetMethod("getHeight", "()Ljava/lang/String;");
            getWidth_mid2 = clazz.GetMethod("getWidth", "()Ljava/lang/String;");
            setHeight_mid3 = clazz.GetMethod("setHeight", "(Ljava/lang/String;)V");
            setWidth_mid4 = clazz.GetMethod("setWidth", "(Ljava/lang/String;)V");
            setHeaders_mid5 = clazz.GetMethod("setHeaders", "(Ljava/lang/String;)V");
            getScope_mid6 = clazz.GetMethod("getScope", "()Ljava/lang/String;");
            getAxis_mid7 = clazz.GetMethod("getAxis", "()Ljava/lang/String;");
            setAxis_mid8 = clazz.GetMethod("setAxis", "(Ljava/lang/String;)V");
            setScope_mid9 = clazz.GetMethod("setScope", "(Ljava/lang/String;)V");
            getRowSpan_mid10 = clazz.GetMethod("getRowSpan", "()I");
            getAlign_mid11 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
            setAlign_mid12 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
            getBgColor_mid13 = clazz.GetMethod("getBgColor", "()Ljava/lang/String;");
            setBgColor_mid14 = clazz.GetMethod("setBgColor", "(Ljava/lang/String;)V");
            getAbbr_mid15 = clazz.GetMethod("getAbbr", "()Ljava/lang/String;");
            getCellIndex_mid16 = clazz.GetMethod("getCellIndex", "()I");
            getCh_mid17 = clazz.GetMethod("getCh", "()Ljava/lang/String;");
            getChOff_mid18 = clazz.GetMethod("getChOff", "()Ljava/lang/String;");
            getColSpan_mid19 = clazz.GetMethod("getColSpan", "()I");
            // The return code Z is a Java boolean, read with CallBoolean and returned as a C#
            // bool.
            getNoWrap_mid20 = clazz.GetMethod("getNoWrap", "()Z");
            getVAlign_mid21 = clazz.GetMethod("getVAlign", "()Ljava/lang/String;");
            setAbbr_mid22 = clazz.GetMethod("setAbbr", "(Ljava/lang/String;)V");
            setCh_mid23 = clazz.GetMethod("setCh", "(Ljava/lang/String;)V");
            setChOff_mid24 = clazz.GetMethod("setChOff", "(Ljava/lang/String;)V");
            // "(I)V" takes one int and returns nothing, so setColSpan passes a C# int straight
            // through.
            setColSpan_mid25 = clazz.GetMethod("setColSpan", "(I)V");
            setNoWrap_mid26 = clazz.GetMethod("setNoWrap", "(Z)V");
            setRowSpan_mid27 = clazz.GetMethod("setRowSpan", "(I)V");
            setVAlign_mid28 = clazz.GetMethod("setVAlign", "(Ljava/lang/String;)V");
            getId_mid29 = clazz.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid30 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid31 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid32 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid33 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid34 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid35 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid36 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid37 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid38 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
            // One String in and one String out: the descriptor lists the argument inside the
            // parentheses and the result after them.
            getAttribute_mid39 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid40 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid41 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid42 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            // The return type is the DOM Attr interface, so the wrapper builds an AttrJNIImpl
            // around the returned reference.
            getAttributeNode_mid43 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid44 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid45 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid46 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid47 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid48 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            hasAttribute_mid49 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid50 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid51 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid52 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Three String arguments in order, with void result. The wrapper must pass arg0, arg1
            // and arg2 in the same order.
            setAttributeNS_mid53 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid54 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid55 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Mixes an object argument and a boolean, "(Ljava/lang/String;Z)V", so the C# wrapper
            // passes a string followed by a bool.
            setIdAttribute_mid56 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid57 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid58 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid59 = clazz.GetMethod("normalize", "()V");
            isSupported_mid60 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid61 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid62 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid63 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid64 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid65 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            cloneNode_mid66 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // The return code S is a Java short, read with CallShort.
            compareDocumentPosition_mid67 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid68 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid69 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            // The return type is plain java.lang.Object, so the wrapper can only offer a generic
            // java.lang.Object proxy for the result.
            getFeature_mid70 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid71 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid72 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid73 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid74 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid75 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid76 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid77 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid78 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid79 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid80 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid81 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid82 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid83 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid84 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid85 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid86 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid87 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid88 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid89 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid90 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid91 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid92 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid93 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid94 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // Three arguments, a String key, an Object and a UserDataHandler, returning the
            // Object, matching the three-parameter setUserData wrapper.
            setUserData_mid95 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Takes an existing Java reference and hands it to the base class. Every forwarded call
        /// later runs against this reference, so it must refer to an object that implements the
        /// interface resolved in the static constructor.
        /// </summary>
        public HTMLTableCellElementJNIImpl(JObject other) : base(other) {}
        /// <summary>
        /// Exposes the same class handle the static constructor resolved, so other code can use it
        /// without another lookup.
        /// </summary>
        public static JClass JClass { get { return clazz; } }
        
        /// <summary>
        /// Pattern for String getters: CallObject returns a raw Java reference, which is wrapped in
        /// a new java.lang.String. Each call produces a fresh C# wrapper even when Java returns the
        /// same string.
        /// </summary>
        public java.lang.String getHeaders()
        {
            java.lang.String result = new java.lang.String(getHeaders_mid0.CallObject(this));
            return result;
        }
        public java.lang.String getHeight()
        {
            java.lang.String result = new java.lang.String(getHeight_mid1.CallObject(this));
            return result;
        }
        public java.lang.String getWidth()
        {
            java.lang.String result = new java.lang.String(getWidth_mid2.CallObject(this));
            return result;
        }
        /// <summary>
        /// Pattern for setters: the wrapped object and the argument go to CallVoid, which marshals
        /// them according to the "(Ljava/lang/String;)V" descriptor resolved for this handle.
        /// </summary>
        public void setHeight(java.lang.String arg0)
        {
            setHeight_mid3.CallVoid(this, arg0);
        }
        public void setWidth(java.lang.String arg0)
        {
            setWidth_mid4.CallVoid(this, arg0);
        }
        public void setHeaders(java.lang.String arg0)
        {
            setHeaders_mid5.CallVoid(this, arg0);
        }
        public java.lang.String getScope()
        {
            java.lang.String result = new java.lang.String(getScope_mid6.CallObject(this));
            return result;
        }
        public java.lang.String getAxis()
        {
            java.lang.String result = new java.lang.String(getAxis_mid7.CallObject(this));
            return result;
        }
        public void setAxis(java.lang.String arg0)
        {
            setAxis_mid8.CallVoid(this, arg0);
        }
        public void setScope(java.lang.String arg0)
        {
            setScope_mid9.CallVoid(this, arg0);
        }
        /// <summary>
        /// Int getters return the value from CallInt directly, with no wrapper object created.
        /// </summary>
        public int getRowSpan()
        {
            int result = getRowSpan_mid10.CallInt(this);
            return result;
        }
        public java.lang.String getAlign()
        {
            java.lang.String result = new java.lang.String(getAlign_mid11.CallObject(this));
            return result;
        }
        public void setAlign(java.lang.String arg0)
        {
            setAlign_mid12.CallVoid(this, arg0);
        }
        public java.lang.String getBgColor()
        {
            java.lang.String result = new java.lang.String(getBgColor_mid13.CallObject(this));
            return result;
        }
        public void setBgColor(java.lang.String arg0)
        {
            setBgColor_mid14.CallVoid(this, arg0);
        }
        public java.lang.String getAbbr()
        {
            java.lang.String result = new java.lang.String(getAbbr_mid15.CallObject(this));
            return result;
        }
        /// <summary>
        /// Same direct int path as getRowSpan, through its own handle.
        /// </summary>
        public int getCellIndex()
        {
            int result = getCellIndex_mid16.CallInt(this);
            return result;
        }
        public java.lang.String getCh()
        {
            java.lang.String result = new java.lang.String(getCh_mid17.CallObject(this));
            return result;
        }
        public java.lang.String getChOff()
        {
            java.lang.String result = new java.lang.String(getChOff_mid18.CallObject(this));
            return result;
        }
        public int getColSpan()
        {
            int result = getColSpan_mid19.CallInt(this);
            return result;
        }
        /// <summary>
        /// CallBoolean matches the "()Z" descriptor, so the Java boolean arrives as a C# bool.
        /// </summary>
        public bool getNoWrap()
        {
            bool result = getNoWrap_mid20.CallBoolean(this);
            return result;
        }
        public java.lang.String getVAlign()
        {
            java.lang.String result = new java.lang.String(getVAlign_mid21.CallObject(this));
            return result;
        }
        public void setAbbr(java.lang.String arg0)
        {
            setAbbr_mid22.CallVoid(this, arg0);
        }
        public void setCh(java.lang.String arg0)
        {
            setCh_mid23.CallVoid(this, arg0);
        }
        public void setChOff(java.lang.String arg0)
        {
            setChOff_mid24.CallVoid(this, arg0);
        }
        /// <summary>
        /// The C# int argument lines up with the "(I)V" descriptor of this handle.
        /// </summary>
        public void setColSpan(int arg0)
        {
            setColSpan_mid25.CallVoid(this, arg0);
        }
        /// <summary>
        /// The C# bool argument lines up with the "(Z)V" descriptor.
        /// </summary>
        public void setNoWrap(bool arg0)
        {
            setNoWrap_mid26.CallVoid(this, arg0);
        }
        public void setRowSpan(int arg0)
        {
            setRowSpan_mid27.CallVoid(this, arg0);
        }
        public void setVAlign(java.lang.String arg0)
        {
            setVAlign_mid28.CallVoid(this, arg0);
        }
        public java.lang.String getId()
        {
            java.lang.String result = new java.lang.String(getId_mid29.CallObject(this));
            return result;
        }
        public java.lang.String getClassName()
        {
            java.lang.String result = new java.lang.String(getClassName_mid30.CallObject(this));
            return result;
        }
        public void setId(java.lang.String arg0)
        {
            setId_mid31.CallVoid(this, arg0);
        }
        public java.lang.String getTitle()
        {
            java.lang.String result = new java.lang.String(getTitle_mid32.CallObject(this));
            return result;
        }
        public void setTitle(java.lang.String arg0)
        {
            setTitle_mid33.CallVoid(this, arg0);
        }
        public void setClassName(java.lang.String arg0)
        {
            setClassName_mid34.CallVoid(this, arg0);
        }
        public void setLang(java.lang.String arg0)
        {
            setLang_mid35.CallVoid(this, arg0);
        }
        public void setDir(java.lang.String arg0)
        {
            setDir_mid36.CallVoid(this, arg0);
        }
        public java.lang.String getDir()
        {
            java.lang.String result = new java.lang.String(getDir_mid37.CallObject(this));
            return result;
        }
        public java.lang.String getLang()
        {
            java.lang.String result = new java.lang.String(getLang_mid38.CallObject(this));
            return result;
        }
        /// <summary>
        /// The name is forwarded as the single String argument, and the returned reference is
        /// wrapped as a new java.lang.String.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0)
        {
            java.lang.String result = new java.lang.String(getAttribute_mid39.CallObject(this, arg0));
            return result;
        }
        public void setAttribute(java.lang.String arg0, java.lang.String arg1)
        {
            setAttribute_mid40.CallVoid(this, arg0, arg1);
        }
        public void removeAttribute(java.lang.String arg0)
        {
            removeAttribute_mid41.CallVoid(this, arg0);
        }
        /// <summary>
        /// Both strings are passed in the order the descriptor lists them, arg0 first.
        /// </summary>
        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.String result = new java.lang.String(getAttributeNS_mid42.CallObject(this, arg0, arg1));
            return result;
        }
        /// <summary>
        /// The result is built as the concrete AttrJNIImpl proxy but returned as the Attr
        /// interface, so callers only see the interface.
        /// </summary>
        public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
        {
            org.w3c.dom.AttrJNIImpl result = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid43.CallObject(this, arg0));
            return result;
        }
        public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
        {
            org.w3c.dom.AttrJNIImpl result = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid44.CallObject(this, arg0, arg1));
            return result;
        }
        /// <summary>
        /// The returned Java list is wrapped in a NodeListJNIImpl. Reads of the list then go
        /// through that proxy rather than this one.
        /// </summary>
        public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
        {
            org.w3c.dom.NodeListJNIImpl result = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid45.CallObject(this, arg0));
            return result;
        }
        public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
        {
            org.w3c.dom.NodeListJNIImpl result = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid46.CallObject(this, arg0, arg1));
            return result;
        }
        /// <summary>
        /// The TypeInfo result is wrapped in its own proxy type, TypeInfoJNIImpl.
        /// </summary>
        public org.w3c.dom.TypeInfo getSchemaTypeInfo()
        {
            org.w3c.dom.TypeInfoJNIImpl result = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid47.CallObject(this));
            return result;
        }
        public java.lang.String getTagName()
        {
            java.lang.String result = new java.lang.String(getTagName_mid48.CallObject(this));
            return result;
        }
        public bool hasAttribute(java.lang.String arg0)
        {
            bool result = hasAttribute_mid49.CallBoolean(this, arg0);
            return result;
        }
        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            bool result = hasAttributeNS_mid50.CallBoolean(this, arg0, arg1);
            return result;
        }
        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            removeAttributeNS_mid51.CallVoid(this, arg0, arg1);
        }
        /// <summary>
        /// The Attr argument is passed straight to CallObject. The result is a new AttrJNIImpl
        /// wrapper, not the same C# object as arg0, even if Java returns the same node.
        /// </summary>
        public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)
        {
            org.w3c.dom.AttrJNIImpl result = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid52.CallObject(this, arg0));
            return result;
        }
        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            setAttributeNS_mid53.CallVoid(this, arg0, arg1, arg2);
        }
        /// <summary>
        /// Same wrapping as removeAttributeNode: the returned Attr reference is wrapped in a fresh
        /// proxy.
        /// </summary>
        public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)
        {
            org.w3c.dom.AttrJNIImpl result = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid54.CallObject(this, arg0));
            return result;
        }
        public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)
        {
            org.w3c.dom.AttrJNIImpl result = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid55.CallObject(this, arg0));
            return result;
        }
        /// <summary>
        /// Arguments follow the "(Ljava/lang/String;Z)V" descriptor: the name first, then the
        /// boolean flag.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1)
        {
            setIdAttribute_mid56.CallVoid(this, arg0, arg1);
        }
        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
        {
            setIdAttributeNS_mid57.CallVoid(this, arg0, arg1, arg2);
        }
        /// <summary>
        /// Passes an Attr proxy and a bool, matching "(Lorg/w3c/dom/Attr;Z)V".
        /// </summary>
        public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1)
        {
            setIdAttributeNode_mid58.CallVoid(this, arg0, arg1);
        }
        /// <summary>
        /// No arguments and no result, so only the target object goes to CallVoid.
        /// </summary>
        public void normalize()
        {
            normalize_mid59.CallVoid(this);
        }
        public bool isSupported(java.lang.String arg0, java.lang.String arg1)
        {
            bool result = isSupported_mid60.CallBoolean(this, arg0, arg1);
            return result;
        }
        /// <summary>
        /// The attribute map comes back wrapped in a NamedNodeMapJNIImpl proxy.
        /// </summary>
        public org.w3c.dom.NamedNodeMap getAttributes()
        {
            org.w3c.dom.NamedNodeMapJNIImpl result = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid61.CallObject(this));
            return result;
        }
        /// <summary>
        /// The removed child is wrapped as a generic NodeJNIImpl whatever its actual Java type is.
        /// Callers that need a more specific interface must wrap the reference again themselves.
        /// </summary>
        public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
        {
            org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(removeChild_mid62.CallObject(this, arg0));
            return result;
        }
        public java.lang.String getLocalName()
        {
            java.lang.String result = new java.lang.String(getLocalName_mid63.CallObject(this));
            return result;
        }
        /// <summary>
        /// Like removeChild, the returned node is wrapped as a plain NodeJNIImpl.
        /// </summary>
        public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
        {
            org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(appendChild_mid64.CallObject(this, arg0));
            return result;
        }
        public void setNodeValue(java.lang.String arg0)
        {
            setNodeValue_mid65.CallVoid(this, arg0);
        }
        /// <summary>
        /// The bool argument follows the "(Z)" descriptor. The clone is wrapped as a generic
        /// NodeJNIImpl, not as this table-cell proxy type.
        /// </summary>
        public org.w3c.dom.Node cloneNode(bool arg0)
        {
            org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(cloneNode_mid66.CallObject(this, arg0));
            return result;
        }
        /// <summary>
        /// The comparison result is a Java short, read with CallShort to match the "S" return code.
        /// </summary>
        public short compareDocumentPosition(org.w3c.dom.Node arg0)
        {
            short result = compareDocumentPosition_mid67.CallShort(this, arg0);
            return result;
        }
        public java.lang.String getBaseURI()
        {
            java.lang.String result = new java.lang.String(getBaseURI_mid68.CallObject(this));
            return result;
        }
        public org.w3c.dom.NodeList getChildNodes()
        {
            org.w3c.dom.NodeListJNIImpl result = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid69.CallObject(this));
            return result;
        }
        /// <summary>
        /// The descriptor returns java.lang.Object, so the result can only be wrapped as a plain
        /// java.lang.Object proxy.
        /// </summary>
        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.Object result = new java.lang.Object(getFeature_mid70.CallObject(this, arg0, arg1));
            return result;
        }
        public org.w3c.dom.Node getFirstChild()
        {
            org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid71.CallObject(this));
            return result;
        }
        public org.w3c.dom.Node getLastChild()
        {
            org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(getLastChild_mid72.CallObject(this));
            return result;
        }
        public java.lang.String getNamespaceURI()
        {
            java.lang.String result = new java.lang.String(getNamespaceURI_mid73.CallObject(this));
            return result;
        }
        public org.w3c.dom.Node getNextSibling()
        {
            org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid74.CallObject(this));
            return result;
        }
        public java.lang.String getNodeName()
        {
            java.lang.String result = new java.lang.String(getNodeName_mid75.CallObject(this));
            return result;
        }
        /// <summary>
        /// The node type is read as a short with CallShort, matching the "()S" descriptor.
        /// </summary>
        public short getNodeType()
        {
            short result = getNodeType_mid76.CallShort(this);
            return result;
        }
        public java.lang.String getNodeValue()
        {
            java.lang.String result = new java.lang.String(getNodeValue_mid77.CallObject(this));
            return result;
        }
        /// <summary>
        /// The owning document is wrapped in a DocumentJNIImpl proxy.
        /// </summary>
        public org.w3c.dom.Document getOwnerDocument()
        {
            org.w3c.dom.DocumentJNIImpl result = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid78.CallObject(this));
            return result;
        }
        public org.w3c.dom.Node getParentNode()
        {
            org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(getParentNode_mid79.CallObject(this));
            return result;
        }
        public java.lang.String getPrefix()
        {
            java.lang.String result = new java.lang.String(getPrefix_mid80.CallObject(this));
            return result;
        }
        public org.w3c.dom.Node getPreviousSibling()
        {
            org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid81.CallObject(this));
            return result;
        }
        public java.lang.String getTextContent()
        {
            java.lang.String result = new java.lang.String(getTextContent_mid82.CallObject(this));
            return result;
        }
        /// <summary>
        /// The stored user object comes back as a generic java.lang.Object proxy, because the
        /// descriptor only promises Object.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0)
        {
            java.lang.Object result = new java.lang.Object(getUserData_mid83.CallObject(this, arg0));
            return result;
        }
        public bool hasAttributes()
        {
            bool result = hasAttributes_mid84.CallBoolean(this);
            return result;
        }
        public bool hasChildNodes()
        {
            bool result = hasChildNodes_mid85.CallBoolean(this);
            return result;
        }
        /// <summary>
        /// Both node arguments are passed in descriptor order: the DOM new child first, then the
        /// reference child. The result is a generic NodeJNIImpl.
        /// </summary>
        public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        {
            org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(insertBefore_mid86.CallObject(this, arg0, arg1));
            return result;
        }
        public bool isDefaultNamespace(java.lang.String arg0)
        {
            bool result = isDefaultNamespace_mid87.CallBoolean(this, arg0);
            return result;
        }
        public bool isEqualNode(org.w3c.dom.Node arg0)
        {
            bool result = isEqualNode_mid88.CallBoolean(this, arg0);
            return result;
        }
        public bool isSameNode(org.w3c.dom.Node arg0)
        {
            bool result = isSameNode_mid89.CallBoolean(this, arg0);
            return result;
        }
        public java.lang.String lookupNamespaceURI(java.lang.String arg0)
        {
            java.lang.String result = new java.lang.String(lookupNamespaceURI_mid90.CallObject(this, arg0));
            return result;
        }
        public java.lang.String lookupPrefix(java.lang.String arg0)
        {
            java.lang.String result = new java.lang.String(lookupPrefix_mid91.CallObject(this, arg0));
            return result;
        }
        /// <summary>
        /// Arguments follow the DOM order, new child then old child. The returned node is wrapped
        /// as a generic NodeJNIImpl.
        /// </summary>
        public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        {
            org.w3c.dom.NodeJNIImpl result = new org.w3c.dom.NodeJNIImpl(replaceChild_mid92.CallObject(this, arg0, arg1));
            return result;
        }
        public void setPrefix(java.lang.String arg0)
        {
            setPrefix_mid93.CallVoid(this, arg0);
        }
        public void setTextContent(java.lang.String arg0)
        {
            setTextContent_mid94.CallVoid(this, arg0);
        }
        /// <summary>
        /// Passes the key, the value and the handler in the order the
        /// "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)" descriptor lists
        /// them. The returned object is wrapped as a generic java.lang.Object proxy.
        /// </summary>
        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
        {
            java.lang.Object result = new java.lang.Object(setUserData_mid95.CallObject(this, arg0, arg1, arg2));
            return result;
        }
    }
}
