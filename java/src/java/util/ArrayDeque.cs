/*
 * Wraps java.util.ArrayDeque and creates a Java deque through one of three cached constructor
 * handles, or wraps an existing reference. It implements the Deque, Queue and Collection wrapper
 * interfaces, so it can be passed wherever those are expected.
 */
using System;
using Caffeine.Jni;

namespace java.util
{
    public partial class ArrayDeque : AbstractCollection, Deque, Queue, Collection, java.lang.Iterable, java.lang.Cloneable, java.io.Serializable
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0, ctor1, ctor2;

        public ArrayDeque(): base(ctor0) {}
        /// <summary>
        /// The int is boxed and passed to the (I)V constructor.
        /// </summary>
        public ArrayDeque(int arg0): base(ctor1, (object)arg0) {}
        public ArrayDeque(Collection arg0): base(ctor2, arg0) {}

        protected ArrayDeque(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public ArrayDeque(JObject other) : base(other) {}

        public static JClass JClass => clazz;
    }
}
