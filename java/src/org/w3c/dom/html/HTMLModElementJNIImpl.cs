/*
 * Exposes a Java `org/w3c/dom/html/HTMLModElement` object to C# by forwarding each member shown
 * here over JNI to the Java object this instance wraps. The static constructor runs once, before
 * the type is first used. It resolves the Java interface by its internal class name, then looks up
 * one method handle per member by name and JNI type descriptor, and stores them in static fields
 * that every instance shares. Each public method invokes its handle on this object, passing its
 * arguments in declared order. It picks the Call variant that matches the descriptor's return type
 * and wraps any returned Java reference in the C# proxy class for the declared result. The only
 * per-instance state is the reference handed to the constructor.
 */
namespace org.w3c.dom.html
{
	/// <summary>
	/// Sealed proxy that inherits the JNI reference handling of java.lang.Object and satisfies the
	/// HTMLModElement interface by delegating every call to Java, with no logic of its own.
	/// </summary>
	public sealed class HTMLModElementJNIImpl : java.lang.Object, org.w3c.dom.html.HTMLModElement
	{
		/// <summary>
		/// Class handle for the Java interface, resolved once in the static constructor; every
		/// method handle below is looked up on it, and the JClass property returns it.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz;
		/// <summary>
		/// One JMethod per forwarded member, each bound to a single Java name and signature; the
		/// numeric suffix only keeps the fields distinct and follows the lookup order in the static
		/// constructor, which is the only place these readonly fields can be assigned.
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod getDateTime_mid0;
		private static readonly global::Caffeine.Jni.JMethod getCite_mid1;
		private static readonly global::Caffeine.Jni.JMethod setCite_mid2;
		private static readonly global::Caffeine.Jni.JMethod setDateTime_mid3;
		private static readonly global::Caffeine.Jni.JMethod getId_mid4;
		private static readonly global::Caffeine.Jni.JMethod getClassName_mid5;
		private static readonly global::Caffeine.Jni.JMethod setId_mid6;
		private static readonly global::Caffeine.Jni.JMethod getTitle_mid7;
		private static readonly global::Caffeine.Jni.JMethod setTitle_mid8;
		private static readonly global::Caffeine.Jni.JMethod setClassName_mid9;
		private static readonly global::Caffeine.Jni.JMethod setLang_mid10;
		private static readonly global::Caffeine.Jni.JMethod setDir_mid11;
		private static readonly global::Caffeine.Jni.JMethod getDir_mid12;
		private static readonly global::Caffeine.Jni.JMethod getLang_mid13;
		private static readonly global::Caffeine.Jni.JMethod getAttribute_mid14;
		private static readonly global::Caffeine.Jni.JMethod setAttribute_mid15;
		private static readonly global::Caffeine.Jni.JMethod removeAttribute_mid16;
		private static readonly global::Caffeine.Jni.JMethod getAttributeNS_mid17;
		private static readonly global::Caffeine.Jni.JMethod getAttributeNode_mid18;
		private static readonly global::Caffeine.Jni.JMethod getAttributeNodeNS_mid19;
		private static readonly global::Caffeine.Jni.JMethod getElementsByTagName_mid20;
		private static readonly global::Caffeine.Jni.JMethod getElementsByTagNameNS_mid21;
		private static readonly global::Caffeine.Jni.JMethod getSchemaTypeInfo_mid22;
		private static readonly global::Caffeine.Jni.JMethod getTagName_mid23;
		private static readonly global::Caffeine.Jni.JMethod hasAttribute_mid24;
		private static readonly global::Caffeine.Jni.JMethod hasAttributeNS_mid25;
		private static readonly global::Caffeine.Jni.JMethod removeAttributeNS_mid26;
		private static readonly global::Caffeine.Jni.JMethod removeAttributeNode_mid27;
		private static readonly global::Caffeine.Jni.JMethod setAttributeNS_mid28;
		private static readonly global::Caffeine.Jni.JMethod setAttributeNode_mid29;
		private static readonly global::Caffeine.Jni.JMethod setAttributeNodeNS_mid30;
		private static readonly global::Caffeine.Jni.JMethod setIdAttribute_mid31;
		private static readonly global::Caffeine.Jni.JMethod setIdAttributeNS_mid32;
		private static readonly global::Caffeine.Jni.JMethod setIdAttributeNode_mid33;
		private static readonly global::Caffeine.Jni.JMethod normalize_mid34;
		private static readonly global::Caffeine.Jni.JMethod isSupported_mid35;
		private static readonly global::Caffeine.Jni.JMethod getAttributes_mid36;
		private static readonly global::Caffeine.Jni.JMethod removeChild_mid37;
		private static readonly global::Caffeine.Jni.JMethod getLocalName_mid38;
		private static readonly global::Caffeine.Jni.JMethod appendChild_mid39;
		private static readonly global::Caffeine.Jni.JMethod setNodeValue_mid40;
		private static readonly global::Caffeine.Jni.JMethod cloneNode_mid41;
		private static readonly global::Caffeine.Jni.JMethod compareDocumentPosition_mid42;
		private static readonly global::Caffeine.Jni.JMethod getBaseURI_mid43;
		private static readonly global::Caffeine.Jni.JMethod getChildNodes_mid44;
		private static readonly global::Caffeine.Jni.JMethod getFeature_mid45;
		private static readonly global::Caffeine.Jni.JMethod getFirstChild_mid46;
		private static readonly global::Caffeine.Jni.JMethod getLastChild_mid47;
		private static readonly global::Caffeine.Jni.JMethod getNamespaceURI_mid48;
		private static readonly global::Caffeine.Jni.JMethod getNextSibling_mid49;
		private static readonly global::Caffeine.Jni.JMethod getNodeName_mid50;
		private static readonly global::Caffeine.Jni.JMethod getNodeType_mid51;
		private static readonly global::Caffeine.Jni.JMethod getNodeValue_mid52;
		private static readonly global::Caffeine.Jni.JMethod getOwnerDocument_mid53;
		private static readonly global::Caffeine.Jni.JMethod getParentNode_mid54;
		private static readonly global::Caffeine.Jni.JMethod getPrefix_mid55;
		private static readonly global::Caffeine.Jni.JMethod getPreviousSibling_mid56;
		private static readonly global::Caffeine.Jni.JMethod getTextContent_mid57;
		private static readonly global::Caffeine.Jni.JMethod getUserData_mid58;
		private static readonly global::Caffeine.Jni.JMethod hasAttributes_mid59;
		private static readonly global::Caffeine.Jni.JMethod hasChildNodes_mid60;
		private static readonly global::Caffeine.Jni.JMethod insertBefore_mid61;
		private static readonly global::Caffeine.Jni.JMethod isDefaultNamespace_mid62;
		private static readonly global::Caffeine.Jni.JMethod isEqualNode_mid63;
		private static readonly global::Caffeine.Jni.JMethod isSameNode_mid64;
		private static readonly global::Caffeine.Jni.JMethod lookupNamespaceURI_mid65;
		private static readonly global::Caffeine.Jni.JMethod lookupPrefix_mid66;
		private static readonly global::Caffeine.Jni.JMethod replaceChild_mid67;
		private static readonly global::Caffeine.Jni.JMethod setPrefix_mid68;
		private static readonly global::Caffeine.Jni.JMethod setTextContent_mid69;
		private static readonly global::Caffeine.Jni.JMethod setUserData_mid70;
		/// <summary>
		/// The C# runtime runs this before the first instance is created or any static member is
		/// read, so every handle is ready before any wrapper method can run; if any lookup throws
		/// here, the exception surfaces as a TypeInitializationException and the type stays
		/// unusable for the rest of the process.
		/// </summary>
		static HTMLModElementJNIImpl()
		{
			// JNI expects the slash-separated internal name, so the dotted form
			// org.w3c.dom.html.HTMLModElement would not match.
			clazz = global::Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLModElement");
			// The descriptor "()Ljava/lang/String;" reads as an empty parameter list returning a
			// String reference, which is why the wrapper below uses CallObject with only this as
			// target.
			getDateTime_mid0 = clazz.GetMethod("getDateTime", "()Ljava/lang/String;");
			getCite_mid1 = clazz.GetMethod("getCite", "()Ljava/lang/String;");
			// "(Ljava/lang/String;)V" means one String parameter and a void result; the setter
			// wrapper must therefore pass exactly one argument and call CallVoid.
			setCite_mid2 = clazz.GetMethod("setCite", "(Ljava/lang/String;)V");
			setDateTime_mid3 = clazz.GetMethod("setDateTime", "(Ljava/lang/String;)V");
			getId_mid4 = clazz.GetMethod("getId", "()Ljava/lang/String;");
			getClassName_mid5 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
			setId_mid6 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
			getTitle_mid7 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
			setTitle_mid8 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
			setClassName_mid9 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
			setLang_mid10 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
			setDir_mid11 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
			getDir_mid12 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
			getLang_mid13 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
			// Takes one String and returns one String; name and descriptor together must match the
			// Java method exactly, since JNI lookups do not do overload resolution beyond the
			// descriptor.
			getAttribute_mid14 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
			// Two String parameters in this order; the C# wrapper passes arg0 then arg1, so
			// swapping them there would silently exchange the attribute name and value.
			setAttribute_mid15 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttribute_mid16 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
			getAttributeNS_mid17 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			getAttributeNode_mid18 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getAttributeNodeNS_mid19 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
			getElementsByTagName_mid20 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getElementsByTagNameNS_mid21 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
			getSchemaTypeInfo_mid22 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
			getTagName_mid23 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
			// The trailing Z means a Java boolean result, matched by CallBoolean in the wrapper.
			hasAttribute_mid24 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
			hasAttributeNS_mid25 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
			removeAttributeNS_mid26 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
			removeAttributeNode_mid27 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// Three String parameters and void; the wrapper's arg0, arg1, arg2 map positionally
			// onto them.
			setAttributeNS_mid28 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			setAttributeNode_mid29 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			setAttributeNodeNS_mid30 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
			// Worked reading: "(Ljava/lang/String;Z)V" is one String, then one boolean, returning
			// nothing, so setIdAttribute passes a java.lang.String followed by a C# bool.
			setIdAttribute_mid31 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
			setIdAttributeNS_mid32 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
			setIdAttributeNode_mid33 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
			normalize_mid34 = clazz.GetMethod("normalize", "()V");
			isSupported_mid35 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
			getAttributes_mid36 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
			removeChild_mid37 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getLocalName_mid38 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
			appendChild_mid39 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNodeValue_mid40 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
			// A single boolean parameter returning a Node reference; the wrapper forwards its bool
			// and wraps the result as a node proxy.
			cloneNode_mid41 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
			// S denotes a Java short result, so the wrapper uses CallShort rather than CallObject.
			compareDocumentPosition_mid42 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
			getBaseURI_mid43 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
			getChildNodes_mid44 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
			getFeature_mid45 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
			getFirstChild_mid46 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
			getLastChild_mid47 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
			getNamespaceURI_mid48 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
			getNextSibling_mid49 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
			getNodeName_mid50 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
			// Also returns a short, the DOM node-type code, read through CallShort without any
			// wrapping.
			getNodeType_mid51 = clazz.GetMethod("getNodeType", "()S");
			getNodeValue_mid52 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
			getOwnerDocument_mid53 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
			getParentNode_mid54 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
			getPrefix_mid55 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
			getPreviousSibling_mid56 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
			getTextContent_mid57 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
			getUserData_mid58 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
			hasAttributes_mid59 = clazz.GetMethod("hasAttributes", "()Z");
			hasChildNodes_mid60 = clazz.GetMethod("hasChildNodes", "()Z");
			insertBefore_mid61 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			isDefaultNamespace_mid62 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
			isEqualNode_mid63 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
			isSameNode_mid64 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
			lookupNamespaceURI_mid65 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			lookupPrefix_mid66 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			replaceChild_mid67 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setPrefix_mid68 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
			setTextContent_mid69 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
			// Three parameters, a String key, an arbitrary Object and a UserDataHandler, returning
			// an Object; the wrapper must supply all three in this order.
			setUserData_mid70 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
		}
		
