namespace javax.naming.spi {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.naming.spi.Resolver.</summary>
    /// <remarks>Java documentation for `javax.naming.spi.Resolver`.
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public sealed class ResolverJNIImpl : global::java.lang.Object, javax.naming.spi.Resolver {

        // Class=javax/naming/spi/Resolver
        private static readonly JClass clazz;

        // Method descriptor (Ljavax/naming/Name;Ljava/lang/Class;)Ljavax/naming/spi/ResolveResult;
        private static readonly JMethod resolveToClass_mid0;

        // Method descriptor (Ljava/lang/String;Ljava/lang/Class;)Ljavax/naming/spi/ResolveResult;
        private static readonly JMethod resolveToClass_mid1;

        /// <summary>
        /// Both resolveToClass overloads share a name, so only their descriptors, Name versus
        /// String, tell them apart.
        /// </summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        static ResolverJNIImpl() {
            // Resolves the interface. The implementing Java object's own methods are dispatched
            // when the calls are made.
            clazz = JClass.ForName("javax/naming/spi/Resolver");
            // The first argument is a Name, the structured form of a name.
            resolveToClass_mid0 = clazz.GetMethod("resolveToClass", "(Ljavax/naming/Name;Ljava/lang/Class;)Ljavax/naming/spi/ResolveResult;"); 
            // The first argument is a String, the plain-text form of a name.
            resolveToClass_mid1 = clazz.GetMethod("resolveToClass", "(Ljava/lang/String;Ljava/lang/Class;)Ljavax/naming/spi/ResolveResult;"); 
        }

        /// <summary>
        /// Returns the cached interface handle.
        /// </summary>
        public static JClass JClass {

            get {
                return ResolverJNIImpl.clazz;
            }
        }

        /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
        /// <param name="other">Raw JNI object reference.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        public ResolverJNIImpl(JObject other) : base(other) {
		}

		/// <summary>Java documentation for `javax.naming.spi.Resolver.resolveToClass(Name, Class)`.</summary>
		/// <remarks>Resolves, to the specified class type, as much of the specified name as possible. The rest of the name that could not be resolved is returned.	<i>name</i> must not be modified by the method.</remarks>
		// Method descriptor #437 (Ljavax/naming/Name;Ljava/lang/Class;)Ljavax/naming/spi/ResolveResult;
		public javax.naming.spi.ResolveResult resolveToClass(javax.naming.Name arg0, java.lang.Class arg1) {
			JObject tmp0;
			// Calls through this wrapper's Java reference. The unresolved remainder of the name is
			// carried in the returned result.
			tmp0 = ResolverJNIImpl.resolveToClass_mid0.CallObject(this, arg0, arg1);
			// The raw result is wrapped directly in ResolveResult, which is a concrete class.
			return new javax.naming.spi.ResolveResult(tmp0);
		}

		/// <summary>Java documentation for `javax.naming.spi.Resolver.resolveToClass(String, Class)`.</summary>
		/// <remarks>Resolves, to the specified class type, as much of the specified name as possible.  The rest of the name that could not be resolved is returned.	<i>name</i> must not be modified by the method.</remarks>
		public javax.naming.spi.ResolveResult resolveToClass(java.lang.String arg0, java.lang.Class arg1) {
			JObject tmp0;
			// Same as the Name overload, except that the name is passed as a string.
			tmp0 = ResolverJNIImpl.resolveToClass_mid1.CallObject(this, arg0, arg1);
			// Wrapped the same way as the other overload.
			return new javax.naming.spi.ResolveResult(tmp0);
		}
	}
}
