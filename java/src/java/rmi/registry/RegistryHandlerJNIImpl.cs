/*
 * Wraps a Java object that implements java/rmi/registry/RegistryHandler. The method handles are
 * resolved against that interface, so they apply to whatever implementing object this wrapper
 * holds. Each call forwards to Java and wraps the returned reference in RegistryJNIImpl so it can
 * be used as a .NET Registry.
 */
using Caffeine.Jni;
using java.io;
using java.lang;
using java.rmi;
using java.rmi.server;
using java.security;
using java.util;
using System;

namespace java.rmi.registry
{
    public sealed class RegistryHandlerJNIImpl : java.lang.Object, RegistryHandler
    {
        private readonly static JClass clazz;
        private readonly static JMethod registryImpl_mid0;
        private readonly static JMethod registryStub_mid1;
        static RegistryHandlerJNIImpl()
        {
            clazz = JClass.ForName("java/rmi/registry/RegistryHandler");
            registryImpl_mid0 = clazz.GetMethod("registryImpl", "(I)Ljava/rmi/registry/Registry;");
            registryStub_mid1 = clazz.GetMethod("registryStub", "(Ljava/lang/String;I)Ljava/rmi/registry/Registry;");
        }
        public RegistryHandlerJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Returns a new wrapper on every call, so two calls give distinct .NET objects even if
        /// Java returns the same registry.
        /// </summary>
        public Registry registryImpl(int arg0)
        {
            RegistryJNIImpl ret = new RegistryJNIImpl(
                registryImpl_mid0.CallObject(this, arg0));
            return ret;
        }

        public Registry registryStub(java.lang.String arg0, int arg1)
        {
            // The String and int are passed in descriptor order, String first.
            RegistryJNIImpl ret = new RegistryJNIImpl(
                registryStub_mid1.CallObject(this, arg0, arg1));
            return ret;
        }
    }
}
