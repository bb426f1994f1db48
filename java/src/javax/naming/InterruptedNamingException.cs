namespace javax.naming {

  using global::System;
  using global::Caffeine.Jni;
    /// <summary>
    /// This exception is thrown when a blocking method has been interrupted through the Thread.interrupt() method.
    ///
    /// <p>This exception is not meant to be caught by the application except in cases where processing needs to be interrupted. If
    /// the application catches this exception, it should only perform finally handling and quickly cleanup. It should not block on
    /// any resource for which the current thread may already be interrupted. It should not perform nontrivial work.
    /// </summary>
    /// <seealso cref="Thread#interrupt" />
    ///
    /// @since 1.3

    public class InterruptedNamingException : javax.naming.NamingException {
      /// <summary>
      /// Resolves the Java class and both constructors once when this type is first used.
      /// </summary>
      static InterruptedNamingException() {
        clazz = JClass.ForName("javax/naming/InterruptedNamingException");
        // The string constructor carries the explanation message; the no-argument one below leaves
        // all fields null.
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        ctor1 = clazz.GetConstructor("()V");
      }

      private static readonly JClass clazz;
      private static readonly JConstructor ctor0;
      private static readonly JConstructor ctor1;
      public static JClass JClass {
          get {
          return clazz;
        }
      }

    /// <summary>Constructs an InterruptedNamingException using an explanation. All other fields default to null.
     /// </summary>
    /// <param name="explanation"> Additional detail about this exception.

    /// </param>
    /// <seealso cref="java.lang.Throwable#getMessage" />
      public InterruptedNamingException(java.lang.String arg0) : base(ctor0, arg0) {
      }

    /// <summary>Constructs an InterruptedNamingException.
     /// All fields default to null.
     /// </summary>
    /// <seealso cref="java.lang.Throwable#getMessage" />
      public InterruptedNamingException() : base(ctor1) {
      }


      /// <summary>Protected constructor for use by subclasses only.
       /// Call is forwarded to the JNI implementation peer
       /// </summary>
      protected InterruptedNamingException(JConstructor ctr, params object[] args) : base(ctr, args) {}

      /// <summary>
      /// Wraps an existing Java exception object, for instance one caught from a JNI call, without
      /// creating a new one.
      /// </summary>
      public InterruptedNamingException(JObject other) : base(other) {}
      
    }
}
