namespace javax.naming {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.naming.NoPermissionException.</summary>
    /// <remarks>
    /// <para>This exception is thrown when a method does not have enough permission to execute the requested operation. For example, the caller may not have read permission to a directory when performing the DirContext.getAttributes operation. It could also be that the caller attempted an operation that explicitly requires permissions. For example, invoking Context.addToEnvironment with a sensitive property could result in a NoPermissionException.	
    /// <P>
    /// The object that was being operated on (name argument) is most likely (but not strictly necessarily) to be relevant for this exception.</para>
    ///
    /// <para>Java documentation for `javax.naming.NoPermissionException`.</para>
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public class NoPermissionException
        : javax.naming.NamingSecurityException {

        // Class=javax/naming/NoPermissionException
        private static readonly JClass clazz;

        // Constructor descriptor #418 (Ljava/lang/String;)V
        private static readonly JConstructor ctor0;
        /// <summary>
        /// The no-argument constructor. In these naming exceptions, ctor0 takes the message and
        /// ctor1 takes no arguments, the reverse of CredentialExpiredException.
        /// </summary>
        private static readonly JConstructor ctor1;

        /// <summary>
        /// Both handles must be set here, because the public constructors pass them to the base
        /// class.
        /// </summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        static NoPermissionException() {
            // Each naming exception wrapper resolves its own class, so that the correct Java
            // subclass is created.
            clazz = JClass.ForName("javax/naming/NoPermissionException");
            // The message constructor. The message may be null.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V"); 
            // The parameterless constructor, used by the C# overload that takes no arguments.
            ctor1 = clazz.GetConstructor("()V"); 
        }

        /// <summary>Invokes the Java class constructor.</summary>
        /// <param name="arg0">The detail message. Possibly null.
        /// </param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Security", "CA2119:SealMethodsThatSatisfyPrivateInterfaces")]
        public NoPermissionException(java.lang.String arg0) : base(ctor0, arg0) {
        }

        /// <summary>Invokes the Java class constructor.</summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Security", "CA2119:SealMethodsThatSatisfyPrivateInterfaces")]
        public NoPermissionException() : base(ctor1) {
        }

        /// <summary>Constructor used by non-final, inheritable wrapper classes.</summary>
        /// <param name="ctr">Parametrized JNI-equivalent constructor.</param>
        /// <param name="args">Argument values.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        protected NoPermissionException(JConstructor ctr, params object[] args) : base(ctr, args) {
		}

		/// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
		/// <param name="other">Raw JNI object reference.</param>
		[SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
		public NoPermissionException(JObject other) : base(other) {
		}

		/// <summary>
		/// Returns the cached class handle. It hides the base exception's member of the same name.
		/// </summary>
		public static JClass JClass {

			get {
				return NoPermissionException.clazz;
			}
		}
	}
}
