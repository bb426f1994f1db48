namespace javax.security.auth {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.security.auth.SubjectDomainCombiner.</summary>
    /// <remarks>
    /// <para>This <code>SubjectDomainCombiner</code> updates ProtectionDomains with Principals from the <code>Subject</code> associated with this <code>SubjectDomainCombiner</code>.</para>
    ///
    /// <para>Java documentation for `javax.security.auth.SubjectDomainCombiner`.</para>
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public class SubjectDomainCombiner : global::java.lang.Object, java.security.DomainCombiner {

        // Class=javax/security/auth/SubjectDomainCombiner
        private static readonly JClass clazz;

        // Constructor descriptor #403 (Ljavax/security/auth/Subject;)V
        private static readonly JConstructor ctor0;

        // Method descriptor #406 ([Ljava/security/ProtectionDomain;[Ljava/security/ProtectionDomain;)[Ljava/security/ProtectionDomain;
        private static readonly JMethod combine_mid0;

        // Method descriptor #409 ()Ljavax/security/auth/Subject;
        private static readonly JMethod getSubject_mid1;

        /// <summary>
        /// This class is not sealed, so subclasses reuse these static handles. The lookups must
        /// resolve before any constructor runs, because ctor0 feeds the public constructor.
        /// </summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        static SubjectDomainCombiner() {
            // Resolved first, because the constructor and method handles are looked up on this
            // class.
            clazz = JClass.ForName("javax/security/auth/SubjectDomainCombiner");
            // Only the single-Subject constructor is bound. The public constructor passes its
            // Subject straight to it.
            ctor0 = clazz.GetConstructor("(Ljavax/security/auth/Subject;)V"); 
            // Both parameters and the result are ProtectionDomain arrays, which is why the
            // descriptor repeats the array type three times.
            combine_mid0 = clazz.GetMethod("combine", "([Ljava/security/ProtectionDomain;[Ljava/security/ProtectionDomain;)[Ljava/security/ProtectionDomain;"); 
            getSubject_mid1 = clazz.GetMethod("getSubject", "()Ljavax/security/auth/Subject;"); 
        }

        /// <summary>Invokes the Java class constructor.</summary>
        /// <param name="arg0"></param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Security", "CA2119:SealMethodsThatSatisfyPrivateInterfaces")]
        public SubjectDomainCombiner(javax.security.auth.Subject arg0) : base(ctor0, arg0) {
        }

        /// <summary>Constructor used by non-final, inheritable wrapper classes.</summary>
        /// <param name="ctr">Parametrized JNI-equivalent constructor.</param>
        /// <param name="args">Argument values.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        protected SubjectDomainCombiner(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
        /// <param name="other">Raw JNI object reference.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        public SubjectDomainCombiner(JObject other) : base(other) {
		}

		/// <summary>
		/// Returns the class handle cached by the static constructor. No lookup happens on each
		/// access.
		/// </summary>
		public static JClass JClass {

			get {
				return SubjectDomainCombiner.clazz;
			}
		}

		/// <summary>Java documentation for `javax.security.auth.SubjectDomainCombiner.combine(ProtectionDomain[], ProtectionDomain[])`.</summary>
		/// <remarks>Updates the relevant ProtectionDomains with the Principals from the Subject associated with this SubjectDomainCombiner.</remarks>
		// Method descriptor ([Ljava/security/ProtectionDomain;[Ljava/security/ProtectionDomain;)[Ljava/security/ProtectionDomain;
		public virtual java.security.ProtectionDomain[] combine(java.security.ProtectionDomain[] arg0, java.security.ProtectionDomain[] arg1) {
			JObject tmp0;
			JObjectArray tmp1;
			// The two domain arrays are handed to Java as they are. The combined array comes back
			// as one raw object reference.
			tmp0 = SubjectDomainCombiner.combine_mid0.CallObject(this, arg0, arg1);
			tmp1 = new JObjectArray(tmp0);
			// The element array is cast to the ProtectionDomain array type. The elements must
			// already be of that type for the cast to succeed.
			return (java.security.ProtectionDomain[]) tmp1.Elements;
		}

		/// <summary>Java documentation for `javax.security.auth.SubjectDomainCombiner.getSubject()`.</summary>
		// Method descriptor ()Ljavax/security/auth/Subject;
		public virtual javax.security.auth.Subject getSubject() {
			javax.security.auth.Subject result;
			// The returned reference is always wrapped in a new Subject wrapper, so every call
			// yields a distinct C# object even when Java returns the same subject.
			result = new javax.security.auth.Subject(SubjectDomainCombiner.getSubject_mid1.CallObject(this));
			return result;
		}
	}
}
