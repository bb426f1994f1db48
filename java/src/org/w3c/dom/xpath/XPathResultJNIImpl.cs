/*
 * Proxies a Java XPath result through JNI. The static constructor sets the ten result type codes,
 * then resolves the class and each accessor handle, and each instance method calls one handle.
 * getResultType returns a short that can be compared with these codes. Each node result is wrapped
 * in NodeJNIImpl.
 */
using System;

using Caffeine;
using Caffeine.Jni;
using java.lang;
using org.w3c.dom;

namespace org.w3c.dom.xpath
{
	public sealed class XPathResultJNIImpl : java.lang.Object, org.w3c.dom.xpath.XPathResult
	{
		private static readonly JClass clazz;
		/// <summary>
		/// Result type codes, numbered 0 to 9 in the static constructor; they are assigned here in
		/// C#, not read from the Java class.
		/// </summary>
		public static readonly short ANY_TYPE;
		public static readonly short NUMBER_TYPE;
		public static readonly short STRING_TYPE;
		public static readonly short BOOLEAN_TYPE;
		public static readonly short UNORDERED_NODE_ITERATOR_TYPE;
		public static readonly short ORDERED_NODE_ITERATOR_TYPE;
		public static readonly short UNORDERED_NODE_SNAPSHOT_TYPE;
		public static readonly short ORDERED_NODE_SNAPSHOT_TYPE;
		public static readonly short ANY_UNORDERED_NODE_TYPE;
		public static readonly short FIRST_ORDERED_NODE_TYPE;
		private static readonly JMethod getStringValue_mid0;
		private static readonly JMethod getBooleanValue_mid1;
		private static readonly JMethod getInvalidIteratorState_mid2;
		private static readonly JMethod getNumberValue_mid3;
		private static readonly JMethod getResultType_mid4;
		private static readonly JMethod getSingleNodeValue_mid5;
		private static readonly JMethod getSnapshotLength_mid6;
		private static readonly JMethod iterateNext_mid7;
		private static readonly JMethod snapshotItem_mid8;

		static XPathResultJNIImpl()
		{
			// The codes run 0 to 9 in declaration order; for example ORDERED_NODE_SNAPSHOT_TYPE is
			// 7.
			ANY_TYPE = 0;
			NUMBER_TYPE = 1;
			STRING_TYPE = 2;
			BOOLEAN_TYPE = 3;
			UNORDERED_NODE_ITERATOR_TYPE = 4;
			ORDERED_NODE_ITERATOR_TYPE = 5;
			UNORDERED_NODE_SNAPSHOT_TYPE = 6;
			ORDERED_NODE_SNAPSHOT_TYPE = 7;
			ANY_UNORDERED_NODE_TYPE = 8;
			FIRST_ORDERED_NODE_TYPE = 9;
			clazz = JClass.ForName("org/w3c/dom/xpath/XPathResult");
			getStringValue_mid0 = clazz.GetMethod("getStringValue", "()Ljava/lang/String;");
			getBooleanValue_mid1 = clazz.GetMethod("getBooleanValue", "()Z");
			// getInvalidIteratorState also returns a Java boolean ("Z"), which CallBoolean reads
			// just as it does for getBooleanValue.
			getInvalidIteratorState_mid2 = clazz.GetMethod("getInvalidIteratorState", "()Z");
			getNumberValue_mid3 = clazz.GetMethod("getNumberValue", "()D");
			// "()S" returns a Java short, read with CallShort and comparable with the codes set
			// above.
			getResultType_mid4 = clazz.GetMethod("getResultType", "()S");
			getSingleNodeValue_mid5 = clazz.GetMethod("getSingleNodeValue", "()Lorg/w3c/dom/Node;");
			getSnapshotLength_mid6 = clazz.GetMethod("getSnapshotLength", "()I");
			iterateNext_mid7 = clazz.GetMethod("iterateNext", "()Lorg/w3c/dom/Node;");
			// "(I)" takes an int index; snapshotItem passes arg0 through unchanged.
			snapshotItem_mid8 = clazz.GetMethod("snapshotItem", "(I)Lorg/w3c/dom/Node;");
		}

		public XPathResultJNIImpl(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }

		public java.lang.String getStringValue()
		{
			java.lang.String ret = new java.lang.String(getStringValue_mid0.CallObject(this));
			return ret;
		}

		public bool getBooleanValue()
		{
			var ret = getBooleanValue_mid1.CallBoolean(this);
			return ret;
		}

		public bool getInvalidIteratorState()
		{
			var ret = getInvalidIteratorState_mid2.CallBoolean(this);
			return ret;
		}

		public double getNumberValue()
		{
			var ret = getNumberValue_mid3.CallDouble(this);
			return ret;
		}

		public short getResultType()
		{
			var ret = getResultType_mid4.CallShort(this);
			return ret;
		}

		public org.w3c.dom.Node getSingleNodeValue()
		{
			// The single node is wrapped in NodeJNIImpl, the proxy for the Node interface, as are
			// the iterator and snapshot results below.
			NodeJNIImpl ret = new NodeJNIImpl(getSingleNodeValue_mid5.CallObject(this));
			return ret;
		}

		public int getSnapshotLength()
		{
			// The snapshot length is a Java int; with snapshotItem, it lets a caller index the
			// snapshot from 0 to length minus 1.
			var ret = getSnapshotLength_mid6.CallInt(this);
			return ret;
		}

		public org.w3c.dom.Node iterateNext()
		{
			// Each call advances the Java-side iterator, and each returned node gets a new
			// NodeJNIImpl wrapper.
			NodeJNIImpl ret = new NodeJNIImpl(iterateNext_mid7.CallObject(this));
			return ret;
		}

		public org.w3c.dom.Node snapshotItem(int arg0)
		{
			NodeJNIImpl ret = new NodeJNIImpl(snapshotItem_mid8.CallObject(this, arg0));
			return ret;
		}
	}
}
