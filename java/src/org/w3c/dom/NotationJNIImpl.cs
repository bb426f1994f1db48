/*
 * Exposes a Java org.w3c.dom.Notation object to C# by forwarding each Notation and Node member
 * across JNI to the wrapped Java instance. The static constructor resolves the Java interface and
 * every method ID once, by name and JNI descriptor, and stores them in static fields. Each
 * instance method then calls its matching cached ID with this object as the receiver. Primitive
 * results come back directly, while object results are wrapped in a fresh C# wrapper on every
 * call. The wrapper therefore holds no DOM state of its own, and all reads and writes reach the
 * Java side.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom {
	public sealed class NotationJNIImpl : global::java.lang.Object, Notation, Node {
		/// <summary>
		/// Wraps an existing Java reference without checking that it implements Notation; every
		/// later call is made against whatever object it holds.
		/// </summary>
		public NotationJNIImpl(JObject other) : base(other) { }

		/// <summary>
		/// Cached method IDs, one per forwarded Java method, all filled by the static constructor
		/// before any instance can exist.
		/// </summary>
		static JMethod getPublicId_mid0;
		static JMethod getSystemId_mid1;
		static JMethod normalize_mid2;
		static JMethod isSupported_mid3;
		static JMethod getAttributes_mid4;
		static JMethod removeChild_mid5;
		static JMethod getLocalName_mid6;
		static JMethod appendChild_mid7;
		static JMethod setNodeValue_mid8;
		static JMethod cloneNode_mid9;
		static JMethod compareDocumentPosition_mid10;
		static JMethod getBaseURI_mid11;
		static JMethod getChildNodes_mid12;
		static JMethod getFeature_mid13;
		static JMethod getFirstChild_mid14;
		static JMethod getLastChild_mid15;
		static JMethod getNamespaceURI_mid16;
		static JMethod getNextSibling_mid17;
		static JMethod getNodeName_mid18;
		static JMethod getNodeType_mid19;
		static JMethod getNodeValue_mid20;
		static JMethod getOwnerDocument_mid21;
		static JMethod getParentNode_mid22;
		static JMethod getPrefix_mid23;
		static JMethod getPreviousSibling_mid24;
		static JMethod getTextContent_mid25;
		static JMethod getUserData_mid26;
		static JMethod hasAttributes_mid27;
		static JMethod hasChildNodes_mid28;
		static JMethod insertBefore_mid29;
		static JMethod isDefaultNamespace_mid30;
		static JMethod isEqualNode_mid31;
		static JMethod isSameNode_mid32;
		static JMethod lookupNamespaceURI_mid33;
		static JMethod lookupPrefix_mid34;
		static JMethod replaceChild_mid35;
		static JMethod setPrefix_mid36;
		static JMethod setTextContent_mid37;
		static JMethod setUserData_mid38;
		/// <summary>
		/// Runs once before the type is first used. clazz must be assigned first because each
		/// GetMethod lookup goes through it. Descriptors use JNI syntax: for example,
		/// "(Ljava/lang/String;Ljava/lang/String;)Z" means two String parameters returning boolean.
		/// Lookups are made on the Notation interface rather than a concrete class, so the same IDs
		/// serve any Java object that implements it.
		/// </summary>
		static NotationJNIImpl() {
			clazz = JClass.ForName("org/w3c/dom/Notation");
			getPublicId_mid0 = clazz.GetMethod("getPublicId", "()Ljava/lang/String;");
			getSystemId_mid1 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
			normalize_mid2 = clazz.GetMethod("normalize", "()V");
			isSupported_mid3 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid4 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid5 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid6 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid7 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid8 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			cloneNode_mid9 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			compareDocumentPosition_mid10 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid11 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid12 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			getFeature_mid13 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid14 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid15 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid16 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid17 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid18 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			getNodeType_mid19 = clazz.GetMethod("getNodeType", "()S");
			getNodeValue_mid20 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
			getOwnerDocument_mid21 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
			getParentNode_mid22 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
			getPrefix_mid23 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
			getPreviousSibling_mid24 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
			getTextContent_mid25 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
			getUserData_mid26 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid27 = clazz.GetMethod("hasAttributes", "()Z");
			hasChildNodes_mid28 = clazz.GetMethod("hasChildNodes", "()Z");
			insertBefore_mid29 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid30 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid31 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid32 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid33 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid34 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid35 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid36 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid37 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			setUserData_mid38 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}

		/// <summary>
		/// Resolved Java interface, assigned in the static constructor and handed out through the
		/// JClass property.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz;
		public static JClass JClass {
			get {
				return clazz;
			}
		}

		// String getPublicId()
		public global::java.lang.String getPublicId() {
			// Builds a new String wrapper around the returned reference on each call; nothing is
			// cached, so repeated calls re-read the Java object.
			global::java.lang.String ret = 
				new global::java.lang.String(getPublicId_mid0.CallObject(this));
			return ret;
		}

		// String getSystemId()
		public global::java.lang.String getSystemId() {
			global::java.lang.String ret = 
				new global::java.lang.String(getSystemId_mid1.CallObject(this));
			return ret;
		}

		// NamedNodeMap getAttributes()
		public NamedNodeMap getAttributes() {
			// Handed back through the NamedNodeMap interface but always built as the
			// NamedNodeMapJNIImpl wrapper.
			NamedNodeMapJNIImpl ret = 
				new NamedNodeMapJNIImpl(getAttributes_mid4.CallObject(this));
			return ret;
		}


		/// <summary>
		/// Primitive results need no wrapping: CallBoolean yields the Java boolean directly as a C#
		/// bool.
		/// </summary>
		public bool hasAttributes() {
			bool ret = 
				hasAttributes_mid27.CallBoolean(this);
			return ret;
		}

		public bool hasChildNodes() {
			bool ret = 
				hasChildNodes_mid28.CallBoolean(this);
			return ret;
		}

		/// <summary>
		/// arg0 is passed to Java as-is. The returned node is always wrapped as NodeJNIImpl,
		/// whatever kind of node Java returns, and it is a different C# object from arg0 even when
		/// Java hands back that same node.
		/// </summary>
		public Node removeChild(Node arg0) {
			Node ret =
				new NodeJNIImpl(removeChild_mid5.CallObject(this, arg0));
			return ret;
		}

		public Node appendChild(Node arg0) {
			Node ret =
				new NodeJNIImpl(appendChild_mid7.CallObject(this, arg0));
			return ret;
		}

		/// <summary>
		/// Argument order follows the Java method: arg0 is the node to insert and arg1 is the
		/// existing child it goes before.
		/// </summary>
		public Node insertBefore(Node arg0, Node arg1) {
			Node ret =
				new NodeJNIImpl(insertBefore_mid29.CallObject(this, arg0, arg1));
			return ret;
		}

		/// <summary>
		/// Follows the Java order: arg0 is the replacement node and arg1 is the child being
		/// replaced. The removed child comes back in a new NodeJNIImpl.
		/// </summary>
		public Node replaceChild(Node arg0, Node arg1) {
			Node ret =
				new NodeJNIImpl(replaceChild_mid35.CallObject(this, arg0, arg1));
			return ret;
		}

		/// <summary>
		/// Returns the Java short unchanged; it is a bitmask of document-position flags, so test
		/// individual bits instead of comparing for equality.
		/// </summary>
		public short compareDocumentPosition(Node arg0) {
			short ret = 
				compareDocumentPosition_mid10.CallShort(this, arg0);
			return ret;
		}

		// NodeList getChildNodes()
		public NodeList getChildNodes() {
			NodeListJNIImpl ret = 
				new NodeListJNIImpl(getChildNodes_mid12.CallObject(this));
			return ret;
		}

		// Node getFirstChild()
		public Node getFirstChild() {
			// Navigation results are new wrappers on every call, so two calls never return the
			// same C# object. Compare nodes with isSameNode, not by C# reference.
			NodeJNIImpl ret = 
				new NodeJNIImpl(getFirstChild_mid14.CallObject(this));
			return ret;
		}

		// Node getLastChild()
		public Node getLastChild() {
			NodeJNIImpl ret = 
				new NodeJNIImpl(getLastChild_mid15.CallObject(this));
			return ret;
		}

		// Node getNextSibling()
		public Node getNextSibling() {
			NodeJNIImpl ret = 
				new NodeJNIImpl(getNextSibling_mid17.CallObject(this));
			return ret;
		}

		// Node getPreviousSibling()
		public Node getPreviousSibling() {
			NodeJNIImpl ret = 
				new NodeJNIImpl(getPreviousSibling_mid24.CallObject(this));
			return ret;
		}

		// Node getParentNode()
		public Node getParentNode() {
			NodeJNIImpl ret = 
				new NodeJNIImpl(getParentNode_mid22.CallObject(this));
			return ret;
		}

		// String getNodeName()
		public global::java.lang.String getNodeName() {
			global::java.lang.String ret = 
				new global::java.lang.String(getNodeName_mid18.CallObject(this));
			return ret;
		}

		// short getNodeType()
		public short getNodeType() {
			// Raw Java short node-type code; for a Notation the DOM standard fixes it at 12.
			short ret = 
				getNodeType_mid19.CallShort(this);
			return ret;
		}

		// Document getOwnerDocument()
		public Document getOwnerDocument() {
			// Wrapped as DocumentJNIImpl, exposed through the Document interface.
			DocumentJNIImpl ret = 
				new DocumentJNIImpl(getOwnerDocument_mid21.CallObject(this));
			return ret;
		}
		// String getBaseURI()
		public global::java.lang.String getBaseURI() {
			global::java.lang.String ret = 
				new global::java.lang.String(getBaseURI_mid11.CallObject(this));
			return ret;
		}

		/// <summary>
		/// arg0 is the deep-copy flag, sent as the Java boolean that the "(Z)" descriptor expects.
		/// </summary>
		public Node cloneNode(bool arg0) {
			Node ret =
				new NodeJNIImpl(cloneNode_mid9.CallObject(this, arg0));
			return ret;
		}


		/// <summary>
		/// Void call: any merging of text children happens entirely on the Java side.
		/// </summary>
		public void normalize() {
			normalize_mid2.CallVoid(this);
		}


		// String getLocalName()
		public global::java.lang.String getLocalName() {
			global::java.lang.String ret = 
				new global::java.lang.String(getLocalName_mid6.CallObject(this));
			return ret;
		}

		// String getNodeValue()
		public global::java.lang.String getNodeValue() {
			global::java.lang.String ret = 
				new global::java.lang.String(getNodeValue_mid20.CallObject(this));
			return ret;
		}

		/// <summary>
		/// Writes through to the Java node; the wrapper keeps no copy, so the next getNodeValue
		/// shows whatever Java stored.
		/// </summary>
		public void setNodeValue(global::java.lang.String arg0) {
			setNodeValue_mid8.CallVoid(this, arg0);
		}


		/// <summary>
		/// arg0 and arg1 are the feature name and version, forwarded unchanged; the answer comes
		/// from the Java DOM implementation.
		/// </summary>
		public bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1) {
			bool ret = 
				isSupported_mid3.CallBoolean(this, arg0, arg1);
			return ret;
		}


		// String getNamespaceURI()
		public global::java.lang.String getNamespaceURI() {
			global::java.lang.String ret = 
				new global::java.lang.String(getNamespaceURI_mid16.CallObject(this));
			return ret;
		}


		// String getPrefix()
		public global::java.lang.String getPrefix() {
			global::java.lang.String ret = 
				new global::java.lang.String(getPrefix_mid23.CallObject(this));
			return ret;
		}

		/// <summary>
		/// Forwarded as-is; any DOM exception for an invalid prefix arises in the Java call.
		/// </summary>
		public void setPrefix(global::java.lang.String arg0) {
			setPrefix_mid36.CallVoid(this, arg0);
		}


		// String getTextContent()
		public global::java.lang.String getTextContent() {
			global::java.lang.String ret = 
				new global::java.lang.String(getTextContent_mid25.CallObject(this));
			return ret;
		}

		public void setTextContent(global::java.lang.String arg0) {
			setTextContent_mid37.CallVoid(this, arg0);
		}


		/// <summary>
		/// The reliable identity test between wrappers, since separate wrappers for one Java node
		/// are distinct C# objects.
		/// </summary>
		public bool isSameNode(Node arg0) {
			bool ret = 
				isSameNode_mid32.CallBoolean(this, arg0);
			return ret;
		}


		/// <summary>
		/// Resolves a namespace URI (arg0) to a prefix in Java; the result is wrapped in a new
		/// String on each call.
		/// </summary>
		public global::java.lang.String lookupPrefix(global::java.lang.String arg0) {
			global::java.lang.String ret = 
				new global::java.lang.String(lookupPrefix_mid34.CallObject(this, arg0));
			return ret;
		}


		public bool isDefaultNamespace(global::java.lang.String arg0) {
			bool ret = 
				isDefaultNamespace_mid30.CallBoolean(this, arg0);
			return ret;
		}


		public global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0) {
			global::java.lang.String ret = 
				new global::java.lang.String(lookupNamespaceURI_mid33.CallObject(this, arg0));
			return ret;
		}


		/// <summary>
		/// Structural equality is decided in Java, unlike isSameNode, which tests identity.
		/// </summary>
		public bool isEqualNode(Node arg0) {
			bool ret = 
				isEqualNode_mid31.CallBoolean(this, arg0);
			return ret;
		}


		/// <summary>
		/// Whatever class the Java result has, it comes back wrapped only as a plain
		/// java.lang.Object.
		/// </summary>
		public global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1) {
			global::java.lang.Object ret = 
				new global::java.lang.Object(getFeature_mid13.CallObject(this, arg0, arg1));
			return ret;
		}


		/// <summary>
		/// arg0 is the key, arg1 the value and arg2 the handler Java notifies when the node is
		/// cloned, imported, deleted or renamed. The value previously stored under the key is
		/// returned, wrapped as a plain java.lang.Object.
		/// </summary>
		public global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, UserDataHandler arg2) {
			global::java.lang.Object ret = 
				new global::java.lang.Object(setUserData_mid38.CallObject(this, arg0, arg1, arg2));
			return ret;
		}

		/// <summary>
		/// Reads back what setUserData stored under key arg0, again wrapped as a plain
		/// java.lang.Object.
		/// </summary>
		public global::java.lang.Object getUserData(global::java.lang.String arg0) {
			global::java.lang.Object ret = 
				new global::java.lang.Object(getUserData_mid26.CallObject(this, arg0));
			return ret;
		}
	}
}
