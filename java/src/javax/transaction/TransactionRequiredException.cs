/*
 * Gives C# a Java TransactionRequiredException, a RemoteException subclass, either newly created
 * in Java through one of two constructors or wrapping an existing Java object. The constructor
 * handles are resolved once in the static constructor.
 */
namespace javax.transaction {
    using System;
    using Caffeine.Jni;
    
    public class TransactionRequiredException : global::java.rmi.RemoteException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static TransactionRequiredException() {
            clazz = JClass.ForName("javax/transaction/TransactionRequiredException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public TransactionRequiredException() : base(ctor0, new object[]{}) {
        }
        public TransactionRequiredException(global::java.lang.String arg0) : base(ctor1, new object[] { arg0 }) {
        }
        /// <summary>
        /// Lets a subclass pass its own Java constructor and arguments up to the base, the same
        /// path the two public constructors use with ctor0 and ctor1.
        /// </summary>
        protected TransactionRequiredException(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public TransactionRequiredException(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
