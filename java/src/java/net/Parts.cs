using Caffeine.Jni;
using System;

namespace java.net {
  /// <summary>Native proxy for Java class `java.net.Parts`</summary>
  ///
  /// <remarks>
  /// <para>Java declaration:</para>
  /// <para><c>
  /// class Parts extends java.lang.Object {
  /// }
  /// </c></para>
  /// </remarks>
  internal class Parts : java.lang.Object {
    /// <summary>
    /// The Java class is looked up once, before first use of this type, and every instance shares
    /// it.
    /// </summary>
    static Parts() {
      clazz = JClass.ForName("java/net/Parts");
    }
    readonly static JClass clazz;

    protected Parts(JConstructor ctr, params object[] args) :
      base(ctr, args) { }

    public Parts(JObject other) : base(other) { }

    /// <summary>
    /// Hides the base property so that Parts.JClass gives this Java class rather than the base
    /// class.
    /// </summary>
    public static new JClass JClass {
      get { return clazz; }
    }
  }
}
