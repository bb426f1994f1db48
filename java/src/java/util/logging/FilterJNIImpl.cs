/*
 * Gives a C# face to an existing Java object that implements the logging Filter interface. The
 * class looked up is the interface itself, and no constructor creates a Java object. isLoggable
 * forwards the record to the wrapped object and returns its boolean answer.
 */
using System;
using Caffeine.Jni;

namespace java.util.logging
{
    public sealed class FilterJNIImpl : java.lang.Object, Filter
    {
        private static readonly JClass clazz;
        private static readonly JMethod isLoggable_mid0;

        static FilterJNIImpl()
        {
            clazz = JClass.ForName("java/util/logging/Filter");
            isLoggable_mid0 = clazz.GetMethod("isLoggable", "(Ljava/util/logging/LogRecord;)Z");

        }
        public FilterJNIImpl(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }

        public bool isLoggable(LogRecord arg0)
        {
            bool __ret = isLoggable_mid0.CallBoolean(this, arg0);
            return __ret;
        }
    }
}
