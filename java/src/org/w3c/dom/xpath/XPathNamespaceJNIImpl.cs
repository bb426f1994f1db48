/*
 * Presents a Java XPath namespace node to C# through both the XPath namespace interface and the
 * general DOM node interface. The static constructor looks up the Java interface once and caches
 * one method handle per member, and every instance method calls its cached handle with this as the
 * target. Primitive results (bool, short) are returned directly. Object results are wrapped in a
 * new C# wrapper of the declared return type, so each wrapper type used here must match the return
 * type in the matching descriptor.
 */
using Caffeine.Jni;
using java.lang;
using org.w3c.dom;

namespace org.w3c.dom.xpath
{
	public sealed class XPathNamespaceJNIImpl : java.lang.Object, XPathNamespace, Node
	{
		private static readonly JClass clazz;
		
		/// <summary>
		/// Node-type code offered for comparison with getNodeType's short result; it is a C#
		/// literal and is not read from the Java class.
		/// </summary>
		public static readonly short XPATH_NAMESPACE_NODE = 13;
		/// <summary>
		/// Cached method handles, numbered in the order the static constructor resolves them; each
		/// one is used by exactly one wrapper method below.
		/// </summary>
		private static readonly JMethod getOwnerElement_mid0;
		private static readonly JMethod normalize_mid1;
		private static readonly JMethod isSupported_mid2;
		private static readonly JMethod getAttributes_mid3;
		private static readonly JMethod removeChild_mid4;
		private static readonly JMethod getLocalName_mid5;
		private static readonly JMethod appendChild_mid6;
		private static readonly JMethod setNodeValue_mid7;
		private static readonly JMethod cloneNode_mid8;
		private static readonly JMethod compareDocumentPosition_mid9;
		private static readonly JMethod getBaseURI_mid10;
		private static readonly JMethod getChildNodes_mid11;
		private static readonly JMethod getFeature_mid12;
		private static readonly JMethod getFirstChild_mid13;
		private static readonly JMethod getLastChild_mid14;
		private static readonly JMethod getNamespaceURI_mid15;
		private static readonly JMethod getNextSibling_mid16;
		private static readonly JMethod getNodeName_mid17;
		private static readonly JMethod getNodeType_mid18;
		private static readonly JMethod getNodeValue_mid19;
		private static readonly JMethod getOwnerDocument_mid20;
		private static readonly JMethod getParentNode_mid21;
		private static readonly JMethod getPrefix_mid22;
		private static readonly JMethod getPreviousSibling_mid23;
		private static readonly JMethod getTextContent_mid24;
		private static readonly JMethod getUserData_mid25;
		private static readonly JMethod hasAttributes_mid26;
		private static readonly JMethod hasChildNodes_mid27;
		private static readonly JMethod insertBefore_mid28;
		private static readonly JMethod isDefaultNamespace_mid29;
		private static readonly JMethod isEqualNode_mid30;
		private static readonly JMethod isSameNode_mid31;
		private static readonly JMethod lookupNamespaceURI_mid32;
		private static readonly JMethod lookupPrefix_mid33;
		private static readonly JMethod replaceChild_mid34;
		private static readonly JMethod setPrefix_mid35;
		private static readonly JMethod setTextContent_mid36;
		private static readonly JMethod setUserData_mid37;
		
		static XPathNamespaceJNIImpl()
		{
			// clazz must be assigned first because every lookup that follows is made on it. Each
			// descriptor uses JNI type syntax: the parenthesised part lists the parameter types
			// and the rest is the return type, with Z for boolean, S for short, V for void and
			// L...; for a class.
			clazz = JClass.ForName("org/w3c/dom/xpath/XPathNamespace");
			getOwnerElement_mid0 = clazz.GetMethod("getOwnerElement", "()Lorg/w3c/dom/Element;");
			normalize_mid1 = clazz.GetMethod("normalize", "()V");
			isSupported_mid2 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid3 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid4 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid5 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid6 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid7 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			// The descriptor takes Z, a Java boolean, which is why cloneNode passes its bool
			// argument straight through.
			cloneNode_mid8 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// Returns S, a Java short, so compareDocumentPosition reads it with CallShort rather
			// than CallObject.
			compareDocumentPosition_mid9 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid10 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid11 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			getFeature_mid12 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid13 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid14 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid15 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid16 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid17 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			getNodeType_mid18 = clazz.GetMethod("getNodeType", "()S");
			getNodeValue_mid19 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
			getOwnerDocument_mid20 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
			getParentNode_mid21 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
			getPrefix_mid22 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
			getPreviousSibling_mid23 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
			getTextContent_mid24 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
			getUserData_mid25 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid26 = clazz.GetMethod("hasAttributes", "()Z");
			hasChildNodes_mid27 = clazz.GetMethod("hasChildNodes", "()Z");
			insertBefore_mid28 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid29 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid30 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid31 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid32 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid33 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid34 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid35 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid36 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			// The third parameter is a UserDataHandler reference, matching the interface type that
			// setUserData accepts.
			setUserData_mid37 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}
		
