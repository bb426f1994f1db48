/*
 * Wraps a Java object that implements the naming enumeration interface so C# code can iterate it.
 * The method handles are looked up on the interface rather than on a concrete class, so they apply
 * to whatever class the wrapped object has. Each C# method invokes its cached handle on the
 * wrapped reference. The two element methods wrap the result in a plain java.lang.Object proxy,
 * and the two boolean checks return the Java result unchanged.
 */
using System;
using Caffeine.Jni;

#pragma warning disable 109
#pragma warning disable 169
#pragma warning disable 1591
#pragma warning disable 1572
#pragma warning disable 1574
#pragma warning disable 114

namespace javax.naming
{
    public sealed class NamingEnumerationJNIImpl : java.lang.Object, javax.naming.NamingEnumeration, java.util.Enumeration
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod next_mid0;
        private static readonly Caffeine.Jni.JMethod close_mid1;
        private static readonly Caffeine.Jni.JMethod hasMore_mid2;
        private static readonly Caffeine.Jni.JMethod hasMoreElements_mid3;
        private static readonly Caffeine.Jni.JMethod nextElement_mid4;
        static NamingEnumerationJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/NamingEnumeration");
            next_mid0 = clazz.GetMethod("next", "()Ljava/lang/Object;");
            close_mid1 = clazz.GetMethod("close", "()V");
            hasMore_mid2 = clazz.GetMethod("hasMore", "()Z");
            hasMoreElements_mid3 = clazz.GetMethod("hasMoreElements", "()Z");
            nextElement_mid4 = clazz.GetMethod("nextElement", "()Ljava/lang/Object;");
        }
        
        /// <summary>
        /// Only wraps an existing Java reference and never creates a Java object;
        /// ContinuationContext builds instances this way from the results of its list and
        /// listBindings calls.
        /// </summary>
        public NamingEnumerationJNIImpl( JObject other ) : base( other )
        {
        }
        
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
            public java.lang.Object next()
        {
            // The element comes back typed only as java.lang.Object, so a caller that needs a more
            // specific proxy must rewrap the reference itself.
            return new java.lang.Object(next_mid0.CallObject(this));
        }
            public void close()
        {
close_mid1.CallVoid(this);
        }
            public bool hasMore()
        {
            bool result;
            result = hasMore_mid2.CallBoolean(this);
            return result;
        }
            public bool hasMoreElements()
        {
            bool result;
            result = hasMoreElements_mid3.CallBoolean(this);
            return result;
        }
            public java.lang.Object nextElement()
        {
            return new java.lang.Object(nextElement_mid4.CallObject(this));
        }
    }
}
