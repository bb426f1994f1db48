namespace javax.security.auth.login {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.security.auth.login.Configuration.</summary>
    /// <remarks>
    /// <para>A Configuration object is responsible for specifying which LoginModules should be used for a particular application, and in what order the LoginModules should be invoked.</para>
    ///
    /// <para>Java documentation for `javax.security.auth.login.Configuration`.</para>
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    public abstract partial class Configuration : global::java.lang.Object {

        // Class=javax/security/auth/login/Configuration
        private static readonly JClass clazz;

        // Method descriptor (Ljava/lang/String;Ljavax/security/auth/login/Configuration$Parameters;Ljava/lang/String;)Ljavax/security/auth/login/Configuration;
        private static readonly JMethod getInstance_mid0;

        // Method descriptor (Ljava/lang/String;Ljavax/security/auth/login/Configuration$Parameters;)Ljavax/security/auth/login/Configuration;
        private static readonly JMethod getInstance_mid1;

        // Method descriptor (Ljava/lang/String;Ljavax/security/auth/login/Configuration$Parameters;Ljava/security/Provider;)Ljavax/security/auth/login/Configuration;
        private static readonly JMethod getInstance_mid2;

        // Method descriptor ()Ljava/lang/String;
        private static readonly JMethod getType_mid3;

        // Method descriptor ()Ljavax/security/auth/login/Configuration$Parameters;
        private static readonly JMethod getParameters_mid4;

        // Method descriptor ()Ljava/security/Provider;
        private static readonly JMethod getProvider_mid5;

        // Method descriptor ()V
        private static readonly JMethod refresh_mid6;

        // Method descriptor (Ljava/lang/String;)[Ljavax/security/auth/login/AppConfigurationEntry;
        private static readonly JMethod getAppConfigurationEntry_mid7;

        // Method descriptor ()Ljavax/security/auth/login/Configuration;
        private static readonly JMethod getConfiguration_mid8;

        // Method descriptor (Ljavax/security/auth/login/Configuration;)V
        private static readonly JMethod setConfiguration_mid9;

        /// <summary>
        /// Three getInstance overloads differ only in the type of their third argument: a provider
        /// name string, a Provider object, or nothing at all. Each needs its own handle.
        /// </summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        static Configuration() {
            // The static and instance lookups below both depend on this handle.
            clazz = JClass.ForName("javax/security/auth/login/Configuration");
            // GetStaticMethod is required for the static Java methods. Looking them up with
            // GetMethod would not find them as instance methods.
            getInstance_mid0 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljavax/security/auth/login/Configuration$Parameters;Ljava/lang/String;)Ljavax/security/auth/login/Configuration;"); 
            // The two-argument form leaves the provider out, so Java chooses one.
            getInstance_mid1 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljavax/security/auth/login/Configuration$Parameters;)Ljavax/security/auth/login/Configuration;"); 
            // Same name as the other overloads. Only the Provider descriptor tells the overloads
            // apart.
            getInstance_mid2 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljavax/security/auth/login/Configuration$Parameters;Ljava/security/Provider;)Ljavax/security/auth/login/Configuration;"); 
            // The instance methods from here on are called with this as the target.
            getType_mid3 = clazz.GetMethod("getType", "()Ljava/lang/String;"); 
            getParameters_mid4 = clazz.GetMethod("getParameters", "()Ljavax/security/auth/login/Configuration$Parameters;"); 
            getProvider_mid5 = clazz.GetMethod("getProvider", "()Ljava/security/Provider;"); 
            refresh_mid6 = clazz.GetMethod("refresh", "()V"); 
            // Bound here as well, although this type declares getAppConfigurationEntry abstract.
            // The concrete wrapper performs the actual call through its own handle.
            getAppConfigurationEntry_mid7 = clazz.GetMethod("getAppConfigurationEntry", "(Ljava/lang/String;)[Ljavax/security/auth/login/AppConfigurationEntry;"); 
            // getConfiguration and setConfiguration are static and act on the configuration
            // installed for the whole process, not on one instance.
            getConfiguration_mid8 = clazz.GetStaticMethod("getConfiguration", "()Ljavax/security/auth/login/Configuration;"); 
            setConfiguration_mid9 = clazz.GetStaticMethod("setConfiguration", "(Ljavax/security/auth/login/Configuration;)V"); 
        }

        /// <summary>Constructor used by non-final, inheritable wrapper classes.</summary>
        /// <param name="ctr">Parametrized JNI-equivalent constructor.</param>
        /// <param name="args">Argument values.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        protected Configuration(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
        /// <param name="other">Raw JNI object reference.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        public Configuration(JObject other) : base(other) {
        }

        /// <summary>
        /// Returns the class handle cached once by the static constructor.
        /// </summary>
        public static JClass JClass {

            get {
                return Configuration.clazz;
            }
        }

        /// <summary>Java documentation for `javax.security.auth.login.Configuration.getInstance(String, Configuration.Parameters, String)`.</summary>
        public static javax.security.auth.login.Configuration getInstance(java.lang.String arg0, javax.security.auth.login.Configuration.Parameters arg1, java.lang.String arg2) {
            javax.security.auth.login.Configuration result;
            // Static calls pass null as the target. The result is always wrapped in the concrete
            // ConfigurationJNIImpl, because the abstract type cannot be instantiated.
            result = new javax.security.auth.login.ConfigurationJNIImpl(Configuration.getInstance_mid0.CallObject(null, arg0, arg1, arg2));
            return result;
        }

        /// <summary>Java documentation for `javax.security.auth.login.Configuration.getInstance(String, Configuration.Parameters)`.</summary>
        public static javax.security.auth.login.Configuration getInstance(java.lang.String arg0, javax.security.auth.login.Configuration.Parameters arg1) {
            javax.security.auth.login.Configuration result;
            // Same wrapping as the three-argument form. The only difference is that no provider is
            // passed.
            result = new javax.security.auth.login.ConfigurationJNIImpl(Configuration.getInstance_mid1.CallObject(null, arg0, arg1));
            return result;
        }

        /// <summary>Java documentation for `javax.security.auth.login.Configuration.getInstance(String, Configuration.Parameters, Provider)`.</summary>
        public static javax.security.auth.login.Configuration getInstance(java.lang.String arg0, javax.security.auth.login.Configuration.Parameters arg1, java.security.Provider arg2) {
            javax.security.auth.login.Configuration result;
            // A Provider wrapper is passed in place of a provider name. Everything else matches
            // the other overloads.
            result = new javax.security.auth.login.ConfigurationJNIImpl(Configuration.getInstance_mid2.CallObject(null, arg0, arg1, arg2));
            return result;
        }

        /// <summary>Java documentation for `javax.security.auth.login.Configuration.getType()`.</summary>
        public virtual java.lang.String getType() {
            java.lang.String result;
            // The Java string comes back as a reference and is always wrapped in a new String
            // wrapper.
            result = new java.lang.String(Configuration.getType_mid3.CallObject(this));
            return result;
        }

        /// <summary>Java documentation for `javax.security.auth.login.Configuration.getParameters()`.</summary>
        public virtual javax.security.auth.login.Configuration.Parameters getParameters() {
            javax.security.auth.login.Configuration.Parameters result;
            // The Java type is an interface, so the result is wrapped in the nested
            // ParametersJNIImpl implementation.
            result = new javax.security.auth.login.Configuration.ParametersJNIImpl(Configuration.getParameters_mid4.CallObject(this));
            return result;
        }

        /// <summary>Java documentation for `javax.security.auth.login.Configuration.getProvider()`.</summary>
        public virtual java.security.Provider getProvider() {
            java.security.Provider result;
            // Wrapped in ProviderJNIImpl, the concrete wrapper for Provider.
            result = new java.security.ProviderJNIImpl(Configuration.getProvider_mid5.CallObject(this));
            return result;
        }

        /// <summary>Java documentation for `javax.security.auth.login.Configuration.refresh()`.</summary>
        public virtual void refresh() {
            // Reloads the configuration on the Java side. No C# state is cached here, so there is
            // nothing further to invalidate.
            Configuration.refresh_mid6.CallVoid(this);
        }

        /// <summary>Java documentation for `javax.security.auth.login.Configuration.getAppConfigurationEntry(String)`.</summary>
        public abstract javax.security.auth.login.AppConfigurationEntry[] getAppConfigurationEntry(java.lang.String arg0);

        /// <summary>Java documentation for `javax.security.auth.login.Configuration.getConfiguration()`.</summary>
        public static javax.security.auth.login.Configuration getConfiguration() {
            javax.security.auth.login.Configuration result;
            // Static call with a null target. The installed configuration is wrapped as a
            // ConfigurationJNIImpl.
            result = new javax.security.auth.login.ConfigurationJNIImpl(Configuration.getConfiguration_mid8.CallObject(null));
            return result;
        }

        /// <summary>Java documentation for `javax.security.auth.login.Configuration.setConfiguration(Configuration)`.</summary>
        public static void setConfiguration(javax.security.auth.login.Configuration arg0) {
            // Replaces the configuration for the whole process. The argument is passed as a Java
            // object.
            Configuration.setConfiguration_mid9.CallVoid(null, arg0);
        }

        /// <summary>C# wrapper for the Java class javax.security.auth.login.Configuration.Parameters.</summary>
        /// <remarks>
        /// Java documentation for `javax.security.auth.login.Configuration.Parameters`.
        /// </remarks>
        [SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
        [SuppressMessage("Microsoft.Design", "CA1812:AvoidUninstantiatedInternalClasses")]
		public sealed class ParametersJNIImpl 
                : global::java.lang.Object, javax.security.auth.login.Configuration.Parameters {

		    // Class=javax/security/auth/login/Configuration$Parameters
		    private static readonly JClass clazz;

		    /// <summary>
		    /// The nested wrapper resolves the inner class under its binary name, with $ separating
		    /// Configuration and Parameters.
		    /// </summary>
		    [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
            [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
		    static ParametersJNIImpl() {
                // A dot in place of $ would name a class that does not exist, so the lookup would
                // fail.
                clazz = JClass.ForName("javax/security/auth/login/Configuration$Parameters");
            }

            /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
            /// <param name="other">Raw JNI object reference.</param>
            [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
            public ParametersJNIImpl(JObject other) : base(other) {
		    }

            /// <summary>
            /// Returns the cached handle for Configuration$Parameters.
            /// </summary>
            public static JClass JClass {

                get {
                    return ParametersJNIImpl.clazz;
                }
            }
	    }
    }

    /// <summary>C# wrapper implementation for the abstract Java class javax.security.auth.login.Configuration.</summary>
    /// <remarks>
    /// <para>Java documentation for `javax.security.auth.login.Configuration`.</para>
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public sealed class ConfigurationJNIImpl : javax.security.auth.login.Configuration {

        // Class=javax/security/auth/login/Configuration
        private static readonly JClass clazz;

		// Method descriptor (Ljava/lang/String;)[Ljavax/security/auth/login/AppConfigurationEntry;
		private static readonly JMethod getAppConfigurationEntry_mid7;

		/// <summary>
		/// The base class's getAppConfigurationEntry handle is private, so this wrapper looks up
		/// its own handle to implement the abstract member.
		/// </summary>
		[SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        static ConfigurationJNIImpl() {
            // Resolves the same Java class as the base. The method is then looked up on it.
            clazz = JClass.ForName("javax/security/auth/login/Configuration");
			// The descriptor must match the base lookup exactly, because both name the same Java
			// method.
			getAppConfigurationEntry_mid7 = clazz.GetMethod("getAppConfigurationEntry", "(Ljava/lang/String;)[Ljavax/security/auth/login/AppConfigurationEntry;"); 
        }

        /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
        /// <param name="other">Raw JNI object reference.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        public ConfigurationJNIImpl(JObject other) : base(other) {
		}

		/// <summary>Java documentation for `javax.security.auth.login.Configuration.getAppConfigurationEntry(String)`.</summary>
		/// <remarks>Get the Configuration entries for the specified application name. This method returns an array of AppConfigurationEntry which correspond to the stack of LoginModules for this application in the Configuration. Each AppConfigurationEntry contains the LoginModule name, the login control flag, and the LoginModule-specific options.</remarks>
		public override javax.security.auth.login.AppConfigurationEntry[] getAppConfigurationEntry(java.lang.String arg0) {
			JObject tmp0;
			JObjectArray tmp1;
			// The application name is passed as it is. The result is a Java array of entries.
			tmp0 = ConfigurationJNIImpl.getAppConfigurationEntry_mid7.CallObject(this, arg0);
			if (tmp0 == null) {
				return null;
			}
			tmp1 = new JObjectArray(tmp0);
			// Each raw element is wrapped in a new AppConfigurationEntry wrapper.
			object[] elements = tmp1.Elements;
			javax.security.auth.login.AppConfigurationEntry[] result = new javax.security.auth.login.AppConfigurationEntry[elements.Length];
			for (int i = 0; i < elements.Length; i++) {
				result[i] = elements[i] == null ? null : new javax.security.auth.login.AppConfigurationEntry((JObject) elements[i]);
			}
			return result;
		}
    }
}
