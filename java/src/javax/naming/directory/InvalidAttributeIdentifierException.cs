namespace javax.naming.directory {
    using System;
    using Caffeine.Jni;

    /// <summary>
    /// Proxy for the Java directory exception of the same name. Each public constructor creates a
    /// new Java exception object rather than wrapping one.
    /// </summary>
    public class InvalidAttributeIdentifierException : NamingException {
        private static readonly JClass clazz;
        /// <summary>Gets the JClass instance for the Java Class javax.naming.directory.InvalidAttributeIdentifierException.</summary>
        public static JClass JClass { get { return clazz; } }
 
        static InvalidAttributeIdentifierException() {
            clazz = JClass.ForName("javax/naming/directory/InvalidAttributeIdentifierException");
            // ctor0 takes the message string and ctor1 takes no arguments. Swapping them would
            // pair a public constructor with a Java descriptor expecting a different argument
            // count.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("()V");
        }
        /// <summary>Construct a new InvalidAttributeIdentifierException.</summary>
        public InvalidAttributeIdentifierException(java.lang.String arg0) : base(ctor0, arg0) {}
        /// <summary>Construct a new InvalidAttributeIdentifierException.</summary>
        public InvalidAttributeIdentifierException() : base(ctor1) {}
        ///<summary>New instance constructors are implemented in subclasses.</summary>
        protected InvalidAttributeIdentifierException(JConstructor ctr, params object[] args) : base(ctr, args) {}
        ///<summary>Provide the accessor for CIL proxy instances.</summary>
        public InvalidAttributeIdentifierException(JObject other) : base(other) {}

        static private readonly JConstructor ctor0;
        static private readonly JConstructor ctor1;
    }
}
