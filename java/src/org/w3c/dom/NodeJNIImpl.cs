/*
 * Wraps a Java org.w3c.dom.Node object reached through JNI so that C# code can use it through the
 * Node interface. The static constructor resolves the Java interface once and looks up one method
 * handle per operation by name and JNI type descriptor. Each instance method invokes its cached
 * handle on this object and forwards its arguments in order. Primitive results come back through
 * the matching typed call. Object results are wrapped in a new C# wrapper chosen from the declared
 * return type, such as NodeJNIImpl, NodeListJNIImpl, DocumentJNIImpl or java.lang.String.
 */
using java.lang;
using Caffeine.Jni;
namespace org.w3c.dom
{
	public sealed class NodeJNIImpl : java.lang.Object, Node
	{
		/// <summary>
		/// Handle to the Java interface org/w3c/dom/Node. The static constructor sets it once, and
		/// every method handle below is resolved from it, so it must be assigned before any
		/// GetMethod call.
		/// </summary>
		private static readonly JClass clazz;

		/// <summary>
		/// Node type codes matching the values the DOM defines for getNodeType. Compare the short
		/// returned by getNodeType against these, for example 1 for an element or 3 for text.
		/// </summary>
		public static readonly short ELEMENT_NODE = 1;
		public static readonly short ATTRIBUTE_NODE = 2;
		public static readonly short TEXT_NODE = 3;
		public static readonly short CDATA_SECTION_NODE = 4;
		public static readonly short ENTITY_REFERENCE_NODE = 5;
		public static readonly short ENTITY_NODE = 6;
		public static readonly short PROCESSING_INSTRUCTION_NODE = 7;
		public static readonly short COMMENT_NODE = 8;
		public static readonly short DOCUMENT_NODE = 9;
		public static readonly short DOCUMENT_TYPE_NODE = 10;
		public static readonly short DOCUMENT_FRAGMENT_NODE = 11;
		public static readonly short NOTATION_NODE = 12;
		/// <summary>
		/// Position flags for compareDocumentPosition. Each is a distinct power of two, so one
		/// result can carry several flags at once, and each flag is tested with a bitwise AND.
		/// </summary>
		public static readonly short DOCUMENT_POSITION_DISCONNECTED = 1;
		public static readonly short DOCUMENT_POSITION_PRECEDING = 2;
		public static readonly short DOCUMENT_POSITION_FOLLOWING = 4;
		public static readonly short DOCUMENT_POSITION_CONTAINS = 8;
		public static readonly short DOCUMENT_POSITION_CONTAINED_BY = 16;
		public static readonly short DOCUMENT_POSITION_IMPLEMENTATION_SPECIFIC = 32;
		/// <summary>
		/// Cached method handles, one per wrapped Java method. The numeric suffix only keeps the
		/// field names unique and is not part of the Java method name.
		/// </summary>
		private static readonly JMethod normalize_mid0;
		private static readonly JMethod isSupported_mid1;
		private static readonly JMethod getAttributes_mid2;
		private static readonly JMethod removeChild_mid3;
		private static readonly JMethod getLocalName_mid4;
		private static readonly JMethod appendChild_mid5;
		private static readonly JMethod setNodeValue_mid6;
		private static readonly JMethod cloneNode_mid7;
		private static readonly JMethod compareDocumentPosition_mid8;
		private static readonly JMethod getBaseURI_mid9;
		private static readonly JMethod getChildNodes_mid10;
		private static readonly JMethod getFeature_mid11;
		private static readonly JMethod getFirstChild_mid12;
		private static readonly JMethod getLastChild_mid13;
		private static readonly JMethod getNamespaceURI_mid14;
		private static readonly JMethod getNextSibling_mid15;
		private static readonly JMethod getNodeName_mid16;
		private static readonly JMethod getNodeType_mid17;
		private static readonly JMethod getNodeValue_mid18;
		private static readonly JMethod getOwnerDocument_mid19;
		private static readonly JMethod getParentNode_mid20;
		private static readonly JMethod getPrefix_mid21;
		private static readonly JMethod getPreviousSibling_mid22;
		private static readonly JMethod getTextContent_mid23;
		private static readonly JMethod getUserData_mid24;
		private static readonly JMethod hasAttributes_mid25;
		private static readonly JMethod hasChildNodes_mid26;
		private static readonly JMethod insertBefore_mid27;
		private static readonly JMethod isDefaultNamespace_mid28;
		private static readonly JMethod isEqualNode_mid29;
		private static readonly JMethod isSameNode_mid30;
		private static readonly JMethod lookupNamespaceURI_mid31;
		private static readonly JMethod lookupPrefix_mid32;
		private static readonly JMethod replaceChild_mid33;
		private static readonly JMethod setPrefix_mid34;
		private static readonly JMethod setTextContent_mid35;
		private static readonly JMethod setUserData_mid36;
		/// <summary>
		/// Runs once, before the type is first used. Each lookup pairs a Java method name with its
		/// JNI descriptor: the types in parentheses are the parameters and the trailing type is the
		/// return. A wrong descriptor would point the handle at no method or at a different
		/// overload.
		/// </summary>
		static NodeJNIImpl()
		{
			clazz = JClass.ForName("org/w3c/dom/Node");
			// Descriptor ()V means no parameters and a void result, which is why normalize uses
			// CallVoid.
			normalize_mid0 = clazz.GetMethod("normalize", "()V");
			isSupported_mid1 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid2 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid3 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid4 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid5 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid6 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			// (Z) takes one Java boolean, supplied by the C# bool of cloneNode, and returns an
			// org/w3c/dom/Node reference.
			cloneNode_mid7 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// The trailing S is a Java short, which compareDocumentPosition reads back with
			// CallShort.
			compareDocumentPosition_mid8 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid9 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid10 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			getFeature_mid11 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid12 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid13 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid14 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid15 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid16 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			getNodeType_mid17 = clazz.GetMethod("getNodeType", "()S");
			getNodeValue_mid18 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
			getOwnerDocument_mid19 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
			getParentNode_mid20 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
			getPrefix_mid21 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
			getPreviousSibling_mid22 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
			getTextContent_mid23 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
			getUserData_mid24 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid25 = clazz.GetMethod("hasAttributes", "()Z");
			hasChildNodes_mid26 = clazz.GetMethod("hasChildNodes", "()Z");
			// Two Node parameters and a Node result; the Java side receives them in the order the
			// C# method forwards them.
			insertBefore_mid27 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid28 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid29 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid30 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid31 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid32 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid33 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid34 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid35 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			// Takes a String key, any Object and a UserDataHandler, and returns an Object.
			setUserData_mid36 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}

