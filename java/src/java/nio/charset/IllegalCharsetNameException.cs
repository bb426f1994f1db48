/*
 * Proxies the Java exception for an illegal charset name, binding its one-string constructor and
 * getCharsetName once and forwarding calls to them. Its base is the IllegalArgumentException
 * proxy. The protected and JObject constructors let subclasses and existing Java references reuse
 * this wrapper.
 */
using System;
using Caffeine.Jni;

namespace java.nio.charset {
    public class IllegalCharsetNameException : java.lang.IllegalArgumentException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getCharsetName_mid0;
        static IllegalCharsetNameException() {
            clazz = JClass.ForName("java/nio/charset/IllegalCharsetNameException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            getCharsetName_mid0 = clazz.GetMethod("getCharsetName", "()Ljava/lang/String;");
        }
        public IllegalCharsetNameException(java.lang.String arg0) : base(ctor0, arg0) {}
        protected IllegalCharsetNameException(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public IllegalCharsetNameException(JObject other) : base(other) {}
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// The Java string result is wrapped in a new proxy on each call.
        /// </summary>
        public virtual java.lang.String getCharsetName() {
            return new java.lang.String(getCharsetName_mid0.CallObject(this));
        }
    }
}
