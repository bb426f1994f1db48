/*
 * Exposes the static registry lookup and creation methods of java.rmi.registry.LocateRegistry.
 * Each overload is bound once by descriptor and called with a null receiver. Every result is a
 * Java Registry reference wrapped in a RegistryJNIImpl, so callers see it only through the
 * Registry interface. The getRegistry overloads differ in which of host, port and client socket
 * factory they pass; the createRegistry pair differ in whether socket factories are given.
 */
using System;
using Caffeine.Jni;

namespace java.rmi.registry {
    public sealed class LocateRegistry : java.lang.Object {
        private static readonly JClass clazz;
        private static readonly JMethod getRegistry_mid0;
        private static readonly JMethod getRegistry_mid1;
        private static readonly JMethod getRegistry_mid2;
        private static readonly JMethod getRegistry_mid3;
        private static readonly JMethod getRegistry_mid4;
        private static readonly JMethod createRegistry_mid5;
        private static readonly JMethod createRegistry_mid6;
        static LocateRegistry() {
            clazz = JClass.ForName("java/rmi/registry/LocateRegistry");
            getRegistry_mid0 = clazz.GetStaticMethod("getRegistry", "(Ljava/lang/String;)Ljava/rmi/registry/Registry;");
            // (Ljava/lang/String;I) is host then port, so the C# overload passes them in that same
            // order.
            getRegistry_mid1 = clazz.GetStaticMethod("getRegistry", "(Ljava/lang/String;I)Ljava/rmi/registry/Registry;");
            getRegistry_mid2 = clazz.GetStaticMethod("getRegistry", "(Ljava/lang/String;ILjava/rmi/server/RMIClientSocketFactory;)Ljava/rmi/registry/Registry;");
            // The port-only and argument-free forms pass no host string at all.
            getRegistry_mid3 = clazz.GetStaticMethod("getRegistry", "(I)Ljava/rmi/registry/Registry;");
            getRegistry_mid4 = clazz.GetStaticMethod("getRegistry", "()Ljava/rmi/registry/Registry;");
            // Takes a port, then a client socket factory, then a server socket factory, matching
            // the three-argument createRegistry below.
            createRegistry_mid5 = clazz.GetStaticMethod("createRegistry", "(ILjava/rmi/server/RMIClientSocketFactory;Ljava/rmi/server/RMIServerSocketFactory;)Ljava/rmi/registry/Registry;");
            createRegistry_mid6 = clazz.GetStaticMethod("createRegistry", "(I)Ljava/rmi/registry/Registry;");
        }
        protected LocateRegistry(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public LocateRegistry(JObject other) : base(other) {}
        public static JClass JClass { get { return clazz; } }
        public static Registry getRegistry(java.lang.String arg0) {
            return new RegistryJNIImpl(getRegistry_mid0.CallObject(null, arg0));
        }
        public static Registry getRegistry(java.lang.String arg0, int arg1) {
            return new RegistryJNIImpl(getRegistry_mid1.CallObject(null, arg0, arg1));
        }
        /// <summary>
        /// The client socket factory is passed after host and port, as the descriptor requires.
        /// </summary>
        public static Registry getRegistry(java.lang.String arg0, int arg1, java.rmi.server.RMIClientSocketFactory arg2) {
            return new RegistryJNIImpl(getRegistry_mid2.CallObject(null, arg0, arg1, arg2));
        }
        public static Registry getRegistry(int arg0) {
            return new RegistryJNIImpl(getRegistry_mid3.CallObject(null, arg0));
        }
        public static Registry getRegistry() {
            return new RegistryJNIImpl(getRegistry_mid4.CallObject(null));
        }
        public static Registry createRegistry(int arg0, java.rmi.server.RMIClientSocketFactory arg1, java.rmi.server.RMIServerSocketFactory arg2) {
            return new RegistryJNIImpl(createRegistry_mid5.CallObject(null, arg0, arg1, arg2));
        }
        public static Registry createRegistry(int arg0) {
            return new RegistryJNIImpl(createRegistry_mid6.CallObject(null, arg0));
        }
    }
}
