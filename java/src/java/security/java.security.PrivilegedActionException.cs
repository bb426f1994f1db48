#pragma warning disable 1591

namespace java.security
{
	// <summary>
	// <para>This exception is thrown by <code>doPrivileged(PrivilegedExceptionAction)</code> and <code>doPrivileged(PrivilegedExceptionAction,AccessControlContext context)</code> to indicate that the action being performed threw a checked exception. The exception thrown by the action can be obtained by calling the <code>getException</code> method. In effect, an <code>PrivilegedActionException</code> is a "wrapper" for an exception thrown by a privileged action.</para>
	// <para>As of release 1.4, this exception has been retrofitted to conform to the general purpose exception-chaining mechanism. The "exception thrown by the privileged computation" that is provided at construction time and accessed via the <code>getException()</code> method is now known as the <i>cause</i>, and may be accessed via the <code>Throwable.getCause()</code> method, as well as the aforementioned "legacy method."</para>
	// </summary>
	// <see cref="java.security.AccessController::doPrivileged(java.security.PrivilegedExceptionAction)">
	// </see>
	// <see cref="java.security.AccessController::doPrivileged(java.security.PrivilegedExceptionAction,java.security.AccessControlContext)">
	// </see>
	// <see cref="java.security.PrivilegedActionException::getException()">
	// </see>
	// <see cref="Throwable::getCause()">
	// </see>
	// <since>1.2</since>
	// <java-name>
	// java/security/PrivilegedActionException
	// </java-name>
	[global::Caffeine.Jni.NameMap("java/security/PrivilegedActionException")]
	public partial class PrivilegedActionException : global::java.lang.Exception
	{
		/// <summary>
		/// These handles resolve the Java getCause and toString, overriding the base exception's
		/// behaviour for this class.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JMethod getException_mid0;
		private static readonly global::Caffeine.Jni.JMethod getCause_mid1;
		private static readonly global::Caffeine.Jni.JMethod toString_mid2;

		static PrivilegedActionException() {
		 clazz = global::Caffeine.Jni.JClass.ForName("java/security/PrivilegedActionException");

		 // The only public constructor takes a java.lang.Exception, which becomes both the wrapped
		 // exception and the Java cause.
		 ctor0 = clazz.GetConstructor ("(Ljava/lang/Exception;)V");
		 getException_mid0 = clazz.GetMethod ("getException", "()Ljava/lang/Exception;");
		 getCause_mid1 = clazz.GetMethod ("getCause", "()Ljava/lang/Throwable;");
		 toString_mid2 = clazz.GetMethod ("toString", "()Ljava/lang/String;");
		}


		// <java-name>
		// java/security/PrivilegedActionException
		// </java-name>
		// <summary>
		// <para>Wraps JNI type for well typed interop.</para>
		// </summary>
		public PrivilegedActionException (global::java.lang.Exception arg0) : base (ctor0, new object[]{arg0}) {}

		// <summary>
		// <para>Used by Caffeine framework to properly wrap sub types.<para/>
		// <para>Can be used by third-party JNI type builders.</para>
		// </summary>
		protected PrivilegedActionException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		// <summary>
		// <para>Wraps an existing JNI object.</para>
		// </summary>
		// <java-name>
		// java/security/PrivilegedActionException
		// </java-name>
		public PrivilegedActionException (global::Caffeine.Jni.JObject other) : base (other) {}

		/// <summary>
		/// <para>Gets the Java class for this type.</para>
		/// </summary>
		/// <returns>
		/// <para>The Java class.</para>
		/// </returns>
		public static global::Caffeine.Jni.JClass JClass {
		 get {
		  return clazz;
		 }
		}

		// <summary>
		// <para>Returns the exception thrown by the privileged computation that resulted in this <code>PrivilegedActionException</code>.</para>
		// <para>This method predates the general-purpose exception chaining facility. The <code>Throwable.getCause()</code> method is now the preferred means of obtaining this information.</para>
		// </summary>
		// <returns>
		// <para>the exception thrown by the privileged computation that resulted in this <code>PrivilegedActionException</code>.</para>
		// </returns>
		// <see cref="java.security.AccessController::doPrivileged(java.security.PrivilegedExceptionAction)">
		// </see>
		// <see cref="java.security.AccessController::doPrivileged(java.security.PrivilegedExceptionAction,java.security.AccessControlContext)">
		// </see>
		// <see cref="Throwable::getCause()">
		// </see>
		// <java-name>
		// getException
		// </java-name>
		public virtual global::java.lang.Exception getException()
		{
			// The result is wrapped as the base Exception type, so the concrete Java exception
			// type is not visible through the .NET type.
			return new global::java.lang.Exception(getException_mid0.CallObject((global::Caffeine.Jni.JObject)this));
		}

		// <summary>
		// <para>Returns the cause of this exception (the exception thrown by the privileged computation that resulted in this <code>PrivilegedActionException</code>).</para>
		// </summary>
		// <returns>
		// <para>the cause of this exception.</para>
		// </returns>
		// <since>1.4</since>
		// <java-name>
		// getCause
		// </java-name>
		public override global::java.lang.Throwable getCause()
		{
			// Wrapped as a plain Throwable; callers needing the specific type must rewrap the
			// underlying JObject.
			return new global::java.lang.Throwable(getCause_mid1.CallObject((global::Caffeine.Jni.JObject)this));
		}

		// <summary>
		// <para>Returns a short description of this exception.</para>
		// </summary>
		// <returns>
		// <para>a string representation of this exception.</para>
		// </returns>
		public override global::java.lang.String toString()
		{
			// Calls the Java toString, whose text includes the wrapped exception's description.
			return new global::java.lang.String(toString_mid2.CallObject((global::Caffeine.Jni.JObject)this));
		}
	}
}
