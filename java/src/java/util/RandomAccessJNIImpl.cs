/*
 * Concrete wrapper that gives a Java object implementing java/util/RandomAccess a C# type, looking
 * up the class handle once in the static constructor.
 */
using System;
using Caffeine.Jni;

namespace java.util {
    public sealed class RandomAccessJNIImpl : java.lang.Object, RandomAccess {
        private static readonly JClass clazz;

        static RandomAccessJNIImpl() {
            clazz = JClass.ForName("java/util/RandomAccess");
        }

        public RandomAccessJNIImpl(JObject other) : base(other) { }

        public static JClass JClass {
            get { return clazz; }
        }

    }
}
