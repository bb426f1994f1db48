/*
 * Binds a Java AuthProvider instance to the C# AuthProvider type. Each override forwards login,
 * logout or setCallbackHandler to Java through a method id looked up on clazz when the type loads.
 * Because these calls return void, results and failures come only from the Java side.
 */
using System;
using java.security;

namespace java.security {

	/// <internal>
	/// Auto-generated internal JNI Implementation class for AuthProvider
	/// </internal>
	public sealed partial class AuthProviderJNIImpl : AuthProvider {
		
		/// <internal>
		/// Lazy-loaded reference class of AuthProvider.
		/// </internal>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName ("java/security/AuthProvider");
		
		/// <summary>
		/// Wraps an existing Java AuthProvider reference; this class has no constructor that
		/// creates a new Java object.
		/// </summary>
		public AuthProviderJNIImpl (global::Caffeine.Jni.JObject other) : base (other)
		{
		}
		
		/// <summary>
		/// The descriptor takes a Subject and a CallbackHandler and returns void.
		/// </summary>
		static readonly global::Caffeine.Jni.JMethod login_mid0 = clazz.GetMethod ("login", "(Ljavax/security/auth/Subject;Ljavax/security/auth/callback/CallbackHandler;)V");
		/// <summary>
		/// arg0 is the Subject and arg1 the handler passed to Java's login.
		/// </summary>
		public override void login (global::javax.security.auth.Subject arg0, global::javax.security.auth.callback.CallbackHandler arg1)
		{
			login_mid0.CallVoid (this, arg0, arg1);
		}
		
		/// <summary>
		/// Looks up the logout method, which takes no arguments.
		/// </summary>
		static readonly global::Caffeine.Jni.JMethod logout_mid1 = clazz.GetMethod ("logout", "()V");
		public override void logout ()
		{
			logout_mid1.CallVoid (this);
		}
		
		/// <summary>
		/// The handler is passed to Java unchanged.
		/// </summary>
		static readonly global::Caffeine.Jni.JMethod setCallbackHandler_mid2 = clazz.GetMethod ("setCallbackHandler", "(Ljavax/security/auth/callback/CallbackHandler;)V");
		public override void setCallbackHandler (global::javax.security.auth.callback.CallbackHandler arg0)
		{
			setCallbackHandler_mid2.CallVoid (this, arg0);
		}
		
	}
	
}
