/*
 * Exposes a Java InitialContextFactory object to C#. The static constructor resolves the Java
 * interface and its single getInitialContext method once, and each call goes through that cached
 * method handle, wrapping the returned reference as a Context.
 */
using System;
using Caffeine.Jni;

namespace javax.naming.spi
{
    public sealed class InitialContextFactoryJNIImpl : java.lang.Object, InitialContextFactory
    {
        private static readonly JClass clazz;
        private static readonly JMethod getInitialContext_mid0;
        static InitialContextFactoryJNIImpl()
        {
            clazz = JClass.ForName("javax/naming/spi/InitialContextFactory");
            getInitialContext_mid0 = clazz.GetMethod("getInitialContext", "(Ljava/util/Hashtable;)Ljavax/naming/Context;");
        }

        public InitialContextFactoryJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }

        public javax.naming.Context getInitialContext(java.util.Hashtable arg0)
        {
            // The Hashtable argument is passed as given in a one-element array, matching the one
            // parameter in the descriptor.
            javax.naming.Context __ret = new javax.naming.ContextJNIImpl(getInitialContext_mid0.CallObject (this, new object[]{arg0}));
            return __ret;
        }
    }
}
