/*
 * Exposes a Java DOM text node to C# code through the Caffeine.Jni bridge. When the type is first
 * used, its static constructor looks up the Java interface org/w3c/dom/Text and resolves one
 * method handle per wrapped operation, using each method's name and JNI type descriptor. Every
 * instance method then invokes the matching handle on the wrapped Java object. It passes the C#
 * arguments in descriptor order and picks the Call variant that fits the Java return type. Object
 * results are wrapped in a new C# proxy, such as TextJNIImpl, NodeJNIImpl or java.lang.String. The
 * method handles are shared by all instances and never change after the static constructor runs.
 */
namespace org.w3c.dom
{
	using System;
	using Caffeine.Jni;

	/// <summary>
	/// Proxies one Java object through the Text interface by holding the object reference it
	/// receives in its constructor. It has no C# state of its own; every call goes to the Java
	/// side.
	/// </summary>
	public sealed class TextJNIImpl : java.lang.Object, Text
	{
		/// <summary>
		/// Handle to the Java interface org/w3c/dom/Text, from which all the method handles below
		/// are resolved.
		/// </summary>
		private static readonly JClass clazz;
		/// <summary>
		/// One cached method handle per wrapped Java method, assigned once in the static
		/// constructor. The numeric suffix only keeps the names distinct.
		/// </summary>
		private static readonly JMethod getWholeText_mid0;
		private static readonly JMethod isElementContentWhitespace_mid1;
		private static readonly JMethod replaceWholeText_mid2;
		private static readonly JMethod splitText_mid3;
		private static readonly JMethod getLength_mid4;
		private static readonly JMethod getData_mid5;
		private static readonly JMethod setData_mid6;
		private static readonly JMethod replaceData_mid7;
		private static readonly JMethod appendData_mid8;
		private static readonly JMethod deleteData_mid9;
		private static readonly JMethod insertData_mid10;
		private static readonly JMethod substringData_mid11;
		private static readonly JMethod normalize_mid12;
		private static readonly JMethod isSupported_mid13;
		private static readonly JMethod getAttributes_mid14;
		private static readonly JMethod removeChild_mid15;
		private static readonly JMethod getLocalName_mid16;
		private static readonly JMethod appendChild_mid17;
		private static readonly JMethod setNodeValue_mid18;
		private static readonly JMethod cloneNode_mid19;
		private static readonly JMethod compareDocumentPosition_mid20;
		private static readonly JMethod getBaseURI_mid21;
		private static readonly JMethod getChildNodes_mid22;
		private static readonly JMethod getFeature_mid23;
		private static readonly JMethod getFirstChild_mid24;
		private static readonly JMethod getLastChild_mid25;
		private static readonly JMethod getNamespaceURI_mid26;
		private static readonly JMethod getNextSibling_mid27;
		private static readonly JMethod getNodeName_mid28;
		private static readonly JMethod getNodeType_mid29;
		private static readonly JMethod getNodeValue_mid30;
		private static readonly JMethod getOwnerDocument_mid31;
		private static readonly JMethod getParentNode_mid32;
		private static readonly JMethod getPrefix_mid33;
		private static readonly JMethod getPreviousSibling_mid34;
		private static readonly JMethod getTextContent_mid35;
		private static readonly JMethod getUserData_mid36;
		private static readonly JMethod hasAttributes_mid37;
		private static readonly JMethod hasChildNodes_mid38;
		private static readonly JMethod insertBefore_mid39;
		private static readonly JMethod isDefaultNamespace_mid40;
		private static readonly JMethod isEqualNode_mid41;
		private static readonly JMethod isSameNode_mid42;
		private static readonly JMethod lookupNamespaceURI_mid43;
		private static readonly JMethod lookupPrefix_mid44;
		private static readonly JMethod replaceChild_mid45;
		private static readonly JMethod setPrefix_mid46;
		private static readonly JMethod setTextContent_mid47;
		private static readonly JMethod setUserData_mid48;

