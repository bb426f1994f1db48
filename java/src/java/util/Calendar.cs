/*
 * Holds the Java Calendar class handle, looked up once at type initialization, and leaves every
 * field operation to concrete subclasses.
 */
using System;
using Caffeine.Jni;

namespace java.util {
  /// <summary>
  /// Base for Java Calendar wrappers; subclasses supply the abstract field arithmetic and limits.
  /// </summary>
  public abstract class Calendar : java.lang.Object, java.io.Serializable, java.lang.Cloneable {
    private static readonly JClass clazz = JClass.ForName("java/util/Calendar");

    public static new JClass JClass { get { return clazz; } }

    protected Calendar(JConstructor ctr, params object[] args) : base(ctr, args) {
    }

    public Calendar(JObject other) : base(other) {
    }

    public abstract void add(int arg0, int arg1);
    /// <summary>
    /// As in Java's Calendar.roll, true rolls the field up by one unit and false rolls it down,
    /// without changing larger fields.
    /// </summary>
    public abstract void roll(int arg0, bool arg1);
    public abstract int getMinimum(int arg0);
    public abstract int getMaximum(int arg0);
    public abstract int getGreatestMinimum(int arg0);
    public abstract int getLeastMaximum(int arg0);
  }
}
