namespace javax.security.auth.login {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.security.auth.login.CredentialExpiredException.</summary>
    /// <remarks>
    /// <para>This is the exception thrown by LoginModules when they determine that a credential is expired.	 It is thrown by LoginContext.login, which is called by an application.</para><para>This class extends the CredentialException class and is thrown when a Credential has passed a specified life span.</para>
    ///
    /// <para>Java documentation for `javax.security.auth.login.CredentialExpiredException`.</para>
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public class CredentialExpiredException
        : javax.security.auth.login.CredentialException {

        // Class=javax/security/auth/login/CredentialExpiredException
        private static readonly JClass clazz;

        // Constructor descriptor #373 ()V
        private static readonly JConstructor ctor0;
        /// <summary>
        /// The constructor taking a message string, bound in the static constructor with the
        /// descriptor (Ljava/lang/String;)V.
        /// </summary>
        private static readonly JConstructor ctor1;

        /// <summary>
        /// Both constructor handles must be set here, because the public constructors pass them to
        /// the base class. ctor0 takes no arguments and ctor1 takes a message.
        /// </summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        static CredentialExpiredException() {
            // Each exception wrapper resolves its own Java class, so that its constructors create
            // the subclass and not CredentialException.
            clazz = JClass.ForName("javax/security/auth/login/CredentialExpiredException");
            // Bound to the no-argument Java constructor used by the parameterless C# constructor.
            ctor0 = clazz.GetConstructor("()V"); 
            // The message constructor. Its descriptor must stay in step with the java.lang.String
            // parameter of the C# overload.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V"); 
        }

        /// <summary>Invokes the Java class constructor.</summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Security", "CA2119:SealMethodsThatSatisfyPrivateInterfaces")]
        public CredentialExpiredException() : base(ctor0) {
        }

        /// <summary>Invokes the Java class constructor.</summary>
        /// <param name="arg0"></param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Security", "CA2119:SealMethodsThatSatisfyPrivateInterfaces")]
        public CredentialExpiredException(java.lang.String arg0) : base(ctor1, arg0) {
        }

        /// <summary>Constructor used by non-final, inheritable wrapper classes.</summary>
        /// <param name="ctr">Parametrized JNI-equivalent constructor.</param>
        /// <param name="args">Argument values.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        protected CredentialExpiredException(JConstructor ctr, params object[] args) : base(ctr, args) {
		}

		/// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
		/// <param name="other">Raw JNI object reference.</param>
		[SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
		public CredentialExpiredException(JObject other) : base(other) {
		}

		/// <summary>
		/// Returns the cached class handle. Subclasses that also declare JClass hide this one
		/// rather than overriding it.
		/// </summary>
		public static JClass JClass {

			get {
				return CredentialExpiredException.clazz;
			}
		}
	}
}
