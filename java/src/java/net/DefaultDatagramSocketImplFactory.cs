using Caffeine.Jni;


namespace java.net
{
    // A CLI wrapper for a package private Java class java.net.DefaultDatagramSocketImplFactory.
    internal class DefaultDatagramSocketImplFactory : java.lang.Object
    {

        // Construct a protected java.net.DefaultDatagramSocketImplFactory instance.
        protected DefaultDatagramSocketImplFactory(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        // Permit a java.net.DefaultDatagramSocketImplFactory instance to be cast to a J type.
        public DefaultDatagramSocketImplFactory(JObject other) : base(other)
        {
        }

        /// <summary>
        /// The class is package-private in Java, so this wrapper is internal. Only a class handle
        /// is kept, because no methods are bound.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName("java/net/DefaultDatagramSocketImplFactory");

        // Returns the package private java.net.DefaultDatagramSocketImplFactory class for this JObject.
        public static JClass JClass
        {
            get { return clazz; }
        }
    }


}
