/*
 * Wraps Java's DataFormatException as a java.lang.Exception subclass. The static constructor
 * resolves the no-argument and message constructors, and each public constructor picks one by its
 * parameters.
 */
using Caffeine.Jni;

namespace java.util.zip {

    public class DataFormatException : java.lang.Exception {
      private static readonly JClass clazz;
      private static readonly JConstructor ctor0;
      private static readonly JConstructor ctor1;

      static DataFormatException() {
        clazz = JClass.ForName("java/util/zip/DataFormatException");
        ctor0 = clazz.GetConstructor("()V");
        ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
      }

      public DataFormatException()
        : base(ctor0)
      {
      }

      /// <summary>
      /// arg0 becomes the Java exception's detail message.
      /// </summary>
      public DataFormatException(java.lang.String arg0)
        : base(ctor1, arg0)
      {
      }

      protected DataFormatException(JConstructor ctr, params object[] args)
        : base(ctr, args)
      {
      }

      /// <summary>
      /// Wraps an existing Java exception and creates no new one.
      /// </summary>
      public DataFormatException(JObject other)
        : base(other)
      {
      }

      public static JClass JClass {get {return clazz;}}
    }
}
