/*
 * Wraps a Java object that implements org/w3c/dom/html/HTMLBodyElement and forwards every member
 * of the C# interface to it through JNI. The static constructor resolves the Java class once, then
 * looks up each Java method by name and JNI descriptor and stores the handle in a static readonly
 * field. Every instance method then calls its matching handle with this object as the receiver,
 * passing its arguments in order. Object results are wrapped in a new C# wrapper picked from the
 * declared return type: String, Attr, Node, NodeList and so on. Boolean and short results are
 * returned as they come. All instances share the method handles, and each instance holds only the
 * Java reference kept by its base class.
 */
using System;
using Caffeine.Jni;
using Caffeine.Jni.Emulation;
namespace org.w3c.dom.html {
    public sealed class HTMLBodyElementJNIImpl : java.lang.Object, HTMLBodyElement {
        /// <summary>
        /// Takes a reference that already exists on the Java side and passes it to the
        /// java.lang.Object base, which holds it for every later call. This class never creates a
        /// Java body element itself; it only wraps one obtained elsewhere.
        /// </summary>
        public HTMLBodyElementJNIImpl(JObject other) : base(other) {}
		
		/// <summary>
		/// Handle to the Java interface, resolved from its slash-separated internal name. Every
		/// method lookup in the static constructor goes through it, and the JClass property exposes
		/// it.
		/// </summary>
		private static readonly JClass clazz;
		
		/// <summary>
		/// Each handle's name joins the Java method name with a numeric suffix. The suffix follows
		/// the order of the lookups in the static constructor, so a new member needs a new field, a
		/// new lookup and a forwarding method, all kept in step.
		/// </summary>
		private static readonly JMethod getBackground_mid0;
		private static readonly JMethod setBackground_mid1;
		private static readonly JMethod getText_mid2;
		private static readonly JMethod setText_mid3;
		private static readonly JMethod getLink_mid4;
		private static readonly JMethod getALink_mid5;
		private static readonly JMethod getBgColor_mid6;
		private static readonly JMethod getVLink_mid7;
		private static readonly JMethod setALink_mid8;
		private static readonly JMethod setBgColor_mid9;
		private static readonly JMethod setLink_mid10;
		private static readonly JMethod setVLink_mid11;
		/// <summary>
		/// From here on, the handles cover the general element members: id, class name, title,
		/// language and direction. They are still resolved against the body element class.
		/// </summary>
		private static readonly JMethod getId_mid12;
		private static readonly JMethod getClassName_mid13;
		private static readonly JMethod setId_mid14;
		private static readonly JMethod getTitle_mid15;
		private static readonly JMethod setTitle_mid16;
		private static readonly JMethod setClassName_mid17;
		private static readonly JMethod setLang_mid18;
		private static readonly JMethod setDir_mid19;
		private static readonly JMethod getDir_mid20;
		private static readonly JMethod getLang_mid21;
		/// <summary>
		/// Attribute access, by plain name and by namespace, plus element queries by tag name. The
		/// NS variants take the namespace URI as their first string.
		/// </summary>
		private static readonly JMethod getAttribute_mid22;
		private static readonly JMethod setAttribute_mid23;
		private static readonly JMethod removeAttribute_mid24;
		private static readonly JMethod getAttributeNS_mid25;
		private static readonly JMethod getAttributeNode_mid26;
		private static readonly JMethod getAttributeNodeNS_mid27;
		private static readonly JMethod getElementsByTagName_mid28;
		private static readonly JMethod getElementsByTagNameNS_mid29;
		private static readonly JMethod getSchemaTypeInfo_mid30;
		private static readonly JMethod getTagName_mid31;
		private static readonly JMethod hasAttribute_mid32;
		private static readonly JMethod hasAttributeNS_mid33;
		private static readonly JMethod removeAttributeNS_mid34;
		private static readonly JMethod removeAttributeNode_mid35;
		private static readonly JMethod setAttributeNS_mid36;
		private static readonly JMethod setAttributeNode_mid37;
		private static readonly JMethod setAttributeNodeNS_mid38;
		private static readonly JMethod setIdAttribute_mid39;
		private static readonly JMethod setIdAttributeNS_mid40;
		private static readonly JMethod setIdAttributeNode_mid41;
		/// <summary>
		/// The remaining handles cover node-tree members: children, siblings, parent, owner
		/// document, namespaces, text content and user data.
		/// </summary>
		private static readonly JMethod normalize_mid42;
		private static readonly JMethod isSupported_mid43;
		private static readonly JMethod getAttributes_mid44;
		private static readonly JMethod removeChild_mid45;
		private static readonly JMethod getLocalName_mid46;
		private static readonly JMethod appendChild_mid47;
		private static readonly JMethod setNodeValue_mid48;
		private static readonly JMethod cloneNode_mid49;
		private static readonly JMethod compareDocumentPosition_mid50;
		private static readonly JMethod getBaseURI_mid51;
		private static readonly JMethod getChildNodes_mid52;
		private static readonly JMethod getFeature_mid53;
		private static readonly JMethod getFirstChild_mid54;
		private static readonly JMethod getLastChild_mid55;
		private static readonly JMethod getNamespaceURI_mid56;
		private static readonly JMethod getNextSibling_mid57;
		private static readonly JMethod getNodeName_mid58;
		private static readonly JMethod getNodeType_mid59;
		private static readonly JMethod getNodeValue_mid60;
		private static readonly JMethod getOwnerDocument_mid61;
		private static readonly JMethod getParentNode_mid62;
		private static readonly JMethod getPrefix_mid63;
		private static readonly JMethod getPreviousSibling_mid64;
		private static readonly JMethod getTextContent_mid65;
		private static readonly JMethod getUserData_mid66;
		private static readonly JMethod hasAttributes_mid67;
		private static readonly JMethod hasChildNodes_mid68;
		private static readonly JMethod insertBefore_mid69;
		private static readonly JMethod isDefaultNamespace_mid70;
		private static readonly JMethod isEqualNode_mid71;
		private static readonly JMethod isSameNode_mid72;
		private static readonly JMethod lookupNamespaceURI_mid73;
		private static readonly JMethod lookupPrefix_mid74;
		private static readonly JMethod replaceChild_mid75;
		private static readonly JMethod setPrefix_mid76;
		private static readonly JMethod setTextContent_mid77;
		private static readonly JMethod setUserData_mid78;
		
