/*
 * Root wrapper of the Java object hierarchy. The static constructor resolves the class, its
 * no-argument constructor and nine instance methods by JNI name and descriptor, and each wrapper
 * method forwards to its cached handle with this as the receiver. Results that are Java objects
 * are wrapped in new managed wrappers such as String or Class.
 */
using System;

using Caffeine.Jni;

namespace java.lang {
  public class Object : JObject {
    static Object() {
      clazz = JClass.ForName("java/lang/Object");
      ctor0 = clazz.GetConstructor("()V");

      wait_mid0 = clazz.GetMethod("wait", "(JI)V");
      wait_mid1 = clazz.GetMethod("wait", "(J)V");
      wait_mid2 = clazz.GetMethod("wait", "()V");
      equals_mid3 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
      toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
      hashCode_mid5 = clazz.GetMethod("hashCode", "()I");
      getClass_mid6 = clazz.GetMethod("getClass", "()Ljava/lang/Class;");
      notify_mid7 = clazz.GetMethod("notify", "()V");
      notifyAll_mid8 = clazz.GetMethod("notifyAll", "()V");
    }

    public Object() : base(ctor0) {
    }

    /// <summary>
    /// Subclasses pass their own constructor handle here, so the Java object is created by the
    /// subclass's constructor rather than by this class's no-argument one.
    /// </summary>
    protected Object(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    public Object(JObject other) : base(other) {
    }

    public static JClass JClass => clazz;

    /// <summary>
    /// Descriptor "(JI)V" means a long and an int, in the same order as the two parameters.
    /// </summary>
    public void wait(long arg0, int arg1) {
      wait_mid0.CallVoid(this, arg0, arg1);
    }

    public void wait(long arg0) {
      wait_mid1.CallVoid(this, arg0);
    }

    public void wait() {
      wait_mid2.CallVoid(this);
    }

    public virtual bool equals(Object arg0) {
      return equals_mid3.CallBoolean(this, arg0);
    }

    /// <summary>
    /// Virtual so that subclasses such as Throwable can bind to a handle resolved on their own
    /// class.
    /// </summary>
    public virtual String toString() {
      return new String(toString_mid4.CallObject(this));
    }

    public virtual int hashCode() {
      return hashCode_mid5.CallInt(this);
    }

    public Class getClass() {
      return new Class(getClass_mid6.CallObject(this));
    }

    public void notify() {
      notify_mid7.CallVoid(this);
    }

    public void notifyAll() {
      notifyAll_mid8.CallVoid(this);
    }

    private static readonly JClass clazz;

    private static readonly JConstructor ctor0;

    private static readonly JMethod wait_mid0;
    private static readonly JMethod wait_mid1;
    private static readonly JMethod wait_mid2;
    private static readonly JMethod equals_mid3;
    private static readonly JMethod toString_mid4;
    private static readonly JMethod hashCode_mid5;
    private static readonly JMethod getClass_mid6;
    private static readonly JMethod notify_mid7;
    private static readonly JMethod notifyAll_mid8;
  }
}
