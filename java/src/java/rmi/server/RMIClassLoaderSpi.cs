/*
 * Defines the C# base for java.rmi.server.RMIClassLoaderSpi, leaving class loading, class-loader
 * lookup, class annotation and proxy-class loading abstract. The static constructor resolves the
 * Java class, its no-argument constructor and four method IDs. The constructors either create a
 * Java object through a constructor ID or wrap an existing handle. RMIClassLoaderSpiJNIImpl
 * supplies the abstract members by forwarding them to Java.
 */
using System;
using Caffeine.Jni;

namespace java.rmi.server {
    
    
    public abstract class RMIClassLoaderSpi : java.lang.Object {
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        private static readonly Caffeine.Jni.JMethod loadClass_mid0;
        
        private static readonly Caffeine.Jni.JMethod getClassLoader_mid1;
        
        private static readonly Caffeine.Jni.JMethod getClassAnnotation_mid2;
        
        private static readonly Caffeine.Jni.JMethod loadProxyClass_mid3;

        static RMIClassLoaderSpi() {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/server/RMIClassLoaderSpi");
            // The ()V descriptor selects the no-argument Java constructor, which the public
            // parameterless constructor passes to the base.
            ctor0 = clazz.GetConstructor("()V");
            loadClass_mid0 = clazz.GetMethod("loadClass", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/ClassLoader;)Ljava/lang/Class;");
            getClassLoader_mid1 = clazz.GetMethod("getClassLoader", "(Ljava/lang/String;)Ljava/lang/ClassLoader;");
            getClassAnnotation_mid2 = clazz.GetMethod("getClassAnnotation", "(Ljava/lang/Class;)Ljava/lang/String;");
            loadProxyClass_mid3 = clazz.GetMethod("loadProxyClass", "(Ljava/lang/String;[Ljava/lang/String;Ljava/lang/ClassLoader;)Ljava/lang/Class;");
        }
        
        public RMIClassLoaderSpi() : 
                base(ctor0) {
        }
        
        protected RMIClassLoaderSpi(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public RMIClassLoaderSpi(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public abstract java.lang.Class loadClass(java.lang.String arg0, java.lang.String arg1, java.lang.ClassLoader arg2);
        
        public abstract java.lang.ClassLoader getClassLoader(java.lang.String arg0);
        
        public abstract java.lang.String getClassAnnotation(java.lang.Class arg0);
        
        /// <summary>
        /// loadProxyClass takes a string array as its second argument, matching [Ljava/lang/String;
        /// in its descriptor, with the ClassLoader last.
        /// </summary>
        public abstract java.lang.Class loadProxyClass(java.lang.String arg0, java.lang.String[] arg1, java.lang.ClassLoader arg2);
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
