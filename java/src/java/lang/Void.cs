/*
 * Wraps the Java Void class only as an existing reference, because no constructor handle is
 * resolved and no public constructor builds a new Java object.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.lang
{
    public sealed class Void : Object
    {
        private static readonly JClass clazz;
        static Void()
        {
            clazz = JClass.ForName("java/lang/Void");
        }
        protected Void(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public Void(JObject other): base(other)
        {
        }
        public static JClass JClass { get { return clazz; } }
    }
}
