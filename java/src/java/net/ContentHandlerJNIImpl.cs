/*
 * Concrete proxy that lets the abstract content handler wrap any Java handler reference returned
 * across JNI. The method is resolved against the base Java class, so each call dispatches to
 * whatever class the wrapped object really is.
 */
using System;
using Caffeine.Jni;

namespace java.net
{
    public sealed class ContentHandlerJNIImpl :
        ContentHandler
    {
        private static readonly JClass clazz;
        private static readonly JMethod getContent_mid0;
        static ContentHandlerJNIImpl()
        {
            clazz = JClass.ForName("java/net/ContentHandler");
            getContent_mid0 = clazz.GetMethod("getContent", "(Ljava/net/URLConnection;)Ljava/lang/Object;");
        }

        public ContentHandlerJNIImpl(JObject other)
            : base(other)
        {
        }




        public override java.lang.Object getContent(URLConnection arg0)
        {
            return new java.lang.Object(getContent_mid0.CallObject(this, new object[] {arg0}));
        }
    }
}
