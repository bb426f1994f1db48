/*
 * Wraps a Java class with no members exposed here beyond construction. The no-argument constructor
 * creates a new Java instance, and the JObject constructor wraps an existing reference.
 */
using System;
using Caffeine.Jni;
namespace com.dormeto.mxi.constants {
  public class CSSSTYLES : java.lang.Object {
    static readonly JClass clazz = JClass.ForName ("com/dormeto/mxi/constants/CSSSTYLES");
    static readonly JConstructor ctor0 = clazz.GetConstructor ("()V");
    public CSSSTYLES () : base (ctor0) {}
    protected CSSSTYLES (JConstructor ctr, params object[] args) : base (ctr, args) {}
    public CSSSTYLES (JObject other) : base (other) {}
    public static JClass JClass {
      get {
        return clazz;
      }
    }
  } // CSSSTYLES
} //namespace