		/// <summary>
		/// Wraps an already existing Java reference rather than creating a Java object; nothing
		/// here checks that the reference really is an HTMLModElement, so a mismatched object would
		/// only fail when a method is invoked.
		/// </summary>
		public HTMLModElementJNIImpl(global::Caffeine.Jni.JObject other) : base(other)
		{
		}
		
		/// <summary>
		/// Declared with new so it hides the base class's static JClass and reports this
		/// interface's class handle instead.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		/// <summary>
		/// CallObject returns the raw Java reference, which is then wrapped in a fresh
		/// java.lang.String proxy, so two calls yield two distinct C# wrapper objects even when
		/// Java returns the same string.
		/// </summary>
		public global::java.lang.String getDateTime()
		{
			global::java.lang.String __ret = new global::java.lang.String(getDateTime_mid0.CallObject(this));
			return __ret;
		}
		
		/// <summary>
		/// Same pattern as getDateTime: invoke the no-argument handle on this object and wrap the
		/// returned reference as a java.lang.String.
		/// </summary>
		public global::java.lang.String getCite()
		{
			global::java.lang.String __ret = new global::java.lang.String(getCite_mid1.CallObject(this));
			return __ret;
		}
		
		/// <summary>
		/// Passes arg0 as the only JNI argument; CallVoid matches the V return in the descriptor,
		/// so no result is read back.
		/// </summary>
		public void setCite(global::java.lang.String arg0)
		{
			setCite_mid2.CallVoid(this, arg0);
		}
		
