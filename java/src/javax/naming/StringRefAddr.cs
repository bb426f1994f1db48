namespace javax.naming {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.naming.StringRefAddr.</summary>
    /// <remarks>
    /// <para>This class represents a String RefAddr. A string reference address is one whose "content" is a string.<p>
    /// Warning: a StringRefAddr containing a large amount of data can disrupt the operation of a naming provider.</para>
    ///
    /// <para>Java documentation for `javax.naming.StringRefAddr`.</para>
    /// </remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public class StringRefAddr : javax.naming.RefAddr {

        // Class=javax/naming/StringRefAddr
        private static readonly JClass clazz;

        // Constructor descriptor #418 (Ljava/lang/String;Ljava/lang/String;)V
        private static readonly JConstructor ctor0;

        // Method descriptor #450 ()Ljava/lang/Object;
        private static readonly JMethod getContent_mid0;

        /// <summary>
        /// Binds the two-string constructor and getContent before any instance can be created.
        /// </summary>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        static StringRefAddr() {
            // Resolved first, because the constructor and method handles come from this class.
            clazz = JClass.ForName("javax/naming/StringRefAddr");
            // The address type comes first and the content second. Their order must match the two
            // C# constructor parameters.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V"); 
            // The Java return type is Object, although for this class the content is a string.
            getContent_mid0 = clazz.GetMethod("getContent", "()Ljava/lang/Object;"); 
        }

        /// <summary>Invokes the Java class constructor.</summary>
        /// <param name="arg0">Refers to an address type.   Must not be null.
        /// </param>
        /// <param name="arg1">Contents of this address. Possibly null.
        /// </param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Security", "CA2119:SealMethodsThatSatisfyPrivateInterfaces")]
        public StringRefAddr(java.lang.String arg0, java.lang.String arg1) : base(ctor0, arg0, arg1) {
        }

        /// <summary>Constructor used by non-final, inheritable wrapper classes.</summary>
        /// <param name="ctr">Parametrized JNI-equivalent constructor.</param>
        /// <param name="args">Argument values.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        [SuppressMessage("Microsoft.Usage", "CA2208:InstantiateArgumentExceptionsCorrectly", Justification = "Generated proxy code.")]
        protected StringRefAddr(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
        /// <param name="other">Raw JNI object reference.</param>
        [SuppressMessage("Microsoft.Design", "CA1062:Validate arguments of public methods")]
        public StringRefAddr(JObject other) : base(other) {
		}

		/// <summary>
		/// Returns the class handle cached once at type initialization.
		/// </summary>
		public static JClass JClass {

			get {
				return StringRefAddr.clazz;
			}
		}

		/// <summary>Java documentation for `javax.naming.StringRefAddr.getContent()`.</summary>
		// Method descriptor ()Ljava/lang/Object;
		public override java.lang.Object getContent() {
			java.lang.Object result;
			// The content is wrapped as a plain java.lang.Object. To treat it as a string, callers
			// must convert it themselves.
			result = new java.lang.Object(StringRefAddr.getContent_mid0.CallObject(this));
			return result;
		}
	}
}
