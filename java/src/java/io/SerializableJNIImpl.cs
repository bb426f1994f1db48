/*
 * Wraps an existing Java reference as the serialization marker interface; there are no methods to
 * forward, so only the class lookup and a reference-wrapping constructor exist.
 */
using System;
using Caffeine.Jni;
using Object = java.lang.Object;

namespace java.io {

        public sealed class SerializableJNIImpl : Object, Serializable
        {
                private static readonly JClass clazz;

                static SerializableJNIImpl()
                {
                        clazz = JClass.ForName("java/io/Serializable");
                }

                public SerializableJNIImpl(JObject other) : base(other) { }

                public static new JClass JClass
                {
                        get { return clazz; }
                }
        }
}
