/*
 * Holds a reference to a Java object that implements java.sql.SQLXML, so it can be used through
 * the C# SQLXML interface.
 */
using System;
using Caffeine.Jni;

namespace java.sql
{
    public sealed partial class SQLXMLJNIImpl : java.lang.Object, SQLXML
    {
        private static readonly JClass clazz;

        public SQLXMLJNIImpl(JObject other) : base(other) {}

        public static JClass JClass => clazz;
    }
}
