/*
 * Lets C# code drive a Java org.w3c.dom Comment node through JNI. The static constructor resolves
 * the Comment interface and 45 method handles once, before any member runs. The only constructor
 * wraps an existing Java reference, and each public method calls its bound handle with that
 * wrapper as the receiver, passing arguments straight through. Primitive results return as they
 * are. Object results are wrapped in a new String, Object, Node, NodeList, NamedNodeMap or
 * Document wrapper on every call, so two calls never yield the same C# instance.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom
{
    /// <summary>
    /// Sealed, and all behaviour comes from the Java object: the bindings cover the character-data
    /// operations first, then the node operations.
    /// </summary>
    public sealed class CommentJNIImpl : java.lang.Object, Comment
    {
        //
        // Java Method bindings
        //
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

        static CommentJNIImpl()
        {
            // Every handle is looked up on the Comment interface, so this must succeed before the
            // 45 lookups below; JNI dispatch then reaches whichever Java class implements the
            // interface.
            clazz = JClass.ForName("org/w3c/dom/Comment");
            // getLength returns a Java int (I); the character-data methods below take int offsets
            // and counts.
            getLength_mid0 = clazz.GetMethod("getLength","()I");
            getData_mid1 = clazz.GetMethod("getData","()Ljava/lang/String;");
            setData_mid2 = clazz.GetMethod("setData","(Ljava/lang/String;)V");
            // (IILjava/lang/String;)V means two ints and a String returning void; replaceData must
            // pass its arguments in exactly that order.
            replaceData_mid3 = clazz.GetMethod("replaceData","(IILjava/lang/String;)V");
            appendData_mid4 = clazz.GetMethod("appendData","(Ljava/lang/String;)V");
            deleteData_mid5 = clazz.GetMethod("deleteData","(II)V");
            insertData_mid6 = clazz.GetMethod("insertData","(ILjava/lang/String;)V");
            substringData_mid7 = clazz.GetMethod("substringData","(II)Ljava/lang/String;");
            normalize_mid8 = clazz.GetMethod("normalize","()V");
            isSupported_mid9 = clazz.GetMethod("isSupported","(Ljava/lang/String;Ljava/lang/String;)Z");
            getAttributes_mid10 = clazz.GetMethod("getAttributes","()Lorg/w3c/dom/NamedNodeMap;");
            removeChild_mid11 = clazz.GetMethod("removeChild","(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            getLocalName_mid12 = clazz.GetMethod("getLocalName","()Ljava/lang/String;");
            appendChild_mid13 = clazz.GetMethod("appendChild","(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setNodeValue_mid14 = clazz.GetMethod("setNodeValue","(Ljava/lang/String;)V");
            // (Z) is a single Java boolean, the deep-copy flag.
            cloneNode_mid15 = clazz.GetMethod("cloneNode","(Z)Lorg/w3c/dom/Node;");
            // S is a Java short, read below with CallShort.
            compareDocumentPosition_mid16 = clazz.GetMethod("compareDocumentPosition","(Lorg/w3c/dom/Node;)S");
            getBaseURI_mid17 = clazz.GetMethod("getBaseURI","()Ljava/lang/String;");
            getChildNodes_mid18 = clazz.GetMethod("getChildNodes","()Lorg/w3c/dom/NodeList;");
            getFeature_mid19 = clazz.GetMethod("getFeature","(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
            getFirstChild_mid20 = clazz.GetMethod("getFirstChild","()Lorg/w3c/dom/Node;");
            getLastChild_mid21 = clazz.GetMethod("getLastChild","()Lorg/w3c/dom/Node;");
            getNamespaceURI_mid22 = clazz.GetMethod("getNamespaceURI","()Ljava/lang/String;");
            getNextSibling_mid23 = clazz.GetMethod("getNextSibling","()Lorg/w3c/dom/Node;");
            getNodeName_mid24 = clazz.GetMethod("getNodeName","()Ljava/lang/String;");
            getNodeType_mid25 = clazz.GetMethod("getNodeType","()S");
            getNodeValue_mid26 = clazz.GetMethod("getNodeValue","()Ljava/lang/String;");
            getOwnerDocument_mid27 = clazz.GetMethod("getOwnerDocument","()Lorg/w3c/dom/Document;");
            getParentNode_mid28 = clazz.GetMethod("getParentNode","()Lorg/w3c/dom/Node;");
            getPrefix_mid29 = clazz.GetMethod("getPrefix","()Ljava/lang/String;");
            getPreviousSibling_mid30 = clazz.GetMethod("getPreviousSibling","()Lorg/w3c/dom/Node;");
            getTextContent_mid31 = clazz.GetMethod("getTextContent","()Ljava/lang/String;");
            getUserData_mid32 = clazz.GetMethod("getUserData","(Ljava/lang/String;)Ljava/lang/Object;");
            hasAttributes_mid33 = clazz.GetMethod("hasAttributes","()Z");
            hasChildNodes_mid34 = clazz.GetMethod("hasChildNodes","()Z");
            insertBefore_mid35 = clazz.GetMethod("insertBefore","(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            isDefaultNamespace_mid36 = clazz.GetMethod("isDefaultNamespace","(Ljava/lang/String;)Z");
            isEqualNode_mid37 = clazz.GetMethod("isEqualNode","(Lorg/w3c/dom/Node;)Z");
            isSameNode_mid38 = clazz.GetMethod("isSameNode","(Lorg/w3c/dom/Node;)Z");
            lookupNamespaceURI_mid39 = clazz.GetMethod("lookupNamespaceURI","(Ljava/lang/String;)Ljava/lang/String;");
            lookupPrefix_mid40 = clazz.GetMethod("lookupPrefix","(Ljava/lang/String;)Ljava/lang/String;");
            replaceChild_mid41 = clazz.GetMethod("replaceChild","(Lorg/w3c/dom/Node;Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
            setPrefix_mid42 = clazz.GetMethod("setPrefix","(Ljava/lang/String;)V");
            setTextContent_mid43 = clazz.GetMethod("setTextContent","(Ljava/lang/String;)V");
            // Takes a key, a value and a handler and returns an Object, matching the
            // three-argument wrapper at the end of this class.
            setUserData_mid44 = clazz.GetMethod("setUserData","(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
        /// <summary>
        /// The JObject given here becomes the receiver of every call below.
        /// </summary>
        public CommentJNIImpl(JObject other) : base(other)
        {
        }

        //
        // Object Methods
        //
        public static JClass JClass 
        {
            get
            {
                return clazz;
            }
        }

        //
        // Java Methods
        //
        public int getLength()
        {
            // Primitive results come back directly with no wrapping; under DOM the count is in
            // UTF-16 code units, so data "ab" gives 2.
            int __jret = getLength_mid0.CallInt(this);
            return __jret;
        }

        public java.lang.String getData()
        {
            // The result is wrapped in a new java.lang.String even when the Java side returns
            // null, so a C# null check on it never fires; every object-returning method here
            // behaves the same way.
            java.lang.String __jret = new java.lang.String(getData_mid1.CallObject(this));
            return __jret;
        }

        public void setData(java.lang.String arg0)
        {
            // Replaces the whole comment text; on a Comment, setNodeValue and setTextContent below
            // write the same data under DOM rules.
            setData_mid2.CallVoid(this,arg0);
        }

        public void replaceData(int arg0, int arg1, java.lang.String arg2)
        {
            // DOM replaceData(offset, count, text): with data "abcdefg", replaceData(2, 3, "xy")
            // gives "abxyfg"; an offset past the end makes the Java side throw a DOMException.
            replaceData_mid3.CallVoid(this,arg0,arg1,arg2);
        }

        public void appendData(java.lang.String arg0)
        {
            // Adds the string after the current data, so "ab" becomes "abcd" after
            // appendData("cd").
            appendData_mid4.CallVoid(this,arg0);
        }

        public void deleteData(int arg0, int arg1)
        {
            // deleteData(offset, count): "abcde" with (1, 2) becomes "ade"; a count running past
            // the end deletes to the end.
            deleteData_mid5.CallVoid(this,arg0,arg1);
        }

        public void insertData(int arg0, java.lang.String arg1)
        {
            // insertData(offset, text): "abcde" with (2, "XY") becomes "abXYcde".
            insertData_mid6.CallVoid(this,arg0,arg1);
        }

        public java.lang.String substringData(int arg0, int arg1)
        {
            // substringData(offset, count): "abcde" with (1, 3) returns "bcd".
            java.lang.String __jret = new java.lang.String(substringData_mid7.CallObject(this,arg0,arg1));
            return __jret;
        }

        public void normalize()
        {
            // A Comment has no children under DOM, so there are no text nodes for normalize to
            // merge.
            normalize_mid8.CallVoid(this);
        }

        public bool isSupported(java.lang.String arg0, java.lang.String arg1)
        {
            // Asks the Java node whether a feature name and version pair is supported.
            bool __jret = isSupported_mid9.CallBoolean(this,arg0,arg1);
            return __jret;
        }

        public org.w3c.dom.NamedNodeMap getAttributes()
        {
            // DOM gives null attributes for non-element nodes such as a Comment, but the result is
            // still wrapped, so the C# value is never null.
            org.w3c.dom.NamedNodeMapJNIImpl __jret = new org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid10.CallObject(this));
            return __jret;
        }

        public org.w3c.dom.Node removeChild(org.w3c.dom.Node arg0)
        {
            // Comment is a leaf in DOM, so removeChild, appendChild, insertBefore and replaceChild
            // make the Java side throw a DOMException.
            org.w3c.dom.NodeJNIImpl __jret = new org.w3c.dom.NodeJNIImpl(removeChild_mid11.CallObject(this,arg0));
            return __jret;
        }

        public java.lang.String getLocalName()
        {
            java.lang.String __jret = new java.lang.String(getLocalName_mid12.CallObject(this));
            return __jret;
        }

        public org.w3c.dom.Node appendChild(org.w3c.dom.Node arg0)
        {
            org.w3c.dom.NodeJNIImpl __jret = new org.w3c.dom.NodeJNIImpl(appendChild_mid13.CallObject(this,arg0));
            return __jret;
        }

        public void setNodeValue(java.lang.String arg0)
        {
            // On a Comment the node value is the comment text, so this has the same effect as
            // setData.
            setNodeValue_mid14.CallVoid(this,arg0);
        }

        public org.w3c.dom.Node cloneNode(bool arg0)
        {
            // The copy is wrapped as a generic NodeJNIImpl, not as CommentJNIImpl; the deep flag
            // only affects children, which a Comment lacks.
            org.w3c.dom.NodeJNIImpl __jret = new org.w3c.dom.NodeJNIImpl(cloneNode_mid15.CallObject(this,arg0));
            return __jret;
        }

        public short compareDocumentPosition(org.w3c.dom.Node arg0)
        {
            // Returns the DOM position bitmask as a short; 0 means both refer to the same node.
            short __jret = compareDocumentPosition_mid16.CallShort(this,arg0);
            return __jret;
        }

        public java.lang.String getBaseURI()
        {
            java.lang.String __jret = new java.lang.String(getBaseURI_mid17.CallObject(this));
            return __jret;
        }

        public org.w3c.dom.NodeList getChildNodes()
        {
            // A Comment's child list is empty under DOM, yet a new wrapper is still returned.
            org.w3c.dom.NodeListJNIImpl __jret = new org.w3c.dom.NodeListJNIImpl(getChildNodes_mid18.CallObject(this));
            return __jret;
        }

        public java.lang.Object getFeature(java.lang.String arg0, java.lang.String arg1)
        {
            // The feature object comes back as a plain java.lang.Object wrapper whatever its Java
            // type.
            java.lang.Object __jret = new java.lang.Object(getFeature_mid19.CallObject(this,arg0,arg1));
            return __jret;
        }

        public org.w3c.dom.Node getFirstChild()
        {
            // For a Comment the Java side returns null here and in getLastChild, which the wrapper
            // hides.
            org.w3c.dom.NodeJNIImpl __jret = new org.w3c.dom.NodeJNIImpl(getFirstChild_mid20.CallObject(this));
            return __jret;
        }

        public org.w3c.dom.Node getLastChild()
        {
            org.w3c.dom.NodeJNIImpl __jret = new org.w3c.dom.NodeJNIImpl(getLastChild_mid21.CallObject(this));
            return __jret;
        }

        public java.lang.String getNamespaceURI()
        {
            // Namespace URI, prefix and local name are all null for a Comment under DOM, yet each
            // is still wrapped in a String object.
            java.lang.String __jret = new java.lang.String(getNamespaceURI_mid22.CallObject(this));
            return __jret;
        }

        public org.w3c.dom.Node getNextSibling()
        {
            org.w3c.dom.NodeJNIImpl __jret = new org.w3c.dom.NodeJNIImpl(getNextSibling_mid23.CallObject(this));
            return __jret;
        }

        public java.lang.String getNodeName()
        {
            java.lang.String __jret = new java.lang.String(getNodeName_mid24.CallObject(this));
            return __jret;
        }

        public short getNodeType()
        {
            // For a Comment this is the DOM constant COMMENT_NODE, 8.
            short __jret = getNodeType_mid25.CallShort(this);
            return __jret;
        }

        public java.lang.String getNodeValue()
        {
            // Returns the comment text, the same value as getData.
            java.lang.String __jret = new java.lang.String(getNodeValue_mid26.CallObject(this));
            return __jret;
        }

        public org.w3c.dom.Document getOwnerDocument()
        {
            // Unlike every other node-returning call here, which uses NodeJNIImpl, the owner is
            // wrapped as DocumentJNIImpl.
            org.w3c.dom.DocumentJNIImpl __jret = new org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid27.CallObject(this));
            return __jret;
        }

        public org.w3c.dom.Node getParentNode()
        {
            // Parent and siblings come back as generic NodeJNIImpl wrappers whatever their DOM
            // kind.
            org.w3c.dom.NodeJNIImpl __jret = new org.w3c.dom.NodeJNIImpl(getParentNode_mid28.CallObject(this));
            return __jret;
        }

        public java.lang.String getPrefix()
        {
            java.lang.String __jret = new java.lang.String(getPrefix_mid29.CallObject(this));
            return __jret;
        }

        public org.w3c.dom.Node getPreviousSibling()
        {
            org.w3c.dom.NodeJNIImpl __jret = new org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid30.CallObject(this));
            return __jret;
        }

        public java.lang.String getTextContent()
        {
            // For a Comment the text content equals the comment data.
            java.lang.String __jret = new java.lang.String(getTextContent_mid31.CallObject(this));
            return __jret;
        }

        public java.lang.Object getUserData(java.lang.String arg0)
        {
            // Returns the value stored under the key by setUserData, wrapped as a plain
            // java.lang.Object.
            java.lang.Object __jret = new java.lang.Object(getUserData_mid32.CallObject(this,arg0));
            return __jret;
        }

        public bool hasAttributes()
        {
            // Always false for a Comment under DOM, and so is hasChildNodes below.
            bool __jret = hasAttributes_mid33.CallBoolean(this);
            return __jret;
        }

        public bool hasChildNodes()
        {
            bool __jret = hasChildNodes_mid34.CallBoolean(this);
            return __jret;
        }

        public org.w3c.dom.Node insertBefore(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        {
            org.w3c.dom.NodeJNIImpl __jret = new org.w3c.dom.NodeJNIImpl(insertBefore_mid35.CallObject(this,arg0,arg1));
            return __jret;
        }

        public bool isDefaultNamespace(java.lang.String arg0)
        {
            bool __jret = isDefaultNamespace_mid36.CallBoolean(this,arg0);
            return __jret;
        }

        public bool isEqualNode(org.w3c.dom.Node arg0)
        {
            // isEqualNode compares type, names, values and children, while isSameNode below
            // compares identity, so two comments with equal text at different places pass only the
            // first.
            bool __jret = isEqualNode_mid37.CallBoolean(this,arg0);
            return __jret;
        }

        public bool isSameNode(org.w3c.dom.Node arg0)
        {
            bool __jret = isSameNode_mid38.CallBoolean(this,arg0);
            return __jret;
        }

        public java.lang.String lookupNamespaceURI(java.lang.String arg0)
        {
            // For a Comment, DOM resolves namespace lookups through the nearest ancestor element;
            // the same holds for lookupPrefix and isDefaultNamespace.
            java.lang.String __jret = new java.lang.String(lookupNamespaceURI_mid39.CallObject(this,arg0));
            return __jret;
        }

        public java.lang.String lookupPrefix(java.lang.String arg0)
        {
            java.lang.String __jret = new java.lang.String(lookupPrefix_mid40.CallObject(this,arg0));
            return __jret;
        }

        public org.w3c.dom.Node replaceChild(org.w3c.dom.Node arg0, org.w3c.dom.Node arg1)
        {
            org.w3c.dom.NodeJNIImpl __jret = new org.w3c.dom.NodeJNIImpl(replaceChild_mid41.CallObject(this,arg0,arg1));
            return __jret;
        }

        public void setPrefix(java.lang.String arg0)
        {
            // DOM gives setPrefix no effect on nodes other than elements and attributes, so a
            // Comment keeps a null prefix.
            setPrefix_mid42.CallVoid(this,arg0);
        }

        public void setTextContent(java.lang.String arg0)
        {
            // Replaces the comment text with the string, like setData.
            setTextContent_mid43.CallVoid(this,arg0);
        }

        public java.lang.Object setUserData(java.lang.String arg0, java.lang.Object arg1, org.w3c.dom.UserDataHandler arg2)
        {
            // Returns whatever was previously stored under the key, wrapped even when there was
            // none; the handler goes through as the third JNI argument.
            java.lang.Object __jret = new java.lang.Object(setUserData_mid44.CallObject(this,arg0,arg1,arg2));
            return __jret;
        }

    }

}
