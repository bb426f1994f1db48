/*
 * Exposes a Java HTMLTableCaptionElement object to C# through JNI by forwarding each public method
 * to the Java method of the same name. The static constructor resolves the Java interface class
 * once. It then looks up a method handle for each forwarded member by name and JNI type signature,
 * and stores the handles in static readonly fields that all instances share. Each public method
 * passes the wrapped instance and its own arguments to the matching handle. It picks CallObject,
 * CallBoolean, CallShort or CallVoid from the Java return type, and wraps object results in the C#
 * wrapper class for the declared return type.
 */
using System;
using Caffeine;
using Caffeine.Jni;
using JNI = Caffeine.Jni;

namespace org.w3c.dom.html
{
	/// <summary>
	/// Declares no instance fields of its own, so each method's result depends only on the wrapped
	/// Java object and the shared static handles.
	/// </summary>
	public sealed class HTMLTableCaptionElementJNIImpl : java.lang.Object, org.w3c.dom.html.HTMLTableCaptionElement
	{
		/// <summary>
		/// Wraps an existing JNI reference supplied by the caller. No type check is made here, so
		/// the caller must pass a reference whose Java class implements HTMLTableCaptionElement for
		/// the method handles below to apply to it.
		/// </summary>
		public HTMLTableCaptionElementJNIImpl(JNI.JObject other) : base(other)
		{}

		/// <summary>
		/// Hides the base class's JClass member. Asking this wrapper type for its Java class
		/// returns the HTML interface class rather than whatever the base reports.
		/// </summary>
		public static new JNI.JClass JClass {
			// Reading this static member runs the static constructor first, so clazz has already
			// been assigned when it is returned.
			get { return clazz; }
		}

