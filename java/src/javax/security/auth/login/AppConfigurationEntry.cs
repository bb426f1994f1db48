namespace javax.security.auth.login {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.security.auth.login.AppConfigurationEntry.</summary>
    /// <remarks>
    /// <para>This class represents a single LoginModule entry configured for an application. The LoginModule is specified via its fully qualified class name.</para>
    ///
    /// <para>Java documentation for `javax.security.auth.login.AppConfigurationEntry`.</para>
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public class AppConfigurationEntry : global::java.lang.Object {

        // Class=javax/security/auth/login/AppConfigurationEntry
        private static readonly JClass clazz;

        // Constructor descriptor #376 (Ljava/lang/String;Ljavax/security/auth/login/AppConfigurationEntry$LoginModuleControlFlag;Ljava/util/Map;)V
        private static readonly JConstructor ctor0;

        // Method descriptor #379 ()Ljava/util/Map;
        private static readonly JMethod getOptions_mid0;

        // Method descriptor #386 ()Ljavax/security/auth/login/AppConfigurationEntry$LoginModuleControlFlag;
        private static readonly JMethod getControlFlag_mid1;

        // Method descriptor #415 ()Ljava/lang/String;
        private static readonly JMethod getLoginModuleName_mid2;

        /// <summary>
        /// The constructor and all three getters are resolved here. ctor0 must exist before the
        /// public constructor can run.
        /// </summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        static AppConfigurationEntry() {
            // Resolved first, because every handle below comes from this class.
            clazz = JClass.ForName("javax/security/auth/login/AppConfigurationEntry");
            // The control flag type is the nested class, written with $, and the options type is a
            // java.util.Map.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/security/auth/login/AppConfigurationEntry$LoginModuleControlFlag;Ljava/util/Map;)V"); 
            // getOptions returns the Map interface, so the getter later wraps the result in
            // MapJNIImpl.
            getOptions_mid0 = clazz.GetMethod("getOptions", "()Ljava/util/Map;"); 
            getControlFlag_mid1 = clazz.GetMethod("getControlFlag", "()Ljavax/security/auth/login/AppConfigurationEntry$LoginModuleControlFlag;"); 
            getLoginModuleName_mid2 = clazz.GetMethod("getLoginModuleName", "()Ljava/lang/String;"); 
        }

        /// <summary>Invokes the Java class constructor.</summary>
        /// <param name="arg0"></param>
        /// <param name="arg1"></param>
        /// <param name="arg2"></param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Security", "CA2119:SealMethodsThatSatisfyPrivateInterfaces")]
        public AppConfigurationEntry(
                    java.lang.String arg0,
                    javax.security.auth.login.AppConfigurationEntry.LoginModuleControlFlag arg1,
                    java.util.Map arg2) : base(ctor0, arg0, arg1, arg2) {
        }

        /// <summary>Constructor used by non-final, inheritable wrapper classes.</summary>
        /// <param name="ctr">Parametrized JNI-equivalent constructor.</param>
        /// <param name="args">Argument values.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        protected AppConfigurationEntry(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
        /// <param name="other">Raw JNI object reference.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        public AppConfigurationEntry(JObject other) : base(other) {
        }

        /// <summary>
        /// Returns the class handle cached once at type initialization.
        /// </summary>
        public static JClass JClass {

            get {
                return AppConfigurationEntry.clazz;
            }
        }

		/// <summary>Java documentation for `javax.security.auth.login.AppConfigurationEntry.getOptions()`.</summary>
		// Method descriptor ()Ljava/util/Map;
		public virtual java.util.Map getOptions() {
			java.util.Map result;
			// Map is an interface, so the concrete MapJNIImpl wrapper is used. A new wrapper is
			// created on each call.
			result = new java.util.MapJNIImpl(AppConfigurationEntry.getOptions_mid0.CallObject(this));
			return result;
		}

		/// <summary>Java documentation for `javax.security.auth.login.AppConfigurationEntry.getControlFlag()`.</summary>
		// Method descriptor ()Ljavax/security/auth/login/AppConfigurationEntry$LoginModuleControlFlag;
		public virtual javax.security.auth.login.AppConfigurationEntry.LoginModuleControlFlag getControlFlag() {
			javax.security.auth.login.AppConfigurationEntry.LoginModuleControlFlag result;
			// LoginModuleControlFlag is a concrete class here, so the wrapper is created directly
			// from the returned reference.
			result = new javax.security.auth.login.AppConfigurationEntry.LoginModuleControlFlag(AppConfigurationEntry.getControlFlag_mid1.CallObject(this));
			return result;
		}

		/// <summary>Java documentation for `javax.security.auth.login.AppConfigurationEntry.getLoginModuleName()`.</summary>
		// Method descriptor ()Ljava/lang/String;
		public virtual java.lang.String getLoginModuleName() {
			java.lang.String result;
			// The module name is wrapped as a new String object on each call.
			result = new java.lang.String(AppConfigurationEntry.getLoginModuleName_mid2.CallObject(this));
			return result;
		}

		/// <summary>C# wrapper for the Java class javax.security.auth.login.AppConfigurationEntry.LoginModuleControlFlag.</summary>
		/// <remarks>
		/// Java documentation for `javax.security.auth.login.AppConfigurationEntry.LoginModuleControlFlag`.
		/// <para>This represents a flag to indicate how a <code>LoginModule </code>should be used during the authentication process.</para>
		/// </remarks>
		[SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
		[SuppressMessage("Microsoft.Design", "CA1812:AvoidUninstantiatedInternalClasses")]
		public class LoginModuleControlFlag : global::java.lang.Object {
			
		    // Class=javax/security/auth/login/AppConfigurationEntry$LoginModuleControlFlag
		    private static readonly JClass clazz;
		
		    /// <summary>
		    /// toString_mid0 is declared further down, but because it has no initializer, assigning
		    /// it here still takes effect before any instance call.
		    /// </summary>
		    [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
            [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
		    static LoginModuleControlFlag() {
                // Uses the nested binary name. This class is separate from the one resolved by the
                // outer static constructor.
                clazz = JClass.ForName("javax/security/auth/login/AppConfigurationEntry$LoginModuleControlFlag");
                // Java's own toString is bound here, so the override below returns the Java text
                // rather than the text from the base wrapper.
                toString_mid0 = clazz.GetMethod("toString", "()Ljava/lang/String;"); 
		    }
		
		    /// <summary>Constructor used by non-final, inheritable wrapper classes.</summary>
		    /// <param name="ctr">Parametrized JNI-equivalent constructor.</param>
		    /// <param name="args">Argument values.</param>
		    [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
            [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
		    protected LoginModuleControlFlag(JConstructor ctr, params object[] args) : base(ctr, args) {
		    }

		    /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
		    /// <param name="other">Raw JNI object reference.</param>
		    [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
		    public LoginModuleControlFlag(JObject other) : base(other) {
		    }

		    /// <summary>
		    /// Returns this nested class's handle. It hides the outer class's JClass member.
		    /// </summary>
		    public static JClass JClass {

		        get {
		            return LoginModuleControlFlag.clazz;
		        }
		    }

			// Method descriptor ()Ljava/lang/String;
            private static readonly JMethod toString_mid0;

			// Method descriptor #420 ()Ljava/lang/String;
			/// <summary>Java documentation for `javax.security.auth.login.AppConfigurationEntry.LoginModuleControlFlag.toString()`.</summary>
			public override java.lang.String toString() {
				java.lang.String result;
				// Reads the static handle without a class qualifier. It is resolved in this type's
				// static constructor, which runs first.
				result = new java.lang.String(toString_mid0.CallObject(this));
				return result;
			}
		}
	}
}
