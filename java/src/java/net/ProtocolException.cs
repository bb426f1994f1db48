/*
 * Wraps Java's java.net.ProtocolException as a subclass of the java.io.IOException proxy. Its
 * static constructor resolves the class and two constructor handles, one taking a String and one
 * taking no arguments. The public constructors forward the matching handle, and the JObject
 * constructor wraps an existing Java object.
 */
using System;
using Caffeine.Jni;
using Caffeine.Extension;
namespace java.net {
    public class ProtocolException: java.io.IOException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static ProtocolException() {
            clazz = JClass.ForName("java/net/ProtocolException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("()V");
        }
        public ProtocolException(java.lang.String arg0): base(ctor0, arg0) {}
        public ProtocolException(): base(ctor1) {}
        protected ProtocolException(JConstructor ctr, params object[] args): base(ctr, args) {}
        public ProtocolException(JObject other): base(other) {}
        public new static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
