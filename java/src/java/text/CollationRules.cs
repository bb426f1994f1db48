/*
 * Wraps a reference to a Java java/text/CollationRules object. It exposes no Java methods, only
 * the class handle and constructors that take a handle or adopt a reference.
 */
using System;
using System.Security;
using Caffeine.Jni;
namespace java.text {
  internal sealed class CollationRules : global::java.lang.Object {
    private static readonly JClass clazz = JClass.ForName("java/text/CollationRules");
    public new static JClass JClass {
      get {
        return clazz;
      }
    }
    protected CollationRules(JConstructor ctr, params object[] args) : base(ctr, args) {
    }
    
    public CollationRules(JObject other) : base(other) {
    }
  }
}
