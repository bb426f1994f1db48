/*
 * Exposes a Java org.xml.sax.helpers.NamespaceSupport object to C# through JNI. The static
 * constructor resolves the class, its no-argument constructor and one method ID per exposed
 * method, and each virtual method forwards to its ID with this as the target. Unlike the interface
 * wrappers, this class is not sealed. A C# object can be created fresh through the no-argument
 * constructor, subclasses can reach other Java constructors through the protected one, and the
 * virtual methods can be overridden.
 */
using System;
using Caffeine.Jni;

namespace org.xml.sax.helpers
{
	public class NamespaceSupport : java.lang.Object
	{
		static readonly JClass clazz;
		static readonly JConstructor ctor0;
		static readonly JMethod reset_mid0;
		static readonly JMethod getURI_mid1;
		static readonly JMethod getPrefix_mid2;
		static readonly JMethod getPrefixes_mid3;
		/// <summary>
		/// getPrefixes needs two IDs because JNI finds overloads by signature: mid3 takes a String
		/// and mid4 takes nothing.
		/// </summary>
		static readonly JMethod getPrefixes_mid4;
		static readonly JMethod declarePrefix_mid5;
		static readonly JMethod popContext_mid6;
		static readonly JMethod pushContext_mid7;
		static readonly JMethod getDeclaredPrefixes_mid8;
		static readonly JMethod processName_mid9;
		static readonly JMethod isNamespaceDeclUris_mid10;
		static readonly JMethod setNamespaceDeclUris_mid11;
		
		static NamespaceSupport()
		{
			clazz = JClass.ForName("org/xml/sax/helpers/NamespaceSupport");
			ctor0 = clazz.GetConstructor("()V");
			reset_mid0 = clazz.GetMethod("reset", "()V");
			getURI_mid1 = clazz.GetMethod("getURI", "(Ljava/lang/String;)Ljava/lang/String;");
			getPrefix_mid2 = clazz.GetMethod("getPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			getPrefixes_mid3 = clazz.GetMethod("getPrefixes", "(Ljava/lang/String;)Ljava/util/Enumeration;");
			getPrefixes_mid4 = clazz.GetMethod("getPrefixes", "()Ljava/util/Enumeration;");
			declarePrefix_mid5 = clazz.GetMethod("declarePrefix", "(Ljava/lang/String;Ljava/lang/String;)Z");
			popContext_mid6 = clazz.GetMethod("popContext", "()V");
			pushContext_mid7 = clazz.GetMethod("pushContext", "()V");
			getDeclaredPrefixes_mid8 = clazz.GetMethod("getDeclaredPrefixes", "()Ljava/util/Enumeration;");
			processName_mid9 = clazz.GetMethod("processName", "(Ljava/lang/String;[Ljava/lang/String;Z)[Ljava/lang/String;");
			isNamespaceDeclUris_mid10 = clazz.GetMethod("isNamespaceDeclUris", "()Z");
			setNamespaceDeclUris_mid11 = clazz.GetMethod("setNamespaceDeclUris", "(Z)V");
		}

		/// <summary>
		/// Passes the resolved "()V" constructor ID to the base class, unlike the JObject
		/// constructor below, which takes an object that already exists.
		/// </summary>
		public NamespaceSupport() : base(ctor0)
		{
		}

		/// <summary>
		/// Lets a subclass supply its own constructor ID and arguments, which are forwarded as they
		/// are to the base class.
		/// </summary>
		protected NamespaceSupport(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public NamespaceSupport(JObject other) : base(other)
		{
		}

		public static JClass JClass { get { return clazz; } }

		public virtual void reset()
		{
			reset_mid0.CallVoid(this);
		}

		public virtual java.lang.String getURI(java.lang.String arg0)
		{
			return new java.lang.String(getURI_mid1.CallObject(this, arg0));
		}

		public virtual java.lang.String getPrefix(java.lang.String arg0)
		{
			return new java.lang.String(getPrefix_mid2.CallObject(this, arg0));
		}

		public virtual java.util.Enumeration getPrefixes(java.lang.String arg0)
		{
			return new java.util.EnumerationJNIImpl(getPrefixes_mid3.CallObject(this, arg0));
		}

		public virtual java.util.Enumeration getPrefixes()
		{
			return new java.util.EnumerationJNIImpl(getPrefixes_mid4.CallObject(this));
		}

		public virtual bool declarePrefix(java.lang.String arg0, java.lang.String arg1)
		{
			return declarePrefix_mid5.CallBoolean(this, arg0, arg1);
		}

		public virtual void popContext()
		{
			popContext_mid6.CallVoid(this);
		}

		public virtual void pushContext()
		{
			pushContext_mid7.CallVoid(this);
		}

		public virtual java.util.Enumeration getDeclaredPrefixes()
		{
			return new java.util.EnumerationJNIImpl(getDeclaredPrefixes_mid8.CallObject(this));
		}

		public virtual java.lang.String[] processName(java.lang.String arg0, java.lang.String[] arg1, bool arg2)
		{
			// The descriptor takes a String, a String array and a boolean, and returns a String
			// array. The returned reference is wrapped in a JObjectArray, and its Elements are
			// cast to java.lang.String[].
			return (java.lang.String[])new JObjectArray(processName_mid9.CallObject(this, arg0, arg1, arg2)).Elements;
		}

		public virtual bool isNamespaceDeclUris()
		{
			return isNamespaceDeclUris_mid10.CallBoolean(this);
		}

		public virtual void setNamespaceDeclUris(bool arg0)
		{
			setNamespaceDeclUris_mid11.CallVoid(this, arg0);
		}
	}
}
