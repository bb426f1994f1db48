/*
 * Exposes the Java class java/security/AuthProvider to C# as an abstract wrapper over Provider.
 * The static constructor resolves the Java class and its login, logout and setCallbackHandler
 * handles once, and the three operations themselves are left abstract for subclasses to supply.
 */
using java.lang;
using java.io;
using java.security;
using javax.security.auth;
using javax.security.auth.callback;
namespace java.security {
/// <class/>
/// <description>
/// This class provides wrappers for methods in java.security.AuthProvider. 
/// </description>
public abstract class AuthProvider : java.security.Provider {
	private static readonly Caffeine.Jni.JClass clazz;
	private static readonly Caffeine.Jni.JMethod login_mid0;
	private static readonly Caffeine.Jni.JMethod logout_mid1;
	private static readonly Caffeine.Jni.JMethod setCallbackHandler_mid2;
	/// <summary>
	/// Runs once before the type is first used. Each descriptor is a JVM signature and must match
	/// the Java declaration exactly; for example "()V" is a method with no arguments that returns
	/// void.
	/// </summary>
	static AuthProvider() {
		clazz = Caffeine.Jni.JClass.ForName("java/security/AuthProvider");
		login_mid0 = clazz.GetMethod("login", "(Ljavax/security/auth/Subject;Ljavax/security/auth/callback/CallbackHandler;)V");
		logout_mid1 = clazz.GetMethod("logout", "()V");
		setCallbackHandler_mid2 = clazz.GetMethod("setCallbackHandler", "(Ljavax/security/auth/callback/CallbackHandler;)V");
	}

	public abstract void login(javax.security.auth.Subject arg0, javax.security.auth.callback.CallbackHandler arg1);

	public abstract void logout();

	public abstract void setCallbackHandler(javax.security.auth.callback.CallbackHandler arg0);
	
	/// <summary>
	/// Lets a subclass pass its own Java constructor handle and arguments up to Provider.
	/// </summary>
	protected AuthProvider(Caffeine.Jni.JConstructor ctr, params object[] args)
		: base(ctr, args) {
	}

	public AuthProvider(Caffeine.Jni.JObject other) : base(other) {}
        
	/// <summary>
	/// Gets the `JClass` object wrapping the Java class java.security.AuthProvider.
	/// </summary>
	public static Caffeine.Jni.JClass JClass { get { return clazz; } }
}
}
