/*
 * Abstract base for log formatters backed by Java's java.util.logging.Formatter. The static
 * constructor resolves the class and method handles by JNI descriptor. formatMessage, getHead and
 * getTail forward to the Java object and wrap the returned reference as java.lang.String. format
 * stays abstract, so each concrete wrapper, such as SimpleFormatter or FormatterJNIImpl, supplies
 * its own call.
 */
using Caffeine.Jni;

namespace java.util.logging {

    public abstract class Formatter : java.lang.Object {
      private static readonly JClass clazz;
      private static readonly JMethod format_mid0;
      private static readonly JMethod formatMessage_mid1;
      private static readonly JMethod getHead_mid2;
      private static readonly JMethod getTail_mid3;

      static Formatter() {
        clazz = JClass.ForName("java/util/logging/Formatter");
        format_mid0 = clazz.GetMethod("format", "(Ljava/util/logging/LogRecord;)Ljava/lang/String;");
        formatMessage_mid1 = clazz.GetMethod("formatMessage", "(Ljava/util/logging/LogRecord;)Ljava/lang/String;");
        getHead_mid2 = clazz.GetMethod("getHead", "(Ljava/util/logging/Handler;)Ljava/lang/String;");
        getTail_mid3 = clazz.GetMethod("getTail", "(Ljava/util/logging/Handler;)Ljava/lang/String;");
      }

      /// <summary>
      /// Left abstract; each subclass routes it to its own Java method handle.
      /// </summary>
      public abstract java.lang.String format(LogRecord arg0);

      /// <summary>
      /// For subclasses, which must pass the handle of a concrete Java constructor, because no
      /// constructor is resolved here.
      /// </summary>
      protected Formatter(JConstructor ctr, params object[] args)
        : base(ctr, args)
      {
      }

      public Formatter(JObject other)
        : base(other)
      {
      }

      public static JClass JClass {get {return clazz;}}

      public virtual java.lang.String formatMessage(LogRecord arg0) {
        return new java.lang.String(formatMessage_mid1.CallObject(this, arg0));
      }

      public virtual java.lang.String getHead(Handler arg0) {
        return new java.lang.String(getHead_mid2.CallObject(this, arg0));
      }

      public virtual java.lang.String getTail(Handler arg0) {
        return new java.lang.String(getTail_mid3.CallObject(this, arg0));
      }

    }
}
