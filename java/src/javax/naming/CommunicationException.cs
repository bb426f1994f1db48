namespace javax.naming {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.naming.CommunicationException.</summary>
    /// <remarks>
    /// <para>This exception is thrown when the client cannot communicate with the directory or naming service. This exception is used to capture communication-level failures such as loss of connection or refusal of connection.</para>
    ///
    /// <para>Java documentation for `javax.naming.CommunicationException`.</para>
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public class CommunicationException
        : javax.naming.NamingException {

        // Class=javax/naming/CommunicationException
        private static readonly JClass clazz;

        // Constructor descriptor #418 (Ljava/lang/String;)V
        private static readonly JConstructor ctor0;
        /// <summary>
        /// The no-argument constructor, bound with the descriptor ()V.
        /// </summary>
        private static readonly JConstructor ctor1;

        /// <summary>
        /// Both constructor handles are resolved here before any instance can be created.
        /// </summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        static CommunicationException() {
            // Resolves this exception's own class, so that the Java object created is a
            // CommunicationException.
            clazz = JClass.ForName("javax/naming/CommunicationException");
            // ctor0 is the message form, and the message may be null.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V"); 
            // ctor1 is the form with no arguments.
            ctor1 = clazz.GetConstructor("()V"); 
        }

        /// <summary>Invokes the Java class constructor.</summary>
        /// <param name="arg0">The detail message. Possibly null.
        /// </param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Security", "CA2119:SealMethodsThatSatisfyPrivateInterfaces")]
        public CommunicationException(java.lang.String arg0) : base(ctor0, arg0) {
        }

        /// <summary>Invokes the Java class constructor.</summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Security", "CA2119:SealMethodsThatSatisfyPrivateInterfaces")]
        public CommunicationException() : base(ctor1) {
        }

        /// <summary>Constructor used by non-final, inheritable wrapper classes.</summary>
        /// <param name="ctr">Parametrized JNI-equivalent constructor.</param>
        /// <param name="args">Argument values.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        protected CommunicationException(JConstructor ctr, params object[] args) : base(ctr, args) {
		}

		/// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
		/// <param name="other">Raw JNI object reference.</param>
		[SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
		public CommunicationException(JObject other) : base(other) {
		}

		/// <summary>
		/// Returns the cached class handle.
		/// </summary>
		public static JClass JClass {

			get {
				return CommunicationException.clazz;
			}
		}
	}
}
