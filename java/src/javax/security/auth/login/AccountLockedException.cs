/*
 * Lets C# create or wrap the Java exception for a locked account: the static constructor resolves
 * the class and its no-argument and String constructors, which the two public C# constructors pass
 * to the base wrapper.
 */
using Caffeine;
using Caffeine.Jni;
using java.lang;
using javax.security.auth.login;
namespace javax.security.auth.login
{
	public class AccountLockedException : AccountException
	{
		static AccountLockedException()
		{
			clazz = JClass.ForName("javax/security/auth/login/AccountLockedException");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}
		public AccountLockedException() : base(ctor0) {}
		public AccountLockedException(String arg0) : base(ctor1, arg0) {}
		protected AccountLockedException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		/// <summary>
		/// Wraps an existing Java exception object instead of creating a new one.
		/// </summary>
		public AccountLockedException(JObject other) : base(other) {}
		private static readonly JClass clazz;
		public static JClass JClass
		{
			get { return clazz; }
		}
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
	}
}
