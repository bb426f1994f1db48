/*
 * Implements RMIClassLoaderSpi by forwarding each abstract method to the Java method of the same
 * name on a wrapped object through JNI. Its static constructor resolves the Java class and four
 * method IDs itself, since the base class keeps its own copies private. Results come back as raw
 * handles and are then wrapped. Class results become java.lang.Class, the loader becomes
 * ClassLoaderJNIImpl, and the annotation becomes java.lang.String.
 */
using System;
using Caffeine.Jni;

namespace java.rmi.server {
    
    
    public sealed class RMIClassLoaderSpiJNIImpl : RMIClassLoaderSpi {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JMethod loadClass_mid0;
        
        private static readonly Caffeine.Jni.JMethod getClassLoader_mid1;
        
        private static readonly Caffeine.Jni.JMethod getClassAnnotation_mid2;
        
        private static readonly Caffeine.Jni.JMethod loadProxyClass_mid3;

        static RMIClassLoaderSpiJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/server/RMIClassLoaderSpi");
            loadClass_mid0 = clazz.GetMethod("loadClass", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/ClassLoader;)Ljava/lang/Class;");
            getClassLoader_mid1 = clazz.GetMethod("getClassLoader", "(Ljava/lang/String;)Ljava/lang/ClassLoader;");
            getClassAnnotation_mid2 = clazz.GetMethod("getClassAnnotation", "(Ljava/lang/Class;)Ljava/lang/String;");
            loadProxyClass_mid3 = clazz.GetMethod("loadProxyClass", "(Ljava/lang/String;[Ljava/lang/String;Ljava/lang/ClassLoader;)Ljava/lang/Class;");
        }
        
        /// <summary>
        /// Only wraps an existing Java object; unlike the base, this class offers no way to create
        /// a new one.
        /// </summary>
        public RMIClassLoaderSpiJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public override java.lang.Class loadClass(java.lang.String arg0, java.lang.String arg1, java.lang.ClassLoader arg2) {
            java.lang.Class tmp0_return = new java.lang.Class(loadClass_mid0.CallObject(this, arg0, arg1, arg2));
            return tmp0_return;
        }
        
        public override java.lang.ClassLoader getClassLoader(java.lang.String arg0) {
            // The result is wrapped through ClassLoaderJNIImpl rather than java.lang.ClassLoader
            // itself, matching how interface and abstract results are wrapped elsewhere here.
            java.lang.ClassLoader tmp0_return = new java.lang.ClassLoaderJNIImpl(getClassLoader_mid1.CallObject(this, arg0));
            return tmp0_return;
        }
        
        public override java.lang.String getClassAnnotation(java.lang.Class arg0) {
            java.lang.String tmp0_return = new java.lang.String(getClassAnnotation_mid2.CallObject(this, arg0));
            return tmp0_return;
        }
        
        /// <summary>
        /// All three arguments, including the string array, are passed in descriptor order.
        /// </summary>
        public override java.lang.Class loadProxyClass(java.lang.String arg0, java.lang.String[] arg1, java.lang.ClassLoader arg2) {
            java.lang.Class tmp0_return = new java.lang.Class(loadProxyClass_mid3.CallObject(this, arg0, arg1, arg2));
            return tmp0_return;
        }
    }
}
