/*
 * Wraps a Java object that implements the HTML horizontal-rule element interface so C# code can
 * call its methods through JNI. A static constructor looks up the Java interface once and resolves
 * one method handle per exposed method, and stores them in static read-only fields. Every instance
 * method then calls the matching handle with this instance as the Java receiver and passes its
 * arguments through unchanged. Object results are wrapped in fresh C# wrapper objects, while
 * boolean and short results are returned directly. The handles are shared by all instances, so
 * resolving them in the static constructor must come before any call.
 */
using Caffeine.Jni;

namespace org.w3c.dom.html
{
    /// <summary>
    /// Sealed wrapper whose state is only the Java reference held by its base class; every DOM and
    /// HTML member is forwarded through a static method handle, and nothing is cached per instance.
    /// </summary>
    public sealed class HTMLHRElementJNIImpl : global::java.lang.Object, global::org.w3c.dom.html.HTMLHRElement
    {
        /// <summary>
        /// Java interface resolved once in the static constructor; every method handle below is
        /// looked up on it, so it must be assigned first.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// Each of the following fields holds one handle resolved from clazz by name and JNI
        /// signature; the numeric suffix only keeps the names distinct and is unrelated to the Java
        /// method's position.
        /// </summary>
        private static readonly JMethod getSize_mid0;

        private static readonly JMethod setSize_mid1;

        private static readonly JMethod getWidth_mid2;

        private static readonly JMethod setWidth_mid3;

        private static readonly JMethod getAlign_mid4;

        private static readonly JMethod setAlign_mid5;

        /// <summary>
        /// Resolved with signature ()Z, so it is invoked through CallBoolean rather than
        /// CallObject.
        /// </summary>
        private static readonly JMethod getNoShade_mid6;

        private static readonly JMethod setNoShade_mid7;

        private static readonly JMethod getId_mid8;

        private static readonly JMethod getClassName_mid9;

        private static readonly JMethod setId_mid10;

        private static readonly JMethod getTitle_mid11;

        private static readonly JMethod setTitle_mid12;

        private static readonly JMethod setClassName_mid13;

        private static readonly JMethod setLang_mid14;

        private static readonly JMethod setDir_mid15;

        private static readonly JMethod getDir_mid16;

        private static readonly JMethod getLang_mid17;

        private static readonly JMethod getAttribute_mid18;

        private static readonly JMethod setAttribute_mid19;

        private static readonly JMethod removeAttribute_mid20;

        private static readonly JMethod getAttributeNS_mid21;

        private static readonly JMethod getAttributeNode_mid22;

        private static readonly JMethod getAttributeNodeNS_mid23;

        private static readonly JMethod getElementsByTagName_mid24;

        private static readonly JMethod getElementsByTagNameNS_mid25;

        private static readonly JMethod getSchemaTypeInfo_mid26;

        private static readonly JMethod getTagName_mid27;

        private static readonly JMethod hasAttribute_mid28;

        private static readonly JMethod hasAttributeNS_mid29;

        private static readonly JMethod removeAttributeNS_mid30;

        private static readonly JMethod removeAttributeNode_mid31;

        private static readonly JMethod setAttributeNS_mid32;

        private static readonly JMethod setAttributeNode_mid33;

        private static readonly JMethod setAttributeNodeNS_mid34;

        private static readonly JMethod setIdAttribute_mid35;

        private static readonly JMethod setIdAttributeNS_mid36;

        private static readonly JMethod setIdAttributeNode_mid37;

        private static readonly JMethod normalize_mid38;

        private static readonly JMethod isSupported_mid39;

        private static readonly JMethod getAttributes_mid40;

        private static readonly JMethod removeChild_mid41;

        private static readonly JMethod getLocalName_mid42;

        private static readonly JMethod appendChild_mid43;

        private static readonly JMethod setNodeValue_mid44;

        private static readonly JMethod cloneNode_mid45;

        private static readonly JMethod compareDocumentPosition_mid46;

