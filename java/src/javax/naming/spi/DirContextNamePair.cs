namespace javax.naming.spi {
    using System;
    using Caffeine.Jni;

    /// <summary>
    /// Internal proxy with no Java members and no public Java constructor. Instances come only from
    /// wrapping an existing reference or from a subclass constructor.
    /// </summary>
    internal class DirContextNamePair : java.lang.Object {
        private static readonly JClass clazz;
        /// <summary>Gets the JClass instance for the Java Class javax.naming.spi.DirContextNamePair.</summary>
        public static JClass JClass { get { return clazz; } }
 
        static DirContextNamePair() {
            clazz = JClass.ForName("javax/naming/spi/DirContextNamePair");
        }
        ///<summary>New instance constructors are implemented in subclasses.</summary>
        protected DirContextNamePair(JConstructor ctr, params object[] args) : base(ctr, args) {}
        ///<summary>Provide the accessor for CIL proxy instances.</summary>
        public DirContextNamePair(JObject other) : base(other) {}
    }
}
