/*
 * Exposes a Java DOM title element to C# by forwarding each call across JNI to an existing Java
 * object. A static constructor resolves the Java class and each of its method IDs once, from name
 * and JNI signature strings. Every instance method then invokes its cached method ID on the
 * wrapped Java reference, passing its arguments through unchanged. Results are either returned as
 * primitives or wrapped in a fresh C# proxy object. The method IDs are shared, read-only state
 * that every instance uses, so instances hold no state apart from the Java reference.
 */
namespace org.w3c.dom.html
{
	using System;
	using Caffeine.Jni;

	/// <summary>
	/// The class implements the title, HTML element, element and node interfaces together because
	/// the Java method IDs cover all four levels. A caller can hand this object to any code that
	/// expects one of those interfaces.
	/// </summary>
	public sealed class HTMLTitleElementJNIImpl : java.lang.Object, HTMLTitleElement, HTMLElement, Element, Node
	{
		/// <summary>
		/// This holds the Java class that every method ID below is resolved against. It is set once
		/// in the static constructor and exposed through the JClass property.
		/// </summary>
		private static readonly JClass clazz;
		/// <summary>
		/// Each of these readonly fields caches one Java method ID, and the numeric suffix only
		/// keeps the names unique. Resolving the IDs once up front means a call only has to invoke
		/// the method, with no lookup by name each time.
		/// </summary>
		private static readonly JMethod getText_mid0;
		private static readonly JMethod setText_mid1;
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
		/// This runs once before the class is first used, so every method ID is ready before any
		/// instance method can run. Each signature string is a JNI descriptor: the parenthesized
		/// part lists the parameter types and the rest is the return type. For example,
		/// "(Ljava/lang/String;)V" takes one String and returns void.
		/// </summary>
		static HTMLTitleElementJNIImpl()
		{
			// The class name uses slash-separated JNI form rather than dotted Java form, because
			// that is the form JNI class lookup takes.
			clazz = JClass.ForName("org/w3c/dom/html/HTMLTitleElement");
			getText_mid0 = clazz.GetMethod("getText", "()Ljava/lang/String;");
			setText_mid1 = clazz.GetMethod("setText", "(Ljava/lang/String;)V");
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
			// The descriptor here means one String in and one String out, matching the C#
			// signature of getAttribute further down. If a C# parameter list is changed, this
			// descriptor must change to match, or the cached ID will describe a different method.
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
			// In JNI descriptors, Z is boolean, S is short and V is void. So
			// "(Ljava/lang/String;Z)V" means a String and a boolean go in and nothing comes back.
			// This lines up with the C# signature setIdAttribute(java.lang.String, bool).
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
			// This ID is resolved last and needs three arguments: a String key, an Object value
			// and a UserDataHandler. It returns an Object.
			setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}
		/// <summary>
		/// The constructor wraps an existing Java object rather than creating one. The caller must
		/// pass a reference whose class has the methods resolved above, because every call on this
		/// wrapper invokes those IDs on it.
		/// </summary>
		public HTMLTitleElementJNIImpl(JObject other) : base(other)
		{
		}
		/// <summary>
		/// This property returns the class resolved in the static constructor. Other code can use
		/// it to refer to the Java type without looking it up again.
		/// </summary>
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		/// <summary>
		/// Calls Java getText on the wrapped object and wraps the returned reference in a new C#
		/// string proxy. Each call creates a new proxy, even when Java returns the same string
		/// object.
		/// </summary>
		public java.lang.String getText()
		{
			return new java.lang.String(getText_mid0.CallObject(this));
		}
		/// <summary>
		/// Forwards the C# string proxy directly as the single String argument of the Java setter,
		/// with no conversion step in between.
		/// </summary>
		public void setText(java.lang.String arg0)
		{
			setText_mid1.CallVoid(this, arg0);
		}
		/// <summary>
		/// The getId, getClassName, getTitle, getDir and getLang methods all follow the same getter
		/// pattern. Each calls CallObject with its own cached ID and wraps the result in
		/// java.lang.String.
		/// </summary>
		public java.lang.String getId()
		{
			return new java.lang.String(getId_mid2.CallObject(this));
		}
		public java.lang.String getClassName()
		{
			return new java.lang.String(getClassName_mid3.CallObject(this));
		}
		/// <summary>
		/// The setId, setTitle, setClassName, setLang and setDir setters each pass their one
		/// argument to CallVoid under their own cached ID.
		/// </summary>
		public void setId(java.lang.String arg0)
		{
			setId_mid4.CallVoid(this, arg0);
		}
		public java.lang.String getTitle()
		{
			return new java.lang.String(getTitle_mid5.CallObject(this));
		}
		public void setTitle(java.lang.String arg0)
		{
			setTitle_mid6.CallVoid(this, arg0);
		}
		public void setClassName(java.lang.String arg0)
		{
			setClassName_mid7.CallVoid(this, arg0);
		}
		public void setLang(java.lang.String arg0)
		{
			setLang_mid8.CallVoid(this, arg0);
		}
		public void setDir(java.lang.String arg0)
		{
			setDir_mid9.CallVoid(this, arg0);
		}
		public java.lang.String getDir()
		{
			return new java.lang.String(getDir_mid10.CallObject(this));
		}
		public java.lang.String getLang()
		{
			return new java.lang.String(getLang_mid11.CallObject(this));
		}
		/// <summary>
		/// Calls the Java method with the attribute name as its only argument. The result is
		/// wrapped the same way as the other string getters.
		/// </summary>
		public java.lang.String getAttribute(java.lang.String arg0)
		{
			return new java.lang.String(getAttribute_mid12.CallObject(this, arg0));
		}
		public void setAttribute(java.lang.String arg0, java.lang.String arg1)
		{
			setAttribute_mid13.CallVoid(this, arg0, arg1);
		}
		public void removeAttribute(java.lang.String arg0)
		{
			removeAttribute_mid14.CallVoid(this, arg0);
		}
		public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			return new java.lang.String(getAttributeNS_mid15.CallObject(this, arg0, arg1));
		}
		/// <summary>
		/// Returns the attribute through a new AttrJNIImpl proxy. Since every call constructs a new
		/// proxy, comparing two results with C# reference equality never shows whether they are the
		/// same Java attribute.
		/// </summary>
		public Attr getAttributeNode(java.lang.String arg0)
		{
			return new AttrJNIImpl(getAttributeNode_mid16.CallObject(this, arg0));
		}
		public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
		{
			return new AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, arg0, arg1));
		}
		/// <summary>
		/// Wraps the Java list in a NodeListJNIImpl, so later reads of the list also go through JNI
		/// and are not copied into C#.
		/// </summary>
		public NodeList getElementsByTagName(java.lang.String arg0)
		{
			return new NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, arg0));
		}
		public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
		{
			return new NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, arg0, arg1));
		}
		/// <summary>
		/// Returns the schema type information for this element, wrapped in a TypeInfoJNIImpl
		/// proxy.
		/// </summary>
		public TypeInfo getSchemaTypeInfo()
		{
			return new TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this));
		}
		public java.lang.String getTagName()
		{
			return new java.lang.String(getTagName_mid21.CallObject(this));
		}
		/// <summary>
		/// This is a boolean result, so it uses CallBoolean and returns the primitive directly with
		/// no proxy object.
		/// </summary>
		public bool hasAttribute(java.lang.String arg0)
		{
			return hasAttribute_mid22.CallBoolean(this, arg0);
		}
		public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			return hasAttributeNS_mid23.CallBoolean(this, arg0, arg1);
		}
		public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			removeAttributeNS_mid24.CallVoid(this, arg0, arg1);
		}
		/// <summary>
		/// The Attr argument goes to Java as it is, and the returned Attr comes back as a new
		/// AttrJNIImpl. So the caller's argument and the returned object are two different C#
		/// objects.
		/// </summary>
		public Attr removeAttributeNode(Attr arg0)
		{
			return new AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, arg0));
		}
		public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		{
			setAttributeNS_mid26.CallVoid(this, arg0, arg1, arg2);
		}
		public Attr setAttributeNode(Attr arg0)
		{
			return new AttrJNIImpl(setAttributeNode_mid27.CallObject(this, arg0));
		}
		public Attr setAttributeNodeNS(Attr arg0)
		{
			return new AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, arg0));
		}
		/// <summary>
		/// The C# bool flag is passed where the JNI descriptor expects Z, which is the Java boolean
		/// type.
		/// </summary>
		public void setIdAttribute(java.lang.String arg0, bool arg1)
		{
			setIdAttribute_mid29.CallVoid(this, arg0, arg1);
		}
		public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
		{
			setIdAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
		}
		public void setIdAttributeNode(Attr arg0, bool arg1)
		{
			setIdAttributeNode_mid31.CallVoid(this, arg0, arg1);
		}
		/// <summary>
		/// Takes no arguments and returns nothing. All of the work happens on the Java side.
		/// </summary>
		public void normalize()
		{
			normalize_mid32.CallVoid(this);
		}
		public bool isSupported(java.lang.String arg0, java.lang.String arg1)
		{
			return isSupported_mid33.CallBoolean(this, arg0, arg1);
		}
		/// <summary>
		/// Wraps the Java attribute map in a NamedNodeMapJNIImpl proxy.
		/// </summary>
		public NamedNodeMap getAttributes()
		{
			return new NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this));
		}
		/// <summary>
		/// Every method that returns a node wraps the result in a NodeJNIImpl, whatever kind of
		/// node Java actually returns. The caller can use getNodeType on the result to see what
		/// kind of node it is.
		/// </summary>
		public Node removeChild(Node arg0)
		{
			return new NodeJNIImpl(removeChild_mid35.CallObject(this, arg0));
		}
		public java.lang.String getLocalName()
		{
			return new java.lang.String(getLocalName_mid36.CallObject(this));
		}
		public Node appendChild(Node arg0)
		{
			return new NodeJNIImpl(appendChild_mid37.CallObject(this, arg0));
		}
		public void setNodeValue(java.lang.String arg0)
		{
			setNodeValue_mid38.CallVoid(this, arg0);
		}
		/// <summary>
		/// The bool argument is passed to Java's cloneNode, whose descriptor takes one boolean and
		/// returns a Node. The copy that comes back is wrapped in a generic NodeJNIImpl.
		/// </summary>
		public Node cloneNode(bool arg0)
		{
			return new NodeJNIImpl(cloneNode_mid39.CallObject(this, arg0));
		}
		/// <summary>
		/// The descriptor ends in S, so this uses CallShort and returns the Java short as a C#
		/// short.
		/// </summary>
		public short compareDocumentPosition(Node arg0)
		{
			return compareDocumentPosition_mid40.CallShort(this, arg0);
		}
		public java.lang.String getBaseURI()
		{
			return new java.lang.String(getBaseURI_mid41.CallObject(this));
		}
		public NodeList getChildNodes()
		{
			return new NodeListJNIImpl(getChildNodes_mid42.CallObject(this));
		}
		/// <summary>
		/// Returns a plain java.lang.Object proxy, because the descriptor gives Object as the
		/// return type and no more specific wrapper is chosen.
		/// </summary>
		public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
		{
			return new java.lang.Object(getFeature_mid43.CallObject(this, arg0, arg1));
		}
		/// <summary>
		/// The getFirstChild, getLastChild, getNextSibling, getParentNode and getPreviousSibling
		/// methods all walk the tree through JNI. Each step asks Java again and builds a new
		/// NodeJNIImpl for the answer.
		/// </summary>
		public Node getFirstChild()
		{
			return new NodeJNIImpl(getFirstChild_mid44.CallObject(this));
		}
		public Node getLastChild()
		{
			return new NodeJNIImpl(getLastChild_mid45.CallObject(this));
		}
		public java.lang.String getNamespaceURI()
		{
			return new java.lang.String(getNamespaceURI_mid46.CallObject(this));
		}
		public Node getNextSibling()
		{
			return new NodeJNIImpl(getNextSibling_mid47.CallObject(this));
		}
		public java.lang.String getNodeName()
		{
			return new java.lang.String(getNodeName_mid48.CallObject(this));
		}
		/// <summary>
		/// Returns the Java short node type code directly, without wrapping it.
		/// </summary>
		public short getNodeType()
		{
			return getNodeType_mid49.CallShort(this);
		}
		public java.lang.String getNodeValue()
		{
			return new java.lang.String(getNodeValue_mid50.CallObject(this));
		}
		/// <summary>
		/// This is the only method here that uses DocumentJNIImpl as its wrapper, so callers get
		/// Document members without having to cast.
		/// </summary>
		public Document getOwnerDocument()
		{
			return new DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this));
		}
		public Node getParentNode()
		{
			return new NodeJNIImpl(getParentNode_mid52.CallObject(this));
		}
		public java.lang.String getPrefix()
		{
			return new java.lang.String(getPrefix_mid53.CallObject(this));
		}
		public Node getPreviousSibling()
		{
			return new NodeJNIImpl(getPreviousSibling_mid54.CallObject(this));
		}
		public java.lang.String getTextContent()
		{
			return new java.lang.String(getTextContent_mid55.CallObject(this));
		}
		/// <summary>
		/// The stored user data comes back as a generic java.lang.Object proxy for the given String
		/// key.
		/// </summary>
		public java.lang.Object getUserData(java.lang.String arg0)
		{
			return new java.lang.Object(getUserData_mid56.CallObject(this, arg0));
		}
		public bool hasAttributes()
		{
			return hasAttributes_mid57.CallBoolean(this);
		}
		public bool hasChildNodes()
		{
			return hasChildNodes_mid58.CallBoolean(this);
		}
		/// <summary>
		/// The two Node arguments are passed in the same order as Java's insertBefore descriptor.
		/// The first is the node to insert and the second is the reference node.
		/// </summary>
		public Node insertBefore(Node arg0, Node arg1)
		{
			return new NodeJNIImpl(insertBefore_mid59.CallObject(this, arg0, arg1));
		}
		public bool isDefaultNamespace(java.lang.String arg0)
		{
			return isDefaultNamespace_mid60.CallBoolean(this, arg0);
		}
		public bool isEqualNode(Node arg0)
		{
			return isEqualNode_mid61.CallBoolean(this, arg0);
		}
		/// <summary>
		/// Node identity has to come from this Java-side check. Because proxies are created fresh
		/// on each call, two C# wrappers of the same Java node are still different C# objects.
		/// </summary>
		public bool isSameNode(Node arg0)
		{
			return isSameNode_mid62.CallBoolean(this, arg0);
		}
		public java.lang.String lookupNamespaceURI(java.lang.String arg0)
		{
			return new java.lang.String(lookupNamespaceURI_mid63.CallObject(this, arg0));
		}
		public java.lang.String lookupPrefix(java.lang.String arg0)
		{
			return new java.lang.String(lookupPrefix_mid64.CallObject(this, arg0));
		}
		/// <summary>
		/// Like insertBefore, this forwards its two Node arguments in descriptor order. The
		/// returned node is wrapped in a new NodeJNIImpl.
		/// </summary>
		public Node replaceChild(Node arg0, Node arg1)
		{
			return new NodeJNIImpl(replaceChild_mid65.CallObject(this, arg0, arg1));
		}
		public void setPrefix(java.lang.String arg0)
		{
			setPrefix_mid66.CallVoid(this, arg0);
		}
		public void setTextContent(java.lang.String arg0)
		{
			setTextContent_mid67.CallVoid(this, arg0);
		}
		/// <summary>
		/// Passes the key, the value and the handler to Java in that order. Java's return value is
		/// wrapped as a plain java.lang.Object.
		/// </summary>
		public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2)
		{
			return new java.lang.Object(setUserData_mid68.CallObject(this, arg0, arg1, arg2));
		}
	}
}
