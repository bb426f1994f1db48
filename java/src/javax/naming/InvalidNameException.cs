namespace javax.naming {
    using System;
    using Caffeine.Jni;

    /// <summary>
    /// Proxy for the Java exception. Each public constructor creates a new Java exception object
    /// with the matching Java constructor.
    /// </summary>
    public class InvalidNameException : NamingException {
        private static readonly JClass clazz;
        /// <summary>Gets the JClass instance for the Java Class javax.naming.InvalidNameException.</summary>
        public static JClass JClass { get { return clazz; } }
 
        static InvalidNameException() {
            clazz = JClass.ForName("javax/naming/InvalidNameException");
            // ctor0 takes the message and ctor1 takes nothing. Each public constructor must keep
            // its matching descriptor, or Java receives the wrong argument count.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("()V");
        }
        /// <summary>Construct a new InvalidNameException.</summary>
        public InvalidNameException(java.lang.String arg0) : base(ctor0, arg0) {}
        /// <summary>Construct a new InvalidNameException.</summary>
        public InvalidNameException() : base(ctor1) {}
        ///<summary>New instance constructors are implemented in subclasses.</summary>
        protected InvalidNameException(JConstructor ctr, params object[] args) : base(ctr, args) {}
        ///<summary>Provide the accessor for CIL proxy instances.</summary>
        public InvalidNameException(JObject other) : base(other) {}

        static private readonly JConstructor ctor0;
        static private readonly JConstructor ctor1;
    }
}
