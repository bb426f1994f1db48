/*
 * Lets .NET code drive a Java URLConnection through JNI: set up a request, open it, then read
 * headers, content and streams. The static constructor resolves the Java class and one handle per
 * Java method, using GetStaticMethod for class-level members and GetMethod for instance members,
 * and keeps them in readonly static fields. Each wrapper forwards its arguments to the matching
 * handle, with this as target for instance members or null for static ones, and wraps returned
 * object references in .NET types such as java.lang.String or a JNIImpl class. Only connect is
 * abstract; URLConnectionJNIImpl supplies it.
 */
using Caffeine.Jni;

namespace java.net
{

  public abstract class URLConnection : java.lang.Object
  {
    private static readonly JClass clazz;
    private static readonly JMethod getURL_mid0;
    private static readonly JMethod getInputStream_mid1;
    private static readonly JMethod getPermission_mid2;
    /// <summary>
    /// getContent and getHeaderField each have two handles because Java overloads are separate
    /// methods that differ only by descriptor, e.g. (I) for the index form and (Ljava/lang/String;)
    /// for the name form.
    /// </summary>
    private static readonly JMethod getContent_mid3;
    private static readonly JMethod getContent_mid4;
    private static readonly JMethod connect_mid5;
    private static readonly JMethod setRequestProperty_mid6;
    private static readonly JMethod getDate_mid7;
    private static readonly JMethod getContentLength_mid8;
    private static readonly JMethod getContentLengthLong_mid9;
    private static readonly JMethod getFileNameMap_mid10;
    private static readonly JMethod getHeaderField_mid11;
    private static readonly JMethod getHeaderField_mid12;
    private static readonly JMethod getHeaderFieldKey_mid13;
    private static readonly JMethod getLastModified_mid14;
    private static readonly JMethod addRequestProperty_mid15;
    private static readonly JMethod getContentType_mid16;
    private static readonly JMethod getRequestProperties_mid17;
    private static readonly JMethod getRequestProperty_mid18;
    private static readonly JMethod guessContentTypeFromName_mid19;
    private static readonly JMethod guessContentTypeFromStream_mid20;
    private static readonly JMethod getAllowUserInteraction_mid21;
    private static readonly JMethod getConnectTimeout_mid22;
    private static readonly JMethod getContentEncoding_mid23;
    private static readonly JMethod getDefaultAllowUserInteraction_mid24;
    private static readonly JMethod getDefaultRequestProperty_mid25;
    private static readonly JMethod getDefaultUseCaches_mid26;
    private static readonly JMethod getDoInput_mid27;
    private static readonly JMethod getDoOutput_mid28;
    private static readonly JMethod getExpiration_mid29;
    private static readonly JMethod getHeaderFieldDate_mid30;
    private static readonly JMethod getHeaderFieldInt_mid31;
    private static readonly JMethod getHeaderFieldLong_mid32;
    private static readonly JMethod getHeaderFields_mid33;
    private static readonly JMethod getIfModifiedSince_mid34;
    private static readonly JMethod getOutputStream_mid35;
    private static readonly JMethod getReadTimeout_mid36;
    private static readonly JMethod getUseCaches_mid37;
    private static readonly JMethod setAllowUserInteraction_mid38;
    private static readonly JMethod setConnectTimeout_mid39;
    private static readonly JMethod setContentHandlerFactory_mid40;
    private static readonly JMethod setDefaultAllowUserInteraction_mid41;
    private static readonly JMethod setDefaultRequestProperty_mid42;
    private static readonly JMethod setDefaultUseCaches_mid43;
    private static readonly JMethod setDoInput_mid44;
    private static readonly JMethod setDoOutput_mid45;
    private static readonly JMethod setFileNameMap_mid46;
    private static readonly JMethod setIfModifiedSince_mid47;
    private static readonly JMethod setReadTimeout_mid48;
    private static readonly JMethod setUseCaches_mid49;
    private static readonly JMethod toString_mid50;

    protected URLConnection(JConstructor ctr, params object[] args) : base(ctr, args) { }

    public URLConnection(JObject other) : base(other) { }

