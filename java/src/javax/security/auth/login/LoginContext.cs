/*
 * Drives a Java login context from C#: a constructor creates the Java object from one of five
 * cached constructor handles, then login, logout and getSubject call instance methods on that
 * object. The wrapper keeps no per-instance fields, so the login state lives entirely in the Java
 * object, and any required order of login and logout calls is enforced there.
 */
using Caffeine;
using Caffeine.Jni;
using java.lang;
using javax.security.auth;
using javax.security.auth.login;
namespace javax.security.auth.login
{
	public class LoginContext : java.lang.Object
	{
		static LoginContext()
		{
			clazz = JClass.ForName("javax/security/auth/login/LoginContext");
			// Handle numbers do not follow parameter count: ctor1 takes a Configuration as well as
			// the name, Subject and handler, while ctor2 takes three arguments.
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/security/auth/Subject;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/security/auth/Subject;Ljavax/security/auth/callback/CallbackHandler;Ljavax/security/auth/login/Configuration;)V");
			ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/security/auth/Subject;Ljavax/security/auth/callback/CallbackHandler;)V");
			ctor3 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor4 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/security/auth/callback/CallbackHandler;)V");
			getSubject_mid0 = clazz.GetMethod("getSubject", "()Ljavax/security/auth/Subject;");
			login_mid1 = clazz.GetMethod("login", "()V");
			logout_mid2 = clazz.GetMethod("logout", "()V");
		}
		public LoginContext(String arg0, Subject arg1) : base(ctor0, arg0, arg1) {}
		public LoginContext(String arg0, Subject arg1, javax.security.auth.callback.CallbackHandler arg2, Configuration arg3) : base(ctor1, arg0, arg1, arg2, arg3) {}
		public LoginContext(String arg0, Subject arg1, javax.security.auth.callback.CallbackHandler arg2) : base(ctor2, arg0, arg1, arg2) {}
		public LoginContext(String arg0) : base(ctor3, arg0) {}
		public LoginContext(String arg0, javax.security.auth.callback.CallbackHandler arg1) : base(ctor4, arg0, arg1) {}
		protected LoginContext(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public LoginContext(JObject other) : base(other) {}
		private static readonly JClass clazz;
		public static JClass JClass
		{
			get { return clazz; }
		}
		public virtual Subject getSubject() {
			// Each call wraps the returned reference in a new Subject, so two calls yield two
			// separate C# wrappers.
			return new Subject(getSubject_mid0.CallObject(this));
		}
		public virtual void login() {
			login_mid1.CallVoid(this);
		}
		public virtual void logout() {
			logout_mid2.CallVoid(this);
		}
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		private static readonly JConstructor ctor2;
		private static readonly JConstructor ctor3;
		private static readonly JConstructor ctor4;
		private static readonly JMethod getSubject_mid0;
		private static readonly JMethod login_mid1;
		private static readonly JMethod logout_mid2;
	}
}