		/// <summary>
		/// Java class handle assigned once in the static constructor; every method handle below is
		/// looked up from it.
		/// </summary>
		private static readonly JNI.JClass clazz;
		/// <summary>
		/// One handle per forwarded Java method. The numeric suffix only keeps the names distinct
		/// and has no bearing on call order. Each field is assigned exactly once in the static
		/// constructor and is read-only afterwards, so every instance uses the same handles without
		/// further setup.
		/// </summary>
		private static readonly JNI.JMethod getAlign_mid0;
		private static readonly JNI.JMethod setAlign_mid1;
		private static readonly JNI.JMethod getId_mid2;
		private static readonly JNI.JMethod getClassName_mid3;
		private static readonly JNI.JMethod setId_mid4;
		private static readonly JNI.JMethod getTitle_mid5;
		private static readonly JNI.JMethod setTitle_mid6;
		private static readonly JNI.JMethod setClassName_mid7;
		private static readonly JNI.JMethod setLang_mid8;
		private static readonly JNI.JMethod setDir_mid9;
		private static readonly JNI.JMethod getDir_mid10;
		private static readonly JNI.JMethod getLang_mid11;
		private static readonly JNI.JMethod getAttribute_mid12;
		private static readonly JNI.JMethod setAttribute_mid13;
		private static readonly JNI.JMethod removeAttribute_mid14;
		private static readonly JNI.JMethod getAttributeNS_mid15;
		private static readonly JNI.JMethod getAttributeNode_mid16;
		private static readonly JNI.JMethod getAttributeNodeNS_mid17;
		private static readonly JNI.JMethod getElementsByTagName_mid18;
		private static readonly JNI.JMethod getElementsByTagNameNS_mid19;
		private static readonly JNI.JMethod getSchemaTypeInfo_mid20;
		private static readonly JNI.JMethod getTagName_mid21;
		private static readonly JNI.JMethod hasAttribute_mid22;
		private static readonly JNI.JMethod hasAttributeNS_mid23;
		private static readonly JNI.JMethod removeAttributeNS_mid24;
		private static readonly JNI.JMethod removeAttributeNode_mid25;
		private static readonly JNI.JMethod setAttributeNS_mid26;
		private static readonly JNI.JMethod setAttributeNode_mid27;
		private static readonly JNI.JMethod setAttributeNodeNS_mid28;
		private static readonly JNI.JMethod setIdAttribute_mid29;
		private static readonly JNI.JMethod setIdAttributeNS_mid30;
		private static readonly JNI.JMethod setIdAttributeNode_mid31;
		private static readonly JNI.JMethod normalize_mid32;
		private static readonly JNI.JMethod isSupported_mid33;
		private static readonly JNI.JMethod getAttributes_mid34;
		private static readonly JNI.JMethod removeChild_mid35;
		private static readonly JNI.JMethod getLocalName_mid36;
		private static readonly JNI.JMethod appendChild_mid37;
		private static readonly JNI.JMethod setNodeValue_mid38;
		private static readonly JNI.JMethod cloneNode_mid39;
		private static readonly JNI.JMethod compareDocumentPosition_mid40;
		private static readonly JNI.JMethod getBaseURI_mid41;
		private static readonly JNI.JMethod getChildNodes_mid42;
		private static readonly JNI.JMethod getFeature_mid43;
		private static readonly JNI.JMethod getFirstChild_mid44;
		private static readonly JNI.JMethod getLastChild_mid45;
		private static readonly JNI.JMethod getNamespaceURI_mid46;
		private static readonly JNI.JMethod getNextSibling_mid47;
		private static readonly JNI.JMethod getNodeName_mid48;
		private static readonly JNI.JMethod getNodeType_mid49;
		private static readonly JNI.JMethod getNodeValue_mid50;
		private static readonly JNI.JMethod getOwnerDocument_mid51;
		private static readonly JNI.JMethod getParentNode_mid52;
		private static readonly JNI.JMethod getPrefix_mid53;
		private static readonly JNI.JMethod getPreviousSibling_mid54;
		private static readonly JNI.JMethod getTextContent_mid55;
		private static readonly JNI.JMethod getUserData_mid56;
		private static readonly JNI.JMethod hasAttributes_mid57;
		private static readonly JNI.JMethod hasChildNodes_mid58;
		private static readonly JNI.JMethod insertBefore_mid59;
		private static readonly JNI.JMethod isDefaultNamespace_mid60;
		private static readonly JNI.JMethod isEqualNode_mid61;
		private static readonly JNI.JMethod isSameNode_mid62;
		private static readonly JNI.JMethod lookupNamespaceURI_mid63;
		private static readonly JNI.JMethod lookupPrefix_mid64;
		private static readonly JNI.JMethod replaceChild_mid65;
		private static readonly JNI.JMethod setPrefix_mid66;
		private static readonly JNI.JMethod setTextContent_mid67;
		private static readonly JNI.JMethod setUserData_mid68;
		
