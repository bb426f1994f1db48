/*
 * Wraps the Java throwable class. The static constructor resolves the class, four constructors and
 * thirteen methods once, and each wrapper forwards to its handle with this as the receiver.
 * Methods that return Java objects wrap the result in a new managed object, and array results are
 * copied element by element into managed arrays. Exception and RuntimeException build on this
 * class through the protected constructor, passing their own constructor handles.
 */
using System;

using java.io;

using Caffeine.Jni;

namespace java.lang {
  public class Throwable : Object, Serializable {
    static Throwable() {
      clazz = JClass.ForName("java/lang/Throwable");
      ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
      ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
      ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
      ctor3 = clazz.GetConstructor("()V");

      printStackTrace_mid0 = clazz.GetMethod("printStackTrace", "()V");
      // The two printStackTrace overloads differ only in the descriptor, PrintWriter versus
      // PrintStream, so the C# overload that is chosen decides which Java method runs.
      printStackTrace_mid1 = clazz.GetMethod("printStackTrace", "(Ljava/io/PrintWriter;)V");
      printStackTrace_mid2 = clazz.GetMethod("printStackTrace", "(Ljava/io/PrintStream;)V");
      fillInStackTrace_mid3 = clazz.GetMethod("fillInStackTrace", "()Ljava/lang/Throwable;");
      getCause_mid4 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
      initCause_mid5 = clazz.GetMethod("initCause", "(Ljava/lang/Throwable;)Ljava/lang/Throwable;");
      getMessage_mid6 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
      getLocalizedMessage_mid7 = clazz.GetMethod("getLocalizedMessage", "()Ljava/lang/String;");
      getStackTrace_mid8 = clazz.GetMethod("getStackTrace", "()[Ljava/lang/StackTraceElement;");
      setStackTrace_mid9 = clazz.GetMethod("setStackTrace", "([Ljava/lang/StackTraceElement;)V");
      addSuppressed_mid10 = clazz.GetMethod("addSuppressed", "(Ljava/lang/Throwable;)V");
      getSuppressed_mid11 = clazz.GetMethod("getSuppressed", "()[Ljava/lang/Throwable;");
      // toString is looked up again on this class, so the override below uses a handle resolved
      // against the throwable class rather than Object's.
      toString_mid12 = clazz.GetMethod("toString", "()Ljava/lang/String;");
    }

    public Throwable(Throwable arg0) : base(ctor0, arg0) {
    }

    public Throwable(String arg0, Throwable arg1) : base(ctor1, arg0, arg1) {
    }

    public Throwable(String arg0) : base(ctor2, arg0) {
    }

    public Throwable() : base(ctor3) {
    }

    protected Throwable(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    public Throwable(JObject other) : base(other) {
    }

    public static JClass JClass => clazz;

    public virtual void printStackTrace() {
      printStackTrace_mid0.CallVoid(this);
    }

    public virtual void printStackTrace(PrintWriter arg0) {
      printStackTrace_mid1.CallVoid(this, arg0);
    }

    public virtual void printStackTrace(PrintStream arg0) {
      printStackTrace_mid2.CallVoid(this, arg0);
    }

    /// <summary>
    /// fillInStackTrace, getCause and initCause each wrap their result as a plain Throwable,
    /// whatever subclass the Java object is.
    /// </summary>
    public virtual Throwable fillInStackTrace() {
      return new Throwable(fillInStackTrace_mid3.CallObject(this));
    }

    public virtual Throwable getCause() {
      return new Throwable(getCause_mid4.CallObject(this));
    }

    public virtual Throwable initCause(Throwable arg0) {
      return new Throwable(initCause_mid5.CallObject(this, arg0));
    }

    public virtual String getMessage() {
      return new String(getMessage_mid6.CallObject(this));
    }

    public virtual String getLocalizedMessage() {
      return new String(getLocalizedMessage_mid7.CallObject(this));
    }

    public virtual StackTraceElement[] getStackTrace() {
      // The returned Java array is wrapped once and its elements are read through Elements. The
      // managed array keeps the same length and order, so a Java array of three frames yields
      // three StackTraceElement wrappers at indexes 0 to 2.
      var array = new JObjectArray(getStackTrace_mid8.CallObject(this));
      var arr = new StackTraceElement[array.Length];
      var elems = array.Elements;
      for (int i = 0; i < array.Length; i++) {
        var elem = elems[i];
        arr[i] = new StackTraceElement(elem);
      }
      return arr;
    }

    public virtual void setStackTrace(StackTraceElement[] arg0) {
      // The managed array is passed directly as the call argument, without the per-element
      // conversion that getStackTrace performs.
      setStackTrace_mid9.CallVoid(this, arg0);
    }

    public void addSuppressed(Throwable arg0) {
      addSuppressed_mid10.CallVoid(this, arg0);
    }

    public Throwable[] getSuppressed() {
      // Same copy pattern as getStackTrace; each element becomes a base Throwable wrapper.
      var array = new JObjectArray(getSuppressed_mid11.CallObject(this));
      var arr = new Throwable[array.Length];
      var elems = array.Elements;
      for (int i = 0; i < array.Length; i++) {
        arr[i] = new Throwable(elems[i]);
      }
      return arr;
    }

    /// <summary>
    /// Overrides Object.toString so that callers holding an Object reference reach the handle
    /// resolved on this class.
    /// </summary>
    public override String toString() {
      return new String(toString_mid12.CallObject(this));
    }

    private static readonly JClass clazz;

    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JConstructor ctor2;
    private static readonly JConstructor ctor3;

    private static readonly JMethod printStackTrace_mid0;
    private static readonly JMethod printStackTrace_mid1;
    private static readonly JMethod printStackTrace_mid2;
    private static readonly JMethod fillInStackTrace_mid3;
    private static readonly JMethod getCause_mid4;
    private static readonly JMethod initCause_mid5;
    private static readonly JMethod getMessage_mid6;
    private static readonly JMethod getLocalizedMessage_mid7;
    private static readonly JMethod getStackTrace_mid8;
    private static readonly JMethod setStackTrace_mid9;
    private static readonly JMethod addSuppressed_mid10;
    private static readonly JMethod getSuppressed_mid11;
    private static readonly JMethod toString_mid12;
  }
}
