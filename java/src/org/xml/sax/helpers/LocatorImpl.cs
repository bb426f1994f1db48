/*
 * Wraps the Java LocatorImpl class, which stores a document position: public and system
 * identifiers plus line and column numbers. The static constructor resolves two constructors and
 * eight accessor methods by descriptor. Getters invoke the cached handle on this object, reading
 * ints directly and rewrapping Strings. Setters pass their value as a one-element argument array.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;
#region Imports
using jmethodID = System.IntPtr;
using Locator = org.xml.sax.Locator;
using LocatorImpl = org.xml.sax.helpers.LocatorImpl;
using String = java.lang.String;
#endregion
namespace org.xml.sax.helpers
{
  public class LocatorImpl : java.lang.Object, Locator
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JMethod getLineNumber_mid0;
    private static readonly JMethod getPublicId_mid1;
    private static readonly JMethod getSystemId_mid2;
    private static readonly JMethod setPublicId_mid3;
    private static readonly JMethod setSystemId_mid4;
    private static readonly JMethod getColumnNumber_mid5;
    private static readonly JMethod setLineNumber_mid6;
    private static readonly JMethod setColumnNumber_mid7;

    /// <summary>
    /// Handles are resolved once per type. A subclass such as Locator2Impl runs its own static
    /// constructor for its extra methods and reuses these.
    /// </summary>
    static LocatorImpl()
    {
      clazz = JClass.ForName("org/xml/sax/helpers/LocatorImpl");
      ctor0 = clazz.GetConstructor("()V");
      ctor1 = clazz.GetConstructor("(Lorg/xml/sax/Locator;)V");
      getLineNumber_mid0 = clazz.GetMethod("getLineNumber", "()I");
      getPublicId_mid1 = clazz.GetMethod("getPublicId", "()Ljava/lang/String;");
      getSystemId_mid2 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
      setPublicId_mid3 = clazz.GetMethod("setPublicId", "(Ljava/lang/String;)V");
      setSystemId_mid4 = clazz.GetMethod("setSystemId", "(Ljava/lang/String;)V");
      getColumnNumber_mid5 = clazz.GetMethod("getColumnNumber", "()I");
      // The "(I)V" descriptors take a Java int, which matches the C# int passed to these setters.
      setLineNumber_mid6 = clazz.GetMethod("setLineNumber", "(I)V");
      setColumnNumber_mid7 = clazz.GetMethod("setColumnNumber", "(I)V");
    }

    public LocatorImpl() : base(ctor0, Array.Empty<object>())
    {
    }

    /// <summary>
    /// Builds the Java object from another Locator through the "(Lorg/xml/sax/Locator;)V"
    /// constructor.
    /// </summary>
    public LocatorImpl(Locator arg0) : base(ctor1, arg0)
    {
    }

    protected LocatorImpl(JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    /// <summary>
    /// Wraps an existing Java locator object instead of constructing a new one.
    /// </summary>
    public LocatorImpl(JObject other) : base(other)
    {
    }

    public static JClass JClass
    {
      get { return clazz; }
    }

    public virtual int getLineNumber()
    {
      // Ints come back through CallInt directly, so no wrapper object is created for them, unlike
      // the String getters.
      return getLineNumber_mid0.CallInt((JObject)this, new object[0]);
    }

    public virtual global::java.lang.String getPublicId()
    {
      return new global::java.lang.String(getPublicId_mid1.CallObject((JObject)this, new object[0]));
    }

    public virtual global::java.lang.String getSystemId()
    {
      return new global::java.lang.String(getSystemId_mid2.CallObject((JObject)this, new object[0]));
    }

    public virtual void setPublicId(global::java.lang.String arg0)
    {
      setPublicId_mid3.CallVoid((JObject)this, new object[] { arg0 });
    }

    public virtual void setSystemId(global::java.lang.String arg0)
    {
      setSystemId_mid4.CallVoid((JObject)this, new object[] { arg0 });
    }

    public virtual int getColumnNumber()
    {
      // Uses the "()I" handle resolved for getColumnNumber, so the value returned is whatever the
      // Java object currently stores.
      return getColumnNumber_mid5.CallInt((JObject)this, new object[0]);
    }

    public virtual void setLineNumber(int arg0)
    {
      setLineNumber_mid6.CallVoid((JObject)this, new object[] { arg0 });
    }

    public virtual void setColumnNumber(int arg0)
    {
      // The int is boxed into the argument array, and the Java object's column value is replaced
      // by it.
      setColumnNumber_mid7.CallVoid((JObject)this, new object[] { arg0 });
    }
  }
}
