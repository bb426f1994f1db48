/*
 * A C# proxy for a Java CSS counter value reached through JNI. The interface and three String
 * getters are resolved once when the type is initialised. Each getter calls the wrapped Java
 * object and wraps the returned reference in a java.lang.String proxy.
 */
using System;
using Caffeine.Jni;

using java.lang;

namespace org.w3c.dom.css
{
    public sealed class CounterJNIImpl : java.lang.Object, Counter
    {
        private static readonly JClass clazz;
        private static readonly JMethod getSeparator_mid0;
        private static readonly JMethod getIdentifier_mid1;
        private static readonly JMethod getListStyle_mid2;
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// The class is resolved first, because the three lookups are made on it. All three share
        /// the descriptor "()Ljava/lang/String;".
        /// </summary>
        static CounterJNIImpl()
        {
            clazz = JClass.ForName("org/w3c/dom/css/Counter");
            getSeparator_mid0 = clazz.GetMethod("getSeparator", "()Ljava/lang/String;");
            getIdentifier_mid1 = clazz.GetMethod("getIdentifier", "()Ljava/lang/String;");
            getListStyle_mid2 = clazz.GetMethod("getListStyle", "()Ljava/lang/String;");
        }
        public CounterJNIImpl(JObject other) : base(other){}
        /// <summary>
        /// The result is a java.lang.String proxy, not a .NET string.
        /// </summary>
        public java.lang.String getSeparator()
        {
            java.lang.String _retval = new java.lang.String(getSeparator_mid0.CallObject(this));
            return _retval;
        }
        public java.lang.String getIdentifier()
        {
            java.lang.String _retval = new java.lang.String(getIdentifier_mid1.CallObject(this));
            return _retval;
        }
        public java.lang.String getListStyle()
        {
            java.lang.String _retval = new java.lang.String(getListStyle_mid2.CallObject(this));
            return _retval;
        }
    }
}
