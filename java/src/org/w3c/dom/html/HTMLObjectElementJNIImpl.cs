/*
 * Exposes a Java HTML object element to C# through JNI. The static constructor resolves the Java
 * class once, looks up each method ID by name and type descriptor, and caches the IDs in static
 * fields that all instances share. Each instance wraps one Java object handle given to its
 * constructor. Every interface method forwards to a cached method, passing the wrapper itself as
 * the receiver. Object results come back as handles and get a fresh C# wrapper on each call, while
 * int, bool and short results are returned directly.
 */
namespace org.w3c.dom.html
{
    using System;

    /// <summary>
    /// Sealed wrapper that implements HTMLObjectElement purely by delegation. It declares no
    /// instance fields, so all per-object state is the handle kept by the base java.lang.Object
    /// from the constructor argument.
    /// </summary>
    public sealed class HTMLObjectElementJNIImpl : java.lang.Object, HTMLObjectElement
    {
        /// <summary>
        /// Resolved handle for the Java class org/w3c/dom/html/HTMLObjectElement. It is assigned
        /// first in the static constructor, every method lookup below is made on it, and the JClass
        /// property exposes it.
        /// </summary>
        private static global::Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Cached method IDs, one per forwarded method. The numeric suffix follows the order in
        /// which the static constructor assigns them, from 0 to 102, and carries no other meaning.
        /// Because the fields are static, the lookups happen once per type initialization rather
        /// than once per wrapped object.
        /// </summary>
        private static global::Caffeine.Jni.JMethod getName_mid0;
        private static global::Caffeine.Jni.JMethod setName_mid1;
        private static global::Caffeine.Jni.JMethod getType_mid2;
        private static global::Caffeine.Jni.JMethod getCodeBase_mid3;
        private static global::Caffeine.Jni.JMethod getData_mid4;
        private static global::Caffeine.Jni.JMethod getHeight_mid5;
        private static global::Caffeine.Jni.JMethod getWidth_mid6;
        private static global::Caffeine.Jni.JMethod setType_mid7;
        private static global::Caffeine.Jni.JMethod getBorder_mid8;
        private static global::Caffeine.Jni.JMethod setBorder_mid9;
        private static global::Caffeine.Jni.JMethod getCode_mid10;
        private static global::Caffeine.Jni.JMethod setHeight_mid11;
        private static global::Caffeine.Jni.JMethod setWidth_mid12;
        private static global::Caffeine.Jni.JMethod setData_mid13;
        /// <summary>
        /// Unlike most of its neighbours, this handle is bound to a method returning a Java int.
        /// Its wrapper therefore calls CallInt instead of wrapping an object handle.
        /// </summary>
        private static global::Caffeine.Jni.JMethod getTabIndex_mid14;
        private static global::Caffeine.Jni.JMethod setCode_mid15;
        private static global::Caffeine.Jni.JMethod setArchive_mid16;
        private static global::Caffeine.Jni.JMethod setTabIndex_mid17;
        private static global::Caffeine.Jni.JMethod getAlign_mid18;
        private static global::Caffeine.Jni.JMethod getArchive_mid19;
        private static global::Caffeine.Jni.JMethod getHspace_mid20;
        private static global::Caffeine.Jni.JMethod getVspace_mid21;
        private static global::Caffeine.Jni.JMethod setAlign_mid22;
        private static global::Caffeine.Jni.JMethod setCodeBase_mid23;
        private static global::Caffeine.Jni.JMethod setHspace_mid24;
        private static global::Caffeine.Jni.JMethod setVspace_mid25;
        /// <summary>
        /// getForm and getContentDocument resolve to methods returning DOM objects rather than
        /// strings. Their wrappers build HTMLFormElementJNIImpl and DocumentJNIImpl around the
        /// returned handles.
        /// </summary>
        private static global::Caffeine.Jni.JMethod getForm_mid26;
        private static global::Caffeine.Jni.JMethod getContentDocument_mid27;
        private static global::Caffeine.Jni.JMethod getUseMap_mid28;
        private static global::Caffeine.Jni.JMethod setUseMap_mid29;
        private static global::Caffeine.Jni.JMethod getCodeType_mid30;
        /// <summary>
        /// Bound to a boolean-returning method, so getDeclare reads it with CallBoolean and creates
        /// no wrapper object.
        /// </summary>
        private static global::Caffeine.Jni.JMethod getDeclare_mid31;
        private static global::Caffeine.Jni.JMethod getStandby_mid32;
        private static global::Caffeine.Jni.JMethod setCodeType_mid33;
        private static global::Caffeine.Jni.JMethod setDeclare_mid34;
        private static global::Caffeine.Jni.JMethod setStandby_mid35;
        /// <summary>
        /// From here on the handles cover general element, attribute and node methods. They are
        /// still looked up on the same HTMLObjectElement class handle, not on separate classes.
        /// </summary>
        private static global::Caffeine.Jni.JMethod getId_mid36;
        private static global::Caffeine.Jni.JMethod getClassName_mid37;
        private static global::Caffeine.Jni.JMethod setId_mid38;
        private static global::Caffeine.Jni.JMethod getTitle_mid39;
        private static global::Caffeine.Jni.JMethod setTitle_mid40;
        private static global::Caffeine.Jni.JMethod setClassName_mid41;
        private static global::Caffeine.Jni.JMethod setLang_mid42;
        private static global::Caffeine.Jni.JMethod setDir_mid43;
        private static global::Caffeine.Jni.JMethod getDir_mid44;
        private static global::Caffeine.Jni.JMethod getLang_mid45;
        private static global::Caffeine.Jni.JMethod getAttribute_mid46;
        private static global::Caffeine.Jni.JMethod setAttribute_mid47;
        private static global::Caffeine.Jni.JMethod removeAttribute_mid48;
        private static global::Caffeine.Jni.JMethod getAttributeNS_mid49;
        private static global::Caffeine.Jni.JMethod getAttributeNode_mid50;
        private static global::Caffeine.Jni.JMethod getAttributeNodeNS_mid51;
        private static global::Caffeine.Jni.JMethod getElementsByTagName_mid52;
        private static global::Caffeine.Jni.JMethod getElementsByTagNameNS_mid53;
        private static global::Caffeine.Jni.JMethod getSchemaTypeInfo_mid54;
        private static global::Caffeine.Jni.JMethod getTagName_mid55;
        private static global::Caffeine.Jni.JMethod hasAttribute_mid56;
        private static global::Caffeine.Jni.JMethod hasAttributeNS_mid57;
        private static global::Caffeine.Jni.JMethod removeAttributeNS_mid58;
        private static global::Caffeine.Jni.JMethod removeAttributeNode_mid59;
        private static global::Caffeine.Jni.JMethod setAttributeNS_mid60;
        private static global::Caffeine.Jni.JMethod setAttributeNode_mid61;
        private static global::Caffeine.Jni.JMethod setAttributeNodeNS_mid62;
        private static global::Caffeine.Jni.JMethod setIdAttribute_mid63;
        private static global::Caffeine.Jni.JMethod setIdAttributeNS_mid64;
        private static global::Caffeine.Jni.JMethod setIdAttributeNode_mid65;
        private static global::Caffeine.Jni.JMethod normalize_mid66;
        private static global::Caffeine.Jni.JMethod isSupported_mid67;
        private static global::Caffeine.Jni.JMethod getAttributes_mid68;
        private static global::Caffeine.Jni.JMethod removeChild_mid69;
        private static global::Caffeine.Jni.JMethod getLocalName_mid70;
        private static global::Caffeine.Jni.JMethod appendChild_mid71;
        private static global::Caffeine.Jni.JMethod setNodeValue_mid72;
        private static global::Caffeine.Jni.JMethod cloneNode_mid73;
        /// <summary>
        /// compareDocumentPosition and getNodeType, a few lines below, are the only methods here
        /// that return a Java short. Both are read with CallShort.
        /// </summary>
        private static global::Caffeine.Jni.JMethod compareDocumentPosition_mid74;
        private static global::Caffeine.Jni.JMethod getBaseURI_mid75;
        private static global::Caffeine.Jni.JMethod getChildNodes_mid76;
        private static global::Caffeine.Jni.JMethod getFeature_mid77;
        private static global::Caffeine.Jni.JMethod getFirstChild_mid78;
        private static global::Caffeine.Jni.JMethod getLastChild_mid79;
        private static global::Caffeine.Jni.JMethod getNamespaceURI_mid80;
        private static global::Caffeine.Jni.JMethod getNextSibling_mid81;
        private static global::Caffeine.Jni.JMethod getNodeName_mid82;
        private static global::Caffeine.Jni.JMethod getNodeType_mid83;
        private static global::Caffeine.Jni.JMethod getNodeValue_mid84;
        private static global::Caffeine.Jni.JMethod getOwnerDocument_mid85;
        private static global::Caffeine.Jni.JMethod getParentNode_mid86;
        private static global::Caffeine.Jni.JMethod getPrefix_mid87;
        private static global::Caffeine.Jni.JMethod getPreviousSibling_mid88;
        private static global::Caffeine.Jni.JMethod getTextContent_mid89;
        /// <summary>
        /// getUserData, getFeature and setUserData are the methods whose results are typed as plain
        /// Java Object. They are wrapped as java.lang.Object with no narrower type.
        /// </summary>
        private static global::Caffeine.Jni.JMethod getUserData_mid90;
        private static global::Caffeine.Jni.JMethod hasAttributes_mid91;
        private static global::Caffeine.Jni.JMethod hasChildNodes_mid92;
        private static global::Caffeine.Jni.JMethod insertBefore_mid93;
        private static global::Caffeine.Jni.JMethod isDefaultNamespace_mid94;
        private static global::Caffeine.Jni.JMethod isEqualNode_mid95;
        private static global::Caffeine.Jni.JMethod isSameNode_mid96;
        private static global::Caffeine.Jni.JMethod lookupNamespaceURI_mid97;
        private static global::Caffeine.Jni.JMethod lookupPrefix_mid98;
        private static global::Caffeine.Jni.JMethod replaceChild_mid99;
        private static global::Caffeine.Jni.JMethod setPrefix_mid100;
        private static global::Caffeine.Jni.JMethod setTextContent_mid101;
        /// <summary>
        /// Last cached ID and the one with the most parameters. Its three arguments are passed in
        /// descriptor order by setUserData.
        /// </summary>
        private static global::Caffeine.Jni.JMethod setUserData_mid102;
        
