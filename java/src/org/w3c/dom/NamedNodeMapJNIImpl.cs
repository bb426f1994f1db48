/*
 * Exposes a Java org.w3c.dom.NamedNodeMap object to C# through JNI. The static constructor looks
 * up the Java class and one method ID per interface method. Each instance method forwards its
 * arguments to the matching ID through a Call method on this, and wraps any returned Java node in
 * a new NodeJNIImpl. All instances share these IDs, and C# runs a static constructor before the
 * type is first used, so the IDs are resolved before any instance member runs.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom
{
	public sealed class NamedNodeMapJNIImpl : java.lang.Object, NamedNodeMap
	{
		static readonly JClass clazz;
		static readonly JMethod getLength_mid0;
		static readonly JMethod item_mid1;
		static readonly JMethod getNamedItemNS_mid2;
		static readonly JMethod removeNamedItem_mid3;
		static readonly JMethod removeNamedItemNS_mid4;
		static readonly JMethod setNamedItem_mid5;
		static readonly JMethod setNamedItemNS_mid6;
		static readonly JMethod getNamedItem_mid7;
		
		static NamedNodeMapJNIImpl()
		{
			// The class name is in JNI slash-separated form, and each descriptor that follows
			// gives the parameter and return types; for example "(I)Lorg/w3c/dom/Node;" takes one
			// int and returns a Node.
			clazz = JClass.ForName("org/w3c/dom/NamedNodeMap");
			getLength_mid0 = clazz.GetMethod("getLength", "()I");
			item_mid1 = clazz.GetMethod("item", "(I)Lorg/w3c/dom/Node;");
			getNamedItemNS_mid2 = clazz.GetMethod("getNamedItemNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Node;");
			removeNamedItem_mid3 = clazz.GetMethod("removeNamedItem", "(Ljava/lang/String;)Lorg/w3c/dom/Node;");
			removeNamedItemNS_mid4 = clazz.GetMethod("removeNamedItemNS", "(Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/Node;");
			setNamedItem_mid5 = clazz.GetMethod("setNamedItem", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			setNamedItemNS_mid6 = clazz.GetMethod("setNamedItemNS", "(Lorg/w3c/dom/Node;)Lorg/w3c/dom/Node;");
			getNamedItem_mid7 = clazz.GetMethod("getNamedItem", "(Ljava/lang/String;)Lorg/w3c/dom/Node;");
		}

		/// <summary>
		/// Builds the wrapper from an existing JObject rather than from a constructor ID; nothing
		/// here creates a new Java map.
		/// </summary>
		public NamedNodeMapJNIImpl(JObject other) : base(other)
		{
		}

		public static JClass JClass { get { return clazz; } }

		public int getLength()
		{
			return getLength_mid0.CallInt(this);
		}

		public Node item(int arg0)
		{
			return new NodeJNIImpl(item_mid1.CallObject(this, arg0));
		}

		public Node getNamedItemNS(java.lang.String arg0, java.lang.String arg1)
		{
			return new NodeJNIImpl(getNamedItemNS_mid2.CallObject(this, arg0, arg1));
		}

		public Node removeNamedItem(java.lang.String arg0)
		{
			return new NodeJNIImpl(removeNamedItem_mid3.CallObject(this, arg0));
		}

		public Node removeNamedItemNS(java.lang.String arg0, java.lang.String arg1)
		{
			return new NodeJNIImpl(removeNamedItemNS_mid4.CallObject(this, arg0, arg1));
		}

		public Node setNamedItem(Node arg0)
		{
			return new NodeJNIImpl(setNamedItem_mid5.CallObject(this, arg0));
		}

		public Node setNamedItemNS(Node arg0)
		{
			return new NodeJNIImpl(setNamedItemNS_mid6.CallObject(this, arg0));
		}

		public Node getNamedItem(java.lang.String arg0)
		{
			return new NodeJNIImpl(getNamedItem_mid7.CallObject(this, arg0));
		}
	}
}
