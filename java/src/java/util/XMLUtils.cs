/*
 * Gives C# a handle to the Java class java/util/XMLUtils with no forwarded methods: only the class
 * lookup, the JClass property and two constructor paths.
 */
using System;
using Caffeine.Jni;

namespace java.util
{
    internal class XMLUtils : java.lang.Object
    {
        static readonly JClass clazz;

        static XMLUtils()
        {
            clazz = JClass.ForName("java/util/XMLUtils");
        }

        protected XMLUtils(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public XMLUtils(JObject other) : base(other)
        {
            // JNI wrapper object
        }

        public static JClass JClass { get { return clazz; } }
    }
}