    /// <summary>
    /// A handle resolved with GetStaticMethod must be called with a null target and one resolved
    /// with GetMethod with this; every wrapper below keeps that pairing, so a handle moved between
    /// the two lookups needs its wrapper changed as well.
    /// </summary>
    static URLConnection()
    {
      clazz = JClass.ForName("java/net/URLConnection");
      getURL_mid0 = clazz.GetMethod("getURL", "()Ljava/net/URL;");
      getInputStream_mid1 = clazz.GetMethod("getInputStream", "()Ljava/io/InputStream;");
      getPermission_mid2 = clazz.GetMethod("getPermission", "()Ljava/security/Permission;");
      getContent_mid3 = clazz.GetMethod("getContent", "([Ljava/lang/Class;)Ljava/lang/Object;");
      getContent_mid4 = clazz.GetMethod("getContent", "()Ljava/lang/Object;");
      connect_mid5 = clazz.GetMethod("connect", "()V");
      setRequestProperty_mid6 = clazz.GetMethod("setRequestProperty", "(Ljava/lang/String;Ljava/lang/String;)V");
      getDate_mid7 = clazz.GetMethod("getDate", "()J");
      getContentLength_mid8 = clazz.GetMethod("getContentLength", "()I");
      getContentLengthLong_mid9 = clazz.GetMethod("getContentLengthLong", "()J");
      getFileNameMap_mid10 = clazz.GetStaticMethod("getFileNameMap", "()Ljava/net/FileNameMap;");
      getHeaderField_mid11 = clazz.GetMethod("getHeaderField", "(Ljava/lang/String;)Ljava/lang/String;");
      getHeaderField_mid12 = clazz.GetMethod("getHeaderField", "(I)Ljava/lang/String;");
      getHeaderFieldKey_mid13 = clazz.GetMethod("getHeaderFieldKey", "(I)Ljava/lang/String;");
      getLastModified_mid14 = clazz.GetMethod("getLastModified", "()J");
      addRequestProperty_mid15 = clazz.GetMethod("addRequestProperty", "(Ljava/lang/String;Ljava/lang/String;)V");
      getContentType_mid16 = clazz.GetMethod("getContentType", "()Ljava/lang/String;");
      getRequestProperties_mid17 = clazz.GetMethod("getRequestProperties", "()Ljava/util/Map;");
      getRequestProperty_mid18 = clazz.GetMethod("getRequestProperty", "(Ljava/lang/String;)Ljava/lang/String;");
      guessContentTypeFromName_mid19 = clazz.GetStaticMethod("guessContentTypeFromName", "(Ljava/lang/String;)Ljava/lang/String;");
      guessContentTypeFromStream_mid20 = clazz.GetStaticMethod("guessContentTypeFromStream", "(Ljava/io/InputStream;)Ljava/lang/String;");
      getAllowUserInteraction_mid21 = clazz.GetMethod("getAllowUserInteraction", "()Z");
      getConnectTimeout_mid22 = clazz.GetMethod("getConnectTimeout", "()I");
      getContentEncoding_mid23 = clazz.GetMethod("getContentEncoding", "()Ljava/lang/String;");
      getDefaultAllowUserInteraction_mid24 = clazz.GetStaticMethod("getDefaultAllowUserInteraction", "()Z");
      getDefaultRequestProperty_mid25 = clazz.GetStaticMethod("getDefaultRequestProperty", "(Ljava/lang/String;)Ljava/lang/String;");
      getDefaultUseCaches_mid26 = clazz.GetMethod("getDefaultUseCaches", "()Z");
      getDoInput_mid27 = clazz.GetMethod("getDoInput", "()Z");
      getDoOutput_mid28 = clazz.GetMethod("getDoOutput", "()Z");
      getExpiration_mid29 = clazz.GetMethod("getExpiration", "()J");
      getHeaderFieldDate_mid30 = clazz.GetMethod("getHeaderFieldDate", "(Ljava/lang/String;J)J");
      getHeaderFieldInt_mid31 = clazz.GetMethod("getHeaderFieldInt", "(Ljava/lang/String;I)I");
      getHeaderFieldLong_mid32 = clazz.GetMethod("getHeaderFieldLong", "(Ljava/lang/String;J)J");
      getHeaderFields_mid33 = clazz.GetMethod("getHeaderFields", "()Ljava/util/Map;");
      getIfModifiedSince_mid34 = clazz.GetMethod("getIfModifiedSince", "()J");
      getOutputStream_mid35 = clazz.GetMethod("getOutputStream", "()Ljava/io/OutputStream;");
      getReadTimeout_mid36 = clazz.GetMethod("getReadTimeout", "()I");
      getUseCaches_mid37 = clazz.GetMethod("getUseCaches", "()Z");
      setAllowUserInteraction_mid38 = clazz.GetMethod("setAllowUserInteraction", "(Z)V");
      setConnectTimeout_mid39 = clazz.GetMethod("setConnectTimeout", "(I)V");
      setContentHandlerFactory_mid40 = clazz.GetStaticMethod("setContentHandlerFactory", "(Ljava/net/ContentHandlerFactory;)V");
      setDefaultAllowUserInteraction_mid41 = clazz.GetStaticMethod("setDefaultAllowUserInteraction", "(Z)V");
      setDefaultRequestProperty_mid42 = clazz.GetStaticMethod("setDefaultRequestProperty", "(Ljava/lang/String;Ljava/lang/String;)V");
      // setDefaultUseCaches is resolved as an instance method even though it changes a shared
      // default, so its wrapper calls it on this rather than on null.
      setDefaultUseCaches_mid43 = clazz.GetMethod("setDefaultUseCaches", "(Z)V");
      setDoInput_mid44 = clazz.GetMethod("setDoInput", "(Z)V");
      setDoOutput_mid45 = clazz.GetMethod("setDoOutput", "(Z)V");
      setFileNameMap_mid46 = clazz.GetStaticMethod("setFileNameMap", "(Ljava/net/FileNameMap;)V");
      setIfModifiedSince_mid47 = clazz.GetMethod("setIfModifiedSince", "(J)V");
      setReadTimeout_mid48 = clazz.GetMethod("setReadTimeout", "(I)V");
      setUseCaches_mid49 = clazz.GetMethod("setUseCaches", "(Z)V");
      toString_mid50 = clazz.GetMethod("toString", "()Ljava/lang/String;");
    }

