namespace javax.naming.spi {
    using System;
    using Caffeine.Jni;

    /// <summary>
    /// Internal proxy exposing no Java members. Instances come only from wrapping an existing
    /// reference or through a subclass passing its own constructor.
    /// </summary>
    internal class DirContextStringPair : java.lang.Object {
        private static readonly JClass clazz;
        /// <summary>Gets the JClass instance for the Java Class javax.naming.spi.DirContextStringPair.</summary>
        public static JClass JClass { get { return clazz; } }
 
        static DirContextStringPair() {
            clazz = JClass.ForName("javax/naming/spi/DirContextStringPair");
        }
        ///<summary>New instance constructors are implemented in subclasses.</summary>
        protected DirContextStringPair(JConstructor ctr, params object[] args) : base(ctr, args) {}
        ///<summary>Provide the accessor for CIL proxy instances.</summary>
        public DirContextStringPair(JObject other) : base(other) {}
    }
}
