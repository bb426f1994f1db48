/*
 * Wraps the Java Locator2Impl class, which extends LocatorImpl with encoding and XML version
 * accessors. The static constructor resolves two constructors and four methods on this class. Line
 * and column accessors come from the LocatorImpl wrapper, whose own handles are resolved against
 * the base Java class.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;
#region Imports
using jmethodID = System.IntPtr;
using Locator = org.xml.sax.Locator;
using LocatorImpl = org.xml.sax.helpers.LocatorImpl;
using Locator2 = org.xml.sax.ext.Locator2;
using Locator2Impl = org.xml.sax.ext.Locator2Impl;
using String = java.lang.String;
#endregion
namespace org.xml.sax.ext
{
  /// <summary>
  /// Inherits the LocatorImpl wrapper, so one object answers both the base locator calls and the
  /// four added here.
  /// </summary>
  public class Locator2Impl : LocatorImpl, Locator2, Locator
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JMethod getEncoding_mid0;
    private static readonly JMethod setEncoding_mid1;
    private static readonly JMethod getXMLVersion_mid2;
    private static readonly JMethod setXMLVersion_mid3;

    static Locator2Impl()
    {
      clazz = JClass.ForName("org/xml/sax/ext/Locator2Impl");
      ctor0 = clazz.GetConstructor("()V");
      ctor1 = clazz.GetConstructor("(Lorg/xml/sax/Locator;)V");
      getEncoding_mid0 = clazz.GetMethod("getEncoding", "()Ljava/lang/String;");
      setEncoding_mid1 = clazz.GetMethod("setEncoding", "(Ljava/lang/String;)V");
      getXMLVersion_mid2 = clazz.GetMethod("getXMLVersion", "()Ljava/lang/String;");
      setXMLVersion_mid3 = clazz.GetMethod("setXMLVersion", "(Ljava/lang/String;)V");
    }

    public Locator2Impl() : base(ctor0, Array.Empty<object>())
    {
    }

    /// <summary>
    /// Builds the Java object from another Locator, passing it to the constructor with descriptor
    /// "(Lorg/xml/sax/Locator;)V".
    /// </summary>
    public Locator2Impl(Locator arg0) : base(ctor1, arg0)
    {
    }

    protected Locator2Impl(JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    public Locator2Impl(JObject other) : base(other)
    {
    }

    /// <summary>
    /// This hides the base class's static JClass property. Locator2Impl.JClass returns this class,
    /// while LocatorImpl.JClass returns the base class.
    /// </summary>
    public static JClass JClass
    {
      get { return clazz; }
    }

    public virtual global::java.lang.String getEncoding()
    {
      return new global::java.lang.String(getEncoding_mid0.CallObject((JObject)this, new object[0]));
    }

    public virtual void setEncoding(global::java.lang.String arg0)
    {
      setEncoding_mid1.CallVoid((JObject)this, new object[] { arg0 });
    }

    public virtual global::java.lang.String getXMLVersion()
    {
      return new global::java.lang.String(getXMLVersion_mid2.CallObject((JObject)this, new object[0]));
    }

    /// <summary>
    /// The String is forwarded unchanged as the single argument.
    /// </summary>
    public virtual void setXMLVersion(global::java.lang.String arg0)
    {
      setXMLVersion_mid3.CallVoid((JObject)this, new object[] { arg0 });
    }
  }
}
