/*
 * Wraps a Java object that implements java.net.ProtocolFamily so it can be used through the C#
 * ProtocolFamily type. The class handle is looked up by the interface name, and name() calls the
 * Java method and wraps the returned reference in a new java.lang.String.
 */
using System;
using Caffeine.Jni;
using Caffeine.Extension;
namespace java.net {
    public sealed class ProtocolFamilyJNIImpl: java.lang.Object, ProtocolFamily {
        private static readonly JClass clazz;
        private static readonly JMethod name_mid0;
        static ProtocolFamilyJNIImpl() {
            clazz = JClass.ForName("java/net/ProtocolFamily");
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
        }
        public ProtocolFamilyJNIImpl(JObject other): base(other) {}
        public new static JClass JClass {
            get {
                return clazz;
            }
        }
        public java.lang.String name() {
            var a = new java.lang.String(name_mid0.CallObject(this));
            return a;
        }
    }
}
