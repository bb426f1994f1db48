/*
 * Wraps only an existing Java ZStreamRef object. The new keyword hides the inherited JClass
 * property, so this type reports its own Java class.
 */
using System;
using Caffeine.Jni;

namespace java.util.zip
{
    class ZStreamRef : java.lang.Object
    {
        public new static JClass JClass { get; } = JClass.ForName("java/util/zip/ZStreamRef");

        protected ZStreamRef(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public ZStreamRef(JObject other) : base(other)
        {
        }
    }
}