		/// <summary>
		/// Resolves the class and every method handle before any instance method can run, so that
		/// calls do not repeat the lookup. If a name or descriptor here does not match the Java
		/// interface, the matching wrapper cannot work.
		/// </summary>
		static TextJNIImpl()
		{
			// Uses the JNI slash-separated class name, not the dotted Java form.
			clazz = JClass.ForName("org/w3c/dom/Text");
			// The descriptor "()Ljava/lang/String;" means no parameters and a java.lang.String
			// result, so the wrapper uses CallObject.
			getWholeText_mid0 = clazz.GetMethod("getWholeText", "()Ljava/lang/String;");
			isElementContentWhitespace_mid1 = clazz.GetMethod("isElementContentWhitespace", "()Z");
			replaceWholeText_mid2 = clazz.GetMethod("replaceWholeText", "(Ljava/lang/String;)Lorg/w3c/dom/Text;");
			splitText_mid3 = clazz.GetMethod("splitText", "(I)Lorg/w3c/dom/Text;");
			getLength_mid4 = clazz.GetMethod("getLength", "()I");
			getData_mid5 = clazz.GetMethod("getData", "()Ljava/lang/String;");
			setData_mid6 = clazz.GetMethod("setData", "(Ljava/lang/String;)V");
			// "(IILjava/lang/String;)V" reads as int, int, String returning void, so replaceData
			// must pass its three arguments in exactly that order and use CallVoid.
			replaceData_mid7 = clazz.GetMethod("replaceData", "(IILjava/lang/String;)V");
			appendData_mid8 = clazz.GetMethod("appendData", "(Ljava/lang/String;)V");
			deleteData_mid9 = clazz.GetMethod("deleteData", "(II)V");
			insertData_mid10 = clazz.GetMethod("insertData", "(ILjava/lang/String;)V");
			substringData_mid11 = clazz.GetMethod("substringData", "(II)Ljava/lang/String;");
			normalize_mid12 = clazz.GetMethod("normalize", "()V");
			isSupported_mid13 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid14 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid15 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid16 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid17 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid18 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			cloneNode_mid19 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// The trailing S is a Java short, which is why compareDocumentPosition reads its
			// result with CallShort.
			compareDocumentPosition_mid20 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid21 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid22 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			getFeature_mid23 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid24 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid25 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid26 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid27 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid28 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			getNodeType_mid29 = clazz.GetMethod("getNodeType", "()S");
			getNodeValue_mid30 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
			getOwnerDocument_mid31 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
			getParentNode_mid32 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
			getPrefix_mid33 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
			getPreviousSibling_mid34 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
			getTextContent_mid35 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
			getUserData_mid36 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid37 = clazz.GetMethod("hasAttributes", "()Z");
			hasChildNodes_mid38 = clazz.GetMethod("hasChildNodes", "()Z");
			insertBefore_mid39 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid40 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid41 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid42 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid43 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid44 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid45 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid46 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid47 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			// Three parameters, String, Object and UserDataHandler, with an Object result; the
			// wrapper passes arg0, arg1 and arg2 in this order.
			setUserData_mid48 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}
		
		/// <summary>
		/// Wraps an existing Java object by handing it to the base class. The caller must supply an
		/// object that implements org/w3c/dom/Text, because every method handle was resolved
		/// against that interface.
		/// </summary>
		public TextJNIImpl(JObject other) : base(other)
		{
			
		}
		
		/// <summary>
		/// Gives callers the resolved Java class handle without exposing the private field.
		/// </summary>
		public static JClass JClass
		{
			get { return clazz; }
		}

