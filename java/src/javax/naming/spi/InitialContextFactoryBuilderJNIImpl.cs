namespace javax.naming.spi {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.naming.spi.InitialContextFactoryBuilder.</summary>
    /// <remarks>
    /// <para>The interface for creating initial context factories.	 <p> <code>InitialContextFactoryBuilder</code> provides a<code>createInitialContextFactory()</code> method for determining the initial context factory that will be used for a context. <p><code>NamingManager.setInitialContextFactoryBuilder()</code> can be used to install the initial context factory builder to be used by NamingManager.</para>
    ///
    /// <para>Java documentation for `javax.naming.spi.InitialContextFactoryBuilder`.</para>
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public sealed class InitialContextFactoryBuilderJNIImpl
        : global::java.lang.Object, javax.naming.spi.InitialContextFactoryBuilder {

        // Class=javax/naming/spi/InitialContextFactoryBuilder
        private static readonly JClass clazz;

        // Method descriptor #441 (Ljava/util/Hashtable;)Ljavax/naming/spi/InitialContextFactory;
        private static readonly JMethod createInitialContextFactory_mid0;

        /// <summary>
        /// Only createInitialContextFactory needs a handle, and it must resolve for the type to
        /// load.
        /// </summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        static InitialContextFactoryBuilderJNIImpl() {
            // Resolves the builder interface before the method lookup that depends on it.
            clazz = JClass.ForName("javax/naming/spi/InitialContextFactoryBuilder");
            // The environment is passed as a java.util.Hashtable, as the descriptor requires.
            createInitialContextFactory_mid0 = clazz.GetMethod("createInitialContextFactory", "(Ljava/util/Hashtable;)Ljavax/naming/spi/InitialContextFactory;"); 
        }

        /// <summary>
        /// Returns the cached interface handle.
        /// </summary>
        public static JClass JClass {

            get {
                return InitialContextFactoryBuilderJNIImpl.clazz;
            }
        }

        /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
        /// <param name="other">Raw JNI object reference.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        public InitialContextFactoryBuilderJNIImpl(JObject other) : base(other) {
		}

		/// <summary>Java documentation for `javax.naming.spi.InitialContextFactoryBuilder.createInitialContextFactory(Hashtable)`.</summary>
		/// <remarks>Creates an initial context factory using the specified environment.</remarks>
		public javax.naming.spi.InitialContextFactory createInitialContextFactory(java.util.Hashtable arg0) {
			JObject tmp0;
			// The environment table goes to Java unchanged. The factory it returns is the one the
			// builder chose.
			tmp0 = InitialContextFactoryBuilderJNIImpl.createInitialContextFactory_mid0.CallObject(this, arg0);
			// InitialContextFactory is an interface, so the result is wrapped in its JNI
			// implementation class.
			return new javax.naming.spi.InitialContextFactoryJNIImpl(tmp0);
		}
	}
}
