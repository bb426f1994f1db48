/*
 * Gives C# access to a Java configuration class through static calls. Values are set and read by
 * string key and can be returned as strings, ints or booleans. The properties can also be listed
 * or loaded by bundle name, with each call forwarded to the Java method of the same name. A nested
 * proxy and interface cover per-item objects that set and get one property string.
 */
using System;
using Caffeine.Jni;
namespace com.dormeto.scaleupgrader {
  public abstract class ConfigBase : java.lang.Object {
    /// <summary>
    /// Looked up before the seven static method handles below, which depend on it during type
    /// initialization.
    /// </summary>
    static readonly JClass clazz = JClass.ForName ("com/dormeto/scaleupgrader/ConfigBase");
    static readonly JConstructor ctor0 = clazz.GetConstructor ("()V");
    static readonly JMethod setProperty_mid0 = clazz.GetStaticMethod ("setProperty", "(Ljava/lang/String;Ljava/lang/String;)V");
    static readonly JMethod getProperty_mid1 = clazz.GetStaticMethod ("getProperty", "(Ljava/lang/String;)Ljava/lang/String;");
    static readonly JMethod loadFromBundleCarryOnIfFileMissing_mid2 = clazz.GetStaticMethod ("loadFromBundleCarryOnIfFileMissing", "(Ljava/lang/String;)V");
    static readonly JMethod getPropertyInt_mid3 = clazz.GetStaticMethod ("getPropertyInt", "(Ljava/lang/String;)I");
    static readonly JMethod getPropertyBool_mid4 = clazz.GetStaticMethod ("getPropertyBool", "(Ljava/lang/String;)Z");
    static readonly JMethod getPropertyList_mid5 = clazz.GetStaticMethod ("getPropertyList", "()[Ljava/lang/String;");
    static readonly JMethod loadFromBundle_mid6 = clazz.GetStaticMethod ("loadFromBundle", "(Ljava/lang/String;)V");
    public ConfigBase () : base (ctor0) {}
    protected ConfigBase (JConstructor ctr, params object[] args) : base (ctr, args) {}
    public ConfigBase (JObject other) : base (other) {}
    public static JClass JClass {
      get {
        return clazz;
      }
    }
    /// <summary>
    /// Implements PropertyItem for a Java object that already exists, which is why its only
    /// constructor takes a JObject. Its own clazz names the nested Java interface and hides the
    /// outer field inside this class.
    /// </summary>
    public sealed class PropertyItemJNIImpl : java.lang.Object, global::com.dormeto.scaleupgrader.ConfigBase.PropertyItem {
      static readonly JClass clazz = JClass.ForName ("com/dormeto/scaleupgrader/ConfigBase$PropertyItem");
      static readonly JMethod setProperty_mid0 = clazz.GetMethod ("setProperty", "(Ljava/lang/String;)V");
      static readonly JMethod getProperty_mid1 = clazz.GetMethod ("getProperty", "()Ljava/lang/String;");
      public PropertyItemJNIImpl (JObject other) : base (other) {}
      public static JClass JClass {
        get {
          return clazz;
        }
      }
      public void setProperty (java.lang.String arg0)
      {
        setProperty_mid0.CallVoid (this, new object[] { arg0 });
      }
      public java.lang.String getProperty ()
      {
        return new java.lang.String (getProperty_mid1.CallObject (this));
      }
    } // com.dormeto.scaleupgrader.ConfigBase.PropertyItemJNIImpl
    public interface PropertyItem {
      void setProperty (java.lang.String arg0);
      java.lang.String getProperty ();
    }
    /// <summary>
    /// The arguments reach Java in the order they are given.
    /// </summary>
    public static void setProperty (java.lang.String arg0, java.lang.String arg1)
    {
      setProperty_mid0.CallVoid (null, new object[] { arg0, arg1 });
    }
    public static java.lang.String getProperty (java.lang.String arg0)
    {
      return new java.lang.String (getProperty_mid1.CallObject (null, new object[] { arg0 }));
    }
    public static void loadFromBundleCarryOnIfFileMissing (java.lang.String arg0)
    {
      loadFromBundleCarryOnIfFileMissing_mid2.CallVoid (null, new object[] { arg0 });
    }
    /// <summary>
    /// Any conversion of the stored text to an int happens in Java; this wrapper returns whatever
    /// int comes back.
    /// </summary>
    public static int getPropertyInt (java.lang.String arg0)
    {
      var _rc = getPropertyInt_mid3.CallInt (null, new object[] { arg0 });
      return _rc;
    }
    public static bool getPropertyBool (java.lang.String arg0)
    {
      var _rc = getPropertyBool_mid4.CallBoolean (null, new object[] { arg0 });
      return _rc;
    }
    /// <summary>
    /// Copies the Java string array into a new managed array of the same length, converting each
    /// element by wrapping it in a String proxy and casting it. An empty Java array gives an empty
    /// result.
    /// </summary>
    public static string[] getPropertyList ()
    {
      var _rcd = new JObjectArray (getPropertyList_mid5.CallObject (null));
      var _src = _rcd.Elements;
      var _tgt = new string [_src.Length];
      for (int i=0; i < _src.Length; ++i) {
        var val = _src [i];
        _tgt [i] = (string) new java.lang.String (val);
      }
      return _tgt;
    }
    public static void loadFromBundle (java.lang.String arg0)
    {
      loadFromBundle_mid6.CallVoid (null, new object[] { arg0 });
    }
  } // com.dormeto.scaleupgrader.ConfigBase
} //namespace
