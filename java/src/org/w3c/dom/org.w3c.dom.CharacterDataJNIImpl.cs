/*
 * Wraps an existing Java CharacterData node so C# code can edit its text and use the Node
 * operations on it through JNI. The static constructor resolves the Java class once and looks up
 * 45 method handles by name and JNI descriptor. Each C# method packs its arguments in descriptor
 * order and calls the matching handle. It then returns a primitive result as is, or wraps a
 * returned reference in the C# wrapper for the declared type. All handles are static, so the type
 * initializer must succeed before any call.
 */
using Caffeine.Jni;

//----------------------------------------------------------
// CharacterData : class
//----------------------------------------------------------

namespace org.w3c.dom {
	using java.lang;


	/// <summary>
	/// Implements both CharacterData and Node, so it can be passed wherever either interface is
	/// expected. It has no constructor that creates a Java object.
	/// </summary>
	public sealed class CharacterDataJNIImpl : java.lang.Object
	,CharacterData
	,Node
	{

	/// <summary>
	/// The only class handle; all 45 method handles below are resolved from it and shared across
	/// instances.
	/// </summary>
	private static readonly JClass clazz;
	private static readonly JMethod getLength_mid0;
	private static readonly JMethod getData_mid1;
	private static readonly JMethod setData_mid2;
	private static readonly JMethod replaceData_mid3;
	private static readonly JMethod appendData_mid4;
	private static readonly JMethod deleteData_mid5;
	private static readonly JMethod insertData_mid6;
	private static readonly JMethod substringData_mid7;
	private static readonly JMethod normalize_mid8;
	private static readonly JMethod isSupported_mid9;
	private static readonly JMethod getAttributes_mid10;
	private static readonly JMethod removeChild_mid11;
	private static readonly JMethod getLocalName_mid12;
	private static readonly JMethod appendChild_mid13;
	private static readonly JMethod setNodeValue_mid14;
	private static readonly JMethod cloneNode_mid15;
	private static readonly JMethod compareDocumentPosition_mid16;
	private static readonly JMethod getBaseURI_mid17;
	private static readonly JMethod getChildNodes_mid18;
	private static readonly JMethod getFeature_mid19;
	private static readonly JMethod getFirstChild_mid20;
	private static readonly JMethod getLastChild_mid21;
	private static readonly JMethod getNamespaceURI_mid22;
	private static readonly JMethod getNextSibling_mid23;
	private static readonly JMethod getNodeName_mid24;
	private static readonly JMethod getNodeType_mid25;
	private static readonly JMethod getNodeValue_mid26;
	private static readonly JMethod getOwnerDocument_mid27;
	private static readonly JMethod getParentNode_mid28;
	private static readonly JMethod getPrefix_mid29;
	private static readonly JMethod getPreviousSibling_mid30;
	private static readonly JMethod getTextContent_mid31;
	private static readonly JMethod getUserData_mid32;
	private static readonly JMethod hasAttributes_mid33;
	private static readonly JMethod hasChildNodes_mid34;
	private static readonly JMethod insertBefore_mid35;
	private static readonly JMethod isDefaultNamespace_mid36;
	private static readonly JMethod isEqualNode_mid37;
	private static readonly JMethod isSameNode_mid38;
	private static readonly JMethod lookupNamespaceURI_mid39;
	private static readonly JMethod lookupPrefix_mid40;
	private static readonly JMethod replaceChild_mid41;
	private static readonly JMethod setPrefix_mid42;
	private static readonly JMethod setTextContent_mid43;
	private static readonly JMethod setUserData_mid44;

	/// <summary>
	/// Descriptors list the parameters and then the return type. For example,
	/// "(II)Ljava/lang/String;" takes two ints and returns a String, and "()S" returns a short. A
	/// wrong descriptor breaks this whole type, because a throw here becomes a
	/// TypeInitializationException.
	/// </summary>
	static CharacterDataJNIImpl()
	{
		clazz = JClass.ForName("org/w3c/dom/CharacterData");
		getLength_mid0 = clazz.GetMethod("getLength", "()I");
		getData_mid1 = clazz.GetMethod("getData", "()Ljava/lang/String;");
		setData_mid2 = clazz.GetMethod("setData", "(Ljava/lang/String;)V");
		replaceData_mid3 = clazz.GetMethod("replaceData", "(IILjava/lang/String;)V");
		appendData_mid4 = clazz.GetMethod("appendData", "(Ljava/lang/String;)V");
		deleteData_mid5 = clazz.GetMethod("deleteData", "(II)V");
		insertData_mid6 = clazz.GetMethod("insertData", "(ILjava/lang/String;)V");
		substringData_mid7 = clazz.GetMethod("substringData", "(II)Ljava/lang/String;");
		normalize_mid8 = clazz.GetMethod("normalize", "()V");
		isSupported_mid9 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
		getAttributes_mid10 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
		removeChild_mid11 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		getLocalName_mid12 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
		appendChild_mid13 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		setNodeValue_mid14 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
		cloneNode_mid15 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
		compareDocumentPosition_mid16 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
		getBaseURI_mid17 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
		getChildNodes_mid18 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
		getFeature_mid19 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
		getFirstChild_mid20 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
		getLastChild_mid21 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
		getNamespaceURI_mid22 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
		getNextSibling_mid23 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
		getNodeName_mid24 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
		getNodeType_mid25 = clazz.GetMethod("getNodeType", "()S");
		getNodeValue_mid26 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
		getOwnerDocument_mid27 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
		getParentNode_mid28 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
		getPrefix_mid29 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
		getPreviousSibling_mid30 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
		getTextContent_mid31 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
		getUserData_mid32 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
		hasAttributes_mid33 = clazz.GetMethod("hasAttributes", "()Z");
		hasChildNodes_mid34 = clazz.GetMethod("hasChildNodes", "()Z");
		insertBefore_mid35 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		isDefaultNamespace_mid36 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
		isEqualNode_mid37 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
		isSameNode_mid38 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
		lookupNamespaceURI_mid39 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
		lookupPrefix_mid40 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
		replaceChild_mid41 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		setPrefix_mid42 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
		setTextContent_mid43 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
		setUserData_mid44 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
	}

	public CharacterDataJNIImpl(JObject other) : base(other)
	{
	}

	public static JClass JClass {
		get {
			return clazz;
		}
	}

	/// <summary>
	/// Returns a primitive int straight from CallInt. Under the DOM standard it counts 16-bit code
	/// units, so a surrogate pair counts as 2.
	/// </summary>
	public int getLength()
	{
		int ret = getLength_mid0.CallInt(this, new object[0]);
		return ret;
	}

	public java.lang.String getData()
	{
		java.lang.String ret = new java.lang.String(getData_mid1.CallObject(this, new object[0]));
		return ret;
	}

	public void setData(java.lang.String arg0)
	{
		setData_mid2.CallVoid(this, new object[]{arg0});
	}

	/// <summary>
	/// Arguments are offset, count, then the replacement text, in the order the descriptor
	/// requires. With data "hello", replaceData(1, 3, "EY") removes "ell" and gives "hEYo".
	/// </summary>
	public void replaceData(int arg0, int arg1, java.lang.String arg2)
	{
		replaceData_mid3.CallVoid(this, new object[]{arg0, arg1, arg2});
	}

	public void appendData(java.lang.String arg0)
	{
		appendData_mid4.CallVoid(this, new object[]{arg0});
	}

	/// <summary>
	/// Removes count units starting at offset; with "hello", deleteData(1, 3) leaves "ho". Under
	/// the DOM standard, an offset beyond the length is an index error raised on the Java side.
	/// </summary>
	public void deleteData(int arg0, int arg1)
	{
		deleteData_mid5.CallVoid(this, new object[]{arg0, arg1});
	}

	/// <summary>
	/// Inserts at the given offset; "hello" with insertData(2, "XX") becomes "heXXllo".
	/// </summary>
	public void insertData(int arg0, java.lang.String arg1)
	{
		insertData_mid6.CallVoid(this, new object[]{arg0, arg1});
	}

	/// <summary>
	/// Returns count units starting at offset without changing the data; "hello" with
	/// substringData(1, 3) gives "ell".
	/// </summary>
	public java.lang.String substringData(int arg0, int arg1)
	{
		java.lang.String ret = new java.lang.String(substringData_mid7.CallObject(this, new object[]{arg0, arg1}));
		return ret;
	}

	public void normalize()
	{
		normalize_mid8.CallVoid(this, new object[0]);
	}

	/// <summary>
	/// Takes the feature name, then the version, matching the descriptor order.
	/// </summary>
	public bool isSupported(java.lang.String arg0, java.lang.String arg1)
	{
		bool ret = isSupported_mid9.CallBoolean(this, new object[]{arg0, arg1});
		return ret;
	}

	public NamedNodeMap getAttributes()
	{
		NamedNodeMapJNIImpl ret = new NamedNodeMapJNIImpl(getAttributes_mid10.CallObject(this, new object[0]));
		return ret;
	}

	/// <summary>
	/// Node results are always wrapped as the generic NodeJNIImpl, so C# type checks see that
	/// wrapper whatever the Java node's actual kind is; getNodeType tells the kinds apart.
	/// </summary>
	public Node removeChild(Node arg0)
	{
		NodeJNIImpl ret = new NodeJNIImpl(removeChild_mid11.CallObject(this, new object[]{arg0}));
		return ret;
	}

	public java.lang.String getLocalName()
	{
		java.lang.String ret = new java.lang.String(getLocalName_mid12.CallObject(this, new object[0]));
		return ret;
	}

	public Node appendChild(Node arg0)
	{
		NodeJNIImpl ret = new NodeJNIImpl(appendChild_mid13.CallObject(this, new object[]{arg0}));
		return ret;
	}

	public void setNodeValue(java.lang.String arg0)
	{
		setNodeValue_mid14.CallVoid(this, new object[]{arg0});
	}

	/// <summary>
	/// The bool goes to the Java side as the deep flag: true copies the subtree, false copies only
	/// this node.
	/// </summary>
	public Node cloneNode(bool arg0)
	{
		NodeJNIImpl ret = new NodeJNIImpl(cloneNode_mid15.CallObject(this, new object[]{arg0}));
		return ret;
	}

	/// <summary>
	/// Returns the DOM position bitmask as a short. For example, a node that follows this one and
	/// is contained by it gives 0x04 | 0x10 = 20.
	/// </summary>
	public short compareDocumentPosition(Node arg0)
	{
		short ret = compareDocumentPosition_mid16.CallShort(this, new object[]{arg0});
		return ret;
	}

	public java.lang.String getBaseURI()
	{
		java.lang.String ret = new java.lang.String(getBaseURI_mid17.CallObject(this, new object[0]));
		return ret;
	}

	public NodeList getChildNodes()
	{
		NodeListJNIImpl ret = new NodeListJNIImpl(getChildNodes_mid18.CallObject(this, new object[0]));
		return ret;
	}

	/// <summary>
	/// A returned reference of unspecified type is wrapped as a plain java.lang.Object, so callers
	/// convert it themselves.
	/// </summary>
	public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
	{
		java.lang.Object ret = new java.lang.Object(getFeature_mid19.CallObject(this, new object[]{arg0, arg1}));
		return ret;
	}

	public Node getFirstChild()
	{
		NodeJNIImpl ret = new NodeJNIImpl(getFirstChild_mid20.CallObject(this, new object[0]));
		return ret;
	}

	public Node getLastChild()
	{
		NodeJNIImpl ret = new NodeJNIImpl(getLastChild_mid21.CallObject(this, new object[0]));
		return ret;
	}

	public java.lang.String getNamespaceURI()
	{
		java.lang.String ret = new java.lang.String(getNamespaceURI_mid22.CallObject(this, new object[0]));
		return ret;
	}

	public Node getNextSibling()
	{
		NodeJNIImpl ret = new NodeJNIImpl(getNextSibling_mid23.CallObject(this, new object[0]));
		return ret;
	}

	public java.lang.String getNodeName()
	{
		java.lang.String ret = new java.lang.String(getNodeName_mid24.CallObject(this, new object[0]));
		return ret;
	}

	/// <summary>
	/// Returns the DOM node type code as a primitive short, without wrapping.
	/// </summary>
	public short getNodeType()
	{
		short ret = getNodeType_mid25.CallShort(this, new object[0]);
		return ret;
	}

	public java.lang.String getNodeValue()
	{
		java.lang.String ret = new java.lang.String(getNodeValue_mid26.CallObject(this, new object[0]));
		return ret;
	}

	/// <summary>
	/// Wraps the owner as DocumentJNIImpl, the document wrapper, rather than as a generic node.
	/// </summary>
	public Document getOwnerDocument()
	{
		DocumentJNIImpl ret = new DocumentJNIImpl(getOwnerDocument_mid27.CallObject(this, new object[0]));
		return ret;
	}

	public Node getParentNode()
	{
		NodeJNIImpl ret = new NodeJNIImpl(getParentNode_mid28.CallObject(this, new object[0]));
		return ret;
	}

	public java.lang.String getPrefix()
	{
		java.lang.String ret = new java.lang.String(getPrefix_mid29.CallObject(this, new object[0]));
		return ret;
	}

	public Node getPreviousSibling()
	{
		NodeJNIImpl ret = new NodeJNIImpl(getPreviousSibling_mid30.CallObject(this, new object[0]));
		return ret;
	}

	public java.lang.String getTextContent()
	{
		java.lang.String ret = new java.lang.String(getTextContent_mid31.CallObject(this, new object[0]));
		return ret;
	}

	public java.lang.Object getUserData(java.lang.String arg0)
	{
		java.lang.Object ret = new java.lang.Object(getUserData_mid32.CallObject(this, new object[]{arg0}));
		return ret;
	}

	public bool hasAttributes()
	{
		bool ret = hasAttributes_mid33.CallBoolean(this, new object[0]);
		return ret;
	}

	public bool hasChildNodes()
	{
		bool ret = hasChildNodes_mid34.CallBoolean(this, new object[0]);
		return ret;
	}

	/// <summary>
	/// Argument order is the new node first, then the reference node it is inserted before.
	/// </summary>
	public Node insertBefore(Node arg0, Node arg1)
	{
		NodeJNIImpl ret = new NodeJNIImpl(insertBefore_mid35.CallObject(this, new object[]{arg0, arg1}));
		return ret;
	}

	public bool isDefaultNamespace(java.lang.String arg0)
	{
		bool ret = isDefaultNamespace_mid36.CallBoolean(this, new object[]{arg0});
		return ret;
	}

	public bool isEqualNode(Node arg0)
	{
		bool ret = isEqualNode_mid37.CallBoolean(this, new object[]{arg0});
		return ret;
	}

	public bool isSameNode(Node arg0)
	{
		bool ret = isSameNode_mid38.CallBoolean(this, new object[]{arg0});
		return ret;
	}

	/// <summary>
	/// Takes a prefix and returns its namespace URI; lookupPrefix below goes the other way, from
	/// URI to prefix.
	/// </summary>
	public java.lang.String lookupNamespaceURI(java.lang.String arg0)
	{
		java.lang.String ret = new java.lang.String(lookupNamespaceURI_mid39.CallObject(this, new object[]{arg0}));
		return ret;
	}

	public java.lang.String lookupPrefix(java.lang.String arg0)
	{
		java.lang.String ret = new java.lang.String(lookupPrefix_mid40.CallObject(this, new object[]{arg0}));
		return ret;
	}

	/// <summary>
	/// Argument order is the new node first, then the old node it replaces, as in the DOM standard;
	/// reversing them would swap their roles on the Java side.
	/// </summary>
	public Node replaceChild(Node arg0, Node arg1)
	{
		NodeJNIImpl ret = new NodeJNIImpl(replaceChild_mid41.CallObject(this, new object[]{arg0, arg1}));
		return ret;
	}

	public void setPrefix(java.lang.String arg0)
	{
		setPrefix_mid42.CallVoid(this, new object[]{arg0});
	}

	/// <summary>
	/// Under the DOM standard, for character data this replaces the whole text, the same as
	/// setData.
	/// </summary>
	public void setTextContent(java.lang.String arg0)
	{
		setTextContent_mid43.CallVoid(this, new object[]{arg0});
	}

	/// <summary>
	/// Packs key, data and handler in descriptor order. Under the DOM standard, the Java call
	/// returns the data previously stored under that key, which is wrapped here as a plain
	/// java.lang.Object.
	/// </summary>
	public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2)
	{
		java.lang.Object ret = new java.lang.Object(setUserData_mid44.CallObject(this, new object[]{arg0, arg1, arg2}));
		return ret;
	}

	}
}
