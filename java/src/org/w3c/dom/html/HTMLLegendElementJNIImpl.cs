/*
 * Exposes a Java object that implements the DOM HTML legend-element interface to C# by forwarding
 * each call over JNI. The static constructor resolves the Java interface once and looks up one
 * method handle per member from a name plus a JNI type descriptor; every instance shares these
 * handles. Each instance wraps the JObject reference given to its constructor, and each method
 * invokes the matching handle on that reference, passing its arguments through unchanged.
 * Reference results are wrapped in a newly constructed C# wrapper of a fixed type, while boolean
 * and short results come back as plain values.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;
namespace org.w3c.dom.html
{
    /// <summary>
    /// Sealed wrapper that derives from java.lang.Object, so the JObject reference it is built from
    /// is held by that base class, and the methods here pass this as the target of each JNI call.
    /// </summary>
    public sealed class HTMLLegendElementJNIImpl : java.lang.Object, HTMLLegendElement
    {
        /// <summary>
        /// Handle to the Java interface, set once in the static constructor and shared by all
        /// instances. It must be assigned before any GetMethod call below, because every method
        /// lookup runs through it.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// Each of the following readonly fields holds one method handle resolved in the static
        /// constructor. The numeric suffix only records lookup order and is not read anywhere.
        /// Because they are static readonly, no code outside the static constructor can replace
        /// them, and all instances invoke the same handles.
        /// </summary>
        private static readonly JMethod getAccessKey_mid0;
        private static readonly JMethod setAccessKey_mid1;
        private static readonly JMethod getAlign_mid2;
        private static readonly JMethod setAlign_mid3;
        private static readonly JMethod getForm_mid4;
        private static readonly JMethod getId_mid5;
        private static readonly JMethod getClassName_mid6;
        private static readonly JMethod setId_mid7;
        private static readonly JMethod getTitle_mid8;
        private static readonly JMethod setTitle_mid9;
        private static readonly JMethod setClassName_mid10;
        private static readonly JMethod setLang_mid11;
        private static readonly JMethod setDir_mid12;
        private static readonly JMethod getDir_mid13;
        private static readonly JMethod getLang_mid14;
        private static readonly JMethod getAttribute_mid15;
        private static readonly JMethod setAttribute_mid16;
        private static readonly JMethod removeAttribute_mid17;
        private static readonly JMethod getAttributeNS_mid18;
        private static readonly JMethod getAttributeNode_mid19;
        private static readonly JMethod getAttributeNodeNS_mid20;
        private static readonly JMethod getElementsByTagName_mid21;
        private static readonly JMethod getElementsByTagNameNS_mid22;
        private static readonly JMethod getSchemaTypeInfo_mid23;
        private static readonly JMethod getTagName_mid24;
        private static readonly JMethod hasAttribute_mid25;
        private static readonly JMethod hasAttributeNS_mid26;
        private static readonly JMethod removeAttributeNS_mid27;
        private static readonly JMethod removeAttributeNode_mid28;
        private static readonly JMethod setAttributeNS_mid29;
        private static readonly JMethod setAttributeNode_mid30;
        private static readonly JMethod setAttributeNodeNS_mid31;
        private static readonly JMethod setIdAttribute_mid32;
        private static readonly JMethod setIdAttributeNS_mid33;
        private static readonly JMethod setIdAttributeNode_mid34;
        private static readonly JMethod normalize_mid35;
        private static readonly JMethod isSupported_mid36;
        private static readonly JMethod getAttributes_mid37;
        private static readonly JMethod removeChild_mid38;
        private static readonly JMethod getLocalName_mid39;
        private static readonly JMethod appendChild_mid40;
        private static readonly JMethod setNodeValue_mid41;
        private static readonly JMethod cloneNode_mid42;
        private static readonly JMethod compareDocumentPosition_mid43;
        private static readonly JMethod getBaseURI_mid44;
        private static readonly JMethod getChildNodes_mid45;
        private static readonly JMethod getFeature_mid46;
        private static readonly JMethod getFirstChild_mid47;
        private static readonly JMethod getLastChild_mid48;
        private static readonly JMethod getNamespaceURI_mid49;
        private static readonly JMethod getNextSibling_mid50;
        private static readonly JMethod getNodeName_mid51;
        private static readonly JMethod getNodeType_mid52;
        private static readonly JMethod getNodeValue_mid53;
        private static readonly JMethod getOwnerDocument_mid54;
        private static readonly JMethod getParentNode_mid55;
        private static readonly JMethod getPrefix_mid56;
        private static readonly JMethod getPreviousSibling_mid57;
        private static readonly JMethod getTextContent_mid58;
        private static readonly JMethod getUserData_mid59;
        private static readonly JMethod hasAttributes_mid60;
        private static readonly JMethod hasChildNodes_mid61;
        private static readonly JMethod insertBefore_mid62;
        private static readonly JMethod isDefaultNamespace_mid63;
        private static readonly JMethod isEqualNode_mid64;
        private static readonly JMethod isSameNode_mid65;
        private static readonly JMethod lookupNamespaceURI_mid66;
        private static readonly JMethod lookupPrefix_mid67;
        private static readonly JMethod replaceChild_mid68;
        private static readonly JMethod setPrefix_mid69;
        private static readonly JMethod setTextContent_mid70;
        private static readonly JMethod setUserData_mid71;

        /// <summary>
        /// Runs once, before the first instance is created or the JClass property is read. If any
        /// lookup here throws, the runtime reports a TypeInitializationException and the type stays
        /// unusable for the rest of the process.
        /// </summary>
        static HTMLLegendElementJNIImpl()
        {
            // The class name is given in JNI's slash-separated internal form, not the dotted Java
            // source form.
            clazz = JClass.ForName("org/w3c/dom/html/HTMLLegendElement");
            // A JNI descriptor lists the parameter types in parentheses, followed by the return
            // type. So "()Ljava/lang/String;" means no parameters and a java.lang.String result,
            // and "L...;" marks a reference type.
            getAccessKey_mid0 = clazz.GetMethod("getAccessKey", "()Ljava/lang/String;");
            // "(Ljava/lang/String;)V" means one String parameter and a void result. Each lookup
            // pairs a name with its full descriptor because Java tells overloads apart by
            // signature, so a wrong descriptor resolves a different method or none at all.
            setAccessKey_mid1 = clazz.GetMethod("setAccessKey", "(Ljava/lang/String;)V");
            getAlign_mid2 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
            setAlign_mid3 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
            // The return descriptor names the HTML form interface, which matches the
            // HTMLFormElementJNIImpl wrapper that getForm builds.
            getForm_mid4 = clazz.GetMethod("getForm", "()Lorg/w3c/dom/html/HTMLFormElement;");
            getId_mid5 = clazz.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid6 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid7 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid8 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid9 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid10 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid11 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid12 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid13 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid14 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
            getAttribute_mid15 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid16 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid17 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid18 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getAttributeNode_mid19 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid20 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid21 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid22 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid23 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid24 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            // A trailing "Z" is JNI's code for a boolean result, so this handle is called with
            // CallBoolean rather than CallObject.
            hasAttribute_mid25 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid26 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid27 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid28 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Three String parameters and a void result. setAttributeNS forwards its three C#
            // arguments in this same order.
            setAttributeNS_mid29 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid30 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid31 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // "(Ljava/lang/String;Z)V" takes a String and a boolean, so the C# bool argument in
            // setIdAttribute must reach CallVoid as the second value.
            setIdAttribute_mid32 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid33 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid34 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid35 = clazz.GetMethod("normalize", "()V");
            isSupported_mid36 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid37 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid38 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid39 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid40 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid41 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            // "(Z)" is a single boolean parameter, and the result is a Node reference that
            // cloneNode wraps as NodeJNIImpl.
            cloneNode_mid42 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // "S" is JNI's code for a 16-bit short, which is why compareDocumentPosition and
            // getNodeType return C# short through CallShort.
            compareDocumentPosition_mid43 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid44 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid45 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            getFeature_mid46 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid47 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid48 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid49 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid50 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid51 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid52 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid53 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid54 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid55 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid56 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid57 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid58 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid59 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid60 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid61 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid62 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid63 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid64 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid65 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid66 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid67 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid68 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid69 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid70 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // This is the last and longest lookup: a String, an Object and a UserDataHandler in,
            // and an Object out. Once it returns, every handle field has been assigned.
            setUserData_mid71 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Wraps an existing Java reference. Every method in this class that returns an object
        /// wraps its JNI result through a constructor of this shape on the matching wrapper class.
        /// </summary>
        public HTMLLegendElementJNIImpl(JObject other) : base(other)
        {
        }

        /// <summary>
        /// Exposes the interface handle resolved in the static constructor. Reading it forces that
        /// constructor to run if it has not run yet.
        /// </summary>
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// String getters follow one pattern: invoke the handle on this object, then wrap the
        /// returned reference in a new java.lang.String. Two calls therefore give two distinct C#
        /// objects even when Java returns the same string.
        /// </summary>
        public java.lang.String getAccessKey()
        {
            java.lang.String ret = new java.lang.String(getAccessKey_mid0.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Setters follow one pattern: forward the argument to CallVoid unchanged and return
        /// nothing, so any checks on the value happen on the Java side.
        /// </summary>
        public void setAccessKey(java.lang.String arg0)
        {
            setAccessKey_mid1.CallVoid(this, arg0);
        }

        public java.lang.String getAlign()
        {
            java.lang.String ret = new java.lang.String(getAlign_mid2.CallObject(this));
            return ret;
        }

        public void setAlign(java.lang.String arg0)
        {
            setAlign_mid3.CallVoid(this, arg0);
        }

        /// <summary>
        /// The Java result is wrapped as HTMLFormElementJNIImpl but returned through the
        /// HTMLFormElement interface type, so callers only see interface members.
        /// </summary>
        public org.w3c.dom.html.HTMLFormElement getForm()
        {
            org.w3c.dom.html.HTMLFormElementJNIImpl ret = new org.w3c.dom.html.HTMLFormElementJNIImpl(getForm_mid4.CallObject(this));
            return ret;
        }

        public java.lang.String getId()
        {
            java.lang.String ret = new java.lang.String(getId_mid5.CallObject(this));
            return ret;
        }

        public java.lang.String getClassName()
        {
            java.lang.String ret = new java.lang.String(getClassName_mid6.CallObject(this));
            return ret;
        }

        public void setId(java.lang.String arg0)
        {
            setId_mid7.CallVoid(this, arg0);
        }

        public java.lang.String getTitle()
        {
            java.lang.String ret = new java.lang.String(getTitle_mid8.CallObject(this));
            return ret;
        }

        public void setTitle(java.lang.String arg0)
        {
            setTitle_mid9.CallVoid(this, arg0);
        }

        public void setClassName(java.lang.String arg0)
        {
            setClassName_mid10.CallVoid(this, arg0);
        }

        public void setLang(java.lang.String arg0)
        {
            setLang_mid11.CallVoid(this, arg0);
        }

        public void setDir(java.lang.String arg0)
        {
            setDir_mid12.CallVoid(this, arg0);
        }

        public java.lang.String getDir()
        {
            java.lang.String ret = new java.lang.String(getDir_mid13.CallObject(this));
            return ret;
        }

        public java.lang.String getLang()
        {
            java.lang.String ret = new java.lang.String(getLang_mid14.CallObject(this));
            return ret;
        }

        /// <summary>
        /// The attribute name is passed as the same java.lang.String wrapper the caller supplied,
        /// and the value that comes back is wrapped in a new java.lang.String.
        /// </summary>
        public java.lang.String getAttribute(java.lang.String arg0)
        {
            java.lang.String ret = new java.lang.String(getAttribute_mid15.CallObject(this, arg0));
            return ret;
        }

        /// <summary>
        /// arg0 is the name and arg1 the value, in the order the descriptor
        /// "(Ljava/lang/String;Ljava/lang/String;)V" declares them. Swapping them would set an
        /// attribute named after the value.
        /// </summary>
        public void setAttribute(java.lang.String arg0, java.lang.String arg1)
        {
            setAttribute_mid16.CallVoid(this, arg0, arg1);
        }

        public void removeAttribute(java.lang.String arg0)
        {
            removeAttribute_mid17.CallVoid(this, arg0);
        }

        public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            java.lang.String ret = new java.lang.String(getAttributeNS_mid18.CallObject(this, arg0, arg1));
            return ret;
        }

        public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
        {
            // The returned reference is wrapped as AttrJNIImpl, the same wrapper type used by the
            // other methods here that return an Attr.
            org.w3c.dom.AttrJNIImpl ret = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid19.CallObject(this, arg0));
            return ret;
        }

        public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
        {
            org.w3c.dom.AttrJNIImpl ret = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid20.CallObject(this, arg0, arg1));
            return ret;
        }

        public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
        {
            // The Java NodeList comes back as a single NodeListJNIImpl wrapper. Its items are only
            // reached through that wrapper's own methods, not copied here.
            org.w3c.dom.NodeListJNIImpl ret = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid21.CallObject(this, arg0));
            return ret;
        }

        public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
        {
            org.w3c.dom.NodeListJNIImpl ret = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid22.CallObject(this, arg0, arg1));
            return ret;
        }

        public org.w3c.dom.TypeInfo getSchemaTypeInfo()
        {
            org.w3c.dom.TypeInfoJNIImpl ret = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid23.CallObject(this));
            return ret;
        }

        public java.lang.String getTagName()
        {
            java.lang.String ret = new java.lang.String(getTagName_mid24.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Boolean results come back as plain values from CallBoolean, with no wrapper object
        /// created.
        /// </summary>
        public bool hasAttribute(java.lang.String arg0)
        {
            bool ret = hasAttribute_mid25.CallBoolean(this, arg0);
            return ret;
        }

        public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            bool ret = hasAttributeNS_mid26.CallBoolean(this, arg0, arg1);
            return ret;
        }

        public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
        {
            removeAttributeNS_mid27.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// The returned Attr is a new AttrJNIImpl built from the JNI result, so it is never the
        /// same C# instance as arg0, even when Java returns the node that was passed in.
        /// </summary>
        public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)
        {
            org.w3c.dom.AttrJNIImpl ret = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid28.CallObject(this, arg0));
            return ret;
        }

        public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
        {
            setAttributeNS_mid29.CallVoid(this, arg0, arg1, arg2);
        }

        public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)
        {
            org.w3c.dom.AttrJNIImpl ret = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid30.CallObject(this, arg0));
            return ret;
        }

        public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)
        {
            org.w3c.dom.AttrJNIImpl ret = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid31.CallObject(this, arg0));
            return ret;
        }

        /// <summary>
        /// arg1 is the C# bool that maps to the "Z" in the descriptor, and it is passed after the
        /// name to keep the declared parameter order.
        /// </summary>
        public void setIdAttribute(java.lang.String arg0, bool arg1)
        {
            setIdAttribute_mid32.CallVoid(this, arg0, arg1);
        }

        public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
        {
            setIdAttributeNS_mid33.CallVoid(this, arg0, arg1, arg2);
        }

        public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1)
        {
            setIdAttributeNode_mid34.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// Takes no arguments and returns nothing, so the call reduces to invoking the handle on
        /// this object.
        /// </summary>
        public void normalize()
        {
            normalize_mid35.CallVoid(this);
        }

        public bool isSupported(java.lang.String arg0, java.lang.String arg1)
        {
            bool ret = isSupported_mid36.CallBoolean(this, arg0, arg1);
            return ret;
        }

        public org.w3c.dom.NamedNodeMap getAttributes()
        {
            org.w3c.dom.NamedNodeMapJNIImpl ret = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid37.CallObject(this));
            return ret;
        }

        public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
        {
            // The result is always wrapped as NodeJNIImpl, whatever kind of node Java returns, so
            // the C# type does not show whether the removed child was an element, text or another
            // node kind.
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(removeChild_mid38.CallObject(this, arg0));
            return ret;
        }

        public java.lang.String getLocalName()
        {
            java.lang.String ret = new java.lang.String(getLocalName_mid39.CallObject(this));
            return ret;
        }

        public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
        {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(appendChild_mid40.CallObject(this, arg0));
            return ret;
        }

        public void setNodeValue(java.lang.String arg0)
        {
            setNodeValue_mid41.CallVoid(this, arg0);
        }

        public org.w3c.dom.Node cloneNode(bool arg0)
        {
            // The bool is passed straight through as the single "Z" parameter resolved for
            // cloneNode. The copy comes back as a new NodeJNIImpl wrapper.
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(cloneNode_mid42.CallObject(this, arg0));
            return ret;
        }

        public short compareDocumentPosition(org.w3c.dom.Node arg0)
        {
            // The short result is passed back unchanged. Any bit flags in it are not decoded here.
            short ret = compareDocumentPosition_mid43.CallShort(this, arg0);
            return ret;
        }

        public java.lang.String getBaseURI()
        {
            java.lang.String ret = new java.lang.String(getBaseURI_mid44.CallObject(this));
            return ret;
        }

        public org.w3c.dom.NodeList getChildNodes()
        {
            org.w3c.dom.NodeListJNIImpl ret = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid45.CallObject(this));
            return ret;
        }

        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            // The result is wrapped as a plain java.lang.Object because the descriptor declares
            // java/lang/Object. Callers who need a more specific type have to wrap the reference
            // again themselves.
            java.lang.Object ret = new java.lang.Object(getFeature_mid46.CallObject(this, arg0, arg1));
            return ret;
        }

        public org.w3c.dom.Node getFirstChild()
        {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid47.CallObject(this));
            return ret;
        }

        public org.w3c.dom.Node getLastChild()
        {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(getLastChild_mid48.CallObject(this));
            return ret;
        }

        public java.lang.String getNamespaceURI()
        {
            java.lang.String ret = new java.lang.String(getNamespaceURI_mid49.CallObject(this));
            return ret;
        }

        public org.w3c.dom.Node getNextSibling()
        {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid50.CallObject(this));
            return ret;
        }

        public java.lang.String getNodeName()
        {
            java.lang.String ret = new java.lang.String(getNodeName_mid51.CallObject(this));
            return ret;
        }

        public short getNodeType()
        {
            // Returned as the raw short from CallShort, matching the "()S" descriptor, with no
            // wrapper object created.
            short ret = getNodeType_mid52.CallShort(this);
            return ret;
        }

        public java.lang.String getNodeValue()
        {
            java.lang.String ret = new java.lang.String(getNodeValue_mid53.CallObject(this));
            return ret;
        }

        public org.w3c.dom.Document getOwnerDocument()
        {
            // The owner document is wrapped as DocumentJNIImpl and returned through the Document
            // interface type.
            org.w3c.dom.DocumentJNIImpl ret = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid54.CallObject(this));
            return ret;
        }

        public org.w3c.dom.Node getParentNode()
        {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(getParentNode_mid55.CallObject(this));
            return ret;
        }

        public java.lang.String getPrefix()
        {
            java.lang.String ret = new java.lang.String(getPrefix_mid56.CallObject(this));
            return ret;
        }

        public org.w3c.dom.Node getPreviousSibling()
        {
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid57.CallObject(this));
            return ret;
        }

        public java.lang.String getTextContent()
        {
            java.lang.String ret = new java.lang.String(getTextContent_mid58.CallObject(this));
            return ret;
        }

        /// <summary>
        /// As with getFeature, the stored value comes back as a generic java.lang.Object wrapper,
        /// whatever class the Java object has.
        /// </summary>
        public java.lang.Object getUserData(java.lang.String arg0)
        {
            java.lang.Object ret = new java.lang.Object(getUserData_mid59.CallObject(this, arg0));
            return ret;
        }

        public bool hasAttributes()
        {
            bool ret = hasAttributes_mid60.CallBoolean(this);
            return ret;
        }

        public bool hasChildNodes()
        {
            bool ret = hasChildNodes_mid61.CallBoolean(this);
            return ret;
        }

        public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        {
            // arg0 and arg1 are forwarded in the declared order: the node to insert, then the
            // reference node it goes before. The inserted node comes back as a new NodeJNIImpl.
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(insertBefore_mid62.CallObject(this, arg0, arg1));
            return ret;
        }

        public bool isDefaultNamespace(java.lang.String arg0)
        {
            bool ret = isDefaultNamespace_mid63.CallBoolean(this, arg0);
            return ret;
        }

        public bool isEqualNode(org.w3c.dom.Node arg0)
        {
            bool ret = isEqualNode_mid64.CallBoolean(this, arg0);
            return ret;
        }

        public bool isSameNode(org.w3c.dom.Node arg0)
        {
            // The comparison is made by Java on the underlying nodes. This matters because each
            // getter here builds a fresh wrapper, so object.ReferenceEquals on, for example, two
            // getParentNode results is false even when both refer to the same Java node.
            bool ret = isSameNode_mid65.CallBoolean(this, arg0);
            return ret;
        }

        public java.lang.String lookupNamespaceURI(java.lang.String arg0)
        {
            java.lang.String ret = new java.lang.String(lookupNamespaceURI_mid66.CallObject(this, arg0));
            return ret;
        }

        public java.lang.String lookupPrefix(java.lang.String arg0)
        {
            java.lang.String ret = new java.lang.String(lookupPrefix_mid67.CallObject(this, arg0));
            return ret;
        }

        public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        {
            // The two nodes are forwarded in the order the descriptor declares, and the returned
            // node is wrapped anew, so it is a separate C# object from either argument.
            org.w3c.dom.NodeJNIImpl ret = new org.w3c.dom.NodeJNIImpl(replaceChild_mid68.CallObject(this, arg0, arg1));
            return ret;
        }

        public void setPrefix(java.lang.String arg0)
        {
            setPrefix_mid69.CallVoid(this, arg0);
        }

        public void setTextContent(java.lang.String arg0)
        {
            setTextContent_mid70.CallVoid(this, arg0);
        }

        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
        {
            // The three arguments go to CallObject in descriptor order: key, data object, then
            // handler. The Java return value is wrapped as a new java.lang.Object.
            java.lang.Object ret = new java.lang.Object(setUserData_mid71.CallObject(this, arg0, arg1, arg2));
            return ret;
        }
    }
}