		public void setDateTime(global::java.lang.String arg0)
		{
			setDateTime_mid3.CallVoid(this, arg0);
		}
		
		/// <summary>
		/// Reads the element's id through the Java getter and wraps it; setId below writes it
		/// through a separate handle.
		/// </summary>
		public global::java.lang.String getId()
		{
			global::java.lang.String __ret = new global::java.lang.String(getId_mid4.CallObject(this));
			return __ret;
		}
		
		public global::java.lang.String getClassName()
		{
			global::java.lang.String __ret = new global::java.lang.String(getClassName_mid5.CallObject(this));
			return __ret;
		}
		
		public void setId(global::java.lang.String arg0)
		{
			setId_mid6.CallVoid(this, arg0);
		}
		
		public global::java.lang.String getTitle()
		{
			global::java.lang.String __ret = new global::java.lang.String(getTitle_mid7.CallObject(this));
			return __ret;
		}
		
		public void setTitle(global::java.lang.String arg0)
		{
			setTitle_mid8.CallVoid(this, arg0);
		}
		
		public void setClassName(global::java.lang.String arg0)
		{
			setClassName_mid9.CallVoid(this, arg0);
		}
		
		public void setLang(global::java.lang.String arg0)
		{
			setLang_mid10.CallVoid(this, arg0);
		}
		
