/*
 * Wraps a Java org.w3c.dom.html.HTMLTableRowElement object reference so C# code can use it through
 * the row, HTML element, DOM element and node interfaces. When the type is initialized, it looks
 * up the Java class by its JNI name and resolves each forwarded Java method once, by name and JNI
 * signature, into a static handle. Each instance method invokes its cached handle on the wrapped
 * Java object and passes the C# arguments through. Any returned object reference is wrapped in a
 * new C# wrapper of the declared type. The class has no instance fields of its own, so all reads
 * and writes act on the Java object.
 */
namespace org.w3c.dom.html
{
	public sealed class HTMLTableRowElementJNIImpl : global::java.lang.Object, HTMLTableRowElement, HTMLElement, Element, Node
	{
		/// <summary>
		/// Must stay first among the static fields. C# runs static field initializers in textual
		/// order, and every handle below calls GetMethod on this class, so moving a handle above it
		/// would call GetMethod on a null reference during type initialization. The name uses
		/// slashes, the JNI form of a qualified Java name.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLTableRowElement");
		/// <summary>
		/// Each handle pairs a Java method name with its JNI descriptor: parameter types in
		/// parentheses, return type after. Here "()Ljava/lang/String;" means no parameters and a
		/// java.lang.String result. A descriptor that differs from the Java declaration names a
		/// different method, so it must change together with the wrapper's parameter list.
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod getAlign_mid0 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
		/// <summary>
		/// "(Ljava/lang/String;)V" takes one String and returns void, which is why setAlign calls
		/// CallVoid rather than CallObject.
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod setAlign_mid1 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod getBgColor_mid2 = clazz.GetMethod("getBgColor", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod setBgColor_mid3 = clazz.GetMethod("setBgColor", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod getCh_mid4 = clazz.GetMethod("getCh", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod getChOff_mid5 = clazz.GetMethod("getChOff", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod getVAlign_mid6 = clazz.GetMethod("getVAlign", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod setCh_mid7 = clazz.GetMethod("setCh", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod setChOff_mid8 = clazz.GetMethod("setChOff", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod setVAlign_mid9 = clazz.GetMethod("setVAlign", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod deleteCell_mid10 = clazz.GetMethod("deleteCell", "(I)V");
		private static readonly global::Caffeine.Jni.JMethod getCells_mid11 = clazz.GetMethod("getCells", "()Lorg/w3c/dom/html/HTMLCollection;");
		/// <summary>
		/// A descriptor ending in I, Z or S returns a Java int, boolean or short. The matching
		/// wrappers call CallInt, CallBoolean or CallShort and return the primitive directly
		/// instead of wrapping it.
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod getRowIndex_mid12 = clazz.GetMethod("getRowIndex", "()I");
		private static readonly global::Caffeine.Jni.JMethod getSectionRowIndex_mid13 = clazz.GetMethod("getSectionRowIndex", "()I");
		private static readonly global::Caffeine.Jni.JMethod insertCell_mid14 = clazz.GetMethod("insertCell", "(I)Lorg/w3c/dom/html/HTMLElement;");
		private static readonly global::Caffeine.Jni.JMethod getId_mid15 = clazz.GetMethod("getId", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod getClassName_mid16 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod setId_mid17 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod getTitle_mid18 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod setTitle_mid19 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod setClassName_mid20 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod setLang_mid21 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod setDir_mid22 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod getDir_mid23 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod getLang_mid24 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod getAttribute_mid25 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod setAttribute_mid26 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod removeAttribute_mid27 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod getAttributeNS_mid28 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod getAttributeNode_mid29 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
		private static readonly global::Caffeine.Jni.JMethod getAttributeNodeNS_mid30 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
		private static readonly global::Caffeine.Jni.JMethod getElementsByTagName_mid31 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
		private static readonly global::Caffeine.Jni.JMethod getElementsByTagNameNS_mid32 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
		private static readonly global::Caffeine.Jni.JMethod getSchemaTypeInfo_mid33 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
		private static readonly global::Caffeine.Jni.JMethod getTagName_mid34 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod hasAttribute_mid35 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
		private static readonly global::Caffeine.Jni.JMethod hasAttributeNS_mid36 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
		private static readonly global::Caffeine.Jni.JMethod removeAttributeNS_mid37 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod removeAttributeNode_mid38 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
		private static readonly global::Caffeine.Jni.JMethod setAttributeNS_mid39 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod setAttributeNode_mid40 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
		private static readonly global::Caffeine.Jni.JMethod setAttributeNodeNS_mid41 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
		/// <summary>
		/// "(Ljava/lang/String;Z)V" takes a String and then a boolean, in that order, mirrored by
		/// setIdAttribute's (arg0, arg1).
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod setIdAttribute_mid42 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
		private static readonly global::Caffeine.Jni.JMethod setIdAttributeNS_mid43 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
		private static readonly global::Caffeine.Jni.JMethod setIdAttributeNode_mid44 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
		private static readonly global::Caffeine.Jni.JMethod normalize_mid45 = clazz.GetMethod("normalize", "()V");
		private static readonly global::Caffeine.Jni.JMethod isSupported_mid46 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
		private static readonly global::Caffeine.Jni.JMethod getAttributes_mid47 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
		private static readonly global::Caffeine.Jni.JMethod removeChild_mid48 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		private static readonly global::Caffeine.Jni.JMethod getLocalName_mid49 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod appendChild_mid50 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		private static readonly global::Caffeine.Jni.JMethod setNodeValue_mid51 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod cloneNode_mid52 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
		/// <summary>
		/// The trailing S makes compareDocumentPosition return a Java short, which is read through
		/// CallShort.
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod compareDocumentPosition_mid53 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
		private static readonly global::Caffeine.Jni.JMethod getBaseURI_mid54 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod getChildNodes_mid55 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
		private static readonly global::Caffeine.Jni.JMethod getFeature_mid56 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
		private static readonly global::Caffeine.Jni.JMethod getFirstChild_mid57 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
		private static readonly global::Caffeine.Jni.JMethod getLastChild_mid58 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
		private static readonly global::Caffeine.Jni.JMethod getNamespaceURI_mid59 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod getNextSibling_mid60 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
		private static readonly global::Caffeine.Jni.JMethod getNodeName_mid61 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod getNodeType_mid62 = clazz.GetMethod("getNodeType", "()S");
		private static readonly global::Caffeine.Jni.JMethod getNodeValue_mid63 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod getOwnerDocument_mid64 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
		private static readonly global::Caffeine.Jni.JMethod getParentNode_mid65 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
		private static readonly global::Caffeine.Jni.JMethod getPrefix_mid66 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod getPreviousSibling_mid67 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
		private static readonly global::Caffeine.Jni.JMethod getTextContent_mid68 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod getUserData_mid69 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
		private static readonly global::Caffeine.Jni.JMethod hasAttributes_mid70 = clazz.GetMethod("hasAttributes", "()Z");
		private static readonly global::Caffeine.Jni.JMethod hasChildNodes_mid71 = clazz.GetMethod("hasChildNodes", "()Z");
		private static readonly global::Caffeine.Jni.JMethod insertBefore_mid72 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		private static readonly global::Caffeine.Jni.JMethod isDefaultNamespace_mid73 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
		private static readonly global::Caffeine.Jni.JMethod isEqualNode_mid74 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
		private static readonly global::Caffeine.Jni.JMethod isSameNode_mid75 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
		private static readonly global::Caffeine.Jni.JMethod lookupNamespaceURI_mid76 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod lookupPrefix_mid77 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
		private static readonly global::Caffeine.Jni.JMethod replaceChild_mid78 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
		private static readonly global::Caffeine.Jni.JMethod setPrefix_mid79 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
		private static readonly global::Caffeine.Jni.JMethod setTextContent_mid80 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
		/// <summary>
		/// Takes three arguments (String, Object, UserDataHandler) and returns an Object. The
		/// descriptor lists them in the same order that setUserData passes them to CallObject.
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod setUserData_mid81 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");

		/// <summary>
		/// Takes an existing Java object reference and hands it to the base class; no Java object
		/// is created here. The handles above were resolved against the HTMLTableRowElement
		/// interface, so they are only meaningful on an object whose class implements it.
		/// </summary>
		public HTMLTableRowElementJNIImpl(global::Caffeine.Jni.JObject other) : base(other)
		{
		}

		/// <summary>
		/// Exposes the cached class handle, so callers can reuse this JClass without another
		/// ForName lookup.
		/// </summary>
		public static global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		/// <summary>
		/// Invokes the cached getAlign handle on the wrapped object and wraps the result in a new
		/// java.lang.String. Each call builds a fresh wrapper, so two calls give two distinct C#
		/// objects even when they refer to the same Java string.
		/// </summary>
		public java.lang.String getAlign()
		{
			return new java.lang.String(getAlign_mid0.CallObject(this));
		}

		/// <summary>
		/// Passes arg0 as the single String argument. The change happens on the Java object, so any
		/// other wrapper around that same object sees the new value.
		/// </summary>
		public void setAlign(java.lang.String arg0)
		{
			setAlign_mid1.CallVoid(this, arg0);
		}

		public java.lang.String getBgColor()
		{
			return new java.lang.String(getBgColor_mid2.CallObject(this));
		}

		/// <summary>
		/// Works like setAlign. The value is handed over as a java.lang.String wrapper with no
		/// checking or conversion on the C# side.
		/// </summary>
		public void setBgColor(java.lang.String arg0)
		{
			setBgColor_mid3.CallVoid(this, arg0);
		}

		public java.lang.String getCh()
		{
			return new java.lang.String(getCh_mid4.CallObject(this));
		}

		public java.lang.String getChOff()
		{
			return new java.lang.String(getChOff_mid5.CallObject(this));
		}

		/// <summary>
		/// Works like getAlign but uses its own handle. Each getter and setter pair uses two
		/// separately resolved handles, so renaming one Java method affects only its own field.
		/// </summary>
		public java.lang.String getVAlign()
		{
			return new java.lang.String(getVAlign_mid6.CallObject(this));
		}

		public void setCh(java.lang.String arg0)
		{
			setCh_mid7.CallVoid(this, arg0);
		}

		public void setChOff(java.lang.String arg0)
		{
			setChOff_mid8.CallVoid(this, arg0);
		}

		public void setVAlign(java.lang.String arg0)
		{
			setVAlign_mid9.CallVoid(this, arg0);
		}

		/// <summary>
		/// The index goes to Java unchanged, with no range check on the C# side, so any
		/// out-of-range value is handled by the Java implementation.
		/// </summary>
		public void deleteCell(int arg0)
		{
			deleteCell_mid10.CallVoid(this, arg0);
		}

		/// <summary>
		/// Wraps the result as HTMLCollectionJNIImpl, matching the HTMLCollection return type in
		/// the descriptor. The cells themselves stay on the Java side.
		/// </summary>
		public HTMLCollection getCells()
		{
			return new HTMLCollectionJNIImpl(getCells_mid11.CallObject(this));
		}

		/// <summary>
		/// Under the DOM HTML interface, rowIndex counts through the whole table while
		/// sectionRowIndex counts within the row's own section. For example, the first body row
		/// after two header rows gives 2 here and 0 from getSectionRowIndex.
		/// </summary>
		public int getRowIndex()
		{
			return getRowIndex_mid12.CallInt(this);
		}

		public int getSectionRowIndex()
		{
			return getSectionRowIndex_mid13.CallInt(this);
		}

		/// <summary>
		/// Returns the new cell wrapped as HTMLElementJNIImpl, the declared return type, so the
		/// result exposes only HTMLElement members.
		/// </summary>
		public HTMLElement insertCell(int arg0)
		{
			return new HTMLElementJNIImpl(insertCell_mid14.CallObject(this, arg0));
		}

		/// <summary>
		/// From here to getLang the members belong to HTMLElement. Each getter has the descriptor
		/// "()Ljava/lang/String;" and each setter has "(Ljava/lang/String;)V".
		/// </summary>
		public java.lang.String getId()
		{
			return new java.lang.String(getId_mid15.CallObject(this));
		}

		public java.lang.String getClassName()
		{
			return new java.lang.String(getClassName_mid16.CallObject(this));
		}

		public void setId(java.lang.String arg0)
		{
			setId_mid17.CallVoid(this, arg0);
		}

		public java.lang.String getTitle()
		{
			return new java.lang.String(getTitle_mid18.CallObject(this));
		}

		public void setTitle(java.lang.String arg0)
		{
			setTitle_mid19.CallVoid(this, arg0);
		}

		public void setClassName(java.lang.String arg0)
		{
			setClassName_mid20.CallVoid(this, arg0);
		}

		public void setLang(java.lang.String arg0)
		{
			setLang_mid21.CallVoid(this, arg0);
		}

		public void setDir(java.lang.String arg0)
		{
			setDir_mid22.CallVoid(this, arg0);
		}

		public java.lang.String getDir()
		{
			return new java.lang.String(getDir_mid23.CallObject(this));
		}

		public java.lang.String getLang()
		{
			return new java.lang.String(getLang_mid24.CallObject(this));
		}

		/// <summary>
		/// Element members start here. Attribute names and values travel as java.lang.String
		/// wrappers, and the returned value is wrapped in a new java.lang.String.
		/// </summary>
		public java.lang.String getAttribute(java.lang.String arg0)
		{
			return new java.lang.String(getAttribute_mid25.CallObject(this, arg0));
		}

		public void setAttribute(java.lang.String arg0, java.lang.String arg1)
		{
			setAttribute_mid26.CallVoid(this, arg0, arg1);
		}

		public void removeAttribute(java.lang.String arg0)
		{
			removeAttribute_mid27.CallVoid(this, arg0);
		}

		/// <summary>
		/// The namespace URI comes first and the local name second, matching the order of the
		/// descriptor's two String parameters.
		/// </summary>
		public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			return new java.lang.String(getAttributeNS_mid28.CallObject(this, arg0, arg1));
		}

		/// <summary>
		/// Wraps the Java Attr reference in a new AttrJNIImpl, so each call returns a separate C#
		/// object.
		/// </summary>
		public Attr getAttributeNode(java.lang.String arg0)
		{
			return new AttrJNIImpl(getAttributeNode_mid29.CallObject(this, arg0));
		}

		public Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
		{
			return new AttrJNIImpl(getAttributeNodeNS_mid30.CallObject(this, arg0, arg1));
		}

		/// <summary>
		/// Wraps the result in NodeListJNIImpl. The matching is done by the Java implementation,
		/// not by this wrapper.
		/// </summary>
		public NodeList getElementsByTagName(java.lang.String arg0)
		{
			return new NodeListJNIImpl(getElementsByTagName_mid31.CallObject(this, arg0));
		}

		public NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
		{
			return new NodeListJNIImpl(getElementsByTagNameNS_mid32.CallObject(this, arg0, arg1));
		}

		public TypeInfo getSchemaTypeInfo()
		{
			return new TypeInfoJNIImpl(getSchemaTypeInfo_mid33.CallObject(this));
		}

		public java.lang.String getTagName()
		{
			return new java.lang.String(getTagName_mid34.CallObject(this));
		}

		public bool hasAttribute(java.lang.String arg0)
		{
			return hasAttribute_mid35.CallBoolean(this, arg0);
		}

		public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			return hasAttributeNS_mid36.CallBoolean(this, arg0, arg1);
		}

		public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			removeAttributeNS_mid37.CallVoid(this, arg0, arg1);
		}

		/// <summary>
		/// The Attr argument is passed as is, and the Attr returned from Java is wrapped in a new
		/// AttrJNIImpl. The result is therefore a different C# object from arg0, even when it
		/// refers to the same Java attribute.
		/// </summary>
		public Attr removeAttributeNode(Attr arg0)
		{
			return new AttrJNIImpl(removeAttributeNode_mid38.CallObject(this, arg0));
		}

		/// <summary>
		/// Passes three Strings in DOM order: namespace URI, qualified name, then value, matching
		/// the three L entries in the descriptor.
		/// </summary>
		public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		{
			setAttributeNS_mid39.CallVoid(this, arg0, arg1, arg2);
		}

		public Attr setAttributeNode(Attr arg0)
		{
			return new AttrJNIImpl(setAttributeNode_mid40.CallObject(this, arg0));
		}

		public Attr setAttributeNodeNS(Attr arg0)
		{
			return new AttrJNIImpl(setAttributeNodeNS_mid41.CallObject(this, arg0));
		}

		/// <summary>
		/// arg1 becomes the Java boolean declared by Z. In DOM terms, true marks the named
		/// attribute as an ID and false removes that mark.
		/// </summary>
		public void setIdAttribute(java.lang.String arg0, bool arg1)
		{
			setIdAttribute_mid42.CallVoid(this, arg0, arg1);
		}

		public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
		{
			setIdAttributeNS_mid43.CallVoid(this, arg0, arg1, arg2);
		}

		public void setIdAttributeNode(Attr arg0, bool arg1)
		{
			setIdAttributeNode_mid44.CallVoid(this, arg0, arg1);
		}

		/// <summary>
		/// Node members start here. normalize takes and returns nothing, so CallVoid receives only
		/// the target object.
		/// </summary>
		public void normalize()
		{
			normalize_mid45.CallVoid(this);
		}

		public bool isSupported(java.lang.String arg0, java.lang.String arg1)
		{
			return isSupported_mid46.CallBoolean(this, arg0, arg1);
		}

		public NamedNodeMap getAttributes()
		{
			return new NamedNodeMapJNIImpl(getAttributes_mid47.CallObject(this));
		}

		/// <summary>
		/// Node results are wrapped as NodeJNIImpl whatever kind of node Java returns, so an
		/// element child comes back typed only as Node.
		/// </summary>
		public Node removeChild(Node arg0)
		{
			return new NodeJNIImpl(removeChild_mid48.CallObject(this, arg0));
		}

		public java.lang.String getLocalName()
		{
			return new java.lang.String(getLocalName_mid49.CallObject(this));
		}

		public Node appendChild(Node arg0)
		{
			return new NodeJNIImpl(appendChild_mid50.CallObject(this, arg0));
		}

		public void setNodeValue(java.lang.String arg0)
		{
			setNodeValue_mid51.CallVoid(this, arg0);
		}

		/// <summary>
		/// arg0 is the DOM deep flag: true clones the whole subtree, and false clones only the node
		/// itself along with an element's attributes.
		/// </summary>
		public Node cloneNode(bool arg0)
		{
			return new NodeJNIImpl(cloneNode_mid52.CallObject(this, arg0));
		}

		/// <summary>
		/// The short is a bitmask of DOM position flags. For example, passing an ancestor of this
		/// row sets both PRECEDING (0x02) and CONTAINS (0x08), giving 10.
		/// </summary>
		public short compareDocumentPosition(Node arg0)
		{
			return compareDocumentPosition_mid53.CallShort(this, arg0);
		}

		public java.lang.String getBaseURI()
		{
			return new java.lang.String(getBaseURI_mid54.CallObject(this));
		}

		public NodeList getChildNodes()
		{
			return new NodeListJNIImpl(getChildNodes_mid55.CallObject(this));
		}

		/// <summary>
		/// The result is wrapped only as a plain java.lang.Object, so interface-specific members
		/// need another wrapper built around it.
		/// </summary>
		public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
		{
			return new java.lang.Object(getFeature_mid56.CallObject(this, arg0, arg1));
		}

		public Node getFirstChild()
		{
			return new NodeJNIImpl(getFirstChild_mid57.CallObject(this));
		}

		public Node getLastChild()
		{
			return new NodeJNIImpl(getLastChild_mid58.CallObject(this));
		}

		public java.lang.String getNamespaceURI()
		{
			return new java.lang.String(getNamespaceURI_mid59.CallObject(this));
		}

		public Node getNextSibling()
		{
			return new NodeJNIImpl(getNextSibling_mid60.CallObject(this));
		}

		public java.lang.String getNodeName()
		{
			return new java.lang.String(getNodeName_mid61.CallObject(this));
		}

		/// <summary>
		/// Returns the DOM's numeric node type code as a Java short. The DOM defines ELEMENT_NODE
		/// as 1.
		/// </summary>
		public short getNodeType()
		{
			return getNodeType_mid62.CallShort(this);
		}

		public java.lang.String getNodeValue()
		{
			return new java.lang.String(getNodeValue_mid63.CallObject(this));
		}

		/// <summary>
		/// Wraps the owning document in DocumentJNIImpl, matching the Document return type in the
		/// descriptor.
		/// </summary>
		public Document getOwnerDocument()
		{
			return new DocumentJNIImpl(getOwnerDocument_mid64.CallObject(this));
		}

		public Node getParentNode()
		{
			return new NodeJNIImpl(getParentNode_mid65.CallObject(this));
		}

		public java.lang.String getPrefix()
		{
			return new java.lang.String(getPrefix_mid66.CallObject(this));
		}

		public Node getPreviousSibling()
		{
			return new NodeJNIImpl(getPreviousSibling_mid67.CallObject(this));
		}

		public java.lang.String getTextContent()
		{
			return new java.lang.String(getTextContent_mid68.CallObject(this));
		}

		/// <summary>
		/// Looks up the Java object stored under the key arg0 and wraps the result as a plain
		/// java.lang.Object.
		/// </summary>
		public java.lang.Object getUserData(java.lang.String arg0)
		{
			return new java.lang.Object(getUserData_mid69.CallObject(this, arg0));
		}

		public bool hasAttributes()
		{
			return hasAttributes_mid70.CallBoolean(this);
		}

		public bool hasChildNodes()
		{
			return hasChildNodes_mid71.CallBoolean(this);
		}

		/// <summary>
		/// The argument order follows the DOM: arg0 is the node to insert and arg1 is the existing
		/// child it goes before.
		/// </summary>
		public Node insertBefore(Node arg0, Node arg1)
		{
			return new NodeJNIImpl(insertBefore_mid72.CallObject(this, arg0, arg1));
		}

		public bool isDefaultNamespace(java.lang.String arg0)
		{
			return isDefaultNamespace_mid73.CallBoolean(this, arg0);
		}

		public bool isEqualNode(Node arg0)
		{
			return isEqualNode_mid74.CallBoolean(this, arg0);
		}

		public bool isSameNode(Node arg0)
		{
			return isSameNode_mid75.CallBoolean(this, arg0);
		}

		public java.lang.String lookupNamespaceURI(java.lang.String arg0)
		{
			return new java.lang.String(lookupNamespaceURI_mid76.CallObject(this, arg0));
		}

		public java.lang.String lookupPrefix(java.lang.String arg0)
		{
			return new java.lang.String(lookupPrefix_mid77.CallObject(this, arg0));
		}

		/// <summary>
		/// In DOM order, arg0 is the new child and arg1 is the child it replaces. The Node that
		/// Java returns is wrapped in a new NodeJNIImpl.
		/// </summary>
		public Node replaceChild(Node arg0, Node arg1)
		{
			return new NodeJNIImpl(replaceChild_mid78.CallObject(this, arg0, arg1));
		}

		public void setPrefix(java.lang.String arg0)
		{
			setPrefix_mid79.CallVoid(this, arg0);
		}

		public void setTextContent(java.lang.String arg0)
		{
			setTextContent_mid80.CallVoid(this, arg0);
		}

		/// <summary>
		/// In DOM terms, stores arg1 under the key arg0 with handler arg2 and returns whatever was
		/// previously stored under that key, wrapped as a java.lang.Object.
		/// </summary>
		public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, UserDataHandler arg2)
		{
			return new java.lang.Object(setUserData_mid81.CallObject(this, arg0, arg1, arg2));
		}
	}
}