		/// <summary>
		/// Runs once, before the type is first used, and fills every handle before any instance
		/// method can call one. Each lookup needs the exact JNI descriptor as well as the name. For
		/// example, "(Ljava/lang/String;)V" means one String argument and a void return, and
		/// "()Ljava/lang/String;" means no arguments and a String result.
		/// </summary>
		static HTMLBodyElementJNIImpl()
		{
			// JNI names classes with slashes, not dots, so the internal form is used here.
			clazz = JClass.ForName("org/w3c/dom/html/HTMLBodyElement");
			getBackground_mid0 = clazz.GetMethod("getBackground", "()Ljava/lang/String;");
			setBackground_mid1 = clazz.GetMethod("setBackground", "(Ljava/lang/String;)V");
			getText_mid2 = clazz.GetMethod("getText", "()Ljava/lang/String;");
			setText_mid3 = clazz.GetMethod("setText", "(Ljava/lang/String;)V");
			getLink_mid4 = clazz.GetMethod("getLink", "()Ljava/lang/String;");
			getALink_mid5 = clazz.GetMethod("getALink", "()Ljava/lang/String;");
			getBgColor_mid6 = clazz.GetMethod("getBgColor", "()Ljava/lang/String;");
			getVLink_mid7 = clazz.GetMethod("getVLink", "()Ljava/lang/String;");
			setALink_mid8 = clazz.GetMethod("setALink", "(Ljava/lang/String;)V");
			setBgColor_mid9 = clazz.GetMethod("setBgColor", "(Ljava/lang/String;)V");
			setLink_mid10 = clazz.GetMethod("setLink", "(Ljava/lang/String;)V");
			setVLink_mid11 = clazz.GetMethod("setVLink", "(Ljava/lang/String;)V");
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
			// Takes one String and returns a String. The attribute name is the only argument after
			// the receiver.
			getAttribute_mid22 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
			setAttribute_mid23 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttribute_mid24 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
			getAttributeNS_mid25 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			getAttributeNode_mid26 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getAttributeNodeNS_mid27 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getElementsByTagName_mid28 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getElementsByTagNameNS_mid29 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getSchemaTypeInfo_mid30 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
			getTagName_mid31 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
			hasAttribute_mid32 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
			hasAttributeNS_mid33 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
			removeAttributeNS_mid34 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
			// Attr in and Attr out: the descriptor names the DOM Attr interface both as the
			// parameter and as the return type.
			removeAttributeNode_mid35 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNS_mid36 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			setAttributeNode_mid37 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNodeNS_mid38 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// Z stands for a Java boolean in a descriptor. This one takes a String and a boolean
			// and returns void.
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
			// Takes a boolean and returns a Node. In the DOM, that flag decides whether
			// descendants are cloned too.
			cloneNode_mid49 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// S stands for a Java short, so this call goes through CallShort rather than
			// CallObject in the forwarding method.
			compareDocumentPosition_mid50 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid51 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid52 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			// The return type is plain java/lang/Object, so the forwarding method can only wrap
			// the result as the base java.lang.Object.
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
			// Three parameters: a String key, an Object value and a UserDataHandler. It returns an
			// Object.
			setUserData_mid78 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}
				
