/*
 * Wraps the Java AccountExpiredException so C# code can create one, with or without a message, or
 * wrap an existing Java instance; both constructor handles are resolved once in the static
 * constructor.
 */
using Caffeine.Jni;

namespace javax.security.auth.login {
  public class AccountExpiredException
    : javax.security.auth.login.AccountException
  {
    static JClass clazz;
    static JConstructor ctor0, ctor1;
    static AccountExpiredException() {
      clazz = JClass.ForName("javax/security/auth/login/AccountExpiredException");
      ctor0 = clazz.GetConstructor("()V");
      ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
    }
    public static new JClass JClass { get { return clazz; } }
    public AccountExpiredException() : base(ctor0) {}
    protected AccountExpiredException(JConstructor ctr, params object[] args) : base(ctr, args) {}
    /// <summary>
    /// Adopts an existing Java object instead of creating a new one.
    /// </summary>
    public AccountExpiredException(JObject other) : base(other) {}
    public AccountExpiredException(java.lang.String arg0) : base(ctor1, arg0) {}
  }
}