        private static readonly JMethod getBaseURI_mid47;

        private static readonly JMethod getChildNodes_mid48;

        private static readonly JMethod getFeature_mid49;

        private static readonly JMethod getFirstChild_mid50;

        private static readonly JMethod getLastChild_mid51;

        private static readonly JMethod getNamespaceURI_mid52;

        private static readonly JMethod getNextSibling_mid53;

        private static readonly JMethod getNodeName_mid54;

        /// <summary>
        /// Resolved with signature ()S, so getNodeType reads it back with CallShort as a C# short.
        /// </summary>
        private static readonly JMethod getNodeType_mid55;

        private static readonly JMethod getNodeValue_mid56;

        private static readonly JMethod getOwnerDocument_mid57;

        private static readonly JMethod getParentNode_mid58;

        private static readonly JMethod getPrefix_mid59;

        private static readonly JMethod getPreviousSibling_mid60;

        private static readonly JMethod getTextContent_mid61;

        private static readonly JMethod getUserData_mid62;

        private static readonly JMethod hasAttributes_mid63;

        private static readonly JMethod hasChildNodes_mid64;

        private static readonly JMethod insertBefore_mid65;

        private static readonly JMethod isDefaultNamespace_mid66;

        private static readonly JMethod isEqualNode_mid67;

        private static readonly JMethod isSameNode_mid68;

        private static readonly JMethod lookupNamespaceURI_mid69;

        private static readonly JMethod lookupPrefix_mid70;

        private static readonly JMethod replaceChild_mid71;

        private static readonly JMethod setPrefix_mid72;

        private static readonly JMethod setTextContent_mid73;

        private static readonly JMethod setUserData_mid74;

        /// <summary>
        /// The passed reference is handed to the base class unchanged; the caller must supply an
        /// object whose Java class implements HTMLHRElement, because every handle used by the
        /// methods here was resolved against that interface.
        /// </summary>
        public HTMLHRElementJNIImpl(JObject other) : base(other)
        {
        }

        /// <summary>
        /// Runs once per type before first use, so the method lookups cost nothing at call time; if
        /// a name or signature here does not match the Java interface, the lookup fails while the
        /// type is initialised rather than at the later call.
        /// </summary>
        static HTMLHRElementJNIImpl()
        {
            // JNI class names use slashes instead of dots, so this resolves the Java type
            // org.w3c.dom.html.HTMLHRElement.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLHRElement");
            // The JNI signature ()Ljava/lang/String; means no parameters and a java.lang.String
            // result; the parameter types in parentheses must match the arguments later passed to
            // the handle, in count and order.
            getSize_mid0 = clazz.GetMethod("getSize", "()Ljava/lang/String;");
            // A signature of (Ljava/lang/String;)V means one String parameter and a void result,
            // which is why setSize uses CallVoid.
            setSize_mid1 = clazz.GetMethod("setSize", "(Ljava/lang/String;)V");
            getWidth_mid2 = clazz.GetMethod("getWidth", "()Ljava/lang/String;");
            setWidth_mid3 = clazz.GetMethod("setWidth", "(Ljava/lang/String;)V");
            getAlign_mid4 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
            setAlign_mid5 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
            // Z is the JNI code for a Java boolean; setNoShade below takes (Z)V, one boolean and
            // no result.
            getNoShade_mid6 = clazz.GetMethod("getNoShade", "()Z");
            setNoShade_mid7 = clazz.GetMethod("setNoShade", "(Z)V");
            getId_mid8 = clazz.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid9 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid10 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid11 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid12 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid13 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid14 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid15 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid16 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid17 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
            // Takes one String and returns a String, so getAttribute passes its single argument
            // and wraps the result.
            getAttribute_mid18 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid19 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid20 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid21 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            // Returns an org.w3c.dom.Attr object, which getAttributeNode wraps in AttrJNIImpl
            // rather than in a plain java.lang.Object.
            getAttributeNode_mid22 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid23 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid24 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid25 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid26 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid27 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            hasAttribute_mid28 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid29 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid30 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid31 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Three String parameters in a row, so setAttributeNS must pass exactly three
            // arguments in this order.
            setAttributeNS_mid32 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid33 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid34 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Mixed signature: a String followed by a boolean, matching the two arguments
            // setIdAttribute passes, with a void result.
            setIdAttribute_mid35 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid36 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid37 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid38 = clazz.GetMethod("normalize", "()V");
            isSupported_mid39 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid40 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid41 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid42 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid43 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid44 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            // cloneNode takes a single boolean (Z) and returns a Node, so its one C# bool argument
            // is passed straight through.
            cloneNode_mid45 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // S is the JNI code for a Java short, which compareDocumentPosition returns and the
            // wrapper reads with CallShort.
            compareDocumentPosition_mid46 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid47 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid48 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            // Both getFeature and getUserData return a plain java.lang.Object, so their wrappers
            // can only produce the general Object wrapper.
            getFeature_mid49 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid50 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid51 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid52 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid53 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid54 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid55 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid56 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid57 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid58 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid59 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid60 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid61 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid62 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid63 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid64 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid65 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid66 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid67 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid68 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid69 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid70 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid71 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid72 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid73 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // The widest signature in the class: String, Object and UserDataHandler in, Object
            // out, so setUserData passes three arguments.
            setUserData_mid74 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Exposes the resolved Java interface so other code can reuse it without calling ForName
        /// again; it is set by the static constructor, so reading it first triggers the handle
        /// lookups.
        /// </summary>
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Calls the Java getter on this instance and wraps the returned reference in a new
        /// java.lang.String; each call builds a new C# wrapper, so two calls give distinct C#
        /// objects even when Java returns the same string.
        /// </summary>
        public global::java.lang.String getSize()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getSize_mid0.CallObject(this));
            return _returnValue;
        }