		/// <summary>
		/// Wraps the returned Java string reference in a new C# java.lang.String proxy on every
		/// call, so two calls give two distinct proxy objects.
		/// </summary>
		public global::java.lang.String getWholeText()
		{
			global::java.lang.String __ret = new global::java.lang.String(getWholeText_mid0.CallObject(this));
			return __ret;
		}
		/// <summary>
		/// Reads the Java boolean directly with CallBoolean, so no wrapper object is created.
		/// </summary>
		public bool isElementContentWhitespace()
		{
			bool __ret = isElementContentWhitespace_mid1.CallBoolean(this);
			return __ret;
		}
		/// <summary>
		/// The Java result is declared as Text, so it is wrapped as TextJNIImpl rather than as a
		/// generic Node proxy.
		/// </summary>
		public global::org.w3c.dom.Text replaceWholeText(global::java.lang.String arg0)
		{
			global::org.w3c.dom.Text __ret = new global::org.w3c.dom.TextJNIImpl(replaceWholeText_mid2.CallObject(this, arg0));
			return __ret;
		}
		/// <summary>
		/// The int offset goes straight to Java. Under the DOM standard the Java side splits this
		/// node at that offset and returns the new node holding the rest. For example, with data
		/// "abcdef" and offset 2, this node keeps "ab" and the returned Text holds "cdef".
		/// </summary>
		public global::org.w3c.dom.Text splitText(int arg0)
		{
			global::org.w3c.dom.Text __ret = new global::org.w3c.dom.TextJNIImpl(splitText_mid3.CallObject(this, arg0));
			return __ret;
		}
		/// <summary>
		/// Returns the Java int directly from CallInt.
		/// </summary>
		public int getLength()
		{
			int __ret = getLength_mid4.CallInt(this);
			return __ret;
		}
		public global::java.lang.String getData()
		{
			global::java.lang.String __ret = new global::java.lang.String(getData_mid5.CallObject(this));
			return __ret;
		}
		public void setData(global::java.lang.String arg0)
		{
			setData_mid6.CallVoid(this, arg0);
		}
		/// <summary>
		/// Forwards offset, count and replacement string unchanged. Any range checking happens on
		/// the Java side.
		/// </summary>
		public void replaceData(int arg0, int arg1, global::java.lang.String arg2)
		{
			replaceData_mid7.CallVoid(this, arg0, arg1, arg2);
		}
		public void appendData(global::java.lang.String arg0)
		{
			appendData_mid8.CallVoid(this, arg0);
		}
		/// <summary>
		/// Both ints are passed as offset then count, matching the "(II)V" descriptor.
		/// </summary>
		public void deleteData(int arg0, int arg1)
		{
			deleteData_mid9.CallVoid(this, arg0, arg1);
		}
		public void insertData(int arg0, global::java.lang.String arg1)
		{
			insertData_mid10.CallVoid(this, arg0, arg1);
		}
		/// <summary>
		/// Takes the same offset and count pair as deleteData, but returns the selected text
		/// wrapped as a java.lang.String proxy.
		/// </summary>
		public global::java.lang.String substringData(int arg0, int arg1)
		{
			global::java.lang.String __ret = new global::java.lang.String(substringData_mid11.CallObject(this, arg0, arg1));
			return __ret;
		}
		public void normalize()
		{
			normalize_mid12.CallVoid(this);
		}
		public bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			bool __ret = isSupported_mid13.CallBoolean(this, arg0, arg1);
			return __ret;
		}
		/// <summary>
		/// Wraps the result in NamedNodeMapJNIImpl, the proxy type matching the descriptor's
		/// NamedNodeMap return.
		/// </summary>
		public global::org.w3c.dom.NamedNodeMap getAttributes()
		{
			global::org.w3c.dom.NamedNodeMap __ret = new global::org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid14.CallObject(this));
			return __ret;
		}
		/// <summary>
		/// The returned node is wrapped as NodeJNIImpl whatever its actual Java subtype. Callers
		/// see only the Node interface, even if the removed child is an Element or a Text. The same
		/// applies to every wrapper below that returns Node.
		/// </summary>
		public global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0)
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(removeChild_mid15.CallObject(this, arg0));
			return __ret;
		}
		public global::java.lang.String getLocalName()
		{
			global::java.lang.String __ret = new global::java.lang.String(getLocalName_mid16.CallObject(this));
			return __ret;
		}
		public global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0)
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(appendChild_mid17.CallObject(this, arg0));
			return __ret;
		}
		public void setNodeValue(global::java.lang.String arg0)
		{
			setNodeValue_mid18.CallVoid(this, arg0);
		}
		/// <summary>
		/// The C# bool arrives as the Java boolean parameter of "(Z)Lorg/w3c/dom/Node;".
		/// </summary>
		public global::org.w3c.dom.Node cloneNode(bool arg0)
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(cloneNode_mid19.CallObject(this, arg0));
			return __ret;
		}
		/// <summary>
		/// Returns the Java short result as is. Under the DOM standard it is a bit mask, so callers
		/// combine and test flags rather than compare against a single value.
		/// </summary>
		public short compareDocumentPosition(global::org.w3c.dom.Node arg0)
		{
			short __ret = compareDocumentPosition_mid20.CallShort(this, arg0);
			return __ret;
		}
		public global::java.lang.String getBaseURI()
		{
			global::java.lang.String __ret = new global::java.lang.String(getBaseURI_mid21.CallObject(this));
			return __ret;
		}
		public global::org.w3c.dom.NodeList getChildNodes()
		{
			global::org.w3c.dom.NodeList __ret = new global::org.w3c.dom.NodeListJNIImpl(getChildNodes_mid22.CallObject(this));
			return __ret;
		}
		/// <summary>
		/// The result is wrapped as a plain java.lang.Object proxy, so callers need to recast it to
		/// reach any richer interface.
		/// </summary>
		public global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			global::java.lang.Object __ret = new global::java.lang.Object(getFeature_mid23.CallObject(this, arg0, arg1));
			return __ret;
		}
		public global::org.w3c.dom.Node getFirstChild()
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getFirstChild_mid24.CallObject(this));
			return __ret;
		}
		public global::org.w3c.dom.Node getLastChild()
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getLastChild_mid25.CallObject(this));
			return __ret;
		}
		public global::java.lang.String getNamespaceURI()
		{
			global::java.lang.String __ret = new global::java.lang.String(getNamespaceURI_mid26.CallObject(this));
			return __ret;
		}
		public global::org.w3c.dom.Node getNextSibling()
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getNextSibling_mid27.CallObject(this));
			return __ret;
		}
		public global::java.lang.String getNodeName()
		{
			global::java.lang.String __ret = new global::java.lang.String(getNodeName_mid28.CallObject(this));
			return __ret;
		}
		/// <summary>
		/// CallShort matches the "()S" descriptor. The value is the DOM node-type code.
		/// </summary>
		public short getNodeType()
		{
			short __ret = getNodeType_mid29.CallShort(this);
			return __ret;
		}
		public global::java.lang.String getNodeValue()
		{
			global::java.lang.String __ret = new global::java.lang.String(getNodeValue_mid30.CallObject(this));
			return __ret;
		}
		/// <summary>
		/// Wrapped as DocumentJNIImpl, the proxy for the Document return type in the descriptor.
		/// </summary>
		public global::org.w3c.dom.Document getOwnerDocument()
		{
			global::org.w3c.dom.Document __ret = new global::org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid31.CallObject(this));
			return __ret;
		}
		public global::org.w3c.dom.Node getParentNode()
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getParentNode_mid32.CallObject(this));
			return __ret;
		}
		public global::java.lang.String getPrefix()
		{
			global::java.lang.String __ret = new global::java.lang.String(getPrefix_mid33.CallObject(this));
			return __ret;
		}
		public global::org.w3c.dom.Node getPreviousSibling()
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid34.CallObject(this));
			return __ret;
		}
		public global::java.lang.String getTextContent()
		{
			global::java.lang.String __ret = new global::java.lang.String(getTextContent_mid35.CallObject(this));
			return __ret;
		}
		/// <summary>
		/// Like getFeature, this wraps the stored value as a plain java.lang.Object proxy, whatever
		/// its Java type.
		/// </summary>
		public global::java.lang.Object getUserData(global::java.lang.String arg0)
		{
			global::java.lang.Object __ret = new global::java.lang.Object(getUserData_mid36.CallObject(this, arg0));
			return __ret;
		}
		public bool hasAttributes()
		{
			bool __ret = hasAttributes_mid37.CallBoolean(this);
			return __ret;
		}
		public bool hasChildNodes()
		{
			bool __ret = hasChildNodes_mid38.CallBoolean(this);
			return __ret;
		}
		/// <summary>
		/// Arguments go to Java as new child then reference child, the order fixed by the
		/// descriptor. The inserted node comes back wrapped as NodeJNIImpl.
		/// </summary>
		public global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(insertBefore_mid39.CallObject(this, arg0, arg1));
			return __ret;
		}
		public bool isDefaultNamespace(global::java.lang.String arg0)
		{
			bool __ret = isDefaultNamespace_mid40.CallBoolean(this, arg0);
			return __ret;
		}
		public bool isEqualNode(global::org.w3c.dom.Node arg0)
		{
			bool __ret = isEqualNode_mid41.CallBoolean(this, arg0);
			return __ret;
		}
		public bool isSameNode(global::org.w3c.dom.Node arg0)
		{
			bool __ret = isSameNode_mid42.CallBoolean(this, arg0);
			return __ret;
		}
		public global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0)
		{
			global::java.lang.String __ret = new global::java.lang.String(lookupNamespaceURI_mid43.CallObject(this, arg0));
			return __ret;
		}
		public global::java.lang.String lookupPrefix(global::java.lang.String arg0)
		{
			global::java.lang.String __ret = new global::java.lang.String(lookupPrefix_mid44.CallObject(this, arg0));
			return __ret;
		}
		/// <summary>
		/// arg0 is the new child and arg1 the child being replaced, passed in descriptor order. The
		/// Java result is wrapped as a generic NodeJNIImpl.
		/// </summary>
		public global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(replaceChild_mid45.CallObject(this, arg0, arg1));
			return __ret;
		}
		public void setPrefix(global::java.lang.String arg0)
		{
			setPrefix_mid46.CallVoid(this, arg0);
		}
		public void setTextContent(global::java.lang.String arg0)
		{
			setTextContent_mid47.CallVoid(this, arg0);
		}
		/// <summary>
		/// Forwards key, data and handler to Java, then wraps the returned Java object in a plain
		/// java.lang.Object proxy. Under the DOM standard that object is the value previously
		/// stored under the same key.
		/// </summary>
		public global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2)
		{
			global::java.lang.Object __ret = new global::java.lang.Object(setUserData_mid48.CallObject(this, arg0, arg1, arg2));
			return __ret;
		}
	}
}
