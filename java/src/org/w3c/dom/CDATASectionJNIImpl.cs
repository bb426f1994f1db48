/*
 * Exposes a Java org.w3c.dom CDATASection object to C# by forwarding each interface member to the
 * Java method of the same name through JNI. The static constructor resolves the Java interface
 * once and caches one method handle per member, keyed by name and JNI type signature. Each
 * instance method then calls its cached handle on the wrapped reference, passing its arguments as
 * an object array in declared order. Results that are Java objects come back as references and are
 * wrapped in the matching C# wrapper type, while int, short and boolean results are returned
 * directly. The handles are static and shared by every instance, and the static constructor sets
 * them before any call can use them.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom
{
    /// <summary>
    /// Implements each level of the Java interface chain (Node, CharacterData, Text, CDATASection),
    /// so an instance can be passed wherever any of those C# interfaces is expected. The class adds
    /// no instance fields, so all node state lives on the Java object behind it.
    /// </summary>
    public sealed class CDATASectionJNIImpl : java.lang.Object, CDATASection, Text, CharacterData, Node
    {
        /// <summary>
        /// Java class handle for org/w3c/dom/CDATASection, set once in the static constructor and
        /// used to look up every method handle below.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Cached JNI method handles, one per forwarded member; the numeric suffix only keeps the
        /// names distinct and follows the lookup order in the static constructor. Each handle is
        /// tied to the signature it was resolved with, so a call must pass arguments that match
        /// that signature in count, type and order.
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
        /// Wraps an existing Java reference; the base class holds it and no other state is added.
        /// Nothing here checks that the reference is really a CDATASection.
        /// </summary>
        public CDATASectionJNIImpl(JObject other) : base(other)
        {
        }
        /// <summary>
        /// Exposes the resolved Java class to other code without a second lookup by name.
        /// </summary>
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        /// <summary>
        /// Runs once before the first instance is created or the JClass property is read, so every
        /// handle is set before any forwarding method runs. Inside this class, JClass.ForName binds
        /// to the type's static method even though a property has the same name, because C# lets a
        /// member whose name and type match stand for the type. If any lookup throws, the exception
        /// surfaces as a TypeInitializationException and later uses of the type fail as well.
        /// </summary>
        static CDATASectionJNIImpl()
        {
            // Uses the slash-separated internal class name, which JNI class lookup requires
            // instead of the dotted Java form.
            clazz = JClass.ForName("org/w3c/dom/CDATASection");
            getWholeText_mid0 = clazz.GetMethod("getWholeText", "()Ljava/lang/String;");
            isElementContentWhitespace_mid1 = clazz.GetMethod("isElementContentWhitespace", "()Z");
            replaceWholeText_mid2 = clazz.GetMethod("replaceWholeText", "(Ljava/lang/String;)Lorg/w3c/dom/Text;");
            // "(I)Lorg/w3c/dom/Text;" takes one int and returns a Text, which matches
            // splitText(int) below.
            splitText_mid3 = clazz.GetMethod("splitText", "(I)Lorg/w3c/dom/Text;");
            getLength_mid4 = clazz.GetMethod("getLength", "()I");
            getData_mid5 = clazz.GetMethod("getData", "()Ljava/lang/String;");
            setData_mid6 = clazz.GetMethod("setData", "(Ljava/lang/String;)V");
            // "(IILjava/lang/String;)V" takes two ints, then a String, and returns nothing.
            // replaceData must therefore send its three arguments in exactly that order.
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
            // The trailing S is a Java short, which is why compareDocumentPosition and getNodeType
            // return a C# short rather than an int.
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
            // This is the longest descriptor: a String key, any Object value and a
            // UserDataHandler, returning an Object.
            setUserData_mid48 = clazz.GetMethod("setUserData", "(Ljava/lang/String;Ljava/lang/Object;Lorg/w3c/dom/UserDataHandler;)Ljava/lang/Object;");
        }
        /// <summary>
        /// Passes an empty argument array because the Java method takes no parameters, then wraps
        /// the returned reference in a java.lang.String wrapper.
        /// </summary>
        public global::java.lang.String getWholeText()
        {
            var retVal = new global::java.lang.String(getWholeText_mid0.CallObject(this, new object[0]));
            return retVal;
        }
        /// <summary>
        /// Primitive boolean results come back through CallBoolean and need no wrapping.
        /// </summary>
        public bool isElementContentWhitespace()
        {
            var retVal = isElementContentWhitespace_mid1.CallBoolean(this, new object[0]);
            return retVal;
        }
        /// <summary>
        /// The result is always wrapped as TextJNIImpl, so callers see only the Text members even
        /// if the Java object is a more specific node.
        /// </summary>
        public global::org.w3c.dom.Text replaceWholeText(global::java.lang.String arg0)
        {
            var retVal = new global::org.w3c.dom.TextJNIImpl(replaceWholeText_mid2.CallObject(this, new object[]
            {
                arg0
            }));
            return retVal;
        }
        public global::org.w3c.dom.Text splitText(int arg0)
        {
            var retVal = new global::org.w3c.dom.TextJNIImpl(splitText_mid3.CallObject(this, new object[]
            {
                arg0
            }));
            return retVal;
        }
        /// <summary>
        /// Asks Java on every call instead of caching. The value therefore reflects changes made
        /// through any other reference to the same Java object.
        /// </summary>
        public int getLength()
        {
            var retVal = getLength_mid4.CallInt(this, new object[0]);
            return retVal;
        }
        /// <summary>
        /// Each call builds a new wrapper around the reference Java returns, so two calls give two
        /// distinct C# objects even when the text is the same.
        /// </summary>
        public global::java.lang.String getData()
        {
            var retVal = new global::java.lang.String(getData_mid5.CallObject(this, new object[0]));
            return retVal;
        }
        /// <summary>
        /// Passes the C# string wrapper as it is; turning it into a Java argument is left to
        /// CallVoid.
        /// </summary>
        public void setData(global::java.lang.String arg0)
        {
            setData_mid6.CallVoid(this, new object[]
            {
                arg0
            });
        }
        /// <summary>
        /// Argument order follows the (IILjava/lang/String;)V descriptor: replaceData(2, 3, s)
        /// builds [2, 3, s]. Reordering the array would put the String where an int is expected.
        /// </summary>
        public void replaceData(int arg0, int arg1, global::java.lang.String arg2)
        {
            replaceData_mid7.CallVoid(this, new object[]
            {
                arg0,
                arg1,
                arg2
            });
        }
        /// <summary>
        /// A single String argument matches the (Ljava/lang/String;)V descriptor, and no result
        /// comes back.
        /// </summary>
        public void appendData(global::java.lang.String arg0)
        {
            appendData_mid8.CallVoid(this, new object[]
            {
                arg0
            });
        }
        /// <summary>
        /// Both ints are sent in order, matching (II)V. Under the DOM contract they are the
        /// starting offset and the number of characters to remove.
        /// </summary>
        public void deleteData(int arg0, int arg1)
        {
            deleteData_mid9.CallVoid(this, new object[]
            {
                arg0,
                arg1
            });
        }
        /// <summary>
        /// The (ILjava/lang/String;)V descriptor puts the int before the String, the same order as
        /// the C# parameters.
        /// </summary>
        public void insertData(int arg0, global::java.lang.String arg1)
        {
            insertData_mid10.CallVoid(this, new object[]
            {
                arg0,
                arg1
            });
        }
        /// <summary>
        /// Under the DOM contract, arg0 is the offset and arg1 the count. For example,
        /// substringData(1, 3) on the data "abcdef" asks Java for "bcd". The result is wrapped the
        /// same way as in getData.
        /// </summary>
        public global::java.lang.String substringData(int arg0, int arg1)
        {
            var retVal = new global::java.lang.String(substringData_mid11.CallObject(this, new object[]
            {
                arg0,
                arg1
            }));
            return retVal;
        }
        /// <summary>
        /// Forwarded with no arguments; any merging of text happens on the Java side.
        /// </summary>
        public void normalize()
        {
            normalize_mid12.CallVoid(this, new object[0]);
        }
        /// <summary>
        /// Both Strings are passed in order, and the boolean answer comes back unwrapped through
        /// CallBoolean.
        /// </summary>
        public bool isSupported(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            var retVal = isSupported_mid13.CallBoolean(this, new object[]
            {
                arg0,
                arg1
            });
            return retVal;
        }
        /// <summary>
        /// The wrapper type is fixed by the declared return type, NamedNodeMapJNIImpl, rather than
        /// chosen from the Java object at run time.
        /// </summary>
        public global::org.w3c.dom.NamedNodeMap getAttributes()
        {
            var retVal = new global::org.w3c.dom.NamedNodeMapJNIImpl(getAttributes_mid14.CallObject(this, new object[0]));
            return retVal;
        }
        /// <summary>
        /// Node-returning members always wrap the result as NodeJNIImpl. For example, a child that
        /// is an Element on the Java side still comes back with only the Node members.
        /// </summary>
        public global::org.w3c.dom.Node removeChild(global::org.w3c.dom.Node arg0)
        {
            var retVal = new global::org.w3c.dom.NodeJNIImpl(removeChild_mid15.CallObject(this, new object[]
            {
                arg0
            }));
            return retVal;
        }
        public global::java.lang.String getLocalName()
        {
            var retVal = new global::java.lang.String(getLocalName_mid16.CallObject(this, new object[0]));
            return retVal;
        }
        /// <summary>
        /// The returned value is a new NodeJNIImpl built around what Java returns, not the C#
        /// object that was passed in, so reference comparison with the argument will not match.
        /// </summary>
        public global::org.w3c.dom.Node appendChild(global::org.w3c.dom.Node arg0)
        {
            var retVal = new global::org.w3c.dom.NodeJNIImpl(appendChild_mid17.CallObject(this, new object[]
            {
                arg0
            }));
            return retVal;
        }
        public void setNodeValue(global::java.lang.String arg0)
        {
            setNodeValue_mid18.CallVoid(this, new object[]
            {
                arg0
            });
        }
        /// <summary>
        /// The bool is boxed and matches the Z in (Z)Lorg/w3c/dom/Node;.
        /// </summary>
        public global::org.w3c.dom.Node cloneNode(bool arg0)
        {
            var retVal = new global::org.w3c.dom.NodeJNIImpl(cloneNode_mid19.CallObject(this, new object[]
            {
                arg0
            }));
            return retVal;
        }
        /// <summary>
        /// CallShort matches the S return. The DOM bit mask Java produces is passed through
        /// unchanged.
        /// </summary>
        public short compareDocumentPosition(global::org.w3c.dom.Node arg0)
        {
            var retVal = compareDocumentPosition_mid20.CallShort(this, new object[]
            {
                arg0
            });
            return retVal;
        }
        public global::java.lang.String getBaseURI()
        {
            var retVal = new global::java.lang.String(getBaseURI_mid21.CallObject(this, new object[0]));
            return retVal;
        }
        public global::org.w3c.dom.NodeList getChildNodes()
        {
            var retVal = new global::org.w3c.dom.NodeListJNIImpl(getChildNodes_mid22.CallObject(this, new object[0]));
            return retVal;
        }
        /// <summary>
        /// The result is wrapped as a plain java.lang.Object because the descriptor returns only
        /// Object. Callers must rewrap it to use a more specific interface.
        /// </summary>
        public global::java.lang.Object getFeature(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            var retVal = new global::java.lang.Object(getFeature_mid23.CallObject(this, new object[]
            {
                arg0,
                arg1
            }));
            return retVal;
        }
        public global::org.w3c.dom.Node getFirstChild()
        {
            var retVal = new global::org.w3c.dom.NodeJNIImpl(getFirstChild_mid24.CallObject(this, new object[0]));
            return retVal;
        }
        public global::org.w3c.dom.Node getLastChild()
        {
            var retVal = new global::org.w3c.dom.NodeJNIImpl(getLastChild_mid25.CallObject(this, new object[0]));
            return retVal;
        }
        public global::java.lang.String getNamespaceURI()
        {
            var retVal = new global::java.lang.String(getNamespaceURI_mid26.CallObject(this, new object[0]));
            return retVal;
        }
        public global::org.w3c.dom.Node getNextSibling()
        {
            var retVal = new global::org.w3c.dom.NodeJNIImpl(getNextSibling_mid27.CallObject(this, new object[0]));
            return retVal;
        }
        public global::java.lang.String getNodeName()
        {
            var retVal = new global::java.lang.String(getNodeName_mid28.CallObject(this, new object[0]));
            return retVal;
        }
        /// <summary>
        /// Returns the Java short unchanged. For a CDATA section node, the DOM defines this value
        /// as 4.
        /// </summary>
        public short getNodeType()
        {
            var retVal = getNodeType_mid29.CallShort(this, new object[0]);
            return retVal;
        }
        public global::java.lang.String getNodeValue()
        {
            var retVal = new global::java.lang.String(getNodeValue_mid30.CallObject(this, new object[0]));
            return retVal;
        }
        /// <summary>
        /// The owner document is wrapped as DocumentJNIImpl, again fixed by the declared type.
        /// </summary>
        public global::org.w3c.dom.Document getOwnerDocument()
        {
            var retVal = new global::org.w3c.dom.DocumentJNIImpl(getOwnerDocument_mid31.CallObject(this, new object[0]));
            return retVal;
        }
        public global::org.w3c.dom.Node getParentNode()
        {
            var retVal = new global::org.w3c.dom.NodeJNIImpl(getParentNode_mid32.CallObject(this, new object[0]));
            return retVal;
        }
        public global::java.lang.String getPrefix()
        {
            var retVal = new global::java.lang.String(getPrefix_mid33.CallObject(this, new object[0]));
            return retVal;
        }
        public global::org.w3c.dom.Node getPreviousSibling()
        {
            var retVal = new global::org.w3c.dom.NodeJNIImpl(getPreviousSibling_mid34.CallObject(this, new object[0]));
            return retVal;
        }
        public global::java.lang.String getTextContent()
        {
            var retVal = new global::java.lang.String(getTextContent_mid35.CallObject(this, new object[0]));
            return retVal;
        }
        /// <summary>
        /// Whatever was stored under the key comes back wrapped as a plain java.lang.Object.
        /// </summary>
        public global::java.lang.Object getUserData(global::java.lang.String arg0)
        {
            var retVal = new global::java.lang.Object(getUserData_mid36.CallObject(this, new object[]
            {
                arg0
            }));
            return retVal;
        }
        public bool hasAttributes()
        {
            var retVal = hasAttributes_mid37.CallBoolean(this, new object[0]);
            return retVal;
        }
        public bool hasChildNodes()
        {
            var retVal = hasChildNodes_mid38.CallBoolean(this, new object[0]);
            return retVal;
        }
        /// <summary>
        /// In descriptor order, arg0 is the node to insert and arg1 the reference node it goes
        /// before. Swapping them changes which node moves.
        /// </summary>
        public global::org.w3c.dom.Node insertBefore(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
        {
            var retVal = new global::org.w3c.dom.NodeJNIImpl(insertBefore_mid39.CallObject(this, new object[]
            {
                arg0,
                arg1
            }));
            return retVal;
        }
        public bool isDefaultNamespace(global::java.lang.String arg0)
        {
            var retVal = isDefaultNamespace_mid40.CallBoolean(this, new object[]
            {
                arg0
            });
            return retVal;
        }
        /// <summary>
        /// Asks Java to compare the two nodes structurally. Contrast isSameNode below, which asks
        /// whether both refer to the very same Java node.
        /// </summary>
        public bool isEqualNode(global::org.w3c.dom.Node arg0)
        {
            var retVal = isEqualNode_mid41.CallBoolean(this, new object[]
            {
                arg0
            });
            return retVal;
        }
        /// <summary>
        /// Use this rather than comparing C# wrappers, since each getter returns a fresh wrapper.
        /// </summary>
        public bool isSameNode(global::org.w3c.dom.Node arg0)
        {
            var retVal = isSameNode_mid42.CallBoolean(this, new object[]
            {
                arg0
            });
            return retVal;
        }
        public global::java.lang.String lookupNamespaceURI(global::java.lang.String arg0)
        {
            var retVal = new global::java.lang.String(lookupNamespaceURI_mid43.CallObject(this, new object[]
            {
                arg0
            }));
            return retVal;
        }
        public global::java.lang.String lookupPrefix(global::java.lang.String arg0)
        {
            var retVal = new global::java.lang.String(lookupPrefix_mid44.CallObject(this, new object[]
            {
                arg0
            }));
            return retVal;
        }
        /// <summary>
        /// Under the DOM contract, arg0 is the new child and arg1 the child being replaced. The
        /// returned wrapper is built around whichever node Java returns.
        /// </summary>
        public global::org.w3c.dom.Node replaceChild(global::org.w3c.dom.Node arg0, global::org.w3c.dom.Node arg1)
        {
            var retVal = new global::org.w3c.dom.NodeJNIImpl(replaceChild_mid45.CallObject(this, new object[]
            {
                arg0,
                arg1
            }));
            return retVal;
        }
        public void setPrefix(global::java.lang.String arg0)
        {
            setPrefix_mid46.CallVoid(this, new object[]
            {
                arg0
            });
        }
        public void setTextContent(global::java.lang.String arg0)
        {
            setTextContent_mid47.CallVoid(this, new object[]
            {
                arg0
            });
        }
        /// <summary>
        /// Sends three arguments in descriptor order (key, value, handler) and wraps the returned
        /// Object.
        /// </summary>
        public global::java.lang.Object setUserData(global::java.lang.String arg0, global::java.lang.Object arg1, global::org.w3c.dom.UserDataHandler arg2)
        {
            var retVal = new global::java.lang.Object(setUserData_mid48.CallObject(this, new object[]
            {
                arg0,
                arg1,
                arg2
            }));
            return retVal;
        }
    }
}
