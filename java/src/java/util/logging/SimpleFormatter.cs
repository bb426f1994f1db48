/*
 * Wraps Java's SimpleFormatter. The no-argument constructor builds the Java object through its
 * resolved constructor handle, and format forwards to Java's override, filling the abstract slot
 * that Formatter leaves open.
 */
using Caffeine.Jni;

namespace java.util.logging {

    public class SimpleFormatter : Formatter {
      private static readonly JClass clazz;
      private static readonly JConstructor ctor0;
      private static readonly JMethod format_mid0;

      static SimpleFormatter() {
        clazz = JClass.ForName("java/util/logging/SimpleFormatter");
        ctor0 = clazz.GetConstructor("()V");
        format_mid0 = clazz.GetMethod("format", "(Ljava/util/logging/LogRecord;)Ljava/lang/String;");
      }

      public SimpleFormatter()
        : base(ctor0)
      {
      }

      /// <summary>
      /// Lets a subclass supply its own Java constructor handle.
      /// </summary>
      protected SimpleFormatter(JConstructor ctr, params object[] args)
        : base(ctr, args)
      {
      }

      public SimpleFormatter(JObject other)
        : base(other)
      {
      }

      public static JClass JClass {get {return clazz;}}

      public override java.lang.String format(LogRecord arg0) {
        return new java.lang.String(format_mid0.CallObject(this, arg0));
      }

    }
}