    public static JClass JClass
    {
      get { return clazz; }
    }

    public virtual java.net.URL getURL()
    {
      java.net.URL __result = new java.net.URL(getURL_mid0.CallObject(this));
      return __result;
    }

    public virtual java.io.InputStream getInputStream()
    {
      // The stream reference is wrapped in InputStreamJNIImpl so it can be returned through the
      // java.io.InputStream type.
      java.io.InputStreamJNIImpl __result = new java.io.InputStreamJNIImpl(getInputStream_mid1.CallObject(this));
      return __result;
    }

    public virtual java.security.Permission getPermission()
    {
      java.security.PermissionJNIImpl __result = new java.security.PermissionJNIImpl(getPermission_mid2.CallObject(this));
      return __result;
    }

    public virtual java.lang.Object getContent(java.lang.Class[] arg0)
    {
      // The .NET array is passed as a single object, so it reaches CallObject as the one
      // Java Class array argument.
      java.lang.Object __result = new java.lang.Object(getContent_mid3.CallObject(this, (object)arg0));
      return __result;
    }

    public virtual java.lang.Object getContent()
    {
      java.lang.Object __result = new java.lang.Object(getContent_mid4.CallObject(this));
      return __result;
    }

    /// <summary>
    /// Abstract here, so the handle for connect is resolved but invoked only by a subclass;
    /// URLConnectionJNIImpl does that.
    /// </summary>
    public abstract void connect();

    /// <summary>
    /// Replaces any existing value for the key on the Java side; addRequestProperty instead adds
    /// another value under the same key. Both throw on the Java side once the connection is open.
    /// </summary>
    public virtual void setRequestProperty(java.lang.String arg0, java.lang.String arg1)
    {
      setRequestProperty_mid6.CallVoid(this, arg0, arg1);
    }

    /// <summary>
    /// Returns milliseconds since the epoch, or 0 when the header is absent; getLastModified and
    /// getExpiration follow the same rule.
    /// </summary>
    public virtual long getDate()
    {
      long __result = getDate_mid7.CallLong(this);
      return __result;
    }

    /// <summary>
    /// Returns -1 when the length is unknown or does not fit in an int: a body of 3,000,000,000
    /// bytes exceeds 2,147,483,647, so this returns -1 while getContentLengthLong returns the real
    /// value.
    /// </summary>
    public virtual int getContentLength()
    {
      int __result = getContentLength_mid8.CallInt(this);
      return __result;
    }