		public void setDir(global::java.lang.String arg0)
		{
			setDir_mid11.CallVoid(this, arg0);
		}
		
		/// <summary>
		/// Forwards to the Java getter and wraps the result in the same string proxy as the other
		/// getters.
		/// </summary>
		public global::java.lang.String getDir()
		{
			global::java.lang.String __ret = new global::java.lang.String(getDir_mid12.CallObject(this));
			return __ret;
		}
		
		public global::java.lang.String getLang()
		{
			global::java.lang.String __ret = new global::java.lang.String(getLang_mid13.CallObject(this));
			return __ret;
		}
		
		/// <summary>
		/// Forwards the attribute name and wraps whatever string Java returns in a new proxy.
		/// </summary>
		public global::java.lang.String getAttribute(global::java.lang.String arg0)
		{
			global::java.lang.String __ret = new global::java.lang.String(getAttribute_mid14.CallObject(this, arg0));
			return __ret;
		}
		
		/// <summary>
		/// Argument order follows the descriptor: arg0 is the attribute name and arg1 its value,
		/// per the DOM Element contract.
		/// </summary>
		public void setAttribute(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			setAttribute_mid15.CallVoid(this, arg0, arg1);
		}
		
		/// <summary>
		/// Single String argument naming the attribute to remove, with no result returned.
		/// </summary>
		public void removeAttribute(global::java.lang.String arg0)
		{
			removeAttribute_mid16.CallVoid(this, arg0);
		}
		
		/// <summary>
		/// Per the DOM contract arg0 is the namespace URI and arg1 the local name; both are passed
		/// straight through in that order.
		/// </summary>
		public global::java.lang.String getAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			global::java.lang.String __ret = new global::java.lang.String(getAttributeNS_mid17.CallObject(this, arg0, arg1));
			return __ret;
		}
		