		/// <summary>
		/// Wraps an existing Java reference supplied by the caller; that object is expected to
		/// implement the interface behind clazz, because every call goes through method handles
		/// resolved on it.
		/// </summary>
		public XPathNamespaceJNIImpl(JObject other) : base(other)
		{
		}
		
		/// <summary>
		/// Exposes the Java class resolved in the static constructor, so other code can reuse the
		/// same lookup.
		/// </summary>
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		public Element getOwnerElement()
		{
			// The result is wrapped as an element wrapper because the descriptor declares
			// org/w3c/dom/Element as the return type.
			Element __ret = new ElementJNIImpl(getOwnerElement_mid0.CallObject(this));
				return __ret;
		}
		
		public void normalize()
		{
			// Returns nothing, so the call uses CallVoid; any change happens on the Java node
			// itself.
			normalize_mid1.CallVoid(this);
		}
		
		public bool isSupported(String arg0, String arg1)
		{
			bool __ret = isSupported_mid2.CallBoolean(this, arg0, arg1);
			return __ret;
		}
		
		public NamedNodeMap getAttributes()
		{
			NamedNodeMap __ret = new NamedNodeMapJNIImpl(getAttributes_mid3.CallObject(this));
				return __ret;
		}
		
		public Node removeChild(Node arg0)
		{
			// Each call builds a fresh wrapper, so two results never share a C# object even when
			// they denote the same Java node; isSameNode asks the Java side instead.
			Node __ret = new NodeJNIImpl(removeChild_mid4.CallObject(this, arg0));
				return __ret;
		}
		
		public String getLocalName()
		{
			String __ret = new String(getLocalName_mid5.CallObject(this));
			return __ret;
		}
		
		public Node appendChild(Node arg0)
		{
			Node __ret = new NodeJNIImpl(appendChild_mid6.CallObject(this, arg0));
				return __ret;
		}
		
		public void setNodeValue(String arg0)
		{
			setNodeValue_mid7.CallVoid(this, arg0);
		}
		
		public Node cloneNode(bool arg0)
		{
			// The Java clone comes back through the general node wrapper, whatever kind of node
			// the Java side produces.
			Node __ret = new NodeJNIImpl(cloneNode_mid8.CallObject(this, arg0));
				return __ret;
		}
		
		public short compareDocumentPosition(Node arg0)
		{
			// The Java short is returned unchanged; no decoding of its bits takes place here.
			short __ret = compareDocumentPosition_mid9.CallShort(this, arg0);
			return __ret;
		}
		
		public String getBaseURI()
		{
			String __ret = new String(getBaseURI_mid10.CallObject(this));
			return __ret;
		}
		
		public NodeList getChildNodes()
		{
			NodeList __ret = new NodeListJNIImpl(getChildNodes_mid11.CallObject(this));
				return __ret;
		}
		
		public Object getFeature(String arg0, String arg1)
		{
			// The declared return is java/lang/Object, so the result is wrapped in the base Object
			// wrapper rather than in a more specific type.
			Object __ret = new Object(getFeature_mid12.CallObject(this, arg0, arg1));
				return __ret;
		}
		
		public Node getFirstChild()
		{
			Node __ret = new NodeJNIImpl(getFirstChild_mid13.CallObject(this));
				return __ret;
		}
		
		public Node getLastChild()
		{
			Node __ret = new NodeJNIImpl(getLastChild_mid14.CallObject(this));
				return __ret;
		}
		