    public virtual long getContentLengthLong()
    {
      long __result = getContentLengthLong_mid9.CallLong(this);
      return __result;
    }

    /// <summary>
    /// Static member: the call passes null as target and wraps the result in FileNameMapJNIImpl.
    /// </summary>
    public static FileNameMap getFileNameMap()
    {
      FileNameMapJNIImpl __result = new FileNameMapJNIImpl(getFileNameMap_mid10.CallObject(null));
      return __result;
    }

    public virtual java.lang.String getHeaderField(java.lang.String arg0)
    {
      java.lang.String __result = new java.lang.String(getHeaderField_mid11.CallObject(this, arg0));
      return __result;
    }

    /// <summary>
    /// Picks a header by its position instead of its name; pairing it with getHeaderFieldKey at the
    /// same index gives the key and value of that header.
    /// </summary>
    public virtual java.lang.String getHeaderField(int arg0)
    {
      java.lang.String __result = new java.lang.String(getHeaderField_mid12.CallObject(this, arg0));
      return __result;
    }

    public virtual java.lang.String getHeaderFieldKey(int arg0)
    {
      java.lang.String __result = new java.lang.String(getHeaderFieldKey_mid13.CallObject(this, arg0));
      return __result;
    }

    public virtual long getLastModified()
    {
      long __result = getLastModified_mid14.CallLong(this);
      return __result;
    }

    public virtual void addRequestProperty(java.lang.String arg0, java.lang.String arg1)
    {
      addRequestProperty_mid15.CallVoid(this, arg0, arg1);
    }

    public virtual java.lang.String getContentType()
    {
      java.lang.String __result = new java.lang.String(getContentType_mid16.CallObject(this));
      return __result;
    }

    public virtual java.util.Map getRequestProperties()
    {
      java.util.MapJNIImpl __result = new java.util.MapJNIImpl(getRequestProperties_mid17.CallObject(this));
      return __result;
    }

    public virtual java.lang.String getRequestProperty(java.lang.String arg0)
    {
      java.lang.String __result = new java.lang.String(getRequestProperty_mid18.CallObject(this, arg0));
      return __result;
    }

    /// <summary>
    /// Static helpers resolved with GetStaticMethod, so they need no connection instance and pass
    /// null as target.
    /// </summary>
    public static java.lang.String guessContentTypeFromName(java.lang.String arg0)
    {
      java.lang.String __result = new java.lang.String(guessContentTypeFromName_mid19.CallObject(null, arg0));
      return __result;
    }

    public static java.lang.String guessContentTypeFromStream(java.io.InputStream arg0)
    {
      java.lang.String __result = new java.lang.String(guessContentTypeFromStream_mid20.CallObject(null, arg0));
      return __result;
    }

    public virtual bool getAllowUserInteraction()
    {
      bool __result = getAllowUserInteraction_mid21.CallBoolean(this);
      return __result;
    }

    public virtual int getConnectTimeout()
    {
      int __result = getConnectTimeout_mid22.CallInt(this);
      return __result;
    }

    public virtual java.lang.String getContentEncoding()
    {
      java.lang.String __result = new java.lang.String(getContentEncoding_mid23.CallObject(this));
      return __result;
    }

    public static bool getDefaultAllowUserInteraction()
    {
      bool __result = getDefaultAllowUserInteraction_mid24.CallBoolean(null);
      return __result;
    }

    public static java.lang.String getDefaultRequestProperty(java.lang.String arg0)
    {
      java.lang.String __result = new java.lang.String(getDefaultRequestProperty_mid25.CallObject(null, arg0));
      return __result;
    }

    public virtual bool getDefaultUseCaches()
    {
      bool __result = getDefaultUseCaches_mid26.CallBoolean(this);
      return __result;
    }

    public virtual bool getDoInput()
    {
      bool __result = getDoInput_mid27.CallBoolean(this);
      return __result;
    }

    public virtual bool getDoOutput()
    {
      bool __result = getDoOutput_mid28.CallBoolean(this);
      return __result;
    }

    public virtual long getExpiration()
    {
      long __result = getExpiration_mid29.CallLong(this);
      return __result;
    }

