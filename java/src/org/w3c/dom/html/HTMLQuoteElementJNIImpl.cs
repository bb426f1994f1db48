/*
 * Lets C# code use a Java object that implements the DOM HTMLQuoteElement interface, forwarding
 * each interface member to the Java object through JNI. The static constructor looks up the Java
 * class once and caches one method handle per member in static read-only fields, so every instance
 * shares them. Each instance holds only the Java reference it was built from. Each member passes
 * that reference, its cached handle and its arguments to a Call method chosen by return kind.
 * Reference results are wrapped in a matching C# type before they are returned.
 */
using System;

using Caffeine.Jni;

namespace org.w3c.dom.html
{
    /// <summary>
    /// Auto-generated JNI implementation of the <see cref="global::org.w3c.dom.html.HTMLQuoteElement"/> interface.
    /// </summary>
    public sealed class HTMLQuoteElementJNIImpl : global::java.lang.Object, HTMLQuoteElement
    {
        /// <summary>
        /// Shared by all instances; set only in the static constructor, which runs before any
        /// instance member or the JClass property can use it.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Each handle field below is paired with one lookup in the static constructor. A field
        /// added here without its lookup stays null and fails when its member is called. The
        /// numeric suffix only keeps the names distinct.
        /// </summary>
        private static readonly JMethod getCite_mid0;
        private static readonly JMethod setCite_mid1;
        private static readonly JMethod getId_mid2;
        private static readonly JMethod getClassName_mid3;
        private static readonly JMethod setId_mid4;
        private static readonly JMethod getTitle_mid5;
        private static readonly JMethod setTitle_mid6;
        private static readonly JMethod setClassName_mid7;
        private static readonly JMethod setLang_mid8;
        private static readonly JMethod setDir_mid9;
        private static readonly JMethod getDir_mid10;
        private static readonly JMethod getLang_mid11;
        private static readonly JMethod getAttribute_mid12;
        private static readonly JMethod setAttribute_mid13;
        private static readonly JMethod removeAttribute_mid14;
        private static readonly JMethod getAttributeNS_mid15;
        private static readonly JMethod getAttributeNode_mid16;
        private static readonly JMethod getAttributeNodeNS_mid17;
        private static readonly JMethod getElementsByTagName_mid18;
        private static readonly JMethod getElementsByTagNameNS_mid19;
        private static readonly JMethod getSchemaTypeInfo_mid20;
        private static readonly JMethod getTagName_mid21;
        private static readonly JMethod hasAttribute_mid22;
        private static readonly JMethod hasAttributeNS_mid23;
        private static readonly JMethod removeAttributeNS_mid24;
        private static readonly JMethod removeAttributeNode_mid25;
        private static readonly JMethod setAttributeNS_mid26;
        private static readonly JMethod setAttributeNode_mid27;
        private static readonly JMethod setAttributeNodeNS_mid28;
        private static readonly JMethod setIdAttribute_mid29;
        private static readonly JMethod setIdAttributeNS_mid30;
        private static readonly JMethod setIdAttributeNode_mid31;
        private static readonly JMethod normalize_mid32;
        private static readonly JMethod isSupported_mid33;
        private static readonly JMethod getAttributes_mid34;
        private static readonly JMethod removeChild_mid35;
        private static readonly JMethod getLocalName_mid36;
        private static readonly JMethod appendChild_mid37;
        private static readonly JMethod setNodeValue_mid38;
        private static readonly JMethod cloneNode_mid39;
        private static readonly JMethod compareDocumentPosition_mid40;
        private static readonly JMethod getBaseURI_mid41;
        private static readonly JMethod getChildNodes_mid42;
        private static readonly JMethod getFeature_mid43;
        private static readonly JMethod getFirstChild_mid44;
        private static readonly JMethod getLastChild_mid45;
        private static readonly JMethod getNamespaceURI_mid46;
        private static readonly JMethod getNextSibling_mid47;
        private static readonly JMethod getNodeName_mid48;
        private static readonly JMethod getNodeType_mid49;
        private static readonly JMethod getNodeValue_mid50;
        private static readonly JMethod getOwnerDocument_mid51;
        private static readonly JMethod getParentNode_mid52;
        private static readonly JMethod getPrefix_mid53;
        private static readonly JMethod getPreviousSibling_mid54;
        private static readonly JMethod getTextContent_mid55;
        private static readonly JMethod getUserData_mid56;
        private static readonly JMethod hasAttributes_mid57;
        private static readonly JMethod hasChildNodes_mid58;
        private static readonly JMethod insertBefore_mid59;
        private static readonly JMethod isDefaultNamespace_mid60;
        private static readonly JMethod isEqualNode_mid61;
        private static readonly JMethod isSameNode_mid62;
        private static readonly JMethod lookupNamespaceURI_mid63;
        private static readonly JMethod lookupPrefix_mid64;
        private static readonly JMethod replaceChild_mid65;
        private static readonly JMethod setPrefix_mid66;
        private static readonly JMethod setTextContent_mid67;
        private static readonly JMethod setUserData_mid68;

