/*
 * Wraps a Java object seen through the java/net/SocksConsts interface; it resolves that class once
 * and binds no methods.
 */
using System;
using Caffeine.Jni;

namespace java.net {
    public sealed class SocksConstsJNIImpl : java.lang.Object, SocksConsts {
        private static readonly JClass clazz;
        static SocksConstsJNIImpl() {
            clazz = JClass.ForName("java/net/SocksConsts");
        }
        public SocksConstsJNIImpl(JObject other) : base(other) {}
        public static JClass JClass { get { return clazz; } }
    }
}