		/// <summary>
		/// Gives other code the Java class handle that was already resolved, so it need not call
		/// ForName again.
		/// </summary>
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		public java.lang.String getBackground()
		{
			// CallObject returns the raw Java reference, and a new java.lang.String wrapper is
			// built around it on each call. Two calls therefore give two distinct C# objects, even
			// when the Java side returns the same string.
			java.lang.String __ret = new java.lang.String(getBackground_mid0.CallObject(this));
			return __ret;
		}
		
		public void setBackground(java.lang.String arg0)
		{
			// The C# wrapper is passed straight to the call. Arguments go after the receiver in
			// the order the descriptor lists them.
			setBackground_mid1.CallVoid(this, arg0);
		}
		
		public java.lang.String getText()
		{
			java.lang.String __ret = new java.lang.String(getText_mid2.CallObject(this));
			return __ret;
		}
		
		public void setText(java.lang.String arg0)
		{
			// Same pattern as the other setters: one String argument and a void return, so nothing
			// comes back to the caller.
			setText_mid3.CallVoid(this, arg0);
		}
		
		public java.lang.String getLink()
		{
			java.lang.String __ret = new java.lang.String(getLink_mid4.CallObject(this));
			return __ret;
		}
		
		public java.lang.String getALink()
		{
			java.lang.String __ret = new java.lang.String(getALink_mid5.CallObject(this));
			return __ret;
		}
		
		public java.lang.String getBgColor()
		{
			java.lang.String __ret = new java.lang.String(getBgColor_mid6.CallObject(this));
			return __ret;
		}
		
		public java.lang.String getVLink()
		{
			java.lang.String __ret = new java.lang.String(getVLink_mid7.CallObject(this));
			return __ret;
		}
		
		/// <summary>
		/// The active-link colour setter follows the same one-String, void shape as setLink and
		/// setVLink below.
		/// </summary>
		public void setALink(java.lang.String arg0)
		{
			setALink_mid8.CallVoid(this, arg0);
		}
		
		public void setBgColor(java.lang.String arg0)
		{
			setBgColor_mid9.CallVoid(this, arg0);
		}
		
		public void setLink(java.lang.String arg0)
		{
			setLink_mid10.CallVoid(this, arg0);
		}
		
		public void setVLink(java.lang.String arg0)
		{
			setVLink_mid11.CallVoid(this, arg0);
		}
		
		public java.lang.String getId()
		{
			java.lang.String __ret = new java.lang.String(getId_mid12.CallObject(this));
			return __ret;
		}
		
		public java.lang.String getClassName()
		{
			java.lang.String __ret = new java.lang.String(getClassName_mid13.CallObject(this));
			return __ret;
		}
		
		public void setId(java.lang.String arg0)
		{
			setId_mid14.CallVoid(this, arg0);
		}
		
		public java.lang.String getTitle()
		{
			java.lang.String __ret = new java.lang.String(getTitle_mid15.CallObject(this));
			return __ret;
		}
		
		public void setTitle(java.lang.String arg0)
		{
			setTitle_mid16.CallVoid(this, arg0);
		}
		
		public void setClassName(java.lang.String arg0)
		{
			setClassName_mid17.CallVoid(this, arg0);
		}
		
		public void setLang(java.lang.String arg0)
		{
			setLang_mid18.CallVoid(this, arg0);
		}
		
		public void setDir(java.lang.String arg0)
		{
			setDir_mid19.CallVoid(this, arg0);
		}
		