        /// <summary>
        /// Runs once per process before the first use of the type. If any lookup here throws, .NET
        /// turns it into a TypeInitializationException, and every later use of this class fails the
        /// same way.
        /// </summary>
        static HTMLQuoteElementJNIImpl()
        {
            // The name uses JNI slash-separated form rather than dots, so the method lookups that
            // follow are resolved against the HTMLQuoteElement interface itself.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLQuoteElement");
            // Each lookup names a Java method and its JNI type descriptor: argument types in
            // parentheses, then the return type. Here "()Ljava/lang/String;" means no arguments
            // returning a String. A descriptor that differs from the Java declaration by even one
            // character names a different method.
            getCite_mid0 = clazz.GetMethod("getCite", "()Ljava/lang/String;");
            setCite_mid1 = clazz.GetMethod("setCite", "(Ljava/lang/String;)V");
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
            // Two-part descriptors list parameters in order.
            // "(Ljava/lang/String;)Ljava/lang/String;" takes one String and returns one, matching
            // the single-argument getAttribute wrapper below.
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
            // Three String parameters and a void return ("V"), matching setAttributeNS with
            // namespace URI, qualified name and value, in the DOM order.
            setAttributeNS_mid26 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid27 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid28 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // "Z" is the JNI code for a Java boolean. The wrapper passes a C# bool in that slot,
            // after the attribute name.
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
            cloneNode_mid39 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // "S" is the JNI code for a Java short. Both compareDocumentPosition and getNodeType
            // are read with CallShort for that reason.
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
            // The longest descriptor: a String key, an Object value and a UserDataHandler,
            // returning Object. The argument order in the setUserData wrapper must stay key, data,
            // handler to match it.
            setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Hands the existing Java reference to the base wrapper. Every member below uses this
        /// instance as the receiver of its JNI call, so the reference must point to an object
        /// implementing HTMLQuoteElement.
        /// </summary>
        public HTMLQuoteElementJNIImpl(JObject other) : base(other)
        {
        }

        /// <summary>
        /// The <c>Class</c> object that represents the Java class, <c>org/w3c/dom/html/HTMLQuoteElement</c>, at run-time.
        /// </summary>
        public static new JClass JClass
        {
            // The new modifier hides the base class's JClass member. Code that goes through this
            // type gets the HTMLQuoteElement interface class, while code typed as the base still
            // gets the base's value.
            get
            {
                return clazz;
            }
        }


        // Methods
            
        public global::java.lang.String getCite()
        {
            // CallObject invokes the cached handle on this object's Java reference and gives back
            // a raw reference. Wrapping it in java.lang.String gives callers the C# string wrapper
            // type the interface declares.
            global::java.lang.String __ret = new global::java.lang.String(getCite_mid0.CallObject(this));
            return __ret;
        }

        public void setCite(global::java.lang.String arg0)
        {
            // Void-returning Java methods go through CallVoid. The argument is forwarded in the
            // same position as in the "(Ljava/lang/String;)V" descriptor.
            setCite_mid1.CallVoid(this, arg0);
        }

        public global::java.lang.String getId()
        {
            global::java.lang.String __ret = new global::java.lang.String(getId_mid2.CallObject(this));
            return __ret;
        }

        public global::java.lang.String getClassName()
        {
            global::java.lang.String __ret = new global::java.lang.String(getClassName_mid3.CallObject(this));
            return __ret;
        }

        public void setId(global::java.lang.String arg0)
        {
            setId_mid4.CallVoid(this, arg0);
        }

        public global::java.lang.String getTitle()
        {
            global::java.lang.String __ret = new global::java.lang.String(getTitle_mid5.CallObject(this));
            return __ret;
        }

        public void setTitle(global::java.lang.String arg0)
        {
            setTitle_mid6.CallVoid(this, arg0);
        }

        public void setClassName(global::java.lang.String arg0)
        {
            setClassName_mid7.CallVoid(this, arg0);
        }

        public void setLang(global::java.lang.String arg0)
        {
            setLang_mid8.CallVoid(this, arg0);
        }

        public void setDir(global::java.lang.String arg0)
        {
            setDir_mid9.CallVoid(this, arg0);
        }

        public global::java.lang.String getDir()
        {
            global::java.lang.String __ret = new global::java.lang.String(getDir_mid10.CallObject(this));
            return __ret;
        }

        public global::java.lang.String getLang()
        {
            global::java.lang.String __ret = new global::java.lang.String(getLang_mid11.CallObject(this));
            return __ret;
        }

        public global::java.lang.String getAttribute(global::java.lang.String arg0)
        {
            // The attribute name is forwarded as the single argument. The returned reference is
            // wrapped as a String like the parameterless getters.
            global::java.lang.String __ret = new global::java.lang.String(getAttribute_mid12.CallObject(this, arg0));
            return __ret;
        }

        public void setAttribute(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            // Name first, value second, matching the two String slots of the cached descriptor.
            // Swapping them would set an attribute named by the value.
            setAttribute_mid13.CallVoid(this, arg0, arg1);
        }

        public void removeAttribute(global::java.lang.String arg0)
        {
            removeAttribute_mid14.CallVoid(this, arg0);
        }

        public global::java.lang.String getAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            // In DOM order the first argument is the namespace URI and the second is the local
            // name. They are forwarded unchanged to the Java call.
            global::java.lang.String __ret = new global::java.lang.String(getAttributeNS_mid15.CallObject(this, arg0, arg1));
            return __ret;
        }

