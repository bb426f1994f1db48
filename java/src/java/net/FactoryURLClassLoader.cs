/*
 * Wraps a Java FactoryURLClassLoader object for C# callers. The static constructor looks up the
 * Java class and its loadClass method once, and loadClass forwards each call through those cached
 * handles.
 */
using Caffeine.Jni;
using System;

namespace java.net {
  /// <summary>Native proxy for Java class `java.net.FactoryURLClassLoader`</summary>
  ///
  /// <remarks>
  /// <para>Java declaration:</para>
  /// <para><c>
  /// final class FactoryURLClassLoader extends java.net.URLClassLoader {
  /// }
  /// </c></para>
  /// </remarks>
  internal sealed class FactoryURLClassLoader : java.net.URLClassLoader {
    static FactoryURLClassLoader() {
      clazz = JClass.ForName("java/net/FactoryURLClassLoader");
      // The JNI signature picks the overload that takes a String and a boolean and returns a
      // Class.
      loadClass_mid0 = clazz.GetMethod("loadClass",
        "(Ljava/lang/String;Z)Ljava/lang/Class;");
    }
    readonly static JClass clazz;
    readonly static JMethod loadClass_mid0;

    protected FactoryURLClassLoader(JConstructor ctr, params object[] args) :
      base(ctr, args) { }

    public FactoryURLClassLoader(JObject other) : base(other) { }

    public static new JClass JClass {
      get { return clazz; }
    }

    public java.lang.Class loadClass(java.lang.String arg0, bool arg1) {
      // Each call wraps the raw returned object in a new Class proxy.
      return new java.lang.Class(loadClass_mid0.CallObject(this, arg0, arg1));
    }
  }
}
