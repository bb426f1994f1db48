/*
 * Wraps a Java object that implements org.w3c.dom.ls.LSInput, so C# code can read and set its
 * encoding, streams, identifiers, base URI, string data and certified-text flag. The Java
 * interface is looked up by name once. Each Java method is resolved once into a static handle from
 * its name and JVM type descriptor, and each C# method invokes that handle on the wrapped object.
 * Object results come back wrapped in new C# proxies, and the boolean result is returned directly.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.ls {
  public sealed class LSInputJNIImpl : java.lang.Object, LSInput {
    public LSInputJNIImpl(JObject other) : base(other) { }
     
    /// <summary>
    /// This field must stay above every method handle. Static initializers run in textual order, so
    /// the GetMethod calls below only see clazz after it has been assigned.
    /// </summary>
    private static readonly JClass clazz = JClass.ForName("org/w3c/dom/ls/LSInput");

    public static JClass JClass {
      get { return clazz; }
    }


    /// <summary>
    /// The lookup uses the name and the descriptor together, so the descriptor must match the Java
    /// method exactly. "()Ljava/lang/String;" means no parameters and a java.lang.String result.
    /// </summary>
    private static readonly JMethod getEncoding_mid0 = clazz.GetMethod("getEncoding", "()Ljava/lang/String;");

    public java.lang.String getEncoding() {
      // Each call builds a new java.lang.String wrapper around the returned reference, so two
      // calls give two distinct C# objects.
      return new java.lang.String(getEncoding_mid0.CallObject(this));
    }


    private static readonly JMethod getByteStream_mid1 = clazz.GetMethod("getByteStream", "()Ljava/io/InputStream;");

    public java.io.InputStream getByteStream() {
      // The result is typed as the InputStream interface but wrapped in the InputStreamJNIImpl
      // proxy. getCharacterStream does the same with ReaderJNIImpl.
      return new java.io.InputStreamJNIImpl(getByteStream_mid1.CallObject(this));
    }


    private static readonly JMethod getCharacterStream_mid2 = clazz.GetMethod("getCharacterStream", "()Ljava/io/Reader;");

    public java.io.Reader getCharacterStream() {
      return new java.io.ReaderJNIImpl(getCharacterStream_mid2.CallObject(this));
    }


    private static readonly JMethod getPublicId_mid3 = clazz.GetMethod("getPublicId", "()Ljava/lang/String;");

    public java.lang.String getPublicId() {
      return new java.lang.String(getPublicId_mid3.CallObject(this));
    }


    private static readonly JMethod getSystemId_mid4 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");

    public java.lang.String getSystemId() {
      return new java.lang.String(getSystemId_mid4.CallObject(this));
    }


    private static readonly JMethod setByteStream_mid5 = clazz.GetMethod("setByteStream", "(Ljava/io/InputStream;)V");

    public void setByteStream(java.io.InputStream arg0) {
      // The argument is forwarded as given, together with this proxy. The "V" ending the
      // descriptor marks a Java void method, so CallVoid is used.
      setByteStream_mid5.CallVoid(this, arg0);
    }


    private static readonly JMethod setCharacterStream_mid6 = clazz.GetMethod("setCharacterStream", "(Ljava/io/Reader;)V");

    public void setCharacterStream(java.io.Reader arg0) {
      setCharacterStream_mid6.CallVoid(this, arg0);
    }


    private static readonly JMethod setEncoding_mid7 = clazz.GetMethod("setEncoding", "(Ljava/lang/String;)V");

    public void setEncoding(java.lang.String arg0) {
      setEncoding_mid7.CallVoid(this, arg0);
    }


    private static readonly JMethod setPublicId_mid8 = clazz.GetMethod("setPublicId", "(Ljava/lang/String;)V");

    public void setPublicId(java.lang.String arg0) {
      setPublicId_mid8.CallVoid(this, arg0);
    }


    private static readonly JMethod setSystemId_mid9 = clazz.GetMethod("setSystemId", "(Ljava/lang/String;)V");

    public void setSystemId(java.lang.String arg0) {
      setSystemId_mid9.CallVoid(this, arg0);
    }


    private static readonly JMethod getBaseURI_mid10 = clazz.GetMethod("getBaseURI", "()Ljava/lang/String;");

    public java.lang.String getBaseURI() {
      return new java.lang.String(getBaseURI_mid10.CallObject(this));
    }


    /// <summary>
    /// Descriptor "()Z" is a Java boolean result, read with CallBoolean and returned as a C# bool
    /// without any wrapping.
    /// </summary>
    private static readonly JMethod getCertifiedText_mid11 = clazz.GetMethod("getCertifiedText", "()Z");

    public bool getCertifiedText() {
      return getCertifiedText_mid11.CallBoolean(this);
    }


    private static readonly JMethod getStringData_mid12 = clazz.GetMethod("getStringData", "()Ljava/lang/String;");

    public java.lang.String getStringData() {
      return new java.lang.String(getStringData_mid12.CallObject(this));
    }


    private static readonly JMethod setBaseURI_mid13 = clazz.GetMethod("setBaseURI", "(Ljava/lang/String;)V");

    public void setBaseURI(java.lang.String arg0) {
      setBaseURI_mid13.CallVoid(this, arg0);
    }


    private static readonly JMethod setCertifiedText_mid14 = clazz.GetMethod("setCertifiedText", "(Z)V");

    public void setCertifiedText(bool arg0) {
      // The C# bool is passed to a method whose descriptor "(Z)V" takes one Java boolean.
      setCertifiedText_mid14.CallVoid(this, arg0);
    }


    private static readonly JMethod setStringData_mid15 = clazz.GetMethod("setStringData", "(Ljava/lang/String;)V");

    public void setStringData(java.lang.String arg0) {
      setStringData_mid15.CallVoid(this, arg0);
    }


  }
}
