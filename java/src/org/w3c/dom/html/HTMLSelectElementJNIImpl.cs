/*
 * Wraps a Java object that implements org/w3c/dom/html/HTMLSelectElement so C# code can call its
 * methods through JNI. A static constructor resolves the Java class once and looks up one method
 * handle for each forwarded method, keyed by name and JNI type descriptor. Every instance method
 * then invokes its matching handle with this object as the receiver. Primitive results come back
 * directly through CallInt, CallBoolean or CallShort. Object results are wrapped in a new C#
 * wrapper of the matching type. Instances share only the read-only static handles, and the class
 * declares no instance fields of its own.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html
{
	/// <summary>
	/// Sealed wrapper that puts the select-specific members (options, selection, size, multiple)
	/// alongside the generic HTML element, element attribute and node tree members, all forwarded
	/// to Java in the same way.
	/// </summary>
	public sealed class HTMLSelectElementJNIImpl : java.lang.Object, HTMLSelectElement
	{
		/// <summary>
		/// Java class looked up by its slash-separated internal name. Every method handle below is
		/// resolved against it, so it must be assigned before any GetMethod call in the static
		/// constructor.
		/// </summary>
		private static readonly JClass clazz;
		/// <summary>
		/// One cached handle per forwarded Java method. The numeric suffix follows the order of
		/// lookups in the static constructor and means nothing else. The handles are static and
		/// readonly, so they are resolved once when the type initializes and shared by every
		/// instance.
		/// </summary>
		private static readonly JMethod add_mid0;
		private static readonly JMethod remove_mid1;
		private static readonly JMethod getLength_mid2;
		private static readonly JMethod getName_mid3;
		private static readonly JMethod getValue_mid4;
		private static readonly JMethod setName_mid5;
		private static readonly JMethod getType_mid6;
		private static readonly JMethod getSize_mid7;
		private static readonly JMethod setSize_mid8;
		private static readonly JMethod setValue_mid9;
		private static readonly JMethod getSelectedIndex_mid10;
		private static readonly JMethod focus_mid11;
		private static readonly JMethod setSelectedIndex_mid12;
		private static readonly JMethod getOptions_mid13;
		private static readonly JMethod getTabIndex_mid14;
		private static readonly JMethod blur_mid15;
		private static readonly JMethod getDisabled_mid16;
		private static readonly JMethod setDisabled_mid17;
		private static readonly JMethod setTabIndex_mid18;
		private static readonly JMethod getForm_mid19;
		private static readonly JMethod getMultiple_mid20;
		private static readonly JMethod setMultiple_mid21;
		/// <summary>
		/// From here on the handles cover the element attribute API: plain, namespace-qualified (NS
		/// suffix) and Attr-node forms of get, set, has and remove.
		/// </summary>
		private static readonly JMethod getId_mid22;
		private static readonly JMethod getClassName_mid23;
		private static readonly JMethod setId_mid24;
		private static readonly JMethod getTitle_mid25;
		private static readonly JMethod setTitle_mid26;
		private static readonly JMethod setClassName_mid27;
		private static readonly JMethod setLang_mid28;
		private static readonly JMethod setDir_mid29;
		private static readonly JMethod getDir_mid30;
		private static readonly JMethod getLang_mid31;
		private static readonly JMethod getAttribute_mid32;
		private static readonly JMethod setAttribute_mid33;
		private static readonly JMethod removeAttribute_mid34;
		private static readonly JMethod getAttributeNS_mid35;
		private static readonly JMethod getAttributeNode_mid36;
		private static readonly JMethod getAttributeNodeNS_mid37;
		private static readonly JMethod getElementsByTagName_mid38;
		private static readonly JMethod getElementsByTagNameNS_mid39;
		private static readonly JMethod getSchemaTypeInfo_mid40;
		private static readonly JMethod getTagName_mid41;
		private static readonly JMethod hasAttribute_mid42;
		private static readonly JMethod hasAttributeNS_mid43;
		/// <summary>
		/// From here on the handles belong to the node-level API: tree navigation, child mutation,
		/// namespaces, text content and user data.
		/// </summary>
		private static readonly JMethod removeAttributeNS_mid44;
		private static readonly JMethod removeAttributeNode_mid45;
		private static readonly JMethod setAttributeNS_mid46;
		private static readonly JMethod setAttributeNode_mid47;
		private static readonly JMethod setAttributeNodeNS_mid48;
		private static readonly JMethod setIdAttribute_mid49;
		private static readonly JMethod setIdAttributeNS_mid50;
		private static readonly JMethod setIdAttributeNode_mid51;
		private static readonly JMethod normalize_mid52;
		private static readonly JMethod isSupported_mid53;
		private static readonly JMethod getAttributes_mid54;
		private static readonly JMethod removeChild_mid55;
		private static readonly JMethod getLocalName_mid56;
		private static readonly JMethod appendChild_mid57;
		private static readonly JMethod setNodeValue_mid58;
		private static readonly JMethod cloneNode_mid59;
		private static readonly JMethod compareDocumentPosition_mid60;
		private static readonly JMethod getBaseURI_mid61;
		private static readonly JMethod getChildNodes_mid62;
		private static readonly JMethod getFeature_mid63;
		private static readonly JMethod getFirstChild_mid64;
		private static readonly JMethod getLastChild_mid65;
		private static readonly JMethod getNamespaceURI_mid66;
		private static readonly JMethod getNextSibling_mid67;
		private static readonly JMethod getNodeName_mid68;
		private static readonly JMethod getNodeType_mid69;
		private static readonly JMethod getNodeValue_mid70;
		private static readonly JMethod getOwnerDocument_mid71;
		private static readonly JMethod getParentNode_mid72;
		private static readonly JMethod getPrefix_mid73;
		private static readonly JMethod getPreviousSibling_mid74;
		private static readonly JMethod getTextContent_mid75;
		private static readonly JMethod getUserData_mid76;
		private static readonly JMethod hasAttributes_mid77;
		private static readonly JMethod hasChildNodes_mid78;
		private static readonly JMethod insertBefore_mid79;
		private static readonly JMethod isDefaultNamespace_mid80;
		private static readonly JMethod isEqualNode_mid81;
		private static readonly JMethod isSameNode_mid82;
		private static readonly JMethod lookupNamespaceURI_mid83;
		private static readonly JMethod lookupPrefix_mid84;
		private static readonly JMethod replaceChild_mid85;
		private static readonly JMethod setPrefix_mid86;
		private static readonly JMethod setTextContent_mid87;
		private static readonly JMethod setUserData_mid88;
		
		static HTMLSelectElementJNIImpl() {
			// The class has to be resolved first, because each GetMethod call below is made on it.
			clazz = JClass.ForName("org/w3c/dom/html/HTMLSelectElement");
			// Two HTMLElement arguments and a void return. add passes its two C# arguments in this
			// same order.
			add_mid0 = clazz.GetMethod("add", "(Lorg/w3c/dom/html/HTMLElement;Lorg/w3c/dom/html/HTMLElement;)V");
			remove_mid1 = clazz.GetMethod("remove", "(I)V");
			getLength_mid2 = clazz.GetMethod("getLength", "()I");
			getName_mid3 = clazz.GetMethod("getName", "()Ljava/lang/String;");
			getValue_mid4 = clazz.GetMethod("getValue", "()Ljava/lang/String;");
			setName_mid5 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
			getType_mid6 = clazz.GetMethod("getType", "()Ljava/lang/String;");
			getSize_mid7 = clazz.GetMethod("getSize", "()I");
			setSize_mid8 = clazz.GetMethod("setSize", "(I)V");
			setValue_mid9 = clazz.GetMethod("setValue", "(Ljava/lang/String;)V");
			getSelectedIndex_mid10 = clazz.GetMethod("getSelectedIndex", "()I");
			focus_mid11 = clazz.GetMethod("focus", "()V");
			setSelectedIndex_mid12 = clazz.GetMethod("setSelectedIndex", "(I)V");
			// The return type is HTMLCollection, which is why getOptions wraps its result in
			// HTMLCollectionJNIImpl.
			getOptions_mid13 = clazz.GetMethod("getOptions", "()Lorg/w3c/dom/html/HTMLCollection;");
			getTabIndex_mid14 = clazz.GetMethod("getTabIndex", "()I");
			blur_mid15 = clazz.GetMethod("blur", "()V");
			// ()Z returns a Java boolean, which getDisabled reads with CallBoolean.
			getDisabled_mid16 = clazz.GetMethod("getDisabled", "()Z");
			setDisabled_mid17 = clazz.GetMethod("setDisabled", "(Z)V");
			setTabIndex_mid18 = clazz.GetMethod("setTabIndex", "(I)V");
			getForm_mid19 = clazz.GetMethod("getForm", "()Lorg/w3c/dom/html/HTMLFormElement;");
			getMultiple_mid20 = clazz.GetMethod("getMultiple", "()Z");
			setMultiple_mid21 = clazz.GetMethod("setMultiple", "(Z)V");
			getId_mid22 = clazz.GetMethod("getId", "()Ljava/lang/String;");
			getClassName_mid23 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
			setId_mid24 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
			getTitle_mid25 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
			setTitle_mid26 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
			setClassName_mid27 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
			setLang_mid28 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
			setDir_mid29 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
			getDir_mid30 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
			getLang_mid31 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
			getAttribute_mid32 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
			setAttribute_mid33 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttribute_mid34 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
			getAttributeNS_mid35 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			getAttributeNode_mid36 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getAttributeNodeNS_mid37 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getElementsByTagName_mid38 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getElementsByTagNameNS_mid39 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getSchemaTypeInfo_mid40 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
			getTagName_mid41 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
			hasAttribute_mid42 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
			hasAttributeNS_mid43 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
			removeAttributeNS_mid44 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttributeNode_mid45 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNS_mid46 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			setAttributeNode_mid47 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNodeNS_mid48 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// Example: (Ljava/lang/String;Z)V reads as one String argument and one boolean
			// argument, returning void. This matches setIdAttribute(java.lang.String, bool).
			setIdAttribute_mid49 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
			setIdAttributeNS_mid50 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
			setIdAttributeNode_mid51 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
			normalize_mid52 = clazz.GetMethod("normalize", "()V");
			isSupported_mid53 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid54 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid55 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid56 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid57 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid58 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			cloneNode_mid59 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// S means a Java short, which is why compareDocumentPosition reads its result with
			// CallShort rather than CallInt.
			compareDocumentPosition_mid60 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid61 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid62 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			getFeature_mid63 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid64 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid65 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid66 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid67 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid68 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			getNodeType_mid69 = clazz.GetMethod("getNodeType", "()S");
			getNodeValue_mid70 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
			getOwnerDocument_mid71 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
			getParentNode_mid72 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
			getPrefix_mid73 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
			getPreviousSibling_mid74 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
			getTextContent_mid75 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
			getUserData_mid76 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid77 = clazz.GetMethod("hasAttributes", "()Z");
			hasChildNodes_mid78 = clazz.GetMethod("hasChildNodes", "()Z");
			insertBefore_mid79 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid80 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid81 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid82 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid83 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid84 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid85 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid86 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid87 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			// The longest descriptor here: three arguments (String, Object, UserDataHandler) and
			// an Object return. setUserData passes all three in this order.
			setUserData_mid88 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}
		
		/// <summary>
		/// Binds the wrapper to an existing Java object supplied by the caller. The base class is
		/// given that reference, and every wrapper method passes this as the receiver of its call.
		/// </summary>
		public HTMLSelectElementJNIImpl(JObject other) : base(other) {}
		
		/// <summary>
		/// Hides the inherited static JClass member, so reading JClass through this type yields the
		/// HTMLSelectElement class resolved in the static constructor.
		/// </summary>
		public static new JClass JClass { get { return clazz; } }
		
		public void add(org.w3c.dom.html.HTMLElement arg0, org.w3c.dom.html.HTMLElement arg1)
		{
			// Both elements are forwarded unchanged as the JNI arguments. Nothing is checked on
			// the C# side before the Java call.
			add_mid0.CallVoid(this, arg0, arg1);
		}
		
		public void remove(int arg0)
		{
			// The index goes to Java as an int, matching the (I)V descriptor. No range check is
			// made here.
			remove_mid1.CallVoid(this, arg0);
		}
		
		public int getLength()
		{
			// Primitive results need no wrapping; CallInt returns the Java int directly as a C#
			// int.
			return getLength_mid2.CallInt(this);
		}
		
		public java.lang.String getName()
		{
			// A string result arrives as an object reference and is wrapped in a new
			// java.lang.String, so two calls yield two distinct C# wrapper objects.
			return new java.lang.String(getName_mid3.CallObject(this));
		}
		
		public java.lang.String getValue()
		{
			return new java.lang.String(getValue_mid4.CallObject(this));
		}
		
		public void setName(java.lang.String arg0)
		{
			setName_mid5.CallVoid(this, arg0);
		}
		
		public java.lang.String getType()
		{
			return new java.lang.String(getType_mid6.CallObject(this));
		}
		
		public int getSize()
		{
			return getSize_mid7.CallInt(this);
		}
		
		public void setSize(int arg0)
		{
			setSize_mid8.CallVoid(this, arg0);
		}
		
		public void setValue(java.lang.String arg0)
		{
			setValue_mid9.CallVoid(this, arg0);
		}
		
		public int getSelectedIndex()
		{
			// The selected index is read through CallInt on every call. Nothing is cached on the
			// C# side, so each call reflects the Java object's current state.
			return getSelectedIndex_mid10.CallInt(this);
		}
		
		public void focus()
		{
			// focus and blur take no arguments and return nothing, so only the receiver is passed.
			focus_mid11.CallVoid(this);
		}
		
		public void setSelectedIndex(int arg0)
		{
			// The new index is sent as given; no check is made here.
			setSelectedIndex_mid12.CallVoid(this, arg0);
		}
		
		public org.w3c.dom.html.HTMLCollection getOptions()
		{
			// The collection is wrapped in HTMLCollectionJNIImpl so callers receive the C#
			// interface type. Each call builds a new wrapper.
			return new org.w3c.dom.html.HTMLCollectionJNIImpl(getOptions_mid13.CallObject(this));
		}
		
		public int getTabIndex()
		{
			return getTabIndex_mid14.CallInt(this);
		}
		
		public void blur()
		{
			blur_mid15.CallVoid(this);
		}
		
		public bool getDisabled()
		{
			// The Java boolean result arrives through CallBoolean as a C# bool, matching the ()Z
			// descriptor.
			return getDisabled_mid16.CallBoolean(this);
		}
		
		public void setDisabled(bool arg0)
		{
			// The C# bool is passed to match the (Z)V descriptor looked up for setDisabled.
			setDisabled_mid17.CallVoid(this, arg0);
		}
		
		public void setTabIndex(int arg0)
		{
			setTabIndex_mid18.CallVoid(this, arg0);
		}
		
		public org.w3c.dom.html.HTMLFormElement getForm()
		{
			// The form reference returned by Java is wrapped in a new HTMLFormElementJNIImpl.
			return new org.w3c.dom.html.HTMLFormElementJNIImpl(getForm_mid19.CallObject(this));
		}
		
		public bool getMultiple()
		{
			return getMultiple_mid20.CallBoolean(this);
		}
		
		public void setMultiple(bool arg0)
		{
			setMultiple_mid21.CallVoid(this, arg0);
		}
		
		public java.lang.String getId()
		{
			return new java.lang.String(getId_mid22.CallObject(this));
		}
		
		public java.lang.String getClassName()
		{
			return new java.lang.String(getClassName_mid23.CallObject(this));
		}
		
		public void setId(java.lang.String arg0)
		{
			setId_mid24.CallVoid(this, arg0);
		}
		
		public java.lang.String getTitle()
		{
			return new java.lang.String(getTitle_mid25.CallObject(this));
		}
		
		public void setTitle(java.lang.String arg0)
		{
			setTitle_mid26.CallVoid(this, arg0);
		}
		
		public void setClassName(java.lang.String arg0)
		{
			setClassName_mid27.CallVoid(this, arg0);
		}
		
		public void setLang(java.lang.String arg0)
		{
			setLang_mid28.CallVoid(this, arg0);
		}
		
		public void setDir(java.lang.String arg0)
		{
			setDir_mid29.CallVoid(this, arg0);
		}
		
		public java.lang.String getDir()
		{
			return new java.lang.String(getDir_mid30.CallObject(this));
		}
		
		public java.lang.String getLang()
		{
			return new java.lang.String(getLang_mid31.CallObject(this));
		}
		
		public java.lang.String getAttribute(java.lang.String arg0)
		{
			// The attribute name goes to Java as the single String argument. The result is wrapped
			// the same way as in the other string getters.
			return new java.lang.String(getAttribute_mid32.CallObject(this, arg0));
		}
		
		public void setAttribute(java.lang.String arg0, java.lang.String arg1)
		{
			setAttribute_mid33.CallVoid(this, arg0, arg1);
		}
		
		public void removeAttribute(java.lang.String arg0)
		{
			removeAttribute_mid34.CallVoid(this, arg0);
		}
		
		public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			// Following the DOM signature, arg0 is the namespace URI and arg1 the local name; both
			// are forwarded in that order.
			return new java.lang.String(getAttributeNS_mid35.CallObject(this, arg0, arg1));
		}
		
		public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
		{
			// Attr results are wrapped in AttrJNIImpl, the same wrapper used by the NS and
			// node-replacing variants below.
			return new org.w3c.dom.AttrJNIImpl(getAttributeNode_mid36.CallObject(this, arg0));
		}
		
		public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
		{
			return new org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid37.CallObject(this, arg0, arg1));
		}
		
		public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
		{
			// NodeList results, whether from tag-name searches or from getChildNodes, are wrapped
			// in NodeListJNIImpl.
			return new org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid38.CallObject(this, arg0));
		}
		
		public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
		{
			return new org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid39.CallObject(this, arg0, arg1));
		}
		
		public org.w3c.dom.TypeInfo getSchemaTypeInfo()
		{
			return new org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid40.CallObject(this));
		}
		
		public java.lang.String getTagName()
		{
			return new java.lang.String(getTagName_mid41.CallObject(this));
		}
		
		public bool hasAttribute(java.lang.String arg0)
		{
			return hasAttribute_mid42.CallBoolean(this, arg0);
		}
		
		public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			return hasAttributeNS_mid43.CallBoolean(this, arg0, arg1);
		}
		
		public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			removeAttributeNS_mid44.CallVoid(this, arg0, arg1);
		}
		
		public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)
		{
			// removeAttributeNode, setAttributeNode and setAttributeNodeNS each pass an Attr in
			// and wrap the Attr that Java returns.
			return new org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid45.CallObject(this, arg0));
		}
		
		public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		{
			// The three string arguments are forwarded in order, matching the three-String,
			// void-returning descriptor.
			setAttributeNS_mid46.CallVoid(this, arg0, arg1, arg2);
		}
		
		public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)
		{
			return new org.w3c.dom.AttrJNIImpl(setAttributeNode_mid47.CallObject(this, arg0));
		}
		
		public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)
		{
			return new org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid48.CallObject(this, arg0));
		}
		
		public void setIdAttribute(java.lang.String arg0, bool arg1)
		{
			// The bool flag travels as the trailing Z argument of the descriptor.
			setIdAttribute_mid49.CallVoid(this, arg0, arg1);
		}
		
		public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
		{
			setIdAttributeNS_mid50.CallVoid(this, arg0, arg1, arg2);
		}
		
		public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1)
		{
			setIdAttributeNode_mid51.CallVoid(this, arg0, arg1);
		}
		
		public void normalize()
		{
			normalize_mid52.CallVoid(this);
		}
		
		public bool isSupported(java.lang.String arg0, java.lang.String arg1)
		{
			return isSupported_mid53.CallBoolean(this, arg0, arg1);
		}
		
		public org.w3c.dom.NamedNodeMap getAttributes()
		{
			// The attribute map is wrapped in NamedNodeMapJNIImpl.
			return new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid54.CallObject(this));
		}
		
		public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
		{
			// Node results from tree methods are wrapped in the generic NodeJNIImpl, whatever kind
			// of node Java returns. Callers therefore see only the Node interface.
			return new org.w3c.dom.NodeJNIImpl(removeChild_mid55.CallObject(this, arg0));
		}
		
		public java.lang.String getLocalName()
		{
			return new java.lang.String(getLocalName_mid56.CallObject(this));
		}
		
		public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
		{
			return new org.w3c.dom.NodeJNIImpl(appendChild_mid57.CallObject(this, arg0));
		}
		
		public void setNodeValue(java.lang.String arg0)
		{
			setNodeValue_mid58.CallVoid(this, arg0);
		}
		
		public org.w3c.dom.Node cloneNode(bool arg0)
		{
			// The deep flag is the single boolean argument, and the clone comes back typed only as
			// Node.
			return new org.w3c.dom.NodeJNIImpl(cloneNode_mid59.CallObject(this, arg0));
		}
		
		public short compareDocumentPosition(org.w3c.dom.Node arg0)
		{
			// CallShort returns the Java short directly, so no wrapper is needed.
			return compareDocumentPosition_mid60.CallShort(this, arg0);
		}
		
		public java.lang.String getBaseURI()
		{
			return new java.lang.String(getBaseURI_mid61.CallObject(this));
		}
		
		public org.w3c.dom.NodeList getChildNodes()
		{
			return new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid62.CallObject(this));
		}
		
		public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
		{
			// The feature object is wrapped in a plain java.lang.Object, so callers get only that
			// base type.
			return new java.lang.Object(getFeature_mid63.CallObject(this, arg0, arg1));
		}
		
		public org.w3c.dom.Node getFirstChild()
		{
			return new org.w3c.dom.NodeJNIImpl(getFirstChild_mid64.CallObject(this));
		}
		
		public org.w3c.dom.Node getLastChild()
		{
			return new org.w3c.dom.NodeJNIImpl(getLastChild_mid65.CallObject(this));
		}
		
		public java.lang.String getNamespaceURI()
		{
			return new java.lang.String(getNamespaceURI_mid66.CallObject(this));
		}
		
		public org.w3c.dom.Node getNextSibling()
		{
			return new org.w3c.dom.NodeJNIImpl(getNextSibling_mid67.CallObject(this));
		}
		
		public java.lang.String getNodeName()
		{
			return new java.lang.String(getNodeName_mid68.CallObject(this));
		}
		
		public short getNodeType()
		{
			// The node type is a Java short (descriptor ()S), read with CallShort.
			return getNodeType_mid69.CallShort(this);
		}
		
		public java.lang.String getNodeValue()
		{
			return new java.lang.String(getNodeValue_mid70.CallObject(this));
		}
		
		public org.w3c.dom.Document getOwnerDocument()
		{
			// The owner document is wrapped in DocumentJNIImpl.
			return new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid71.CallObject(this));
		}
		
		public org.w3c.dom.Node getParentNode()
		{
			return new org.w3c.dom.NodeJNIImpl(getParentNode_mid72.CallObject(this));
		}
		
		public java.lang.String getPrefix()
		{
			return new java.lang.String(getPrefix_mid73.CallObject(this));
		}
		
		public org.w3c.dom.Node getPreviousSibling()
		{
			return new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid74.CallObject(this));
		}
		
		public java.lang.String getTextContent()
		{
			return new java.lang.String(getTextContent_mid75.CallObject(this));
		}
		
		public java.lang.Object getUserData(java.lang.String arg0)
		{
			// User data comes back as a plain java.lang.Object wrapper, the same as in getFeature
			// and setUserData.
			return new java.lang.Object(getUserData_mid76.CallObject(this, arg0));
		}
		
		public bool hasAttributes()
		{
			return hasAttributes_mid77.CallBoolean(this);
		}
		
		public bool hasChildNodes()
		{
			return hasChildNodes_mid78.CallBoolean(this);
		}
		
		public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			// insertBefore and replaceChild pass their two node arguments in the order received,
			// matching their two-Node descriptors.
			return new org.w3c.dom.NodeJNIImpl(insertBefore_mid79.CallObject(this, arg0, arg1));
		}
		
		public bool isDefaultNamespace(java.lang.String arg0)
		{
			return isDefaultNamespace_mid80.CallBoolean(this, arg0);
		}
		
		public bool isEqualNode(org.w3c.dom.Node arg0)
		{
			return isEqualNode_mid81.CallBoolean(this, arg0);
		}
		
		public bool isSameNode(org.w3c.dom.Node arg0)
		{
			return isSameNode_mid82.CallBoolean(this, arg0);
		}
		
		public java.lang.String lookupNamespaceURI(java.lang.String arg0)
		{
			return new java.lang.String(lookupNamespaceURI_mid83.CallObject(this, arg0));
		}
		
		public java.lang.String lookupPrefix(java.lang.String arg0)
		{
			return new java.lang.String(lookupPrefix_mid84.CallObject(this, arg0));
		}
		
		public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			return new org.w3c.dom.NodeJNIImpl(replaceChild_mid85.CallObject(this, arg0, arg1));
		}
		
		public void setPrefix(java.lang.String arg0)
		{
			setPrefix_mid86.CallVoid(this, arg0);
		}
		
		public void setTextContent(java.lang.String arg0)
		{
			setTextContent_mid87.CallVoid(this, arg0);
		}
		
		public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
		{
			// All three arguments are forwarded in order, and the object Java returns is wrapped
			// in java.lang.Object.
			return new java.lang.Object(setUserData_mid88.CallObject(this, arg0, arg1, arg2));
		}
	}
}
