/*
 * Wraps a Java SAX attribute list so C# code can read the attribute count, names, values and
 * types. The static constructor resolves six method handles once, including two overloads each of
 * getValue and getType: one takes an int index and the other a String name. Each C# method calls
 * its matching handle.
 */
using Caffeine.Jni;
using java.lang;

namespace org.xml.sax
{
	public sealed class AttributeListJNIImpl : java.lang.Object, AttributeList
	{
		private static readonly JClass clazz;
		
		private static readonly JMethod getLength_mid0;
		private static readonly JMethod getName_mid1;
		private static readonly JMethod getValue_mid2;
		/// <summary>
		/// The two getValue handles differ only in descriptor: (I) for an index and
		/// (Ljava/lang/String;) for a name.
		/// </summary>
		private static readonly JMethod getValue_mid3;
		/// <summary>
		/// Unlike the getValue pair, the String overload of getType is mid4 and the int overload is
		/// mid5; each C# overload must call the handle whose descriptor matches its parameter.
		/// </summary>
		private static readonly JMethod getType_mid4;
		private static readonly JMethod getType_mid5;
		
		static AttributeListJNIImpl()
		{
			clazz = JClass.ForName("org/xml/sax/AttributeList");
			getLength_mid0 = clazz.GetMethod("getLength", "()I");
			getName_mid1 = clazz.GetMethod("getName", "(I)Ljava/lang/String;");
			getValue_mid2 = clazz.GetMethod("getValue", "(I)Ljava/lang/String;");
			getValue_mid3 = clazz.GetMethod("getValue", "(Ljava/lang/String;)Ljava/lang/String;");
			getType_mid4 = clazz.GetMethod("getType", "(Ljava/lang/String;)Ljava/lang/String;");
			getType_mid5 = clazz.GetMethod("getType", "(I)Ljava/lang/String;");
		}
		
		public AttributeListJNIImpl(JObject other) : base(other)
		{
		}
		
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		public int getLength()
		{
			int __ret = getLength_mid0.CallInt(this);
			return __ret;
		}
		
		public String getName(int arg0)
		{
			String __ret = new String(getName_mid1.CallObject(this, arg0));
			return __ret;
		}
		
		public String getValue(int arg0)
		{
			String __ret = new String(getValue_mid2.CallObject(this, arg0));
			return __ret;
		}
		
		public String getValue(String arg0)
		{
			String __ret = new String(getValue_mid3.CallObject(this, arg0));
			return __ret;
		}
		
		public String getType(String arg0)
		{
			String __ret = new String(getType_mid4.CallObject(this, arg0));
			return __ret;
		}
		
		public String getType(int arg0)
		{
			String __ret = new String(getType_mid5.CallObject(this, arg0));
			return __ret;
		}
	}
}