		/// <summary>
		/// Exposes the resolved Java interface handle so other code can reach the same class
		/// without looking it up again.
		/// </summary>
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		/// <summary>
		/// Hands an existing Java reference to the base java.lang.Object constructor. Every call
		/// below passes this as the target object.
		/// </summary>
		public NodeJNIImpl(JObject other) : base(other) { }

		public void normalize()
		{
			normalize_mid0.CallVoid(this);
		}

		public bool isSupported(java.lang.String arg0, java.lang.String arg1)
		{
			// Both strings are forwarded as the feature name and version, and the Java boolean
			// comes back as a C# bool.
			bool retVal = isSupported_mid1.CallBoolean(this, arg0, arg1);
			return retVal;
		}

		public org.w3c.dom.NamedNodeMap getAttributes()
		{
			// The returned reference is wrapped in NamedNodeMapJNIImpl, matching the NamedNodeMap
			// return type in the descriptor.
			org.w3c.dom.NamedNodeMap retVal = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid2.CallObject(this));
			return retVal;
		}

		public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
		{
			// A new NodeJNIImpl is built around the returned reference. The result is therefore
			// never the same C# object as arg0, even when both refer to the same Java node, so
			// compare them with isSameNode rather than reference equality.
			org.w3c.dom.Node retVal = new org.w3c.dom.NodeJNIImpl(removeChild_mid3.CallObject(this, arg0));
			return retVal;
		}

		public java.lang.String getLocalName()
		{
			java.lang.String retVal = new java.lang.String(getLocalName_mid4.CallObject(this));
			return retVal;
		}

		public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
		{
			// As with removeChild, the result is a freshly constructed wrapper, not arg0 itself.
			org.w3c.dom.Node retVal = new org.w3c.dom.NodeJNIImpl(appendChild_mid5.CallObject(this, arg0));
			return retVal;
		}

		public void setNodeValue(java.lang.String arg0)
		{
			setNodeValue_mid6.CallVoid(this, arg0);
		}

		public org.w3c.dom.Node cloneNode(bool arg0)
		{
			org.w3c.dom.Node retVal = new org.w3c.dom.NodeJNIImpl(cloneNode_mid7.CallObject(this, arg0));
			return retVal;
		}

		public short compareDocumentPosition(org.w3c.dom.Node arg0)
		{
			// The short packs the position flags declared above. For example, a result of 10 is 2
			// OR 8, meaning arg0 precedes this node and contains it.
			short retVal = compareDocumentPosition_mid8.CallShort(this, arg0);
			return retVal;
		}

		public java.lang.String getBaseURI()
		{
			java.lang.String retVal = new java.lang.String(getBaseURI_mid9.CallObject(this));
			return retVal;
		}

