/*
 * Lets C# code drive a Java ServiceLoader. The static constructor resolves the class and its
 * method handles once. The static load and loadInstalled calls pass null as the target and wrap
 * the returned Java reference in a new ServiceLoader, while the instance members act on the
 * wrapped object. Returned references are wrapped according to their return type, so iterator
 * yields an IteratorJNIImpl rather than a C# enumerator.
 */
using System;
using Caffeine.Jni;

namespace java.util
{
    public sealed class ServiceLoader : java.lang.Object, java.lang.Iterable
    {
        private static readonly JClass clazz;
        private static readonly JMethod iterator_mid0;
        private static readonly JMethod load_mid1;
        private static readonly JMethod load_mid2;
        private static readonly JMethod loadInstalled_mid3;
        private static readonly JMethod reload_mid4;
        private static readonly JMethod toString_mid5;

        static ServiceLoader()
        {
            clazz = JClass.ForName("java/util/ServiceLoader");
            iterator_mid0 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
            // The two load overloads differ only in descriptor; the second also takes the
            // ClassLoader to search with.
            load_mid1 = clazz.GetStaticMethod("load", "(Ljava/lang/Class;)Ljava/util/ServiceLoader;");
            load_mid2 = clazz.GetStaticMethod("load", "(Ljava/lang/Class;Ljava/lang/ClassLoader;)Ljava/util/ServiceLoader;");
            loadInstalled_mid3 = clazz.GetStaticMethod("loadInstalled", "(Ljava/lang/Class;)Ljava/util/ServiceLoader;");
            reload_mid4 = clazz.GetMethod("reload", "()V");
            toString_mid5 = clazz.GetMethod("toString", "()Ljava/lang/String;");

        }
        protected ServiceLoader(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public ServiceLoader(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }

        public Iterator iterator()
        {
            // The Java Iterator interface has no class to construct, so the reference is wrapped
            // in IteratorJNIImpl and returned through the Iterator interface.
            IteratorJNIImpl __ret = new IteratorJNIImpl(iterator_mid0.CallObject(this));
            return __ret;
        }
        public static ServiceLoader load(java.lang.Class arg0)
        {
            ServiceLoader __ret = new ServiceLoader(load_mid1.CallObject(null, arg0));
            return __ret;
        }
        public static ServiceLoader load(java.lang.Class arg0, java.lang.ClassLoader arg1)
        {
            ServiceLoader __ret = new ServiceLoader(load_mid2.CallObject(null, arg0, arg1));
            return __ret;
        }
        public static ServiceLoader loadInstalled(java.lang.Class arg0)
        {
            ServiceLoader __ret = new ServiceLoader(loadInstalled_mid3.CallObject(null, arg0));
            return __ret;
        }
        public void reload()
        {
            // Nothing is returned; the call acts on the Java object this wrapper refers to.
            reload_mid4.CallVoid(this);
        }
        public override java.lang.String toString()
        {
            java.lang.String __ret = new java.lang.String(toString_mid5.CallObject(this));
            return __ret;
        }
    }
}
