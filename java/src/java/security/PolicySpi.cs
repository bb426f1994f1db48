/*
 * Wraps the Java abstract class java.security.PolicySpi. C# can either create a Java instance
 * through the no-argument ()V constructor or adopt an existing reference. No Java methods are
 * forwarded.
 */
using System;
using System.Security;
using Caffeine.Jni;
namespace java.security {
  public abstract class PolicySpi : global::java.lang.Object {
    private static readonly JClass clazz = JClass.ForName("java/security/PolicySpi");
    public new static JClass JClass {
      get {
        return clazz;
      }
    }
    private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
    public PolicySpi()
    : base(ctor0) {
    }

    protected PolicySpi(JConstructor ctr, params object[] args) : base(ctr, args) {
    }
    
    public PolicySpi(JObject other) : base(other) {
    }
  }
}
