namespace javax.naming.directory {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.naming.directory.NoSuchAttributeException.</summary>
    /// <remarks>
    /// <para>This exception is thrown when trying to access an attribute that does not exist. It can be thrown by the DirContext.modifyAttributes method when trying to remove an attribute that does not exist.</para>
    ///
    /// <para>Java documentation for `javax.naming.directory.NoSuchAttributeException`.</para>
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public class NoSuchAttributeException
        : javax.naming.NamingException {

        // Class=javax/naming/directory/NoSuchAttributeException
        private static readonly JClass clazz;

        // Constructor descriptor #418 (Ljava/lang/String;)V
        private static readonly JConstructor ctor0;
        /// <summary>
        /// The no-argument constructor, bound with the descriptor ()V in the static constructor.
        /// </summary>
        private static readonly JConstructor ctor1;

        /// <summary>
        /// Both constructor handles must resolve here. The public constructors depend on them.
        /// </summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        static NoSuchAttributeException() {
            // Resolves the directory subpackage class, so the package path must stay as written.
            clazz = JClass.ForName("javax/naming/directory/NoSuchAttributeException");
            // ctor0 takes the detail message, and it may be null.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V"); 
            // ctor1 takes no arguments.
            ctor1 = clazz.GetConstructor("()V"); 
        }

        /// <summary>Invokes the Java class constructor.</summary>
        /// <param name="arg0">The detail message. Possibly null.
        /// </param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Security", "CA2119:SealMethodsThatSatisfyPrivateInterfaces")]
        public NoSuchAttributeException(java.lang.String arg0) : base(ctor0, arg0) {
        }

        /// <summary>Invokes the Java class constructor.</summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Security", "CA2119:SealMethodsThatSatisfyPrivateInterfaces")]
        public NoSuchAttributeException() : base(ctor1) {
        }

        /// <summary>Constructor used by non-final, inheritable wrapper classes.</summary>
        /// <param name="ctr">Parametrized JNI-equivalent constructor.</param>
        /// <param name="args">Argument values.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        protected NoSuchAttributeException(JConstructor ctr, params object[] args) : base(ctr, args) {
		}

		/// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
		/// <param name="other">Raw JNI object reference.</param>
		[SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
		public NoSuchAttributeException(JObject other) : base(other) {
		}

		/// <summary>
		/// Returns the class handle cached once at type initialization.
		/// </summary>
		public static JClass JClass {

			get {
				return NoSuchAttributeException.clazz;
			}
		}
	}
}
