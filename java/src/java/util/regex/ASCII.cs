/*
 * Holds only the JNI handle of the Java class java/util/regex/ASCII. No methods are bound, so
 * instances just wrap Java references.
 */
using Caffeine.Jni;

namespace java.util.regex {

    internal sealed class ASCII : java.lang.Object {
      private static readonly JClass clazz;

      static ASCII() {
        clazz = JClass.ForName("java/util/regex/ASCII");
      }

      protected ASCII(JConstructor ctr, params object[] args)
        : base(ctr, args)
      {
      }

      public ASCII(JObject other)
        : base(other)
      {
      }

      public static JClass JClass {get {return clazz;}}
    }
}