		public org.w3c.dom.NodeList getChildNodes()
		{
			// Wrapped as NodeListJNIImpl to match the NodeList return type.
			org.w3c.dom.NodeList retVal = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid10.CallObject(this));
			return retVal;
		}

		public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
		{
			// The descriptor declares Object, so the result is wrapped only as java.lang.Object
			// and exposes no more specific interface.
			java.lang.Object retVal = new java.lang.Object(getFeature_mid11.CallObject(this, arg0, arg1));
			return retVal;
		}

		public org.w3c.dom.Node getFirstChild()
		{
			org.w3c.dom.Node retVal = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid12.CallObject(this));
			return retVal;
		}

		public org.w3c.dom.Node getLastChild()
		{
			org.w3c.dom.Node retVal = new org.w3c.dom.NodeJNIImpl(getLastChild_mid13.CallObject(this));
			return retVal;
		}

		public java.lang.String getNamespaceURI()
		{
			java.lang.String retVal = new java.lang.String(getNamespaceURI_mid14.CallObject(this));
			return retVal;
		}

		public org.w3c.dom.Node getNextSibling()
		{
			org.w3c.dom.Node retVal = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid15.CallObject(this));
			return retVal;
		}

		public java.lang.String getNodeName()
		{
			java.lang.String retVal = new java.lang.String(getNodeName_mid16.CallObject(this));
			return retVal;
		}

		public short getNodeType()
		{
			// Compare the result with the node type constants, for example 9 for DOCUMENT_NODE.
			short retVal = getNodeType_mid17.CallShort(this);
			return retVal;
		}

		public java.lang.String getNodeValue()
		{
			java.lang.String retVal = new java.lang.String(getNodeValue_mid18.CallObject(this));
			return retVal;
		}

		public org.w3c.dom.Document getOwnerDocument()
		{
			// Wrapped as DocumentJNIImpl, so the result exposes the Document interface rather than
			// only Node.
			org.w3c.dom.Document retVal = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid19.CallObject(this));
			return retVal;
		}

		public org.w3c.dom.Node getParentNode()
		{
			org.w3c.dom.Node retVal = new org.w3c.dom.NodeJNIImpl(getParentNode_mid20.CallObject(this));
			return retVal;
		}

		public java.lang.String getPrefix()
		{
			java.lang.String retVal = new java.lang.String(getPrefix_mid21.CallObject(this));
			return retVal;
		}

		public org.w3c.dom.Node getPreviousSibling()
		{
			org.w3c.dom.Node retVal = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid22.CallObject(this));
			return retVal;
		}

		public java.lang.String getTextContent()
		{
			java.lang.String retVal = new java.lang.String(getTextContent_mid23.CallObject(this));
			return retVal;
		}

		public java.lang.Object getUserData(java.lang.String arg0)
		{
			java.lang.Object retVal = new java.lang.Object(getUserData_mid24.CallObject(this, arg0));
			return retVal;
		}

		public bool hasAttributes()
		{
			bool retVal = hasAttributes_mid25.CallBoolean(this);
			return retVal;
		}

		public bool hasChildNodes()
		{
			bool retVal = hasChildNodes_mid26.CallBoolean(this);
			return retVal;
		}

		public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			// Arguments are forwarded in order, matching the Java signature: arg0 is the node to
			// insert and arg1 is the existing child it goes before.
			org.w3c.dom.Node retVal = new org.w3c.dom.NodeJNIImpl(insertBefore_mid27.CallObject(this, arg0, arg1));
			return retVal;
		}

		public bool isDefaultNamespace(java.lang.String arg0)
		{
			bool retVal = isDefaultNamespace_mid28.CallBoolean(this, arg0);
			return retVal;
		}

		public bool isEqualNode(Node arg0)
		{
			// Equality is judged by the Java implementation on the Java nodes, not by comparing
			// the C# wrappers.
			bool retVal = isEqualNode_mid29.CallBoolean(this, arg0);
			return retVal;
		}

		public bool isSameNode(Node arg0)
		{
			// Identity is decided on the Java side, which makes this the way to tell whether two
			// separate wrappers refer to one Java node.
			bool retVal = isSameNode_mid30.CallBoolean(this, arg0);
			return retVal;
		}

		public java.lang.String lookupNamespaceURI(java.lang.String arg0)
		{
			java.lang.String retVal = new java.lang.String(lookupNamespaceURI_mid31.CallObject(this, arg0));
			return retVal;
		}

		public java.lang.String lookupPrefix(java.lang.String arg0)
		{
			java.lang.String retVal = new java.lang.String(lookupPrefix_mid32.CallObject(this, arg0));
			return retVal;
		}

		public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			// arg0 is the new child and arg1 is the child it replaces; the DOM returns the
			// replaced node, which comes back here in a new wrapper.
			org.w3c.dom.Node retVal = new org.w3c.dom.NodeJNIImpl(replaceChild_mid33.CallObject(this, arg0, arg1));
			return retVal;
		}

		public void setPrefix(java.lang.String arg0)
		{
			setPrefix_mid34.CallVoid(this, arg0);
		}

		public void setTextContent(java.lang.String arg0)
		{
			setTextContent_mid35.CallVoid(this, arg0);
		}

		public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2)
		{
			// The returned value is wrapped as plain java.lang.Object, as the descriptor declares.
			java.lang.Object retVal = new java.lang.Object(setUserData_mid36.CallObject(this, arg0, arg1, arg2));
			return retVal;
		}
	}
}
