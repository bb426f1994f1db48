/*
 * Lets C# code call a Java LSSerializerFilter through JNI. The static constructor resolves the
 * Java interface and two method handles once, and each method invokes its handle on the wrapped
 * object. The type also presents itself as a NodeFilter.
 */
using java.lang;
using Caffeine.Jni;
namespace org.w3c.dom.ls
{
	public sealed class LSSerializerFilterJNIImpl : java.lang.Object, LSSerializerFilter, org.w3c.dom.traversal.NodeFilter
	{
		private static readonly JClass clazz;

		private static readonly JMethod getWhatToShow_mid0;
		private static readonly JMethod acceptNode_mid1;
		static LSSerializerFilterJNIImpl()
		{
			clazz = JClass.ForName("org/w3c/dom/ls/LSSerializerFilter");
			getWhatToShow_mid0 = clazz.GetMethod("getWhatToShow", "()I");
			acceptNode_mid1 = clazz.GetMethod("acceptNode", "(Lorg/w3c/dom/Node;)S");
		}

		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		public LSSerializerFilterJNIImpl(JObject other) : base(other) { }

		public int getWhatToShow()
		{
			int retVal = getWhatToShow_mid0.CallInt(this);
			return retVal;
		}

		public short acceptNode(org.w3c.dom.Node arg0)
		{
			short retVal = acceptNode_mid1.CallShort(this, arg0);
			return retVal;
		}
	}
}
