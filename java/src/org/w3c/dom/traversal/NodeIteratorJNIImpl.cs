/*
 * Wraps a Java DOM NodeIterator so .NET code can step through nodes and read the iterator's
 * settings. Its static constructor looks up the Java interface once and stores one method ID for
 * each operation. Every instance method then calls the matching Java method on the wrapped object
 * through those shared IDs. Object results are wrapped in NodeJNIImpl or NodeFilterJNIImpl, while
 * boolean and int results are returned directly. The wrapped object usually comes from
 * DocumentTraversalJNIImpl.createNodeIterator.
 */
using Caffeine.Jni;
using System;


namespace org.w3c.dom.traversal
{
	public sealed class NodeIteratorJNIImpl : java.lang.Object, NodeIterator
    {
		private static readonly JClass clazz;
		private static readonly JMethod detach_mid0;
		private static readonly JMethod getFilter_mid1;
		private static readonly JMethod getRoot_mid2;
		private static readonly JMethod getExpandEntityReferences_mid3;
		private static readonly JMethod getWhatToShow_mid4;
		private static readonly JMethod nextNode_mid5;
		private static readonly JMethod previousNode_mid6;

        static NodeIteratorJNIImpl()
        {
			NodeIteratorJNIImpl.clazz = JClass.ForName("org/w3c/dom/traversal/NodeIterator");
			NodeIteratorJNIImpl.detach_mid0 = NodeIteratorJNIImpl.clazz.GetMethod("detach", "()V");
			NodeIteratorJNIImpl.getFilter_mid1 = NodeIteratorJNIImpl.clazz.GetMethod("getFilter", "()Lorg/w3c/dom/traversal/NodeFilter;");
			NodeIteratorJNIImpl.getRoot_mid2 = NodeIteratorJNIImpl.clazz.GetMethod("getRoot", "()Lorg/w3c/dom/Node;");
			NodeIteratorJNIImpl.getExpandEntityReferences_mid3 = NodeIteratorJNIImpl.clazz.GetMethod("getExpandEntityReferences", "()Z");
			NodeIteratorJNIImpl.getWhatToShow_mid4 = NodeIteratorJNIImpl.clazz.GetMethod("getWhatToShow", "()I");
			NodeIteratorJNIImpl.nextNode_mid5 = NodeIteratorJNIImpl.clazz.GetMethod("nextNode", "()Lorg/w3c/dom/Node;");
			NodeIteratorJNIImpl.previousNode_mid6 = NodeIteratorJNIImpl.clazz.GetMethod("previousNode", "()Lorg/w3c/dom/Node;");
        }

        public NodeIteratorJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get
            {
				return NodeIteratorJNIImpl.clazz;
            }
        }

		public void detach()
		{
			// Calls the Java detach on the wrapped iterator and returns nothing.
			NodeIteratorJNIImpl.detach_mid0.CallVoid(this);
		}

		public NodeFilter getFilter()
		{
			// The returned Java filter is wrapped as a NodeFilterJNIImpl, so calls on it also go
			// through JNI.
			NodeFilterJNIImpl result = new NodeFilterJNIImpl(NodeIteratorJNIImpl.getFilter_mid1.CallObject(this));
			return result;
		}

		public Node getRoot()
		{
			NodeJNIImpl result = new NodeJNIImpl(NodeIteratorJNIImpl.getRoot_mid2.CallObject(this));
			return result;
		}

		public bool getExpandEntityReferences()
		{
			// CallBoolean matches the Z return type in the descriptor, so no wrapper object is
			// needed.
			bool result = NodeIteratorJNIImpl.getExpandEntityReferences_mid3.CallBoolean(this);
			return result;
		}

		public int getWhatToShow()
		{
			int result = NodeIteratorJNIImpl.getWhatToShow_mid4.CallInt(this);
			return result;
		}

		public Node nextNode()
		{
			// Each call advances the Java iterator and wraps the node it returns in a new
			// NodeJNIImpl.
			NodeJNIImpl result = new NodeJNIImpl(NodeIteratorJNIImpl.nextNode_mid5.CallObject(this));
			return result;
		}

		public Node previousNode()
		{
			// Works like nextNode but calls the Java previousNode method.
			NodeJNIImpl result = new NodeJNIImpl(NodeIteratorJNIImpl.previousNode_mid6.CallObject(this));
			return result;
		}
	}
}