        /// <summary>
        /// Runs once before the type is first used. clazz must be assigned before anything else,
        /// because every following lookup calls GetMethod on it. If any statement here throws, the
        /// runtime reports a TypeInitializationException on first use, and the type stays unusable
        /// in that application domain.
        /// </summary>
        static HTMLObjectElementJNIImpl()
        {
            // The class name is written in JNI's slash-separated internal form, not the dotted
            // form used in Java source.
            clazz = global::Caffeine.Jni.JClass.ForName("org/w3c/dom/html/HTMLObjectElement");
            // Each lookup pairs a method name with a JNI type descriptor. The parenthesised part
            // lists the parameter types and the rest is the return type, so ()Ljava/lang/String;
            // means no arguments and a String result. Name and descriptor together select one
            // overload, so both must match the Java declaration exactly.
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            // (Ljava/lang/String;)V means one String parameter and a void result. Every setter
            // with this shape is invoked through CallVoid below.
            setName_mid1 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
            getType_mid2 = clazz.GetMethod("getType", "()Ljava/lang/String;");
            getCodeBase_mid3 = clazz.GetMethod("getCodeBase", "()Ljava/lang/String;");
            getData_mid4 = clazz.GetMethod("getData", "()Ljava/lang/String;");
            getHeight_mid5 = clazz.GetMethod("getHeight", "()Ljava/lang/String;");
            getWidth_mid6 = clazz.GetMethod("getWidth", "()Ljava/lang/String;");
            setType_mid7 = clazz.GetMethod("setType", "(Ljava/lang/String;)V");
            getBorder_mid8 = clazz.GetMethod("getBorder", "()Ljava/lang/String;");
            setBorder_mid9 = clazz.GetMethod("setBorder", "(Ljava/lang/String;)V");
            getCode_mid10 = clazz.GetMethod("getCode", "()Ljava/lang/String;");
            setHeight_mid11 = clazz.GetMethod("setHeight", "(Ljava/lang/String;)V");
            setWidth_mid12 = clazz.GetMethod("setWidth", "(Ljava/lang/String;)V");
            setData_mid13 = clazz.GetMethod("setData", "(Ljava/lang/String;)V");
            getTabIndex_mid14 = clazz.GetMethod("getTabIndex", "()I");
            setCode_mid15 = clazz.GetMethod("setCode", "(Ljava/lang/String;)V");
            setArchive_mid16 = clazz.GetMethod("setArchive", "(Ljava/lang/String;)V");
            setTabIndex_mid17 = clazz.GetMethod("setTabIndex", "(I)V");
            getAlign_mid18 = clazz.GetMethod("getAlign", "()Ljava/lang/String;");
            getArchive_mid19 = clazz.GetMethod("getArchive", "()Ljava/lang/String;");
            getHspace_mid20 = clazz.GetMethod("getHspace", "()Ljava/lang/String;");
            getVspace_mid21 = clazz.GetMethod("getVspace", "()Ljava/lang/String;");
            setAlign_mid22 = clazz.GetMethod("setAlign", "(Ljava/lang/String;)V");
            setCodeBase_mid23 = clazz.GetMethod("setCodeBase", "(Ljava/lang/String;)V");
            setHspace_mid24 = clazz.GetMethod("setHspace", "(Ljava/lang/String;)V");
            setVspace_mid25 = clazz.GetMethod("setVspace", "(Ljava/lang/String;)V");
            // A return descriptor can name a DOM type, as Lorg/w3c/dom/html/HTMLFormElement; does
            // here. The C# wrapper then builds the matching JNIImpl type around the handle.
            getForm_mid26 = clazz.GetMethod("getForm", "()Lorg/w3c/dom/html/HTMLFormElement;");
            getContentDocument_mid27 = clazz.GetMethod("getContentDocument", "()Lorg/w3c/dom/Document;");
            getUseMap_mid28 = clazz.GetMethod("getUseMap", "()Ljava/lang/String;");
            setUseMap_mid29 = clazz.GetMethod("setUseMap", "(Ljava/lang/String;)V");
            getCodeType_mid30 = clazz.GetMethod("getCodeType", "()Ljava/lang/String;");
            // Z is the JNI code for boolean. getDeclare returns it through CallBoolean, and
            // setDeclare below takes a C# bool for (Z)V.
            getDeclare_mid31 = clazz.GetMethod("getDeclare", "()Z");
            getStandby_mid32 = clazz.GetMethod("getStandby", "()Ljava/lang/String;");
            setCodeType_mid33 = clazz.GetMethod("setCodeType", "(Ljava/lang/String;)V");
            setDeclare_mid34 = clazz.GetMethod("setDeclare", "(Z)V");
            setStandby_mid35 = clazz.GetMethod("setStandby", "(Ljava/lang/String;)V");
            getId_mid36 = clazz.GetMethod("getId", "()Ljava/lang/String;");
            getClassName_mid37 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setId_mid38 = clazz.GetMethod("setId", "(Ljava/lang/String;)V");
            getTitle_mid39 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
            setTitle_mid40 = clazz.GetMethod("setTitle", "(Ljava/lang/String;)V");
            setClassName_mid41 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setLang_mid42 = clazz.GetMethod("setLang", "(Ljava/lang/String;)V");
            setDir_mid43 = clazz.GetMethod("setDir", "(Ljava/lang/String;)V");
            getDir_mid44 = clazz.GetMethod("getDir", "()Ljava/lang/String;");
            getLang_mid45 = clazz.GetMethod("getLang", "()Ljava/lang/String;");
            // Descriptors list parameters in order, so getAttribute takes one String and returns
            // one. getAttributeNS below takes two Strings and returns one.
            getAttribute_mid46 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
            setAttribute_mid47 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttribute_mid48 = clazz.GetMethod("removeAttribute", "(Ljava/lang/String;)V");
            getAttributeNS_mid49 = clazz.GetMethod("getAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            getAttributeNode_mid50 = clazz.GetMethod("getAttributeNode", "(Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getAttributeNodeNS_mid51 = clazz.GetMethod("getAttributeNodeNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Attr;");
            getElementsByTagName_mid52 = clazz.GetMethod("getElementsByTagName", "(Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getElementsByTagNameNS_mid53 = clazz.GetMethod("getElementsByTagNameNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/NodeList;");
            getSchemaTypeInfo_mid54 = clazz.GetMethod("getSchemaTypeInfo", "()Lorg/w3c/dom/TypeInfo;");
            getTagName_mid55 = clazz.GetMethod("getTagName", "()Ljava/lang/String;");
            hasAttribute_mid56 = clazz.GetMethod("hasAttribute", "(Ljava/lang/String;)Z");
            hasAttributeNS_mid57 = clazz.GetMethod("hasAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)Z");
            removeAttributeNS_mid58 = clazz.GetMethod("removeAttributeNS", "(Ljava/lang/String;Ljava/lang/String;)V");
            removeAttributeNode_mid59 = clazz.GetMethod("removeAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // setAttributeNS takes three Strings. The C# wrapper passes arg0, arg1 and arg2 in
            // exactly this order.
            setAttributeNS_mid60 = clazz.GetMethod("setAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            setAttributeNode_mid61 = clazz.GetMethod("setAttributeNode", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            setAttributeNodeNS_mid62 = clazz.GetMethod("setAttributeNodeNS", "(Lorg/w3c/dom/Attr;)Lorg/w3c/dom/Attr;");
            // Mixed parameter lists follow the descriptor order: here a String then a boolean,
            // matching setIdAttribute(arg0, arg1).
            setIdAttribute_mid63 = clazz.GetMethod("setIdAttribute", "(Ljava/lang/String;Z)V");
            setIdAttributeNS_mid64 = clazz.GetMethod("setIdAttributeNS", "(Ljava/lang/String;Ljava/lang/String;Z)V");
            setIdAttributeNode_mid65 = clazz.GetMethod("setIdAttributeNode", "(Lorg/w3c/dom/Attr;Z)V");
            normalize_mid66 = clazz.GetMethod("normalize", "()V");
            isSupported_mid67 = clazz.GetMethod("isSupported", "(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid68 = clazz.GetMethod("getAttributes", "()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid69 = clazz.GetMethod("removeChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid70 = clazz.GetMethod("getLocalName", "()Ljava/lang/String;");
            appendChild_mid71 = clazz.GetMethod("appendChild", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid72 = clazz.GetMethod("setNodeValue", "(Ljava/lang/String;)V");
            cloneNode_mid73 = clazz.GetMethod("cloneNode", "(Z)Lorg/w3c/dom/Node;");
            // S is the JNI code for short. compareDocumentPosition and getNodeType therefore use
            // CallShort and return a C# short.
            compareDocumentPosition_mid74 = clazz.GetMethod("compareDocumentPosition", "(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid75 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");
            getChildNodes_mid76 = clazz.GetMethod("getChildNodes", "()Lorg/w3c/dom/NodeList;");
            // Ljava/lang/Object; results are wrapped as plain java.lang.Object in C#, as
            // getFeature, getUserData and setUserData do.
            getFeature_mid77 = clazz.GetMethod("getFeature", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid78 = clazz.GetMethod("getFirstChild", "()Lorg/w3c/dom/Node;");
            getLastChild_mid79 = clazz.GetMethod("getLastChild", "()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid80 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getNextSibling_mid81 = clazz.GetMethod("getNextSibling", "()Lorg/w3c/dom/Node;");
            getNodeName_mid82 = clazz.GetMethod("getNodeName", "()Ljava/lang/String;");
            getNodeType_mid83 = clazz.GetMethod("getNodeType", "()S");
            getNodeValue_mid84 = clazz.GetMethod("getNodeValue", "()Ljava/lang/String;");
            getOwnerDocument_mid85 = clazz.GetMethod("getOwnerDocument", "()Lorg/w3c/dom/Document;");
            getParentNode_mid86 = clazz.GetMethod("getParentNode", "()Lorg/w3c/dom/Node;");
            getPrefix_mid87 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            getPreviousSibling_mid88 = clazz.GetMethod("getPreviousSibling", "()Lorg/w3c/dom/Node;");
            getTextContent_mid89 = clazz.GetMethod("getTextContent", "()Ljava/lang/String;");
            getUserData_mid90 = clazz.GetMethod("getUserData", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid91 = clazz.GetMethod("hasAttributes", "()Z");
            hasChildNodes_mid92 = clazz.GetMethod("hasChildNodes", "()Z");
            insertBefore_mid93 = clazz.GetMethod("insertBefore", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid94 = clazz.GetMethod("isDefaultNamespace", "(Ljava/lang/String;)Z");
            isEqualNode_mid95 = clazz.GetMethod("isEqualNode", "(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid96 = clazz.GetMethod("isSameNode", "(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid97 = clazz.GetMethod("lookupNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid98 = clazz.GetMethod("lookupPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid99 = clazz.GetMethod("replaceChild", "(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid100 = clazz.GetMethod("setPrefix", "(Ljava/lang/String;)V");
            setTextContent_mid101 = clazz.GetMethod("setTextContent", "(Ljava/lang/String;)V");
            // This descriptor has String, Object and UserDataHandler parameters and an Object
            // result. It is the final assignment, so by the end of the constructor all 103 method
            // fields are set.
            setUserData_mid102 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
        
        /// <summary>
        /// Wraps an existing Java object handle. The handle goes to the base class and is what each
        /// forwarding method passes as this. Nothing here checks that the object is an instance of
        /// the resolved class; the cached method IDs assume it, so the caller must ensure it.
        /// </summary>
        public HTMLObjectElementJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other)
        {
        }
        
        /// <summary>
        /// Exposes the resolved class handle. Reading this static property runs the static
        /// constructor first if it has not run yet, so the returned handle is always the one the
        /// lookups used.
        /// </summary>
        public static global::Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        
        /// <summary>
        /// Every string getter follows this shape: call the cached method with this wrapper as the
        /// receiver, then wrap the returned handle in a new java.lang.String. Because of new, two
        /// calls never return the same C# object, even if the Java side hands back the same string.
        /// </summary>
        public global::java.lang.String getName()
        {
            global::java.lang.String __return;
            // CallObject returns a raw object handle. The java.lang.String constructor turns it
            // into the C# type the interface promises.
            __return = new global::java.lang.String(getName_mid0.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Setters hand the argument straight to CallVoid with this as the receiver, with no
        /// conversion or checking in this wrapper.
        /// </summary>
        public void setName(global::java.lang.String arg0)
        {
            setName_mid1.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Uses getType_mid2, the no-argument String getter, and wraps the result the same way as
        /// getName.
        /// </summary>
        public global::java.lang.String getType()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getType_mid2.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to getCodeBase_mid3. setCodeBase further down writes through its own handle,
        /// setCodeBase_mid23.
        /// </summary>
        public global::java.lang.String getCodeBase()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getCodeBase_mid3.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to getData_mid4. The paired setter setData uses setData_mid13.
        /// </summary>
        public global::java.lang.String getData()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getData_mid4.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Height comes back as a string, not a number, because the resolved Java method returns
        /// String. Callers must parse it if they need a size.
        /// </summary>
        public global::java.lang.String getHeight()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getHeight_mid5.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Width is a string for the same reason as height. The descriptor ()Ljava/lang/String;
        /// fixes the type.
        /// </summary>
        public global::java.lang.String getWidth()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getWidth_mid6.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Writes the type through setType_mid7. The value is not read back or compared with
        /// getType.
        /// </summary>
        public void setType(global::java.lang.String arg0)
        {
            setType_mid7.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Border is a string, like the other size-like attributes here.
        /// </summary>
        public global::java.lang.String getBorder()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getBorder_mid8.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to setBorder_mid9 with the string unchanged.
        /// </summary>
        public void setBorder(global::java.lang.String arg0)
        {
            setBorder_mid9.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to getCode_mid10. setCode further down uses setCode_mid15.
        /// </summary>
        public global::java.lang.String getCode()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getCode_mid10.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Takes a string, matching the (Ljava/lang/String;)V descriptor. A numeric height must be
        /// formatted by the caller first.
        /// </summary>
        public void setHeight(global::java.lang.String arg0)
        {
            setHeight_mid11.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Same contract as setHeight, through setWidth_mid12.
        /// </summary>
        public void setWidth(global::java.lang.String arg0)
        {
            setWidth_mid12.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to setData_mid13 with this as the receiver.
        /// </summary>
        public void setData(global::java.lang.String arg0)
        {
            setData_mid13.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Returns the Java int directly from CallInt. No wrapper object is created, unlike the
        /// string getters.
        /// </summary>
        public int getTabIndex()
        {
            int __return;
            __return = getTabIndex_mid14.CallInt(this);
            return __return;
        }
        
        /// <summary>
        /// Forwards the code string to setCode_mid15.
        /// </summary>
        public void setCode(global::java.lang.String arg0)
        {
            setCode_mid15.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to setArchive_mid16. getArchive reads the value through getArchive_mid19.
        /// </summary>
        public void setArchive(global::java.lang.String arg0)
        {
            setArchive_mid16.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Passes a C# int for the Java int parameter. Both are 32-bit signed, so every value maps
        /// one to one.
        /// </summary>
        public void setTabIndex(int arg0)
        {
            setTabIndex_mid17.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to getAlign_mid18 and wraps the result as a new String.
        /// </summary>
        public global::java.lang.String getAlign()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getAlign_mid18.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to getArchive_mid19, the getter that pairs with setArchive above.
        /// </summary>
        public global::java.lang.String getArchive()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getArchive_mid19.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Horizontal space comes back as a string, like height and width.
        /// </summary>
        public global::java.lang.String getHspace()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getHspace_mid20.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Vertical space comes back as a string, read through getVspace_mid21.
        /// </summary>
        public global::java.lang.String getVspace()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getVspace_mid21.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to setAlign_mid22.
        /// </summary>
        public void setAlign(global::java.lang.String arg0)
        {
            setAlign_mid22.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to setCodeBase_mid23.
        /// </summary>
        public void setCodeBase(global::java.lang.String arg0)
        {
            setCodeBase_mid23.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Takes a string for the space value, matching its (Ljava/lang/String;)V descriptor.
        /// </summary>
        public void setHspace(global::java.lang.String arg0)
        {
            setHspace_mid24.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to setVspace_mid25 unchanged.
        /// </summary>
        public void setVspace(global::java.lang.String arg0)
        {
            setVspace_mid25.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Wraps the returned handle as HTMLFormElementJNIImpl, building a new wrapper on every
        /// call.
        /// </summary>
        public HTMLFormElement getForm()
        {
            HTMLFormElement __return;
            __return = new HTMLFormElementJNIImpl(getForm_mid26.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Wraps the result as DocumentJNIImpl, the same wrapper type that getOwnerDocument uses
        /// below.
        /// </summary>
        public global::org.w3c.dom.Document getContentDocument()
        {
            global::org.w3c.dom.Document __return;
            __return = new DocumentJNIImpl(getContentDocument_mid27.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to getUseMap_mid28, paired with setUseMap through setUseMap_mid29.
        /// </summary>
        public global::java.lang.String getUseMap()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getUseMap_mid28.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards the string to setUseMap_mid29.
        /// </summary>
        public void setUseMap(global::java.lang.String arg0)
        {
            setUseMap_mid29.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to getCodeType_mid30 and wraps the result as a String.
        /// </summary>
        public global::java.lang.String getCodeType()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getCodeType_mid30.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Returns the Java boolean directly through CallBoolean.
        /// </summary>
        public bool getDeclare()
        {
            bool __return;
            __return = getDeclare_mid31.CallBoolean(this);
            return __return;
        }
        
        /// <summary>
        /// Forwards to getStandby_mid32 and wraps the result as a String.
        /// </summary>
        public global::java.lang.String getStandby()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getStandby_mid32.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to setCodeType_mid33.
        /// </summary>
        public void setCodeType(global::java.lang.String arg0)
        {
            setCodeType_mid33.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Passes the C# bool for the Java boolean parameter of setDeclare_mid34.
        /// </summary>
        public void setDeclare(bool arg0)
        {
            setDeclare_mid34.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to setStandby_mid35.
        /// </summary>
        public void setStandby(global::java.lang.String arg0)
        {
            setStandby_mid35.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Reads the id through getId_mid36, the first of the handles grouped after the
        /// object-specific ones.
        /// </summary>
        public global::java.lang.String getId()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getId_mid36.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to getClassName_mid37. This is a Java element method, not the C# runtime type
        /// name of this wrapper.
        /// </summary>
        public global::java.lang.String getClassName()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getClassName_mid37.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to setId_mid38.
        /// </summary>
        public void setId(global::java.lang.String arg0)
        {
            setId_mid38.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to getTitle_mid39 and wraps the result as a new String.
        /// </summary>
        public global::java.lang.String getTitle()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getTitle_mid39.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to setTitle_mid40.
        /// </summary>
        public void setTitle(global::java.lang.String arg0)
        {
            setTitle_mid40.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to setClassName_mid41.
        /// </summary>
        public void setClassName(global::java.lang.String arg0)
        {
            setClassName_mid41.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to setLang_mid42.
        /// </summary>
        public void setLang(global::java.lang.String arg0)
        {
            setLang_mid42.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to setDir_mid43.
        /// </summary>
        public void setDir(global::java.lang.String arg0)
        {
            setDir_mid43.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to getDir_mid44 and wraps the result as a String.
        /// </summary>
        public global::java.lang.String getDir()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getDir_mid44.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to getLang_mid45 and wraps the result as a String.
        /// </summary>
        public global::java.lang.String getLang()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getLang_mid45.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// The attribute name is passed after the receiver as the single method argument. The
        /// result is wrapped as a String.
        /// </summary>
        public global::java.lang.String getAttribute(global::java.lang.String arg0)
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getAttribute_mid46.CallObject(this, arg0));
            return __return;
        }
        
        /// <summary>
        /// arg0 and arg1 are passed in that order, matching the DOM order of name then value.
        /// Swapping them would swap name and value on the Java side.
        /// </summary>
        public void setAttribute(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            setAttribute_mid47.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>
        /// Forwards the attribute name to removeAttribute_mid48.
        /// </summary>
        public void removeAttribute(global::java.lang.String arg0)
        {
            removeAttribute_mid48.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Both strings are passed in declaration order: the namespace first, then the local name,
        /// as the DOM method defines.
        /// </summary>
        public global::java.lang.String getAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getAttributeNS_mid49.CallObject(this, arg0, arg1));
            return __return;
        }
        
        /// <summary>
        /// Wraps the returned handle in a new AttrJNIImpl.
        /// </summary>
        public global::org.w3c.dom.Attr getAttributeNode(global::java.lang.String arg0)
        {
            global::org.w3c.dom.Attr __return;
            __return = new AttrJNIImpl(getAttributeNode_mid50.CallObject(this, arg0));
            return __return;
        }
        
        /// <summary>
        /// Like getAttributeNode, but the descriptor takes two Strings, forwarded in order.
        /// </summary>
        public global::org.w3c.dom.Attr getAttributeNodeNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            global::org.w3c.dom.Attr __return;
            __return = new AttrJNIImpl(getAttributeNodeNS_mid51.CallObject(this, arg0, arg1));
            return __return;
        }
        
        /// <summary>
        /// Wraps the returned handle in a new NodeListJNIImpl, built fresh on each call.
        /// </summary>
        public global::org.w3c.dom.NodeList getElementsByTagName(global::java.lang.String arg0)
        {
            global::org.w3c.dom.NodeList __return;
            __return = new NodeListJNIImpl(getElementsByTagName_mid52.CallObject(this, arg0));
            return __return;
        }
        
        /// <summary>
        /// Same as getElementsByTagName but with two String arguments, forwarded in order.
        /// </summary>
        public global::org.w3c.dom.NodeList getElementsByTagNameNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            global::org.w3c.dom.NodeList __return;
            __return = new NodeListJNIImpl(getElementsByTagNameNS_mid53.CallObject(this, arg0, arg1));
            return __return;
        }
        
        /// <summary>
        /// Wraps the returned handle as TypeInfoJNIImpl.
        /// </summary>
        public global::org.w3c.dom.TypeInfo getSchemaTypeInfo()
        {
            global::org.w3c.dom.TypeInfo __return;
            __return = new TypeInfoJNIImpl(getSchemaTypeInfo_mid54.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to getTagName_mid55 and wraps the result as a String.
        /// </summary>
        public global::java.lang.String getTagName()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getTagName_mid55.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Returns the Java boolean directly, with one String argument.
        /// </summary>
        public bool hasAttribute(global::java.lang.String arg0)
        {
            bool __return;
            __return = hasAttribute_mid56.CallBoolean(this, arg0);
            return __return;
        }
        
        /// <summary>
        /// Returns the Java boolean directly, with two String arguments.
        /// </summary>
        public bool hasAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            bool __return;
            __return = hasAttributeNS_mid57.CallBoolean(this, arg0, arg1);
            return __return;
        }
        
        /// <summary>
        /// Forwards both strings to removeAttributeNS_mid58 in order.
        /// </summary>
        public void removeAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            removeAttributeNS_mid58.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>
        /// The C# Attr argument is passed through as is. The returned handle gets a new
        /// AttrJNIImpl, which is a different C# object from arg0 even when Java returns the same
        /// node.
        /// </summary>
        public global::org.w3c.dom.Attr removeAttributeNode(global::org.w3c.dom.Attr arg0)
        {
            global::org.w3c.dom.Attr __return;
            __return = new AttrJNIImpl(removeAttributeNode_mid59.CallObject(this, arg0));
            return __return;
        }
        
        /// <summary>
        /// Forwards three strings in the order given by the descriptor.
        /// </summary>
        public void setAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2)
        {
            setAttributeNS_mid60.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>
        /// Passes the Attr through and wraps the returned handle in a new AttrJNIImpl.
        /// </summary>
        public global::org.w3c.dom.Attr setAttributeNode(global::org.w3c.dom.Attr arg0)
        {
            global::org.w3c.dom.Attr __return;
            __return = new AttrJNIImpl(setAttributeNode_mid61.CallObject(this, arg0));
            return __return;
        }
        
        /// <summary>
        /// Same shape as setAttributeNode, forwarded through setAttributeNodeNS_mid62.
        /// </summary>
        public global::org.w3c.dom.Attr setAttributeNodeNS(global::org.w3c.dom.Attr arg0)
        {
            global::org.w3c.dom.Attr __return;
            __return = new AttrJNIImpl(setAttributeNodeNS_mid62.CallObject(this, arg0));
            return __return;
        }
        
        /// <summary>
        /// Passes the String then the bool, in the order of the (Ljava/lang/String;Z)V descriptor.
        /// </summary>
        public void setIdAttribute(global::java.lang.String arg0, bool arg1)
        {
            setIdAttribute_mid63.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>
        /// Two Strings then a bool, forwarded in descriptor order.
        /// </summary>
        public void setIdAttributeNS(global::java.lang.String arg0, global::java.lang.String arg1, bool arg2)
        {
            setIdAttributeNS_mid64.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>
        /// An Attr then a bool, forwarded in descriptor order.
        /// </summary>
        public void setIdAttributeNode(global::org.w3c.dom.Attr arg0, bool arg1)
        {
            setIdAttributeNode_mid65.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>
        /// A no-argument void call, made through CallVoid with only the receiver.
        /// </summary>
        public void normalize()
        {
            normalize_mid66.CallVoid(this);
        }
        
        /// <summary>
        /// Returns the Java boolean for the two String arguments.
        /// </summary>
        public bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            bool __return;
            __return = isSupported_mid67.CallBoolean(this, arg0, arg1);
            return __return;
        }
        
        /// <summary>
        /// Wraps the returned handle as NamedNodeMapJNIImpl.
        /// </summary>
        public global::org.w3c.dom.NamedNodeMap getAttributes()
        {
            global::org.w3c.dom.NamedNodeMap __return;
            __return = new NamedNodeMapJNIImpl(getAttributes_mid68.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// The result is always wrapped as NodeJNIImpl, whatever kind of node the Java side
        /// returns.
        /// </summary>
        public global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0)
        {
            global::org.w3c.dom.Node __return;
            __return = new NodeJNIImpl(removeChild_mid69.CallObject(this, arg0));
            return __return;
        }
        
        /// <summary>
        /// Forwards to getLocalName_mid70 and wraps the result as a String.
        /// </summary>
        public global::java.lang.String getLocalName()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getLocalName_mid70.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Like removeChild, the returned node is wrapped as NodeJNIImpl.
        /// </summary>
        public global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0)
        {
            global::org.w3c.dom.Node __return;
            __return = new NodeJNIImpl(appendChild_mid71.CallObject(this, arg0));
            return __return;
        }
        
        /// <summary>
        /// Forwards to setNodeValue_mid72.
        /// </summary>
        public void setNodeValue(global::java.lang.String arg0)
        {
            setNodeValue_mid72.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// arg0 is the deep flag, passed as a Java boolean. The clone comes back wrapped as
        /// NodeJNIImpl, so its C# type is not this class.
        /// </summary>
        public global::org.w3c.dom.Node cloneNode(bool arg0)
        {
            global::org.w3c.dom.Node __return;
            __return = new NodeJNIImpl(cloneNode_mid73.CallObject(this, arg0));
            return __return;
        }
        
        /// <summary>
        /// Returns the Java short bit mask unchanged through CallShort.
        /// </summary>
        public short compareDocumentPosition(global::org.w3c.dom.Node arg0)
        {
            short __return;
            __return = compareDocumentPosition_mid74.CallShort(this, arg0);
            return __return;
        }
        
        /// <summary>
        /// Forwards to getBaseURI_mid75 and wraps the result as a String.
        /// </summary>
        public global::java.lang.String getBaseURI()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getBaseURI_mid75.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Wraps the child list handle in a new NodeListJNIImpl.
        /// </summary>
        public global::org.w3c.dom.NodeList getChildNodes()
        {
            global::org.w3c.dom.NodeList __return;
            __return = new NodeListJNIImpl(getChildNodes_mid76.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// The result is wrapped as a plain java.lang.Object; no narrower wrapper is chosen.
        /// </summary>
        public global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            global::java.lang.Object __return;
            __return = new global::java.lang.Object(getFeature_mid77.CallObject(this, arg0, arg1));
            return __return;
        }
        
        /// <summary>
        /// Wraps the returned handle as NodeJNIImpl.
        /// </summary>
        public global::org.w3c.dom.Node getFirstChild()
        {
            global::org.w3c.dom.Node __return;
            __return = new NodeJNIImpl(getFirstChild_mid78.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Wraps the returned handle as NodeJNIImpl, like getFirstChild.
        /// </summary>
        public global::org.w3c.dom.Node getLastChild()
        {
            global::org.w3c.dom.Node __return;
            __return = new NodeJNIImpl(getLastChild_mid79.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to getNamespaceURI_mid80 and wraps the result as a String.
        /// </summary>
        public global::java.lang.String getNamespaceURI()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getNamespaceURI_mid80.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Wraps the sibling handle as NodeJNIImpl.
        /// </summary>
        public global::org.w3c.dom.Node getNextSibling()
        {
            global::org.w3c.dom.Node __return;
            __return = new NodeJNIImpl(getNextSibling_mid81.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to getNodeName_mid82 and wraps the result as a String.
        /// </summary>
        public global::java.lang.String getNodeName()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getNodeName_mid82.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Returns the Java short node type directly through CallShort.
        /// </summary>
        public short getNodeType()
        {
            short __return;
            __return = getNodeType_mid83.CallShort(this);
            return __return;
        }
        
        /// <summary>
        /// Forwards to getNodeValue_mid84 and wraps the result as a String.
        /// </summary>
        public global::java.lang.String getNodeValue()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getNodeValue_mid84.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Wraps the returned handle as DocumentJNIImpl, as getContentDocument does.
        /// </summary>
        public global::org.w3c.dom.Document getOwnerDocument()
        {
            global::org.w3c.dom.Document __return;
            __return = new DocumentJNIImpl(getOwnerDocument_mid85.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Wraps the parent handle as NodeJNIImpl.
        /// </summary>
        public global::org.w3c.dom.Node getParentNode()
        {
            global::org.w3c.dom.Node __return;
            __return = new NodeJNIImpl(getParentNode_mid86.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to getPrefix_mid87 and wraps the result as a String.
        /// </summary>
        public global::java.lang.String getPrefix()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getPrefix_mid87.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Wraps the sibling handle as NodeJNIImpl.
        /// </summary>
        public global::org.w3c.dom.Node getPreviousSibling()
        {
            global::org.w3c.dom.Node __return;
            __return = new NodeJNIImpl(getPreviousSibling_mid88.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// Forwards to getTextContent_mid89 and wraps the result as a String.
        /// </summary>
        public global::java.lang.String getTextContent()
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(getTextContent_mid89.CallObject(this));
            return __return;
        }
        
        /// <summary>
        /// The key is passed as a String, and the stored value is wrapped as a plain
        /// java.lang.Object.
        /// </summary>
        public global::java.lang.Object getUserData(global::java.lang.String arg0)
        {
            global::java.lang.Object __return;
            __return = new global::java.lang.Object(getUserData_mid90.CallObject(this, arg0));
            return __return;
        }
        
        /// <summary>
        /// Returns the Java boolean directly through CallBoolean.
        /// </summary>
        public bool hasAttributes()
        {
            bool __return;
            __return = hasAttributes_mid91.CallBoolean(this);
            return __return;
        }
        
        /// <summary>
        /// Returns the Java boolean directly through CallBoolean.
        /// </summary>
        public bool hasChildNodes()
        {
            bool __return;
            __return = hasChildNodes_mid92.CallBoolean(this);
            return __return;
        }
        
        /// <summary>
        /// arg0 is the node to insert and arg1 the reference child, passed in that order as the DOM
        /// method defines. The result is wrapped as NodeJNIImpl.
        /// </summary>
        public global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
        {
            global::org.w3c.dom.Node __return;
            __return = new NodeJNIImpl(insertBefore_mid93.CallObject(this, arg0, arg1));
            return __return;
        }
        
        /// <summary>
        /// Returns the Java boolean for the namespace string.
        /// </summary>
        public bool isDefaultNamespace(global::java.lang.String arg0)
        {
            bool __return;
            __return = isDefaultNamespace_mid94.CallBoolean(this, arg0);
            return __return;
        }
        
        /// <summary>
        /// The structural comparison runs on the Java side, and its boolean result is returned
        /// directly.
        /// </summary>
        public bool isEqualNode(global::org.w3c.dom.Node arg0)
        {
            bool __return;
            __return = isEqualNode_mid95.CallBoolean(this, arg0);
            return __return;
        }
        
        /// <summary>
        /// Identity is checked on the Java side. Wrappers are rebuilt on every call, so use this
        /// instead of C# reference equality to test whether two wrappers denote one node.
        /// </summary>
        public bool isSameNode(global::org.w3c.dom.Node arg0)
        {
            bool __return;
            __return = isSameNode_mid96.CallBoolean(this, arg0);
            return __return;
        }
        
        /// <summary>
        /// Forwards the prefix string and wraps the result as a String.
        /// </summary>
        public global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0)
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(lookupNamespaceURI_mid97.CallObject(this, arg0));
            return __return;
        }
        
        /// <summary>
        /// Forwards the namespace string and wraps the result as a String.
        /// </summary>
        public global::java.lang.String lookupPrefix(global::java.lang.String arg0)
        {
            global::java.lang.String __return;
            __return = new global::java.lang.String(lookupPrefix_mid98.CallObject(this, arg0));
            return __return;
        }
        
        /// <summary>
        /// arg0 is the new child and arg1 the child being replaced, in DOM order. The returned node
        /// is wrapped as NodeJNIImpl.
        /// </summary>
        public global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
        {
            global::org.w3c.dom.Node __return;
            __return = new NodeJNIImpl(replaceChild_mid99.CallObject(this, arg0, arg1));
            return __return;
        }
        
        /// <summary>
        /// Forwards to setPrefix_mid100.
        /// </summary>
        public void setPrefix(global::java.lang.String arg0)
        {
            setPrefix_mid100.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// Forwards to setTextContent_mid101 with the string unchanged.
        /// </summary>
        public void setTextContent(global::java.lang.String arg0)
        {
            setTextContent_mid101.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// arg0, arg1 and arg2 are passed in descriptor order: key, data, then handler. The value
        /// Java returns is wrapped as a plain java.lang.Object.
        /// </summary>
        public global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2)
        {
            global::java.lang.Object __return;
            __return = new global::java.lang.Object(setUserData_mid102.CallObject(this, arg0, arg1, arg2));
            return __return;
        }
    }
}
