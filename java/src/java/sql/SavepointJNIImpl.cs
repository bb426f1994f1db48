/*
 * Holds a reference to a Java object that implements java.sql.Savepoint and exposes it through the
 * C# Savepoint interface.
 */
using System;
using Caffeine.Jni;

namespace java.sql
{
    public sealed partial class SavepointJNIImpl : java.lang.Object, Savepoint
    {
        private static readonly JClass clazz;

        public SavepointJNIImpl(JObject other) : base(other) {}

        public static JClass JClass => clazz;
    }
}
