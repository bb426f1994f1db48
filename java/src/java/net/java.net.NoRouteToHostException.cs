/*
 * Wraps java.net.NoRouteToHostException under SocketException. The static constructor resolves the
 * String and no-argument Java constructors; note that ctor0 is the String one here, the reverse of
 * IndexOutOfBoundsException.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.net
{
    public class NoRouteToHostException : SocketException
    {
        private static readonly JClass clazz;

        static NoRouteToHostException()
        {
            clazz = JClass.ForName("java/net/NoRouteToHostException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("()V");
        }

        public NoRouteToHostException(java.lang.String arg0)
            : base(ctor0, arg0)
        {
        }

        private static readonly JConstructor ctor0;

        public NoRouteToHostException()
            : base(ctor1)
        {
        }

        private static readonly JConstructor ctor1;

        /// <summary>
        /// Keeps the chain open for further subclasses to pass their own ID and arguments.
        /// </summary>
        protected NoRouteToHostException(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public NoRouteToHostException(JObject other)
            : base(other)
        {
        }


        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
