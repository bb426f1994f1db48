/*
 * Makes the abstract Format wrapper concrete by sending format and parseObject to the Java Format
 * methods of the wrapped reference. Both are resolved once from the java/text/Format class handle.
 */
using System;
using System.Security;
using Caffeine.Jni;
namespace java.text {
  public sealed class FormatJNIImpl : Format {
    private static readonly JClass clazz = JClass.ForName("java/text/Format");
    private static readonly JMethod format_mid2 = clazz.GetMethod("format", "(Ljava/lang/Object;Ljava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
    private static readonly JMethod parseObject_mid5 = clazz.GetMethod("parseObject", "(Ljava/lang/String;Ljava/text/ParsePosition;)Ljava/lang/Object;");
    public FormatJNIImpl(JObject other) : base(other) {
    }
    /// <summary>
    /// arg1 is the Java buffer the text is appended to, and arg2 tracks a field position. The
    /// returned buffer gets a new wrapper.
    /// </summary>
    public override global::java.lang.StringBuffer format(global::java.lang.Object arg0, global::java.lang.StringBuffer arg1, FieldPosition arg2) {
      return new global::java.lang.StringBuffer(format_mid2.CallObject(this, arg0, arg1, arg2));
    }

    public override global::java.lang.Object parseObject(global::java.lang.String arg0, ParsePosition arg1) {
      return new global::java.lang.Object(parseObject_mid5.CallObject(this, arg0, arg1));
    }
  }
}
