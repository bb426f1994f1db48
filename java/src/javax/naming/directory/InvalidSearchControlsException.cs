/*
 * Lets C# code create or wrap the Java javax.naming.directory.InvalidSearchControlsException. The
 * static constructor resolves its class and two constructors, and the public constructors pass one
 * of those IDs up to NamingException.
 */
using System;
using javax.naming;

namespace javax.naming.directory {

    public class InvalidSearchControlsException : javax.naming.NamingException {
      private static readonly Caffeine.Jni.JClass     clazz;
      private static readonly Caffeine.Jni.JConstructor ctor0;
      private static readonly Caffeine.Jni.JConstructor ctor1;

      static InvalidSearchControlsException()
      {
        clazz                               = Caffeine.Jni.JClass.ForName("javax/naming/directory/InvalidSearchControlsException");
        ctor0                               = clazz.GetConstructor("()V");
        ctor1                               = clazz.GetConstructor("(Ljava/lang/String;)V");
      }

      public InvalidSearchControlsException() : base(InvalidSearchControlsException.ctor0,
      new object[0]) {
      }

      public InvalidSearchControlsException(java.lang.String arg0) : base(InvalidSearchControlsException.ctor1,
      arg0) {
      }

      /// <summary>
      /// Lets subclasses supply their own Java constructor ID and arguments through the same base
      /// path.
      /// </summary>
      protected InvalidSearchControlsException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
      }

      /// <summary>
      /// Wraps an existing Java exception reference without creating a new one.
      /// </summary>
      public InvalidSearchControlsException(Caffeine.Jni.JObject other) : base(other) {
      }

      public static new Caffeine.Jni.JClass JClass {
        get {
          return clazz;
        }
      }

    }
}
