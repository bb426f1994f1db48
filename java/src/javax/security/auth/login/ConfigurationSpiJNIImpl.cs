namespace javax.security.auth.login {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.security.auth.login.ConfigurationSpi.</summary>
    /// <remarks>Java documentation for `javax.security.auth.login.ConfigurationSpi`.
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    public abstract class ConfigurationSpi : global::java.lang.Object {

        // Class=javax/security/auth/login/ConfigurationSpi
        private static readonly JClass clazz;

        // Constructor descriptor ()V
        private static readonly JConstructor ctor0;

        /// <summary>
        /// The abstract base still binds a no-argument constructor, so that C# subclasses can
        /// create a Java instance through the public constructor.
        /// </summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        static ConfigurationSpi() {
            // Must run before ctor0 is looked up, because the constructor handle comes from this
            // class.
            clazz = JClass.ForName("javax/security/auth/login/ConfigurationSpi");
            // The Java class is abstract, so this constructor handle creates a usable object only
            // when a subclass supplies an implementation.
            ctor0 = clazz.GetConstructor("()V"); 
        }

        /// <summary>Invokes the Java class constructor.</summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        public ConfigurationSpi() : base(ctor0) {
        }

        /// <summary>Constructor used by non-final, inheritable wrapper classes.</summary>
        /// <param name="ctr">Parametrized JNI-equivalent constructor.</param>
        /// <param name="args">Argument values.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        protected ConfigurationSpi(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
        /// <param name="other">Raw JNI object reference.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        public ConfigurationSpi(JObject other) : base(other) {
        }

        /// <summary>
        /// Returns the handle cached once in the static constructor.
        /// </summary>
        public static JClass JClass {

            get {
                return ConfigurationSpi.clazz;
            }
        }
    }

    /// <summary>C# wrapper implementation for the abstract Java class javax.security.auth.login.ConfigurationSpi.</summary>
    /// <remarks>Java documentation for `javax.security.auth.login.ConfigurationSpi`.
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public sealed class ConfigurationSpiJNIImpl
        : javax.security.auth.login.ConfigurationSpi {

        // Class=javax/security/auth/login/ConfigurationSpi
        private static readonly JClass clazz;

        /// <summary>
        /// The concrete wrapper resolves the same Java class again. Its clazz field is private to
        /// this type and separate from the base field.
        /// </summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        static ConfigurationSpiJNIImpl() {
            // Uses the same class name as the base. It only adopts existing Java references
            // through the JObject constructor.
            clazz = JClass.ForName("javax/security/auth/login/ConfigurationSpi");
        }

        /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
        /// <param name="other">Raw JNI object reference.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        public ConfigurationSpiJNIImpl(JObject other) : base(other) {
        }
    }
}
