/*
 * Base .NET wrapper for java/security/MessageDigestSpi. The static constructor resolves the
 * no-argument Java constructor and the clone method. The public constructor creates a new Java
 * object through that handle, while the other constructors let subclasses pass their own handle or
 * wrap an existing reference.
 */
using System;
using Caffeine.Jni;
using java.io;
using java.lang;
using java.security;
using java.nio;

namespace java.security
{
    public abstract class MessageDigestSpi : java.lang.Object
    {
        private readonly static JClass clazz;
        private readonly static JConstructor ctor0;
        private readonly static JMethod clone_mid0;
        static MessageDigestSpi()
        {
            clazz = JClass.ForName("java/security/MessageDigestSpi");
            ctor0 = clazz.GetConstructor("()V");
            clone_mid0 = clazz.GetMethod("clone","()Ljava/lang/Object;");
        }
        public MessageDigestSpi() : base(ctor0) {}
        protected MessageDigestSpi(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public MessageDigestSpi(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        
        /// <summary>
        /// The copy Java returns is wrapped as a plain java.lang.Object, not as a MessageDigestSpi.
        /// </summary>
        public virtual java.lang.Object clone()
        {
            java.lang.Object ret = new java.lang.Object(
                clone_mid0.CallObject(this));
            return ret;
        }
    }
}
