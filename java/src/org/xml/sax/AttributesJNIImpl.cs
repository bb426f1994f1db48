/*
 * Exposes a Java org.xml.sax.Attributes object to C# through JNI. The static constructor resolves
 * the Java interface and one method handle per overload. Each C# method invokes its handle on the
 * wrapped object and wraps any String result in a new java.lang.String. Overloads of getValue,
 * getType and getIndex share a Java name and differ only in descriptor, so each C# overload must
 * keep using the handle whose descriptor matches its parameters.
 */
using java.lang;
using Caffeine.Jni;
namespace org.xml.sax
{
	public sealed class AttributesJNIImpl : java.lang.Object, Attributes
	{
		private static readonly JClass clazz;

		private static readonly JMethod getLength_mid0;
		private static readonly JMethod getValue_mid1;
		private static readonly JMethod getValue_mid2;
		private static readonly JMethod getValue_mid3;
		private static readonly JMethod getType_mid4;
		private static readonly JMethod getType_mid5;
		private static readonly JMethod getType_mid6;
		private static readonly JMethod getIndex_mid7;
		private static readonly JMethod getIndex_mid8;
		private static readonly JMethod getQName_mid9;
		private static readonly JMethod getLocalName_mid10;
		private static readonly JMethod getURI_mid11;
		/// <summary>
		/// Handle numbers do not follow the C# overload order: getType_mid6 is the int overload and
		/// getIndex_mid7 is the two-string one. Pair each handle with a method by its descriptor,
		/// not by its suffix.
		/// </summary>
		static AttributesJNIImpl()
		{
			clazz = JClass.ForName("org/xml/sax/Attributes");
			getLength_mid0 = clazz.GetMethod("getLength", "()I");
			// (I) takes an int index, a single String takes a qualified name, and the two-String
			// form takes a namespace URI and a local name.
			getValue_mid1 = clazz.GetMethod("getValue", "(I)Ljava/lang/String;");
			getValue_mid2 = clazz.GetMethod("getValue", "(Ljava/lang/String;)Ljava/lang/String;");
			getValue_mid3 = clazz.GetMethod("getValue", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			getType_mid4 = clazz.GetMethod("getType", "(Ljava/lang/String;)Ljava/lang/String;");
			getType_mid5 = clazz.GetMethod("getType", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			getType_mid6 = clazz.GetMethod("getType", "(I)Ljava/lang/String;");
			getIndex_mid7 = clazz.GetMethod("getIndex", "(Ljava/lang/String;Ljava/lang/String;)I");
			getIndex_mid8 = clazz.GetMethod("getIndex", "(Ljava/lang/String;)I");
			getQName_mid9 = clazz.GetMethod("getQName", "(I)Ljava/lang/String;");
			getLocalName_mid10 = clazz.GetMethod("getLocalName", "(I)Ljava/lang/String;");
			getURI_mid11 = clazz.GetMethod("getURI", "(I)Ljava/lang/String;");
		}

		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		public AttributesJNIImpl(JObject other) : base(other) { }

		public int getLength()
		{
			// Valid indexes for the index-based lookups run from 0 to this count minus one; a
			// count of 3, for example, allows 0, 1 and 2.
			int retVal = getLength_mid0.CallInt(this);
			return retVal;
		}

		public java.lang.String getValue(int arg0)
		{
			java.lang.String retVal = new java.lang.String(getValue_mid1.CallObject(this, arg0));
			return retVal;
		}

		public java.lang.String getValue(java.lang.String arg0)
		{
			java.lang.String retVal = new java.lang.String(getValue_mid2.CallObject(this, arg0));
			return retVal;
		}

		public java.lang.String getValue(java.lang.String arg0, java.lang.String arg1)
		{
			java.lang.String retVal = new java.lang.String(getValue_mid3.CallObject(this, arg0, arg1));
			return retVal;
		}

		public java.lang.String getType(java.lang.String arg0)
		{
			java.lang.String retVal = new java.lang.String(getType_mid4.CallObject(this, arg0));
			return retVal;
		}

		public java.lang.String getType(java.lang.String arg0, java.lang.String arg1)
		{
			java.lang.String retVal = new java.lang.String(getType_mid5.CallObject(this, arg0, arg1));
			return retVal;
		}

		public java.lang.String getType(int arg0)
		{
			java.lang.String retVal = new java.lang.String(getType_mid6.CallObject(this, arg0));
			return retVal;
		}

		public int getIndex(java.lang.String arg0, java.lang.String arg1)
		{
			// Forwards the namespace URI and local name in that order; under SAX, a result of -1
			// means no attribute matched.
			int retVal = getIndex_mid7.CallInt(this, arg0, arg1);
			return retVal;
		}

		public int getIndex(java.lang.String arg0)
		{
			// Same lookup by qualified name, also returning -1 under SAX when no attribute
			// matches.
			int retVal = getIndex_mid8.CallInt(this, arg0);
			return retVal;
		}

		public java.lang.String getQName(int arg0)
		{
			java.lang.String retVal = new java.lang.String(getQName_mid9.CallObject(this, arg0));
			return retVal;
		}

		public java.lang.String getLocalName(int arg0)
		{
			java.lang.String retVal = new java.lang.String(getLocalName_mid10.CallObject(this, arg0));
			return retVal;
		}

		public java.lang.String getURI(int arg0)
		{
			java.lang.String retVal = new java.lang.String(getURI_mid11.CallObject(this, arg0));
			return retVal;
		}
	}
}