		/// <summary>
		/// Runs once, before the first instance is created or any static member is read. If ForName
		/// or any GetMethod call throws, the language wraps the exception in
		/// TypeInitializationException, and every later use of this type fails as well.
		/// </summary>
		static HTMLTableCaptionElementJNIImpl()
		{
			// The name uses the JNI slash-separated form, not the dotted Java form.
			clazz = JNI.JClass.ForName("org/w3c/dom/html/HTMLTableCaptionElement");
			// Signatures use JNI descriptor syntax: parameter types in parentheses, then the
			// return type. L...; names a class, V is void, Z is boolean and S is short. Here ()
			// followed by Ljava/lang/String; means no arguments and a String result, which is why
			// getAlign uses CallObject.
			getAlign_mid0 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
			// (Ljava/lang/String;)V takes one String and returns nothing, so setAlign below calls
			// this handle with CallVoid.
			setAlign_mid1 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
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
			// One String argument and a String result; getAttribute passes its single name
			// argument after the instance.
			getAttribute_mid12 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
			setAttribute_mid13 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttribute_mid14 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
			// Two String parameters and a String result. For example, getAttributeNS(a, b) calls
			// CallObject(this, a, b), and the result is wrapped in a new java.lang.String.
			getAttributeNS_mid15 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			// The return type is the Attr class, so getAttributeNode wraps its result in
			// AttrJNIImpl rather than a string.
			getAttributeNode_mid16 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getAttributeNodeNS_mid17 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getElementsByTagName_mid18 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getElementsByTagNameNS_mid19 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getSchemaTypeInfo_mid20 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
			getTagName_mid21 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
			hasAttribute_mid22 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
			hasAttributeNS_mid23 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
			removeAttributeNS_mid24 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
			// Takes and returns an Attr. The caller's Attr goes in, and a new AttrJNIImpl wraps
			// whatever reference comes back.
			removeAttributeNode_mid25 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// Three String parameters in order. setAttributeNS passes arg0, arg1 and arg2 in that
			// same order, so reordering them in the C# call would send values to the wrong Java
			// parameters.
			setAttributeNS_mid26 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			setAttributeNode_mid27 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNodeNS_mid28 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// (Ljava/lang/String;Z)V is a String then a boolean. setIdAttribute passes arg0 then
			// its bool arg1 to match.
			setIdAttribute_mid29 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
			// Two Strings followed by a boolean, matching arg0, arg1 and the bool arg2 of
			// setIdAttributeNS.
			setIdAttributeNS_mid30 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
			setIdAttributeNode_mid31 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
			normalize_mid32 = clazz.GetMethod("normalize", "()V");
			isSupported_mid33 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid34 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid35 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid36 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid37 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid38 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			// (Z) takes one boolean, so the C# bool of cloneNode is passed straight through. The
			// Node result is wrapped in NodeJNIImpl.
			cloneNode_mid39 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// Returns S, a Java short, which is why compareDocumentPosition reads it with
			// CallShort instead of CallObject.
			compareDocumentPosition_mid40 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid41 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid42 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			// Declared to return java.lang.Object, so getFeature can only wrap the result as a
			// plain java.lang.Object.
			getFeature_mid43 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid44 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid45 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid46 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid47 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid48 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			// Another short result; getNodeType returns it unchanged through CallShort.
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
			// Two Node parameters; insertBefore and replaceChild (below) pass their two arguments
			// in the order they are declared.
			insertBefore_mid59 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid60 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid61 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid62 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid63 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid64 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid65 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid66 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid67 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			// Takes a String key, an Object and a UserDataHandler, and returns an Object.
			// setUserData passes all three after the instance.
			setUserData_mid68 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}
		/// <summary>
		/// Calls the Java getter through its handle and wraps the returned reference in a new
		/// java.lang.String. A fresh wrapper is created on every call, so repeated calls give
		/// distinct C# objects.
		/// </summary>
		public java.lang.String getAlign()
		{
			java.lang.String __jni__temp = new java.lang.String(getAlign_mid0.CallObject(this));
			return __jni__temp;
		}
		public java.lang.String getId()
		{
			java.lang.String __jni__temp = new java.lang.String(getId_mid2.CallObject(this));
			return __jni__temp;
		}
		public java.lang.String getClassName()
		{
			java.lang.String __jni__temp = new java.lang.String(getClassName_mid3.CallObject(this));
			return __jni__temp;
		}
		public java.lang.String getTitle()
		{
			java.lang.String __jni__temp = new java.lang.String(getTitle_mid5.CallObject(this));
			return __jni__temp;
		}
		public java.lang.String getDir()
		{
			java.lang.String __jni__temp = new java.lang.String(getDir_mid10.CallObject(this));
			return __jni__temp;
		}
		public java.lang.String getLang()
		{
			java.lang.String __jni__temp = new java.lang.String(getLang_mid11.CallObject(this));
			return __jni__temp;
		}
		/// <summary>
		/// Passes the attribute name as the one argument after the instance, matching the
		/// single-String signature looked up for getAttribute_mid12.
		/// </summary>
		public java.lang.String getAttribute(java.lang.String arg0)
		{
			java.lang.String __jni__temp = new java.lang.String(getAttribute_mid12.CallObject(this, arg0));
			return __jni__temp;
		}
		/// <summary>
		/// Both strings go to CallObject in declaration order. The first C# argument always fills
		/// the first Java parameter.
		/// </summary>
		public java.lang.String getAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			java.lang.String __jni__temp = new java.lang.String(getAttributeNS_mid15.CallObject(this, arg0, arg1));
			return __jni__temp;
		}
		/// <summary>
		/// The result is wrapped as AttrJNIImpl, the wrapper chosen from the declared Attr return
		/// type, whichever Java class actually backs the attribute.
		/// </summary>
		public global::org.w3c.dom.Attr getAttributeNode(java.lang.String arg0)
		{
			global::org.w3c.dom.AttrJNIImpl __jni__temp = new global::org.w3c.dom.AttrJNIImpl(getAttributeNode_mid16.CallObject(this, arg0));
			return __jni__temp;
		}
		public global::org.w3c.dom.Attr getAttributeNodeNS(java.lang.String arg0, java.lang.String arg1)
		{
			global::org.w3c.dom.AttrJNIImpl __jni__temp = new global::org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid17.CallObject(this, arg0, arg1));
			return __jni__temp;
		}
		/// <summary>
		/// The Java NodeList reference is wrapped in NodeListJNIImpl; the C# side keeps no list
		/// contents of its own.
		/// </summary>
		public global::org.w3c.dom.NodeList getElementsByTagName(java.lang.String arg0)
		{
			global::org.w3c.dom.NodeListJNIImpl __jni__temp = new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid18.CallObject(this, arg0));
			return __jni__temp;
		}
		public global::org.w3c.dom.NodeList getElementsByTagNameNS(java.lang.String arg0, java.lang.String arg1)
		{
			global::org.w3c.dom.NodeListJNIImpl __jni__temp = new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid19.CallObject(this, arg0, arg1));
			return __jni__temp;
		}
		/// <summary>
		/// The Java TypeInfo reference is wrapped in TypeInfoJNIImpl, the wrapper for that declared
		/// return type.
		/// </summary>
		public global::org.w3c.dom.TypeInfo getSchemaTypeInfo()
		{
			global::org.w3c.dom.TypeInfoJNIImpl __jni__temp = new global::org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid20.CallObject(this));
			return __jni__temp;
		}
		public java.lang.String getTagName()
		{
			java.lang.String __jni__temp = new java.lang.String(getTagName_mid21.CallObject(this));
			return __jni__temp;
		}
		/// <summary>
		/// CallBoolean yields a C# bool directly, so no wrapper object is created for boolean
		/// results.
		/// </summary>
		public bool hasAttribute(java.lang.String arg0)
		{
			bool __jni__temp = hasAttribute_mid22.CallBoolean(this, arg0);
			return __jni__temp;
		}
		public bool hasAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			bool __jni__temp = hasAttributeNS_mid23.CallBoolean(this, arg0, arg1);
			return __jni__temp;
		}
		/// <summary>
		/// The Attr passed in and the one returned are separate C# objects, because the result
		/// always gets a new AttrJNIImpl, even when Java hands back the same node.
		/// </summary>
		public global::org.w3c.dom.Attr removeAttributeNode(global::org.w3c.dom.Attr arg0)
		{
			global::org.w3c.dom.AttrJNIImpl __jni__temp = new global::org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid25.CallObject(this, arg0));
			return __jni__temp;
		}
		public global::org.w3c.dom.Attr setAttributeNode(global::org.w3c.dom.Attr arg0)
		{
			global::org.w3c.dom.AttrJNIImpl __jni__temp = new global::org.w3c.dom.AttrJNIImpl(setAttributeNode_mid27.CallObject(this, arg0));
			return __jni__temp;
		}
		public global::org.w3c.dom.Attr setAttributeNodeNS(global::org.w3c.dom.Attr arg0)
		{
			global::org.w3c.dom.AttrJNIImpl __jni__temp = new global::org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid28.CallObject(this, arg0));
			return __jni__temp;
		}
		public bool isSupported(java.lang.String arg0, java.lang.String arg1)
		{
			bool __jni__temp = isSupported_mid33.CallBoolean(this, arg0, arg1);
			return __jni__temp;
		}
		/// <summary>
		/// The Java NamedNodeMap reference is wrapped in NamedNodeMapJNIImpl.
		/// </summary>
		public global::org.w3c.dom.NamedNodeMap getAttributes()
		{
			global::org.w3c.dom.NamedNodeMapJNIImpl __jni__temp = new global::org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid34.CallObject(this));
			return __jni__temp;
		}
		/// <summary>
		/// The returned reference is wrapped as NodeJNIImpl, so it is not the same C# object as
		/// arg0.
		/// </summary>
		public global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0)
		{
			global::org.w3c.dom.NodeJNIImpl __jni__temp = new global::org.w3c.dom.NodeJNIImpl(removeChild_mid35.CallObject(this, arg0));
			return __jni__temp;
		}
		public java.lang.String getLocalName()
		{
			java.lang.String __jni__temp = new java.lang.String(getLocalName_mid36.CallObject(this));
			return __jni__temp;
		}
		public global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0)
		{
			global::org.w3c.dom.NodeJNIImpl __jni__temp = new global::org.w3c.dom.NodeJNIImpl(appendChild_mid37.CallObject(this, arg0));
			return __jni__temp;
		}
		/// <summary>
		/// The bool goes straight to the Z parameter of the cloneNode_mid39 signature, and the copy
		/// comes back as a new NodeJNIImpl.
		/// </summary>
		public global::org.w3c.dom.Node cloneNode(bool arg0)
		{
			global::org.w3c.dom.NodeJNIImpl __jni__temp = new global::org.w3c.dom.NodeJNIImpl(cloneNode_mid39.CallObject(this, arg0));
			return __jni__temp;
		}
		/// <summary>
		/// The Java short is returned unchanged; no conversion or mapping is applied on the C#
		/// side.
		/// </summary>
		public short compareDocumentPosition(global::org.w3c.dom.Node arg0)
		{
			short __jni__temp = compareDocumentPosition_mid40.CallShort(this, arg0);
			return __jni__temp;
		}
		public java.lang.String getBaseURI()
		{
			java.lang.String __jni__temp = new java.lang.String(getBaseURI_mid41.CallObject(this));
			return __jni__temp;
		}
		public global::org.w3c.dom.NodeList getChildNodes()
		{
			global::org.w3c.dom.NodeListJNIImpl __jni__temp = new global::org.w3c.dom.NodeListJNIImpl(getChildNodes_mid42.CallObject(this));
			return __jni__temp;
		}
		/// <summary>
		/// Wrapped only as java.lang.Object because that is the declared Java return type, so this
		/// wrapper exposes nothing more specific.
		/// </summary>
		public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
		{
			java.lang.Object __jni__temp = new java.lang.Object(getFeature_mid43.CallObject(this, arg0, arg1));
			return __jni__temp;
		}
		public global::org.w3c.dom.Node getFirstChild()
		{
			global::org.w3c.dom.NodeJNIImpl __jni__temp = new global::org.w3c.dom.NodeJNIImpl(getFirstChild_mid44.CallObject(this));
			return __jni__temp;
		}
		public global::org.w3c.dom.Node getLastChild()
		{
			global::org.w3c.dom.NodeJNIImpl __jni__temp = new global::org.w3c.dom.NodeJNIImpl(getLastChild_mid45.CallObject(this));
			return __jni__temp;
		}
		public java.lang.String getNamespaceURI()
		{
			java.lang.String __jni__temp = new java.lang.String(getNamespaceURI_mid46.CallObject(this));
			return __jni__temp;
		}
		public global::org.w3c.dom.Node getNextSibling()
		{
			global::org.w3c.dom.NodeJNIImpl __jni__temp = new global::org.w3c.dom.NodeJNIImpl(getNextSibling_mid47.CallObject(this));
			return __jni__temp;
		}
		public java.lang.String getNodeName()
		{
			java.lang.String __jni__temp = new java.lang.String(getNodeName_mid48.CallObject(this));
			return __jni__temp;
		}
		/// <summary>
		/// CallShort returns the Java short as a C# short with no further mapping.
		/// </summary>
		public short getNodeType()
		{
			short __jni__temp = getNodeType_mid49.CallShort(this);
			return __jni__temp;
		}
		public java.lang.String getNodeValue()
		{
			java.lang.String __jni__temp = new java.lang.String(getNodeValue_mid50.CallObject(this));
			return __jni__temp;
		}
		/// <summary>
		/// Wrapped in DocumentJNIImpl because the signature declares a Document result, unlike the
		/// sibling and parent getters, which use NodeJNIImpl.
		/// </summary>
		public global::org.w3c.dom.Document getOwnerDocument()
		{
			global::org.w3c.dom.DocumentJNIImpl __jni__temp = new global::org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid51.CallObject(this));
			return __jni__temp;
		}
		public global::org.w3c.dom.Node getParentNode()
		{
			global::org.w3c.dom.NodeJNIImpl __jni__temp = new global::org.w3c.dom.NodeJNIImpl(getParentNode_mid52.CallObject(this));
			return __jni__temp;
		}
		public java.lang.String getPrefix()
		{
			java.lang.String __jni__temp = new java.lang.String(getPrefix_mid53.CallObject(this));
			return __jni__temp;
		}
		public global::org.w3c.dom.Node getPreviousSibling()
		{
			global::org.w3c.dom.NodeJNIImpl __jni__temp = new global::org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid54.CallObject(this));
			return __jni__temp;
		}
		public java.lang.String getTextContent()
		{
			java.lang.String __jni__temp = new java.lang.String(getTextContent_mid55.CallObject(this));
			return __jni__temp;
		}
		/// <summary>
		/// The key is the only argument. The stored value comes back wrapped as a plain
		/// java.lang.Object.
		/// </summary>
		public java.lang.Object getUserData(java.lang.String arg0)
		{
			java.lang.Object __jni__temp = new java.lang.Object(getUserData_mid56.CallObject(this, arg0));
			return __jni__temp;
		}
		public bool hasAttributes()
		{
			bool __jni__temp = hasAttributes_mid57.CallBoolean(this);
			return __jni__temp;
		}
		public bool hasChildNodes()
		{
			bool __jni__temp = hasChildNodes_mid58.CallBoolean(this);
			return __jni__temp;
		}
		/// <summary>
		/// Passes arg0 then arg1, the order of Java insertBefore(newChild, refChild). The node
		/// returned is wrapped afresh in NodeJNIImpl.
		/// </summary>
		public global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
		{
			global::org.w3c.dom.NodeJNIImpl __jni__temp = new global::org.w3c.dom.NodeJNIImpl(insertBefore_mid59.CallObject(this, arg0, arg1));
			return __jni__temp;
		}
		public bool isDefaultNamespace(java.lang.String arg0)
		{
			bool __jni__temp = isDefaultNamespace_mid60.CallBoolean(this, arg0);
			return __jni__temp;
		}
		/// <summary>
		/// Returns the Java boolean as is; whether the nodes match is decided entirely on the Java
		/// side.
		/// </summary>
		public bool isEqualNode(global::org.w3c.dom.Node arg0)
		{
			bool __jni__temp = isEqualNode_mid61.CallBoolean(this, arg0);
			return __jni__temp;
		}
		public bool isSameNode(global::org.w3c.dom.Node arg0)
		{
			bool __jni__temp = isSameNode_mid62.CallBoolean(this, arg0);
			return __jni__temp;
		}
		public java.lang.String lookupNamespaceURI(java.lang.String arg0)
		{
			java.lang.String __jni__temp = new java.lang.String(lookupNamespaceURI_mid63.CallObject(this, arg0));
			return __jni__temp;
		}
		public java.lang.String lookupPrefix(java.lang.String arg0)
		{
			java.lang.String __jni__temp = new java.lang.String(lookupPrefix_mid64.CallObject(this, arg0));
			return __jni__temp;
		}
		/// <summary>
		/// Passes arg0 then arg1, the order of Java replaceChild(newChild, oldChild), and wraps the
		/// returned node in a new NodeJNIImpl.
		/// </summary>
		public global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
		{
			global::org.w3c.dom.NodeJNIImpl __jni__temp = new global::org.w3c.dom.NodeJNIImpl(replaceChild_mid65.CallObject(this, arg0, arg1));
			return __jni__temp;
		}
		/// <summary>
		/// The three arguments go in signature order: key, value, handler. The Object returned by
		/// Java is wrapped as a plain java.lang.Object.
		/// </summary>
		public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2)
		{
			java.lang.Object __jni__temp = new java.lang.Object(setUserData_mid68.CallObject(this, arg0, arg1, arg2));
			return __jni__temp;
		}
		/// <summary>
		/// Setters use CallVoid because their signatures end in V. The java.lang.String wrapper is
		/// passed as the single argument.
		/// </summary>
		public void setAlign(java.lang.String arg0)
		{
			setAlign_mid1.CallVoid(this, arg0);
		}
		public void setId(java.lang.String arg0)
		{
			setId_mid4.CallVoid(this, arg0);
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
		public void setAttribute(java.lang.String arg0, java.lang.String arg1)
		{
			setAttribute_mid13.CallVoid(this, arg0, arg1);
		}
		public void removeAttribute(java.lang.String arg0)
		{
			removeAttribute_mid14.CallVoid(this, arg0);
		}
		public void removeAttributeNS(java.lang.String arg0, java.lang.String arg1)
		{
			removeAttributeNS_mid24.CallVoid(this, arg0, arg1);
		}
		public void setAttributeNS(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2)
		{
			setAttributeNS_mid26.CallVoid(this, arg0, arg1, arg2);
		}
		/// <summary>
		/// The bool is passed second to match the (String, boolean) order of the
		/// setIdAttribute_mid29 signature.
		/// </summary>
		public void setIdAttribute(java.lang.String arg0, bool arg1)
		{
			setIdAttribute_mid29.CallVoid(this, arg0, arg1);
		}
		/// <summary>
		/// Namespace and name strings come first and the bool last, matching the
		/// setIdAttributeNS_mid30 signature.
		/// </summary>
		public void setIdAttributeNS(java.lang.String arg0, java.lang.String arg1, bool arg2)
		{
			setIdAttributeNS_mid30.CallVoid(this, arg0, arg1, arg2);
		}
		/// <summary>
		/// The Attr wrapper and the bool are passed in the (Attr, boolean) order declared for
		/// setIdAttributeNode_mid31.
		/// </summary>
		public void setIdAttributeNode(global::org.w3c.dom.Attr arg0, bool arg1)
		{
			setIdAttributeNode_mid31.CallVoid(this, arg0, arg1);
		}
		/// <summary>
		/// No arguments beyond the instance, matching the ()V signature of normalize_mid32.
		/// </summary>
		public void normalize()
		{
			normalize_mid32.CallVoid(this);
		}
		public void setNodeValue(java.lang.String arg0)
		{
			setNodeValue_mid38.CallVoid(this, arg0);
		}
		public void setPrefix(java.lang.String arg0)
		{
			setPrefix_mid66.CallVoid(this, arg0);
		}
		/// <summary>
		/// Forwards the text as the single String argument through the setTextContent_mid67 handle;
		/// the ()V-style void result means nothing is returned here.
		/// </summary>
		public void setTextContent(java.lang.String arg0)
		{
			setTextContent_mid67.CallVoid(this, arg0);
		}
	}
}
