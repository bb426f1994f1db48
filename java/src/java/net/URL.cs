/*
 * Wraps java.net.URL for C#. The static constructor runs once, before any member is used, and
 * resolves the Java class, six constructor handles and twenty-two method handles, which every
 * later call reuses. Each constructor that takes Java arguments hands its handle and its
 * arguments, in parameter order, to the base constructor. Each instance method invokes its Java
 * counterpart with this as the receiver. Strings come back wrapped in java.lang.String, the stream
 * in InputStreamJNIImpl, connections in URLConnectionJNIImpl, the URI in URI and plain objects in
 * java.lang.Object, while int and boolean results are returned as they are.
 */
namespace java.net {
	public sealed class URL : java.lang.Object, java.io.Serializable {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor_mid0;
		private static readonly Caffeine.Jni.JConstructor ctor_mid1;
		private static readonly Caffeine.Jni.JConstructor ctor_mid2;
		private static readonly Caffeine.Jni.JConstructor ctor_mid3;
		private static readonly Caffeine.Jni.JConstructor ctor_mid4;
		private static readonly Caffeine.Jni.JConstructor ctor_mid5;
		private static readonly Caffeine.Jni.JMethod openStream_mid0;
		private static readonly Caffeine.Jni.JMethod getPath_mid1;
		private static readonly Caffeine.Jni.JMethod getAuthority_mid2;
		private static readonly Caffeine.Jni.JMethod getQuery_mid3;
		private static readonly Caffeine.Jni.JMethod toURI_mid4;
		private static readonly Caffeine.Jni.JMethod getFile_mid5;
		private static readonly Caffeine.Jni.JMethod getHost_mid6;
		private static readonly Caffeine.Jni.JMethod getProtocol_mid7;
		private static readonly Caffeine.Jni.JMethod openConnection_mid8;
		private static readonly Caffeine.Jni.JMethod openConnection_mid9;
		private static readonly Caffeine.Jni.JMethod getRef_mid10;
		private static readonly Caffeine.Jni.JMethod getContent_mid11;
		private static readonly Caffeine.Jni.JMethod getContent_mid12;
		private static readonly Caffeine.Jni.JMethod getDefaultPort_mid13;
		private static readonly Caffeine.Jni.JMethod getPort_mid14;
		private static readonly Caffeine.Jni.JMethod getUserInfo_mid15;
		private static readonly Caffeine.Jni.JMethod sameFile_mid16;
		private static readonly Caffeine.Jni.JMethod setURLStreamHandlerFactory_mid17;
		private static readonly Caffeine.Jni.JMethod toExternalForm_mid18;
		private static readonly Caffeine.Jni.JMethod equals_mid19;
		private static readonly Caffeine.Jni.JMethod toString_mid20;
		private static readonly Caffeine.Jni.JMethod hashCode_mid21;
		static URL()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/net/URL");
			// Descriptors pick the overload: ctor_mid0 takes a context URL, a spec String and a
			// URLStreamHandler, while ctor_mid1 below has the same first two parameters without
			// the handler.
			ctor_mid0 = clazz.GetConstructor("(Ljava/net/URL;Ljava/lang/String;Ljava/net/URLStreamHandler;)V");
			ctor_mid1 = clazz.GetConstructor("(Ljava/net/URL;Ljava/lang/String;)V");
			ctor_mid2 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor_mid3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/String;)V");
			ctor_mid4 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
			ctor_mid5 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/String;Ljava/net/URLStreamHandler;)V");
			openStream_mid0 = clazz.GetMethod("openStream", "()Ljava/io/InputStream;");
			getPath_mid1 = clazz.GetMethod("getPath", "()Ljava/lang/String;");
			getAuthority_mid2 = clazz.GetMethod("getAuthority", "()Ljava/lang/String;");
			getQuery_mid3 = clazz.GetMethod("getQuery", "()Ljava/lang/String;");
			toURI_mid4 = clazz.GetMethod("toURI", "()Ljava/net/URI;");
			getFile_mid5 = clazz.GetMethod("getFile", "()Ljava/lang/String;");
			getHost_mid6 = clazz.GetMethod("getHost", "()Ljava/lang/String;");
			getProtocol_mid7 = clazz.GetMethod("getProtocol", "()Ljava/lang/String;");
			// The two openConnection handles share a name and differ only in the Proxy parameter
			// of the descriptor, which is what separates the overloads, as with the two getContent
			// handles.
			openConnection_mid8 = clazz.GetMethod("openConnection", "()Ljava/net/URLConnection;");
			openConnection_mid9 = clazz.GetMethod("openConnection", "(Ljava/net/Proxy;)Ljava/net/URLConnection;");
			getRef_mid10 = clazz.GetMethod("getRef", "()Ljava/lang/String;");
			getContent_mid11 = clazz.GetMethod("getContent", "([Ljava/lang/Class;)Ljava/lang/Object;");
			getContent_mid12 = clazz.GetMethod("getContent", "()Ljava/lang/Object;");
			getDefaultPort_mid13 = clazz.GetMethod("getDefaultPort", "()I");
			getPort_mid14 = clazz.GetMethod("getPort", "()I");
			getUserInfo_mid15 = clazz.GetMethod("getUserInfo", "()Ljava/lang/String;");
			sameFile_mid16 = clazz.GetMethod("sameFile", "(Ljava/net/URL;)Z");
			// setURLStreamHandlerFactory is static in Java, so it is resolved with GetStaticMethod
			// and later called without an instance.
			setURLStreamHandlerFactory_mid17 = clazz.GetStaticMethod("setURLStreamHandlerFactory", "(Ljava/net/URLStreamHandlerFactory;)V");
			toExternalForm_mid18 = clazz.GetMethod("toExternalForm", "()Ljava/lang/String;");
			equals_mid19 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid20 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid21 = clazz.GetMethod("hashCode", "()I");
		}
		public URL(URL arg0, java.lang.String arg1, URLStreamHandler arg2) : base(ctor_mid0, new object[] { arg0, arg1, arg2 })
		{
		}
		public URL(URL arg0, java.lang.String arg1) : base(ctor_mid1, new object[] { arg0, arg1 })
		{
		}
		public URL(java.lang.String arg0) : base(ctor_mid2, new object[] { arg0 })
		{
		}
		public URL(java.lang.String arg0, java.lang.String arg1, int arg2, java.lang.String arg3) : base(ctor_mid3, new object[] { arg0, arg1, arg2, arg3 })
		{
		}
		public URL(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) : base(ctor_mid4, new object[] { arg0, arg1, arg2 })
		{
		}
		public URL(java.lang.String arg0, java.lang.String arg1, int arg2, java.lang.String arg3, URLStreamHandler arg4) : base(ctor_mid5, new object[] { arg0, arg1, arg2, arg3, arg4 })
		{
		}
		/// <summary>
		/// Lets a caller that already holds a constructor handle pass it with any argument list;
		/// the params array goes to the base constructor as given.
		/// </summary>
		protected URL(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		/// <summary>
		/// Takes an existing Java-side reference instead of a constructor handle, so no Java
		/// constructor is named here.
		/// </summary>
		public URL(Caffeine.Jni.JObject other) : base(other)
		{
		}
		public static Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		public java.io.InputStream openStream()
		{
			// The Java stream is wrapped in InputStreamJNIImpl so it can be returned as the
			// declared java.io.InputStream type.
			return new java.io.InputStreamJNIImpl(openStream_mid0.CallObject(this, new object[0]));
		}
		public java.lang.String getPath()
		{
			return new java.lang.String(getPath_mid1.CallObject(this, new object[0]));
		}
		public java.lang.String getAuthority()
		{
			return new java.lang.String(getAuthority_mid2.CallObject(this, new object[0]));
		}
		public java.lang.String getQuery()
		{
			return new java.lang.String(getQuery_mid3.CallObject(this, new object[0]));
		}
		public URI toURI()
		{
			// The raw Java reference is wrapped through URI's own constructor.
			return new URI(toURI_mid4.CallObject(this, new object[0]));
		}
		public java.lang.String getFile()
		{
			return new java.lang.String(getFile_mid5.CallObject(this, new object[0]));
		}
		public java.lang.String getHost()
		{
			return new java.lang.String(getHost_mid6.CallObject(this, new object[0]));
		}
		public java.lang.String getProtocol()
		{
			return new java.lang.String(getProtocol_mid7.CallObject(this, new object[0]));
		}
		public URLConnection openConnection()
		{
			// Both openConnection overloads wrap the Java connection in URLConnectionJNIImpl; the
			// Proxy overload differs only by passing arg0 as its single argument.
			return new URLConnectionJNIImpl(openConnection_mid8.CallObject(this, new object[0]));
		}
		public URLConnection openConnection(Proxy arg0)
		{
			return new URLConnectionJNIImpl(openConnection_mid9.CallObject(this, new object[] { arg0 }));
		}
		public java.lang.String getRef()
		{
			return new java.lang.String(getRef_mid10.CallObject(this, new object[0]));
		}
		/// <summary>
		/// The Class array is passed as one argument, matching the single Java array parameter.
		/// </summary>
		public java.lang.Object getContent(java.lang.Class[] arg0)
		{
			object[] args = new object[] { arg0 };
			// The Java method returns a plain Object, so the result is wrapped as java.lang.Object
			// rather than a more specific type.
			return new java.lang.Object(getContent_mid11.CallObject(this, args));
		}
		public java.lang.Object getContent()
		{
			return new java.lang.Object(getContent_mid12.CallObject(this, new object[0]));
		}
		public int getDefaultPort()
		{
			// Both port getters return the Java int directly; in java.net.URL getPort gives -1
			// when the URL names no port, while getDefaultPort gives the protocol's default, such
			// as 80 for http.
			return getDefaultPort_mid13.CallInt(this, new object[0]);
		}
		public int getPort()
		{
			return getPort_mid14.CallInt(this, new object[0]);
		}
		public java.lang.String getUserInfo()
		{
			return new java.lang.String(getUserInfo_mid15.CallObject(this, new object[0]));
		}
		public bool sameFile(URL arg0)
		{
			return sameFile_mid16.CallBoolean(this, new object[] { arg0 });
		}
		public static void setURLStreamHandlerFactory(URLStreamHandlerFactory arg0)
		{
			// A static Java method has no receiver, so the call passes a null target and only the
			// factory argument.
			Caffeine.Jni.JObject target = null;
			setURLStreamHandlerFactory_mid17.CallVoid(target, new object[] { arg0 });
		}
		public java.lang.String toExternalForm()
		{
			return new java.lang.String(toExternalForm_mid18.CallObject(this, new object[0]));
		}
		public override bool equals(java.lang.Object arg0)
		{
			// java.net.URL's equals and hashCode can resolve host names, so these calls may wait
			// on a name lookup.
			return equals_mid19.CallBoolean(this, new object[] { arg0 });
		}
		public override java.lang.String toString()
		{
			return new java.lang.String(toString_mid20.CallObject(this, new object[0]));
		}
		public override int hashCode()
		{
			return hashCode_mid21.CallInt(this, new object[0]);
		}
	}
}
