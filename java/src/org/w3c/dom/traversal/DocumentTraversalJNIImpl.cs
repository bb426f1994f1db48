/*
 * Wraps a Java DOM traversal object so .NET code can create node iterators and tree walkers from
 * it. A static constructor looks up the Java interface and its two factory methods once. Each
 * factory method passes its four arguments to the Java method and wraps the returned Java object
 * in the matching .NET wrapper.
 */
using Caffeine.Jni;
using System;


namespace org.w3c.dom.traversal
{
	public sealed class DocumentTraversalJNIImpl : java.lang.Object, DocumentTraversal
    {
		private static readonly JClass clazz;
		private static readonly JMethod createNodeIterator_mid0;
		private static readonly JMethod createTreeWalker_mid1;

        static DocumentTraversalJNIImpl()
        {
			DocumentTraversalJNIImpl.clazz = JClass.ForName("org/w3c/dom/traversal/DocumentTraversal");
			// The descriptor string must match the Java signature exactly, or the lookup cannot
			// find the method. It reads as (Node, int, NodeFilter, boolean) returning
			// NodeIterator, so the four arguments below must keep this order and these kinds.
			DocumentTraversalJNIImpl.createNodeIterator_mid0 = DocumentTraversalJNIImpl.clazz.GetMethod("createNodeIterator", "(Lorg/w3c/dom/Node;ILorg/w3c/dom/traversal/NodeFilter;Z)Lorg/w3c/dom/traversal/NodeIterator;");
			DocumentTraversalJNIImpl.createTreeWalker_mid1 = DocumentTraversalJNIImpl.clazz.GetMethod("createTreeWalker", "(Lorg/w3c/dom/Node;ILorg/w3c/dom/traversal/NodeFilter;Z)Lorg/w3c/dom/traversal/TreeWalker;");
        }

        public DocumentTraversalJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get
            {
				return DocumentTraversalJNIImpl.clazz;
            }
        }

		public NodeIterator createNodeIterator(Node arg0, int arg1, NodeFilter arg2, bool arg3)
		{
			// The arguments go in an object array in the order the descriptor gives. The Java
			// object that comes back is wrapped in a NodeIteratorJNIImpl, so later calls on the
			// result also go through JNI.
			NodeIteratorJNIImpl result = new NodeIteratorJNIImpl(DocumentTraversalJNIImpl.createNodeIterator_mid0.CallObject(this, new object[]{
				arg0, 
				arg1, 
				arg2, 
				arg3}));
			return result;
		}

		public TreeWalker createTreeWalker(Node arg0, int arg1, NodeFilter arg2, bool arg3)
		{
			// Same pattern as createNodeIterator, but the returned object is wrapped as a
			// TreeWalkerJNIImpl.
			TreeWalkerJNIImpl result = new TreeWalkerJNIImpl(DocumentTraversalJNIImpl.createTreeWalker_mid1.CallObject(this, new object[]{
				arg0, 
				arg1, 
				arg2, 
				arg3}));
			return result;
		}
	}
}
