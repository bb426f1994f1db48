/*
 * Wraps a Java Formatter of any concrete type from an existing reference. It implements the
 * abstract format by calling Java's format through a handle resolved on the Formatter class
 * itself.
 */
using Caffeine.Jni;

namespace java.util.logging {

    public sealed class FormatterJNIImpl : Formatter {
      private static readonly JClass clazz;
      private static readonly JMethod format_mid0;

      static FormatterJNIImpl() {
        clazz = JClass.ForName("java/util/logging/Formatter");
        format_mid0 = clazz.GetMethod("format", "(Ljava/util/logging/LogRecord;)Ljava/lang/String;");
      }

      public FormatterJNIImpl(JObject other)
        : base(other)
      {
      }

      public override java.lang.String format(LogRecord arg0) {
        return new java.lang.String(format_mid0.CallObject(this, arg0));
      }

    }
}