        public global::org.w3c.dom.Attr getAttributeNode(global::java.lang.String arg0)
        {
            // The Attr result is wrapped in AttrJNIImpl, so calls on the returned attribute also
            // travel through JNI to the same Java attribute object.
            global::org.w3c.dom.Attr __ret = new global::org.w3c.dom.AttrJNIImpl(getAttributeNode_mid16.CallObject(this, arg0));
            return __ret;
        }

        public global::org.w3c.dom.Attr getAttributeNodeNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            global::org.w3c.dom.Attr __ret = new global::org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, arg0, arg1));
            return __ret;
        }

        public global::org.w3c.dom.NodeList getElementsByTagName(global::java.lang.String arg0)
        {
            // The NodeList comes back wrapped in NodeListJNIImpl. Reading its items or length
            // issues further JNI calls on the live Java list.
            global::org.w3c.dom.NodeList __ret = new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, arg0));
            return __ret;
        }

        public global::org.w3c.dom.NodeList getElementsByTagNameNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            global::org.w3c.dom.NodeList __ret = new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, arg0, arg1));
            return __ret;
        }

        public global::org.w3c.dom.TypeInfo getSchemaTypeInfo()
        {
            // The schema type information object is wrapped in TypeInfoJNIImpl, following the same
            // one-wrapper-per-interface pattern as the Attr and NodeList results.
            global::org.w3c.dom.TypeInfo __ret = new global::org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this));
            return __ret;
        }

        public global::java.lang.String getTagName()
        {
            global::java.lang.String __ret = new global::java.lang.String(getTagName_mid21.CallObject(this));
            return __ret;
        }

        public bool hasAttribute(global::java.lang.String arg0)
        {
            // Primitive results need no wrapper. CallBoolean returns the Java boolean directly as
            // a C# bool.
            bool __ret = hasAttribute_mid22.CallBoolean(this, arg0);
            return __ret;
        }

        public bool hasAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            bool __ret = hasAttributeNS_mid23.CallBoolean(this, arg0, arg1);
            return __ret;
        }

        public void removeAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            removeAttributeNS_mid24.CallVoid(this, arg0, arg1);
        }

        public global::org.w3c.dom.Attr removeAttributeNode(global::org.w3c.dom.Attr arg0)
        {
            global::org.w3c.dom.Attr __ret = new global::org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, arg0));
            return __ret;
        }

        public void setAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2)
        {
            // The three strings map in order to namespace URI, qualified name and value, exactly
            // as the "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V" descriptor lists
            // them.
            setAttributeNS_mid26.CallVoid(this, arg0, arg1, arg2);
        }

        public global::org.w3c.dom.Attr setAttributeNode(global::org.w3c.dom.Attr arg0)
        {
            global::org.w3c.dom.Attr __ret = new global::org.w3c.dom.AttrJNIImpl(setAttributeNode_mid27.CallObject(this, arg0));
            return __ret;
        }

        public global::org.w3c.dom.Attr setAttributeNodeNS(global::org.w3c.dom.Attr arg0)
        {
            global::org.w3c.dom.Attr __ret = new global::org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, arg0));
            return __ret;
        }

        public void setIdAttribute(global::java.lang.String arg0, bool arg1)
        {
            // The attribute name and the bool flag are passed in descriptor order: String, then
            // "Z".
            setIdAttribute_mid29.CallVoid(this, arg0, arg1);
        }

        public void setIdAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, bool arg2)
        {
            setIdAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
        }

        public void setIdAttributeNode(global::org.w3c.dom.Attr arg0, bool arg1)
        {
            setIdAttributeNode_mid31.CallVoid(this, arg0, arg1);
        }

        public void normalize()
        {
            // A call with no arguments and no result. Only the receiver and the cached handle are
            // sent.
            normalize_mid32.CallVoid(this);
        }

        public bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            // In DOM order the arguments are the feature name and the version string. The Java
            // boolean answer is returned unchanged.
            bool __ret = isSupported_mid33.CallBoolean(this, arg0, arg1);
            return __ret;
        }

        public global::org.w3c.dom.NamedNodeMap getAttributes()
        {
            // The attribute collection is wrapped as NamedNodeMapJNIImpl, so lookups on the map
            // run on the Java side.
            global::org.w3c.dom.NamedNodeMap __ret = new global::org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this));
            return __ret;
        }

        public global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0)
        {
            // The removed child comes back wrapped as NodeJNIImpl whatever its concrete Java type.
            // Through the result, only Node members are reachable.
            global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(removeChild_mid35.CallObject(this, arg0));
            return __ret;
        }

        public global::java.lang.String getLocalName()
        {
            global::java.lang.String __ret = new global::java.lang.String(getLocalName_mid36.CallObject(this));
            return __ret;
        }

        public global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0)
        {
            // The appended node is returned, as in DOM, and is likewise wrapped as a plain
            // NodeJNIImpl rather than as an element-specific wrapper.
            global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(appendChild_mid37.CallObject(this, arg0));
            return __ret;
        }

        public void setNodeValue(global::java.lang.String arg0)
        {
            setNodeValue_mid38.CallVoid(this, arg0);
        }

        public global::org.w3c.dom.Node cloneNode(bool arg0)
        {
            // The bool selects a deep copy (true, children included) or a shallow one, as DOM
            // defines it. The copy is wrapped at the Node level.
            global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(cloneNode_mid39.CallObject(this, arg0));
            return __ret;
        }

        public short compareDocumentPosition(global::org.w3c.dom.Node arg0)
        {
            // The DOM result is a bit mask. For example, 0x04 (following) combined with 0x10
            // (contained by) gives 20 when the argument is a descendant of this element, so
            // callers test bits rather than compare with single values.
            short __ret = compareDocumentPosition_mid40.CallShort(this, arg0);
            return __ret;
        }

        public global::java.lang.String getBaseURI()
        {
            global::java.lang.String __ret = new global::java.lang.String(getBaseURI_mid41.CallObject(this));
            return __ret;
        }

        public global::org.w3c.dom.NodeList getChildNodes()
        {
            global::org.w3c.dom.NodeList __ret = new global::org.w3c.dom.NodeListJNIImpl(getChildNodes_mid42.CallObject(this));
            return __ret;
        }

        public global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            // Feature objects can be of any Java type, so the reference is wrapped only as
            // java.lang.Object. Using it as something more specific needs another wrapper around
            // the same reference.
            global::java.lang.Object __ret = new global::java.lang.Object(getFeature_mid43.CallObject(this, arg0, arg1));
            return __ret;
        }

        public global::org.w3c.dom.Node getFirstChild()
        {
            global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getFirstChild_mid44.CallObject(this));
            return __ret;
        }

        public global::org.w3c.dom.Node getLastChild()
        {
            global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getLastChild_mid45.CallObject(this));
            return __ret;
        }

        public global::java.lang.String getNamespaceURI()
        {
            global::java.lang.String __ret = new global::java.lang.String(getNamespaceURI_mid46.CallObject(this));
            return __ret;
        }

        public global::org.w3c.dom.Node getNextSibling()
        {
            global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getNextSibling_mid47.CallObject(this));
            return __ret;
        }

        public global::java.lang.String getNodeName()
        {
            global::java.lang.String __ret = new global::java.lang.String(getNodeName_mid48.CallObject(this));
            return __ret;
        }

        public short getNodeType()
        {
            // The short carries the DOM node type constant. For an element it is 1, the
            // ELEMENT_NODE value.
            short __ret = getNodeType_mid49.CallShort(this);
            return __ret;
        }

        public global::java.lang.String getNodeValue()
        {
            global::java.lang.String __ret = new global::java.lang.String(getNodeValue_mid50.CallObject(this));
            return __ret;
        }

        public global::org.w3c.dom.Document getOwnerDocument()
        {
            // The owning document is wrapped as DocumentJNIImpl, so document-level calls made
            // through it run on the Java side.
            global::org.w3c.dom.Document __ret = new global::org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this));
            return __ret;
        }

        public global::org.w3c.dom.Node getParentNode()
        {
            global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getParentNode_mid52.CallObject(this));
            return __ret;
        }

        public global::java.lang.String getPrefix()
        {
            global::java.lang.String __ret = new global::java.lang.String(getPrefix_mid53.CallObject(this));
            return __ret;
        }

        public global::org.w3c.dom.Node getPreviousSibling()
        {
            global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid54.CallObject(this));
            return __ret;
        }

        public global::java.lang.String getTextContent()
        {
            global::java.lang.String __ret = new global::java.lang.String(getTextContent_mid55.CallObject(this));
            return __ret;
        }

        public global::java.lang.Object getUserData(global::java.lang.String arg0)
        {
            // The key is forwarded, and the stored value comes back wrapped as a plain
            // java.lang.Object whatever its Java type.
            global::java.lang.Object __ret = new global::java.lang.Object(getUserData_mid56.CallObject(this, arg0));
            return __ret;
        }

        public bool hasAttributes()
        {
            bool __ret = hasAttributes_mid57.CallBoolean(this);
            return __ret;
        }

        public bool hasChildNodes()
        {
            bool __ret = hasChildNodes_mid58.CallBoolean(this);
            return __ret;
        }

        public global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
        {
            // The first argument is the node to insert and the second is the reference child it
            // goes before, per DOM. The inserted node is returned wrapped as NodeJNIImpl.
            global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(insertBefore_mid59.CallObject(this, arg0, arg1));
            return __ret;
        }

        public bool isDefaultNamespace(global::java.lang.String arg0)
        {
            bool __ret = isDefaultNamespace_mid60.CallBoolean(this, arg0);
            return __ret;
        }

        public bool isEqualNode(global::org.w3c.dom.Node arg0)
        {
            bool __ret = isEqualNode_mid61.CallBoolean(this, arg0);
            return __ret;
        }

        public bool isSameNode(global::org.w3c.dom.Node arg0)
        {
            bool __ret = isSameNode_mid62.CallBoolean(this, arg0);
            return __ret;
        }

        public global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0)
        {
            global::java.lang.String __ret = new global::java.lang.String(lookupNamespaceURI_mid63.CallObject(this, arg0));
            return __ret;
        }

        public global::java.lang.String lookupPrefix(global::java.lang.String arg0)
        {
            global::java.lang.String __ret = new global::java.lang.String(lookupPrefix_mid64.CallObject(this, arg0));
            return __ret;
        }

        public global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
        {
            // The new child comes first and the child being replaced second, per DOM. The returned
            // node is the one taken out, wrapped as NodeJNIImpl.
            global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(replaceChild_mid65.CallObject(this, arg0, arg1));
            return __ret;
        }

        public void setPrefix(global::java.lang.String arg0)
        {
            setPrefix_mid66.CallVoid(this, arg0);
        }

        public void setTextContent(global::java.lang.String arg0)
        {
            setTextContent_mid67.CallVoid(this, arg0);
        }

        public global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2)
        {
            // Per DOM, the returned Object is the data previously stored under the same key. It is
            // wrapped as a plain java.lang.Object.
            global::java.lang.Object __ret = new global::java.lang.Object(setUserData_mid68.CallObject(this, arg0, arg1, arg2));
            return __ret;
        }


    }
}
