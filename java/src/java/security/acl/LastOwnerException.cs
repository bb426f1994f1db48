/*
 * Wraps the Java java.security.acl.LastOwnerException as a subclass of the java.lang.Exception
 * wrapper. The no-argument constructor creates a new Java exception through the ()V signature,
 * while the JObject constructor adopts an existing one.
 */
using System;
using System.Security;
using Caffeine.Jni;
namespace java.security.acl {
  public class LastOwnerException : global::java.lang.Exception {
    private static readonly JClass clazz = JClass.ForName("java/security/acl/LastOwnerException");
    public new static JClass JClass {
      get {
        return clazz;
      }
    }
    private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
    public LastOwnerException()
    : base(ctor0) {
    }

    protected LastOwnerException(JConstructor ctr, params object[] args) : base(ctr, args) {
    }
    
    public LastOwnerException(JObject other) : base(other) {
    }
  }
}
