namespace javax.xml.nameSpace
{
	using IteratorJNIImpl = java.util.IteratorJNIImpl;

	/// <summary>
	/// Interface for accessing a namespace context for an xml document. No assumptions are made about
	/// where the context comes from and is completely defined by the implementation of this interface.
	/// Allocators using this interface MUST not rely on the broader context of the document to
	/// determine how to instantiate this class.
	/// </summary>
	public sealed class NamespaceContextJNIImpl : java.lang.Object, NamespaceContext
	{
		/// <summary>
		/// Resolves the NamespaceContext interface and its three lookup method IDs once; a
		/// signature mismatch makes the whole type unusable.
		/// </summary>
		static NamespaceContextJNIImpl()
		{
			clazz = Caffeine.Jni.JClass.ForName("javax/xml/namespace/NamespaceContext");
			getNamespaceURI_mid0 = clazz.GetMethod("getNamespaceURI", "(Ljava/lang/String;)Ljava/lang/String;");
			getPrefix_mid1 = clazz.GetMethod("getPrefix", "(Ljava/lang/String;)Ljava/lang/String;");
			getPrefixes_mid2 = clazz.GetMethod("getPrefixes", "(Ljava/lang/String;)Ljava/util/Iterator;");
		}
		public NamespaceContextJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		static readonly Caffeine.Jni.JMethod getNamespaceURI_mid0;
		
		/// <summary>
		/// Get the uri for a prefix. </summary>
		/// <param name="arg0"> to get the namespace uri for </param>
		/// <returns> uri for the prefix or null if unbound </returns>
		public java.lang.String getNamespaceURI(java.lang.String arg0)
		{
			// An unbound prefix gives a wrapper around a Java null, not a .NET null.
			return new java.lang.String (getNamespaceURI_mid0.CallObject(this, arg0));
		}

		static readonly Caffeine.Jni.JMethod getPrefix_mid1;
		
		/// <summary>
		/// Get the prefix bound to a uri.  If multiple prefixes are currently bound to the uri.
		/// If the uri is bound to the default namespace the prefix is "".
		/// 
		/// </summary>
		/// <param name="arg0"> the uri to lookup </param>
		/// <returns> one of the prefixs currently bound to the uri in scope or null if one is not bound. 
		/// The prefix "" is returned if the uri is bound as the default namespace.
		///  </returns>
		public java.lang.String getPrefix(java.lang.String arg0)
		{
			// When several prefixes are bound to the URI, Java picks one. An empty string means
			// the default namespace, and an unbound URI gives a wrapped null.
			return new java.lang.String (getPrefix_mid1.CallObject(this, arg0));
		}

		static readonly Caffeine.Jni.JMethod getPrefixes_mid2;
		
		/// <summary>
		/// Get all prefixes that are bound to a uri.
		/// 
		/// </summary>
		/// <param name="arg0"> the uri to lookup </param>
		/// <returns> <seealso cref="java.util.Iterator"/> of all prefixes bound to the uri in scope. 
		/// The prefix "" is returned if the uri is bound as the default namespace.
		///  </returns>
		public java.util.Iterator getPrefixes(java.lang.String arg0)
		{
			// The iterator is JNI-backed, so each step of the iteration is another call into Java.
			return new IteratorJNIImpl (getPrefixes_mid2.CallObject(this, arg0));
		}
	}
}