		public java.lang.String getDir()
		{
			java.lang.String __ret = new java.lang.String(getDir_mid20.CallObject(this));
			return __ret;
		}
		
		public java.lang.String getLang()
		{
			java.lang.String __ret = new java.lang.String(getLang_mid21.CallObject(this));
			return __ret;
		}
		
		public java.lang.String getAttribute(java.lang.String arg0)
		{
			// The attribute name is the only argument, and the result is wrapped as a String like
			// every other string getter here.
			java.lang.String __ret = new java.lang.String(getAttribute_mid22.CallObject(this, arg0));
			return __ret;
		}
		
		public void setAttribute(java.lang.String arg0, java.lang.String arg1)
		{
			// arg0 is the attribute name and arg1 its value, in the order the descriptor declares
			// two Strings.
			setAttribute_mid23.CallVoid(this, arg0, arg1);
		}
		
		public void removeAttribute(java.lang.String arg0)
		{
			removeAttribute_mid24.CallVoid(this, arg0);
		}
		
		public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			// arg0 is the namespace URI and arg1 the local name, as in the DOM getAttributeNS
			// signature.
			java.lang.String __ret = new java.lang.String(getAttributeNS_mid25.CallObject(this, arg0, arg1));
			return __ret;
		}
		
		public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
		{
			// The Java result is wrapped in the concrete AttrJNIImpl type but returned as the Attr
			// interface. The same choice is made for every Attr-returning method below.
			org.w3c.dom.Attr __ret = new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid26.CallObject(this, arg0));
			return __ret;
		}
		
		public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
		{
			org.w3c.dom.Attr __ret = new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid27.CallObject(this, arg0, arg1));
			return __ret;
		}
		
		public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
		{
			// Node lists are wrapped in NodeListJNIImpl. Items are then read through that wrapper,
			// not copied into C# here.
			org.w3c.dom.NodeList __ret = new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid28.CallObject(this, arg0));
			return __ret;
		}
		
		public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
		{
			org.w3c.dom.NodeList __ret = new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid29.CallObject(this, arg0, arg1));
			return __ret;
		}
		
		public org.w3c.dom.TypeInfo getSchemaTypeInfo()
		{
			// Schema type information is wrapped in TypeInfoJNIImpl, which mirrors the declared
			// return type.
			org.w3c.dom.TypeInfo __ret = new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid30.CallObject(this));
			return __ret;
		}
		
		public java.lang.String getTagName()
		{
			java.lang.String __ret = new java.lang.String(getTagName_mid31.CallObject(this));
			return __ret;
		}
		
		public bool hasAttribute(java.lang.String arg0)
		{
			// Boolean results need no wrapper: CallBoolean's value is returned directly.
			bool __ret = hasAttribute_mid32.CallBoolean(this, arg0);
			return __ret;
		}
		
		public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			bool __ret = hasAttributeNS_mid33.CallBoolean(this, arg0, arg1);
			return __ret;
		}
		
		public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			removeAttributeNS_mid34.CallVoid(this, arg0, arg1);
		}
		
		public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)
		{
			// Returns the removed attribute node, wrapped as AttrJNIImpl. The argument is the Attr
			// wrapper the caller passed in.
			org.w3c.dom.Attr __ret = new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid35.CallObject(this, arg0));
			return __ret;
		}
		
		public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		{
			// Three Strings in DOM order: namespace URI, qualified name, then value.
			setAttributeNS_mid36.CallVoid(this, arg0, arg1, arg2);
		}
		
		public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)
		{
			org.w3c.dom.Attr __ret = new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid37.CallObject(this, arg0));
			return __ret;
		}
		
		public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)
		{
			// Same shape as setAttributeNode: an Attr in and an Attr out, resolved through a
			// separate handle.
			org.w3c.dom.Attr __ret = new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid38.CallObject(this, arg0));
			return __ret;
		}
		
		public void setIdAttribute(java.lang.String arg0, bool arg1)
		{
			// The boolean travels as a Java boolean (Z in the descriptor), after the attribute
			// name.
			setIdAttribute_mid39.CallVoid(this, arg0, arg1);
		}
		
		public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
		{
			// The namespace URI and local name come first, then the boolean that marks or unmarks
			// the attribute as an ID.
			setIdAttributeNS_mid40.CallVoid(this, arg0, arg1, arg2);
		}
		
		public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1)
		{
			setIdAttributeNode_mid41.CallVoid(this, arg0, arg1);
		}
		
		public void normalize()
		{
			// No arguments and no result; the work happens entirely on the Java node.
			normalize_mid42.CallVoid(this);
		}
		
		public bool isSupported(java.lang.String arg0, java.lang.String arg1)
		{
			bool __ret = isSupported_mid43.CallBoolean(this, arg0, arg1);
			return __ret;
		}
		
		public org.w3c.dom.NamedNodeMap getAttributes()
		{
			// The attribute map is wrapped in NamedNodeMapJNIImpl, picked from the declared return
			// type.
			org.w3c.dom.NamedNodeMap __ret = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid44.CallObject(this));
			return __ret;
		}
		
		public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
		{
			// The wrapper type comes from the declared Node return type, not from the runtime
			// class of the Java object, so the removed node is always handed back as NodeJNIImpl.
			// The same holds for every Node-returning method here.
			org.w3c.dom.Node __ret = new org.w3c.dom.NodeJNIImpl(removeChild_mid45.CallObject(this, arg0));
			return __ret;
		}
		
		public java.lang.String getLocalName()
		{
			java.lang.String __ret = new java.lang.String(getLocalName_mid46.CallObject(this));
			return __ret;
		}
		
		public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
		{
			// Returns the appended child as a fresh NodeJNIImpl wrapper, distinct from the C#
			// object that was passed in.
			org.w3c.dom.Node __ret = new org.w3c.dom.NodeJNIImpl(appendChild_mid47.CallObject(this, arg0));
			return __ret;
		}
		
		public void setNodeValue(java.lang.String arg0)
		{
			setNodeValue_mid48.CallVoid(this, arg0);
		}
		
		public org.w3c.dom.Node cloneNode(bool arg0)
		{
			// arg0 is the deep flag. When it is true, the DOM clones the whole subtree as well as
			// the element.
			org.w3c.dom.Node __ret = new org.w3c.dom.NodeJNIImpl(cloneNode_mid49.CallObject(this, arg0));
			return __ret;
		}
		
		public short compareDocumentPosition(org.w3c.dom.Node arg0)
		{
			// Returns the DOM position bitmask as a short straight from CallShort, with no
			// conversion.
			short __ret = compareDocumentPosition_mid50.CallShort(this, arg0);
			return __ret;
		}
		
		public java.lang.String getBaseURI()
		{
			java.lang.String __ret = new java.lang.String(getBaseURI_mid51.CallObject(this));
			return __ret;
		}
		
		public org.w3c.dom.NodeList getChildNodes()
		{
			org.w3c.dom.NodeList __ret = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid52.CallObject(this));
			return __ret;
		}
		
		public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
		{
			// The descriptor's return type is Object, so the result can only be wrapped as the
			// base java.lang.Object. Callers who need a narrower type must build their own wrapper
			// around it.
			java.lang.Object __ret = new java.lang.Object(getFeature_mid53.CallObject(this, arg0, arg1));
			return __ret;
		}
		
		public org.w3c.dom.Node getFirstChild()
		{
			// The first and last child, next and previous sibling and parent accessors all follow
			// the same rule: a new NodeJNIImpl built from whatever reference the call returned.
			org.w3c.dom.Node __ret = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid54.CallObject(this));
			return __ret;
		}
		
		public org.w3c.dom.Node getLastChild()
		{
			org.w3c.dom.Node __ret = new org.w3c.dom.NodeJNIImpl(getLastChild_mid55.CallObject(this));
			return __ret;
		}
		
		public java.lang.String getNamespaceURI()
		{
			java.lang.String __ret = new java.lang.String(getNamespaceURI_mid56.CallObject(this));
			return __ret;
		}
		
		public org.w3c.dom.Node getNextSibling()
		{
			org.w3c.dom.Node __ret = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid57.CallObject(this));
			return __ret;
		}
		
		public java.lang.String getNodeName()
		{
			java.lang.String __ret = new java.lang.String(getNodeName_mid58.CallObject(this));
			return __ret;
		}
		
		public short getNodeType()
		{
			// The DOM node-type code comes back as a short. Comparing it against known node-type
			// constants is left to the caller.
			short __ret = getNodeType_mid59.CallShort(this);
			return __ret;
		}
		
		public java.lang.String getNodeValue()
		{
			java.lang.String __ret = new java.lang.String(getNodeValue_mid60.CallObject(this));
			return __ret;
		}
		
		public org.w3c.dom.Document getOwnerDocument()
		{
			// The owner document is wrapped as DocumentJNIImpl, unlike the other node-returning
			// accessors, because its declared return type is Document.
			org.w3c.dom.Document __ret = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid61.CallObject(this));
			return __ret;
		}
		
		public org.w3c.dom.Node getParentNode()
		{
			org.w3c.dom.Node __ret = new org.w3c.dom.NodeJNIImpl(getParentNode_mid62.CallObject(this));
			return __ret;
		}
		
		public java.lang.String getPrefix()
		{
			java.lang.String __ret = new java.lang.String(getPrefix_mid63.CallObject(this));
			return __ret;
		}
		
		public org.w3c.dom.Node getPreviousSibling()
		{
			org.w3c.dom.Node __ret = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid64.CallObject(this));
			return __ret;
		}
		
		public java.lang.String getTextContent()
		{
			java.lang.String __ret = new java.lang.String(getTextContent_mid65.CallObject(this));
			return __ret;
		}
		
		public java.lang.Object getUserData(java.lang.String arg0)
		{
			// The user data is looked up by its String key, and the value is wrapped as a plain
			// java.lang.Object.
			java.lang.Object __ret = new java.lang.Object(getUserData_mid66.CallObject(this, arg0));
			return __ret;
		}
		
		public bool hasAttributes()
		{
			bool __ret = hasAttributes_mid67.CallBoolean(this);
			return __ret;
		}
		
		public bool hasChildNodes()
		{
			bool __ret = hasChildNodes_mid68.CallBoolean(this);
			return __ret;
		}
		
		public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			// arg0 is the node to insert and arg1 the reference child it goes in front of, in DOM
			// order. The inserted node is returned wrapped as NodeJNIImpl.
			org.w3c.dom.Node __ret = new org.w3c.dom.NodeJNIImpl(insertBefore_mid69.CallObject(this, arg0, arg1));
			return __ret;
		}
		
		public bool isDefaultNamespace(java.lang.String arg0)
		{
			bool __ret = isDefaultNamespace_mid70.CallBoolean(this, arg0);
			return __ret;
		}
		
		public bool isEqualNode(org.w3c.dom.Node arg0)
		{
			// isEqualNode and isSameNode below share the same shape: a Node in and a boolean out.
			// They are two separate DOM checks, the first for structural equality and the second
			// for identity.
			bool __ret = isEqualNode_mid71.CallBoolean(this, arg0);
			return __ret;
		}
		
		public bool isSameNode(org.w3c.dom.Node arg0)
		{
			bool __ret = isSameNode_mid72.CallBoolean(this, arg0);
			return __ret;
		}
		
		public java.lang.String lookupNamespaceURI(java.lang.String arg0)
		{
			// Maps a prefix to its namespace URI; lookupPrefix below does the reverse mapping,
			// from namespace URI to prefix.
			java.lang.String __ret = new java.lang.String(lookupNamespaceURI_mid73.CallObject(this, arg0));
			return __ret;
		}
		
		public java.lang.String lookupPrefix(java.lang.String arg0)
		{
			java.lang.String __ret = new java.lang.String(lookupPrefix_mid74.CallObject(this, arg0));
			return __ret;
		}
		
		public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			// arg0 is the new child and arg1 the child it replaces, in DOM order. The replaced
			// node comes back wrapped as NodeJNIImpl.
			org.w3c.dom.Node __ret = new org.w3c.dom.NodeJNIImpl(replaceChild_mid75.CallObject(this, arg0, arg1));
			return __ret;
		}
		
		public void setPrefix(java.lang.String arg0)
		{
			setPrefix_mid76.CallVoid(this, arg0);
		}
		
		public void setTextContent(java.lang.String arg0)
		{
			// Sends one String and returns nothing. What happens to existing children is up to the
			// Java implementation.
			setTextContent_mid77.CallVoid(this, arg0);
		}
		
		public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
		{
			// arg0 is the key, arg1 the value and arg2 the handler. In the DOM, the result is the
			// value previously stored under the key, here wrapped as java.lang.Object.
			java.lang.Object __ret = new java.lang.Object(setUserData_mid78.CallObject(this, arg0, arg1, arg2));
			return __ret;
		}
    }
}