    /// <summary>
    /// The long argument is the fallback that the Java method returns when the header is missing or
    /// cannot be parsed as a date; the int and long variants below use their second argument the
    /// same way.
    /// </summary>
    public virtual long getHeaderFieldDate(java.lang.String arg0, long arg1)
    {
      long __result = getHeaderFieldDate_mid30.CallLong(this, arg0, arg1);
      return __result;
    }

    public virtual int getHeaderFieldInt(java.lang.String arg0, int arg1)
    {
      int __result = getHeaderFieldInt_mid31.CallInt(this, arg0, arg1);
      return __result;
    }

    public virtual long getHeaderFieldLong(java.lang.String arg0, long arg1)
    {
      long __result = getHeaderFieldLong_mid32.CallLong(this, arg0, arg1);
      return __result;
    }

    /// <summary>
    /// The Java Map is wrapped in MapJNIImpl and returned through the java.util.Map type.
    /// </summary>
    public virtual java.util.Map getHeaderFields()
    {
      java.util.MapJNIImpl __result = new java.util.MapJNIImpl(getHeaderFields_mid33.CallObject(this));
      return __result;
    }

    public virtual long getIfModifiedSince()
    {
      long __result = getIfModifiedSince_mid34.CallLong(this);
      return __result;
    }

    /// <summary>
    /// The stream reference is wrapped in OutputStreamJNIImpl; writing to it requires
    /// setDoOutput(true) on the Java side before the connection opens.
    /// </summary>
    public virtual java.io.OutputStream getOutputStream()
    {
      java.io.OutputStreamJNIImpl __result = new java.io.OutputStreamJNIImpl(getOutputStream_mid35.CallObject(this));
      return __result;
    }

    public virtual int getReadTimeout()
    {
      int __result = getReadTimeout_mid36.CallInt(this);
      return __result;
    }

    public virtual bool getUseCaches()
    {
      bool __result = getUseCaches_mid37.CallBoolean(this);
      return __result;
    }

    public virtual void setAllowUserInteraction(bool arg0)
    {
      setAllowUserInteraction_mid38.CallVoid(this, arg0);
    }

    /// <summary>
    /// The value is in milliseconds, 0 means no timeout, and a negative value makes the Java method
    /// throw; setReadTimeout follows the same rules.
    /// </summary>
    public virtual void setConnectTimeout(int arg0)
    {
      setConnectTimeout_mid39.CallVoid(this, arg0);
    }

    /// <summary>
    /// Changes state for the whole JVM, not one connection, which is why it is static and called
    /// with a null target; the Java side allows the factory to be set only once.
    /// </summary>
    public static void setContentHandlerFactory(ContentHandlerFactory arg0)
    {
      setContentHandlerFactory_mid40.CallVoid(null, arg0);
    }

    public static void setDefaultAllowUserInteraction(bool arg0)
    {
      setDefaultAllowUserInteraction_mid41.CallVoid(null, arg0);
    }

    public static void setDefaultRequestProperty(java.lang.String arg0, java.lang.String arg1)
    {
      setDefaultRequestProperty_mid42.CallVoid(null, arg0, arg1);
    }

    public virtual void setDefaultUseCaches(bool arg0)
    {
      setDefaultUseCaches_mid43.CallVoid(this, arg0);
    }

    public virtual void setDoInput(bool arg0)
    {
      setDoInput_mid44.CallVoid(this, arg0);
    }

    public virtual void setDoOutput(bool arg0)
    {
      setDoOutput_mid45.CallVoid(this, arg0);
    }

    /// <summary>
    /// Replaces the JVM-wide file name map that getFileNameMap returns and guessContentTypeFromName
    /// consults.
    /// </summary>
    public static void setFileNameMap(FileNameMap arg0)
    {
      setFileNameMap_mid46.CallVoid(null, arg0);
    }

    public virtual void setIfModifiedSince(long arg0)
    {
      setIfModifiedSince_mid47.CallVoid(this, arg0);
    }

    public virtual void setReadTimeout(int arg0)
    {
      setReadTimeout_mid48.CallVoid(this, arg0);
    }

    public virtual void setUseCaches(bool arg0)
    {
      setUseCaches_mid49.CallVoid(this, arg0);
    }

    public override java.lang.String toString()
    {
      java.lang.String __result = new java.lang.String(toString_mid50.CallObject(this));
      return __result;
    }
  }
}
