/*
 * Proxy that binds its getContent handle to the Java class java/net/UnknownContentHandler rather
 * than to the abstract base, then forwards each call to the wrapped object.
 */
using System;
using Caffeine.Jni;

namespace java.net
{
    internal class UnknownContentHandler
        : ContentHandler
    {
        private static readonly JClass clazz;
        private static readonly JMethod getContent_mid0;
        static UnknownContentHandler()
        {
            clazz = JClass.ForName("java/net/UnknownContentHandler");
            getContent_mid0 = clazz.GetMethod("getContent", "(Ljava/net/URLConnection;)Ljava/lang/Object;");
        }

        protected UnknownContentHandler(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public UnknownContentHandler(JObject other)
            : base(other)
        {
        }
        public static JClass JClass
        {
            get { return clazz; }
        }




        /// <summary>
        /// The returned reference is wrapped as a plain Object whatever its Java type is.
        /// </summary>
        public override java.lang.Object getContent(URLConnection arg0)
        {
            return new java.lang.Object(getContent_mid0.CallObject(this, new object[] {arg0}));
        }
    }
}
