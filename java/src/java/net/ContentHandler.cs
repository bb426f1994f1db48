/*
 * Wraps a Java content handler so C# code can call it through the Caffeine JNI layer. The static
 * constructor looks up the Java class and method handles by name and signature once. Each call
 * then forwards its arguments to the Java object this instance wraps and wraps the returned
 * reference in a new proxy.
 */
using System;
using Caffeine.Jni;

namespace java.net
{
    public abstract class ContentHandler
        : java.lang.Object
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getContent_mid0;
        private static readonly JMethod getContent_mid1;
        static ContentHandler()
        {
            clazz = JClass.ForName("java/net/ContentHandler");
            ctor0 = clazz.GetConstructor("()V");
            getContent_mid0 = clazz.GetMethod("getContent", "(Ljava/net/URLConnection;)Ljava/lang/Object;");
            getContent_mid1 = clazz.GetMethod("getContent", "(Ljava/net/URLConnection;[Ljava/lang/Class;)Ljava/lang/Object;");
        }
        public ContentHandler()
            : base(ctor0, new object[] {})
        {
        }

        protected ContentHandler(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public ContentHandler(JObject other)
            : base(other)
        {
        }
        public static JClass JClass
        {
            get { return clazz; }
        }


        /// <summary>
        /// Passes the class array through unchanged. The result is always wrapped as a plain Object
        /// proxy, so callers must rewrap it to reach a more specific type.
        /// </summary>
        public virtual java.lang.Object getContent(URLConnection arg0, java.lang.Class[] arg1)
        {
            return new java.lang.Object(getContent_mid1.CallObject(this, new object[] {arg0,arg1}));
        }



        public abstract java.lang.Object getContent(URLConnection arg0);
    }
}
