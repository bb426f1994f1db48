/*
 * Wraps a Java object implementing java.rmi.server.LoaderHandler. Its three methods are resolved
 * once from the interface's class handle, and each C# call is forwarded to them on the wrapped
 * reference. Instances are made only from an existing Java reference.
 */
using System;
using System.Security;
using Caffeine.Jni;
namespace java.rmi.server {
  public sealed class LoaderHandlerJNIImpl : global::java.lang.Object, LoaderHandler {
    private static readonly new JClass clazz = JClass.ForName("java/rmi/server/LoaderHandler");
    public new static JClass JClass {
      get {
        return clazz;
      }
    }
    /// <summary>
    /// The two loadClass overloads differ only by descriptor, so each needs its own handle. The URL
    /// form takes the URL first, matching the C# parameter order.
    /// </summary>
    private static readonly JMethod loadClass_mid0 = clazz.GetMethod("loadClass", "(Ljava/lang/String;)Ljava/lang/Class;");
    private static readonly JMethod loadClass_mid1 = LoaderHandlerJNIImpl.clazz.GetMethod("loadClass", "(Ljava/net/URL;Ljava/lang/String;)Ljava/lang/Class;");
    private static readonly JMethod getSecurityContext_mid2 = LoaderHandlerJNIImpl.clazz.GetMethod("getSecurityContext", "(Ljava/lang/ClassLoader;)Ljava/lang/Object;");
    public LoaderHandlerJNIImpl(JObject other) : base(other) {
    }
    public global::java.lang.Class loadClass(global::java.lang.String arg0) {
      return new global::java.lang.Class(loadClass_mid0.CallObject(this, arg0));
    }

    public global::java.lang.Class loadClass(global::java.net.URL arg0, global::java.lang.String arg1) {
      return new global::java.lang.Class(loadClass_mid1.CallObject(this, arg0, arg1));
    }

    public global::java.lang.Object getSecurityContext(global::java.lang.ClassLoader arg0) {
      return new global::java.lang.Object(getSecurityContext_mid2.CallObject(this, arg0));
    }
  }
}
