/*
 * Wraps java.net.SocketException as a java.io.IOException subclass, resolving its String and
 * no-argument constructors once. NoRouteToHostException extends it through the protected
 * constructor, which forwards any ID and arguments unchanged.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.net
{
    public class SocketException : java.io.IOException
    {
        private static readonly JClass clazz;

        static SocketException()
        {
            clazz = JClass.ForName("java/net/SocketException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("()V");
        }

        public SocketException(java.lang.String arg0)
            : base(ctor0, arg0)
        {
        }

        private static readonly JConstructor ctor0;

        public SocketException()
            : base(ctor1)
        {
        }

        private static readonly JConstructor ctor1;

        protected SocketException(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public SocketException(JObject other)
            : base(other)
        {
        }


        /// <summary>
        /// Returns this class's handle only; each subclass declares its own.
        /// </summary>
        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
