namespace javax.security.auth.kerberos {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.security.auth.kerberos.ServicePermission.</summary>
    /// <remarks>
    /// <para>This class is used to protect the credentials that are acquired based on the service principal name by various Kerberos authentication mechanisms and services.<p>
    /// For example, in the case of JGSS/Kerberos v5 binding, an application should have appropriate ServicePermission to initiate security context as an initiator, or to accept security context as an acceptor. </para>
    ///
    /// <para>Java documentation for `javax.security.auth.kerberos.ServicePermission`.</para>
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public sealed class ServicePermission : java.security.Permission, java.io.Serializable {

        // Class=javax/security/auth/kerberos/ServicePermission
        private static readonly JClass clazz;

        // Constructor descriptor (Ljava/lang/String;Ljava/lang/String;)V
        private static readonly JConstructor ctor0;

        // Method descriptor #418 (Ljava/lang/Object;)Z
        private static readonly JMethod equals_mid0;

        // Method descriptor #420 ()I
        private static readonly JMethod hashCode_mid1;

        // Method descriptor #422 ()Ljava/lang/String;
        private static readonly JMethod getActions_mid2;

        // Method descriptor #425 (Ljava/security/Permission;)Z
        private static readonly JMethod implies_mid3;

        // Method descriptor #427 ()Ljava/security/PermissionCollection;
        private static readonly JMethod newPermissionCollection_mid4;

		/// <summary>
		/// Binds the two-string constructor and all the overridden Permission members. All of them
		/// must resolve for this type to be usable.
		/// </summary>
		[SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        static ServicePermission() {
            // Resolved before the lookups below, because each of them uses this handle.
            clazz = JClass.ForName("javax/security/auth/kerberos/ServicePermission");
            // arg0 is the service principal name and arg1 is the action list. Both are passed to
            // Java as strings.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V"); 
            // These handles come from ServicePermission itself, so calls reach its overrides and
            // not the ones on Permission.
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z"); 
            hashCode_mid1 = clazz.GetMethod("hashCode", "()I"); 
            getActions_mid2 = clazz.GetMethod("getActions", "()Ljava/lang/String;"); 
            implies_mid3 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z"); 
            // Returns a PermissionCollection, which the method below wraps in
            // PermissionCollectionJNIImpl.
            newPermissionCollection_mid4 = clazz.GetMethod("newPermissionCollection", "()Ljava/security/PermissionCollection;"); 
        }

        /// <summary>Invokes the Java class constructor.</summary>
        /// <param name="arg0"></param>
        /// <param name="arg1"></param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Security", "CA2119:SealMethodsThatSatisfyPrivateInterfaces")]
        public ServicePermission(java.lang.String arg0, java.lang.String arg1) : base(ctor0, arg0, arg1) {
        }

        /// <summary>Constructor used by non-final, inheritable wrapper classes.</summary>
        /// <param name="ctr">Parametrized JNI-equivalent constructor.</param>
        /// <param name="args">Argument values.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        protected ServicePermission(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
        /// <param name="other">Raw JNI object reference.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        public ServicePermission(JObject other) : base(other) {
		}

		/// <summary>
		/// Returns the class handle cached by the static constructor.
		/// </summary>
		public static JClass JClass {

			get {
				return ServicePermission.clazz;
			}
		}

		/// <summary>Java documentation for `javax.security.auth.kerberos.ServicePermission.equals(Object)`.</summary>
		/// <remarks>Checks two ServicePermission objects for equality. Checks that <code>obj</code>'s service principal equals this ServicePermission's name and that their action list's are identical.<p></remarks>
		public override bool equals(java.lang.Object arg0) {
			bool result;
			// Equality is decided on the Java side, by principal name and actions. The state of
			// the C# wrapper plays no part.
			result = ServicePermission.equals_mid0.CallBoolean(this, arg0);
			return result;
		}

		/// <summary>Java documentation for `javax.security.auth.kerberos.ServicePermission.hashCode()`.</summary>
		/// <remarks>Returns the hash code value for this object.<p></remarks>
		/// <returns>a hash code value for this object.</returns>
		public override int hashCode() {
			int result;
			// Java computes the hash, so it stays consistent with the Java equals above.
			result = ServicePermission.hashCode_mid1.CallInt(this);
			return result;
		}

		/// <summary>Java documentation for `javax.security.auth.kerberos.ServicePermission.getActions()`.</summary>
		/// <remarks>Returns the "canonical string representation" of the actions. That is, this method always returns present actions in the following order: INITIATE, ACCEPT. For example, if this ServicePermission object allows both ACCEPT and INITIATE actions, a call to <code>getActions</code> will return the string, "initiate,accept".</remarks>
		public override java.lang.String getActions() {
			java.lang.String result;
			// Actions come back in canonical order. For a permission with both actions, the text
			// is "initiate,accept" whatever order they were given in.
			result = new java.lang.String(ServicePermission.getActions_mid2.CallObject(this));
			return result;
		}

		/// <summary>Java documentation for `javax.security.auth.kerberos.ServicePermission.implies(Permission)`.</summary>
		/// <remarks>Checks if this ServicePermission object "implies" the specified permission.<P> More specifically, this method returns true if all of the following conditions are true:<ul> <li>another's class is ServicePermission <li>another's actions are a subset of this object's actions. <li>another's name(service principal) equals to this object's name. </ul></remarks>
		public override bool implies(java.security.Permission arg0) {
			bool result;
			// The argument is passed as a Java Permission. The subset check on actions and the
			// name match both happen in Java.
			result = ServicePermission.implies_mid3.CallBoolean(this, arg0);
			return result;
		}

		/// <summary>Java documentation for `javax.security.auth.kerberos.ServicePermission.newPermissionCollection()`.</summary>
		/// <remarks>Returns a new PermissionCollection object for storing ServicePermission objects.<p> ServicePermission objects must be stored in a manner that allows them to be inserted into the collection in any order, but that also enables the PermissionCollection <code>implies</code> method to be implemented in an efficient (and consistent) manner.</remarks>
		/// <returns>a new PermissionCollection object suitable for storing ServicePermissions.</returns>
		public override java.security.PermissionCollection newPermissionCollection() {
			java.security.PermissionCollection result;
			// Wrapped in the concrete PermissionCollectionJNIImpl, because the Java return type is
			// abstract.
			result = new java.security.PermissionCollectionJNIImpl(ServicePermission.newPermissionCollection_mid4.CallObject(this));
			return result;
		}
	}
}
