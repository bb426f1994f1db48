/*
 * Lets C# code drive a Java org.w3c.dom.html.HTMLTableSectionElement object through JNI,
 * implementing the C# HTMLTableSectionElement interface by forwarding every call to the Java
 * object. The static constructor looks up the Java interface once and resolves a method handle for
 * each wrapped method from its name and JNI type descriptor, keeping them in static readonly
 * fields that all instances share. Each instance method invokes its stored handle on the wrapped
 * reference and passes its arguments through unchanged. Object results come back wrapped in the C#
 * wrapper class matching the declared return type, and primitive results are returned as they are.
 * The constructor only wraps a Java reference obtained elsewhere.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.html
{
	/// <summary>
	/// Sealed wrapper whose instances are the JNI receivers for the resolved method handles. It
	/// covers the table-section members and the Element and Node members it inherits through the
	/// interface chain, so each of those is one JNI call with no caching or state of its own.
	/// </summary>
	public sealed class HTMLTableSectionElementJNIImpl : java.lang.Object, HTMLTableSectionElement
	{
		/// <summary>
		/// Handle for the Java interface, resolved by its JNI internal name with slashes rather
		/// than dots. Every method handle below is looked up on this class, so all of them are tied
		/// to the interface and not to any one implementing class.
		/// </summary>
		private static readonly JClass clazz;
		/// <summary>
		/// The numeric suffixes follow the order of lookup in the static constructor and carry no
		/// other meaning. Each handle is written once, in that constructor, and is only read
		/// afterwards, so instances on any thread share it without further setup.
		/// </summary>
		private static readonly JMethod deleteRow_mid0;
		private static readonly JMethod insertRow_mid1;
		private static readonly JMethod getRows_mid2;
		private static readonly JMethod getAlign_mid3;
		private static readonly JMethod setAlign_mid4;
		private static readonly JMethod getCh_mid5;
		private static readonly JMethod getChOff_mid6;
		private static readonly JMethod getVAlign_mid7;
		private static readonly JMethod setCh_mid8;
		private static readonly JMethod setChOff_mid9;
		private static readonly JMethod setVAlign_mid10;
		private static readonly JMethod getId_mid11;
		private static readonly JMethod getClassName_mid12;
		private static readonly JMethod setId_mid13;
		private static readonly JMethod getTitle_mid14;
		private static readonly JMethod setTitle_mid15;
		private static readonly JMethod setClassName_mid16;
		private static readonly JMethod setLang_mid17;
		private static readonly JMethod setDir_mid18;
		private static readonly JMethod getDir_mid19;
		private static readonly JMethod getLang_mid20;
		private static readonly JMethod getAttribute_mid21;
		private static readonly JMethod setAttribute_mid22;
		private static readonly JMethod removeAttribute_mid23;
		private static readonly JMethod getAttributeNS_mid24;
		private static readonly JMethod getAttributeNode_mid25;
		private static readonly JMethod getAttributeNodeNS_mid26;
		private static readonly JMethod getElementsByTagName_mid27;
		private static readonly JMethod getElementsByTagNameNS_mid28;
		private static readonly JMethod getSchemaTypeInfo_mid29;
		private static readonly JMethod getTagName_mid30;
		private static readonly JMethod hasAttribute_mid31;
		private static readonly JMethod hasAttributeNS_mid32;
		private static readonly JMethod removeAttributeNS_mid33;
		private static readonly JMethod removeAttributeNode_mid34;
		private static readonly JMethod setAttributeNS_mid35;
		private static readonly JMethod setAttributeNode_mid36;
		private static readonly JMethod setAttributeNodeNS_mid37;
		private static readonly JMethod setIdAttribute_mid38;
		private static readonly JMethod setIdAttributeNS_mid39;
		private static readonly JMethod setIdAttributeNode_mid40;
		private static readonly JMethod normalize_mid41;
		private static readonly JMethod isSupported_mid42;
		private static readonly JMethod getAttributes_mid43;
		private static readonly JMethod removeChild_mid44;
		private static readonly JMethod getLocalName_mid45;
		private static readonly JMethod appendChild_mid46;
		private static readonly JMethod setNodeValue_mid47;
		private static readonly JMethod cloneNode_mid48;
		private static readonly JMethod compareDocumentPosition_mid49;
		private static readonly JMethod getBaseURI_mid50;
		private static readonly JMethod getChildNodes_mid51;
		private static readonly JMethod getFeature_mid52;
		private static readonly JMethod getFirstChild_mid53;
		private static readonly JMethod getLastChild_mid54;
		private static readonly JMethod getNamespaceURI_mid55;
		private static readonly JMethod getNextSibling_mid56;
		private static readonly JMethod getNodeName_mid57;
		private static readonly JMethod getNodeType_mid58;
		private static readonly JMethod getNodeValue_mid59;
		private static readonly JMethod getOwnerDocument_mid60;
		private static readonly JMethod getParentNode_mid61;
		private static readonly JMethod getPrefix_mid62;
		private static readonly JMethod getPreviousSibling_mid63;
		private static readonly JMethod getTextContent_mid64;
		private static readonly JMethod getUserData_mid65;
		private static readonly JMethod hasAttributes_mid66;
		private static readonly JMethod hasChildNodes_mid67;
		private static readonly JMethod insertBefore_mid68;
		private static readonly JMethod isDefaultNamespace_mid69;
		private static readonly JMethod isEqualNode_mid70;
		private static readonly JMethod isSameNode_mid71;
		private static readonly JMethod lookupNamespaceURI_mid72;
		private static readonly JMethod lookupPrefix_mid73;
		private static readonly JMethod replaceChild_mid74;
		private static readonly JMethod setPrefix_mid75;
		private static readonly JMethod setTextContent_mid76;
		private static readonly JMethod setUserData_mid77;


		/// <summary>
		/// Runs once, before the first instance is created or the JClass property is read, as the
		/// language guarantees for static constructors. If any lookup here throws, the runtime
		/// wraps the error in a TypeInitializationException and the type cannot be used for the
		/// rest of the process. Each descriptor must match the Java method exactly, including the
		/// return type, or the lookup will not find the method.
		/// </summary>
		static HTMLTableSectionElementJNIImpl() {
			clazz = JClass.ForName("org/w3c/dom/html/HTMLTableSectionElement");

			// Descriptor example: "(I)V" means one Java int parameter and a void return, which
			// matches deleteRow(int) below, where a C# int is passed as the Java int.
			deleteRow_mid0 = clazz.GetMethod("deleteRow", "(I)V");
			// An "L...;" return type names a Java class or interface. The wrapper class chosen in
			// insertRow is picked to match this declared type.
			insertRow_mid1 = clazz.GetMethod("insertRow", "(I)Lorg/w3c/dom/html/HTMLElement;");
			getRows_mid2 = clazz.GetMethod("getRows", "()Lorg/w3c/dom/html/HTMLCollection;");
			getAlign_mid3 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
			setAlign_mid4 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
			getCh_mid5 = clazz.GetMethod("getCh", "()Ljava/lang/String;");
			getChOff_mid6 = clazz.GetMethod("getChOff", "()Ljava/lang/String;");
			getVAlign_mid7 = clazz.GetMethod("getVAlign", "()Ljava/lang/String;");
			setCh_mid8 = clazz.GetMethod("setCh", "(Ljava/lang/String;)V");
			setChOff_mid9 = clazz.GetMethod("setChOff", "(Ljava/lang/String;)V");
			setVAlign_mid10 = clazz.GetMethod("setVAlign", "(Ljava/lang/String;)V");
			getId_mid11 = clazz.GetMethod("getId", "()Ljava/lang/String;");
			getClassName_mid12 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
			setId_mid13 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
			getTitle_mid14 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
			setTitle_mid15 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
			setClassName_mid16 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
			setLang_mid17 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
			setDir_mid18 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
			getDir_mid19 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
			getLang_mid20 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
			// Two parameters with no separator: each "Ljava/lang/String;" is complete in itself,
			// so this descriptor reads as one String in and one String out.
			getAttribute_mid21 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
			setAttribute_mid22 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttribute_mid23 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
			getAttributeNS_mid24 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			getAttributeNode_mid25 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getAttributeNodeNS_mid26 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getElementsByTagName_mid27 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getElementsByTagNameNS_mid28 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getSchemaTypeInfo_mid29 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
			getTagName_mid30 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
			hasAttribute_mid31 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
			hasAttributeNS_mid32 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
			removeAttributeNS_mid33 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttributeNode_mid34 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNS_mid35 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			setAttributeNode_mid36 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNodeNS_mid37 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// "Z" is the Java boolean. Here the descriptor reads as a String and a boolean in and
			// nothing returned, matching the C# parameters (java.lang.String, bool).
			setIdAttribute_mid38 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
			setIdAttributeNS_mid39 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
			setIdAttributeNode_mid40 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
			normalize_mid41 = clazz.GetMethod("normalize", "()V");
			isSupported_mid42 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid43 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid44 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid45 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid46 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid47 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			cloneNode_mid48 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// "S" is the Java short, which is why compareDocumentPosition and getNodeType below
			// call CallShort and return a C# short.
			compareDocumentPosition_mid49 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid50 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid51 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			getFeature_mid52 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid53 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid54 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid55 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid56 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid57 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			getNodeType_mid58 = clazz.GetMethod("getNodeType", "()S");
			getNodeValue_mid59 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
			getOwnerDocument_mid60 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
			getParentNode_mid61 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
			getPrefix_mid62 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
			getPreviousSibling_mid63 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
			getTextContent_mid64 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
			getUserData_mid65 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid66 = clazz.GetMethod("hasAttributes", "()Z");
			hasChildNodes_mid67 = clazz.GetMethod("hasChildNodes", "()Z");
			insertBefore_mid68 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid69 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid70 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid71 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid72 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid73 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid74 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid75 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid76 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			// Three parameters, String, Object and UserDataHandler, returning Object. The order
			// here must match the argument order that setUserData passes.
			setUserData_mid77 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}

		/// <summary>
		/// Wraps an existing Java reference without any type check. Callers must pass an object
		/// that implements the Java HTMLTableSectionElement interface, because every method
		/// resolved above is invoked on this reference as that interface.
		/// </summary>
		public HTMLTableSectionElementJNIImpl(JObject other) 
			: base(other) 
		{
		}

		/// <summary>
		/// Exposes the class handle resolved in the static constructor. Reading it makes that
		/// constructor run first if it has not yet run.
		/// </summary>
		public static JClass JClass
		{
			get { return clazz; }
		}

		/// <summary>
		/// Forwards the row index as a Java int. No range check is made here, so out-of-range
		/// indexes are left to the Java implementation.
		/// </summary>
		public void deleteRow(int arg0)
		{
			deleteRow_mid0.CallVoid(this, arg0);
		}

		/// <summary>
		/// The result is always wrapped as HTMLElementJNIImpl because that is the declared return
		/// type. The wrapper does not reflect the runtime class of the new Java row.
		/// </summary>
		public HTMLElement insertRow(int arg0)
		{
			HTMLElementJNIImpl __return = new HTMLElementJNIImpl(insertRow_mid1.CallObject(this, arg0));
			return __return;
		}

		/// <summary>
		/// Wraps the Java collection handle. Reading its items means further JNI calls through
		/// HTMLCollectionJNIImpl, not a local copy taken at this point.
		/// </summary>
		public HTMLCollection getRows()
		{
			HTMLCollectionJNIImpl __return = new HTMLCollectionJNIImpl(getRows_mid2.CallObject(this));
			return __return;
		}

		/// <summary>
		/// String getters like this one wrap the returned Java string reference in a new
		/// java.lang.String on every call, so two calls give two distinct C# wrappers.
		/// </summary>
		public java.lang.String getAlign()
		{
			java.lang.String __return = new java.lang.String(getAlign_mid3.CallObject(this));
			return __return;
		}

		/// <summary>
		/// The C# java.lang.String wrapper is passed straight into the call. Turning it into a JNI
		/// argument is left to CallVoid.
		/// </summary>
		public void setAlign(java.lang.String arg0)
		{
			setAlign_mid4.CallVoid(this, arg0);
		}

		public java.lang.String getCh()
		{
			java.lang.String __return = new java.lang.String(getCh_mid5.CallObject(this));
			return __return;
		}

		public java.lang.String getChOff()
		{
			java.lang.String __return = new java.lang.String(getChOff_mid6.CallObject(this));
			return __return;
		}

		public java.lang.String getVAlign()
		{
			java.lang.String __return = new java.lang.String(getVAlign_mid7.CallObject(this));
			return __return;
		}

		public void setCh(java.lang.String arg0)
		{
			setCh_mid8.CallVoid(this, arg0);
		}

		public void setChOff(java.lang.String arg0)
		{
			setChOff_mid9.CallVoid(this, arg0);
		}

		public void setVAlign(java.lang.String arg0)
		{
			setVAlign_mid10.CallVoid(this, arg0);
		}

		/// <summary>
		/// Same pattern as getAlign: one JNI call, then a fresh string wrapper around the result.
		/// </summary>
		public java.lang.String getId()
		{
			java.lang.String __return = new java.lang.String(getId_mid11.CallObject(this));
			return __return;
		}

		public java.lang.String getClassName()
		{
			java.lang.String __return = new java.lang.String(getClassName_mid12.CallObject(this));
			return __return;
		}

		public void setId(java.lang.String arg0)
		{
			setId_mid13.CallVoid(this, arg0);
		}

		public java.lang.String getTitle()
		{
			java.lang.String __return = new java.lang.String(getTitle_mid14.CallObject(this));
			return __return;
		}

		public void setTitle(java.lang.String arg0)
		{
			setTitle_mid15.CallVoid(this, arg0);
		}

		public void setClassName(java.lang.String arg0)
		{
			setClassName_mid16.CallVoid(this, arg0);
		}

		public void setLang(java.lang.String arg0)
		{
			setLang_mid17.CallVoid(this, arg0);
		}

		public void setDir(java.lang.String arg0)
		{
			setDir_mid18.CallVoid(this, arg0);
		}

		public java.lang.String getDir()
		{
			java.lang.String __return = new java.lang.String(getDir_mid19.CallObject(this));
			return __return;
		}

		public java.lang.String getLang()
		{
			java.lang.String __return = new java.lang.String(getLang_mid20.CallObject(this));
			return __return;
		}

		/// <summary>
		/// Attribute names and values cross as Java strings in both directions. No conversion to a
		/// C# string happens in this class.
		/// </summary>
		public java.lang.String getAttribute(java.lang.String arg0)
		{
			java.lang.String __return = new java.lang.String(getAttribute_mid21.CallObject(this, arg0));
			return __return;
		}

		public void setAttribute(java.lang.String arg0, java.lang.String arg1)
		{
			setAttribute_mid22.CallVoid(this, arg0, arg1);
		}

		public void removeAttribute(java.lang.String arg0)
		{
			removeAttribute_mid23.CallVoid(this, arg0);
		}

		public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			java.lang.String __return = new java.lang.String(getAttributeNS_mid24.CallObject(this, arg0, arg1));
			return __return;
		}

		/// <summary>
		/// Returns a new AttrJNIImpl around the Java Attr reference, so identity checks between two
		/// results must go through isSameNode rather than C# reference equality.
		/// </summary>
		public org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
		{
			AttrJNIImpl __return = new AttrJNIImpl(getAttributeNode_mid25.CallObject(this, arg0));
			return __return;
		}

		public org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
		{
			AttrJNIImpl __return = new AttrJNIImpl(getAttributeNodeNS_mid26.CallObject(this, arg0, arg1));
			return __return;
		}

		public org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
		{
			NodeListJNIImpl __return = new NodeListJNIImpl(getElementsByTagName_mid27.CallObject(this, arg0));
			return __return;
		}

		public org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
		{
			NodeListJNIImpl __return = new NodeListJNIImpl(getElementsByTagNameNS_mid28.CallObject(this, arg0, arg1));
			return __return;
		}

		public org.w3c.dom.TypeInfo getSchemaTypeInfo()
		{
			TypeInfoJNIImpl __return = new TypeInfoJNIImpl(getSchemaTypeInfo_mid29.CallObject(this));
			return __return;
		}

		public java.lang.String getTagName()
		{
			java.lang.String __return = new java.lang.String(getTagName_mid30.CallObject(this));
			return __return;
		}

		/// <summary>
		/// The Java boolean comes back directly through CallBoolean, so no wrapper object is
		/// created for it.
		/// </summary>
		public bool hasAttribute(java.lang.String arg0)
		{
			bool __return = hasAttribute_mid31.CallBoolean(this, arg0);
			return __return;
		}

		public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			bool __return = hasAttributeNS_mid32.CallBoolean(this, arg0, arg1);
			return __return;
		}

		public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			removeAttributeNS_mid33.CallVoid(this, arg0, arg1);
		}

		/// <summary>
		/// The caller's Attr wrapper is passed as the argument. The result is a new AttrJNIImpl
		/// even when it refers to the same Java attribute.
		/// </summary>
		public org.w3c.dom.Attr removeAttributeNode(org.w3c.dom.Attr arg0)
		{
			AttrJNIImpl __return = new AttrJNIImpl(removeAttributeNode_mid34.CallObject(this, arg0));
			return __return;
		}

		public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		{
			setAttributeNS_mid35.CallVoid(this, arg0, arg1, arg2);
		}

		public org.w3c.dom.Attr setAttributeNode(org.w3c.dom.Attr arg0)
		{
			AttrJNIImpl __return = new AttrJNIImpl(setAttributeNode_mid36.CallObject(this, arg0));
			return __return;
		}

		public org.w3c.dom.Attr setAttributeNodeNS(org.w3c.dom.Attr arg0)
		{
			AttrJNIImpl __return = new AttrJNIImpl(setAttributeNodeNS_mid37.CallObject(this, arg0));
			return __return;
		}

		/// <summary>
		/// Takes the attribute name, then the flag. This order matches the "(Ljava/lang/String;Z)V"
		/// descriptor resolved above.
		/// </summary>
		public void setIdAttribute(java.lang.String arg0, bool arg1)
		{
			setIdAttribute_mid38.CallVoid(this, arg0, arg1);
		}

		public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
		{
			setIdAttributeNS_mid39.CallVoid(this, arg0, arg1, arg2);
		}

		public void setIdAttributeNode(org.w3c.dom.Attr arg0, bool arg1)
		{
			setIdAttributeNode_mid40.CallVoid(this, arg0, arg1);
		}

		/// <summary>
		/// Takes no arguments and returns nothing. All the work runs on the Java side over this
		/// element's subtree.
		/// </summary>
		public void normalize()
		{
			normalize_mid41.CallVoid(this);
		}

		public bool isSupported(java.lang.String arg0, java.lang.String arg1)
		{
			bool __return = isSupported_mid42.CallBoolean(this, arg0, arg1);
			return __return;
		}

		public org.w3c.dom.NamedNodeMap getAttributes()
		{
			NamedNodeMapJNIImpl __return = new NamedNodeMapJNIImpl(getAttributes_mid43.CallObject(this));
			return __return;
		}

		/// <summary>
		/// Argument and result are both Node wrappers. The result is a new NodeJNIImpl, whatever C#
		/// wrapper type the argument had.
		/// </summary>
		public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
		{
			NodeJNIImpl __return = new NodeJNIImpl(removeChild_mid44.CallObject(this, arg0));
			return __return;
		}

		public java.lang.String getLocalName()
		{
			java.lang.String __return = new java.lang.String(getLocalName_mid45.CallObject(this));
			return __return;
		}

		public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
		{
			NodeJNIImpl __return = new NodeJNIImpl(appendChild_mid46.CallObject(this, arg0));
			return __return;
		}

		public void setNodeValue(java.lang.String arg0)
		{
			setNodeValue_mid47.CallVoid(this, arg0);
		}

		/// <summary>
		/// Passing true asks the DOM for a deep copy that includes descendants. Passing false
		/// copies only this element and its attributes. Either way the copy comes back as a generic
		/// NodeJNIImpl.
		/// </summary>
		public org.w3c.dom.Node cloneNode(bool arg0)
		{
			NodeJNIImpl __return = new NodeJNIImpl(cloneNode_mid48.CallObject(this, arg0));
			return __return;
		}

		/// <summary>
		/// Returns the DOM Level 3 position bitmask as a short. For example, if the argument
		/// contains this element, DOM sets CONTAINS (0x08) and PRECEDING (0x02), giving 10.
		/// </summary>
		public short compareDocumentPosition(org.w3c.dom.Node arg0)
		{
			short __return = compareDocumentPosition_mid49.CallShort(this, arg0);
			return __return;
		}

		public java.lang.String getBaseURI()
		{
			java.lang.String __return = new java.lang.String(getBaseURI_mid50.CallObject(this));
			return __return;
		}

		public org.w3c.dom.NodeList getChildNodes()
		{
			NodeListJNIImpl __return = new NodeListJNIImpl(getChildNodes_mid51.CallObject(this));
			return __return;
		}

		/// <summary>
		/// The result is wrapped as a plain java.lang.Object, since the descriptor returns
		/// java/lang/Object. Callers need their own wrapper to use any more specific interface.
		/// </summary>
		public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
		{
			java.lang.Object __return = new java.lang.Object(getFeature_mid52.CallObject(this, arg0, arg1));
			return __return;
		}

		public org.w3c.dom.Node getFirstChild()
		{
			NodeJNIImpl __return = new NodeJNIImpl(getFirstChild_mid53.CallObject(this));
			return __return;
		}

		public org.w3c.dom.Node getLastChild()
		{
			NodeJNIImpl __return = new NodeJNIImpl(getLastChild_mid54.CallObject(this));
			return __return;
		}

		public java.lang.String getNamespaceURI()
		{
			java.lang.String __return = new java.lang.String(getNamespaceURI_mid55.CallObject(this));
			return __return;
		}

		public org.w3c.dom.Node getNextSibling()
		{
			NodeJNIImpl __return = new NodeJNIImpl(getNextSibling_mid56.CallObject(this));
			return __return;
		}

		public java.lang.String getNodeName()
		{
			java.lang.String __return = new java.lang.String(getNodeName_mid57.CallObject(this));
			return __return;
		}

		/// <summary>
		/// For an element the DOM node type constant is ELEMENT_NODE, which is 1. It is returned as
		/// a C# short through CallShort.
		/// </summary>
		public short getNodeType()
		{
			short __return = getNodeType_mid58.CallShort(this);
			return __return;
		}

		public java.lang.String getNodeValue()
		{
			java.lang.String __return = new java.lang.String(getNodeValue_mid59.CallObject(this));
			return __return;
		}

		/// <summary>
		/// Wraps the owning Java Document in DocumentJNIImpl, so further calls on the result also
		/// go through JNI.
		/// </summary>
		public org.w3c.dom.Document getOwnerDocument()
		{
			DocumentJNIImpl __return = new DocumentJNIImpl(getOwnerDocument_mid60.CallObject(this));
			return __return;
		}

		public org.w3c.dom.Node getParentNode()
		{
			NodeJNIImpl __return = new NodeJNIImpl(getParentNode_mid61.CallObject(this));
			return __return;
		}

		public java.lang.String getPrefix()
		{
			java.lang.String __return = new java.lang.String(getPrefix_mid62.CallObject(this));
			return __return;
		}

		public org.w3c.dom.Node getPreviousSibling()
		{
			NodeJNIImpl __return = new NodeJNIImpl(getPreviousSibling_mid63.CallObject(this));
			return __return;
		}

		public java.lang.String getTextContent()
		{
			java.lang.String __return = new java.lang.String(getTextContent_mid64.CallObject(this));
			return __return;
		}

		/// <summary>
		/// Looks up a value by string key and wraps it as a plain java.lang.Object, whatever the
		/// stored Java object's real class is.
		/// </summary>
		public java.lang.Object getUserData(java.lang.String arg0)
		{
			java.lang.Object __return = new java.lang.Object(getUserData_mid65.CallObject(this, arg0));
			return __return;
		}

		public bool hasAttributes()
		{
			bool __return = hasAttributes_mid66.CallBoolean(this);
			return __return;
		}

		public bool hasChildNodes()
		{
			bool __return = hasChildNodes_mid67.CallBoolean(this);
			return __return;
		}

		/// <summary>
		/// Argument order follows the DOM: the node to insert comes first, then the reference node
		/// it goes before.
		/// </summary>
		public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			NodeJNIImpl __return = new NodeJNIImpl(insertBefore_mid68.CallObject(this, arg0, arg1));
			return __return;
		}

		public bool isDefaultNamespace(java.lang.String arg0)
		{
			bool __return = isDefaultNamespace_mid69.CallBoolean(this, arg0);
			return __return;
		}

		public bool isEqualNode(org.w3c.dom.Node arg0)
		{
			bool __return = isEqualNode_mid70.CallBoolean(this, arg0);
			return __return;
		}

		public bool isSameNode(org.w3c.dom.Node arg0)
		{
			bool __return = isSameNode_mid71.CallBoolean(this, arg0);
			return __return;
		}

		public java.lang.String lookupNamespaceURI(java.lang.String arg0)
		{
			java.lang.String __return = new java.lang.String(lookupNamespaceURI_mid72.CallObject(this, arg0));
			return __return;
		}

		public java.lang.String lookupPrefix(java.lang.String arg0)
		{
			java.lang.String __return = new java.lang.String(lookupPrefix_mid73.CallObject(this, arg0));
			return __return;
		}

		/// <summary>
		/// DOM argument order: the new child first, then the child being replaced. DOM returns the
		/// replaced node, wrapped here as NodeJNIImpl.
		/// </summary>
		public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
		{
			NodeJNIImpl __return = new NodeJNIImpl(replaceChild_mid74.CallObject(this, arg0, arg1));
			return __return;
		}

		public void setPrefix(java.lang.String arg0)
		{
			setPrefix_mid75.CallVoid(this, arg0);
		}

		public void setTextContent(java.lang.String arg0)
		{
			setTextContent_mid76.CallVoid(this, arg0);
		}

		/// <summary>
		/// Key, data and handler are passed in descriptor order. DOM returns the value that was
		/// previously stored under the same key, wrapped as a plain java.lang.Object.
		/// </summary>
		public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
		{
			java.lang.Object __return = new java.lang.Object(setUserData_mid77.CallObject(this, arg0, arg1, arg2));
			return __return;
		}
	}
}