        /// <summary>
        /// Forwards the C# String wrapper as the sole argument; the handle's (Ljava/lang/String;)V
        /// signature fixes that exactly one argument is expected.
        /// </summary>
        public void setSize(global::java.lang.String arg0)
        {
            setSize_mid1.CallVoid(this, arg0);
        }

        public global::java.lang.String getWidth()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getWidth_mid2.CallObject(this));
            return _returnValue;
        }

        public void setWidth(global::java.lang.String arg0)
        {
            setWidth_mid3.CallVoid(this, arg0);
        }

        public global::java.lang.String getAlign()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getAlign_mid4.CallObject(this));
            return _returnValue;
        }

        public void setAlign(global::java.lang.String arg0)
        {
            setAlign_mid5.CallVoid(this, arg0);
        }

        /// <summary>
        /// The boolean comes back through CallBoolean and is returned without any wrapper object,
        /// unlike the String getters above.
        /// </summary>
        public bool getNoShade()
        {
            bool _returnValue = getNoShade_mid6.CallBoolean(this);
            return _returnValue;
        }

        /// <summary>
        /// The C# bool is passed as the single Z argument that the resolved signature requires.
        /// </summary>
        public void setNoShade(bool arg0)
        {
            setNoShade_mid7.CallVoid(this, arg0);
        }

        public global::java.lang.String getId()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getId_mid8.CallObject(this));
            return _returnValue;
        }

        public global::java.lang.String getClassName()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getClassName_mid9.CallObject(this));
            return _returnValue;
        }

        public void setId(global::java.lang.String arg0)
        {
            setId_mid10.CallVoid(this, arg0);
        }

        public global::java.lang.String getTitle()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getTitle_mid11.CallObject(this));
            return _returnValue;
        }

        public void setTitle(global::java.lang.String arg0)
        {
            setTitle_mid12.CallVoid(this, arg0);
        }

        public void setClassName(global::java.lang.String arg0)
        {
            setClassName_mid13.CallVoid(this, arg0);
        }

        public void setLang(global::java.lang.String arg0)
        {
            setLang_mid14.CallVoid(this, arg0);
        }

        public void setDir(global::java.lang.String arg0)
        {
            setDir_mid15.CallVoid(this, arg0);
        }

        public global::java.lang.String getDir()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getDir_mid16.CallObject(this));
            return _returnValue;
        }

        public global::java.lang.String getLang()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getLang_mid17.CallObject(this));
            return _returnValue;
        }

        /// <summary>
        /// The attribute name is passed as the only argument, and the Java String result is wrapped
        /// the same way as the no-argument getters.
        /// </summary>
        public global::java.lang.String getAttribute(global::java.lang.String arg0)
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getAttribute_mid18.CallObject(this, arg0));
            return _returnValue;
        }

        /// <summary>
        /// Argument order is kept exactly: arg0 becomes the Java name parameter and arg1 the value,
        /// following Element.setAttribute(name, value); swapping them would store the name as a
        /// value.
        /// </summary>
        public void setAttribute(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            setAttribute_mid19.CallVoid(this, arg0, arg1);
        }

        public void removeAttribute(global::java.lang.String arg0)
        {
            removeAttribute_mid20.CallVoid(this, arg0);
        }

        /// <summary>
        /// In the Java DOM method the namespace URI comes first and the local name second, so arg0
        /// and arg1 must be supplied in that order.
        /// </summary>
        public global::java.lang.String getAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getAttributeNS_mid21.CallObject(this, arg0, arg1));
            return _returnValue;
        }

        /// <summary>
        /// The result is wrapped in AttrJNIImpl and returned as the Attr interface, so callers see
        /// an Attr wrapper rather than a plain Object.
        /// </summary>
        public global::org.w3c.dom.Attr getAttributeNode(global::java.lang.String arg0)
        {
            global::org.w3c.dom.AttrJNIImpl _returnValue = new global::org.w3c.dom.AttrJNIImpl(getAttributeNode_mid22.CallObject(this, arg0));
            return _returnValue;
        }

        public global::org.w3c.dom.Attr getAttributeNodeNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            global::org.w3c.dom.AttrJNIImpl _returnValue = new global::org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid23.CallObject(this, arg0, arg1));
            return _returnValue;
        }

        /// <summary>
        /// Returns the Java NodeList wrapped in NodeListJNIImpl; each call produces a new wrapper
        /// around whatever list Java returns.
        /// </summary>
        public global::org.w3c.dom.NodeList getElementsByTagName(global::java.lang.String arg0)
        {
            global::org.w3c.dom.NodeListJNIImpl _returnValue = new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid24.CallObject(this, arg0));
            return _returnValue;
        }

        public global::org.w3c.dom.NodeList getElementsByTagNameNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            global::org.w3c.dom.NodeListJNIImpl _returnValue = new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid25.CallObject(this, arg0, arg1));
            return _returnValue;
        }

        /// <summary>
        /// Wraps the Java TypeInfo result in TypeInfoJNIImpl, following the same
        /// one-wrapper-per-call pattern as the other object getters.
        /// </summary>
        public global::org.w3c.dom.TypeInfo getSchemaTypeInfo()
        {
            global::org.w3c.dom.TypeInfoJNIImpl _returnValue = new global::org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid26.CallObject(this));
            return _returnValue;
        }

        public global::java.lang.String getTagName()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getTagName_mid27.CallObject(this));
            return _returnValue;
        }

        public bool hasAttribute(global::java.lang.String arg0)
        {
            bool _returnValue = hasAttribute_mid28.CallBoolean(this, arg0);
            return _returnValue;
        }

        public bool hasAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            bool _returnValue = hasAttributeNS_mid29.CallBoolean(this, arg0, arg1);
            return _returnValue;
        }

        public void removeAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            removeAttributeNS_mid30.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// The Attr passed in goes to Java as the receiver's argument, and the Attr that Java
        /// returns is wrapped anew in AttrJNIImpl, so it is a different C# object from arg0.
        /// </summary>
        public global::org.w3c.dom.Attr removeAttributeNode(global::org.w3c.dom.Attr arg0)
        {
            global::org.w3c.dom.AttrJNIImpl _returnValue = new global::org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid31.CallObject(this, arg0));
            return _returnValue;
        }

        /// <summary>
        /// Three Strings are passed positionally as namespace URI, qualified name and value,
        /// matching the three String slots in the resolved signature.
        /// </summary>
        public void setAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2)
        {
            setAttributeNS_mid32.CallVoid(this, arg0, arg1, arg2);
        }

        public global::org.w3c.dom.Attr setAttributeNode(global::org.w3c.dom.Attr arg0)
        {
            global::org.w3c.dom.AttrJNIImpl _returnValue = new global::org.w3c.dom.AttrJNIImpl(setAttributeNode_mid33.CallObject(this, arg0));
            return _returnValue;
        }

        /// <summary>
        /// Uses its own handle resolved under the name setAttributeNodeNS, although its signature
        /// is the same as setAttributeNode's; the two are not interchangeable because the Java
        /// method is chosen by name.
        /// </summary>
        public global::org.w3c.dom.Attr setAttributeNodeNS(global::org.w3c.dom.Attr arg0)
        {
            global::org.w3c.dom.AttrJNIImpl _returnValue = new global::org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid34.CallObject(this, arg0));
            return _returnValue;
        }

        /// <summary>
        /// The String names the attribute and the bool is the second Java parameter, passed in the
        /// order of the (Ljava/lang/String;Z)V signature.
        /// </summary>
        public void setIdAttribute(global::java.lang.String arg0, bool arg1)
        {
            setIdAttribute_mid35.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// Namespace URI, local name and the boolean flag are forwarded in that order to match
        /// (Ljava/lang/String;Ljava/lang/String;Z)V.
        /// </summary>
        public void setIdAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, bool arg2)
        {
            setIdAttributeNS_mid36.CallVoid(this, arg0, arg1, arg2);
        }

        public void setIdAttributeNode(global::org.w3c.dom.Attr arg0, bool arg1)
        {
            setIdAttributeNode_mid37.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// Takes no arguments and returns nothing, so the only value sent to Java is the receiver.
        /// </summary>
        public void normalize()
        {
            normalize_mid38.CallVoid(this);
        }

        public bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            bool _returnValue = isSupported_mid39.CallBoolean(this, arg0, arg1);
            return _returnValue;
        }

        /// <summary>
        /// The attribute map is wrapped in NamedNodeMapJNIImpl and returned as the NamedNodeMap
        /// interface.
        /// </summary>
        public global::org.w3c.dom.NamedNodeMap getAttributes()
        {
            global::org.w3c.dom.NamedNodeMapJNIImpl _returnValue = new global::org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid40.CallObject(this));
            return _returnValue;
        }

        /// <summary>
        /// Whatever Java returns is wrapped in NodeJNIImpl, so the C# type of the result is
        /// NodeJNIImpl regardless of the Java object's runtime class, including when the removed
        /// child is an element.
        /// </summary>
        public global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0)
        {
            global::org.w3c.dom.NodeJNIImpl _returnValue = new global::org.w3c.dom.NodeJNIImpl(removeChild_mid41.CallObject(this, arg0));
            return _returnValue;
        }

        public global::java.lang.String getLocalName()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getLocalName_mid42.CallObject(this));
            return _returnValue;
        }

        /// <summary>
        /// As with removeChild, the returned node is wrapped in a new NodeJNIImpl instead of
        /// reusing the argument's C# object.
        /// </summary>
        public global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0)
        {
            global::org.w3c.dom.NodeJNIImpl _returnValue = new global::org.w3c.dom.NodeJNIImpl(appendChild_mid43.CallObject(this, arg0));
            return _returnValue;
        }

        public void setNodeValue(global::java.lang.String arg0)
        {
            setNodeValue_mid44.CallVoid(this, arg0);
        }

        /// <summary>
        /// The bool selects a deep or shallow clone in Java DOM terms; the copy comes back as a
        /// NodeJNIImpl, not as another HTMLHRElementJNIImpl.
        /// </summary>
        public global::org.w3c.dom.Node cloneNode(bool arg0)
        {
            global::org.w3c.dom.NodeJNIImpl _returnValue = new global::org.w3c.dom.NodeJNIImpl(cloneNode_mid45.CallObject(this, arg0));
            return _returnValue;
        }

        /// <summary>
        /// The DOM result is a bitmask of position flags, returned as a raw short, so callers test
        /// bits rather than compare the value for equality.
        /// </summary>
        public short compareDocumentPosition(global::org.w3c.dom.Node arg0)
        {
            short _returnValue = compareDocumentPosition_mid46.CallShort(this, arg0);
            return _returnValue;
        }

        public global::java.lang.String getBaseURI()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getBaseURI_mid47.CallObject(this));
            return _returnValue;
        }

        /// <summary>
        /// Wraps the child list in a new NodeListJNIImpl on every call.
        /// </summary>
        public global::org.w3c.dom.NodeList getChildNodes()
        {
            global::org.w3c.dom.NodeListJNIImpl _returnValue = new global::org.w3c.dom.NodeListJNIImpl(getChildNodes_mid48.CallObject(this));
            return _returnValue;
        }

        /// <summary>
        /// Only a general Object wrapper can be built here because the Java signature returns
        /// java.lang.Object.
        /// </summary>
        public global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            global::java.lang.Object _returnValue = new global::java.lang.Object(getFeature_mid49.CallObject(this, arg0, arg1));
            return _returnValue;
        }

        public global::org.w3c.dom.Node getFirstChild()
        {
            global::org.w3c.dom.NodeJNIImpl _returnValue = new global::org.w3c.dom.NodeJNIImpl(getFirstChild_mid50.CallObject(this));
            return _returnValue;
        }

        public global::org.w3c.dom.Node getLastChild()
        {
            global::org.w3c.dom.NodeJNIImpl _returnValue = new global::org.w3c.dom.NodeJNIImpl(getLastChild_mid51.CallObject(this));
            return _returnValue;
        }

        public global::java.lang.String getNamespaceURI()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getNamespaceURI_mid52.CallObject(this));
            return _returnValue;
        }

        /// <summary>
        /// Sibling and parent getters all wrap their result in NodeJNIImpl, so walking the tree
        /// from here yields generic node wrappers.
        /// </summary>
        public global::org.w3c.dom.Node getNextSibling()
        {
            global::org.w3c.dom.NodeJNIImpl _returnValue = new global::org.w3c.dom.NodeJNIImpl(getNextSibling_mid53.CallObject(this));
            return _returnValue;
        }

        public global::java.lang.String getNodeName()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getNodeName_mid54.CallObject(this));
            return _returnValue;
        }

        /// <summary>
        /// The node type code is returned directly as a short read through CallShort, with no
        /// wrapper object.
        /// </summary>
        public short getNodeType()
        {
            short _returnValue = getNodeType_mid55.CallShort(this);
            return _returnValue;
        }

        public global::java.lang.String getNodeValue()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getNodeValue_mid56.CallObject(this));
            return _returnValue;
        }

        /// <summary>
        /// The only getter that wraps its result in DocumentJNIImpl, matching the Document return
        /// type in its resolved signature.
        /// </summary>
        public global::org.w3c.dom.Document getOwnerDocument()
        {
            global::org.w3c.dom.DocumentJNIImpl _returnValue = new global::org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid57.CallObject(this));
            return _returnValue;
        }

        public global::org.w3c.dom.Node getParentNode()
        {
            global::org.w3c.dom.NodeJNIImpl _returnValue = new global::org.w3c.dom.NodeJNIImpl(getParentNode_mid58.CallObject(this));
            return _returnValue;
        }

        public global::java.lang.String getPrefix()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getPrefix_mid59.CallObject(this));
            return _returnValue;
        }

        public global::org.w3c.dom.Node getPreviousSibling()
        {
            global::org.w3c.dom.NodeJNIImpl _returnValue = new global::org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid60.CallObject(this));
            return _returnValue;
        }

        public global::java.lang.String getTextContent()
        {
            global::java.lang.String _returnValue = new global::java.lang.String(getTextContent_mid61.CallObject(this));
            return _returnValue;
        }

        /// <summary>
        /// The key is passed as a String, and the stored value is returned as a plain
        /// java.lang.Object wrapper, whatever its Java type.
        /// </summary>
        public global::java.lang.Object getUserData(global::java.lang.String arg0)
        {
            global::java.lang.Object _returnValue = new global::java.lang.Object(getUserData_mid62.CallObject(this, arg0));
            return _returnValue;
        }

        public bool hasAttributes()
        {
            bool _returnValue = hasAttributes_mid63.CallBoolean(this);
            return _returnValue;
        }

        public bool hasChildNodes()
        {
            bool _returnValue = hasChildNodes_mid64.CallBoolean(this);
            return _returnValue;
        }

        /// <summary>
        /// In Java DOM order arg0 is the node to insert and arg1 the existing reference child;
        /// reversing them would move the reference child instead.
        /// </summary>
        public global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
        {
            global::org.w3c.dom.NodeJNIImpl _returnValue = new global::org.w3c.dom.NodeJNIImpl(insertBefore_mid65.CallObject(this, arg0, arg1));
            return _returnValue;
        }

        public bool isDefaultNamespace(global::java.lang.String arg0)
        {
            bool _returnValue = isDefaultNamespace_mid66.CallBoolean(this, arg0);
            return _returnValue;
        }

        /// <summary>
        /// isEqualNode and isSameNode both return booleans directly; since each wrapper call here
        /// creates new C# objects, Java-side identity should be tested with isSameNode rather than
        /// C# reference equality.
        /// </summary>
        public bool isEqualNode(global::org.w3c.dom.Node arg0)
        {
            bool _returnValue = isEqualNode_mid67.CallBoolean(this, arg0);
            return _returnValue;
        }

        public bool isSameNode(global::org.w3c.dom.Node arg0)
        {
            bool _returnValue = isSameNode_mid68.CallBoolean(this, arg0);
            return _returnValue;
        }

        /// <summary>
        /// Prefix and namespace lookups pass one String and wrap the String result, like the other
        /// single-argument getters.
        /// </summary>
        public global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0)
        {
            global::java.lang.String _returnValue = new global::java.lang.String(lookupNamespaceURI_mid69.CallObject(this, arg0));
            return _returnValue;
        }

        public global::java.lang.String lookupPrefix(global::java.lang.String arg0)
        {
            global::java.lang.String _returnValue = new global::java.lang.String(lookupPrefix_mid70.CallObject(this, arg0));
            return _returnValue;
        }

        /// <summary>
        /// Java DOM expects the new node first and the node being replaced second, and the node
        /// returned is wrapped in a fresh NodeJNIImpl.
        /// </summary>
        public global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
        {
            global::org.w3c.dom.NodeJNIImpl _returnValue = new global::org.w3c.dom.NodeJNIImpl(replaceChild_mid71.CallObject(this, arg0, arg1));
            return _returnValue;
        }

        public void setPrefix(global::java.lang.String arg0)
        {
            setPrefix_mid72.CallVoid(this, arg0);
        }

        /// <summary>
        /// Sends one String argument through a void handle, so nothing comes back to C#.
        /// </summary>
        public void setTextContent(global::java.lang.String arg0)
        {
            setTextContent_mid73.CallVoid(this, arg0);
        }

        /// <summary>
        /// Key, data object and handler are passed in signature order, and the Object that Java
        /// returns is wrapped as a plain java.lang.Object.
        /// </summary>
        public global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2)
        {
            global::java.lang.Object _returnValue = new global::java.lang.Object(setUserData_mid74.CallObject(this, arg0, arg1, arg2));
            return _returnValue;
        }
    }
}