		public String getNamespaceURI()
		{
			String __ret = new String(getNamespaceURI_mid15.CallObject(this));
			return __ret;
		}
		
		public Node getNextSibling()
		{
			Node __ret = new NodeJNIImpl(getNextSibling_mid16.CallObject(this));
				return __ret;
		}
		
		public String getNodeName()
		{
			String __ret = new String(getNodeName_mid17.CallObject(this));
			return __ret;
		}
		
		public short getNodeType()
		{
			// Returns the Java short unchanged; callers can compare it against
			// XPATH_NAMESPACE_NODE.
			short __ret = getNodeType_mid18.CallShort(this);
			return __ret;
		}
		
		public String getNodeValue()
		{
			// String results, here and in the other string getters, are wrapped in a new C# String
			// around the returned Java reference.
			String __ret = new String(getNodeValue_mid19.CallObject(this));
			return __ret;
		}
		
		public Document getOwnerDocument()
		{
			Document __ret = new DocumentJNIImpl(getOwnerDocument_mid20.CallObject(this));
				return __ret;
		}
		
		public Node getParentNode()
		{
			Node __ret = new NodeJNIImpl(getParentNode_mid21.CallObject(this));
				return __ret;
		}
		
		public String getPrefix()
		{
			String __ret = new String(getPrefix_mid22.CallObject(this));
			return __ret;
		}
		
		public Node getPreviousSibling()
		{
			Node __ret = new NodeJNIImpl(getPreviousSibling_mid23.CallObject(this));
				return __ret;
		}
		
		public String getTextContent()
		{
			String __ret = new String(getTextContent_mid24.CallObject(this));
			return __ret;
		}
		
		public Object getUserData(String arg0)
		{
			// The value stored under the key is looked up on the Java side and wrapped as a plain
			// Object, the return type in the descriptor.
			Object __ret = new Object(getUserData_mid25.CallObject(this, arg0));
				return __ret;
		}
		
		public bool hasAttributes()
		{
			bool __ret = hasAttributes_mid26.CallBoolean(this);
			return __ret;
		}
		
		public bool hasChildNodes()
		{
			bool __ret = hasChildNodes_mid27.CallBoolean(this);
			return __ret;
		}
		
		public Node insertBefore(Node arg0, Node arg1)
		{
			// arg0 and arg1 are forwarded in descriptor order, so swapping them would hand the
			// nodes to the wrong Java parameters.
			Node __ret = new NodeJNIImpl(insertBefore_mid28.CallObject(this, arg0, arg1));
				return __ret;
		}
		
		public bool isDefaultNamespace(String arg0)
		{
			bool __ret = isDefaultNamespace_mid29.CallBoolean(this, arg0);
			return __ret;
		}
		
		public bool isEqualNode(Node arg0)
		{
			bool __ret = isEqualNode_mid30.CallBoolean(this, arg0);
			return __ret;
		}
		
		public bool isSameNode(Node arg0)
		{
			bool __ret = isSameNode_mid31.CallBoolean(this, arg0);
			return __ret;
		}
		
		public String lookupNamespaceURI(String arg0)
		{
			String __ret = new String(lookupNamespaceURI_mid32.CallObject(this, arg0));
			return __ret;
		}
		
		public String lookupPrefix(String arg0)
		{
			String __ret = new String(lookupPrefix_mid33.CallObject(this, arg0));
			return __ret;
		}
		
		public Node replaceChild(Node arg0, Node arg1)
		{
			Node __ret = new NodeJNIImpl(replaceChild_mid34.CallObject(this, arg0, arg1));
				return __ret;
		}
		
		public void setPrefix(String arg0)
		{
			setPrefix_mid35.CallVoid(this, arg0);
		}
		
		public void setTextContent(String arg0)
		{
			setTextContent_mid36.CallVoid(this, arg0);
		}
		
		public Object setUserData(String arg0, Object arg1, UserDataHandler arg2)
		{
			// Forwards the key, the value and the handler in descriptor order; the returned object
			// is wrapped the same way as getUserData's result.
			Object __ret = new Object(setUserData_mid37.CallObject(this, arg0, arg1, arg2));
				return __ret;
		}
	}
}