		public global::org.w3c.dom.Attr getAttributeNode(global::java.lang.String arg0)
		{
			// The result proxy type is fixed to AttrJNIImpl by the declared return type, not
			// chosen from the Java object's runtime class.
			global::org.w3c.dom.Attr __ret = new global::org.w3c.dom.AttrJNIImpl(getAttributeNode_mid18.CallObject(this, arg0));
			return __ret;
		}
		
		public global::org.w3c.dom.Attr getAttributeNodeNS(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			global::org.w3c.dom.Attr __ret = new global::org.w3c.dom.AttrJNIImpl(getAttributeNodeNS_mid19.CallObject(this, arg0, arg1));
			return __ret;
		}
		
		public global::org.w3c.dom.NodeList getElementsByTagName(global::java.lang.String arg0)
		{
			// The returned Java list is wrapped in NodeListJNIImpl, so item access on the result
			// also crosses JNI.
			global::org.w3c.dom.NodeList __ret = new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagName_mid20.CallObject(this, arg0));
			return __ret;
		}
		
		public global::org.w3c.dom.NodeList getElementsByTagNameNS(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			// Namespace URI then local name, as in getAttributeNS, with the result wrapped as a
			// node list proxy.
			global::org.w3c.dom.NodeList __ret = new global::org.w3c.dom.NodeListJNIImpl(getElementsByTagNameNS_mid21.CallObject(this, arg0, arg1));
			return __ret;
		}
		
		public global::org.w3c.dom.TypeInfo getSchemaTypeInfo()
		{
			// Wraps the returned Java TypeInfo reference in its C# proxy; like the other object
			// results, it is wrapped without inspecting the reference first.
			global::org.w3c.dom.TypeInfo __ret = new global::org.w3c.dom.TypeInfoJNIImpl(getSchemaTypeInfo_mid22.CallObject(this));
			return __ret;
		}
		
		public global::java.lang.String getTagName()
		{
			global::java.lang.String __ret = new global::java.lang.String(getTagName_mid23.CallObject(this));
			return __ret;
		}
		
		public bool hasAttribute(global::java.lang.String arg0)
		{
			// CallBoolean yields a C# bool directly, so no wrapper object is created for boolean
			// results.
			bool __ret = hasAttribute_mid24.CallBoolean(this, arg0);
			return __ret;
		}
		
		public bool hasAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			// Two String arguments, namespace then local name, returning a bool straight from JNI.
			bool __ret = hasAttributeNS_mid25.CallBoolean(this, arg0, arg1);
			return __ret;
		}
		
		public void removeAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			removeAttributeNS_mid26.CallVoid(this, arg0, arg1);
		}
		
		public global::org.w3c.dom.Attr removeAttributeNode(global::org.w3c.dom.Attr arg0)
		{
			// The Attr argument is handed to the JNI call as given, and the Java result is wrapped
			// in a new AttrJNIImpl proxy.
			global::org.w3c.dom.Attr __ret = new global::org.w3c.dom.AttrJNIImpl(removeAttributeNode_mid27.CallObject(this, arg0));
			return __ret;
		}
		
		public void setAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2)
		{
			// Three strings passed positionally, per the DOM contract the namespace URI, qualified
			// name and value.
			setAttributeNS_mid28.CallVoid(this, arg0, arg1, arg2);
		}
		
		public global::org.w3c.dom.Attr setAttributeNode(global::org.w3c.dom.Attr arg0)
		{
			// Forwards the Attr and wraps the Java return as AttrJNIImpl, matching the
			// "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;" descriptor.
			global::org.w3c.dom.Attr __ret = new global::org.w3c.dom.AttrJNIImpl(setAttributeNode_mid29.CallObject(this, arg0));
			return __ret;
		}
		
		public global::org.w3c.dom.Attr setAttributeNodeNS(global::org.w3c.dom.Attr arg0)
		{
			global::org.w3c.dom.Attr __ret = new global::org.w3c.dom.AttrJNIImpl(setAttributeNodeNS_mid30.CallObject(this, arg0));
			return __ret;
		}
		
		public void setIdAttribute(global::java.lang.String arg0, bool arg1)
		{
			// The C# bool fills the descriptor's Z slot after the String name.
			setIdAttribute_mid31.CallVoid(this, arg0, arg1);
		}
		
		public void setIdAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, bool arg2)
		{
			// Two Strings then the bool, in the order the
			// "(Ljava/lang/String;Ljava/lang/String;Z)V" descriptor lists them.
			setIdAttributeNS_mid32.CallVoid(this, arg0, arg1, arg2);
		}
		
		public void setIdAttributeNode(global::org.w3c.dom.Attr arg0, bool arg1)
		{
			// Passes the Attr reference and the bool together, matching "(Lorg/w3c/dom/Attr;Z)V".
			setIdAttributeNode_mid33.CallVoid(this, arg0, arg1);
		}
		
		public void normalize()
		{
			// Takes no arguments beyond the target object and returns nothing, so only this is
			// passed.
			normalize_mid34.CallVoid(this);
		}
		
		public bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			// Two strings, per DOM a feature name and a version, answered by a Java boolean.
			bool __ret = isSupported_mid35.CallBoolean(this, arg0, arg1);
			return __ret;
		}
		
		public global::org.w3c.dom.NamedNodeMap getAttributes()
		{
			// Wraps the returned attribute map in NamedNodeMapJNIImpl.
			global::org.w3c.dom.NamedNodeMap __ret = new global::org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid36.CallObject(this));
			return __ret;
		}
		
		public global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0)
		{
			// Any Node result is wrapped as NodeJNIImpl whatever its Java runtime class, so the C#
			// object exposes the Node surface only through that proxy.
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(removeChild_mid37.CallObject(this, arg0));
			return __ret;
		}
		
		public global::java.lang.String getLocalName()
		{
			global::java.lang.String __ret = new global::java.lang.String(getLocalName_mid38.CallObject(this));
			return __ret;
		}
		
		public global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0)
		{
			// Forwards the child node and wraps the Java return value as a NodeJNIImpl.
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(appendChild_mid39.CallObject(this, arg0));
			return __ret;
		}
		
		public void setNodeValue(global::java.lang.String arg0)
		{
			setNodeValue_mid40.CallVoid(this, arg0);
		}
		
		public global::org.w3c.dom.Node cloneNode(bool arg0)
		{
			// The bool is the DOM deep flag selecting whether children are copied; the Java copy
			// comes back wrapped as a node proxy.
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(cloneNode_mid41.CallObject(this, arg0));
			return __ret;
		}
		
		public short compareDocumentPosition(global::org.w3c.dom.Node arg0)
		{
			// Java and C# short are both signed 16-bit, so the DOM position bitmask arrives
			// unchanged through CallShort.
			short __ret = compareDocumentPosition_mid42.CallShort(this, arg0);
			return __ret;
		}
		
		public global::java.lang.String getBaseURI()
		{
			global::java.lang.String __ret = new global::java.lang.String(getBaseURI_mid43.CallObject(this));
			return __ret;
		}
		
		public global::org.w3c.dom.NodeList getChildNodes()
		{
			global::org.w3c.dom.NodeList __ret = new global::org.w3c.dom.NodeListJNIImpl(getChildNodes_mid44.CallObject(this));
			return __ret;
		}
		
		public global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			// The Java return type is plain Object, so only a generic java.lang.Object proxy is
			// produced and callers must interpret it themselves.
			global::java.lang.Object __ret = new global::java.lang.Object(getFeature_mid45.CallObject(this, arg0, arg1));
			return __ret;
		}
		
		public global::org.w3c.dom.Node getFirstChild()
		{
			// Wraps the first child as a NodeJNIImpl, following the same path as getLastChild
			// below.
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getFirstChild_mid46.CallObject(this));
			return __ret;
		}
		
		public global::org.w3c.dom.Node getLastChild()
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getLastChild_mid47.CallObject(this));
			return __ret;
		}
		
		public global::java.lang.String getNamespaceURI()
		{
			global::java.lang.String __ret = new global::java.lang.String(getNamespaceURI_mid48.CallObject(this));
			return __ret;
		}
		
		public global::org.w3c.dom.Node getNextSibling()
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getNextSibling_mid49.CallObject(this));
			return __ret;
		}
		
		public global::java.lang.String getNodeName()
		{
			global::java.lang.String __ret = new global::java.lang.String(getNodeName_mid50.CallObject(this));
			return __ret;
		}
		
		public short getNodeType()
		{
			// Returns the node-type code as a short straight from CallShort, with no wrapping.
			short __ret = getNodeType_mid51.CallShort(this);
			return __ret;
		}
		
		public global::java.lang.String getNodeValue()
		{
			global::java.lang.String __ret = new global::java.lang.String(getNodeValue_mid52.CallObject(this));
			return __ret;
		}
		
		public global::org.w3c.dom.Document getOwnerDocument()
		{
			// The owning document is wrapped in DocumentJNIImpl because the declared result is
			// Document.
			global::org.w3c.dom.Document __ret = new global::org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid53.CallObject(this));
			return __ret;
		}
		
		public global::org.w3c.dom.Node getParentNode()
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getParentNode_mid54.CallObject(this));
			return __ret;
		}
		
		public global::java.lang.String getPrefix()
		{
			global::java.lang.String __ret = new global::java.lang.String(getPrefix_mid55.CallObject(this));
			return __ret;
		}
		
		public global::org.w3c.dom.Node getPreviousSibling()
		{
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid56.CallObject(this));
			return __ret;
		}
		
		public global::java.lang.String getTextContent()
		{
			global::java.lang.String __ret = new global::java.lang.String(getTextContent_mid57.CallObject(this));
			return __ret;
		}
		
		public global::java.lang.Object getUserData(global::java.lang.String arg0)
		{
			// The key string is forwarded and the stored Java object comes back wrapped as a
			// generic java.lang.Object.
			global::java.lang.Object __ret = new global::java.lang.Object(getUserData_mid58.CallObject(this, arg0));
			return __ret;
		}
		
		public bool hasAttributes()
		{
			bool __ret = hasAttributes_mid59.CallBoolean(this);
			return __ret;
		}
		
		public bool hasChildNodes()
		{
			// No arguments; the bool comes directly from CallBoolean.
			bool __ret = hasChildNodes_mid60.CallBoolean(this);
			return __ret;
		}
		
		public global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
		{
			// Two Node arguments in descriptor order: per DOM, arg0 is the node to insert and arg1
			// the existing child it goes before.
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(insertBefore_mid61.CallObject(this, arg0, arg1));
			return __ret;
		}
		
		public bool isDefaultNamespace(global::java.lang.String arg0)
		{
			bool __ret = isDefaultNamespace_mid62.CallBoolean(this, arg0);
			return __ret;
		}
		
		public bool isEqualNode(global::org.w3c.dom.Node arg0)
		{
			// Passes the other node as the single argument and returns Java's boolean verdict
			// unchanged.
			bool __ret = isEqualNode_mid63.CallBoolean(this, arg0);
			return __ret;
		}
		
		public bool isSameNode(global::org.w3c.dom.Node arg0)
		{
			bool __ret = isSameNode_mid64.CallBoolean(this, arg0);
			return __ret;
		}
		
		public global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0)
		{
			global::java.lang.String __ret = new global::java.lang.String(lookupNamespaceURI_mid65.CallObject(this, arg0));
			return __ret;
		}
		
		public global::java.lang.String lookupPrefix(global::java.lang.String arg0)
		{
			global::java.lang.String __ret = new global::java.lang.String(lookupPrefix_mid66.CallObject(this, arg0));
			return __ret;
		}
		
		public global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
		{
			// Per DOM, arg0 is the new child and arg1 the child being replaced; swapping them in
			// this call would reverse the operation.
			global::org.w3c.dom.Node __ret = new global::org.w3c.dom.NodeJNIImpl(replaceChild_mid67.CallObject(this, arg0, arg1));
			return __ret;
		}
		
		public void setPrefix(global::java.lang.String arg0)
		{
			// Single String argument with a void result, like the other setters.
			setPrefix_mid68.CallVoid(this, arg0);
		}
		
		public void setTextContent(global::java.lang.String arg0)
		{
			setTextContent_mid69.CallVoid(this, arg0);
		}
		
		public global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2)
		{
			// All three arguments are forwarded in descriptor order; per DOM the Java result is
			// the data previously stored under the key, wrapped as a generic java.lang.Object.
			global::java.lang.Object __ret = new global::java.lang.Object(setUserData_mid70.CallObject(this, arg0, arg1, arg2));
			return __ret;
		}
	}
}
